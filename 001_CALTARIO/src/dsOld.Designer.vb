Partial Public Class dsOld
    Inherits Global.System.Data.DataSet

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class OldPrintRow
        Inherits Global.System.Data.DataRow

        Private tableOldPrint As OldPrintDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOldPrint = CType(Me.Table, OldPrintDataTable)
        End Sub

        Public Property KeyNo() As Integer
            Get
                Return CType(Me(Me.tableOldPrint.KeyNoColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableOldPrint.KeyNoColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableOldPrint.IDColumn) = value
            End Set
        End Property

        Public Property BuddhistName() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.BuddhistNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.BuddhistNameColumn) = value
            End Set
        End Property

        Public Property BuddhistNameKana() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.BuddhistNameKanaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.BuddhistNameKanaColumn) = value
            End Set
        End Property

        Public Property TYMemo() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.TYMemoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.TYMemoColumn) = value
            End Set
        End Property

        Public Property TYFg() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.TYFgColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableOldPrint.TYFgColumn) = value
            End Set
        End Property

        Public Property DeathDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.DeathDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOldPrint.DeathDateColumn) = value
            End Set
        End Property

        Public Property JapanYear() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.JapanYearColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.JapanYearColumn) = value
            End Set
        End Property

        Public Property Seireki() As Integer
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.SeirekiColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableOldPrint.SeirekiColumn) = value
            End Set
        End Property

    End Class

	Partial Public Class OldPrintDataTable
		Inherits Global.System.Data.DataTable
		Implements Global.System.Collections.IEnumerable

		Public Function AddOldPrintRow(ByVal ID As Integer, ByVal BuddhistName As String, ByVal BuddhistNameKana As String, ByVal TYMemo As String, ByVal TYFg As Boolean, ByVal DeathDate As Date, ByVal JapanYear As String, ByVal Seireki As Integer, ByVal Tuki As Integer, ByVal Hi As Integer, ByVal FirstDate As Date, ByVal UndefinedDeathDateFg As Boolean, ByVal HouseNo As Integer, ByVal FamilyName As String, ByVal FamilyNameKana As String, ByVal DonorName As String, ByVal Zokugara As String, ByVal BelieverName As String, ByVal BelieverNameKana As String, ByVal Sex As String, ByVal DeathAge As Integer, ByVal SectionCD As Short, ByVal SectionName As String, ByVal SectionNameOld As String, ByVal PostFG As Boolean, ByVal TeraShubetu As String, ByVal AcreCD As String, ByVal AcreName As String, ByVal Plat As String, ByVal AcreLine As String, ByVal AcreNo As String, ByVal CharnelSpace As String, ByVal CharnelDate As Date, ByVal Ever As String, ByVal SougiDate As Date, ByVal SougiPlace As String, ByVal SougiTeraName As String, ByVal SougiDoshi As String, ByVal SougiKiroku As String, ByVal SougiMemo As String, ByVal Memo1 As String, ByVal Memo2 As String, ByVal Memo3 As String, ByVal Moji1 As String, ByVal Moji2 As String, ByVal Moji3 As String, ByVal Suu1 As Integer, ByVal Suu2 As Integer, ByVal Suu3 As Integer, ByVal Kubun1 As Boolean, ByVal Kubun2 As Boolean, ByVal Kubun3 As Boolean, ByVal Kubun4 As Boolean, ByVal Birthday As Date, ByVal PostalCode As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Telephone As String, ByVal Fax As String, ByVal PTelephone As String, ByVal Assortment As String, ByVal Yagou As String, ByVal Koumoku1 As Boolean, ByVal Koumoku2 As Boolean, ByVal Koumoku3 As Boolean, ByVal Koumoku4 As Boolean, ByVal Koumoku5 As Boolean, ByVal Koumoku6 As Boolean, ByVal Koumoku7 As Boolean, ByVal Koumoku8 As Boolean, ByVal Koumoku9 As Boolean, ByVal Koumoku10 As Boolean, ByVal Koumoku11 As Boolean, ByVal Koumoku12 As Boolean, ByVal Koumoku13 As Boolean, ByVal Koumoku14 As Boolean, ByVal Koumoku15 As Boolean, ByVal Gappi As String, ByVal Pi As String, ByVal DeathAgeJP As String, ByVal DeathFG As Boolean) As OldPrintRow
			Dim _instance As OldPrintRow = CType(Me.NewRow, OldPrintRow)
			Dim columnValuesArray() As Object = New Object() {Nothing, ID, BuddhistName, BuddhistNameKana, TYMemo, TYFg, DeathDate, JapanYear, Seireki, Tuki, Hi, FirstDate, UndefinedDeathDateFg, HouseNo, FamilyName, FamilyNameKana, DonorName, Zokugara, BelieverName, BelieverNameKana, Sex, DeathAge, SectionCD, SectionName, SectionNameOld, PostFG, TeraShubetu, AcreCD, AcreName, Plat, AcreLine, AcreNo, CharnelSpace, CharnelDate, Ever, SougiDate, SougiPlace, SougiTeraName, SougiDoshi, SougiKiroku, SougiMemo, Memo1, Memo2, Memo3, Moji1, Moji2, Moji3, Suu1, Suu2, Suu3, Kubun1, Kubun2, Kubun3, Kubun4, Birthday, PostalCode, Address1, Address2, Telephone, Fax, PTelephone, Assortment, Yagou, Koumoku1, Koumoku2, Koumoku3, Koumoku4, Koumoku5, Koumoku6, Koumoku7, Koumoku8, Koumoku9, Koumoku10, Koumoku11, Koumoku12, Koumoku13, Koumoku14, Koumoku15, Gappi, Pi, DeathAgeJP, DeathFG}
			_instance.ItemArray = columnValuesArray
			Me.Rows.Add(_instance)
			Return _instance
		End Function

		Public Function FindByKeyNo(ByVal KeyNo As Integer) As OldPrintRow
			Return CType(Me.Rows.Find(New Object() {KeyNo}), OldPrintRow)
		End Function

		Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
			Return Me.Rows.GetEnumerator
		End Function

		Public Overrides Function Clone() As Global.System.Data.DataTable
			Dim cln As OldPrintDataTable = CType(MyBase.Clone, OldPrintDataTable)
			cln.InitVars()
			Return cln
		End Function

		Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
			Return New OldPrintDataTable
		End Function

		Friend Sub InitVars()
			Me.columnKeyNo = MyBase.Columns("KeyNo")
			Me.columnID = MyBase.Columns("ID")
			Me.columnBuddhistName = MyBase.Columns("BuddhistName")
			Me.columnBuddhistNameKana = MyBase.Columns("BuddhistNameKana")
			Me.columnTYMemo = MyBase.Columns("TYMemo")
			Me.columnTYFg = MyBase.Columns("TYFg")
			Me.columnDeathDate = MyBase.Columns("DeathDate")
			Me.columnJapanYear = MyBase.Columns("JapanYear")
			Me.columnSeireki = MyBase.Columns("Seireki")
			Me.columnTuki = MyBase.Columns("Tuki")
			Me.columnHi = MyBase.Columns("Hi")
			Me.columnFirstDate = MyBase.Columns("FirstDate")
			Me.columnUndefinedDeathDateFg = MyBase.Columns("UndefinedDeathDateFg")
			Me.columnHouseNo = MyBase.Columns("HouseNo")
			Me.columnFamilyName = MyBase.Columns("FamilyName")
			Me.columnFamilyNameKana = MyBase.Columns("FamilyNameKana")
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
			Me.columnTeraShubetu = MyBase.Columns("TeraShubetu")
			Me.columnAcreCD = MyBase.Columns("AcreCD")
			Me.columnAcreName = MyBase.Columns("AcreName")
			Me.columnPlat = MyBase.Columns("Plat")
			Me.columnAcreLine = MyBase.Columns("AcreLine")
			Me.columnAcreNo = MyBase.Columns("AcreNo")
			Me.columnCharnelSpace = MyBase.Columns("CharnelSpace")
			Me.columnCharnelDate = MyBase.Columns("CharnelDate")
			Me.columnEver = MyBase.Columns("Ever")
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
			Me.columnPostalCode = MyBase.Columns("PostalCode")
			Me.columnAddress1 = MyBase.Columns("Address1")
			Me.columnAddress2 = MyBase.Columns("Address2")
			Me.columnTelephone = MyBase.Columns("Telephone")
			Me.columnFax = MyBase.Columns("Fax")
			Me.columnPTelephone = MyBase.Columns("PTelephone")
			Me.columnAssortment = MyBase.Columns("Assortment")
			Me.columnYagou = MyBase.Columns("Yagou")
			Me.columnKoumoku1 = MyBase.Columns("Koumoku1")
			Me.columnKoumoku2 = MyBase.Columns("Koumoku2")
			Me.columnKoumoku3 = MyBase.Columns("Koumoku3")
			Me.columnKoumoku4 = MyBase.Columns("Koumoku4")
			Me.columnKoumoku5 = MyBase.Columns("Koumoku5")
			Me.columnKoumoku6 = MyBase.Columns("Koumoku6")
			Me.columnKoumoku7 = MyBase.Columns("Koumoku7")
			Me.columnKoumoku8 = MyBase.Columns("Koumoku8")
			Me.columnKoumoku9 = MyBase.Columns("Koumoku9")
			Me.columnKoumoku10 = MyBase.Columns("Koumoku10")
			Me.columnKoumoku11 = MyBase.Columns("Koumoku11")
			Me.columnKoumoku12 = MyBase.Columns("Koumoku12")
			Me.columnKoumoku13 = MyBase.Columns("Koumoku13")
			Me.columnKoumoku14 = MyBase.Columns("Koumoku14")
			Me.columnKoumoku15 = MyBase.Columns("Koumoku15")
			Me.columnGappi = MyBase.Columns("Gappi")
			Me.columnPi = MyBase.Columns("Pi")
			Me.columnDeathAgeJP = MyBase.Columns("DeathAgeJP")
			Me.columnDeathFG = MyBase.Columns("DeathFG")
		End Sub

		Private Sub InitClass()
			Me.columnKeyNo = New Global.System.Data.DataColumn("KeyNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKeyNo)
			Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnID)
			Me.columnBuddhistName = New Global.System.Data.DataColumn("BuddhistName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnBuddhistName)
			Me.columnBuddhistNameKana = New Global.System.Data.DataColumn("BuddhistNameKana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnBuddhistNameKana)
			Me.columnTYMemo = New Global.System.Data.DataColumn("TYMemo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnTYMemo)
			Me.columnTYFg = New Global.System.Data.DataColumn("TYFg", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnTYFg)
			Me.columnDeathDate = New Global.System.Data.DataColumn("DeathDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnDeathDate)
			Me.columnJapanYear = New Global.System.Data.DataColumn("JapanYear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnJapanYear)
			Me.columnSeireki = New Global.System.Data.DataColumn("Seireki", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSeireki)
			Me.columnTuki = New Global.System.Data.DataColumn("Tuki", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnTuki)
			Me.columnHi = New Global.System.Data.DataColumn("Hi", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnHi)
			Me.columnFirstDate = New Global.System.Data.DataColumn("FirstDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnFirstDate)
			Me.columnUndefinedDeathDateFg = New Global.System.Data.DataColumn("UndefinedDeathDateFg", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnUndefinedDeathDateFg)
			Me.columnHouseNo = New Global.System.Data.DataColumn("HouseNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnHouseNo)
			Me.columnFamilyName = New Global.System.Data.DataColumn("FamilyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnFamilyName)
			Me.columnFamilyNameKana = New Global.System.Data.DataColumn("FamilyNameKana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnFamilyNameKana)
			Me.columnDonorName = New Global.System.Data.DataColumn("DonorName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnDonorName)
			Me.columnZokugara = New Global.System.Data.DataColumn("Zokugara", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnZokugara)
			Me.columnBelieverName = New Global.System.Data.DataColumn("BelieverName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnBelieverName)
			Me.columnBelieverNameKana = New Global.System.Data.DataColumn("BelieverNameKana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnBelieverNameKana)
			Me.columnSex = New Global.System.Data.DataColumn("Sex", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSex)
			Me.columnDeathAge = New Global.System.Data.DataColumn("DeathAge", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnDeathAge)
			Me.columnSectionCD = New Global.System.Data.DataColumn("SectionCD", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSectionCD)
			Me.columnSectionName = New Global.System.Data.DataColumn("SectionName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSectionName)
			Me.columnSectionNameOld = New Global.System.Data.DataColumn("SectionNameOld", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSectionNameOld)
			Me.columnPostFG = New Global.System.Data.DataColumn("PostFG", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnPostFG)
			Me.columnTeraShubetu = New Global.System.Data.DataColumn("TeraShubetu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnTeraShubetu)
			Me.columnAcreCD = New Global.System.Data.DataColumn("AcreCD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnAcreCD)
			Me.columnAcreName = New Global.System.Data.DataColumn("AcreName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnAcreName)
			Me.columnPlat = New Global.System.Data.DataColumn("Plat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnPlat)
			Me.columnAcreLine = New Global.System.Data.DataColumn("AcreLine", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnAcreLine)
			Me.columnAcreNo = New Global.System.Data.DataColumn("AcreNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnAcreNo)
			Me.columnCharnelSpace = New Global.System.Data.DataColumn("CharnelSpace", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnCharnelSpace)
			Me.columnCharnelDate = New Global.System.Data.DataColumn("CharnelDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnCharnelDate)
			Me.columnEver = New Global.System.Data.DataColumn("Ever", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnEver)
			Me.columnSougiDate = New Global.System.Data.DataColumn("SougiDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSougiDate)
			Me.columnSougiPlace = New Global.System.Data.DataColumn("SougiPlace", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSougiPlace)
			Me.columnSougiTeraName = New Global.System.Data.DataColumn("SougiTeraName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSougiTeraName)
			Me.columnSougiDoshi = New Global.System.Data.DataColumn("SougiDoshi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSougiDoshi)
			Me.columnSougiKiroku = New Global.System.Data.DataColumn("SougiKiroku", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSougiKiroku)
			Me.columnSougiMemo = New Global.System.Data.DataColumn("SougiMemo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSougiMemo)
			Me.columnMemo1 = New Global.System.Data.DataColumn("Memo1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnMemo1)
			Me.columnMemo2 = New Global.System.Data.DataColumn("Memo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnMemo2)
			Me.columnMemo3 = New Global.System.Data.DataColumn("Memo3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnMemo3)
			Me.columnMoji1 = New Global.System.Data.DataColumn("Moji1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnMoji1)
			Me.columnMoji2 = New Global.System.Data.DataColumn("Moji2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnMoji2)
			Me.columnMoji3 = New Global.System.Data.DataColumn("Moji3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnMoji3)
			Me.columnSuu1 = New Global.System.Data.DataColumn("Suu1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSuu1)
			Me.columnSuu2 = New Global.System.Data.DataColumn("Suu2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSuu2)
			Me.columnSuu3 = New Global.System.Data.DataColumn("Suu3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSuu3)
			Me.columnKubun1 = New Global.System.Data.DataColumn("Kubun1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKubun1)
			Me.columnKubun2 = New Global.System.Data.DataColumn("Kubun2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKubun2)
			Me.columnKubun3 = New Global.System.Data.DataColumn("Kubun3", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKubun3)
			Me.columnKubun4 = New Global.System.Data.DataColumn("Kubun4", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKubun4)
			Me.columnBirthday = New Global.System.Data.DataColumn("Birthday", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnBirthday)
			Me.columnPostalCode = New Global.System.Data.DataColumn("PostalCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnPostalCode)
			Me.columnAddress1 = New Global.System.Data.DataColumn("Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnAddress1)
			Me.columnAddress2 = New Global.System.Data.DataColumn("Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnAddress2)
			Me.columnTelephone = New Global.System.Data.DataColumn("Telephone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnTelephone)
			Me.columnFax = New Global.System.Data.DataColumn("Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnFax)
			Me.columnPTelephone = New Global.System.Data.DataColumn("PTelephone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnPTelephone)
			Me.columnAssortment = New Global.System.Data.DataColumn("Assortment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnAssortment)
			Me.columnYagou = New Global.System.Data.DataColumn("Yagou", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnYagou)
			Me.columnKoumoku1 = New Global.System.Data.DataColumn("Koumoku1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku1)
			Me.columnKoumoku2 = New Global.System.Data.DataColumn("Koumoku2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku2)
			Me.columnKoumoku3 = New Global.System.Data.DataColumn("Koumoku3", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku3)
			Me.columnKoumoku4 = New Global.System.Data.DataColumn("Koumoku4", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku4)
			Me.columnKoumoku5 = New Global.System.Data.DataColumn("Koumoku5", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku5)
			Me.columnKoumoku6 = New Global.System.Data.DataColumn("Koumoku6", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku6)
			Me.columnKoumoku7 = New Global.System.Data.DataColumn("Koumoku7", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku7)
			Me.columnKoumoku8 = New Global.System.Data.DataColumn("Koumoku8", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku8)
			Me.columnKoumoku9 = New Global.System.Data.DataColumn("Koumoku9", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku9)
			Me.columnKoumoku10 = New Global.System.Data.DataColumn("Koumoku10", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku10)
			Me.columnKoumoku11 = New Global.System.Data.DataColumn("Koumoku11", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku11)
			Me.columnKoumoku12 = New Global.System.Data.DataColumn("Koumoku12", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku12)
			Me.columnKoumoku13 = New Global.System.Data.DataColumn("Koumoku13", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku13)
			Me.columnKoumoku14 = New Global.System.Data.DataColumn("Koumoku14", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku14)
			Me.columnKoumoku15 = New Global.System.Data.DataColumn("Koumoku15", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnKoumoku15)
			Me.columnGappi = New Global.System.Data.DataColumn("Gappi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnGappi)
			Me.columnPi = New Global.System.Data.DataColumn("Pi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnPi)
			Me.columnDeathAgeJP = New Global.System.Data.DataColumn("DeathAgeJP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnDeathAgeJP)
			Me.columnDeathFG = New Global.System.Data.DataColumn("DeathFG", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnDeathFG)
			Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsOldKey2", New Global.System.Data.DataColumn() {Me.columnKeyNo}, True))
			Me.columnKeyNo.AutoIncrement = True
			Me.columnKeyNo.AllowDBNull = False
			Me.columnKeyNo.Unique = True
		End Sub

		Public Function NewOldPrintRow() As OldPrintRow
			Return CType(Me.NewRow, OldPrintRow)
		End Function

		Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
			Return New OldPrintRow(builder)
		End Function

		Protected Overrides Function GetRowType() As Global.System.Type
			Return GetType(OldPrintRow)
		End Function

		Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanged(e)
			RaiseEvent OldPrintRowChanged(Me, New OldPrintRowChangeEvent(CType(e.Row, OldPrintRow), e.Action))
		End Sub

		Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanging(e)
			RaiseEvent OldPrintRowChanging(Me, New OldPrintRowChangeEvent(CType(e.Row, OldPrintRow), e.Action))
		End Sub

		Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleted(e)
			RaiseEvent OldPrintRowDeleted(Me, New OldPrintRowChangeEvent(CType(e.Row, OldPrintRow), e.Action))
		End Sub

		Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleting(e)
			RaiseEvent OldPrintRowDeleting(Me, New OldPrintRowChangeEvent(CType(e.Row, OldPrintRow), e.Action))
		End Sub

		Public Sub RemoveOldPrintRow(ByVal row As OldPrintRow)
			Me.Rows.Remove(row)
		End Sub

	End Class

End Class
