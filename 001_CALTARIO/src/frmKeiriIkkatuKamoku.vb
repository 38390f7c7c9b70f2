Imports System.Data.OleDb

''' <summary>
''' Account item list for the original slip settings: the chosen MasterKoumoku item goes into
''' the calling screen's row lblIndex (lblKamokuID, txtDKamoku, txtCKamoku and txtSKamoku with
''' that row number).
''' </summary>
Public Class frmKeiriIkkatuKamoku

    ''' <summary>
    ''' The window title shows the cash book's name.
    ''' </summary>
    Private Sub frmKeiriIkkatuKamoku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "[" & SuitouKaikeiName & "]" & "科目選択"
        SetOleDbconnection.ConnectionText("Keiri")
        Dim da As New OleDbDataAdapter("SELECT ID, DkamokuName, CkamokuName, SkamokuName FROM MasterKoumoku ORDER BY ID", KOleDbconnection)
        Dim dt As New DataTable
        Try
            ' If the fill fails, the grid is still bound, to an empty table.
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            da.Dispose()
        End Try
        dgKamoku.DataSource = dt
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click, dgKamoku.DoubleClick
        ' With no current row nothing is copied and the list stays open.
        If dgKamoku.CurrentRow Is Nothing Then Exit Sub
        ' Each pair joins a control name prefix on the caller with a grid column. lblIndex
        ' completes the name: "3" targets lblKamokuID3, txtDKamoku3 and so on. The search goes
        ' into nested containers, and every match is set.
        For Each pair As String() In New String()() {New String() {"lblKamokuID", "ID"}, New String() {"txtDKamoku", "DkamokuName"}, _
                                                     New String() {"txtCKamoku", "CkamokuName"}, New String() {"txtSKamoku", "SkamokuName"}}
            For Each ctl As Control In Me.Owner.Controls.Find(pair(0) & lblIndex.Text, True)
                ctl.Text = dgKamoku.CurrentRow.Cells(pair(1)).Value.ToString
            Next
        Next
        Me.Close()
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

End Class
