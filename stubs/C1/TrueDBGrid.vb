' Stands in for the ComponentOne True DBGrid (C1.Win.C1TrueDBGrid.C1TrueDBGrid and
' FetchCellStyleEventArgs), written from OutPutObject and CommandDataSet.6, on the framework's
' DataGridView. The grid keeps a current row: MoveFirst and MoveNext move it (and the grid's current
' cell with it), Columns(name or index).Value reads that row's cell, and Splits(0).Rows.Count is the
' number of data rows. FetchCellStyleEventArgs.CellStyle is the framework's DataGridViewCellStyle.

Namespace C1.Win.C1TrueDBGrid

    Public Class C1TrueDBGrid
        Inherits System.Windows.Forms.DataGridView

        Private m_row As Integer

        Public Sub New()
            AllowUserToAddRows = False
        End Sub

        Private ReadOnly Property DataRowCount As Integer
            Get
                Return If(AllowUserToAddRows, Math.Max(0, RowCount - 1), RowCount)
            End Get
        End Property

        Public Shadows ReadOnly Property Columns(ByVal index As Object) As GridColumn
            Get
                Return New GridColumn(Me, index)
            End Get
        End Property

        Public ReadOnly Property Splits(ByVal index As Integer) As GridSplit
            Get
                Return New GridSplit(Me)
            End Get
        End Property

        Public Sub MoveFirst()
            MoveTo(0)
        End Sub

        Public Sub MoveNext()
            MoveTo(m_row + 1)
        End Sub

        Private Sub MoveTo(ByVal row As Integer)
            m_row = row
            If row < DataRowCount AndAlso MyBase.Columns.Count > 0 AndAlso IsHandleCreated Then
                For Each c As DataGridViewColumn In MyBase.Columns
                    If c.Visible Then
                        CurrentCell = Rows(row).Cells(c.Index)
                        Exit For
                    End If
                Next
            End If
        End Sub

        Public Class GridColumn
            Private ReadOnly m_grid As C1TrueDBGrid
            Private ReadOnly m_index As Object

            Friend Sub New(ByVal grid As C1TrueDBGrid, ByVal index As Object)
                m_grid = grid
                m_index = index
            End Sub

            ''' <summary>The cell of the current row; "" past the last row.</summary>
            Public ReadOnly Property Value As Object
                Get
                    If m_grid.m_row < 0 OrElse m_grid.m_row >= m_grid.DataRowCount Then Return ""
                    Dim cells As DataGridViewCellCollection = m_grid.Rows(m_grid.m_row).Cells
                    If TypeOf m_index Is String Then Return cells(CStr(m_index)).Value
                    Return cells(CInt(m_index)).Value
                End Get
            End Property
        End Class

        Public Class GridSplit
            Private ReadOnly m_grid As C1TrueDBGrid

            Friend Sub New(ByVal grid As C1TrueDBGrid)
                m_grid = grid
            End Sub

            Public ReadOnly Property Rows As GridRows
                Get
                    Return New GridRows(m_grid.DataRowCount)
                End Get
            End Property
        End Class

        Public Class GridRows
            Public ReadOnly Property Count As Integer

            Friend Sub New(ByVal count As Integer)
                Me.Count = count
            End Sub
        End Class
    End Class

    Public Class FetchCellStyleEventArgs
        Inherits EventArgs

        Public ReadOnly Property CellStyle As DataGridViewCellStyle

        Public Sub New(ByVal cellStyle As DataGridViewCellStyle)
            Me.CellStyle = cellStyle
        End Sub
    End Class

End Namespace
