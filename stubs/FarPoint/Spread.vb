' Stands in for the FarPoint Spread grid (FarPoint.Win.Spread.FpSpread and SheetView), written from
' frmKeiri, on the framework's DataGridView. The sheets are added to FpSpread.Sheets; the first is the
' active one and the grid shows it. A sheet's DataSource (a DataSet shows its DataMember table, or its
' first table) fills the grid, Reset empties it, ActiveRow.Index is the row of the grid's current cell,
' and Cells(row, column).Value reads a cell (Nothing for an empty cell or one past the rows).

Namespace FarPoint.Win.Spread

    Public Class FpSpread
        Inherits System.Windows.Forms.DataGridView

        Public ReadOnly Property Sheets As SheetViewCollection

        Public Sub New()
            Sheets = New SheetViewCollection(Me)
            Me.ReadOnly = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = False
        End Sub

        Public ReadOnly Property ActiveSheet As SheetView
            Get
                If Sheets.Count = 0 Then Return Nothing
                Return Sheets(0)
            End Get
        End Property

        Friend Sub ShowSheet(ByVal sheet As SheetView)
            If sheet IsNot ActiveSheet Then Return
            Dim source As Object = sheet.DataSource
            Dim member As String = sheet.DataMember
            If TypeOf source Is System.Data.DataSet AndAlso member = "" AndAlso CType(source, System.Data.DataSet).Tables.Count > 0 Then
                member = CType(source, System.Data.DataSet).Tables(0).TableName
            End If
            DataSource = Nothing
            If source Is Nothing Then
                Rows.Clear()
                Columns.Clear()
            Else
                ' Mono's grid clears DataMember when DataSource is set, so the member comes second.
                DataSource = source
                DataMember = member
            End If
        End Sub

        Public Class SheetViewCollection
            Inherits System.Collections.ObjectModel.Collection(Of SheetView)

            Private ReadOnly m_owner As FpSpread

            Friend Sub New(ByVal owner As FpSpread)
                m_owner = owner
            End Sub

            Public Sub AddRange(ByVal sheets As SheetView())
                For Each s As SheetView In sheets
                    Add(s)
                Next
            End Sub

            Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As SheetView)
                MyBase.InsertItem(index, item)
                item.Owner = m_owner
                m_owner.ShowSheet(item)
            End Sub
        End Class
    End Class

    Public Class SheetView
        Private m_dataSource As Object
        Friend Owner As FpSpread

        Public Property DataMember As String = ""

        Public Property DataSource As Object
            Get
                Return m_dataSource
            End Get
            Set(ByVal v As Object)
                m_dataSource = v
                If Owner IsNot Nothing Then Owner.ShowSheet(Me)
            End Set
        End Property

        Public Sub Reset()
            m_dataSource = Nothing
            DataMember = ""
            If Owner IsNot Nothing Then Owner.ShowSheet(Me)
        End Sub

        Public ReadOnly Property ActiveRow As SheetRow
            Get
                Dim r As Integer = 0
                If Owner IsNot Nothing AndAlso Owner.CurrentCellAddress.Y > 0 Then r = Owner.CurrentCellAddress.Y
                Return New SheetRow(r)
            End Get
        End Property

        Public ReadOnly Property Cells(ByVal row As Integer, ByVal column As Integer) As SheetCell
            Get
                Return New SheetCell(Me, row, column)
            End Get
        End Property

        Public Class SheetRow
            Public ReadOnly Property Index As Integer

            Friend Sub New(ByVal index As Integer)
                Me.Index = index
            End Sub
        End Class

        Public Class SheetCell
            Private ReadOnly m_sheet As SheetView
            Private ReadOnly m_row As Integer
            Private ReadOnly m_column As Integer

            Friend Sub New(ByVal sheet As SheetView, ByVal row As Integer, ByVal column As Integer)
                m_sheet = sheet
                m_row = row
                m_column = column
            End Sub

            Public ReadOnly Property Value As Object
                Get
                    Dim g As FpSpread = m_sheet.Owner
                    If g Is Nothing OrElse m_row < 0 OrElse m_row >= g.RowCount OrElse m_column < 0 OrElse m_column >= g.ColumnCount Then Return Nothing
                    Dim v As Object = g.Rows(m_row).Cells(m_column).Value
                    If IsDBNull(v) Then Return Nothing
                    Return v
                End Get
            End Property
        End Class
    End Class

End Namespace
