'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Public Class dsMirai
    Inherits Global.System.Data.DataSet
    
    Private tableOldPrint As OldPrintDataTable

    Public Sub New()
        MyBase.New

        Me.InitClass

        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New

        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)

        If (Not (strSchema) Is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet

            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))

            If Not (ds.Tables("OldPrint") Is Nothing) Then Me.Tables.Add(New OldPrintDataTable(ds.Tables("OldPrint")))

            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.InitClass()
        End If

        Me.GetSerializationData(info, context)

        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property OldPrint() As OldPrintDataTable
        Get
            Return Me.tableOldPrint
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsMirai = CType(MyBase.Clone, dsMirai)

        cln.InitVars()

        Return cln
    End Function

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        Me.Reset()

        Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet

        ds.ReadXml(reader)

        If Not (ds.Tables("OldPrint") Is Nothing) Then Me.Tables.Add(New OldPrintDataTable(ds.Tables("OldPrint")))

        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
        Me.InitVars()
    End Sub

    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream

        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))

        stream.Position = 0

        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    Friend Sub InitVars()
        Me.tableOldPrint = CType(Me.Tables("OldPrint"), OldPrintDataTable)

        If Not (Me.tableOldPrint Is Nothing) Then Me.tableOldPrint.InitVars()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "dsMirai"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsMirai.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("ja-JP")
        Me.CaseSensitive = False
        Me.EnforceConstraints = True

        Me.tableOldPrint = New OldPrintDataTable

        Me.Tables.Add(tableOldPrint)
    End Sub

    Private Function ShouldSerializeOldPrint() As Boolean
        Return False
    End Function

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    Public Delegate Sub OldPrintRowChangeEventHandler(ByVal sender As Object, ByVal e As OldPrintRowChangeEvent)

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class OldPrintDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnAcreCD As Global.System.Data.DataColumn

        Private columnAcreLine As Global.System.Data.DataColumn

        Private columnAcreName As Global.System.Data.DataColumn

        Private columnAcreNo As Global.System.Data.DataColumn

        Private columnBelieverName As Global.System.Data.DataColumn

        Private columnBelieverNameKana As Global.System.Data.DataColumn

        Private columnBirthday As Global.System.Data.DataColumn

        Private columnBuddhistName As Global.System.Data.DataColumn

        Private columnBuddhistNameKana As Global.System.Data.DataColumn

        Private columnCharnelDate As Global.System.Data.DataColumn

        Private columnCharnelSpace As Global.System.Data.DataColumn

        Private columnDeathAge As Global.System.Data.DataColumn

        Private columnDeathAgeJP As Global.System.Data.DataColumn

        Private columnDeathDate As Global.System.Data.DataColumn

        Private columnDeathFG As Global.System.Data.DataColumn

        Private columnDonorName As Global.System.Data.DataColumn

        Private columnEver As Global.System.Data.DataColumn

        Private columnFamilyName As Global.System.Data.DataColumn

        Private columnGappi As Global.System.Data.DataColumn

        Private columnHouseNo As Global.System.Data.DataColumn

        Private columnID As Global.System.Data.DataColumn

        Private columnJapanYear As Global.System.Data.DataColumn

        Private columnMemo1 As Global.System.Data.DataColumn

        Private columnMemo2 As Global.System.Data.DataColumn

        Private columnMiraiDate As Global.System.Data.DataColumn

        Private columnMiraiDateJP As Global.System.Data.DataColumn

        Private columnPi As Global.System.Data.DataColumn

        Private columnPostFG As Global.System.Data.DataColumn

        Private columnSectionCD As Global.System.Data.DataColumn

        Private columnSectionName As Global.System.Data.DataColumn

        Private columnSectionNameOld As Global.System.Data.DataColumn

        Private columnSex As Global.System.Data.DataColumn

        Private columnTeraShubetu As Global.System.Data.DataColumn

        Private columnTYMemo As Global.System.Data.DataColumn

        Private columnZokugara As Global.System.Data.DataColumn

        Friend Sub New()
            MyBase.New("OldPrint")

            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)

            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then Me.CaseSensitive = table.CaseSensitive

            If (table.Locale.ToString() <> table.DataSet.Locale.ToString()) Then Me.Locale = table.Locale

            If (table.Namespace <> table.DataSet.Namespace) Then Me.Namespace = table.Namespace

            Me.Prefix = table.Prefix

            Me.MinimumCapacity = table.MinimumCapacity

            Me.DisplayExpression = table.DisplayExpression
        End Sub

        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property AcreCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcreCD
            End Get
        End Property

        Friend ReadOnly Property AcreLineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcreLine
            End Get
        End Property

        Friend ReadOnly Property AcreNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcreName
            End Get
        End Property

        Friend ReadOnly Property AcreNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcreNo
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

        Friend ReadOnly Property BirthdayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthday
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

        Friend ReadOnly Property CharnelDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCharnelDate
            End Get
        End Property

        Friend ReadOnly Property CharnelSpaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCharnelSpace
            End Get
        End Property

        Friend ReadOnly Property DeathAgeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeathAge
            End Get
        End Property

        Friend ReadOnly Property DeathAgeJPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeathAgeJP
            End Get
        End Property

        Friend ReadOnly Property DeathDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeathDate
            End Get
        End Property

        Friend ReadOnly Property DeathFGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeathFG
            End Get
        End Property

        Friend ReadOnly Property DonorNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDonorName
            End Get
        End Property

        Friend ReadOnly Property EverColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEver
            End Get
        End Property

        Friend ReadOnly Property FamilyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFamilyName
            End Get
        End Property

        Friend ReadOnly Property GappiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGappi
            End Get
        End Property

        Friend ReadOnly Property HouseNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseNo
            End Get
        End Property

        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Friend ReadOnly Property JapanYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJapanYear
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

        Friend ReadOnly Property MiraiDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMiraiDate
            End Get
        End Property

        Friend ReadOnly Property MiraiDateJPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMiraiDateJP
            End Get
        End Property

        Friend ReadOnly Property PiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPi
            End Get
        End Property

        Friend ReadOnly Property PostFGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostFG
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

        Friend ReadOnly Property SexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSex
            End Get
        End Property

        Friend ReadOnly Property TeraShubetuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeraShubetu
            End Get
        End Property

        Friend ReadOnly Property TYMemoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYMemo
            End Get
        End Property

        Friend ReadOnly Property ZokugaraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZokugara
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As OldPrintRow
            Get
                Return CType(Me.Rows(index), OldPrintRow)
            End Get
        End Property

        Public Event OldPrintRowChanged As OldPrintRowChangeEventHandler

        Public Event OldPrintRowChanging As OldPrintRowChangeEventHandler

        Public Event OldPrintRowDeleted As OldPrintRowChangeEventHandler

        Public Event OldPrintRowDeleting As OldPrintRowChangeEventHandler

        Public Overloads Sub AddOldPrintRow(ByVal row As OldPrintRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddOldPrintRow(ByVal AcreCD As String, ByVal AcreLine As String, ByVal AcreName As String, ByVal AcreNo As String, ByVal BelieverName As String, ByVal BelieverNameKana As String, ByVal Birthday As Date, ByVal BuddhistName As String, ByVal BuddhistNameKana As String, ByVal CharnelDate As Date, ByVal CharnelSpace As String, ByVal DeathAge As Integer, ByVal DeathAgeJP As String, ByVal DeathDate As Date, ByVal DeathFG As Boolean, ByVal DonorName As String, ByVal Ever As String, ByVal FamilyName As String, ByVal Gappi As String, ByVal HouseNo As Integer, ByVal JapanYear As String, ByVal Memo1 As String, ByVal Memo2 As String, ByVal MiraiDate As Date, ByVal MiraiDateJP As String, ByVal Pi As String, ByVal PostFG As Boolean, ByVal SectionCD As Short, ByVal SectionName As String, ByVal SectionNameOld As String, ByVal Sex As String, ByVal TeraShubetu As String, ByVal TYMemo As String, ByVal Zokugara As String) As OldPrintRow
            Dim rowOldPrintRow As OldPrintRow = CType(Me.NewRow, OldPrintRow)

            Dim columnValuesArray() As Object = New Object() {AcreCD, AcreLine, AcreName, AcreNo, BelieverName, BelieverNameKana, Birthday, BuddhistName, BuddhistNameKana, CharnelDate, CharnelSpace, DeathAge, DeathAgeJP, DeathDate, DeathFG, DonorName, Ever, FamilyName, Gappi, HouseNo, Nothing, JapanYear, Memo1, Memo2, MiraiDate, MiraiDateJP, Pi, PostFG, SectionCD, SectionName, SectionNameOld, Sex, TeraShubetu, TYMemo, Zokugara}
            rowOldPrintRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOldPrintRow)
            Return rowOldPrintRow
        End Function

        Public Function FindByID(ByVal ID As Integer) As OldPrintRow
            Return CType(Me.Rows.Find(New Object() {ID}), OldPrintRow)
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
            Me.columnAcreCD = MyBase.Columns("AcreCD")
            Me.columnAcreLine = MyBase.Columns("AcreLine")
            Me.columnAcreName = MyBase.Columns("AcreName")
            Me.columnAcreNo = MyBase.Columns("AcreNo")
            Me.columnBelieverName = MyBase.Columns("BelieverName")
            Me.columnBelieverNameKana = MyBase.Columns("BelieverNameKana")
            Me.columnBirthday = MyBase.Columns("Birthday")
            Me.columnBuddhistName = MyBase.Columns("BuddhistName")
            Me.columnBuddhistNameKana = MyBase.Columns("BuddhistNameKana")
            Me.columnCharnelDate = MyBase.Columns("CharnelDate")
            Me.columnCharnelSpace = MyBase.Columns("CharnelSpace")
            Me.columnDeathAge = MyBase.Columns("DeathAge")
            Me.columnDeathAgeJP = MyBase.Columns("DeathAgeJP")
            Me.columnDeathDate = MyBase.Columns("DeathDate")
            Me.columnDeathFG = MyBase.Columns("DeathFG")
            Me.columnDonorName = MyBase.Columns("DonorName")
            Me.columnEver = MyBase.Columns("Ever")
            Me.columnFamilyName = MyBase.Columns("FamilyName")
            Me.columnGappi = MyBase.Columns("Gappi")
            Me.columnHouseNo = MyBase.Columns("HouseNo")
            Me.columnID = MyBase.Columns("ID")
            Me.columnJapanYear = MyBase.Columns("JapanYear")
            Me.columnMemo1 = MyBase.Columns("Memo1")
            Me.columnMemo2 = MyBase.Columns("Memo2")
            Me.columnMiraiDate = MyBase.Columns("MiraiDate")
            Me.columnMiraiDateJP = MyBase.Columns("MiraiDateJP")
            Me.columnPi = MyBase.Columns("Pi")
            Me.columnPostFG = MyBase.Columns("PostFG")
            Me.columnSectionCD = MyBase.Columns("SectionCD")
            Me.columnSectionName = MyBase.Columns("SectionName")
            Me.columnSectionNameOld = MyBase.Columns("SectionNameOld")
            Me.columnSex = MyBase.Columns("Sex")
            Me.columnTeraShubetu = MyBase.Columns("TeraShubetu")
            Me.columnTYMemo = MyBase.Columns("TYMemo")
            Me.columnZokugara = MyBase.Columns("Zokugara")
        End Sub

        Private Sub InitClass()
            Me.columnAcreCD = New Global.System.Data.DataColumn("AcreCD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcreCD)

            Me.columnAcreLine = New Global.System.Data.DataColumn("AcreLine", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcreLine)

            Me.columnAcreName = New Global.System.Data.DataColumn("AcreName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcreName)

            Me.columnAcreNo = New Global.System.Data.DataColumn("AcreNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcreNo)

            Me.columnBelieverName = New Global.System.Data.DataColumn("BelieverName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBelieverName)

            Me.columnBelieverNameKana = New Global.System.Data.DataColumn("BelieverNameKana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBelieverNameKana)

            Me.columnBirthday = New Global.System.Data.DataColumn("Birthday", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBirthday)

            Me.columnBuddhistName = New Global.System.Data.DataColumn("BuddhistName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuddhistName)

            Me.columnBuddhistNameKana = New Global.System.Data.DataColumn("BuddhistNameKana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuddhistNameKana)

            Me.columnCharnelDate = New Global.System.Data.DataColumn("CharnelDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCharnelDate)

            Me.columnCharnelSpace = New Global.System.Data.DataColumn("CharnelSpace", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCharnelSpace)

            Me.columnDeathAge = New Global.System.Data.DataColumn("DeathAge", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeathAge)

            Me.columnDeathAgeJP = New Global.System.Data.DataColumn("DeathAgeJP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeathAgeJP)

            Me.columnDeathDate = New Global.System.Data.DataColumn("DeathDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeathDate)

            Me.columnDeathFG = New Global.System.Data.DataColumn("DeathFG", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeathFG)

            Me.columnDonorName = New Global.System.Data.DataColumn("DonorName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDonorName)

            Me.columnEver = New Global.System.Data.DataColumn("Ever", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEver)

            Me.columnFamilyName = New Global.System.Data.DataColumn("FamilyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFamilyName)

            Me.columnGappi = New Global.System.Data.DataColumn("Gappi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGappi)

            Me.columnHouseNo = New Global.System.Data.DataColumn("HouseNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseNo)

            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)

            Me.columnJapanYear = New Global.System.Data.DataColumn("JapanYear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJapanYear)

            Me.columnMemo1 = New Global.System.Data.DataColumn("Memo1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo1)

            Me.columnMemo2 = New Global.System.Data.DataColumn("Memo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo2)

            Me.columnMiraiDate = New Global.System.Data.DataColumn("MiraiDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMiraiDate)

            Me.columnMiraiDateJP = New Global.System.Data.DataColumn("MiraiDateJP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMiraiDateJP)

            Me.columnPi = New Global.System.Data.DataColumn("Pi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPi)

            Me.columnPostFG = New Global.System.Data.DataColumn("PostFG", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostFG)

            Me.columnSectionCD = New Global.System.Data.DataColumn("SectionCD", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSectionCD)

            Me.columnSectionName = New Global.System.Data.DataColumn("SectionName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSectionName)

            Me.columnSectionNameOld = New Global.System.Data.DataColumn("SectionNameOld", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSectionNameOld)

            Me.columnSex = New Global.System.Data.DataColumn("Sex", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSex)

            Me.columnTeraShubetu = New Global.System.Data.DataColumn("TeraShubetu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeraShubetu)

            Me.columnTYMemo = New Global.System.Data.DataColumn("TYMemo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYMemo)

            Me.columnZokugara = New Global.System.Data.DataColumn("Zokugara", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZokugara)

            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, True))

            Me.columnID.AutoIncrement = True
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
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

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class OldPrintRow
        Inherits Global.System.Data.DataRow

        Private tableOldPrint As OldPrintDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)

            Me.tableOldPrint = CType(Me.Table, OldPrintDataTable)
        End Sub

        Public Property AcreCD() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.AcreCDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.AcreCDColumn) = value
            End Set
        End Property

        Public Property AcreLine() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.AcreLineColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.AcreLineColumn) = value
            End Set
        End Property

        Public Property AcreName() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.AcreNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.AcreNameColumn) = value
            End Set
        End Property

        Public Property AcreNo() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.AcreNoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.AcreNoColumn) = value
            End Set
        End Property

        Public Property BelieverName() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.BelieverNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.BelieverNameColumn) = value
            End Set
        End Property

        Public Property BelieverNameKana() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.BelieverNameKanaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.BelieverNameKanaColumn) = value
            End Set
        End Property

        Public Property Birthday() As Date
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.BirthdayColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOldPrint.BirthdayColumn) = value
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

        Public Property CharnelDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.CharnelDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOldPrint.CharnelDateColumn) = value
            End Set
        End Property

        Public Property CharnelSpace() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.CharnelSpaceColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.CharnelSpaceColumn) = value
            End Set
        End Property

        Public Property DeathAge() As Integer
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.DeathAgeColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableOldPrint.DeathAgeColumn) = value
            End Set
        End Property

        Public Property DeathAgeJP() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.DeathAgeJPColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.DeathAgeJPColumn) = value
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

        Public Property DeathFG() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.DeathFGColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableOldPrint.DeathFGColumn) = value
            End Set
        End Property

        Public Property DonorName() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.DonorNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.DonorNameColumn) = value
            End Set
        End Property

        Public Property Ever() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.EverColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.EverColumn) = value
            End Set
        End Property

        Public Property FamilyName() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.FamilyNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.FamilyNameColumn) = value
            End Set
        End Property

        Public Property Gappi() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.GappiColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.GappiColumn) = value
            End Set
        End Property

        Public Property HouseNo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.HouseNoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableOldPrint.HouseNoColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableOldPrint.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableOldPrint.IDColumn) = value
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

        Public Property Memo1() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.Memo1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.Memo1Column) = value
            End Set
        End Property

        Public Property Memo2() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.Memo2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.Memo2Column) = value
            End Set
        End Property

        Public Property MiraiDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.MiraiDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOldPrint.MiraiDateColumn) = value
            End Set
        End Property

        Public Property MiraiDateJP() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.MiraiDateJPColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.MiraiDateJPColumn) = value
            End Set
        End Property

        Public Property Pi() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.PiColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.PiColumn) = value
            End Set
        End Property

        Public Property PostFG() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.PostFGColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableOldPrint.PostFGColumn) = value
            End Set
        End Property

        Public Property SectionCD() As Short
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.SectionCDColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableOldPrint.SectionCDColumn) = value
            End Set
        End Property

        Public Property SectionName() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.SectionNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.SectionNameColumn) = value
            End Set
        End Property

        Public Property SectionNameOld() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.SectionNameOldColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.SectionNameOldColumn) = value
            End Set
        End Property

        Public Property Sex() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.SexColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.SexColumn) = value
            End Set
        End Property

        Public Property TeraShubetu() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.TeraShubetuColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.TeraShubetuColumn) = value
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

        Public Property Zokugara() As String
            Get
                Try
                    Return CType(Me(Me.tableOldPrint.ZokugaraColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOldPrint.ZokugaraColumn) = value
            End Set
        End Property

        Public Function IsAcreCDNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.AcreCDColumn)
        End Function

        Public Sub SetAcreCDNull()
            Me(Me.tableOldPrint.AcreCDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAcreLineNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.AcreLineColumn)
        End Function

        Public Sub SetAcreLineNull()
            Me(Me.tableOldPrint.AcreLineColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAcreNameNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.AcreNameColumn)
        End Function

        Public Sub SetAcreNameNull()
            Me(Me.tableOldPrint.AcreNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAcreNoNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.AcreNoColumn)
        End Function

        Public Sub SetAcreNoNull()
            Me(Me.tableOldPrint.AcreNoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBelieverNameNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.BelieverNameColumn)
        End Function

        Public Sub SetBelieverNameNull()
            Me(Me.tableOldPrint.BelieverNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBelieverNameKanaNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.BelieverNameKanaColumn)
        End Function

        Public Sub SetBelieverNameKanaNull()
            Me(Me.tableOldPrint.BelieverNameKanaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBirthdayNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.BirthdayColumn)
        End Function

        Public Sub SetBirthdayNull()
            Me(Me.tableOldPrint.BirthdayColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuddhistNameNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.BuddhistNameColumn)
        End Function

        Public Sub SetBuddhistNameNull()
            Me(Me.tableOldPrint.BuddhistNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsBuddhistNameKanaNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.BuddhistNameKanaColumn)
        End Function

        Public Sub SetBuddhistNameKanaNull()
            Me(Me.tableOldPrint.BuddhistNameKanaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCharnelDateNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.CharnelDateColumn)
        End Function

        Public Sub SetCharnelDateNull()
            Me(Me.tableOldPrint.CharnelDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCharnelSpaceNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.CharnelSpaceColumn)
        End Function

        Public Sub SetCharnelSpaceNull()
            Me(Me.tableOldPrint.CharnelSpaceColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDeathAgeNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.DeathAgeColumn)
        End Function

        Public Sub SetDeathAgeNull()
            Me(Me.tableOldPrint.DeathAgeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDeathAgeJPNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.DeathAgeJPColumn)
        End Function

        Public Sub SetDeathAgeJPNull()
            Me(Me.tableOldPrint.DeathAgeJPColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDeathDateNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.DeathDateColumn)
        End Function

        Public Sub SetDeathDateNull()
            Me(Me.tableOldPrint.DeathDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDeathFGNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.DeathFGColumn)
        End Function

        Public Sub SetDeathFGNull()
            Me(Me.tableOldPrint.DeathFGColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDonorNameNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.DonorNameColumn)
        End Function

        Public Sub SetDonorNameNull()
            Me(Me.tableOldPrint.DonorNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEverNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.EverColumn)
        End Function

        Public Sub SetEverNull()
            Me(Me.tableOldPrint.EverColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFamilyNameNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.FamilyNameColumn)
        End Function

        Public Sub SetFamilyNameNull()
            Me(Me.tableOldPrint.FamilyNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsGappiNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.GappiColumn)
        End Function

        Public Sub SetGappiNull()
            Me(Me.tableOldPrint.GappiColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsHouseNoNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.HouseNoColumn)
        End Function

        Public Sub SetHouseNoNull()
            Me(Me.tableOldPrint.HouseNoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsJapanYearNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.JapanYearColumn)
        End Function

        Public Sub SetJapanYearNull()
            Me(Me.tableOldPrint.JapanYearColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMemo1Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Memo1Column)
        End Function

        Public Sub SetMemo1Null()
            Me(Me.tableOldPrint.Memo1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMemo2Null() As Boolean
            Return Me.IsNull(Me.tableOldPrint.Memo2Column)
        End Function

        Public Sub SetMemo2Null()
            Me(Me.tableOldPrint.Memo2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMiraiDateNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.MiraiDateColumn)
        End Function

        Public Sub SetMiraiDateNull()
            Me(Me.tableOldPrint.MiraiDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMiraiDateJPNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.MiraiDateJPColumn)
        End Function

        Public Sub SetMiraiDateJPNull()
            Me(Me.tableOldPrint.MiraiDateJPColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPiNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.PiColumn)
        End Function

        Public Sub SetPiNull()
            Me(Me.tableOldPrint.PiColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPostFGNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.PostFGColumn)
        End Function

        Public Sub SetPostFGNull()
            Me(Me.tableOldPrint.PostFGColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSectionCDNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SectionCDColumn)
        End Function

        Public Sub SetSectionCDNull()
            Me(Me.tableOldPrint.SectionCDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSectionNameNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SectionNameColumn)
        End Function

        Public Sub SetSectionNameNull()
            Me(Me.tableOldPrint.SectionNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSectionNameOldNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SectionNameOldColumn)
        End Function

        Public Sub SetSectionNameOldNull()
            Me(Me.tableOldPrint.SectionNameOldColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSexNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.SexColumn)
        End Function

        Public Sub SetSexNull()
            Me(Me.tableOldPrint.SexColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTeraShubetuNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.TeraShubetuColumn)
        End Function

        Public Sub SetTeraShubetuNull()
            Me(Me.tableOldPrint.TeraShubetuColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTYMemoNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.TYMemoColumn)
        End Function

        Public Sub SetTYMemoNull()
            Me(Me.tableOldPrint.TYMemoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsZokugaraNull() As Boolean
            Return Me.IsNull(Me.tableOldPrint.ZokugaraColumn)
        End Function

        Public Sub SetZokugaraNull()
            Me(Me.tableOldPrint.ZokugaraColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class OldPrintRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As OldPrintRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As OldPrintRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()

            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As OldPrintRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
