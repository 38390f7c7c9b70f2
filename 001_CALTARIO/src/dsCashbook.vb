Partial Public Class dsCashbook
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the Meisai table in Tables. InitClass sets it on construction and
    ''' InitVars resets it on a clone, so the Meisai property never has to search Tables by name.
    ''' </summary>
    Private tableMeisai As MeisaiDataTable

    Public Sub New()
        MyBase.New()
        ' The schema is built here, so every new dsCashbook already holds an empty Meisai table
        ' with all its columns before anything is filled into it.
        Me.InitClass()
    End Sub

    ''' <summary>
    ''' Browsable(False) hides the table from property grids. Content visibility makes designer
    ''' serialization write the table's contents rather than a reference to it.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Meisai() As MeisaiDataTable
        Get
            ' Returns the cached field, so it reflects the table last bound by InitClass or
            ' InitVars, not a fresh lookup in Tables.
            Return Me.tableMeisai
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone copies the schema, not the rows, into a new instance of this same type,
        ' which is why the CType succeeds. The clone's cached fields must still be rebound by
        ' InitVars before Meisai and the column properties point at the clone's own objects.
        Dim cln As dsCashbook = CType(MyBase.Clone, dsCashbook)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' Looks the table up by name. If no table called Meisai exists, the field becomes Nothing
        ' and the column fields are left untouched.
        Me.tableMeisai = CType(Me.Tables("Meisai"), MeisaiDataTable)
        ' Rebinding the columns keeps every MeisaiRow accessor, which goes through these column
        ' fields, on the clone's own columns. A column from another table would make the row
        ' indexer throw.
        If Not (Me.tableMeisai Is Nothing) Then Me.tableMeisai.InitVars()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "dsCashbook"
        Me.Prefix = ""
        ' Namespace and Prefix apply when the set is written or read as XML, so stored XML must
        ' use this element namespace to load back into it.
        Me.Namespace = "http://www.tempuri.org/dsCashbook.xsd"
        ' The ja-JP locale governs string comparison and sorting in Select, sort expressions and
        ' the unique constraint. CaseSensitive False makes those comparisons ignore case, so "abc"
        ' and "ABC" count as equal.
        Me.Locale = New Global.System.Globalization.CultureInfo("ja-JP")
        Me.CaseSensitive = False
        ' With constraints enforced, a duplicate or missing ID is refused as soon as the row is
        ' added or loaded, not later.
        Me.EnforceConstraints = True
        Me.tableMeisai = New MeisaiDataTable
        Me.Tables.Add(Me.tableMeisai)
    End Sub

    ''' <summary>
    ''' One handler type serves all four row events of MeisaiDataTable. The sender is the table, and
    ''' the argument carries the typed row and its DataRowAction.
    ''' </summary>
    Public Delegate Sub MeisaiRowChangeEventHandler(ByVal sender As Object, ByVal e As MeisaiRowChangeEvent)

    ''' <summary>
    ''' Typed table for cash-book lines. It has a fixed set of 35 columns created in InitClass, and
    ''' it layers typed rows (MeisaiRow) and typed row events over the ordinary DataTable ones. It
    ''' also adds IEnumerable, which a plain DataTable does not implement.
    ''' </summary>
    Public Class MeisaiDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Each column field refers to a DataColumn in this table's Columns. InitClass creates
        ''' them, InitVars rebinds them by name on a clone, and the Friend ...Column properties
        ''' below hand them to MeisaiRow.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        Private columnMeisaiDate As Global.System.Data.DataColumn
        Private columnDkamokuNo As Global.System.Data.DataColumn
        Private columnCkamokuNo As Global.System.Data.DataColumn
        Private columnSkamokuNo As Global.System.Data.DataColumn
        Private columnDkamokuName As Global.System.Data.DataColumn
        Private columnCkamokuName As Global.System.Data.DataColumn
        Private columnSkoumokuName As Global.System.Data.DataColumn
        Private columnShuunyuukingaku As Global.System.Data.DataColumn
        Private columnShishutukingaku As Global.System.Data.DataColumn
        Private columnKingaku As Global.System.Data.DataColumn
        Private columnZandaka As Global.System.Data.DataColumn
        Private columnHouseNo As Global.System.Data.DataColumn
        Private columnSetainushi As Global.System.Data.DataColumn
        Private columnHyouzijun As Global.System.Data.DataColumn
        Private columnKouza As Global.System.Data.DataColumn
        Private columnHanyouNo As Global.System.Data.DataColumn
        Private columnMemo1 As Global.System.Data.DataColumn
        Private columnMemo2 As Global.System.Data.DataColumn
        Private columnYGenkinKB As Global.System.Data.DataColumn
        Private columnSGenkinKB As Global.System.Data.DataColumn
        Private columnYKouzaKB As Global.System.Data.DataColumn
        Private columnSKouzaKB As Global.System.Data.DataColumn
        Private columnKouzaID As Global.System.Data.DataColumn
        Private columnYSID As Global.System.Data.DataColumn
        Private columnSetainushiKB As Global.System.Data.DataColumn
        Private columnSeiriNo As Global.System.Data.DataColumn
        Private columnRenmei1 As Global.System.Data.DataColumn
        Private columnRenmei2 As Global.System.Data.DataColumn
        Private columnRenmei3 As Global.System.Data.DataColumn
        Private columnRenmei4 As Global.System.Data.DataColumn
        Private columnRenmei5 As Global.System.Data.DataColumn
        Private columnRenmei6 As Global.System.Data.DataColumn
        Private columnMemo3 As Global.System.Data.DataColumn
        Private columnKamokuID As Global.System.Data.DataColumn

        Friend Sub New()
            ' The table name Meisai is what dsCashbook.InitVars looks up in Tables, so the two
            ' must stay the same.
            MyBase.New("Meisai")
            Me.InitClass()
        End Sub

        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows marked Deleted until AcceptChanges removes them, so
                ' this can exceed the number of rows a view shows.
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                ' The column properties are Friend and return the cached field, so after a clone
                ' they give whatever InitVars found under each column's name.
                Return Me.columnID
            End Get
        End Property

        Friend ReadOnly Property MeisaiDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeisaiDate
            End Get
        End Property

        Friend ReadOnly Property DkamokuNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDkamokuNo
            End Get
        End Property

        Friend ReadOnly Property CkamokuNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCkamokuNo
            End Get
        End Property

        Friend ReadOnly Property SkamokuNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSkamokuNo
            End Get
        End Property

        Friend ReadOnly Property DkamokuNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDkamokuName
            End Get
        End Property

        Friend ReadOnly Property CkamokuNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCkamokuName
            End Get
        End Property

        Friend ReadOnly Property SkoumokuNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSkoumokuName
            End Get
        End Property

        Friend ReadOnly Property ShuunyuukingakuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShuunyuukingaku
            End Get
        End Property

        Friend ReadOnly Property ShishutukingakuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShishutukingaku
            End Get
        End Property

        Friend ReadOnly Property KingakuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKingaku
            End Get
        End Property

        Friend ReadOnly Property ZandakaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZandaka
            End Get
        End Property

        Friend ReadOnly Property HouseNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseNo
            End Get
        End Property

        Friend ReadOnly Property SetainushiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSetainushi
            End Get
        End Property

        Friend ReadOnly Property HyouzijunColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHyouzijun
            End Get
        End Property

        Friend ReadOnly Property KouzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKouza
            End Get
        End Property

        Friend ReadOnly Property HanyouNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHanyouNo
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

        Friend ReadOnly Property YGenkinKBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYGenkinKB
            End Get
        End Property

        Friend ReadOnly Property SGenkinKBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSGenkinKB
            End Get
        End Property

        Friend ReadOnly Property YKouzaKBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYKouzaKB
            End Get
        End Property

        Friend ReadOnly Property SKouzaKBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSKouzaKB
            End Get
        End Property

        Friend ReadOnly Property KouzaIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKouzaID
            End Get
        End Property

        Friend ReadOnly Property YSIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYSID
            End Get
        End Property

        Friend ReadOnly Property SetainushiKBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSetainushiKB
            End Get
        End Property

        Friend ReadOnly Property SeiriNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeiriNo
            End Get
        End Property

        Friend ReadOnly Property Renmei1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRenmei1
            End Get
        End Property

        Friend ReadOnly Property Renmei2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRenmei2
            End Get
        End Property

        Friend ReadOnly Property Renmei3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRenmei3
            End Get
        End Property

        Friend ReadOnly Property Renmei4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRenmei4
            End Get
        End Property

        Friend ReadOnly Property Renmei5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRenmei5
            End Get
        End Property

        Friend ReadOnly Property Renmei6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRenmei6
            End Get
        End Property

        Friend ReadOnly Property Memo3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo3
            End Get
        End Property

        Friend ReadOnly Property KamokuIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKamokuID
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As MeisaiRow
            Get
                ' Indexes Rows directly, so deleted rows are included and an index outside 0 to
                ' Count - 1 throws IndexOutOfRangeException. The CType holds because
                ' NewRowFromBuilder makes every row a MeisaiRow.
                Return CType(Me.Rows(index), MeisaiRow)
            End Get
        End Property

        ''' <summary>
        ''' The four typed events are raised from the OnRow... overrides below, each after the base
        ''' DataTable event of the same kind has fired.
        ''' </summary>
        Public Event MeisaiRowChanged As MeisaiRowChangeEventHandler

        Public Event MeisaiRowChanging As MeisaiRowChangeEventHandler

        Public Event MeisaiRowDeleted As MeisaiRowChangeEventHandler

        Public Event MeisaiRowDeleting As MeisaiRowChangeEventHandler

        ''' <summary>
        ''' Lets For Each run directly over the table. It enumerates Rows, deleted rows included,
        ''' and yields MeisaiRow objects typed as Object.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' DataTable.Clone builds the copy through CreateInstance, so it is a MeisaiDataTable
            ' whose columns are new objects. That is why InitVars must run before the clone is
            ' used.
            Dim cln As MeisaiDataTable = CType(MyBase.Clone, MeisaiDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Returning this type keeps clones and copies typed; a plain DataTable here would make
            ' the CType in Clone fail.
            Return New MeisaiDataTable
        End Function

        Friend Sub InitVars()
            ' Every column is looked up by name. A name missing from Columns leaves that field
            ' Nothing, and the matching MeisaiRow property then fails when used.
            Me.columnID = MyBase.Columns("ID")
            Me.columnMeisaiDate = MyBase.Columns("MeisaiDate")
            Me.columnDkamokuNo = MyBase.Columns("DkamokuNo")
            Me.columnCkamokuNo = MyBase.Columns("CkamokuNo")
            Me.columnSkamokuNo = MyBase.Columns("SkamokuNo")
            Me.columnDkamokuName = MyBase.Columns("DkamokuName")
            Me.columnCkamokuName = MyBase.Columns("CkamokuName")
            Me.columnSkoumokuName = MyBase.Columns("SkoumokuName")
            Me.columnShuunyuukingaku = MyBase.Columns("Shuunyuukingaku")
            Me.columnShishutukingaku = MyBase.Columns("Shishutukingaku")
            Me.columnKingaku = MyBase.Columns("Kingaku")
            Me.columnZandaka = MyBase.Columns("Zandaka")
            Me.columnHouseNo = MyBase.Columns("HouseNo")
            Me.columnSetainushi = MyBase.Columns("Setainushi")
            Me.columnHyouzijun = MyBase.Columns("Hyouzijun")
            Me.columnKouza = MyBase.Columns("Kouza")
            Me.columnHanyouNo = MyBase.Columns("HanyouNo")
            Me.columnMemo1 = MyBase.Columns("Memo1")
            Me.columnMemo2 = MyBase.Columns("Memo2")
            Me.columnYGenkinKB = MyBase.Columns("YGenkinKB")
            Me.columnSGenkinKB = MyBase.Columns("SGenkinKB")
            Me.columnYKouzaKB = MyBase.Columns("YKouzaKB")
            Me.columnSKouzaKB = MyBase.Columns("SKouzaKB")
            Me.columnKouzaID = MyBase.Columns("KouzaID")
            Me.columnYSID = MyBase.Columns("YSID")
            Me.columnSetainushiKB = MyBase.Columns("SetainushiKB")
            Me.columnSeiriNo = MyBase.Columns("SeiriNo")
            Me.columnRenmei1 = MyBase.Columns("Renmei1")
            Me.columnRenmei2 = MyBase.Columns("Renmei2")
            Me.columnRenmei3 = MyBase.Columns("Renmei3")
            Me.columnRenmei4 = MyBase.Columns("Renmei4")
            Me.columnRenmei5 = MyBase.Columns("Renmei5")
            Me.columnRenmei6 = MyBase.Columns("Renmei6")
            Me.columnMemo3 = MyBase.Columns("Memo3")
            Me.columnKamokuID = MyBase.Columns("KamokuID")
        End Sub

        ''' <summary>
        ''' Runs once from the constructor. InitVars is the only other place the column fields are
        ''' set.
        ''' </summary>
        Private Sub InitClass()
            ' Every column uses MappingType.Element, so each value becomes a child element of the
            ' row's element in XML output.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            ' No column here gets a DefaultValue or AutoIncrement, so every value in a new row
            ' starts as DBNull until it is set or loaded.
            Me.columnMeisaiDate = New Global.System.Data.DataColumn("MeisaiDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeisaiDate)
            Me.columnDkamokuNo = New Global.System.Data.DataColumn("DkamokuNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDkamokuNo)
            Me.columnCkamokuNo = New Global.System.Data.DataColumn("CkamokuNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCkamokuNo)
            Me.columnSkamokuNo = New Global.System.Data.DataColumn("SkamokuNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkamokuNo)
            Me.columnDkamokuName = New Global.System.Data.DataColumn("DkamokuName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDkamokuName)
            Me.columnCkamokuName = New Global.System.Data.DataColumn("CkamokuName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCkamokuName)
            Me.columnSkoumokuName = New Global.System.Data.DataColumn("SkoumokuName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkoumokuName)
            ' The four amount columns are Decimal, so values keep exact fractional digits rather
            ' than being rounded as binary floating-point.
            Me.columnShuunyuukingaku = New Global.System.Data.DataColumn("Shuunyuukingaku", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShuunyuukingaku)
            Me.columnShishutukingaku = New Global.System.Data.DataColumn("Shishutukingaku", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShishutukingaku)
            Me.columnKingaku = New Global.System.Data.DataColumn("Kingaku", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKingaku)
            Me.columnZandaka = New Global.System.Data.DataColumn("Zandaka", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZandaka)
            ' HouseNo is text, not a number, so "012" and "12" are different values here and sort
            ' as strings.
            Me.columnHouseNo = New Global.System.Data.DataColumn("HouseNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseNo)
            Me.columnSetainushi = New Global.System.Data.DataColumn("Setainushi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSetainushi)
            Me.columnHyouzijun = New Global.System.Data.DataColumn("Hyouzijun", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHyouzijun)
            Me.columnKouza = New Global.System.Data.DataColumn("Kouza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKouza)
            Me.columnHanyouNo = New Global.System.Data.DataColumn("HanyouNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHanyouNo)
            Me.columnMemo1 = New Global.System.Data.DataColumn("Memo1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo1)
            Me.columnMemo2 = New Global.System.Data.DataColumn("Memo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo2)
            Me.columnYGenkinKB = New Global.System.Data.DataColumn("YGenkinKB", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYGenkinKB)
            Me.columnSGenkinKB = New Global.System.Data.DataColumn("SGenkinKB", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSGenkinKB)
            Me.columnYKouzaKB = New Global.System.Data.DataColumn("YKouzaKB", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYKouzaKB)
            Me.columnSKouzaKB = New Global.System.Data.DataColumn("SKouzaKB", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSKouzaKB)
            Me.columnKouzaID = New Global.System.Data.DataColumn("KouzaID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKouzaID)
            Me.columnSetainushiKB = New Global.System.Data.DataColumn("SetainushiKB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSetainushiKB)
            Me.columnSeiriNo = New Global.System.Data.DataColumn("SeiriNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeiriNo)
            Me.columnRenmei1 = New Global.System.Data.DataColumn("Renmei1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRenmei1)
            Me.columnRenmei2 = New Global.System.Data.DataColumn("Renmei2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRenmei2)
            Me.columnRenmei3 = New Global.System.Data.DataColumn("Renmei3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRenmei3)
            Me.columnRenmei4 = New Global.System.Data.DataColumn("Renmei4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRenmei4)
            Me.columnRenmei5 = New Global.System.Data.DataColumn("Renmei5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRenmei5)
            Me.columnRenmei6 = New Global.System.Data.DataColumn("Renmei6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRenmei6)
            ' YSID is added after Renmei6, so its ordinal position in Columns differs from its
            ' field's place in the declarations above.
            Me.columnYSID = New Global.System.Data.DataColumn("YSID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYSID)
            Me.columnMemo3 = New Global.System.Data.DataColumn("Memo3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo3)
            Me.columnKamokuID = New Global.System.Data.DataColumn("KamokuID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKamokuID)
            ' The third argument marks this constraint as the primary key, so PrimaryKey becomes
            ' {ID} and Rows.Find(id) works. Adding or setting a second row with the same ID throws
            ' ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsCashbookKey1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            ' ID cannot be DBNull and has no default or auto-increment. A row from NewMeisaiRow
            ' must therefore get an ID before Rows.Add, or the add throws NoNullAllowedException.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        Public Function NewMeisaiRow() As MeisaiRow
            ' The new row is detached: it has this table's columns but is not in Rows until
            ' Rows.Add is called.
            Return CType(Me.NewRow, MeisaiRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row the table makes, whether by NewRow, Fill, ImportRow or Clone, is built
            ' here. This is what lets Item, NewMeisaiRow and the event overrides cast to
            ' MeisaiRow.
            Return New MeisaiRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            ' DataTable uses this type when it creates row arrays, so the array Select returns can
            ' be cast to MeisaiRow().
            Return GetType(MeisaiRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call comes first, so handlers of the plain RowChanged event run before
            ' MeisaiRowChanged handlers.
            MyBase.OnRowChanged(e)
            RaiseEvent MeisaiRowChanged(Me, New MeisaiRowChangeEvent(CType(e.Row, MeisaiRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' Outside BeginEdit, each value set through a MeisaiRow property raises this changing
            ' event and then the changed one. An exception thrown from a changing handler stops
            ' the change.
            RaiseEvent MeisaiRowChanging(Me, New MeisaiRowChangeEvent(CType(e.Row, MeisaiRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' Raised after the row is marked Deleted; reading its typed properties then throws
            ' DeletedRowInaccessibleException.
            RaiseEvent MeisaiRowDeleted(Me, New MeisaiRowChangeEvent(CType(e.Row, MeisaiRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Raised before the row is marked Deleted, so handlers can still read its values here.
            RaiseEvent MeisaiRowDeleting(Me, New MeisaiRowChangeEvent(CType(e.Row, MeisaiRow), e.Action))
        End Sub
    End Class

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MeisaiRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table is cached once at construction. The row keeps it even after Rows.Remove
        ''' detaches the row.
        ''' </summary>
        Private tableMeisai As MeisaiDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast holds because rows come from MeisaiDataTable.NewRowFromBuilder.
            Me.tableMeisai = CType(Me.Table, MeisaiDataTable)
        End Sub

        Public Property ID() As Integer
            Get
                ' ID has no Try. A detached new row whose ID was never set holds DBNull, and the
                ' cast then throws InvalidCastException directly rather than
                ' StrongTypingException.
                Return CType(Me(Me.tableMeisai.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Outside BeginEdit, setting ID on a row already in the table is checked against
                ' the primary key at once. For example, giving it another row's ID throws
                ' ConstraintException.
                Me(Me.tableMeisai.IDColumn) = value
            End Set
        End Property

        Public Property MeisaiDate() As Date
            Get
                Try
                    ' No IsNull helper exists per column, so callers must test
                    ' IsNull(table.MeisaiDateColumn) first. A DBNull value fails the Date cast and
                    ' is rethrown as StrongTypingException, with the original exception inside.
                    Return CType(Me(Me.tableMeisai.MeisaiDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Date)
                ' The typed setter takes only a Date, so clearing the value needs the row's
                ' indexer set to DBNull.Value.
                Me(Me.tableMeisai.MeisaiDateColumn) = value
            End Set
        End Property

        Public Property DkamokuNo() As Integer
            Get
                Try
                    ' A column typed Integer holds only an Integer or DBNull, so the
                    ' InvalidCastException caught here comes from DBNull.
                    Return CType(Me(Me.tableMeisai.DkamokuNoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMeisai.DkamokuNoColumn) = value
            End Set
        End Property

        Public Property CkamokuNo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMeisai.CkamokuNoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMeisai.CkamokuNoColumn) = value
            End Set
        End Property

        Public Property SkamokuNo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMeisai.SkamokuNoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMeisai.SkamokuNoColumn) = value
            End Set
        End Property

        Public Property DkamokuName() As String
            Get
                Try
                    ' For String columns, VB's CType also refuses DBNull, so a name stored as NULL
                    ' throws here instead of reading as "" or Nothing.
                    Return CType(Me(Me.tableMeisai.DkamokuNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.DkamokuNameColumn) = value
            End Set
        End Property

        Public Property CkamokuName() As String
            Get
                Try
                    Return CType(Me(Me.tableMeisai.CkamokuNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.CkamokuNameColumn) = value
            End Set
        End Property

        Public Property SkoumokuName() As String
            Get
                Try
                    Return CType(Me(Me.tableMeisai.SkoumokuNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.SkoumokuNameColumn) = value
            End Set
        End Property

        Public Property Shuunyuukingaku() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableMeisai.ShuunyuukingakuColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMeisai.ShuunyuukingakuColumn) = value
            End Set
        End Property

        Public Property Shishutukingaku() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableMeisai.ShishutukingakuColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMeisai.ShishutukingakuColumn) = value
            End Set
        End Property

        Public Property Kingaku() As Decimal
            Get
                Try
                    ' An unset amount throws rather than reading as 0. Code that wants 0 must test
                    ' for DBNull first, as WriteCashbookContactXml does with IsDBNull on its own
                    ' Kingaku values.
                    Return CType(Me(Me.tableMeisai.KingakuColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMeisai.KingakuColumn) = value
            End Set
        End Property

        Public Property Zandaka() As Decimal
            Get
                Try
                    ' Zandaka has no Expression, so it is stored rather than computed and changes
                    ' only when assigned or loaded.
                    Return CType(Me(Me.tableMeisai.ZandakaColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMeisai.ZandakaColumn) = value
            End Set
        End Property

        Public Property HouseNo() As String
            Get
                Try
                    ' An empty HouseNo is a value distinct from DBNull: "" reads back as "", while
                    ' DBNull throws.
                    Return CType(Me(Me.tableMeisai.HouseNoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.HouseNoColumn) = value
            End Set
        End Property

        Public Property Setainushi() As String
            Get
                Try
                    Return CType(Me(Me.tableMeisai.SetainushiColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.SetainushiColumn) = value
            End Set
        End Property

        Public Property Hyouzijun() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMeisai.HyouzijunColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMeisai.HyouzijunColumn) = value
            End Set
        End Property

        Public Property Kouza() As String
            Get
                Try
                    Return CType(Me(Me.tableMeisai.KouzaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.KouzaColumn) = value
            End Set
        End Property

        Public Property HanyouNo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMeisai.HanyouNoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMeisai.HanyouNoColumn) = value
            End Set
        End Property

        Public Property Memo1() As String
            Get
                Try
                    Return CType(Me(Me.tableMeisai.Memo1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.Memo1Column) = value
            End Set
        End Property

        Public Property Memo2() As String
            Get
                Try
                    Return CType(Me(Me.tableMeisai.Memo2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.Memo2Column) = value
            End Set
        End Property

        Public Property YGenkinKB() As Boolean
            Get
                Try
                    ' The cast works only on a stored True or False; an unset flag throws instead
                    ' of reading as False.
                    Return CType(Me(Me.tableMeisai.YGenkinKBColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableMeisai.YGenkinKBColumn) = value
            End Set
        End Property

        Public Property SGenkinKB() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableMeisai.SGenkinKBColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableMeisai.SGenkinKBColumn) = value
            End Set
        End Property

        Public Property YKouzaKB() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableMeisai.YKouzaKBColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableMeisai.YKouzaKBColumn) = value
            End Set
        End Property

        Public Property SKouzaKB() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableMeisai.SKouzaKBColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableMeisai.SKouzaKBColumn) = value
            End Set
        End Property

        Public Property KouzaID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMeisai.KouzaIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMeisai.KouzaIDColumn) = value
            End Set
        End Property

        Public Property YSID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMeisai.YSIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMeisai.YSIDColumn) = value
            End Set
        End Property

        Public Property SetainushiKB() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMeisai.SetainushiKBColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMeisai.SetainushiKBColumn) = value
            End Set
        End Property

        Public Property SeiriNo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMeisai.SeiriNoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMeisai.SeiriNoColumn) = value
            End Set
        End Property

        Public Property Renmei1() As String
            Get
                Try
                    ' The six Renmei properties are independent columns. Nothing here keeps them
                    ' filled in order, so any of them may be DBNull while a later one holds text.
                    Return CType(Me(Me.tableMeisai.Renmei1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.Renmei1Column) = value
            End Set
        End Property

        Public Property Renmei2() As String
            Get
                Try
                    Return CType(Me(Me.tableMeisai.Renmei2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.Renmei2Column) = value
            End Set
        End Property

        Public Property Renmei3() As String
            Get
                Try
                    Return CType(Me(Me.tableMeisai.Renmei3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.Renmei3Column) = value
            End Set
        End Property

        Public Property Renmei4() As String
            Get
                Try
                    Return CType(Me(Me.tableMeisai.Renmei4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.Renmei4Column) = value
            End Set
        End Property

        Public Property Renmei5() As String
            Get
                Try
                    Return CType(Me(Me.tableMeisai.Renmei5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.Renmei5Column) = value
            End Set
        End Property

        Public Property Renmei6() As String
            Get
                Try
                    Return CType(Me(Me.tableMeisai.Renmei6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.Renmei6Column) = value
            End Set
        End Property

        Public Property Memo3() As String
            Get
                Try
                    Return CType(Me(Me.tableMeisai.Memo3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMeisai.Memo3Column) = value
            End Set
        End Property

        Public Property KamokuID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableMeisai.KamokuIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("値は DBNull であるため、取得できません。", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Like every setter here, this writes the current version only. The original
                ' version used by RowState and GetChanges catches up when AcceptChanges runs.
                Me(Me.tableMeisai.KamokuIDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event arguments for the four typed row events. They hold the same MeisaiRow instance the
    ''' table is changing, so handlers see its live values.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class MeisaiRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As MeisaiRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As MeisaiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As MeisaiRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Action tells what happened, e.g. Add, Change, Delete or Commit, so one handler can tell
        ''' a newly added row from an edited one.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

End Class
