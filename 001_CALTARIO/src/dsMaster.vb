Partial Public Class dsMaster
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Cached typed handle on the MasterAcre table. InitClass sets it when it builds the table, and
    ''' InitVars sets it again after Clone, so the MasterAcre property returns the instance that
    ''' Tables actually holds.
    ''' </summary>
    Private tableMasterAcre As MasterAcreDataTable

    ''' <summary>
    ''' Holds the MasterAssortment table. It is assigned in InitClass and looked up again by name in
    ''' InitVars, in the same way as the other table fields.
    ''' </summary>
    Private tableMasterAssortment As MasterAssortmentDataTable

    ''' <summary>
    ''' Holds the MasterCkamoku table. Its value is only as current as the last InitClass or
    ''' InitVars call, because nothing else in the class writes it.
    ''' </summary>
    Private tableMasterCkamoku As MasterCkamokuDataTable

    ''' <summary>
    ''' Holds the MasterCompany table. It is set when the set is built and re-read by name after
    ''' Clone, so it stays in step with Tables("MasterCompany").
    ''' </summary>
    Private tableMasterCompany As MasterCompanyDataTable

    ''' <summary>
    ''' Holds the MasterDkamoku table. It becomes Nothing after InitVars if the set holds no table
    ''' of that name.
    ''' </summary>
    Private tableMasterDkamoku As MasterDkamokuDataTable

    ''' <summary>
    ''' Holds the MasterEidaiType table, the only table here whose columns include dates. Its field
    ''' follows the same assign-and-rebind rule as the others.
    ''' </summary>
    Private tableMasterEidaiType As MasterEidaiTypeDataTable

    ''' <summary>
    ''' Holds the MasterFamilyRelation table. Its second column is called FamilyRelation instead of
    ''' Name, so its row class differs slightly from the two-column pattern used elsewhere.
    ''' </summary>
    Private tableMasterFamilyRelation As MasterFamilyRelationDataTable

    ''' <summary>
    ''' Holds the MasterInden table, assigned in InitClass and refreshed by InitVars.
    ''' </summary>
    Private tableMasterInden As MasterIndenDataTable

    ''' <summary>
    ''' Holds the MasterKoumoku table, which has far more columns than any other table in this set.
    ''' InitVars refreshes both this field and, through the table's own InitVars, its fourteen
    ''' cached columns.
    ''' </summary>
    Private tableMasterKoumoku As MasterKoumokuDataTable

    ''' <summary>
    ''' Holds the MasterKouza table, whose text column is named Ryakushou. Like the others, the
    ''' field is rebound by table name after Clone.
    ''' </summary>
    Private tableMasterKouza As MasterKouzaDataTable

    ''' <summary>
    ''' Holds the MasterMeeting table. Assignment and rebinding follow the same two places as every
    ''' other table field.
    ''' </summary>
    Private tableMasterMeeting As MasterMeetingDataTable

    ''' <summary>
    ''' Holds the MasterPost table, kept in step with Tables("MasterPost") by InitClass and
    ''' InitVars.
    ''' </summary>
    Private tableMasterPost As MasterPostDataTable

    ''' <summary>
    ''' Holds the MasterSection table, kept in step with Tables("MasterSection") by InitClass and
    ''' InitVars.
    ''' </summary>
    Private tableMasterSection As MasterSectionDataTable

    ''' <summary>
    ''' Holds the MasterSummary table, kept in step with Tables("MasterSummary") by InitClass and
    ''' InitVars.
    ''' </summary>
    Private tableMasterSummary As MasterSummaryDataTable

    ''' <summary>
    ''' Holds the MasterYakusou table. It is the last table added by InitClass, so it has the
    ''' highest index in Tables.
    ''' </summary>
    Private tableMasterYakusou As MasterYakusouDataTable

    ''' <summary>
    ''' A new dsMaster already has its full schema. MyBase.New gives an empty DataSet, and InitClass
    ''' then sets the set-wide options and adds all fifteen typed tables with their columns and ID
    ''' keys. The tables hold no rows until a caller fills them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' InitClass must run here, before any property is read; otherwise every typed table
        ' property would return Nothing.
        Me.InitClass()
    End Sub

    ''' <summary>
    ''' Browsable(False) keeps the table out of a property grid. Content visibility tells the
    ''' designer to serialize what the table holds instead of assigning a new table. The property is
    ''' read-only, so callers fill, clear or merge into this table and cannot swap it out.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterAcre() As MasterAcreDataTable
        Get
            ' Returns the cached field rather than doing a Tables lookup by name. This is cheap,
            ' but it depends on InitClass or InitVars having bound the field.
            Return Me.tableMasterAcre
        End Get
    End Property

    ''' <summary>
    ''' Same designer attributes as MasterAcre. The read-only property exposes the MasterAssortment
    ''' table typed, so its rows come back as MasterAssortmentRow through the table's Item.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterAssortment() As MasterAssortmentDataTable
        Get
            ' Returns the field that InitClass or InitVars set.
            Return Me.tableMasterAssortment
        End Get
    End Property

    ''' <summary>
    ''' Read-only typed access to MasterCkamoku, with the same designer attributes as the other
    ''' tables.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterCkamoku() As MasterCkamokuDataTable
        Get
            ' Returns the cached field; it is Nothing only if InitVars ran on a set without a
            ' MasterCkamoku table.
            Return Me.tableMasterCkamoku
        End Get
    End Property

    ''' <summary>
    ''' Read-only typed access to MasterCompany. Callers add rows to the returned table, not to a
    ''' replacement.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterCompany() As MasterCompanyDataTable
        Get
            ' Returns the cached MasterCompany table.
            Return Me.tableMasterCompany
        End Get
    End Property

    ''' <summary>
    ''' Read-only typed access to MasterDkamoku.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterDkamoku() As MasterDkamokuDataTable
        Get
            ' Returns the cached MasterDkamoku table.
            Return Me.tableMasterDkamoku
        End Get
    End Property

    ''' <summary>
    ''' Read-only typed access to MasterEidaiType. Its rows also carry SpringDate and AutumnDate
    ''' columns.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterEidaiType() As MasterEidaiTypeDataTable
        Get
            ' Returns the cached MasterEidaiType table.
            Return Me.tableMasterEidaiType
        End Get
    End Property

    ''' <summary>
    ''' Read-only typed access to MasterFamilyRelation. Its rows expose FamilyRelation instead of
    ''' Name.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterFamilyRelation() As MasterFamilyRelationDataTable
        Get
            ' Returns the cached MasterFamilyRelation table.
            Return Me.tableMasterFamilyRelation
        End Get
    End Property

    ''' <summary>
    ''' Read-only typed access to MasterInden.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterInden() As MasterIndenDataTable
        Get
            ' Returns the cached MasterInden table.
            Return Me.tableMasterInden
        End Get
    End Property

    ''' <summary>
    ''' Read-only typed access to MasterKoumoku, the widest table in the set.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterKoumoku() As MasterKoumokuDataTable
        Get
            ' Returns the cached MasterKoumoku table.
            Return Me.tableMasterKoumoku
        End Get
    End Property

    ''' <summary>
    ''' Read-only typed access to MasterKouza. Its rows expose Ryakushou as their text column.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterKouza() As MasterKouzaDataTable
        Get
            ' Returns the cached MasterKouza table.
            Return Me.tableMasterKouza
        End Get
    End Property

    ''' <summary>
    ''' Read-only typed access to MasterMeeting.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterMeeting() As MasterMeetingDataTable
        Get
            ' Returns the cached MasterMeeting table.
            Return Me.tableMasterMeeting
        End Get
    End Property

    ''' <summary>
    ''' Read-only typed access to MasterPost.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterPost() As MasterPostDataTable
        Get
            ' Returns the cached MasterPost table.
            Return Me.tableMasterPost
        End Get
    End Property

    ''' <summary>
    ''' Read-only typed access to MasterSection.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterSection() As MasterSectionDataTable
        Get
            ' Returns the cached MasterSection table.
            Return Me.tableMasterSection
        End Get
    End Property

    ''' <summary>
    ''' Read-only typed access to MasterSummary.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterSummary() As MasterSummaryDataTable
        Get
            ' Returns the cached MasterSummary table.
            Return Me.tableMasterSummary
        End Get
    End Property

    ''' <summary>
    ''' Read-only typed access to MasterYakusou.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property MasterYakusou() As MasterYakusouDataTable
        Get
            ' Returns the cached MasterYakusou table.
            Return Me.tableMasterYakusou
        End Get
    End Property

    ''' <summary>
    ''' Produces a copy with the same tables, columns and key constraints but no rows, as
    ''' DataSet.Clone does. The only extra work is rebinding the typed fields, so the clone's
    ''' properties return its own tables and not the original's.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The cast succeeds because the base Clone creates its copy from the runtime type, so the
        ' result is a dsMaster. Its private fields are not yet tied to the tables in its Tables
        ' collection.
        Dim cln As dsMaster = CType(MyBase.Clone, dsMaster)
        ' This must run before the clone is returned. Skipping it would leave the clone's typed
        ' properties unbound to the tables its Tables collection holds.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Rebinds every typed field by looking the table up by name in Tables. A missing name leaves
    ''' that field Nothing and skips the table's own InitVars, so the other tables are still bound.
    ''' Clone calls it, and so can any code in this assembly that has changed Tables.
    ''' </summary>
    Friend Sub InitVars()
        ' CType throws InvalidCastException if a table named MasterAcre exists but is a plain
        ' DataTable rather than a MasterAcreDataTable. A missing table just gives Nothing.
        Me.tableMasterAcre = CType(Me.Tables("MasterAcre"), MasterAcreDataTable)
        ' Each typed table also caches its DataColumn objects, so those are refreshed as soon as
        ' the table itself is found.
        If Not (Me.tableMasterAcre Is Nothing) Then Me.tableMasterAcre.InitVars()
        ' Same lookup-then-refresh pair for MasterAssortment.
        Me.tableMasterAssortment = CType(Me.Tables("MasterAssortment"), MasterAssortmentDataTable)
        If Not (Me.tableMasterAssortment Is Nothing) Then Me.tableMasterAssortment.InitVars()
        ' Same pair for MasterCkamoku. The name string must match the one passed to MyBase.New in
        ' the table's constructor.
        Me.tableMasterCkamoku = CType(Me.Tables("MasterCkamoku"), MasterCkamokuDataTable)
        If Not (Me.tableMasterCkamoku Is Nothing) Then Me.tableMasterCkamoku.InitVars()
        ' Same pair for MasterCompany.
        Me.tableMasterCompany = CType(Me.Tables("MasterCompany"), MasterCompanyDataTable)
        If Not (Me.tableMasterCompany Is Nothing) Then Me.tableMasterCompany.InitVars()
        ' Same pair for MasterDkamoku.
        Me.tableMasterDkamoku = CType(Me.Tables("MasterDkamoku"), MasterDkamokuDataTable)
        If Not (Me.tableMasterDkamoku Is Nothing) Then Me.tableMasterDkamoku.InitVars()
        ' MasterEidaiType's InitVars rebinds four columns: ID, Name, SpringDate and AutumnDate.
        Me.tableMasterEidaiType = CType(Me.Tables("MasterEidaiType"), MasterEidaiTypeDataTable)
        If Not (Me.tableMasterEidaiType Is Nothing) Then Me.tableMasterEidaiType.InitVars()
        ' MasterFamilyRelation's InitVars rebinds ID and FamilyRelation.
        Me.tableMasterFamilyRelation = CType(Me.Tables("MasterFamilyRelation"), MasterFamilyRelationDataTable)
        If Not (Me.tableMasterFamilyRelation Is Nothing) Then Me.tableMasterFamilyRelation.InitVars()
        ' Same pair for MasterInden.
        Me.tableMasterInden = CType(Me.Tables("MasterInden"), MasterIndenDataTable)
        If Not (Me.tableMasterInden Is Nothing) Then Me.tableMasterInden.InitVars()
        ' MasterKoumoku's InitVars rebinds all fourteen of its columns by name.
        Me.tableMasterKoumoku = CType(Me.Tables("MasterKoumoku"), MasterKoumokuDataTable)
        If Not (Me.tableMasterKoumoku Is Nothing) Then Me.tableMasterKoumoku.InitVars()
        ' MasterKouza's InitVars rebinds ID and Ryakushou.
        Me.tableMasterKouza = CType(Me.Tables("MasterKouza"), MasterKouzaDataTable)
        If Not (Me.tableMasterKouza Is Nothing) Then Me.tableMasterKouza.InitVars()
        ' Same pair for MasterMeeting.
        Me.tableMasterMeeting = CType(Me.Tables("MasterMeeting"), MasterMeetingDataTable)
        If Not (Me.tableMasterMeeting Is Nothing) Then Me.tableMasterMeeting.InitVars()
        ' Same pair for MasterPost.
        Me.tableMasterPost = CType(Me.Tables("MasterPost"), MasterPostDataTable)
        If Not (Me.tableMasterPost Is Nothing) Then Me.tableMasterPost.InitVars()
        ' Same pair for MasterSection.
        Me.tableMasterSection = CType(Me.Tables("MasterSection"), MasterSectionDataTable)
        If Not (Me.tableMasterSection Is Nothing) Then Me.tableMasterSection.InitVars()
        ' Same pair for MasterSummary.
        Me.tableMasterSummary = CType(Me.Tables("MasterSummary"), MasterSummaryDataTable)
        If Not (Me.tableMasterSummary Is Nothing) Then Me.tableMasterSummary.InitVars()
        ' Same pair for MasterYakusou, the last table in the set.
        Me.tableMasterYakusou = CType(Me.Tables("MasterYakusou"), MasterYakusouDataTable)
        If Not (Me.tableMasterYakusou Is Nothing) Then Me.tableMasterYakusou.InitVars()
    End Sub

    ''' <summary>
    ''' Runs once from the constructor. It first sets the options that apply to the whole set, then
    ''' creates each typed table and adds it to Tables. The order of the Add calls fixes each
    ''' table's index in Tables, with MasterAcre at 0 and MasterYakusou at 14.
    ''' </summary>
    Private Sub InitClass()
        ' The DataSet name is used as the root element name when the set is written or read as
        ' XML.
        Me.DataSetName = "dsMaster"
        ' Prefix works with Namespace below to decide how element names are qualified in XML
        ' output.
        Me.Prefix = ""
        ' This is the XML namespace the set and its tables use when the schema or data is written
        ' as XML.
        Me.Namespace = "http://www.tempuri.org/dsMaster.xsd"
        ' Japanese culture governs string comparison, sorting and filtering (Select, DataView
        ' sort) in every table here, because none of the tables sets its own Locale and each takes
        ' the set's value when added.
        Me.Locale = New Global.System.Globalization.CultureInfo("ja-JP")
        ' Comparisons in filters and sorts ignore case, and the tables inherit this. For example,
        ' Select("Name = 'abc'") on MasterAcre also returns a row whose Name is "ABC".
        Me.CaseSensitive = False
        ' Keeps the ID key constraints active during Rows.Add and edits. A duplicate or missing ID
        ' therefore throws at the moment it happens, not later when constraints would be turned
        ' back on.
        Me.EnforceConstraints = True
        ' Each table's constructor builds its columns and key before the table joins the set.
        Me.tableMasterAcre = New MasterAcreDataTable
        ' Adding the table makes this set its owner. A DataTable can belong to only one DataSet,
        ' so Add throws ArgumentException if this instance were already in another set.
        Me.Tables.Add(Me.tableMasterAcre)
        ' MasterAssortment is created and added next, becoming index 1 in Tables.
        Me.tableMasterAssortment = New MasterAssortmentDataTable
        Me.Tables.Add(Me.tableMasterAssortment)
        ' MasterCkamoku is created and added next.
        Me.tableMasterCkamoku = New MasterCkamokuDataTable
        Me.Tables.Add(Me.tableMasterCkamoku)
        ' MasterCompany is created and added next.
        Me.tableMasterCompany = New MasterCompanyDataTable
        Me.Tables.Add(Me.tableMasterCompany)
        ' MasterDkamoku is created and added next.
        Me.tableMasterDkamoku = New MasterDkamokuDataTable
        Me.Tables.Add(Me.tableMasterDkamoku)
        ' MasterEidaiType is created and added next. Its constructor adds two Date columns besides
        ' ID and Name.
        Me.tableMasterEidaiType = New MasterEidaiTypeDataTable
        Me.Tables.Add(Me.tableMasterEidaiType)
        ' MasterFamilyRelation is created and added next.
        Me.tableMasterFamilyRelation = New MasterFamilyRelationDataTable
        Me.Tables.Add(Me.tableMasterFamilyRelation)
        ' MasterInden is created and added next.
        Me.tableMasterInden = New MasterIndenDataTable
        Me.Tables.Add(Me.tableMasterInden)
        ' MasterKoumoku is created and added next. Its constructor adds fourteen columns, of which
        ' only ID rejects DBNull.
        Me.tableMasterKoumoku = New MasterKoumokuDataTable
        Me.Tables.Add(Me.tableMasterKoumoku)
        ' MasterKouza is created and added next.
        Me.tableMasterKouza = New MasterKouzaDataTable
        Me.Tables.Add(Me.tableMasterKouza)
        ' MasterMeeting is created and added next.
        Me.tableMasterMeeting = New MasterMeetingDataTable
        Me.Tables.Add(Me.tableMasterMeeting)
        ' MasterPost is created and added next.
        Me.tableMasterPost = New MasterPostDataTable
        Me.Tables.Add(Me.tableMasterPost)
        ' MasterSection is created and added next.
        Me.tableMasterSection = New MasterSectionDataTable
        Me.Tables.Add(Me.tableMasterSection)
        ' MasterSummary is created and added next.
        Me.tableMasterSummary = New MasterSummaryDataTable
        Me.Tables.Add(Me.tableMasterSummary)
        ' MasterYakusou is created last, so it is at index 14 in Tables.
        Me.tableMasterYakusou = New MasterYakusouDataTable
        Me.Tables.Add(Me.tableMasterYakusou)
    End Sub

    ''' <summary>
    ''' Typed table with an integer ID as primary key and an optional string Name. It creates
    ''' MasterAcreRow objects for every row and re-raises the base row events as typed events that
    ''' carry a MasterAcreRow. The other two-column tables in this set repeat the same structure.
    ''' </summary>
    Public Class MasterAcreDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached column objects. MasterAcreRow indexes by these DataColumn references instead of
        ''' by column name, which avoids a name lookup on every property access.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        Private columnName As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend, so only code in this assembly can create the table; elsewhere it is reached
        ''' through dsMaster.MasterAcre. The name passed to MyBase.New is the key dsMaster.InitVars
        ''' uses to find the table again.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterAcre")
            ' InitClass builds the columns and key here, so even a table that was never added to a
            ' set has its schema.
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Returns Rows.Count, which still counts rows marked Deleted until AcceptChanges. With 3
        ''' accepted rows and one Delete, Count stays 3, then drops to 2 after AcceptChanges. An
        ''' Added row that is deleted leaves Rows at once.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor that MasterAcreRow uses. It is Nothing until InitClass or InitVars has
        ''' run.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for the Name column, also the column to pass to IsNull before reading
        ''' Name.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' Default property, so table(0) returns the first row already typed. An index outside 0 to
        ''' Count-1 throws IndexOutOfRangeException. A row in Deleted state is still returned, but
        ''' reading its fields throws DeletedRowInaccessibleException.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterAcreRow
            Get
                ' The cast holds because NewRowFromBuilder makes every row in this table a
                ' MasterAcreRow.
                Return CType(Me.Rows(index), MasterAcreRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised by OnRowChanged after the base RowChanged event, with the row already cast to
        ''' MasterAcreRow.
        ''' </summary>
        Public Event MasterAcreRowChanged As MasterAcreRowChangeEventHandler

        ''' <summary>
        ''' Raised by OnRowChanging before a change is applied to the row.
        ''' </summary>
        Public Event MasterAcreRowChanging As MasterAcreRowChangeEventHandler

        ''' <summary>
        ''' Raised by OnRowDeleted once a row has been marked Deleted or removed.
        ''' </summary>
        Public Event MasterAcreRowDeleted As MasterAcreRowChangeEventHandler

        ''' <summary>
        ''' Raised by OnRowDeleting before the delete takes effect.
        ''' </summary>
        Public Event MasterAcreRowDeleting As MasterAcreRowChangeEventHandler

        ''' <summary>
        ''' Lets For Each run directly over the table. It yields the contents of Rows, deleted rows
        ''' included, as Object values that can be cast to MasterAcreRow.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base Clone copies the columns and constraints but no rows, and builds the new table
        ''' through CreateInstance. InitVars then points the copy's cached column fields at its own
        ''' columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterAcreDataTable = CType(MyBase.Clone, MasterAcreDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base class calls this whenever it needs a new table of the same kind, for example in
        ''' Clone. The copy is therefore a MasterAcreDataTable, not a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterAcreDataTable
        End Function

        ''' <summary>
        ''' Looks each column up by name. If a column is missing, the field becomes Nothing and the
        ''' matching row property then fails.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
        End Sub

        ''' <summary>
        ''' Builds the schema once, from the constructor, in this order: columns, then the key
        ''' constraint on ID, then the column flags. The constraint needs the ID column already in
        ''' Columns.
        ''' </summary>
        Private Sub InitClass()
            ' The Nothing expression makes ID a stored column rather than a computed one.
            ' MappingType.Element writes it as a child element in XML.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            ' Name has no null rule, so rows may hold DBNull here. The row's Name getter then
            ' throws instead of returning a value.
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            ' Unique constraint with isPrimaryKey True, which makes ID the table's PrimaryKey so
            ' Rows.Find(id) works. With EnforceConstraints on, adding a second row with ID 5 while
            ' one already exists throws ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterAcreKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' ID must hold a value. Rows.Add of a row whose ID was never set throws
            ' NoNullAllowedException.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Returns a detached row shaped by this table's schema. It is not in Rows, and no
        ''' constraint is checked, until the caller passes it to Rows.Add.
        ''' </summary>
        Public Function NewMasterAcreRow() As MasterAcreRow
            Return CType(Me.NewRow, MasterAcreRow)
        End Function

        ''' <summary>
        ''' DataTable routes row creation through this override, whether by NewRow, ImportRow or a
        ''' fill. That is what lets Item and the event overrides cast without checking.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterAcreRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row class it holds, for use when it must create arrays of its
        ''' own rows.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterAcreRow)
        End Function

        ''' <summary>
        ''' The base call runs first, so handlers of the untyped RowChanged event run before
        ''' MasterAcreRowChanged handlers. e.Action says whether the row was added, changed,
        ''' committed or rolled back.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' RaiseEvent does nothing when no handler is attached. A new event object is built for
            ' each change.
            RaiseEvent MasterAcreRowChanged(Me, New MasterAcreRowChangeEvent(CType(e.Row, MasterAcreRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before a change is stored. An exception thrown by a handler of either event
        ''' propagates to the code that made the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterAcreRowChanging(Me, New MasterAcreRowChangeEvent(CType(e.Row, MasterAcreRow), e.Action))
        End Sub

        ''' <summary>
        ''' Follows the same order: the untyped RowDeleted handlers run first, then the typed ones.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterAcreRowDeleted(Me, New MasterAcreRowChangeEvent(CType(e.Row, MasterAcreRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before the delete takes effect. The typed event follows the untyped RowDeleting
        ''' event.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterAcreRowDeleting(Me, New MasterAcreRowChangeEvent(CType(e.Row, MasterAcreRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these accessors. Each property reads or
    ''' writes one column through the column objects cached on the owning table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterAcreRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cast once in the constructor. A DataRow stays tied to the table that
        ''' created it, so the cached reference never goes stale.
        ''' </summary>
        Private tableMasterAcre As MasterAcreDataTable

        ''' <summary>
        ''' Friend, so outside code gets rows only through NewMasterAcreRow or the table's other
        ''' row-creating paths.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is set by the DataRowBuilder from the creating table, so this cast always
            ' meets a MasterAcreDataTable.
            Me.tableMasterAcre = CType(Me.Table, MasterAcreDataTable)
        End Sub

        ''' <summary>
        ''' Has no DBNull guard, unlike Name. On a fresh row from NewMasterAcreRow whose ID is not
        ''' yet set, the cast of DBNull to Integer raises InvalidCastException directly.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterAcre.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Writing through the indexer raises the change events. For a row already in the
                ' table and not inside BeginEdit, it also checks the unique ID at once.
                Me(Me.tableMasterAcre.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Name may be DBNull. Test row.IsNull(NameColumn) before reading, since the getter cannot
        ''' return DBNull as a String.
        ''' </summary>
        Public Property Name() As String
            Get
                ' Casting DBNull to String throws InvalidCastException. The Catch turns it into a
                ' StrongTypingException.
                Try
                    Return CType(Me(Me.tableMasterAcre.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' The new exception carries a fixed Japanese message and keeps the original
                    ' InvalidCastException as its inner exception.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Stores the value through the same column reference the getter uses, which raises
                ' the table's change events.
                Me(Me.tableMasterAcre.NameColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the row and action to the typed events. The table builds a new instance for each
    ''' event it raises, and its fields are set only in the constructor.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterAcreRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The typed row that changed, taken from the base event's e.Row.
        ''' </summary>
        Private eventRow As MasterAcreRow

        ''' <summary>
        ''' Copied from the base event's e.Action, for example Add, Change, Delete or Commit.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Public so that handlers or tests can build one, although the table itself is the only
        ''' caller shown.
        ''' </summary>
        Public Sub New(ByVal row As MasterAcreRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Read-only. A handler can still edit the row through it, and doing so inside a Changed
        ''' handler raises further change events.
        ''' </summary>
        Public ReadOnly Property Row() As MasterAcreRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only DataRowAction copied when the event was built.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same structure as MasterAcreDataTable: integer ID primary key and optional string Name. Rows
    ''' are MasterAssortmentRow objects, and the base row events are re-raised as typed
    ''' MasterAssortment events.
    ''' </summary>
    Public Class MasterAssortmentDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached columns used by MasterAssortmentRow's properties, set in InitClass and refreshed
        ''' in InitVars.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        Private columnName As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend constructor. The table name given here is what dsMaster.InitVars searches for.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterAssortment")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Rows.Count, which includes rows in Deleted state until AcceptChanges.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for the ID column, used by the row class.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for Name. Pass it to IsNull to test a row before reading Name.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer. An index out of range throws IndexOutOfRangeException, and fields of a
        ''' Deleted row cannot be read.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterAssortmentRow
            Get
                Return CType(Me.Rows(index), MasterAssortmentRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised after the base RowChanged event, carrying the row as MasterAssortmentRow.
        ''' </summary>
        Public Event MasterAssortmentRowChanged As MasterAssortmentRowChangeEventHandler

        ''' <summary>
        ''' Raised before a change is stored.
        ''' </summary>
        Public Event MasterAssortmentRowChanging As MasterAssortmentRowChangeEventHandler

        ''' <summary>
        ''' Raised after a delete has taken effect.
        ''' </summary>
        Public Event MasterAssortmentRowDeleted As MasterAssortmentRowChangeEventHandler

        ''' <summary>
        ''' Raised before a delete takes effect.
        ''' </summary>
        Public Event MasterAssortmentRowDeleting As MasterAssortmentRowChangeEventHandler

        ''' <summary>
        ''' For Each over the table yields the contents of Rows, deleted rows included.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Copies structure only, then rebinds the cached columns to those of the copy.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterAssortmentDataTable = CType(MyBase.Clone, MasterAssortmentDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Lets the base class make a typed copy of this table.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterAssortmentDataTable
        End Function

        ''' <summary>
        ''' Re-reads the two columns by name. A missing name leaves the field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
        End Sub

        ''' <summary>
        ''' Adds ID and Name, then makes ID the non-null primary key.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            ' isPrimaryKey True makes ID the PrimaryKey. A duplicate ID then throws
            ' ConstraintException on add or edit.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterAssortmentKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' A row without an ID cannot be added; Rows.Add throws NoNullAllowedException.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Returns a detached row. Rows.Add inserts it and checks the constraints.
        ''' </summary>
        Public Function NewMasterAssortmentRow() As MasterAssortmentRow
            Return CType(Me.NewRow, MasterAssortmentRow)
        End Function

        ''' <summary>
        ''' Every row this table creates comes through here, which is what makes the casts in Item
        ''' and the events hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterAssortmentRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base class the row type it holds.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterAssortmentRow)
        End Function

        ''' <summary>
        ''' Untyped RowChanged handlers run first, then MasterAssortmentRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterAssortmentRowChanged(Me, New MasterAssortmentRowChangeEvent(CType(e.Row, MasterAssortmentRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before the change is stored. A handler's exception reaches the code that made the
        ''' edit.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterAssortmentRowChanging(Me, New MasterAssortmentRowChangeEvent(CType(e.Row, MasterAssortmentRow), e.Action))
        End Sub

        ''' <summary>
        ''' Untyped RowDeleted, then the typed event.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterAssortmentRowDeleted(Me, New MasterAssortmentRowChangeEvent(CType(e.Row, MasterAssortmentRow), e.Action))
        End Sub

        ''' <summary>
        ''' Untyped RowDeleting, then the typed event, before the delete takes effect.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterAssortmentRowDeleting(Me, New MasterAssortmentRowChangeEvent(CType(e.Row, MasterAssortmentRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for MasterAssortment. The debugger steps over its accessors.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterAssortmentRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cached once for column access.
        ''' </summary>
        Private tableMasterAssortment As MasterAssortmentDataTable

        ''' <summary>
        ''' Friend; rows come only from the table's row-creating paths.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterAssortment = CType(Me.Table, MasterAssortmentDataTable)
        End Sub

        ''' <summary>
        ''' No DBNull guard. Reading ID on a fresh, unset row throws InvalidCastException.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterAssortment.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' For a row already in the table, setting ID checks uniqueness at once unless the
                ' row is inside BeginEdit.
                Me(Me.tableMasterAssortment.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Name may be DBNull, and reading it then throws StrongTypingException.
        ''' </summary>
        Public Property Name() As String
            Get
                Try
                    ' A DBNull value makes this cast throw InvalidCastException, which is caught
                    ' below.
                    Return CType(Me(Me.tableMasterAssortment.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped with a fixed message, with the cast failure kept as the inner
                    ' exception.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writes Name and raises the table's change events.
                Me(Me.tableMasterAssortment.NameColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for the MasterAssortment typed events, set once in the constructor.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterAssortmentRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The changed row, typed.
        ''' </summary>
        Private eventRow As MasterAssortmentRow

        ''' <summary>
        ''' The action copied from the base event.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values. Nothing here checks them for Nothing.
        ''' </summary>
        Public Sub New(ByVal row As MasterAssortmentRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Read-only access to the changed row.
        ''' </summary>
        Public ReadOnly Property Row() As MasterAssortmentRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only access to the action.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same two-column design as MasterAcreDataTable: ID primary key and optional Name. Rows are
    ''' MasterCkamokuRow objects.
    ''' </summary>
    Public Class MasterCkamokuDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached columns that the row properties read through.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        Private columnName As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend constructor. The name must stay "MasterCkamoku" for dsMaster.InitVars to find the
        ''' table.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterCkamoku")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Counts Deleted rows until AcceptChanges, just as Rows.Count does.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend ID column accessor.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend Name column accessor, useful with IsNull.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer over Rows. Out-of-range indexes throw IndexOutOfRangeException.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterCkamokuRow
            Get
                Return CType(Me.Rows(index), MasterCkamokuRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterpart of RowChanged, raised right after it.
        ''' </summary>
        Public Event MasterCkamokuRowChanged As MasterCkamokuRowChangeEventHandler

        ''' <summary>
        ''' Typed counterpart of RowChanging.
        ''' </summary>
        Public Event MasterCkamokuRowChanging As MasterCkamokuRowChangeEventHandler

        ''' <summary>
        ''' Typed counterpart of RowDeleted.
        ''' </summary>
        Public Event MasterCkamokuRowDeleted As MasterCkamokuRowChangeEventHandler

        ''' <summary>
        ''' Typed counterpart of RowDeleting.
        ''' </summary>
        Public Event MasterCkamokuRowDeleting As MasterCkamokuRowChangeEventHandler

        ''' <summary>
        ''' Enumerates Rows, deleted rows included.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Structure-only copy, then column rebinding.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterCkamokuDataTable = CType(MyBase.Clone, MasterCkamokuDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Keeps copies typed.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterCkamokuDataTable
        End Function

        ''' <summary>
        ''' Re-reads ID and Name by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
        End Sub

        ''' <summary>
        ''' Columns first, then the constraint, then the null and unique flags on ID.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            ' ID becomes the primary key, so Rows.Find(id) works and duplicates are rejected.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterCkamokuKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' A missing ID blocks Rows.Add with NoNullAllowedException.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Detached new row. No constraint runs until Rows.Add.
        ''' </summary>
        Public Function NewMasterCkamokuRow() As MasterCkamokuRow
            Return CType(Me.NewRow, MasterCkamokuRow)
        End Function

        ''' <summary>
        ''' Makes every row typed, so the casts elsewhere in the class hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterCkamokuRow(builder)
        End Function

        ''' <summary>
        ''' Reports MasterCkamokuRow as the row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterCkamokuRow)
        End Function

        ''' <summary>
        ''' Base event first, then MasterCkamokuRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterCkamokuRowChanged(Me, New MasterCkamokuRowChangeEvent(CType(e.Row, MasterCkamokuRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before the change is stored. Handler exceptions propagate to the caller.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterCkamokuRowChanging(Me, New MasterCkamokuRowChangeEvent(CType(e.Row, MasterCkamokuRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base RowDeleted, then the typed event.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterCkamokuRowDeleted(Me, New MasterCkamokuRowChangeEvent(CType(e.Row, MasterCkamokuRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base RowDeleting, then the typed event.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterCkamokuRowDeleting(Me, New MasterCkamokuRowChangeEvent(CType(e.Row, MasterCkamokuRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' Typed row for MasterCkamoku with ID and Name properties.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterCkamokuRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cached once.
        ''' </summary>
        Private tableMasterCkamoku As MasterCkamokuDataTable

        ''' <summary>
        ''' Friend constructor used only by NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterCkamoku = CType(Me.Table, MasterCkamokuDataTable)
        End Sub

        ''' <summary>
        ''' Unguarded cast. An unset ID on a fresh row throws InvalidCastException.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterCkamoku.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Sets ID. For a row already in the table, outside BeginEdit, the unique check
                ' runs at once.
                Me(Me.tableMasterCkamoku.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Throws StrongTypingException when Name is DBNull.
        ''' </summary>
        Public Property Name() As String
            Get
                Try
                    ' The cast that fails on DBNull.
                    Return CType(Me(Me.tableMasterCkamoku.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Wraps the cast failure with a fixed message.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writes Name and raises change events.
                Me(Me.tableMasterCkamoku.NameColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for MasterCkamoku's typed events.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterCkamokuRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The changed row.
        ''' </summary>
        Private eventRow As MasterCkamokuRow

        ''' <summary>
        ''' What happened to the row.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores row and action once.
        ''' </summary>
        Public Sub New(ByVal row As MasterCkamokuRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Read-only row accessor.
        ''' </summary>
        Public ReadOnly Property Row() As MasterCkamokuRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only action accessor.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-column typed table like MasterAcreDataTable: ID primary key and optional Name, with rows
    ''' of type MasterCompanyRow.
    ''' </summary>
    Public Class MasterCompanyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached columns for the row class.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        Private columnName As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend constructor. The table name "MasterCompany" is the lookup key in
        ''' dsMaster.InitVars.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterCompany")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Includes rows in Deleted state until AcceptChanges.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend ID column accessor.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend Name column accessor.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' Typed row by index. Out-of-range indexes throw IndexOutOfRangeException.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterCompanyRow
            Get
                Return CType(Me.Rows(index), MasterCompanyRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised after RowChanged with a MasterCompanyRow.
        ''' </summary>
        Public Event MasterCompanyRowChanged As MasterCompanyRowChangeEventHandler

        ''' <summary>
        ''' Raised before a change is stored.
        ''' </summary>
        Public Event MasterCompanyRowChanging As MasterCompanyRowChangeEventHandler

        ''' <summary>
        ''' Raised after a delete.
        ''' </summary>
        Public Event MasterCompanyRowDeleted As MasterCompanyRowChangeEventHandler

        ''' <summary>
        ''' Raised before a delete.
        ''' </summary>
        Public Event MasterCompanyRowDeleting As MasterCompanyRowChangeEventHandler

        ''' <summary>
        ''' For Each support over Rows.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Structure-only copy with its columns rebound.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterCompanyDataTable = CType(MyBase.Clone, MasterCompanyDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Typed instance for copies.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterCompanyDataTable
        End Function

        ''' <summary>
        ''' Rebinds ID and Name by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
        End Sub

        ''' <summary>
        ''' Defines the two columns and the ID key.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            ' Primary key on ID. A duplicate ID throws ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterCompanyKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' A null ID is refused at Rows.Add.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Detached row until Rows.Add.
        ''' </summary>
        Public Function NewMasterCompanyRow() As MasterCompanyRow
            Return CType(Me.NewRow, MasterCompanyRow)
        End Function

        ''' <summary>
        ''' Makes every row a MasterCompanyRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterCompanyRow(builder)
        End Function

        ''' <summary>
        ''' Row type report to the base class.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterCompanyRow)
        End Function

        ''' <summary>
        ''' Untyped handlers first, then typed.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterCompanyRowChanged(Me, New MasterCompanyRowChangeEvent(CType(e.Row, MasterCompanyRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before the change. An exception thrown here reaches the editing code.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterCompanyRowChanging(Me, New MasterCompanyRowChangeEvent(CType(e.Row, MasterCompanyRow), e.Action))
        End Sub

        ''' <summary>
        ''' After the delete, untyped then typed.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterCompanyRowDeleted(Me, New MasterCompanyRowChangeEvent(CType(e.Row, MasterCompanyRow), e.Action))
        End Sub

        ''' <summary>
        ''' Before the delete, untyped then typed.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterCompanyRowDeleting(Me, New MasterCompanyRowChangeEvent(CType(e.Row, MasterCompanyRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' Typed row with ID and Name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterCompanyRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cached once.
        ''' </summary>
        Private tableMasterCompany As MasterCompanyDataTable

        ''' <summary>
        ''' Friend; rows come from the table.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterCompany = CType(Me.Table, MasterCompanyDataTable)
        End Sub

        ''' <summary>
        ''' Unguarded. A fresh row with no ID set throws InvalidCastException on read.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterCompany.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' The unique check on ID runs on set for rows already in the table, outside
                ' BeginEdit.
                Me(Me.tableMasterCompany.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' DBNull Name leads to StrongTypingException.
        ''' </summary>
        Public Property Name() As String
            Get
                Try
                    ' Cast that fails when the value is DBNull.
                    Return CType(Me(Me.tableMasterCompany.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rewraps with a fixed message and the inner exception.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writes Name.
                Me(Me.tableMasterCompany.NameColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for MasterCompany's typed events.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterCompanyRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Typed changed row.
        ''' </summary>
        Private eventRow As MasterCompanyRow

        ''' <summary>
        ''' Action from the base event.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values once.
        ''' </summary>
        Public Sub New(ByVal row As MasterCompanyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Read-only row.
        ''' </summary>
        Public ReadOnly Property Row() As MasterCompanyRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only action.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-column typed table like MasterAcreDataTable for MasterDkamoku, with rows of type
    ''' MasterDkamokuRow.
    ''' </summary>
    Public Class MasterDkamokuDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached columns for the row class.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        Private columnName As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend constructor. The name is the InitVars lookup key.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterDkamoku")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Counts rows marked Deleted until AcceptChanges.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend ID column accessor.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend Name column accessor.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer. IndexOutOfRangeException outside 0 to Count-1.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterDkamokuRow
            Get
                Return CType(Me.Rows(index), MasterDkamokuRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed RowChanged.
        ''' </summary>
        Public Event MasterDkamokuRowChanged As MasterDkamokuRowChangeEventHandler

        ''' <summary>
        ''' Typed RowChanging.
        ''' </summary>
        Public Event MasterDkamokuRowChanging As MasterDkamokuRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleted.
        ''' </summary>
        Public Event MasterDkamokuRowDeleted As MasterDkamokuRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleting.
        ''' </summary>
        Public Event MasterDkamokuRowDeleting As MasterDkamokuRowChangeEventHandler

        ''' <summary>
        ''' Enumerates Rows, deleted rows included.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Structure-only copy, then rebinding.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterDkamokuDataTable = CType(MyBase.Clone, MasterDkamokuDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Typed instance for the base class's copies.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterDkamokuDataTable
        End Function

        ''' <summary>
        ''' Rebinds the two columns by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
        End Sub

        ''' <summary>
        ''' Builds ID and Name plus the key on ID.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            ' ID is the primary key; duplicates throw ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterDkamokuKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' Rows.Add refuses a row with no ID.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Detached until Rows.Add.
        ''' </summary>
        Public Function NewMasterDkamokuRow() As MasterDkamokuRow
            Return CType(Me.NewRow, MasterDkamokuRow)
        End Function

        ''' <summary>
        ''' All rows come out as MasterDkamokuRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterDkamokuRow(builder)
        End Function

        ''' <summary>
        ''' Reports the row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterDkamokuRow)
        End Function

        ''' <summary>
        ''' Base then typed RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterDkamokuRowChanged(Me, New MasterDkamokuRowChangeEvent(CType(e.Row, MasterDkamokuRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowChanging, before the change is stored.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterDkamokuRowChanging(Me, New MasterDkamokuRowChangeEvent(CType(e.Row, MasterDkamokuRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowDeleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterDkamokuRowDeleted(Me, New MasterDkamokuRowChangeEvent(CType(e.Row, MasterDkamokuRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowDeleting.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterDkamokuRowDeleting(Me, New MasterDkamokuRowChangeEvent(CType(e.Row, MasterDkamokuRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' Typed row with ID and Name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterDkamokuRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cached once.
        ''' </summary>
        Private tableMasterDkamoku As MasterDkamokuDataTable

        ''' <summary>
        ''' Friend; created only by the table.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterDkamoku = CType(Me.Table, MasterDkamokuDataTable)
        End Sub

        ''' <summary>
        ''' Unguarded cast. An unset ID throws InvalidCastException.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterDkamoku.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Sets ID; the unique check runs at once for rows already in the table.
                Me(Me.tableMasterDkamoku.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' DBNull Name leads to StrongTypingException.
        ''' </summary>
        Public Property Name() As String
            Get
                Try
                    ' Cast that fails on DBNull.
                    Return CType(Me(Me.tableMasterDkamoku.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped with a fixed message.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writes Name.
                Me(Me.tableMasterDkamoku.NameColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for MasterDkamoku's typed events.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterDkamokuRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The changed row.
        ''' </summary>
        Private eventRow As MasterDkamokuRow

        ''' <summary>
        ''' The action taken.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values once.
        ''' </summary>
        Public Sub New(ByVal row As MasterDkamokuRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Read-only row.
        ''' </summary>
        Public ReadOnly Property Row() As MasterDkamokuRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only action.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class MasterEidaiTypeDataTable

        ''' <summary>
        ''' Cached ID column. Like every other column here, it is rebound by InitVars after Clone.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Name column, which may hold DBNull.
        ''' </summary>
        Private columnName As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached SpringDate column. It is a Date column with no default value, so a new row holds
        ''' DBNull here until a date is set.
        ''' </summary>
        Private columnSpringDate As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached AutumnDate column. It behaves like SpringDate: DBNull until set, and no rule ties
        ''' the two dates together.
        ''' </summary>
        Private columnAutumnDate As Global.System.Data.DataColumn

        ''' <summary>
        ''' The name passed to MyBase.New is the key dsMaster.InitVars uses to find this table.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterEidaiType")
            ' Builds all four columns and the ID key before the table is used.
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Rows.Count, which still counts Deleted rows until AcceptChanges.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend ID column accessor.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend Name column accessor.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for SpringDate. Pass it to IsNull to test whether a row has a date.
        ''' </summary>
        Friend ReadOnly Property SpringDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpringDate
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for AutumnDate, used the same way as SpringDate.
        ''' </summary>
        Friend ReadOnly Property AutumnDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAutumnDate
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer returning MasterEidaiTypeRow. Out-of-range indexes throw
        ''' IndexOutOfRangeException.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterEidaiTypeRow
            Get
                Return CType(Me.Rows(index), MasterEidaiTypeRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised after the base RowChanged event.
        ''' </summary>
        Public Event MasterEidaiTypeRowChanged As MasterEidaiTypeRowChangeEventHandler

        ''' <summary>
        ''' Raised before a change is stored.
        ''' </summary>
        Public Event MasterEidaiTypeRowChanging As MasterEidaiTypeRowChangeEventHandler

        ''' <summary>
        ''' Raised after a delete.
        ''' </summary>
        Public Event MasterEidaiTypeRowDeleted As MasterEidaiTypeRowChangeEventHandler

        ''' <summary>
        ''' Raised before a delete.
        ''' </summary>
        Public Event MasterEidaiTypeRowDeleting As MasterEidaiTypeRowChangeEventHandler

        ''' <summary>
        ''' Enumerates Rows, deleted rows included.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Copies all four columns and the key but no rows, then rebinds the cached columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterEidaiTypeDataTable = CType(MyBase.Clone, MasterEidaiTypeDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Makes copies of this table typed.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterEidaiTypeDataTable
        End Function

        ''' <summary>
        ''' Rebinds all four cached columns by name. A missing name leaves that field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnSpringDate = MyBase.Columns("SpringDate")
            Me.columnAutumnDate = MyBase.Columns("AutumnDate")
        End Sub

        ''' <summary>
        ''' Adds ID, Name, SpringDate and AutumnDate in that order, then the key on ID. The column
        ''' order fixes each column's index in Columns.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            ' The Nothing expression makes SpringDate a stored value rather than a computed one,
            ' and GetType(Date) rejects values that cannot be converted to a date.
            Me.columnSpringDate = New Global.System.Data.DataColumn("SpringDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpringDate)
            ' AutumnDate is declared the same way as SpringDate.
            Me.columnAutumnDate = New Global.System.Data.DataColumn("AutumnDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutumnDate)
            ' Makes ID the primary key, so a duplicate ID throws ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterEidaiTypeKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' A row without an ID is refused at Rows.Add with NoNullAllowedException.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Returns a detached row with all four columns. ID, Name and both dates start as DBNull.
        ''' </summary>
        Public Function NewMasterEidaiTypeRow() As MasterEidaiTypeRow
            Return CType(Me.NewRow, MasterEidaiTypeRow)
        End Function

        ''' <summary>
        ''' Every row of this table is created here as a MasterEidaiTypeRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterEidaiTypeRow(builder)
        End Function

        ''' <summary>
        ''' Reports MasterEidaiTypeRow as the row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterEidaiTypeRow)
        End Function

        ''' <summary>
        ''' Untyped RowChanged handlers run before the typed ones.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterEidaiTypeRowChanged(Me, New MasterEidaiTypeRowChangeEvent(CType(e.Row, MasterEidaiTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before the change is stored. A handler's exception reaches the editing code.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterEidaiTypeRowChanging(Me, New MasterEidaiTypeRowChangeEvent(CType(e.Row, MasterEidaiTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Untyped RowDeleted, then typed.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterEidaiTypeRowDeleted(Me, New MasterEidaiTypeRowChangeEvent(CType(e.Row, MasterEidaiTypeRow), e.Action))
        End Sub

        ''' <summary>
        ''' Untyped RowDeleting, then typed.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterEidaiTypeRowDeleting(Me, New MasterEidaiTypeRowChangeEvent(CType(e.Row, MasterEidaiTypeRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' Two-column typed table whose text column is FamilyRelation instead of Name. Otherwise it
    ''' matches MasterAcreDataTable: ID primary key, typed rows and typed events.
    ''' </summary>
    Public Class MasterFamilyRelationDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached ID column.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached FamilyRelation column, which may hold DBNull.
        ''' </summary>
        Private columnFamilyRelation As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend constructor. The name "MasterFamilyRelation" is the InitVars lookup key.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterFamilyRelation")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Includes Deleted rows until AcceptChanges.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend ID column accessor.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for FamilyRelation. Pass it to IsNull before reading the row property.
        ''' </summary>
        Friend ReadOnly Property FamilyRelationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFamilyRelation
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer. IndexOutOfRangeException outside 0 to Count-1.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterFamilyRelationRow
            Get
                Return CType(Me.Rows(index), MasterFamilyRelationRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed RowChanged, raised after the untyped one.
        ''' </summary>
        Public Event MasterFamilyRelationRowChanged As MasterFamilyRelationRowChangeEventHandler

        ''' <summary>
        ''' Typed RowChanging.
        ''' </summary>
        Public Event MasterFamilyRelationRowChanging As MasterFamilyRelationRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleted.
        ''' </summary>
        Public Event MasterFamilyRelationRowDeleted As MasterFamilyRelationRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleting.
        ''' </summary>
        Public Event MasterFamilyRelationRowDeleting As MasterFamilyRelationRowChangeEventHandler

        ''' <summary>
        ''' For Each over Rows.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Structure-only copy, with ID and FamilyRelation rebound.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterFamilyRelationDataTable = CType(MyBase.Clone, MasterFamilyRelationDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Typed instance for the base class's copies.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterFamilyRelationDataTable
        End Function

        ''' <summary>
        ''' Rebinds by name. Code that renames the FamilyRelation column would leave this field
        ''' Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnFamilyRelation = MyBase.Columns("FamilyRelation")
        End Sub

        ''' <summary>
        ''' Adds ID and FamilyRelation, then the key on ID.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnFamilyRelation = New Global.System.Data.DataColumn("FamilyRelation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFamilyRelation)
            ' Primary key on ID; a duplicate throws ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterFamilyRelationKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' A row with no ID fails at Rows.Add.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Detached row until Rows.Add.
        ''' </summary>
        Public Function NewMasterFamilyRelationRow() As MasterFamilyRelationRow
            Return CType(Me.NewRow, MasterFamilyRelationRow)
        End Function

        ''' <summary>
        ''' All rows are created as MasterFamilyRelationRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterFamilyRelationRow(builder)
        End Function

        ''' <summary>
        ''' Reports the row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterFamilyRelationRow)
        End Function

        ''' <summary>
        ''' Untyped handlers first, then typed.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterFamilyRelationRowChanged(Me, New MasterFamilyRelationRowChangeEvent(CType(e.Row, MasterFamilyRelationRow), e.Action))
        End Sub

        ''' <summary>
        ''' Before the change is stored. Exceptions propagate to the caller.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterFamilyRelationRowChanging(Me, New MasterFamilyRelationRowChangeEvent(CType(e.Row, MasterFamilyRelationRow), e.Action))
        End Sub

        ''' <summary>
        ''' After the delete, untyped then typed.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterFamilyRelationRowDeleted(Me, New MasterFamilyRelationRowChangeEvent(CType(e.Row, MasterFamilyRelationRow), e.Action))
        End Sub

        ''' <summary>
        ''' Before the delete, untyped then typed.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterFamilyRelationRowDeleting(Me, New MasterFamilyRelationRowChangeEvent(CType(e.Row, MasterFamilyRelationRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' Typed row exposing ID and FamilyRelation.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterFamilyRelationRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cached once.
        ''' </summary>
        Private tableMasterFamilyRelation As MasterFamilyRelationDataTable

        ''' <summary>
        ''' Friend; created only by the table.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterFamilyRelation = CType(Me.Table, MasterFamilyRelationDataTable)
        End Sub

        ''' <summary>
        ''' Unguarded cast. An unset ID throws InvalidCastException.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterFamilyRelation.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Sets ID; the unique check runs at once for rows already in the table.
                Me(Me.tableMasterFamilyRelation.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Throws StrongTypingException when FamilyRelation is DBNull.
        ''' </summary>
        Public Property FamilyRelation() As String
            Get
                Try
                    ' The cast that fails on DBNull.
                    Return CType(Me(Me.tableMasterFamilyRelation.FamilyRelationColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped with a fixed message and the inner exception.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writes FamilyRelation and raises change events.
                Me(Me.tableMasterFamilyRelation.FamilyRelationColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for MasterFamilyRelation's typed events.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterFamilyRelationRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The changed row.
        ''' </summary>
        Private eventRow As MasterFamilyRelationRow

        ''' <summary>
        ''' The action taken.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values once.
        ''' </summary>
        Public Sub New(ByVal row As MasterFamilyRelationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Read-only row.
        ''' </summary>
        Public ReadOnly Property Row() As MasterFamilyRelationRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only action.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-column typed table like MasterAcreDataTable for MasterInden, with rows of type
    ''' MasterIndenRow.
    ''' </summary>
    Public Class MasterIndenDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached ID column.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Name column.
        ''' </summary>
        Private columnName As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend constructor. The table name is the InitVars lookup key.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterInden")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Counts Deleted rows until AcceptChanges.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend ID column accessor.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend Name column accessor.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer. An out-of-range index throws.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterIndenRow
            Get
                Return CType(Me.Rows(index), MasterIndenRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed RowChanged.
        ''' </summary>
        Public Event MasterIndenRowChanged As MasterIndenRowChangeEventHandler

        ''' <summary>
        ''' Typed RowChanging.
        ''' </summary>
        Public Event MasterIndenRowChanging As MasterIndenRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleted.
        ''' </summary>
        Public Event MasterIndenRowDeleted As MasterIndenRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleting.
        ''' </summary>
        Public Event MasterIndenRowDeleting As MasterIndenRowChangeEventHandler

        ''' <summary>
        ''' Enumerates Rows.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Structure-only copy, then rebinding.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterIndenDataTable = CType(MyBase.Clone, MasterIndenDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Typed copies.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterIndenDataTable
        End Function

        ''' <summary>
        ''' Rebinds ID and Name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
        End Sub

        ''' <summary>
        ''' Builds the two columns and the key.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            ' Primary key on ID, with duplicates rejected.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterIndenKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' ID required at Rows.Add.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Detached until Rows.Add.
        ''' </summary>
        Public Function NewMasterIndenRow() As MasterIndenRow
            Return CType(Me.NewRow, MasterIndenRow)
        End Function

        ''' <summary>
        ''' Typed row creation.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterIndenRow(builder)
        End Function

        ''' <summary>
        ''' Reports the row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterIndenRow)
        End Function

        ''' <summary>
        ''' Base then typed RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterIndenRowChanged(Me, New MasterIndenRowChangeEvent(CType(e.Row, MasterIndenRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowChanging, before the change is stored.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterIndenRowChanging(Me, New MasterIndenRowChangeEvent(CType(e.Row, MasterIndenRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowDeleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterIndenRowDeleted(Me, New MasterIndenRowChangeEvent(CType(e.Row, MasterIndenRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowDeleting.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterIndenRowDeleting(Me, New MasterIndenRowChangeEvent(CType(e.Row, MasterIndenRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' Typed row with ID and Name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterIndenRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cached once.
        ''' </summary>
        Private tableMasterInden As MasterIndenDataTable

        ''' <summary>
        ''' Friend; table-created only.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterInden = CType(Me.Table, MasterIndenDataTable)
        End Sub

        ''' <summary>
        ''' Unguarded. An unset ID throws InvalidCastException.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterInden.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Sets ID, with the unique check for rows already in the table.
                Me(Me.tableMasterInden.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' DBNull Name leads to StrongTypingException.
        ''' </summary>
        Public Property Name() As String
            Get
                Try
                    ' Cast that fails on DBNull.
                    Return CType(Me(Me.tableMasterInden.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped with a fixed message.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writes Name.
                Me(Me.tableMasterInden.NameColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for MasterInden's typed events.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterIndenRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The changed row.
        ''' </summary>
        Private eventRow As MasterIndenRow

        ''' <summary>
        ''' The action taken.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values once.
        ''' </summary>
        Public Sub New(ByVal row As MasterIndenRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Read-only row.
        ''' </summary>
        Public ReadOnly Property Row() As MasterIndenRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only action.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The widest table in the set: an integer ID primary key plus thirteen further columns of
    ''' Integer, String, Double and Boolean type. Only ID rejects DBNull. None of the columns is
    ''' computed, so every value comes from whoever fills the row.
    ''' </summary>
    Public Class MasterKoumokuDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached ID column, the only one with a null rule.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Integer column. DBNull is allowed, so reading it on an unfilled row throws.
        ''' </summary>
        Private columnShuushiKB As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Integer column for DkamokuNo. It is stored independently of DkamokuName, and
        ''' nothing here keeps the two in step.
        ''' </summary>
        Private columnDkamokuNo As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Integer column for CkamokuNo.
        ''' </summary>
        Private columnCkamokuNo As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Integer column for SkamokuNo.
        ''' </summary>
        Private columnSkamokuNo As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached String column for DkamokuName.
        ''' </summary>
        Private columnDkamokuName As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached String column for CkamokuName.
        ''' </summary>
        Private columnCkamokuName As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached String column for SkamokuName.
        ''' </summary>
        Private columnSkamokuName As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Integer column for Narabi. Nothing in this class sorts by it; sorting is left to
        ''' the caller, for example through a DataView.
        ''' </summary>
        Private columnNarabi As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Double column for Yosan.
        ''' </summary>
        Private columnYosan As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Double column for Kessan.
        ''' </summary>
        Private columnKessan As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Double column for Zan. It is a plain stored column, not an Expression derived
        ''' from the others.
        ''' </summary>
        Private columnZan As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Double column for TasseiRitu, also stored as given and never derived here.
        ''' </summary>
        Private columnTasseiRitu As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Boolean column for ShiyouFg. A new row holds DBNull, not False, until it is set.
        ''' </summary>
        Private columnShiyouFg As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend constructor. The name "MasterKoumoku" is what dsMaster.InitVars searches for.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterKoumoku")
            ' Builds all fourteen columns and the key.
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Rows.Count, which still counts rows marked Deleted until AcceptChanges.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend ID column accessor.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for ShuushiKB. Test it with IsNull before reading the row property.
        ''' </summary>
        Friend ReadOnly Property ShuushiKBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShuushiKB
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for DkamokuNo.
        ''' </summary>
        Friend ReadOnly Property DkamokuNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDkamokuNo
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for CkamokuNo.
        ''' </summary>
        Friend ReadOnly Property CkamokuNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCkamokuNo
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for SkamokuNo.
        ''' </summary>
        Friend ReadOnly Property SkamokuNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSkamokuNo
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for DkamokuName.
        ''' </summary>
        Friend ReadOnly Property DkamokuNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDkamokuName
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for CkamokuName.
        ''' </summary>
        Friend ReadOnly Property CkamokuNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCkamokuName
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for SkamokuName.
        ''' </summary>
        Friend ReadOnly Property SkamokuNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSkamokuName
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for Narabi.
        ''' </summary>
        Friend ReadOnly Property NarabiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarabi
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for Yosan.
        ''' </summary>
        Friend ReadOnly Property YosanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYosan
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for Kessan.
        ''' </summary>
        Friend ReadOnly Property KessanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKessan
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for Zan.
        ''' </summary>
        Friend ReadOnly Property ZanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZan
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for TasseiRitu.
        ''' </summary>
        Friend ReadOnly Property TasseiRituColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTasseiRitu
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for ShiyouFg.
        ''' </summary>
        Friend ReadOnly Property ShiyouFgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShiyouFg
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer. Out-of-range indexes throw IndexOutOfRangeException, and fields of
        ''' Deleted rows cannot be read.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterKoumokuRow
            Get
                Return CType(Me.Rows(index), MasterKoumokuRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed RowChanged. It fires once per stored change, not once per column, when an edit is
        ''' wrapped in BeginEdit and EndEdit.
        ''' </summary>
        Public Event MasterKoumokuRowChanged As MasterKoumokuRowChangeEventHandler

        ''' <summary>
        ''' Typed RowChanging, raised before the change is stored.
        ''' </summary>
        Public Event MasterKoumokuRowChanging As MasterKoumokuRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleted.
        ''' </summary>
        Public Event MasterKoumokuRowDeleted As MasterKoumokuRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleting.
        ''' </summary>
        Public Event MasterKoumokuRowDeleting As MasterKoumokuRowChangeEventHandler

        ''' <summary>
        ''' Enumerates Rows, deleted rows included.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Copies all fourteen columns and the key, with no rows, then rebinds the cached columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterKoumokuDataTable = CType(MyBase.Clone, MasterKoumokuDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Typed instance for the base class's copies.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterKoumokuDataTable
        End Function

        ''' <summary>
        ''' Rebinds each of the fourteen columns by name. Every one must exist, or its row property
        ''' fails.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnShuushiKB = MyBase.Columns("ShuushiKB")
            Me.columnDkamokuNo = MyBase.Columns("DkamokuNo")
            Me.columnCkamokuNo = MyBase.Columns("CkamokuNo")
            Me.columnSkamokuNo = MyBase.Columns("SkamokuNo")
            Me.columnDkamokuName = MyBase.Columns("DkamokuName")
            Me.columnCkamokuName = MyBase.Columns("CkamokuName")
            Me.columnSkamokuName = MyBase.Columns("SkamokuName")
            Me.columnNarabi = MyBase.Columns("Narabi")
            Me.columnYosan = MyBase.Columns("Yosan")
            Me.columnKessan = MyBase.Columns("Kessan")
            Me.columnZan = MyBase.Columns("Zan")
            Me.columnTasseiRitu = MyBase.Columns("TasseiRitu")
            Me.columnShiyouFg = MyBase.Columns("ShiyouFg")
        End Sub

        ''' <summary>
        ''' Adds the columns in a fixed order, which sets their index in Columns, and then the key
        ''' on ID. Only ID gets a null rule, so every other column accepts DBNull.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            ' Integer columns are stored as Int32. A value that cannot convert to Int32 is
            ' rejected when it is set.
            Me.columnShuushiKB = New Global.System.Data.DataColumn("ShuushiKB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShuushiKB)
            Me.columnDkamokuNo = New Global.System.Data.DataColumn("DkamokuNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDkamokuNo)
            Me.columnCkamokuNo = New Global.System.Data.DataColumn("CkamokuNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCkamokuNo)
            Me.columnSkamokuNo = New Global.System.Data.DataColumn("SkamokuNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkamokuNo)
            ' String columns have no MaxLength set, so text of any length is accepted.
            Me.columnDkamokuName = New Global.System.Data.DataColumn("DkamokuName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDkamokuName)
            Me.columnCkamokuName = New Global.System.Data.DataColumn("CkamokuName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCkamokuName)
            Me.columnSkamokuName = New Global.System.Data.DataColumn("SkamokuName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkamokuName)
            ' Narabi is an Integer like the kamoku numbers.
            Me.columnNarabi = New Global.System.Data.DataColumn("Narabi", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarabi)
            ' Double columns keep binary floating-point values. For example, 0.1 and 0.2 summed
            ' from two rows give 0.30000000000000004, so compare with a tolerance or round before
            ' display.
            Me.columnYosan = New Global.System.Data.DataColumn("Yosan", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYosan)
            Me.columnKessan = New Global.System.Data.DataColumn("Kessan", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKessan)
            ' Zan has a Nothing expression, so it is a stored value that the code filling the
            ' table must set.
            Me.columnZan = New Global.System.Data.DataColumn("Zan", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZan)
            ' TasseiRitu is also stored rather than computed.
            Me.columnTasseiRitu = New Global.System.Data.DataColumn("TasseiRitu", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTasseiRitu)
            ' ShiyouFg is a Boolean column that allows DBNull, so it can hold three states: True,
            ' False and DBNull.
            Me.columnShiyouFg = New Global.System.Data.DataColumn("ShiyouFg", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShiyouFg)
            ' Primary key on ID. A second row with the same ID throws ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterKoumokuKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' ID is the only required column; Rows.Add with no ID throws NoNullAllowedException.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Returns a detached row whose fourteen fields all start as DBNull. Adding it needs only
        ''' ID to be set.
        ''' </summary>
        Public Function NewMasterKoumokuRow() As MasterKoumokuRow
            Return CType(Me.NewRow, MasterKoumokuRow)
        End Function

        ''' <summary>
        ''' All rows of this table are created here as MasterKoumokuRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterKoumokuRow(builder)
        End Function

        ''' <summary>
        ''' Reports MasterKoumokuRow as the row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterKoumokuRow)
        End Function

        ''' <summary>
        ''' Untyped RowChanged handlers run first, then MasterKoumokuRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterKoumokuRowChanged(Me, New MasterKoumokuRowChangeEvent(CType(e.Row, MasterKoumokuRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before the change is stored. A handler's exception reaches the editing code.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterKoumokuRowChanging(Me, New MasterKoumokuRowChangeEvent(CType(e.Row, MasterKoumokuRow), e.Action))
        End Sub

        ''' <summary>
        ''' Untyped RowDeleted, then typed.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterKoumokuRowDeleted(Me, New MasterKoumokuRowChangeEvent(CType(e.Row, MasterKoumokuRow), e.Action))
        End Sub

        ''' <summary>
        ''' Untyped RowDeleting, then typed.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterKoumokuRowDeleting(Me, New MasterKoumokuRowChangeEvent(CType(e.Row, MasterKoumokuRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' Typed row over MasterKoumoku. Every property except ID wraps its cast, so reading a DBNull
    ''' field throws StrongTypingException rather than returning a default.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterKoumokuRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cached once so each property indexes by DataColumn.
        ''' </summary>
        Private tableMasterKoumoku As MasterKoumokuDataTable

        ''' <summary>
        ''' Friend; rows come only from the table.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterKoumoku = CType(Me.Table, MasterKoumokuDataTable)
        End Sub

        ''' <summary>
        ''' Unguarded cast. An unset ID on a fresh row throws InvalidCastException.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterKoumoku.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Sets ID; the unique check runs at once for rows already in the table, outside
                ' BeginEdit.
                Me(Me.tableMasterKoumoku.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer property that can still throw. For a row added with only ID set, reading
        ''' ShuushiKB raises StrongTypingException, so check IsNull(ShuushiKBColumn) first.
        ''' </summary>
        Public Property ShuushiKB() As Integer
            Get
                Try
                    ' Casting DBNull to Integer throws InvalidCastException, which is caught
                    ' below.
                    Return CType(Me(Me.tableMasterKoumoku.ShuushiKBColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped with a fixed message and the cast failure as inner exception.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Stores an Int32.
                Me(Me.tableMasterKoumoku.ShuushiKBColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Same guarded pattern for DkamokuNo. DBNull reads throw instead of returning 0.
        ''' </summary>
        Public Property DkamokuNo() As Integer
            Get
                Try
                    ' This cast fails on DBNull.
                    Return CType(Me(Me.tableMasterKoumoku.DkamokuNoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped as StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Stores DkamokuNo.
                Me(Me.tableMasterKoumoku.DkamokuNoColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Guarded Integer read for CkamokuNo.
        ''' </summary>
        Public Property CkamokuNo() As Integer
            Get
                Try
                    ' This cast fails on DBNull.
                    Return CType(Me(Me.tableMasterKoumoku.CkamokuNoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped as StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Stores CkamokuNo.
                Me(Me.tableMasterKoumoku.CkamokuNoColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Guarded Integer read for SkamokuNo.
        ''' </summary>
        Public Property SkamokuNo() As Integer
            Get
                Try
                    ' This cast fails on DBNull.
                    Return CType(Me(Me.tableMasterKoumoku.SkamokuNoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped as StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Stores SkamokuNo.
                Me(Me.tableMasterKoumoku.SkamokuNoColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Guarded String read for DkamokuName. DBNull throws rather than returning Nothing.
        ''' </summary>
        Public Property DkamokuName() As String
            Get
                Try
                    ' This cast fails on DBNull.
                    Return CType(Me(Me.tableMasterKoumoku.DkamokuNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped as StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Stores DkamokuName.
                Me(Me.tableMasterKoumoku.DkamokuNameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Guarded String read for CkamokuName.
        ''' </summary>
        Public Property CkamokuName() As String
            Get
                Try
                    ' This cast fails on DBNull.
                    Return CType(Me(Me.tableMasterKoumoku.CkamokuNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped as StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Stores CkamokuName.
                Me(Me.tableMasterKoumoku.CkamokuNameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Guarded String read for SkamokuName.
        ''' </summary>
        Public Property SkamokuName() As String
            Get
                Try
                    ' This cast fails on DBNull.
                    Return CType(Me(Me.tableMasterKoumoku.SkamokuNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped as StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Stores SkamokuName.
                Me(Me.tableMasterKoumoku.SkamokuNameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Guarded Integer read for Narabi. An unset value throws instead of reading as 0.
        ''' </summary>
        Public Property Narabi() As Integer
            Get
                Try
                    ' This cast fails on DBNull.
                    Return CType(Me(Me.tableMasterKoumoku.NarabiColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped as StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Stores Narabi.
                Me(Me.tableMasterKoumoku.NarabiColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Guarded Double read for Yosan. DBNull throws rather than returning 0.0.
        ''' </summary>
        Public Property Yosan() As Double
            Get
                Try
                    ' This cast fails on DBNull.
                    Return CType(Me(Me.tableMasterKoumoku.YosanColumn), Double)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped as StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' Stores the Double as given, with no rounding.
                Me(Me.tableMasterKoumoku.YosanColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Guarded Double read for Kessan.
        ''' </summary>
        Public Property Kessan() As Double
            Get
                Try
                    ' This cast fails on DBNull.
                    Return CType(Me(Me.tableMasterKoumoku.KessanColumn), Double)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped as StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' Stores Kessan unchanged.
                Me(Me.tableMasterKoumoku.KessanColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Guarded Double read for Zan. The value is whatever was last stored; nothing here
        ''' recomputes it.
        ''' </summary>
        Public Property Zan() As Double
            Get
                Try
                    ' This cast fails on DBNull.
                    Return CType(Me(Me.tableMasterKoumoku.ZanColumn), Double)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped as StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' Stores Zan. Changing Yosan or Kessan does not update it.
                Me(Me.tableMasterKoumoku.ZanColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Guarded Double read for TasseiRitu, again a stored value, not derived in this class.
        ''' </summary>
        Public Property TasseiRitu() As Double
            Get
                Try
                    ' This cast fails on DBNull.
                    Return CType(Me(Me.tableMasterKoumoku.TasseiRituColumn), Double)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped as StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' Stores TasseiRitu unchanged.
                Me(Me.tableMasterKoumoku.TasseiRituColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Guarded Boolean read for ShiyouFg. An unset flag throws rather than reading as False, so
        ''' test IsNull(ShiyouFgColumn) when a row may not have it.
        ''' </summary>
        Public Property ShiyouFg() As Boolean
            Get
                Try
                    ' This cast fails on DBNull.
                    Return CType(Me(Me.tableMasterKoumoku.ShiyouFgColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped as StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                ' Stores True or False. The column also accepts DBNull through the base indexer.
                Me(Me.tableMasterKoumoku.ShiyouFgColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for MasterKoumoku's typed events.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterKoumokuRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The changed row.
        ''' </summary>
        Private eventRow As MasterKoumokuRow

        ''' <summary>
        ''' The action taken.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values once.
        ''' </summary>
        Public Sub New(ByVal row As MasterKoumokuRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Read-only row.
        ''' </summary>
        Public ReadOnly Property Row() As MasterKoumokuRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only action.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-column typed table whose text column is Ryakushou instead of Name. Otherwise it matches
    ''' MasterAcreDataTable: ID primary key, typed rows and typed events.
    ''' </summary>
    Public Class MasterKouzaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached ID column.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Ryakushou column, which may hold DBNull.
        ''' </summary>
        Private columnRyakushou As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend constructor. The name "MasterKouza" is the InitVars lookup key.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterKouza")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Counts Deleted rows until AcceptChanges.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend ID column accessor.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend accessor for Ryakushou, used with IsNull before reading.
        ''' </summary>
        Friend ReadOnly Property RyakushouColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRyakushou
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer. IndexOutOfRangeException outside 0 to Count-1.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterKouzaRow
            Get
                Return CType(Me.Rows(index), MasterKouzaRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed RowChanged.
        ''' </summary>
        Public Event MasterKouzaRowChanged As MasterKouzaRowChangeEventHandler

        ''' <summary>
        ''' Typed RowChanging.
        ''' </summary>
        Public Event MasterKouzaRowChanging As MasterKouzaRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleted.
        ''' </summary>
        Public Event MasterKouzaRowDeleted As MasterKouzaRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleting.
        ''' </summary>
        Public Event MasterKouzaRowDeleting As MasterKouzaRowChangeEventHandler

        ''' <summary>
        ''' Enumerates Rows.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Structure-only copy with ID and Ryakushou rebound.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterKouzaDataTable = CType(MyBase.Clone, MasterKouzaDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Typed copies.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterKouzaDataTable
        End Function

        ''' <summary>
        ''' Rebinds by name. Renaming Ryakushou would leave this field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnRyakushou = MyBase.Columns("Ryakushou")
        End Sub

        ''' <summary>
        ''' Adds ID and Ryakushou, then the key on ID.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnRyakushou = New Global.System.Data.DataColumn("Ryakushou", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRyakushou)
            ' Primary key on ID; duplicates throw ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterKouzaKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' Rows.Add needs an ID.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Detached row until Rows.Add.
        ''' </summary>
        Public Function NewMasterKouzaRow() As MasterKouzaRow
            Return CType(Me.NewRow, MasterKouzaRow)
        End Function

        ''' <summary>
        ''' All rows are MasterKouzaRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterKouzaRow(builder)
        End Function

        ''' <summary>
        ''' Reports the row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterKouzaRow)
        End Function

        ''' <summary>
        ''' Untyped then typed RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterKouzaRowChanged(Me, New MasterKouzaRowChangeEvent(CType(e.Row, MasterKouzaRow), e.Action))
        End Sub

        ''' <summary>
        ''' Untyped then typed RowChanging, before the change is stored.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterKouzaRowChanging(Me, New MasterKouzaRowChangeEvent(CType(e.Row, MasterKouzaRow), e.Action))
        End Sub

        ''' <summary>
        ''' Untyped then typed RowDeleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterKouzaRowDeleted(Me, New MasterKouzaRowChangeEvent(CType(e.Row, MasterKouzaRow), e.Action))
        End Sub

        ''' <summary>
        ''' Untyped then typed RowDeleting.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterKouzaRowDeleting(Me, New MasterKouzaRowChangeEvent(CType(e.Row, MasterKouzaRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' Typed row exposing ID and Ryakushou.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterKouzaRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cached once.
        ''' </summary>
        Private tableMasterKouza As MasterKouzaDataTable

        ''' <summary>
        ''' Friend; table-created only.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterKouza = CType(Me.Table, MasterKouzaDataTable)
        End Sub

        ''' <summary>
        ''' Unguarded. An unset ID throws InvalidCastException.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterKouza.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Sets ID, with the unique check for rows already in the table.
                Me(Me.tableMasterKouza.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Throws StrongTypingException when Ryakushou is DBNull.
        ''' </summary>
        Public Property Ryakushou() As String
            Get
                Try
                    ' This cast fails on DBNull.
                    Return CType(Me(Me.tableMasterKouza.RyakushouColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped with a fixed message.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writes Ryakushou.
                Me(Me.tableMasterKouza.RyakushouColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for MasterKouza's typed events.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterKouzaRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The changed row.
        ''' </summary>
        Private eventRow As MasterKouzaRow

        ''' <summary>
        ''' The action taken.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values once.
        ''' </summary>
        Public Sub New(ByVal row As MasterKouzaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Read-only row.
        ''' </summary>
        Public ReadOnly Property Row() As MasterKouzaRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only action.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-column typed table like MasterAcreDataTable for MasterMeeting, with rows of type
    ''' MasterMeetingRow.
    ''' </summary>
    Public Class MasterMeetingDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached ID column.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Name column.
        ''' </summary>
        Private columnName As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend constructor. The table name is the InitVars lookup key.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterMeeting")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Includes Deleted rows until AcceptChanges.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend ID column accessor.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend Name column accessor.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer; an out-of-range index throws.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterMeetingRow
            Get
                Return CType(Me.Rows(index), MasterMeetingRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed RowChanged.
        ''' </summary>
        Public Event MasterMeetingRowChanged As MasterMeetingRowChangeEventHandler

        ''' <summary>
        ''' Typed RowChanging.
        ''' </summary>
        Public Event MasterMeetingRowChanging As MasterMeetingRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleted.
        ''' </summary>
        Public Event MasterMeetingRowDeleted As MasterMeetingRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleting.
        ''' </summary>
        Public Event MasterMeetingRowDeleting As MasterMeetingRowChangeEventHandler

        ''' <summary>
        ''' Enumerates Rows.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Structure-only copy, then rebinding.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterMeetingDataTable = CType(MyBase.Clone, MasterMeetingDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Typed copies.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterMeetingDataTable
        End Function

        ''' <summary>
        ''' Rebinds ID and Name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
        End Sub

        ''' <summary>
        ''' Builds the two columns and the key.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            ' Primary key on ID; duplicates are rejected.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterMeetingKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' ID required at Rows.Add.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Detached until Rows.Add.
        ''' </summary>
        Public Function NewMasterMeetingRow() As MasterMeetingRow
            Return CType(Me.NewRow, MasterMeetingRow)
        End Function

        ''' <summary>
        ''' Typed row creation.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterMeetingRow(builder)
        End Function

        ''' <summary>
        ''' Reports the row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterMeetingRow)
        End Function

        ''' <summary>
        ''' Base then typed RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterMeetingRowChanged(Me, New MasterMeetingRowChangeEvent(CType(e.Row, MasterMeetingRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowChanging.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterMeetingRowChanging(Me, New MasterMeetingRowChangeEvent(CType(e.Row, MasterMeetingRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowDeleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterMeetingRowDeleted(Me, New MasterMeetingRowChangeEvent(CType(e.Row, MasterMeetingRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowDeleting.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterMeetingRowDeleting(Me, New MasterMeetingRowChangeEvent(CType(e.Row, MasterMeetingRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' Typed row with ID and Name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterMeetingRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cached once.
        ''' </summary>
        Private tableMasterMeeting As MasterMeetingDataTable

        ''' <summary>
        ''' Friend; table-created only.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterMeeting = CType(Me.Table, MasterMeetingDataTable)
        End Sub

        ''' <summary>
        ''' Unguarded. An unset ID throws InvalidCastException.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterMeeting.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Sets ID with the immediate unique check.
                Me(Me.tableMasterMeeting.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' DBNull Name leads to StrongTypingException.
        ''' </summary>
        Public Property Name() As String
            Get
                Try
                    ' Cast that fails on DBNull.
                    Return CType(Me(Me.tableMasterMeeting.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped with a fixed message.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writes Name.
                Me(Me.tableMasterMeeting.NameColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for MasterMeeting's typed events.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterMeetingRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The changed row.
        ''' </summary>
        Private eventRow As MasterMeetingRow

        ''' <summary>
        ''' The action taken.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values once.
        ''' </summary>
        Public Sub New(ByVal row As MasterMeetingRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Read-only row.
        ''' </summary>
        Public ReadOnly Property Row() As MasterMeetingRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only action.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-column typed table like MasterAcreDataTable for MasterPost, with rows of type
    ''' MasterPostRow.
    ''' </summary>
    Public Class MasterPostDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached ID column.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Name column.
        ''' </summary>
        Private columnName As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend constructor. The name "MasterPost" is the InitVars lookup key.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterPost")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Includes Deleted rows until AcceptChanges.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend ID column accessor.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend Name column accessor.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer; an out-of-range index throws.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterPostRow
            Get
                Return CType(Me.Rows(index), MasterPostRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed RowChanged.
        ''' </summary>
        Public Event MasterPostRowChanged As MasterPostRowChangeEventHandler

        ''' <summary>
        ''' Typed RowChanging.
        ''' </summary>
        Public Event MasterPostRowChanging As MasterPostRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleted.
        ''' </summary>
        Public Event MasterPostRowDeleted As MasterPostRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleting.
        ''' </summary>
        Public Event MasterPostRowDeleting As MasterPostRowChangeEventHandler

        ''' <summary>
        ''' Enumerates Rows.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Structure-only copy, then rebinding.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterPostDataTable = CType(MyBase.Clone, MasterPostDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Typed copies.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterPostDataTable
        End Function

        ''' <summary>
        ''' Rebinds ID and Name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
        End Sub

        ''' <summary>
        ''' Builds the two columns and the key.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            ' Primary key on ID; a duplicate throws ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterPostKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' ID required at Rows.Add.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Detached until Rows.Add.
        ''' </summary>
        Public Function NewMasterPostRow() As MasterPostRow
            Return CType(Me.NewRow, MasterPostRow)
        End Function

        ''' <summary>
        ''' Typed row creation.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterPostRow(builder)
        End Function

        ''' <summary>
        ''' Reports the row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterPostRow)
        End Function

        ''' <summary>
        ''' Base then typed RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterPostRowChanged(Me, New MasterPostRowChangeEvent(CType(e.Row, MasterPostRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowChanging.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterPostRowChanging(Me, New MasterPostRowChangeEvent(CType(e.Row, MasterPostRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowDeleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterPostRowDeleted(Me, New MasterPostRowChangeEvent(CType(e.Row, MasterPostRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowDeleting.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterPostRowDeleting(Me, New MasterPostRowChangeEvent(CType(e.Row, MasterPostRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' Typed row with ID and Name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterPostRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cached once.
        ''' </summary>
        Private tableMasterPost As MasterPostDataTable

        ''' <summary>
        ''' Friend; table-created only.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterPost = CType(Me.Table, MasterPostDataTable)
        End Sub

        ''' <summary>
        ''' Unguarded. An unset ID throws InvalidCastException.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterPost.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Sets ID with the immediate unique check.
                Me(Me.tableMasterPost.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' DBNull Name leads to StrongTypingException.
        ''' </summary>
        Public Property Name() As String
            Get
                Try
                    ' Cast that fails on DBNull.
                    Return CType(Me(Me.tableMasterPost.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped with a fixed message.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writes Name.
                Me(Me.tableMasterPost.NameColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for MasterPost's typed events.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterPostRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The changed row.
        ''' </summary>
        Private eventRow As MasterPostRow

        ''' <summary>
        ''' The action taken.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values once.
        ''' </summary>
        Public Sub New(ByVal row As MasterPostRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Read-only row.
        ''' </summary>
        Public ReadOnly Property Row() As MasterPostRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only action.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-column typed table like MasterAcreDataTable for MasterSection, with rows of type
    ''' MasterSectionRow.
    ''' </summary>
    Public Class MasterSectionDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached ID column.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Name column.
        ''' </summary>
        Private columnName As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend constructor. The table name is the InitVars lookup key.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterSection")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Includes Deleted rows until AcceptChanges.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend ID column accessor.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend Name column accessor.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer; an out-of-range index throws.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterSectionRow
            Get
                Return CType(Me.Rows(index), MasterSectionRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed RowChanged.
        ''' </summary>
        Public Event MasterSectionRowChanged As MasterSectionRowChangeEventHandler

        ''' <summary>
        ''' Typed RowChanging.
        ''' </summary>
        Public Event MasterSectionRowChanging As MasterSectionRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleted.
        ''' </summary>
        Public Event MasterSectionRowDeleted As MasterSectionRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleting.
        ''' </summary>
        Public Event MasterSectionRowDeleting As MasterSectionRowChangeEventHandler

        ''' <summary>
        ''' Enumerates Rows.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Structure-only copy, then rebinding.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterSectionDataTable = CType(MyBase.Clone, MasterSectionDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Typed copies.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterSectionDataTable
        End Function

        ''' <summary>
        ''' Rebinds ID and Name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
        End Sub

        ''' <summary>
        ''' Builds the two columns and the key.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            ' Primary key on ID; duplicates are rejected.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterSectionKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' ID required at Rows.Add.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Detached until Rows.Add.
        ''' </summary>
        Public Function NewMasterSectionRow() As MasterSectionRow
            Return CType(Me.NewRow, MasterSectionRow)
        End Function

        ''' <summary>
        ''' Typed row creation.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterSectionRow(builder)
        End Function

        ''' <summary>
        ''' Reports the row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterSectionRow)
        End Function

        ''' <summary>
        ''' Base then typed RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterSectionRowChanged(Me, New MasterSectionRowChangeEvent(CType(e.Row, MasterSectionRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowChanging.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterSectionRowChanging(Me, New MasterSectionRowChangeEvent(CType(e.Row, MasterSectionRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowDeleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterSectionRowDeleted(Me, New MasterSectionRowChangeEvent(CType(e.Row, MasterSectionRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowDeleting.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterSectionRowDeleting(Me, New MasterSectionRowChangeEvent(CType(e.Row, MasterSectionRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' Typed row with ID and Name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterSectionRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cached once.
        ''' </summary>
        Private tableMasterSection As MasterSectionDataTable

        ''' <summary>
        ''' Friend; table-created only.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterSection = CType(Me.Table, MasterSectionDataTable)
        End Sub

        ''' <summary>
        ''' Unguarded. An unset ID throws InvalidCastException.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterSection.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Sets ID with the immediate unique check.
                Me(Me.tableMasterSection.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' DBNull Name leads to StrongTypingException.
        ''' </summary>
        Public Property Name() As String
            Get
                Try
                    ' Cast that fails on DBNull.
                    Return CType(Me(Me.tableMasterSection.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped with a fixed message.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writes Name.
                Me(Me.tableMasterSection.NameColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for MasterSection's typed events.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterSectionRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The changed row.
        ''' </summary>
        Private eventRow As MasterSectionRow

        ''' <summary>
        ''' The action taken.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values once.
        ''' </summary>
        Public Sub New(ByVal row As MasterSectionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Read-only row.
        ''' </summary>
        Public ReadOnly Property Row() As MasterSectionRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only action.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-column typed table like MasterAcreDataTable for MasterSummary, with rows of type
    ''' MasterSummaryRow.
    ''' </summary>
    Public Class MasterSummaryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached ID column.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Name column.
        ''' </summary>
        Private columnName As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend constructor. The name "MasterSummary" is the InitVars lookup key.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterSummary")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Includes Deleted rows until AcceptChanges.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend ID column accessor.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend Name column accessor.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer; an out-of-range index throws.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterSummaryRow
            Get
                Return CType(Me.Rows(index), MasterSummaryRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed RowChanged.
        ''' </summary>
        Public Event MasterSummaryRowChanged As MasterSummaryRowChangeEventHandler

        ''' <summary>
        ''' Typed RowChanging.
        ''' </summary>
        Public Event MasterSummaryRowChanging As MasterSummaryRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleted.
        ''' </summary>
        Public Event MasterSummaryRowDeleted As MasterSummaryRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleting.
        ''' </summary>
        Public Event MasterSummaryRowDeleting As MasterSummaryRowChangeEventHandler

        ''' <summary>
        ''' Enumerates Rows.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Structure-only copy, then rebinding.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterSummaryDataTable = CType(MyBase.Clone, MasterSummaryDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Typed copies.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterSummaryDataTable
        End Function

        ''' <summary>
        ''' Rebinds ID and Name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
        End Sub

        ''' <summary>
        ''' Builds the two columns and the key.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            ' Primary key on ID; a duplicate throws ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterSummaryKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' ID required at Rows.Add.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Detached until Rows.Add.
        ''' </summary>
        Public Function NewMasterSummaryRow() As MasterSummaryRow
            Return CType(Me.NewRow, MasterSummaryRow)
        End Function

        ''' <summary>
        ''' Typed row creation.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterSummaryRow(builder)
        End Function

        ''' <summary>
        ''' Reports the row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterSummaryRow)
        End Function

        ''' <summary>
        ''' Base then typed RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterSummaryRowChanged(Me, New MasterSummaryRowChangeEvent(CType(e.Row, MasterSummaryRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowChanging.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterSummaryRowChanging(Me, New MasterSummaryRowChangeEvent(CType(e.Row, MasterSummaryRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowDeleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterSummaryRowDeleted(Me, New MasterSummaryRowChangeEvent(CType(e.Row, MasterSummaryRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowDeleting.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterSummaryRowDeleting(Me, New MasterSummaryRowChangeEvent(CType(e.Row, MasterSummaryRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' Typed row with ID and Name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterSummaryRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cached once.
        ''' </summary>
        Private tableMasterSummary As MasterSummaryDataTable

        ''' <summary>
        ''' Friend; table-created only.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterSummary = CType(Me.Table, MasterSummaryDataTable)
        End Sub

        ''' <summary>
        ''' Unguarded. An unset ID throws InvalidCastException.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterSummary.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Sets ID with the immediate unique check.
                Me(Me.tableMasterSummary.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' DBNull Name leads to StrongTypingException.
        ''' </summary>
        Public Property Name() As String
            Get
                Try
                    ' Cast that fails on DBNull.
                    Return CType(Me(Me.tableMasterSummary.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped with a fixed message.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writes Name.
                Me(Me.tableMasterSummary.NameColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for MasterSummary's typed events.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterSummaryRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The changed row.
        ''' </summary>
        Private eventRow As MasterSummaryRow

        ''' <summary>
        ''' The action taken.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values once.
        ''' </summary>
        Public Sub New(ByVal row As MasterSummaryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Read-only row.
        ''' </summary>
        Public ReadOnly Property Row() As MasterSummaryRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only action.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-column typed table like MasterAcreDataTable for MasterYakusou, the last table dsMaster
    ''' adds, with rows of type MasterYakusouRow.
    ''' </summary>
    Public Class MasterYakusouDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached ID column.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        ''' <summary>
        ''' Cached Name column.
        ''' </summary>
        Private columnName As Global.System.Data.DataColumn

        ''' <summary>
        ''' Friend constructor. The name "MasterYakusou" is the InitVars lookup key.
        ''' </summary>
        Friend Sub New()
            MyBase.New("MasterYakusou")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Includes Deleted rows until AcceptChanges. With 4 accepted rows and two deleted, it
        ''' returns 4 until AcceptChanges and 2 after.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend ID column accessor.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Friend Name column accessor.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer; an out-of-range index throws IndexOutOfRangeException.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterYakusouRow
            Get
                Return CType(Me.Rows(index), MasterYakusouRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed RowChanged.
        ''' </summary>
        Public Event MasterYakusouRowChanged As MasterYakusouRowChangeEventHandler

        ''' <summary>
        ''' Typed RowChanging.
        ''' </summary>
        Public Event MasterYakusouRowChanging As MasterYakusouRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleted.
        ''' </summary>
        Public Event MasterYakusouRowDeleted As MasterYakusouRowChangeEventHandler

        ''' <summary>
        ''' Typed RowDeleting.
        ''' </summary>
        Public Event MasterYakusouRowDeleting As MasterYakusouRowChangeEventHandler

        ''' <summary>
        ''' Enumerates Rows, deleted rows included.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Structure-only copy, then rebinding.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterYakusouDataTable = CType(MyBase.Clone, MasterYakusouDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Typed copies.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterYakusouDataTable
        End Function

        ''' <summary>
        ''' Rebinds ID and Name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
        End Sub

        ''' <summary>
        ''' Builds the two columns and the key.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            ' Primary key on ID; duplicates are rejected.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsMasterMasterYakusouKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' ID required at Rows.Add.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Detached until Rows.Add.
        ''' </summary>
        Public Function NewMasterYakusouRow() As MasterYakusouRow
            Return CType(Me.NewRow, MasterYakusouRow)
        End Function

        ''' <summary>
        ''' Typed row creation.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterYakusouRow(builder)
        End Function

        ''' <summary>
        ''' Reports the row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterYakusouRow)
        End Function

        ''' <summary>
        ''' Base then typed RowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterYakusouRowChanged(Me, New MasterYakusouRowChangeEvent(CType(e.Row, MasterYakusouRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowChanging, before the change is stored.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterYakusouRowChanging(Me, New MasterYakusouRowChangeEvent(CType(e.Row, MasterYakusouRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowDeleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterYakusouRowDeleted(Me, New MasterYakusouRowChangeEvent(CType(e.Row, MasterYakusouRow), e.Action))
        End Sub

        ''' <summary>
        ''' Base then typed RowDeleting.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterYakusouRowDeleting(Me, New MasterYakusouRowChangeEvent(CType(e.Row, MasterYakusouRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' Typed row with ID and Name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterYakusouRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cached once.
        ''' </summary>
        Private tableMasterYakusou As MasterYakusouDataTable

        ''' <summary>
        ''' Friend; table-created only.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterYakusou = CType(Me.Table, MasterYakusouDataTable)
        End Sub

        ''' <summary>
        ''' Unguarded. An unset ID throws InvalidCastException.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterYakusou.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Sets ID with the immediate unique check.
                Me(Me.tableMasterYakusou.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' DBNull Name leads to StrongTypingException.
        ''' </summary>
        Public Property Name() As String
            Get
                Try
                    ' Cast that fails on DBNull.
                    Return CType(Me(Me.tableMasterYakusou.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapped with a fixed message and the inner exception.
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writes Name and raises the table's change events.
                Me(Me.tableMasterYakusou.NameColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for MasterYakusou's typed events.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MasterYakusouRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The changed row.
        ''' </summary>
        Private eventRow As MasterYakusouRow

        ''' <summary>
        ''' The action taken.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values once.
        ''' </summary>
        Public Sub New(ByVal row As MasterYakusouRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Read-only row.
        ''' </summary>
        Public ReadOnly Property Row() As MasterYakusouRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only action.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

End Class
