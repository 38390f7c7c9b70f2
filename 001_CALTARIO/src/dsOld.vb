' Defines a typed DataSet table for records whose columns cover names, death and birth dates,
' location codes, memos, flags and contact fields, plus a strongly typed row class over the same
' columns. InitClass builds the schema and stores each DataColumn in a field, while InitVars fills
' those same fields by name from columns that already exist. OldRow caches its owning table so
' each property can reach its column through those fields. NewRowFromBuilder makes the table
' create OldRow instances, so the casts in NewOldRow and the typed row events hold. The row events
' pass every change on as typed events after the base DataTable handling.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data

Partial Public Class dsOld
    Inherits DataSet

    Partial Public Class OldDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Rebinds every column field by looking the name up in the existing Columns collection,
        ''' for a table whose columns were already created instead of built by InitClass. The names
        ''' here must match those passed to the DataColumn constructors in InitClass exactly: a name
        ''' lookup that finds nothing yields Nothing, and the matching typed property on OldRow
        ''' would then fail when it indexes the row with that field.
        ''' </summary>
        Friend Sub InitVars()
            ' Only the field assignment happens here; a column's type, mapping and the key
            ' constraint on ID come from the schema the table already holds.
            Me.columnID = MyBase.Columns("ID")
            Me.columnBuddhistName = MyBase.Columns("BuddhistName")
            Me.columnBuddhistNameKana = MyBase.Columns("BuddhistNameKana")
            Me.columnDeathDate = MyBase.Columns("DeathDate")
            Me.columnJapanYear = MyBase.Columns("JapanYear")
            Me.columnSeireki = MyBase.Columns("Seireki")
            Me.columnTuki = MyBase.Columns("Tuki")
            Me.columnHi = MyBase.Columns("Hi")
            Me.columnUndefinedDeathDateFg = MyBase.Columns("UndefinedDeathDateFg")
            Me.columnBuddhistNameReceiptDate = MyBase.Columns("BuddhistNameReceiptDate")
            Me.columnHouseNo = MyBase.Columns("HouseNo")
            Me.columnFamilyName = MyBase.Columns("FamilyName")
            Me.columnDonorName = MyBase.Columns("DonorName")
            Me.columnZokugara = MyBase.Columns("Zokugara")
            Me.columnBelieverName = MyBase.Columns("BelieverName")
            Me.columnBelieverNameKana = MyBase.Columns("BelieverNameKana")
            Me.columnSex = MyBase.Columns("Sex")
            Me.columnDeathAge = MyBase.Columns("DeathAge")
            Me.columnSectionCD = MyBase.Columns("SectionCD")
            Me.columnSectionName = MyBase.Columns("SectionName")
            Me.columnSectionNameOld = MyBase.Columns("SectionNameOld")
            Me.columnPostFG = MyBase.Columns("PostFG")
            Me.columnAcreCD = MyBase.Columns("AcreCD")
            Me.columnAcreName = MyBase.Columns("AcreName")
            Me.columnPlat = MyBase.Columns("Plat")
            Me.columnAcreLine = MyBase.Columns("AcreLine")
            Me.columnAcreNo = MyBase.Columns("AcreNo")
            Me.columnCharnelSpace = MyBase.Columns("CharnelSpace")
            Me.columnCharnelDate = MyBase.Columns("CharnelDate")
            ' EverID and Ever are bound as separate fields: InitClass makes EverID an Int32 column
            ' and Ever a String column, and nothing in this table links their values.
            Me.columnEverID = MyBase.Columns("EverID")
            Me.columnEver = MyBase.Columns("Ever")
            Me.columnTeraShubetu = MyBase.Columns("TeraShubetu")
            Me.columnSougiDate = MyBase.Columns("SougiDate")
            Me.columnSougiPlace = MyBase.Columns("SougiPlace")
            Me.columnSougiTeraName = MyBase.Columns("SougiTeraName")
            Me.columnSougiDoshi = MyBase.Columns("SougiDoshi")
            Me.columnSougiKiroku = MyBase.Columns("SougiKiroku")
            Me.columnSougiMemo = MyBase.Columns("SougiMemo")
            Me.columnMemo1 = MyBase.Columns("Memo1")
            Me.columnMemo2 = MyBase.Columns("Memo2")
            Me.columnMemo3 = MyBase.Columns("Memo3")
            Me.columnMoji1 = MyBase.Columns("Moji1")
            Me.columnMoji2 = MyBase.Columns("Moji2")
            Me.columnMoji3 = MyBase.Columns("Moji3")
            Me.columnSuu1 = MyBase.Columns("Suu1")
            Me.columnSuu2 = MyBase.Columns("Suu2")
            Me.columnSuu3 = MyBase.Columns("Suu3")
            Me.columnKubun1 = MyBase.Columns("Kubun1")
            Me.columnKubun2 = MyBase.Columns("Kubun2")
            Me.columnKubun3 = MyBase.Columns("Kubun3")
            Me.columnKubun4 = MyBase.Columns("Kubun4")
            Me.columnBirthday = MyBase.Columns("Birthday")
            Me.columnBirthNen = MyBase.Columns("BirthNen")
            Me.columnBirthTuki = MyBase.Columns("BirthTuki")
            Me.columnBirthHi = MyBase.Columns("BirthHi")
            Me.columnBirthJapanYear = MyBase.Columns("BirthJapanYear")
            Me.columnBirthWareki = MyBase.Columns("BirthWareki")
            ' The Nenki fields are not numbered evenly; the suffixes jump (1, 3, 7, 13, 17 and so
            ' on), so code that builds these column names from numbers must use this exact set.
            Me.columnNenki1 = MyBase.Columns("Nenki1")
            Me.columnNenki3 = MyBase.Columns("Nenki3")
            Me.columnNenki7 = MyBase.Columns("Nenki7")
            Me.columnNenki13 = MyBase.Columns("Nenki13")
            Me.columnNenki17 = MyBase.Columns("Nenki17")
            Me.columnNenki21 = MyBase.Columns("Nenki21")
            Me.columnNenki23 = MyBase.Columns("Nenki23")
            Me.columnNenki25 = MyBase.Columns("Nenki25")
            Me.columnNenki27 = MyBase.Columns("Nenki27")
            Me.columnNenki31 = MyBase.Columns("Nenki31")
            Me.columnNenki33 = MyBase.Columns("Nenki33")
            Me.columnNenki37 = MyBase.Columns("Nenki37")
            Me.columnNenki40 = MyBase.Columns("Nenki40")
            Me.columnNenki43 = MyBase.Columns("Nenki43")
            Me.columnNenki47 = MyBase.Columns("Nenki47")
            Me.columnNenki49 = MyBase.Columns("Nenki49")
            Me.columnNenki50 = MyBase.Columns("Nenki50")
            Me.columnNenki55 = MyBase.Columns("Nenki55")
            Me.columnNenki60 = MyBase.Columns("Nenki60")
            Me.columnNenki61 = MyBase.Columns("Nenki61")
            Me.columnNenki66 = MyBase.Columns("Nenki66")
            Me.columnNenki70 = MyBase.Columns("Nenki70")
            Me.columnNenki75 = MyBase.Columns("Nenki75")
            Me.columnNenki80 = MyBase.Columns("Nenki80")
            Me.columnNenki90 = MyBase.Columns("Nenki90")
            Me.columnNenki100 = MyBase.Columns("Nenki100")
            Me.columnPostalCode = MyBase.Columns("PostalCode")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnTelephone = MyBase.Columns("Telephone")
            Me.columnAssortment = MyBase.Columns("Assortment")
            Me.columnJyunban1 = MyBase.Columns("Jyunban1")
            Me.columnTYMemo = MyBase.Columns("TYMemo")
            Me.columnBel_HouseNo = MyBase.Columns("Bel_HouseNo")
            Me.columnDeathFG = MyBase.Columns("DeathFG")
            Me.columnKeinen = MyBase.Columns("Keinen")
            Me.columnBel_PostFG = MyBase.Columns("Bel_PostFG")
        End Sub 'InitVars

        ''' <summary>
        ''' Builds the schema from nothing: each column is created, stored in its field and added to
        ''' Columns in turn, so the order of these calls sets each column's ordinal position. For
        ''' example, ID is added first and gets ordinal 0, and BuddhistName gets ordinal 1. The key
        ''' constraint and ID's settings are applied only after all columns exist, at the end.
        ''' </summary>
        Private Sub InitClass()
            ' Each column is built with no namespace (the Nothing argument) and
            ' MappingType.Element, so every field is written as an XML child element, not an
            ' attribute, when the data set is serialized to XML.
            Me.columnID = New DataColumn("ID", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnBuddhistName = New DataColumn("BuddhistName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuddhistName)
            Me.columnBuddhistNameKana = New DataColumn("BuddhistNameKana", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuddhistNameKana)
            ' DeathDate is a full DateTime, while Seireki, Tuki and Hi below are separate Int32
            ' columns. The table keeps no consistency between the two forms, so code that sets one
            ' must set the others itself if they are meant to agree.
            Me.columnDeathDate = New DataColumn("DeathDate", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeathDate)
            ' JapanYear is typed String, but BirthJapanYear further down is typed Int32, so code
            ' that handles both must not assume the same type for them.
            Me.columnJapanYear = New DataColumn("JapanYear", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJapanYear)
            Me.columnSeireki = New DataColumn("Seireki", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeireki)
            Me.columnTuki = New DataColumn("Tuki", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTuki)
            Me.columnHi = New DataColumn("Hi", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHi)
            ' UndefinedDeathDateFg is a Boolean column with no default value, so a new row holds
            ' DBNull here until it is set, not False.
            Me.columnUndefinedDeathDateFg = New DataColumn("UndefinedDeathDateFg", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUndefinedDeathDateFg)
            Me.columnBuddhistNameReceiptDate = New DataColumn("BuddhistNameReceiptDate", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuddhistNameReceiptDate)
            Me.columnHouseNo = New DataColumn("HouseNo", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseNo)
            Me.columnFamilyName = New DataColumn("FamilyName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFamilyName)
            Me.columnDonorName = New DataColumn("DonorName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDonorName)
            Me.columnZokugara = New DataColumn("Zokugara", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZokugara)
            Me.columnBelieverName = New DataColumn("BelieverName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBelieverName)
            Me.columnBelieverNameKana = New DataColumn("BelieverNameKana", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBelieverNameKana)
            Me.columnSex = New DataColumn("Sex", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSex)
            Me.columnDeathAge = New DataColumn("DeathAge", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeathAge)
            ' SectionCD is the only Int16 column; every other whole-number column in the table is
            ' Int32.
            Me.columnSectionCD = New DataColumn("SectionCD", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSectionCD)
            Me.columnSectionName = New DataColumn("SectionName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSectionName)
            Me.columnSectionNameOld = New DataColumn("SectionNameOld", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSectionNameOld)
            ' PostFG is one of several Boolean flag columns (Kubun1–4, the Nenki set, DeathFG and
            ' Bel_PostFG follow the same pattern). None has AllowDBNull turned off or a default
            ' value, so each can be DBNull and is a three-state value in the data.
            Me.columnPostFG = New DataColumn("PostFG", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostFG)
            Me.columnAcreCD = New DataColumn("AcreCD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcreCD)
            Me.columnAcreName = New DataColumn("AcreName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcreName)
            Me.columnPlat = New DataColumn("Plat", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlat)
            Me.columnAcreLine = New DataColumn("AcreLine", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcreLine)
            Me.columnAcreNo = New DataColumn("AcreNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcreNo)
            Me.columnCharnelSpace = New DataColumn("CharnelSpace", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCharnelSpace)
            Me.columnCharnelDate = New DataColumn("CharnelDate", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCharnelDate)
            Me.columnEverID = New DataColumn("EverID", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEverID)
            Me.columnEver = New DataColumn("Ever", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEver)
            Me.columnTeraShubetu = New DataColumn("TeraShubetu", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeraShubetu)
            Me.columnSougiDate = New DataColumn("SougiDate", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSougiDate)
            Me.columnSougiPlace = New DataColumn("SougiPlace", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSougiPlace)
            Me.columnSougiTeraName = New DataColumn("SougiTeraName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSougiTeraName)
            Me.columnSougiDoshi = New DataColumn("SougiDoshi", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSougiDoshi)
            Me.columnSougiKiroku = New DataColumn("SougiKiroku", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSougiKiroku)
            Me.columnSougiMemo = New DataColumn("SougiMemo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSougiMemo)
            Me.columnMemo1 = New DataColumn("Memo1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo1)
            Me.columnMemo2 = New DataColumn("Memo2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo2)
            Me.columnMemo3 = New DataColumn("Memo3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo3)
            Me.columnMoji1 = New DataColumn("Moji1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMoji1)
            Me.columnMoji2 = New DataColumn("Moji2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMoji2)
            Me.columnMoji3 = New DataColumn("Moji3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMoji3)
            ' Suu1 to Suu3 are Int32, Moji1 to Moji3 above are String and Kubun1 to Kubun4 below
            ' are Boolean; the three groups are kept as separate typed columns, not one shared
            ' field.
            Me.columnSuu1 = New DataColumn("Suu1", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuu1)
            Me.columnSuu2 = New DataColumn("Suu2", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuu2)
            Me.columnSuu3 = New DataColumn("Suu3", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuu3)
            Me.columnKubun1 = New DataColumn("Kubun1", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKubun1)
            Me.columnKubun2 = New DataColumn("Kubun2", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKubun2)
            Me.columnKubun3 = New DataColumn("Kubun3", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKubun3)
            Me.columnKubun4 = New DataColumn("Kubun4", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKubun4)
            Me.columnBirthday = New DataColumn("Birthday", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBirthday)
            ' The birth date is also kept twice: Birthday as a DateTime and BirthNen, BirthTuki
            ' and BirthHi as Int32 parts, with no rule linking them.
            Me.columnBirthNen = New DataColumn("BirthNen", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBirthNen)
            Me.columnBirthTuki = New DataColumn("BirthTuki", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBirthTuki)
            Me.columnBirthHi = New DataColumn("BirthHi", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBirthHi)
            Me.columnBirthJapanYear = New DataColumn("BirthJapanYear", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBirthJapanYear)
            Me.columnBirthWareki = New DataColumn("BirthWareki", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBirthWareki)
            ' Twenty-six Boolean columns are added from Nenki1 to Nenki100, using the same uneven
            ' suffix set as InitVars; adding or renaming one needs changes in the field list,
            ' InitVars and here.
            Me.columnNenki1 = New DataColumn("Nenki1", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki1)
            Me.columnNenki3 = New DataColumn("Nenki3", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki3)
            Me.columnNenki7 = New DataColumn("Nenki7", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki7)
            Me.columnNenki13 = New DataColumn("Nenki13", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki13)
            Me.columnNenki17 = New DataColumn("Nenki17", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki17)
            Me.columnNenki21 = New DataColumn("Nenki21", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki21)
            Me.columnNenki23 = New DataColumn("Nenki23", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki23)
            Me.columnNenki25 = New DataColumn("Nenki25", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki25)
            Me.columnNenki27 = New DataColumn("Nenki27", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki27)
            Me.columnNenki31 = New DataColumn("Nenki31", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki31)
            Me.columnNenki33 = New DataColumn("Nenki33", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki33)
            Me.columnNenki37 = New DataColumn("Nenki37", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki37)
            Me.columnNenki40 = New DataColumn("Nenki40", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki40)
            Me.columnNenki43 = New DataColumn("Nenki43", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki43)
            Me.columnNenki47 = New DataColumn("Nenki47", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki47)
            Me.columnNenki49 = New DataColumn("Nenki49", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki49)
            Me.columnNenki50 = New DataColumn("Nenki50", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki50)
            Me.columnNenki55 = New DataColumn("Nenki55", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki55)
            Me.columnNenki60 = New DataColumn("Nenki60", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki60)
            Me.columnNenki61 = New DataColumn("Nenki61", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki61)
            Me.columnNenki66 = New DataColumn("Nenki66", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki66)
            Me.columnNenki70 = New DataColumn("Nenki70", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki70)
            Me.columnNenki75 = New DataColumn("Nenki75", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki75)
            Me.columnNenki80 = New DataColumn("Nenki80", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki80)
            Me.columnNenki90 = New DataColumn("Nenki90", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki90)
            Me.columnNenki100 = New DataColumn("Nenki100", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNenki100)
            Me.columnPostalCode = New DataColumn("PostalCode", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostalCode)
            Me.columnAddress1 = New DataColumn("Address1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress1)
            Me.columnAddress2 = New DataColumn("Address2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress2)
            Me.columnTelephone = New DataColumn("Telephone", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelephone)
            Me.columnAssortment = New DataColumn("Assortment", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssortment)
            Me.columnJyunban1 = New DataColumn("Jyunban1", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJyunban1)
            Me.columnTYMemo = New DataColumn("TYMemo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYMemo)
            ' Bel_HouseNo is an Int32 column separate from HouseNo, which was added earlier; the
            ' two can hold different values.
            Me.columnBel_HouseNo = New DataColumn("Bel_HouseNo", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBel_HouseNo)
            Me.columnDeathFG = New DataColumn("DeathFG", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeathFG)
            Me.columnKeinen = New DataColumn("Keinen", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeinen)
            Me.columnBel_PostFG = New DataColumn("Bel_PostFG", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBel_PostFG)
            ' The constraint's last argument, True, makes ID the table's primary key as well as
            ' unique. Adding a row whose ID is already in the table then raises a
            ' ConstraintException while constraints are enforced.
            Me.Constraints.Add(New UniqueConstraint("dsOldKey1", New DataColumn() {Me.columnID}, True))
            ' ID is the only column that refuses DBNull, so a new row must have ID set before it
            ' can be added to the table; every other column accepts DBNull.
            Me.columnID.AllowDBNull = False
            ' Setting Unique after the key constraint states the same rule on the column itself;
            ' the key constraint already enforces it.
            Me.columnID.Unique = True
        End Sub 'InitClass

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, which is overridden below to build an OldRow, so
        ''' this cast always succeeds. The row is created detached and with ID still DBNull; it
        ''' joins the table only when it is added to Rows.
        ''' </summary>
        Public Function NewOldRow() As OldRow
            Return CType(Me.NewRow, OldRow)
        End Function 'NewOldRow

        ''' <summary>
        ''' DataTable calls this override every time it makes a row, whether through NewRow, loading
        ''' or merging, so every row in this table is an OldRow and the casts in the event handlers
        ''' below cannot fail for rows from this table.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New OldRow(builder)
        End Function 'NewRowFromBuilder

        ''' <summary>
        ''' Tells the base DataTable which row class this table uses; it must return the same type
        ''' that NewRowFromBuilder builds.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(OldRow)
        End Function 'GetRowType

        ''' <summary>
        ''' The base handler runs first and raises the untyped RowChanged event, then the same row
        ''' and action are raised again as OldRowChanged with the row already cast. Listeners of
        ''' both events therefore see the untyped one first, and if a base handler throws, the typed
        ''' event is not raised.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent OldRowChanged(Me, New OldRowChangeEvent(CType(e.Row, OldRow), e.Action))
        End Sub 'OnRowChanged

        ''' <summary>
        ''' Same order as OnRowChanged: base RowChanging first, then OldRowChanging. This runs
        ''' before the change is applied, so an exception thrown from either handler stops the
        ''' change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent OldRowChanging(Me, New OldRowChangeEvent(CType(e.Row, OldRow), e.Action))
        End Sub 'OnRowChanging

        ''' <summary>
        ''' Raised after a row is deleted; the row passed on is then in the Deleted state, so
        ''' reading its current column values through the typed properties throws, because a deleted
        ''' row has no current version.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent OldRowDeleted(Me, New OldRowChangeEvent(CType(e.Row, OldRow), e.Action))
        End Sub 'OnRowDeleted

        ''' <summary>
        ''' Raised before a deletion takes effect, while the row's values can still be read; the
        ''' base handler runs first, as in the other event overrides.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent OldRowDeleting(Me, New OldRowChangeEvent(CType(e.Row, OldRow), e.Action))
        End Sub 'OnRowDeleting

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection entirely, which amounts to calling
        ''' Delete and then AcceptChanges on it. The row therefore leaves no pending Deleted change
        ''' behind for a later save, unlike calling Delete on the row.
        ''' </summary>
        Public Sub RemoveOldRow(ByVal row As OldRow)
            Me.Rows.Remove(row)
        End Sub 'RemoveOldRow

    End Class 'OldDataTable

    <System.Diagnostics.DebuggerStepThrough()> Partial Public Class OldRow
        Inherits DataRow

        ''' <summary>
        ''' Set once in the constructor and used by every property accessor, so each one reaches its
        ''' column through the typed fields instead of a name lookup on every call.
        ''' </summary>
        Private tableOld As OldDataTable
        ''' <summary>
        ''' Called only from NewRowFromBuilder. The base constructor attaches the row to its table
        ''' through the builder, which is why Me.Table is already set on the next line.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The cast holds because only OldDataTable builds OldRow objects; a row created for
            ' any other table type would fail here.
            Me.tableOld = CType(Me.Table, OldDataTable)
        End Sub 'New

        ''' <summary>
        ''' ID is read with no Try block, unlike the other properties. A row that holds DBNull in
        ''' ID, such as one fresh from NewOldRow, throws a plain InvalidCastException here rather
        ''' than a StrongTypingException.
        ''' </summary>
        Public Property ID() As Integer
            Get
                ' With Option Strict Off, this CType on an Object value uses Visual Basic's
                ' runtime conversion; for a DBNull value that conversion throws
                ' InvalidCastException.
                Return CType(Me(Me.tableOld.IDColumn), System.Int32)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableOld.IDColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Every nullable property below follows this pattern: the getter casts the stored Object
        ''' and turns the InvalidCastException that DBNull causes into a StrongTypingException, and
        ''' the setter writes the value back through the row indexer.
        ''' </summary>
        Public Property BuddhistName() As String
            Get
                ' A DBNull value cannot be converted to String by Visual Basic's conversion, so an
                ' unset BuddhistName throws here instead of returning Nothing or an empty string.
                Try
                    Return CType(Me(Me.tableOld.BuddhistNameColumn), System.String)
                Catch e As InvalidCastException
                    ' The Japanese message says the value is DBNull and so cannot be read; the
                    ' InvalidCastException is kept as the inner exception, so the original
                    ' conversion error stays visible when debugging.
                    Throw New StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' Writing through the indexer with the cached column raises the table's
                ' RowChanging and RowChanged events, and so OldRowChanging and OldRowChanged as
                ' well, when the row is attached to a table.
                Me(Me.tableOld.BuddhistNameColumn) = Value
            End Set
        End Property

        Public Property BuddhistNameKana() As String
            Get
                Try
                    Return CType(Me(Me.tableOld.BuddhistNameKanaColumn), System.String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableOld.BuddhistNameKanaColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' The Date property reads the DeathDate column only; it does not consult Seireki, Tuki or
        ''' Hi, and setting it does not update them.
        ''' </summary>
        Public Property DeathDate() As Date
            Get
                Try
                    ' A DBNull death date throws here, so callers must check the row for DBNull
                    ' before reading when the date may be missing.
                    Return CType(Me(Me.tableOld.DeathDateColumn), System.DateTime)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Date)
                Me(Me.tableOld.DeathDateColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' JapanYear returns the stored String unchanged; no conversion to or from Seireki is made
        ''' in either direction.
        ''' </summary>
        Public Property JapanYear() As String
            Get
                Try
                    Return CType(Me(Me.tableOld.JapanYearColumn), System.String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableOld.JapanYearColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Seireki, Tuki and Hi are read and written independently; setting Tuki to 13 or Hi to 40,
        ''' for example, is stored as given because the column carries no range check.
        ''' </summary>
        Public Property Seireki() As Integer
            Get
                Try
                    Return CType(Me(Me.tableOld.SeirekiColumn), System.Int32)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableOld.SeirekiColumn) = Value
            End Set
        End Property

        Public Property Tuki() As Integer
            Get
                Try
                    Return CType(Me(Me.tableOld.TukiColumn), System.Int32)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableOld.TukiColumn) = Value
            End Set
        End Property

        Public Property Hi() As Integer
            Get
                Try
                    Return CType(Me(Me.tableOld.HiColumn), System.Int32)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableOld.HiColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns True or False only when a value is stored; a row with DBNull in this
        ''' column throws StrongTypingException rather than reading as False.
        ''' </summary>
        Public Property UndefinedDeathDateFg() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOld.UndefinedDeathDateFgColumn), System.Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableOld.UndefinedDeathDateFgColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' BuddhistNameReceiptDate is read and written on its own; no rule ties it to DeathDate or
        ''' any other date in the row.
        ''' </summary>
        Public Property BuddhistNameReceiptDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableOld.BuddhistNameReceiptDateColumn), System.DateTime)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Date)
                Me(Me.tableOld.BuddhistNameReceiptDateColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' HouseNo reads only its own column; Bel_HouseNo is a separate Int32 column in the table
        ''' and is not touched by this property.
        ''' </summary>
        Public Property HouseNo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableOld.HouseNoColumn), System.Int32)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableOld.HouseNoColumn) = Value
            End Set
        End Property

        Public Property FamilyName() As String
            Get
                Try
                    Return CType(Me(Me.tableOld.FamilyNameColumn), System.String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableOld.FamilyNameColumn) = Value
            End Set
        End Property

        Public Property DonorName() As String
            Get
                Try
                    Return CType(Me(Me.tableOld.DonorNameColumn), System.String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableOld.DonorNameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Zokugara follows the same String pattern as BuddhistName: DBNull throws
        ''' StrongTypingException on read, and a String is written straight through the row indexer.
        ''' </summary>
        Public Property Zokugara() As String
            Get
                Try
                    Return CType(Me(Me.tableOld.ZokugaraColumn), System.String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableOld.ZokugaraColumn) = Value
            End Set
        End Property

    End Class 'OldRow

End Class 'dsOld
