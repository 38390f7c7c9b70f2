Imports System.Data.OleDb

Partial Public Class frmKeiri

    ' The list's columns that frmDisplayPreferences lets the user show or hide, in the order of its
    ' keys KeiriColumnHeader1 …, with their captions; the other Meisai columns stay hidden.
    Private Shared ReadOnly HeaderColumns() As String = {"ID", "MeisaiDate", "DkamokuNo", "CkamokuNo", "SkamokuNo", "DkamokuName", "CkamokuName", _
        "SkoumokuName", "Shuunyuukingaku", "Shishutukingaku", "Kingaku", "Zandaka", "HouseNo", "Setainushi", "KouzaID", "Kouza", _
        "Memo1", "Memo2", "Memo3", "SeiriNo", "Hyouzijun", "Renmei1", "Renmei2", "Renmei3", "Renmei4", "Renmei5", "Renmei6"}
    ''' <summary>
    ''' HeaderText(i) is the caption of HeaderColumns(i); both hold 27 entries. Index i also selects
    ''' DisplayClassification(i) and the key KeiriColumnHeader(i+1). Index 1 is the date, and
    ''' indices 8 to 11 are income, expense, amount and balance.
    ''' </summary>
    Private Shared ReadOnly HeaderText() As String = {"通番", "仕訳日", "大科目番号", "中科目番号", "小科目番号", "大科目", "中科目", "小科目", _
        "収入金額", "支出金額", "金額", "残高", "相手先番号", "相手先名", "取扱番号", "取扱", "備考1", "備考2", "備考3", "整理番号", "表示順", _
        "連名1", "連名2", "連名3", "連名4", "連名5", "連名6"}

#Region "フォームの初期処理"
    ''' <summary>
    ''' MismatchDetails1 enables this button again once it has filtered the list.
    ''' </summary>
    Private Sub FormInitButtonSet()
        '検索前に戻すボタンは検索した後に使える
        Me.ToolBar1.Buttons(13).Enabled = False
    End Sub

    ''' <summary>
    ''' Order matters here. The account list must be bound before forminitMeisaiDate runs, because
    ''' that method reads lstKouza.SelectedValue.
    ''' </summary>
    Private Sub FormInit()
        '口座一覧
        Dim dtKouza As New DataTable
        ' Fill opens and closes KOleDbconnection itself when it is closed.
        Dim da As New OleDbDataAdapter("SELECT ID, Ryakushou FROM MasterKouza ORDER BY ID", Module1.KOleDbconnection)
        da.Fill(dtKouza)
        Me.lstKouza.DisplayMember = "Ryakushou"
        Me.lstKouza.ValueMember = "ID"
        Me.lstKouza.DataSource = dtKouza
        '接続文字列の設定
        conMeisai.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Module1.KOleDbCon & ";" & "Persist Security Info=False"
        ' conMeisai is this form's own connection to the file KOleDbCon names. It is opened only
        ' around each command and closed in Finally.
        forminitMeisaiDate()
    End Sub

    ''' <summary>Reads which list columns are shown (KeiriColumnHeaderN, shown unless set False).</summary>
    Private Sub FormInit_Indexing()
        ' This allocates 38 flags, indices 0 to 37, all starting as shown. Only the first 27 are
        ' then read from the ini, one per HeaderColumns entry, so flags 27 to 37 stay True.
        ReDim frmKeiri.DisplayClassification(37)
        For i As Integer = 0 To 37
            frmKeiri.DisplayClassification(i) = True
        Next
        For i As Integer = 0 To 26
            ' Flag i comes from key KeiriColumnHeader(i+1); for example, flag 0 (the ID column)
            ' comes from KeiriColumnHeader1.
            frmKeiri.DisplayClassification(i) = CBool(InitialValues.IniKeiri_InitialValues("KeiriColumnHeader" & CStr(i + 1)))
        Next
    End Sub

    ''' <summary>Sets the display date to the last entry of the account, or today when it has none.</summary>
    Private Sub forminitMeisaiDate()
        Dim cmd As New OleDbCommand("SELECT Max(MeisaiDate) FROM Meisai WHERE KouzaID=?", conMeisai)
        ' With an empty lstKouza, SelectedValue is Nothing and CLng gives 0, so the query looks
        ' for KouzaID 0.
        cmd.Parameters.AddWithValue("?", CLng(Me.lstKouza.SelectedValue))
        Try
            conMeisai.Open()
            Dim LastDate As Object = cmd.ExecuteScalar()
            ' Max over no rows returns DBNull, which IsDate rejects, so an account with no entries
            ' shows today.
            Me.dtDisplayDate.Value = IIf(IsDate(LastDate), LastDate, Date.Now)
        Finally
            conMeisai.Close()
            ' HandlingFg is reset in Finally, so it is cleared even when the query throws.
            HandlingFg = False
        End Try
    End Sub
#End Region

#Region "表示データセット"
    ''' <summary>
    ''' Fills the list with the entries of the account (KouzaID 99: every account) up to the display
    ''' date, narrowed by the search (ReferenceText), with each line's balance after it (Zandaka)
    ''' counted on from the balance brought forward. LastLine moves to the last line.
    ''' </summary>
    Private Sub FormInitDataSet(ByVal KouzaID As Long, ByVal LastLine As Boolean)
        Me.SheetView1.DataSource = Nothing
        Dim dsList As New dsKeiri
        Dim strSQL As String = "SELECT Meisai.* FROM Meisai WHERE Meisai.MeisaiDate<?"
        Dim cmd As New OleDbCommand
        ' The cutoff is the day after the display date with a strict <. Every entry on the display
        ' date is kept whatever its time part; a display date of the 31st gives MeisaiDate < the
        ' 1st of the next month.
        cmd.Parameters.AddWithValue("?", Me.dtDisplayDate.Value.Date.AddDays(1))
        ' OleDb parameters are positional, so the KouzaID value is added right after the date, in
        ' the order of the ? marks.
        If KouzaID <> 99 Then
            strSQL &= " AND Meisai.KouzaID=?"
            cmd.Parameters.AddWithValue("?", KouzaID)
        End If
        ' ReferenceText is wrapped in brackets so that its own Or terms stay inside it and do not
        ' loosen the date and account filters.
        If Module1.ReferenceText <> "" Then strSQL &= " AND (" & Module1.ReferenceText & ")"
        ' A sort saved in SortSaveKeiri survives refills. When it is empty, the order is date,
        ' display order, then ID, and the balance below is summed in that same order.
        If Module1.SortSaveKeiri = "" Then Module1.SortSaveKeiri = " ORDER BY Meisai.Meisaidate, Meisai.Hyouzijun, Meisai.ID"
        cmd.CommandText = strSQL & Module1.SortSaveKeiri
        cmd.Connection = conMeisai
        daMeisai.SelectCommand = cmd

        '繰越残高：検索の開始日より前の明細を期首残高に加える
        Dim Kishuzan As Decimal = CDec(Val(Me.txtOpeningBalance.Text))
        ' Kishuzan starts from the opening balance box; Val gives 0 for blank or non-numeric text.
        Try
            ' Constraints are off during the fill and restored in Finally, whether or not the fill
            ' succeeds.
            dsList.EnforceConstraints = False
            conMeisai.Open()
            daMeisai.Fill(dsList, "Meisai")
            ' After a search with a start date, entries before that date are not in the list, so
            ' their net amount is added here instead. For example, an opening balance of 10,000
            ' with 3,000 in and 1,000 out before the start gives 12,000.
            If Me.lblSearchKB.Text = "1" AndAlso IsDate(Me.lblStartDate.Text) Then
                Dim cmdZan As New OleDbCommand("SELECT Sum(Shuunyuukingaku) - Sum(Shishutukingaku) FROM Meisai WHERE MeisaiDate<?" & _
                                               IIf(KouzaID <> 99, " AND KouzaID=?", ""), conMeisai)
                cmdZan.Parameters.AddWithValue("?", CDate(Me.lblStartDate.Text).Date)
                If KouzaID <> 99 Then cmdZan.Parameters.AddWithValue("?", KouzaID)
                ' If either sum is Null, as with no earlier entries, the difference is Null
                ' (DBNull) and Kishuzan is left unchanged.
                Dim Before As Object = cmdZan.ExecuteScalar()
                If Not IsDBNull(Before) Then Kishuzan += CDec(Before)
            End If
        Finally
            dsList.EnforceConstraints = True
            conMeisai.Close()
        End Try
        Me.txtKishuzan.Text = Kishuzan.ToString("#,##0")

        ' The running balance follows the query order, and a null amount counts as 0. For example,
        ' 12,000 brought forward followed by a 5,000 income line shows 17,000, and a following
        ' 2,000 expense line shows 15,000.
        Dim Zan As Decimal = Kishuzan
        For Each row As DataRow In dsList.Tables("Meisai").Rows
            Zan += CDec(IIf(IsDBNull(row("Shuunyuukingaku")), 0, row("Shuunyuukingaku"))) - CDec(IIf(IsDBNull(row("Shishutukingaku")), 0, row("Shishutukingaku")))
            row("Zandaka") = Zan
        Next

        ' Clear and Merge keep the same dsMeisai instance, which the grid binds to and
        ' InitWriteXml writes out.
        dsMeisai.Clear()
        dsMeisai.Merge(dsList)
        Me.SheetView1.DataSource = Me.dsMeisai
        Me.lblCount.Text = dsMeisai.Tables("Meisai").DefaultView.Count.ToString
        SpreadHeaderSet(True)
        ' When LastLine is set, the last line is selected, where the final balance shows.
        If LastLine Then AddSelect(dsMeisai.Tables("Meisai").Rows.Count - 1)
    End Sub

    ''' <summary>Captions the list's columns; HideColumns hides those DisplayClassification turns off.</summary>
    Private Sub SpreadHeaderSet(ByVal HideColumns As Boolean)
        For Each col As DataGridViewColumn In Me.FpSpread1.Columns
            ' Columns are matched by their bound field, not by position. A column whose field is
            ' not in HeaderColumns is hidden and left uncaptioned.
            Dim i As Integer = Array.IndexOf(HeaderColumns, col.DataPropertyName)
            col.Visible = (i >= 0)
            If i < 0 Then Continue For
            col.HeaderText = HeaderText(i)
            If i >= 8 AndAlso i <= 11 Then col.DefaultCellStyle.Format = "#,##0"
            If i = 1 Then col.DefaultCellStyle.Format = "yyyy/MM/dd"
            ' With HideColumns False, or before any flags are read, every listed column stays
            ' visible.
            If HideColumns AndAlso Not frmKeiri.DisplayClassification Is Nothing Then col.Visible = frmKeiri.DisplayClassification(i)
        Next
    End Sub

    ''' <summary>Makes the line Row (kept within the list) the active one.</summary>
    Private Sub AddSelect(ByVal Row As Integer)
        Dim Count As Integer = Me.FpSpread1.Rows.Count
        If Count = 0 Then Exit Sub
        ' Row is clamped into 0 to Count-1, so moving up from the first line or down from the last
        ' simply stays put.
        Row = Math.Max(0, Math.Min(Row, Count - 1))
        ' The current cell goes on the first visible column, since a hidden cell cannot be made
        ' current. If no column is visible, the selection is unchanged.
        For Each col As DataGridViewColumn In Me.FpSpread1.Columns
            If col.Visible Then
                Me.FpSpread1.CurrentCell = Me.FpSpread1.Rows(Row).Cells(col.Index)
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "不一致明細"
    ''' <summary>The entries whose item (KamokuID) is missing from MasterKoumoku.</summary>
    Private Sub MismatchDetails1()
        Me.SheetView1.DataSource = Nothing
        Dim dsMatchM As New dsKeiri
        Dim strOrder As String = " ORDER BY Meisai.Meisaidate, Meisai.Hyouzijun, Meisai.ID"
        ' Storing this order in SortSaveKeiri means a later FormInitDataSet reuses it.
        Module1.SortSaveKeiri = strOrder
        ' The LEFT JOIN with MasterKoumoku.ID Is Null keeps only entries with no matching item,
        ' including those whose KamokuID is null.
        daMeisai.SelectCommand = New OleDbCommand("SELECT Meisai.* FROM Meisai LEFT JOIN MasterKoumoku ON Meisai.KamokuID = MasterKoumoku.ID WHERE MasterKoumoku.ID Is Null" & strOrder, conMeisai)
        Try
            dsMatchM.EnforceConstraints = False
            conMeisai.Open()
            daMeisai.Fill(dsMatchM, "Meisai")
        Finally
            dsMatchM.EnforceConstraints = True
            conMeisai.Close()
        End Try
        dsMeisai.Clear()
        dsMeisai.Merge(dsMatchM)
        Me.SheetView1.DataSource = Me.dsMeisai
        Me.lblCount.Text = dsMeisai.Tables("Meisai").DefaultView.Count.ToString
        SpreadHeaderSet(True)
        ' The list now shows a filtered view, so the button that returns to the list before the
        ' search is enabled.
        Me.ToolBar1.Buttons(13).Enabled = True
    End Sub
#End Region

#Region "行移動"
    Private Sub UpButton_Click()
        ' This moves one line from the active row; AddSelect clamps at either end.
        AddSelect(Me.FpSpread1.Sheets(0).ActiveRow.Index - 1)
    End Sub

    Private Sub DownButton_Click()
        AddSelect(Me.FpSpread1.Sheets(0).ActiveRow.Index + 1)
    End Sub

    Private Sub FirstButton_Click()
        AddSelect(0)
    End Sub

    Private Sub LastButton_Click()
        AddSelect(Me.FpSpread1.Rows.Count - 1)
    End Sub
#End Region

#Region "表示日"
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' AddMonths keeps the day where the month has it and otherwise uses the month's last day;
        ' the 31st stepped into a 30-day month becomes the 30th. Then the date selector's handler
        ' reloads the list.
        Me.dtDisplayDate.Value = Me.dtDisplayDate.Value.AddMonths(-1)
        cmbMeisaiDate_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.dtDisplayDate.Value = Me.dtDisplayDate.Value.AddMonths(1)
        cmbMeisaiDate_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub btnSelectDateDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cmbMeisaiDate_SelectedIndexChanged(sender, e)
    End Sub
#End Region

#Region "番号・印刷・ＩＥ"
    Private Function FormInitMaxID() As String
        Return CommandDataSet.FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM Meisai;", "Meisai", "").ToString
    End Function

    ''' <summary>The next SeiriNo among the entries with the active line's 大, 中 and 小 item numbers.</summary>
    Private Function InitMaxSeiriNo() As String
        Dim cmd As New OleDbCommand("SELECT Max(SeiriNo) FROM Meisai WHERE DkamokuNo=? AND CkamokuNo=? AND SkamokuNo=?", conMeisai)
        For i As Integer = 2 To 4
            ' Grid cells 2 to 4 of row intGridRow supply the three item numbers, in the order of
            ' the three ? marks. An empty cell becomes "" through & "", and Val turns it into 0.
            cmd.Parameters.AddWithValue("?", CLng(Val(Me.FpSpread1.ActiveSheet.Cells(Module1.intGridRow, i).Value & "")))
        Next
        Try
            conMeisai.Open()
            Dim MaxNo As Object = cmd.ExecuteScalar()
            ' No earlier entry with these numbers gives DBNull, so numbering starts at 1.
            ' Otherwise the result is the maximum plus one; for example, 7 gives "8".
            Return CStr(IIf(IsDBNull(MaxNo), 0, MaxNo) + 1)
        Finally
            conMeisai.Close()
        End Try
    End Function

    ''' <summary>Writes the list to Meisai.xml for the cash-book reports. Returns True on failure.</summary>
    Private Function InitWriteXml() As Boolean
        Try
            ' WriteSchema stores the table structure alongside the rows, so the reports read the
            ' columns with their types.
            dsMeisai.WriteXml(ReportsxmlFilePath & "\Meisai.xml", XmlWriteMode.WriteSchema)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "XML作成", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
        Return False
    End Function

    ''' <summary>Copies this cash book's entries into the IE database under its KaikeiID (SARASoftName).</summary>
    Private Sub RegisterIEMDB()
        Dim conIE As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("IEFileName").ToString() & ";")
        ' This cash book's earlier rows are deleted first, so a rerun does not duplicate them. A
        ' True result from the delete stops the method before the copy.
        If frmMeisaiInput.ExecuteCommand(conIE, "DELETE FROM Meisai WHERE KaikeiID=?", Module1.SARASoftName) Then Exit Sub
        ' Jet's INSERT INTO … IN 'file' inserts into the table of that other database file. The
        ' local ID becomes MeisaiID, and the single ? supplies the same KaikeiID for every row.
        frmMeisaiInput.ExecuteCommand(conMeisai, "INSERT INTO Meisai ( MeisaiID, KaikeiID, " & _
                             "MeisaiDate, DkamokuNo, CkamokuNo, SkamokuNo, DkamokuName, " & _
                             "CkamokuName, SkoumokuName, Kingaku, HouseNo, Setainushi, Kouza, " & _
                             "Memo1, Memo2, YGenkinKB, SGenkinKB, YKouzaKB, SKouzaKB, KouzaID, " & _
                             "YSID, SeiriNo, Renmei1, Renmei2, Renmei3, Renmei4, Renmei5, Renmei6, " & _
                             "Memo3 ) IN '" & InitialValues.IniMDB_InitialValues("IEFileName").ToString() & "' " & _
                             "SELECT Meisai.ID, ?, Meisai.MeisaiDate, " & _
                             "Meisai.DkamokuNo, Meisai.CkamokuNo, Meisai.SkamokuNo, Meisai.DkamokuName, " & _
                             "Meisai.CkamokuName, Meisai.SkoumokuName, Meisai.Kingaku, Meisai.HouseNo, " & _
                             "Meisai.Setainushi, Meisai.Kouza, Meisai.Memo1, Meisai.Memo2, Meisai.YGenkinKB, Meisai.SGenkinKB, " & _
                             "Meisai.YKouzaKB, Meisai.SKouzaKB, Meisai.KouzaID, Meisai.YSID, Meisai.SeiriNo, Meisai.Renmei1, " & _
                             "Meisai.Renmei2, Meisai.Renmei3, Meisai.Renmei4, Meisai.Renmei5, Meisai.Renmei6, Meisai.Memo3 " & _
                             "FROM Meisai", Module1.SARASoftName)
    End Sub
#End Region

End Class
