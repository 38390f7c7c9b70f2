Imports System.Data.OleDb

''' <summary>
''' Buddhist-name dictionary over the houdic database (HOleDbconnection, made by the caller with
''' SetOleDbconnection.ConnectionText("Houdic") before ShowDialog): the words whose reading starts
''' with the text typed; a double click adds the word and its reading to the name being made, and
''' 決定 writes both into the caller's name and kana boxes.
''' </summary>
Public Class frmKmake

    Private Sub frmKmake_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtKaimyou.Text = frmSearchMaster.GetCallerText(Owner, NameBox())
        txtKaimyouKana.Text = frmSearchMaster.GetCallerText(Owner, NameBox() & "Kana")
        FormInitSearch()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        FormInitSearch()
    End Sub

    Private Sub FormInitSearch()

        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataTable As New DataTable("Houdic")

        Try
            objDataAdapter = New OleDbDataAdapter("SELECT Moji, Yomi FROM Houdic WHERE Yomi LIKE ? ORDER BY Yomi, ID", HOleDbconnection)
            objDataAdapter.SelectCommand.Parameters.AddWithValue("Yomi", txtYomi.Text.Trim & "%")
            objDataAdapter.Fill(objDataTable)
            dgvHoudic.DataSource = objDataTable
        Catch ex As Exception
            MessageBox.Show(ex.Message, "法名辞典", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub dgvHoudic_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvHoudic.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        txtKaimyou.Text = txtKaimyou.Text & dgvHoudic.Rows(e.RowIndex).Cells("Moji").Value.ToString
        txtKaimyouKana.Text = txtKaimyouKana.Text & dgvHoudic.Rows(e.RowIndex).Cells("Yomi").Value.ToString
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtKaimyou.Text = ""
        txtKaimyouKana.Text = ""
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        frmSearchMaster.SetCallerText(Owner, NameBox(), txtKaimyou.Text)
        frmSearchMaster.SetCallerText(Owner, NameBox() & "Kana", txtKaimyouKana.Text)
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>The caller's name box; its reading sits in the box of the same name and "Kana".</summary>
    Private Function NameBox() As String
        If FormName = "frmGenzaiEdit" Then Return "txtSeizenKaimyou"
        Return "txtBuddhistName"
    End Function

End Class
