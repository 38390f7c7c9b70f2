Imports System.Data.OleDb

''' <summary>
''' Deposit (lblKB "預金": from the cash book's account into a bank account) or withdrawal
''' ("引出": from a bank account into it). It writes two Meisai lines with the account items
''' SkamokuNo 99 (out) and 88 (in), tied together by YSID. lblAddKB "False" opens a new
''' movement; otherwise the movement of the line in ID is corrected.
''' </summary>
Public Class frmGinkouEdit

    Private Sub frmGinkouEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetOleDbconnection.ConnectionText("Keiri")
        Dim da As New OleDbDataAdapter("SELECT * FROM MasterKouza ORDER BY ID", KOleDbconnection)
        Dim dt As New DataTable

        Try
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "現金／銀行", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            da.Dispose()
        End Try
        cmbKouza.DisplayMember = "Ryakushou"
        cmbKouza.ValueMember = "ID"
        cmbKouza.DataSource = dt

        If lblAddKB.Text <> "False" Then
            FormInitEdit()
        End If
        Me.Text = "[" & SuitouKaikeiName & "]" & lblKB.Text
        numKingaku.Focus()
    End Sub

    Private Sub FormInitEdit()
        Dim da As New OleDbDataAdapter("SELECT * FROM Meisai WHERE ID = ?", KOleDbconnection)
        Dim dt As New DataTable
        Try
            da.SelectCommand.Parameters.AddWithValue("@ID", ID)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                lblYSID.Text = dt.Rows(0)("YSID").ToString
                txtMeisaiDate.Text = CDate(dt.Rows(0)("MeisaiDate")).ToShortDateString
                numKingaku.Text = dt.Rows(0)("Kingaku").ToString
                txtMemo1.Text = dt.Rows(0)("Memo1").ToString
                cmbKouza.Enabled = False
                ' The pair's line on a bank account (YKouzaKB/SKouzaKB, not the cash book's own) names the
                ' account chosen and whether the movement was made as 預金 (the bank's line is the income) or 引出.
                da.SelectCommand.CommandText = "SELECT * FROM Meisai WHERE YSID = ?"
                da.SelectCommand.Parameters(0).Value = dt.Rows(0)("YSID")
                dt = New DataTable
                da.Fill(dt)
                For Each row As DataRow In dt.Rows
                    If CBool(row("YKouzaKB")) Or CBool(row("SKouzaKB")) Then
                        cmbKouza.SelectedValue = row("KouzaID")
                        lblKB.Text = IIf(CBool(row("YKouzaKB")), "預金", "引出")
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            da.Dispose()
        End Try
    End Sub

    Private Sub RegisterGinkou()
        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter("SELECT * FROM MasterKoumoku WHERE SkamokuNo=88 OR SkamokuNo=99 ORDER BY SkamokuNo", KOleDbconnection)
        Dim cmb As ComboBox = frmMeisaiInput.OwnerKouza(Me.Owner)
        Dim Kingaku As Decimal
        Dim KeyID As Long

        If Not IsDate(txtMeisaiDate.Text) OrElse Not IsNumeric(numKingaku.Text) Then
            MessageBox.Show("日付・金額を入力して下さい。", "入力確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Kingaku = CDec(numKingaku.Text)

        If lblAddKB.Text <> "False" Then
            If frmMeisaiInput.ExecuteCommand(KOleDbconnection, "UPDATE Meisai SET MeisaiDate=?, Kingaku=?, Shuunyuukingaku=?, Memo1=? WHERE YSID=? AND SkamokuNo=88", _
                                             CDate(txtMeisaiDate.Text), Kingaku, Kingaku, txtMemo1.Text, CLng(lblYSID.Text)) Then Exit Sub
            If frmMeisaiInput.ExecuteCommand(KOleDbconnection, "UPDATE Meisai SET MeisaiDate=?, Kingaku=?, Shishutukingaku=?, Memo1=? WHERE YSID=? AND SkamokuNo=99", _
                                             CDate(txtMeisaiDate.Text), Kingaku, Kingaku, txtMemo1.Text, CLng(lblYSID.Text)) Then Exit Sub
            Me.Close()
            Exit Sub
        End If

        Try
            da.Fill(dt)
        Finally
            da.Dispose()
        End Try
        If dt.Rows.Count < 2 OrElse cmb Is Nothing OrElse cmbKouza.SelectedValue Is Nothing Then
            MessageBox.Show("口座の科目が存在しません。科目マスタにて確認して下さい。", "口座チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' 預金 takes the amount out of the cash book's account and into the bank account; 引出 the
        ' other way round. Row 0 is item 88 (in), row 1 is item 99 (out).
        Dim Deposit As Boolean = (lblKB.Text = "預金")
        KeyID = CommandDataSet.FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM Meisai;", "Meisai", "")
        If KeyID = 0 Then Exit Sub
        If frmMeisaiInput.InsertMeisai(KeyID, 0, frmMeisaiInput.MeisaiValues(CDate(txtMeisaiDate.Text), dt.Rows(1), False, Kingaku, "", "", _
                IIf(Deposit, cmb.Text, cmbKouza.Text), IIf(Deposit, cmb.SelectedValue, cmbKouza.SelectedValue), txtMemo1.Text, "", Deposit, KeyID)) Then Exit Sub
        If frmMeisaiInput.InsertMeisai(KeyID + 1, 0, frmMeisaiInput.MeisaiValues(CDate(txtMeisaiDate.Text), dt.Rows(0), True, Kingaku, "", "", _
                IIf(Deposit, cmbKouza.Text, cmb.Text), IIf(Deposit, cmbKouza.SelectedValue, cmb.SelectedValue), txtMemo1.Text, "", Not Deposit, KeyID)) Then Exit Sub
        Me.Close()
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        RegisterGinkou()
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

End Class
