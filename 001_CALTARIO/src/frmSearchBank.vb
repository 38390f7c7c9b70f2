Imports System.Data.OleDb

''' <summary>
''' Lists the bank branches of bank.mdb whose bank or branch name or reading holds the text typed,
''' and copies the chosen one into the bank boxes of the calling frmBelcho3.
''' </summary>
Public Class frmSearchBank

    ''' <summary>
    ''' With an empty search box the pattern is "%%", so the first list holds every branch.
    ''' </summary>
    Private Sub frmSearchBank_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormInitSearch()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        FormInitSearch()
    End Sub

    ''' <summary>
    ''' Each search opens bank.mdb under SaraPath on its own connection; Fill opens and closes it
    ''' around the query.
    ''' </summary>
    Private Sub FormInitSearch()

        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataTable As New DataTable("Bank")
        ' The typed text is trimmed and wrapped, so "abc" becomes "%abc%" and matches it anywhere
        ' in the four name columns.
        Dim strLike As String = "%" & txtSearch.Text.Trim & "%"

        Try
            objDataAdapter = New OleDbDataAdapter("SELECT BankNo, BankName, BankNameKana, BranchNo, BranchName, BranchNameKana FROM Bank " & _
                "WHERE BankName LIKE ? OR BankNameKana LIKE ? OR BranchName LIKE ? OR BranchNameKana LIKE ? ORDER BY BankNo, BranchNo", _
                New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & SaraPath & "\bank.mdb;"))
            ' The names passed here do not bind; the four ? markers take the same pattern by
            ' position.
            objDataAdapter.SelectCommand.Parameters.AddWithValue("BankName", strLike)
            objDataAdapter.SelectCommand.Parameters.AddWithValue("BankNameKana", strLike)
            objDataAdapter.SelectCommand.Parameters.AddWithValue("BranchName", strLike)
            objDataAdapter.SelectCommand.Parameters.AddWithValue("BranchNameKana", strLike)
            objDataAdapter.Fill(objDataTable)
            dgvBank.DataSource = objDataTable
        Catch ex As Exception
            ' After a failed search the grid keeps whatever it showed before.
            MessageBox.Show(ex.Message, "銀行選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        If dgvBank.CurrentRow Is Nothing Then Exit Sub

        ' The bound DataRowView gives the values by column name, whatever order the grid's columns
        ' are in.
        Dim objRow As DataRowView = dgvBank.CurrentRow.DataBoundItem
        Dim strColumn As String
        ' The boxes of frmBelcho3 carry the column names.
        For Each strColumn In New String() {"BankNo", "BankName", "BankNameKana", "BranchNo", "BranchName", "BranchNameKana"}
            ' Each value goes to the caller's box named "txt" plus the column, e.g. BranchNo into
            ' txtBranchNo; a box the caller lacks is skipped by SetCallerText.
            frmSearchMaster.SetCallerText(Owner, "txt" & strColumn, objRow(strColumn).ToString)
        Next

        Me.Close()

    End Sub

    Private Sub dgvBank_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBank.CellDoubleClick
        ' Row index -1 is the header row, so a double click there selects nothing.
        If e.RowIndex >= 0 Then btnSelect.PerformClick()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
