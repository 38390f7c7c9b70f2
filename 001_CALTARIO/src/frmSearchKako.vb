Imports System.Data.OleDb

''' <summary>
''' Lists the deceased (Old) of the household the caller puts into lblHouseNo and lblFamilyName
''' before ShowDialog, and writes the chosen Buddhist name into the caller's memo box that
''' SearchMstNo stands for (txtMemo1 for 1, txtMemo2 for 2).
''' </summary>
Public Class frmSearchKako

    Private Sub frmSearchKako_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataTable As New DataTable("Old")

        Try
            objDataAdapter = New OleDbDataAdapter("SELECT ID, BuddhistName, BelieverName, Zokugara, DeathDate, JapanYear FROM Old WHERE HouseNo = ? ORDER BY DeathDate, ID", frmSearchMaster.SaraConnection())
            objDataAdapter.SelectCommand.Parameters.AddWithValue("HouseNo", Val(lblHouseNo.Text))
            objDataAdapter.Fill(objDataTable)
            dgvKako.DataSource = objDataTable
        Catch ex As Exception
            MessageBox.Show(ex.Message, "過去帳呼出", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        If dgvKako.CurrentRow Is Nothing Then Exit Sub

        frmSearchMaster.SetCallerText(Owner, "txtMemo" & SearchMstNo.ToString, dgvKako.CurrentRow.Cells("BuddhistName").Value.ToString)

        Me.Close()

    End Sub

    Private Sub dgvKako_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvKako.CellDoubleClick
        If e.RowIndex >= 0 Then btnSelect.PerformClick()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
