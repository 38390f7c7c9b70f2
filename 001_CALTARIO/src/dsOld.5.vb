Partial Public Class dsOld
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Typed handle to the table named "Old". It must be the same object that sits in Tables.
    ''' InitClass makes that true at construction, and InitVars makes it true again after Clone. If
    ''' the two ever differ, the Old property hands out a table that is not part of this DataSet's
    ''' Tables collection.
    ''' </summary>
    Private tableOld As OldDataTable

    ''' <summary>
    ''' Plays the same role for the "OldPrint" table. InitClass and InitVars each set both fields,
    ''' so tableOld and tableOldPrint are always assigned as a pair.
    ''' </summary>
    Private tableOldPrint As OldPrintDataTable

    ''' <summary>
    ''' The base DataSet constructor runs first and InitClass second. By the time New returns, the
    ''' name, XML namespace, locale and constraint flags are set, and both typed tables are already
    ''' members of Tables. Callers can use Old and OldPrint at once with no further setup call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' InitClass is private and is called only from this constructor, so each dsOld built
        ' through New gets exactly one Old and one OldPrint table. Running it a second time on the
        ' same instance would try to add another table named "Old", and DataTableCollection
        ' rejects a duplicate name in the same namespace with DuplicateNameException.
        Me.InitClass()
    End Sub

    ''' <summary>
    ''' Browsable(False) hides the table from property grids.
    ''' DesignerSerializationVisibility.Content tells a designer to serialize the table's contents
    ''' rather than the reference itself. The getter does no lookup and only returns the cached
    ''' field, so its result depends on InitClass or InitVars having bound that field.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Old() As OldDataTable
        Get
            ' The result is Nothing when InitVars has run on a dataset whose Tables holds no table
            ' named "Old". Code handling cloned or reloaded instances can meet that case.
            Return Me.tableOld
        End Get
    End Property

    ''' <summary>
    ''' Mirrors Old for the "OldPrint" table, with the same designer attributes and the same
    ''' reliance on the cached field.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property OldPrint() As OldPrintDataTable
        Get
            ' Like Old, this returns Nothing after InitVars if Tables has no table named
            ' "OldPrint".
            Return Me.tableOldPrint
        End Get
    End Property

    ''' <summary>
    ''' The base DataSet.Clone copies the structure of the dataset (tables, columns, relations and
    ''' constraints) but no rows. The CType to dsOld then throws InvalidCastException if the object
    ''' the base produced is not a dsOld. Example: for a dsOld whose Old table holds 10 rows,
    ''' cln.Old.Count is 0 on the clone.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsOld = CType(MyBase.Clone, dsOld)
        ' Looking the tables up again by name makes cln.Old and cln.OldPrint point at the tables
        ' inside the clone's own Tables collection. Without this call they would return whatever
        ' the fields held when the clone object was constructed.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Rebinds both typed fields by table name, so it works on any dsOld whose Tables collection
    ''' was filled by other means, such as cloning. Friend scope lets other code in the assembly
    ''' call it after it changes Tables. The strings "Old" and "OldPrint" must equal the names each
    ''' table passes to its base constructor. If either side is renamed, the lookup quietly yields
    ''' Nothing instead of failing.
    ''' </summary>
    Friend Sub InitVars()
        ' Tables(name) yields Nothing when no table has that name, and CType of Nothing is
        ' Nothing. A table with the right name that is a plain DataTable rather than an
        ' OldDataTable makes this CType throw InvalidCastException.
        Me.tableOld = CType(Me.Tables("Old"), OldDataTable)
        ' The table's own InitVars is called only on a table that exists. So a dataset without
        ' "Old" still goes on to rebind OldPrint instead of stopping with a
        ' NullReferenceException.
        If Not (Me.tableOld Is Nothing) Then Me.tableOld.InitVars()
        Me.tableOldPrint = CType(Me.Tables("OldPrint"), OldPrintDataTable)
        ' This branch does not depend on the Old branch above, so either table can be absent
        ' without affecting how the other is bound.
        If Not (Me.tableOldPrint Is Nothing) Then Me.tableOldPrint.InitVars()
    End Sub

    ''' <summary>
    ''' Sets the dataset-wide settings, then creates and registers both tables. A table that does
    ''' not set its own Locale or CaseSensitive uses the values of the DataSet it belongs to. The
    ''' choices made here therefore govern string handling in both tables unless a table overrides
    ''' them.
    ''' </summary>
    Private Sub InitClass()
        ' DataSetName becomes the root element name when the dataset is written with WriteXml, so
        ' changing it changes the XML produced and expected for this dataset.
        Me.DataSetName = "dsOld"
        ' An empty Prefix means elements are written without a namespace prefix, qualified only by
        ' the default namespace on the next line.
        Me.Prefix = ""
        ' The namespace qualifies the elements in WriteXml and WriteXmlSchema output, so any other
        ' reader of that XML sees this value.
        Me.Namespace = "http://www.tempuri.org/dsOld.xsd"
        ' A fixed Japanese culture, not the machine's current culture, governs string comparison
        ' and sorting in Select, filter expressions, DataView sorts and unique constraints.
        ' Results therefore stay the same on machines with other regional settings.
        Me.Locale = New Global.System.Globalization.CultureInfo("ja-JP")
        ' String comparisons in those same operations ignore case. With a unique constraint on a
        ' string column, "abc" and "ABC" collide, and a filter for 'abc' matches both values.
        Me.CaseSensitive = False
        ' Violations of unique keys, non-null columns and relations raise exceptions as rows
        ' change. If this is set to False, checks are deferred. Setting it back to True then
        ' throws ConstraintException if any row still breaks a constraint.
        Me.EnforceConstraints = True
        ' The table's Friend constructor gives it its name, and that name is the key InitVars
        ' later looks up.
        Me.tableOld = New OldDataTable
        ' Adding the table to Tables makes this dsOld its owner. A DataTable can belong to only
        ' one DataSet, so adding this same instance to another dataset raises ArgumentException.
        Me.Tables.Add(Me.tableOld)
        Me.tableOldPrint = New OldPrintDataTable
        ' On a freshly built dsOld, Tables(0) is Old and Tables(1) is OldPrint, in the order they
        ' were added here.
        Me.Tables.Add(Me.tableOldPrint)
    End Sub

    Partial Public Class OldDataTable

        ''' <summary>
        ''' Cached column handles for the "Old" table, one private field per column, 94 in all. Each
        ''' is read back by the matching Friend *Column property below.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        Private columnBuddhistName As Global.System.Data.DataColumn
        Private columnBuddhistNameKana As Global.System.Data.DataColumn
        Private columnDeathDate As Global.System.Data.DataColumn
        Private columnJapanYear As Global.System.Data.DataColumn
        Private columnSeireki As Global.System.Data.DataColumn
        Private columnTuki As Global.System.Data.DataColumn
        Private columnHi As Global.System.Data.DataColumn
        Private columnUndefinedDeathDateFg As Global.System.Data.DataColumn
        Private columnBuddhistNameReceiptDate As Global.System.Data.DataColumn
        Private columnHouseNo As Global.System.Data.DataColumn
        Private columnFamilyName As Global.System.Data.DataColumn
        Private columnDonorName As Global.System.Data.DataColumn
        Private columnZokugara As Global.System.Data.DataColumn
        Private columnBelieverName As Global.System.Data.DataColumn
        Private columnBelieverNameKana As Global.System.Data.DataColumn
        Private columnSex As Global.System.Data.DataColumn
        Private columnDeathAge As Global.System.Data.DataColumn
        Private columnSectionCD As Global.System.Data.DataColumn
        Private columnSectionName As Global.System.Data.DataColumn
        Private columnSectionNameOld As Global.System.Data.DataColumn
        Private columnPostFG As Global.System.Data.DataColumn
        Private columnAcreCD As Global.System.Data.DataColumn
        Private columnAcreName As Global.System.Data.DataColumn
        Private columnPlat As Global.System.Data.DataColumn
        Private columnAcreLine As Global.System.Data.DataColumn
        Private columnAcreNo As Global.System.Data.DataColumn
        Private columnCharnelSpace As Global.System.Data.DataColumn
        Private columnCharnelDate As Global.System.Data.DataColumn
        Private columnEverID As Global.System.Data.DataColumn
        Private columnEver As Global.System.Data.DataColumn
        Private columnTeraShubetu As Global.System.Data.DataColumn
        Private columnSougiDate As Global.System.Data.DataColumn
        Private columnSougiPlace As Global.System.Data.DataColumn
        Private columnSougiTeraName As Global.System.Data.DataColumn
        Private columnSougiDoshi As Global.System.Data.DataColumn
        Private columnSougiKiroku As Global.System.Data.DataColumn
        Private columnSougiMemo As Global.System.Data.DataColumn
        Private columnMemo1 As Global.System.Data.DataColumn
        Private columnMemo2 As Global.System.Data.DataColumn
        Private columnMemo3 As Global.System.Data.DataColumn
        Private columnMoji1 As Global.System.Data.DataColumn
        Private columnMoji2 As Global.System.Data.DataColumn
        Private columnMoji3 As Global.System.Data.DataColumn
        Private columnSuu1 As Global.System.Data.DataColumn
        Private columnSuu2 As Global.System.Data.DataColumn
        Private columnSuu3 As Global.System.Data.DataColumn
        Private columnKubun1 As Global.System.Data.DataColumn
        Private columnKubun2 As Global.System.Data.DataColumn
        Private columnKubun3 As Global.System.Data.DataColumn
        Private columnKubun4 As Global.System.Data.DataColumn
        Private columnBirthday As Global.System.Data.DataColumn
        Private columnBirthNen As Global.System.Data.DataColumn
        Private columnBirthTuki As Global.System.Data.DataColumn
        Private columnBirthHi As Global.System.Data.DataColumn
        Private columnBirthJapanYear As Global.System.Data.DataColumn
        Private columnBirthWareki As Global.System.Data.DataColumn
        ''' <summary>
        ''' The Nenki fields form an unevenly spaced numbered series: 1, 3, 7, 13, 17, 21, 23, 25,
        ''' 27, 31, 33, 37, 40, 43, 47, 49, 50, 55, 60, 61, 66, 70, 75, 80, 90 and 100, which is 26
        ''' columns. A loop with a fixed step would skip some and name others that do not exist, so
        ''' code that walks them has to list the numbers explicitly.
        ''' </summary>
        Private columnNenki1 As Global.System.Data.DataColumn
        Private columnNenki3 As Global.System.Data.DataColumn
        Private columnNenki7 As Global.System.Data.DataColumn
        Private columnNenki13 As Global.System.Data.DataColumn
        Private columnNenki17 As Global.System.Data.DataColumn
        Private columnNenki21 As Global.System.Data.DataColumn
        Private columnNenki23 As Global.System.Data.DataColumn
        Private columnNenki25 As Global.System.Data.DataColumn
        Private columnNenki27 As Global.System.Data.DataColumn
        Private columnNenki31 As Global.System.Data.DataColumn
        Private columnNenki33 As Global.System.Data.DataColumn
        Private columnNenki37 As Global.System.Data.DataColumn
        Private columnNenki40 As Global.System.Data.DataColumn
        Private columnNenki43 As Global.System.Data.DataColumn
        Private columnNenki47 As Global.System.Data.DataColumn
        Private columnNenki49 As Global.System.Data.DataColumn
        Private columnNenki50 As Global.System.Data.DataColumn
        Private columnNenki55 As Global.System.Data.DataColumn
        Private columnNenki60 As Global.System.Data.DataColumn
        Private columnNenki61 As Global.System.Data.DataColumn
        Private columnNenki66 As Global.System.Data.DataColumn
        Private columnNenki70 As Global.System.Data.DataColumn
        Private columnNenki75 As Global.System.Data.DataColumn
        Private columnNenki80 As Global.System.Data.DataColumn
        Private columnNenki90 As Global.System.Data.DataColumn
        Private columnNenki100 As Global.System.Data.DataColumn
        Private columnPostalCode As Global.System.Data.DataColumn
        Private columnAddress1 As Global.System.Data.DataColumn
        Private columnAddress2 As Global.System.Data.DataColumn
        Private columnTelephone As Global.System.Data.DataColumn
        Private columnAssortment As Global.System.Data.DataColumn
        Private columnJyunban1 As Global.System.Data.DataColumn
        Private columnTYMemo As Global.System.Data.DataColumn
        ''' <summary>
        ''' Bel_HouseNo and Bel_PostFG are separate columns from HouseNo and PostFG. Each pair holds
        ''' its own value, so reading one never yields the other.
        ''' </summary>
        Private columnBel_HouseNo As Global.System.Data.DataColumn
        Private columnDeathFG As Global.System.Data.DataColumn
        Private columnKeinen As Global.System.Data.DataColumn
        Private columnBel_PostFG As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend scope means only code in this assembly, such as dsOld.InitClass, can create this
        ''' table directly. The name "Old" passed to the base constructor is the table name that
        ''' dsOld.InitVars searches for.
        ''' </summary>
        Friend Sub New()
            MyBase.New("Old")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Browsable(False) keeps Count out of property grids.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count still counts rows marked Deleted until AcceptChanges removes them. A
                ' table with 5 rows, one of which has had Delete called, still reports 5. The
                ' value is read live on every call.
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The Friend *Column accessors return the DataColumn objects themselves, so code in this
        ''' assembly can read a value with row(IDColumn) instead of a string literal. That skips the
        ''' name lookup and a literal that could be mistyped. Each accessor returns its cached field
        ''' unchanged.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Code outside this assembly cannot see these accessors, so it has to index rows by the
        ''' column name string instead.
        ''' </summary>
        Friend ReadOnly Property BuddhistNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuddhistName
            End Get
        End Property

        Friend ReadOnly Property BuddhistNameKanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuddhistNameKana
            End Get
        End Property

        Friend ReadOnly Property DeathDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeathDate
            End Get
        End Property

        Friend ReadOnly Property JapanYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJapanYear
            End Get
        End Property

        Friend ReadOnly Property SeirekiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeireki
            End Get
        End Property

        Friend ReadOnly Property TukiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTuki
            End Get
        End Property

        Friend ReadOnly Property HiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHi
            End Get
        End Property

        Friend ReadOnly Property UndefinedDeathDateFgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUndefinedDeathDateFg
            End Get
        End Property

        Friend ReadOnly Property BuddhistNameReceiptDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuddhistNameReceiptDate
            End Get
        End Property

        Friend ReadOnly Property HouseNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseNo
            End Get
        End Property

        Friend ReadOnly Property FamilyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFamilyName
            End Get
        End Property

        Friend ReadOnly Property DonorNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDonorName
            End Get
        End Property

        Friend ReadOnly Property ZokugaraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZokugara
            End Get
        End Property

        Friend ReadOnly Property BelieverNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBelieverName
            End Get
        End Property

        Friend ReadOnly Property BelieverNameKanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBelieverNameKana
            End Get
        End Property

        Friend ReadOnly Property SexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSex
            End Get
        End Property

        Friend ReadOnly Property DeathAgeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeathAge
            End Get
        End Property

        Friend ReadOnly Property SectionCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSectionCD
            End Get
        End Property

        Friend ReadOnly Property SectionNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSectionName
            End Get
        End Property

        Friend ReadOnly Property SectionNameOldColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSectionNameOld
            End Get
        End Property

        Friend ReadOnly Property PostFGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostFG
            End Get
        End Property

        Friend ReadOnly Property AcreCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcreCD
            End Get
        End Property

        Friend ReadOnly Property AcreNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcreName
            End Get
        End Property

        Friend ReadOnly Property PlatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlat
            End Get
        End Property

        Friend ReadOnly Property AcreLineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcreLine
            End Get
        End Property

        Friend ReadOnly Property AcreNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcreNo
            End Get
        End Property

        Friend ReadOnly Property CharnelSpaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCharnelSpace
            End Get
        End Property

        Friend ReadOnly Property CharnelDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCharnelDate
            End Get
        End Property

        Friend ReadOnly Property EverIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEverID
            End Get
        End Property

        Friend ReadOnly Property EverColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEver
            End Get
        End Property

        Friend ReadOnly Property TeraShubetuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeraShubetu
            End Get
        End Property

        Friend ReadOnly Property SougiDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSougiDate
            End Get
        End Property

        Friend ReadOnly Property SougiPlaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSougiPlace
            End Get
        End Property

        Friend ReadOnly Property SougiTeraNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSougiTeraName
            End Get
        End Property

        Friend ReadOnly Property SougiDoshiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSougiDoshi
            End Get
        End Property

        Friend ReadOnly Property SougiKirokuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSougiKiroku
            End Get
        End Property

        Friend ReadOnly Property SougiMemoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSougiMemo
            End Get
        End Property

        Friend ReadOnly Property Memo1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo1
            End Get
        End Property

        Friend ReadOnly Property Memo2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo2
            End Get
        End Property

        Friend ReadOnly Property Memo3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo3
            End Get
        End Property

        Friend ReadOnly Property Moji1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMoji1
            End Get
        End Property

        Friend ReadOnly Property Moji2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMoji2
            End Get
        End Property

        Friend ReadOnly Property Moji3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMoji3
            End Get
        End Property

        Friend ReadOnly Property Suu1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuu1
            End Get
        End Property

        Friend ReadOnly Property Suu2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuu2
            End Get
        End Property

        Friend ReadOnly Property Suu3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuu3
            End Get
        End Property

        Friend ReadOnly Property Kubun1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKubun1
            End Get
        End Property

        Friend ReadOnly Property Kubun2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKubun2
            End Get
        End Property

        Friend ReadOnly Property Kubun3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKubun3
            End Get
        End Property

        Friend ReadOnly Property Kubun4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKubun4
            End Get
        End Property

        Friend ReadOnly Property BirthdayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthday
            End Get
        End Property

        Friend ReadOnly Property BirthNenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthNen
            End Get
        End Property

        Friend ReadOnly Property BirthTukiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthTuki
            End Get
        End Property

        Friend ReadOnly Property BirthHiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthHi
            End Get
        End Property

        Friend ReadOnly Property BirthJapanYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthJapanYear
            End Get
        End Property

        Friend ReadOnly Property BirthWarekiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthWareki
            End Get
        End Property

        Friend ReadOnly Property Nenki1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki1
            End Get
        End Property

        Friend ReadOnly Property Nenki3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki3
            End Get
        End Property

        Friend ReadOnly Property Nenki7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki7
            End Get
        End Property

        Friend ReadOnly Property Nenki13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki13
            End Get
        End Property

        Friend ReadOnly Property Nenki17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki17
            End Get
        End Property

        Friend ReadOnly Property Nenki21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki21
            End Get
        End Property

        Friend ReadOnly Property Nenki23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki23
            End Get
        End Property

        Friend ReadOnly Property Nenki25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki25
            End Get
        End Property

        Friend ReadOnly Property Nenki27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki27
            End Get
        End Property

        Friend ReadOnly Property Nenki31Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki31
            End Get
        End Property

        Friend ReadOnly Property Nenki33Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki33
            End Get
        End Property

        Friend ReadOnly Property Nenki37Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki37
            End Get
        End Property

        Friend ReadOnly Property Nenki40Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki40
            End Get
        End Property

        Friend ReadOnly Property Nenki43Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki43
            End Get
        End Property

        Friend ReadOnly Property Nenki47Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki47
            End Get
        End Property

        Friend ReadOnly Property Nenki49Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki49
            End Get
        End Property

        Friend ReadOnly Property Nenki50Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki50
            End Get
        End Property

        Friend ReadOnly Property Nenki55Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki55
            End Get
        End Property

        Friend ReadOnly Property Nenki60Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki60
            End Get
        End Property

        Friend ReadOnly Property Nenki61Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki61
            End Get
        End Property

        Friend ReadOnly Property Nenki66Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki66
            End Get
        End Property

        Friend ReadOnly Property Nenki70Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki70
            End Get
        End Property

        Friend ReadOnly Property Nenki75Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki75
            End Get
        End Property

        Friend ReadOnly Property Nenki80Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki80
            End Get
        End Property

        Friend ReadOnly Property Nenki90Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki90
            End Get
        End Property

        Friend ReadOnly Property Nenki100Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNenki100
            End Get
        End Property

        Friend ReadOnly Property PostalCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostalCode
            End Get
        End Property

        Friend ReadOnly Property Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property

        Friend ReadOnly Property Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress2
            End Get
        End Property

        Friend ReadOnly Property TelephoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTelephone
            End Get
        End Property

        Friend ReadOnly Property AssortmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssortment
            End Get
        End Property

        Friend ReadOnly Property Jyunban1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnJyunban1
            End Get
        End Property

        Friend ReadOnly Property TYMemoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYMemo
            End Get
        End Property

        Friend ReadOnly Property Bel_HouseNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBel_HouseNo
            End Get
        End Property

        Friend ReadOnly Property DeathFGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeathFG
            End Get
        End Property

        Friend ReadOnly Property KeinenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeinen
            End Get
        End Property

        Friend ReadOnly Property Bel_PostFGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBel_PostFG
            End Get
        End Property

        ''' <summary>
        ''' Because this is the default property, table(0) and table.Item(0) are the same call. The
        ''' index is zero-based over Rows: with 3 rows, indexes 0 to 2 are valid and 3 throws
        ''' IndexOutOfRangeException. The CType throws InvalidCastException if the row at that
        ''' position is not an OldRow.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As OldRow
            Get
                Return CType(Me.Rows(index), OldRow)
            End Get
        End Property

        ''' <summary>
        ''' These typed row events use OldRowChangeEventHandler, so handlers receive an OldRow
        ''' rather than a plain DataRow.
        ''' </summary>
        Public Event OldRowChanged As OldRowChangeEventHandler

        ''' <summary>
        ''' Each of the four events is declared on its own, so a handler attached to OldRowChanging
        ''' is not attached to OldRowChanged or to the Deleting and Deleted pair.
        ''' </summary>
        Public Event OldRowChanging As OldRowChangeEventHandler

        Public Event OldRowDeleted As OldRowChangeEventHandler

        Public Event OldRowDeleting As OldRowChangeEventHandler

        ''' <summary>
        ''' Implements IEnumerable by handing out the Rows enumerator. For Each over the table
        ''' therefore yields each row as Object, including rows marked Deleted, and any cast to
        ''' OldRow is left to the caller.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' DataTable.Clone copies the columns and constraints without rows, building the new object
        ''' through CreateInstance. The cast to OldDataTable works because CreateInstance below
        ''' returns this class. InitVars is then run on the clone, just as dsOld.Clone does for its
        ''' tables. Example: cloning a table that holds 8 rows gives one with the same columns and
        ''' Count 0.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OldDataTable = CType(MyBase.Clone, OldDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Returning OldDataTable here is what makes the base Clone produce the typed class. If
        ''' this returned a plain DataTable, the CType in Clone would throw InvalidCastException.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OldDataTable
        End Function

    End Class

    Partial Public Class OldPrintDataTable

        ''' <summary>
        ''' Cached column handles for the "OldPrint" table, 82 fields in all. Beyond names it shares
        ''' with OldDataTable, it has KeyNo, TYFg, FirstDate, FamilyNameKana, Fax, PTelephone,
        ''' Yagou, Koumoku1 to Koumoku15, Gappi, Pi and DeathAgeJP. It has none of the Nenki,
        ''' BirthNen, BirthTuki, BirthHi, BirthJapanYear, BirthWareki, EverID,
        ''' BuddhistNameReceiptDate, Jyunban1, Bel_HouseNo, Bel_PostFG or Keinen columns. Code
        ''' moving data between the two tables cannot assume identical schemas.
        ''' </summary>
        Private columnKeyNo As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn
        Private columnBuddhistName As Global.System.Data.DataColumn
        Private columnBuddhistNameKana As Global.System.Data.DataColumn
        Private columnTYMemo As Global.System.Data.DataColumn
        Private columnTYFg As Global.System.Data.DataColumn
        Private columnDeathDate As Global.System.Data.DataColumn
        Private columnJapanYear As Global.System.Data.DataColumn
        Private columnSeireki As Global.System.Data.DataColumn
        Private columnTuki As Global.System.Data.DataColumn
        Private columnHi As Global.System.Data.DataColumn
        Private columnFirstDate As Global.System.Data.DataColumn
        Private columnUndefinedDeathDateFg As Global.System.Data.DataColumn
        Private columnHouseNo As Global.System.Data.DataColumn
        Private columnFamilyName As Global.System.Data.DataColumn
        Private columnFamilyNameKana As Global.System.Data.DataColumn
        Private columnDonorName As Global.System.Data.DataColumn
        Private columnZokugara As Global.System.Data.DataColumn
        Private columnBelieverName As Global.System.Data.DataColumn
        Private columnBelieverNameKana As Global.System.Data.DataColumn
        Private columnSex As Global.System.Data.DataColumn
        Private columnDeathAge As Global.System.Data.DataColumn
        Private columnSectionCD As Global.System.Data.DataColumn
        Private columnSectionName As Global.System.Data.DataColumn
        Private columnSectionNameOld As Global.System.Data.DataColumn
        Private columnPostFG As Global.System.Data.DataColumn
        Private columnTeraShubetu As Global.System.Data.DataColumn
        Private columnAcreCD As Global.System.Data.DataColumn
        Private columnAcreName As Global.System.Data.DataColumn
        Private columnPlat As Global.System.Data.DataColumn
        Private columnAcreLine As Global.System.Data.DataColumn
        Private columnAcreNo As Global.System.Data.DataColumn
        Private columnCharnelSpace As Global.System.Data.DataColumn
        Private columnCharnelDate As Global.System.Data.DataColumn
        Private columnEver As Global.System.Data.DataColumn
        Private columnSougiDate As Global.System.Data.DataColumn
        Private columnSougiPlace As Global.System.Data.DataColumn
        Private columnSougiTeraName As Global.System.Data.DataColumn
        Private columnSougiDoshi As Global.System.Data.DataColumn
        Private columnSougiKiroku As Global.System.Data.DataColumn
        Private columnSougiMemo As Global.System.Data.DataColumn
        Private columnMemo1 As Global.System.Data.DataColumn
        Private columnMemo2 As Global.System.Data.DataColumn
        Private columnMemo3 As Global.System.Data.DataColumn
        Private columnMoji1 As Global.System.Data.DataColumn
        Private columnMoji2 As Global.System.Data.DataColumn
        Private columnMoji3 As Global.System.Data.DataColumn
        Private columnSuu1 As Global.System.Data.DataColumn
        Private columnSuu2 As Global.System.Data.DataColumn
        Private columnSuu3 As Global.System.Data.DataColumn
        Private columnKubun1 As Global.System.Data.DataColumn
        Private columnKubun2 As Global.System.Data.DataColumn
        Private columnKubun3 As Global.System.Data.DataColumn
        Private columnKubun4 As Global.System.Data.DataColumn
        Private columnBirthday As Global.System.Data.DataColumn
        Private columnPostalCode As Global.System.Data.DataColumn
        Private columnAddress1 As Global.System.Data.DataColumn
        Private columnAddress2 As Global.System.Data.DataColumn
        Private columnTelephone As Global.System.Data.DataColumn
        Private columnFax As Global.System.Data.DataColumn
        Private columnPTelephone As Global.System.Data.DataColumn
        Private columnAssortment As Global.System.Data.DataColumn
        Private columnYagou As Global.System.Data.DataColumn
        ''' <summary>
        ''' The Koumoku fields run 1 to 15 without gaps, unlike the Nenki series in OldDataTable.
        ''' </summary>
        Private columnKoumoku1 As Global.System.Data.DataColumn
        Private columnKoumoku2 As Global.System.Data.DataColumn
        Private columnKoumoku3 As Global.System.Data.DataColumn
        Private columnKoumoku4 As Global.System.Data.DataColumn
        Private columnKoumoku5 As Global.System.Data.DataColumn
        Private columnKoumoku6 As Global.System.Data.DataColumn
        Private columnKoumoku7 As Global.System.Data.DataColumn
        Private columnKoumoku8 As Global.System.Data.DataColumn
        Private columnKoumoku9 As Global.System.Data.DataColumn
        Private columnKoumoku10 As Global.System.Data.DataColumn
        Private columnKoumoku11 As Global.System.Data.DataColumn
        Private columnKoumoku12 As Global.System.Data.DataColumn
        Private columnKoumoku13 As Global.System.Data.DataColumn
        Private columnKoumoku14 As Global.System.Data.DataColumn
        Private columnKoumoku15 As Global.System.Data.DataColumn
        Private columnGappi As Global.System.Data.DataColumn
        Private columnPi As Global.System.Data.DataColumn
        Private columnDeathAgeJP As Global.System.Data.DataColumn
        Private columnDeathFG As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend constructor that names the table "OldPrint". That string and the one in
        ''' dsOld.InitVars must stay equal for the lookup to find this table.
        ''' </summary>
        Friend Sub New()
            MyBase.New("OldPrint")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Counts the same way as OldDataTable.Count, so rows deleted but not yet accepted are
        ''' included.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' A table with no rows returns 0 here. Indexing it through Item raises an
                ' exception instead of returning Nothing.
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' KeyNoColumn has no counterpart on OldDataTable.
        ''' </summary>
        Friend ReadOnly Property KeyNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeyNo
            End Get
        End Property

        ''' <summary>
        ''' This IDColumn is a different DataColumn object from OldDataTable.IDColumn even though
        ''' the names match. A DataColumn belongs to a single table, and indexing a row of the other
        ''' table with it raises ArgumentException, so row(IDColumn) works only on rows of the
        ''' owning table.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Friend ReadOnly Property BuddhistNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuddhistName
            End Get
        End Property

        Friend ReadOnly Property BuddhistNameKanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuddhistNameKana
            End Get
        End Property

        Friend ReadOnly Property TYMemoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYMemo
            End Get
        End Property

        Friend ReadOnly Property TYFgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYFg
            End Get
        End Property

        Friend ReadOnly Property DeathDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeathDate
            End Get
        End Property

        Friend ReadOnly Property JapanYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJapanYear
            End Get
        End Property

        Friend ReadOnly Property SeirekiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeireki
            End Get
        End Property

        Friend ReadOnly Property TukiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTuki
            End Get
        End Property

        Friend ReadOnly Property HiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHi
            End Get
        End Property

        Friend ReadOnly Property FirstDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstDate
            End Get
        End Property

        Friend ReadOnly Property UndefinedDeathDateFgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUndefinedDeathDateFg
            End Get
        End Property

        Friend ReadOnly Property HouseNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseNo
            End Get
        End Property

        Friend ReadOnly Property FamilyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFamilyName
            End Get
        End Property

        Friend ReadOnly Property FamilyNameKanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFamilyNameKana
            End Get
        End Property

        Friend ReadOnly Property DonorNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDonorName
            End Get
        End Property

        Friend ReadOnly Property ZokugaraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZokugara
            End Get
        End Property

        Friend ReadOnly Property BelieverNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBelieverName
            End Get
        End Property

        Friend ReadOnly Property BelieverNameKanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBelieverNameKana
            End Get
        End Property

        Friend ReadOnly Property SexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSex
            End Get
        End Property

        Friend ReadOnly Property DeathAgeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeathAge
            End Get
        End Property

        Friend ReadOnly Property SectionCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSectionCD
            End Get
        End Property

        Friend ReadOnly Property SectionNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSectionName
            End Get
        End Property

        Friend ReadOnly Property SectionNameOldColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSectionNameOld
            End Get
        End Property

        Friend ReadOnly Property PostFGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostFG
            End Get
        End Property

        Friend ReadOnly Property TeraShubetuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeraShubetu
            End Get
        End Property

        Friend ReadOnly Property AcreCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcreCD
            End Get
        End Property

        Friend ReadOnly Property AcreNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcreName
            End Get
        End Property

        Friend ReadOnly Property PlatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlat
            End Get
        End Property

        Friend ReadOnly Property AcreLineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcreLine
            End Get
        End Property

        Friend ReadOnly Property AcreNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcreNo
            End Get
        End Property

        Friend ReadOnly Property CharnelSpaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCharnelSpace
            End Get
        End Property

        Friend ReadOnly Property CharnelDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCharnelDate
            End Get
        End Property

        Friend ReadOnly Property EverColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEver
            End Get
        End Property

        Friend ReadOnly Property SougiDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSougiDate
            End Get
        End Property

        Friend ReadOnly Property SougiPlaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSougiPlace
            End Get
        End Property

        Friend ReadOnly Property SougiTeraNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSougiTeraName
            End Get
        End Property

        Friend ReadOnly Property SougiDoshiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSougiDoshi
            End Get
        End Property

        Friend ReadOnly Property SougiKirokuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSougiKiroku
            End Get
        End Property

        Friend ReadOnly Property SougiMemoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSougiMemo
            End Get
        End Property

        Friend ReadOnly Property Memo1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo1
            End Get
        End Property

        Friend ReadOnly Property Memo2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo2
            End Get
        End Property

        Friend ReadOnly Property Memo3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo3
            End Get
        End Property

        Friend ReadOnly Property Moji1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMoji1
            End Get
        End Property

        Friend ReadOnly Property Moji2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMoji2
            End Get
        End Property

        Friend ReadOnly Property Moji3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMoji3
            End Get
        End Property

        Friend ReadOnly Property Suu1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuu1
            End Get
        End Property

        Friend ReadOnly Property Suu2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuu2
            End Get
        End Property

        Friend ReadOnly Property Suu3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuu3
            End Get
        End Property

        Friend ReadOnly Property Kubun1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKubun1
            End Get
        End Property

        Friend ReadOnly Property Kubun2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKubun2
            End Get
        End Property

        Friend ReadOnly Property Kubun3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKubun3
            End Get
        End Property

        Friend ReadOnly Property Kubun4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKubun4
            End Get
        End Property

        Friend ReadOnly Property BirthdayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthday
            End Get
        End Property

        Friend ReadOnly Property PostalCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostalCode
            End Get
        End Property

        Friend ReadOnly Property Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property

        Friend ReadOnly Property Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress2
            End Get
        End Property

        Friend ReadOnly Property TelephoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTelephone
            End Get
        End Property

        Friend ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property

        Friend ReadOnly Property PTelephoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPTelephone
            End Get
        End Property

        Friend ReadOnly Property AssortmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssortment
            End Get
        End Property

        Friend ReadOnly Property YagouColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYagou
            End Get
        End Property

        ''' <summary>
        ''' The fifteen Koumoku accessors follow the same pattern, and each returns its own cached
        ''' field.
        ''' </summary>
        Friend ReadOnly Property Koumoku1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku1
            End Get
        End Property

        Friend ReadOnly Property Koumoku2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku2
            End Get
        End Property

        Friend ReadOnly Property Koumoku3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku3
            End Get
        End Property

        Friend ReadOnly Property Koumoku4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku4
            End Get
        End Property

        Friend ReadOnly Property Koumoku5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku5
            End Get
        End Property

        Friend ReadOnly Property Koumoku6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku6
            End Get
        End Property

        Friend ReadOnly Property Koumoku7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku7
            End Get
        End Property

        Friend ReadOnly Property Koumoku8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku8
            End Get
        End Property

        Friend ReadOnly Property Koumoku9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku9
            End Get
        End Property

        Friend ReadOnly Property Koumoku10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku10
            End Get
        End Property

        Friend ReadOnly Property Koumoku11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku11
            End Get
        End Property

        Friend ReadOnly Property Koumoku12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku12
            End Get
        End Property

        Friend ReadOnly Property Koumoku13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku13
            End Get
        End Property

        Friend ReadOnly Property Koumoku14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku14
            End Get
        End Property

        Friend ReadOnly Property Koumoku15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoumoku15
            End Get
        End Property

        Friend ReadOnly Property GappiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGappi
            End Get
        End Property

        Friend ReadOnly Property PiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPi
            End Get
        End Property

        Friend ReadOnly Property DeathAgeJPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeathAgeJP
            End Get
        End Property

        Friend ReadOnly Property DeathFGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeathFG
            End Get
        End Property

        ''' <summary>
        ''' Same zero-based indexing and cast as OldDataTable.Item, but yielding OldPrintRow. On an
        ''' empty table, table(0) throws IndexOutOfRangeException.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As OldPrintRow
            Get
                Return CType(Me.Rows(index), OldPrintRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed events for OldPrint rows, using OldPrintRowChangeEventHandler so that handlers
        ''' receive an OldPrintRow.
        ''' </summary>
        Public Event OldPrintRowChanged As OldPrintRowChangeEventHandler

        Public Event OldPrintRowChanging As OldPrintRowChangeEventHandler

        Public Event OldPrintRowDeleted As OldPrintRowChangeEventHandler

        Public Event OldPrintRowDeleting As OldPrintRowChangeEventHandler

    End Class

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over this class's members instead of into them
    ''' while stepping through code.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class OldRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Holds the row exactly as passed to the constructor. Nothing is accepted and stored
        ''' without any check.
        ''' </summary>
        Private eventRow As OldRow

        ''' <summary>
        ''' A DataRowAction value, such as Add, Change or Delete, that tells handlers what happened
        ''' to Row.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Keeps both arguments for the life of the object. Neither property has a setter, so a
        ''' handler cannot change what handlers called after it will read.
        ''' </summary>
        Public Sub New(ByVal row As OldRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Returns exactly what the constructor received, with no lookup or conversion.
        ''' </summary>
        Public ReadOnly Property Row() As OldRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Returns the DataRowAction given at construction, unchanged.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

End Class
