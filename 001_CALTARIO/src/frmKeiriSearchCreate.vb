''' <summary>
''' Search conditions for the cash book screen. The condition goes into ReferenceText as a Meisai
''' WHERE clause; the calling screen gets lblSearchKB "1" and, in lblStartDate, the date its
''' list starts from (CreatingSearchCondition.SearchConditionSetting).
''' </summary>
Public Class frmKeiriSearchCreate

    ''' <summary>
    ''' This searches the owner's controls, including nested ones, and returns the first control
    ''' with that name, or Nothing.
    ''' </summary>
    Private Function Owned(ByVal name As String) As Control
        Dim found() As Control = Me.Owner.Controls.Find(name, True)
        If found.Length = 0 Then Return Nothing
        Return found(0)
    End Function

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim cond As New List(Of String)
        ' With no from-date, the start date handed to the caller is today.
        Dim StartDate As String = Date.Now.ToShortDateString
        Dim cmb As ComboBox = frmMeisaiInput.OwnerKouza(Me.Owner)

        ' Blank date boxes are allowed, but a filled one must hold a date.
        If (txtDateFrom.Text <> "" AndAlso Not IsDate(txtDateFrom.Text)) OrElse (txtDateTo.Text <> "" AndAlso Not IsDate(txtDateTo.Text)) Then
            MessageBox.Show("日付を正しく入力して下さい。", "検索", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If txtDateFrom.Text <> "" Then
            StartDate = CDate(txtDateFrom.Text).ToShortDateString
            ' Dates become Jet #yyyy/MM/dd# literals. The quoted '/' keeps the separator a slash
            ' whatever the current culture.
            cond.Add("Meisai.MeisaiDate>=#" & CDate(txtDateFrom.Text).ToString("yyyy'/'MM'/'dd") & "#")
        End If
        If txtDateTo.Text <> "" Then cond.Add("Meisai.MeisaiDate<=#" & CDate(txtDateTo.Text).ToString("yyyy'/'MM'/'dd") & "#")
        ' Single quotes are doubled so typed text stays inside the string literal. The % on both
        ' sides matches the text anywhere in the field.
        If txtKamoku.Text <> "" Then cond.Add("Meisai.SkoumokuName Like '%" & Replace(txtKamoku.Text, "'", "''") & "%'")
        If txtSetainushi.Text <> "" Then cond.Add("Meisai.Setainushi Like '%" & Replace(txtSetainushi.Text, "'", "''") & "%'")
        If txtMemo.Text <> "" Then cond.Add("Meisai.Memo1 Like '%" & Replace(txtMemo.Text, "'", "''") & "%'")
        ' The conditions are joined with And. With none, ReferenceText is empty, which
        ' FormInitDataSet treats as no search.
        Module1.ReferenceText = String.Join(" And ", cond)

        If Not Owned("lblSearchKB") Is Nothing Then Owned("lblSearchKB").Text = "1"
        If Not Owned("lblStartDate") Is Nothing AndAlso Not cmb Is Nothing Then
            ' This needs the caller's account combo box; without it lblStartDate keeps its
            ' previous text.
            Owned("lblStartDate").Text = CreatingSearchCondition.SearchConditionSetting(CLng(cmb.SelectedValue), Module1.ReferenceText, StartDate)
        End If
        Me.Close()
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

End Class
