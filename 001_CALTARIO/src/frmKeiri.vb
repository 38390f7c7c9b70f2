' Shows ledger detail rows from the Meisai table for the account picked in lstKouza, in a FarPoint
' spread grid, and runs the toolbar's actions by matching each button's caption. Each editing
' action opens a modal dialog and passes its mode through shared Module1 fields (FormName, KB, ID,
' intGridRow). Afterwards it reloads the grid and reselects the remembered row with AddSelect. The
' shared MismatchDetailsKB picks the reload: 1 calls MismatchDetails1, 2 calls MismatchDetails2,
' and any other value reloads the selected account through FormInitDataSet. The shared FormLine
' flag is False until loading finishes and again after closing, and the selection-change handlers
' do nothing while it is False.
Partial Public Class frmKeiri
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Its text is the shown row count, and several methods compare it with "0" to decide whether
    ''' the grid has a row that can be selected.
    ''' </summary>
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents lstKouza As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Its connection string is set again on every MismatchDetails2 call, from the Jet database
    ''' path in Module1.KOleDbCon.
    ''' </summary>
    Friend WithEvents conMeisai As System.Data.OleDb.OleDbConnection
    Friend WithEvents MenuItem39 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem40 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Its SelectCommand is replaced with a new command on every MismatchDetails2 call, so the last
    ''' query built is the one it holds.
    ''' </summary>
    Friend WithEvents daMeisai As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents MenuItem48 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem49 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem52 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem58 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents txtOpeningBalance As System.Windows.Forms.TextBox
    Friend WithEvents txtKishuzan As System.Windows.Forms.TextBox
    Friend WithEvents lblSearchKB As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid binds to this dataset, and reloads clear and refill it in place instead of
    ''' replacing it.
    ''' </summary>
    Friend WithEvents dsMeisai As dsCashbook

    ''' <summary>
    ''' Picks the reload path after every edit, delete or new entry: 1 and 2 are the mismatch
    ''' listings, and 0 or any other value is the normal per-account view. It is Shared, so the
    ''' choice carries over between form instances unless it is reset, as Load, Data_Clear and
    ''' Closing do.
    ''' </summary>
    Private Shared MismatchDetailsKB As Integer
    ''' <summary>
    ''' Stays False until Load has bound the first data set, and the two selection-change handlers
    ''' exit while it is False.
    ''' </summary>
    Private Shared FormLine As Boolean
    ''' <summary>
    ''' While it is True, cmbMeisaiDate_SelectedIndexChanged returns without reloading.
    ''' </summary>
    Private Shared HandlingFg As Boolean
    ''' <summary>
    ''' Closing clears indices 0 through 37, which is 38 entries.
    ''' </summary>
    Private Shared DisplayClassification As Boolean()

#Region "未払い一覧"
    ''' <summary>
    ''' Lists every detail row whose linked item has ShuushiKB 1 with a nonzero expenditure amount,
    ''' or ShuushiKB 2 with a nonzero income amount. The result ignores the selected account.
    ''' </summary>
    Private Sub MismatchDetails2()
        'フォームの初期化
        Me.SheetView1.DataSource = Nothing
        ' Unbinding and resetting the sheet first keeps the grid from drawing the dataset while it
        ' is being cleared and refilled.
        Me.FpSpread1.Sheets(0).Reset()
        'データセットのインスタンス化
        Dim dsMatchM As New dsKeiri
        Try
            Dim strOrder As String
            Dim strSQL As String

            'データセットのEnforceConstraintsプロパティにFalseをセットし，値のチェックなしで更新を可能とする
            dsMatchM.EnforceConstraints = False
            '接続文字列の設定
            conMeisai.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Module1.KOleDbCon & ";" & "Persist Security Info=False"

            ' The WHERE clause tests MasterKoumoku columns, so rows of the LEFT JOIN with no
            ' matching item have NULLs there and are dropped. Only matched rows meeting one of the
            ' two amount conditions remain.
            strSQL = "SELECT Meisai.* FROM Meisai LEFT JOIN MasterKoumoku ON Meisai.KamokuID = MasterKoumoku.ID WHERE (((MasterKoumoku.ShuushiKB)=1) AND ((Meisai.Shishutukingaku)<>0)) OR (((MasterKoumoku.ShuushiKB)=2) AND ((Meisai.Shuunyuukingaku)<>0))"
            '並び順
            strOrder = " ORDER BY Meisai.Meisaidate, Meisai.Hyouzijun, Meisai.ID"
            ' The ORDER BY text is stored in Module1 so other code can reuse this listing's sort
            ' order.
            Module1.SortSaveKeiri = strOrder
            strSQL += strOrder

            daMeisai.SelectCommand = New System.Data.OleDb.OleDbCommand(strSQL, conMeisai)
            daMeisai.SelectCommand.CommandType = CommandType.Text 'コマンドの種類をSQL文に設定

            conMeisai.Open()
            'データセットに値をセットする
            daMeisai.Fill(dsMatchM, "Meisai")

        Catch ex As Exception
            'ローカル変数の例外をスロー
            Throw ex

        Finally
            'データセットのEnforceConstraintsプロパティにTrue
            dsMatchM.EnforceConstraints = True
            ' The Finally block turns constraint checking back on and closes the connection,
            ' whether or not the fill succeeded.
            conMeisai.Close()

        End Try
        Try
            'データをマージ
            dsMeisai.Clear()
            ' The rows go into a separate dataset first, then dsMeisai is cleared and merged, so
            ' the bound dataset object stays the same and only its contents change.
            dsMeisai.Merge(dsMatchM)
        Catch ex As Exception
            Throw ex
        End Try

        Me.SheetView1.DataSource = Me.dsMeisai

        ' The count comes from the default view, so it matches the rows the grid shows.
        Me.lblCount.Text = dsMeisai.Tables("Meisai").DefaultView.Count.ToString

        SpreadHeaderSet(True)

        'クリアボタン
        Me.ToolBar1.Buttons(13).Enabled = True

    End Sub
#End Region

#Region "新規入力処理"
    Private Sub NewInput_Process()

        ' KB False tells the input dialog to create a new row. DataLine_Select sets it to True,
        ' together with Module1.ID, for editing.
        Module1.FormName = "frmKeiri"
        Module1.KB = False

        'フォーム接続
        Dim frmMeisaiInput As New frmMeisaiInput
        frmMeisaiInput.ShowDialog(Me)
        frmMeisaiInput.Dispose()

        '不一致明細により切り替える
        Select Case MismatchDetailsKB
            Case 1
                MismatchDetails1()
            Case 2
                MismatchDetails2()
            Case Else
                FormInitDataSet(CLng(Me.lstKouza.SelectedValue), False)
        End Select


        ' intGridRow was captured by the toolbar handler before this call when rows existed, so
        ' the row that was active before the dialog is reselected.
        AddSelect(Module1.intGridRow)

    End Sub
#End Region

#Region "訂正処理"
    Private Sub Correction_Process()

        ' With no rows there is nothing to correct, so this falls back to the new-input dialog. No
        ' AddSelect follows, because no row position was captured.
        If Me.lblCount.Text = "0" Then '明細データがない場合は初期処理同様新規入力
            Module1.FormName = "frmKeiri"
            Module1.KB = False
            'フォーム接続
            Dim frmMeisaiInput As New frmMeisaiInput
            frmMeisaiInput.ShowDialog(Me)
            frmMeisaiInput.Dispose()
            '不一致明細により切り替える
            Select Case MismatchDetailsKB
                Case 1
                    MismatchDetails1()
                Case 2
                    MismatchDetails2()
                Case Else
                    FormInitDataSet(CLng(Me.lstKouza.SelectedValue), False)
            End Select
        Else
            DataLine_Select()
        End If

    End Sub
#End Region

#Region "預金処理"
    Private Sub Deposit_Process()

        Module1.FormName = "frmKeiri"

        'フォーム接続
        Dim frmGinkouEdit As New frmGinkouEdit
        ' The labels on the edit dialog carry its mode: lblAddKB "False" and lblKB set to the
        ' deposit caption.
        frmGinkouEdit.lblAddKB.Text = "False"
        frmGinkouEdit.lblKB.Text = "預金"
        ' The date uses the current culture's short date format, unlike Withdrawal_Process, which
        ' uses a fixed year/month/day pattern.
        frmGinkouEdit.txtMeisaiDate.Text = Date.Now.ToShortDateString
        frmGinkouEdit.ShowDialog(Me)
        frmGinkouEdit.Dispose()

        '不一致明細により切り替える
        Select Case MismatchDetailsKB
            Case 1
                MismatchDetails1()
            Case 2
                MismatchDetails2()
            Case Else
                FormInitDataSet(CLng(Me.lstKouza.SelectedValue), False)
        End Select

        AddSelect(Module1.intGridRow)

    End Sub
#End Region

#Region "引出処理"
    Private Sub Withdrawal_Process()

        Module1.FormName = "frmKeiri"

        'フォーム接続
        Dim frmGinkouEdit As New frmGinkouEdit
        frmGinkouEdit.lblAddKB.Text = "False"
        frmGinkouEdit.lblKB.Text = "引出"
        ' A fixed custom pattern gives a four-digit year with zero-padded month and day, whatever
        ' the culture's short date order.
        frmGinkouEdit.txtMeisaiDate.Text = Date.Now.ToString("yyyy/MM/dd")
        frmGinkouEdit.ShowDialog(Me)
        frmGinkouEdit.Dispose()

        '不一致明細により切り替える
        Select Case MismatchDetailsKB
            Case 1
                MismatchDetails1()
            Case 2
                MismatchDetails2()
            Case Else
                FormInitDataSet(CLng(Me.lstKouza.SelectedValue), False)
        End Select

        AddSelect(Module1.intGridRow)

    End Sub
#End Region

#Region "口座間移動"
    Private Sub AccountBetweenTheMobile_Process()

        Module1.FormName = "frmKeiri"
        Module1.KB = False

        'フォーム接続
        Dim frmAccountChange As New frmAccountChange
        frmAccountChange.ShowDialog(Me)
        frmAccountChange.Dispose()

        '不一致明細により切り替える
        Select Case MismatchDetailsKB
            Case 1
                MismatchDetails1()
            Case 2
                MismatchDetails2()
            Case Else
                FormInitDataSet(CLng(Me.lstKouza.SelectedValue), False)
        End Select

        AddSelect(Module1.intGridRow)

    End Sub
#End Region

    ''' <summary>
    ''' Reloads the selected account's rows, then exports them through AccountingManager with or
    ''' without amounts. Export happens only when InitWriteXml returns something other than True.
    ''' </summary>
    Private Sub InitWriteContactXml(ByVal Amount_Included As Boolean)
        '処理中はマウスカーソルを「砂時計」にする
        Cursor = Cursors.WaitCursor
        FormInitDataSet(CLng(Me.lstKouza.SelectedValue), False)
        '初期処理
        If InitWriteXml() = True Then
            'マウスカーソルを元に戻す
            Cursor = Cursors.Default
            Exit Sub
        Else
            If Amount_Included = True Then
                AccountingManager.All_Lines_Output_With_Amount()
            Else
                AccountingManager.No_Value_Unique_Number()
            End If
            Cursor = Cursors.Default
        End If
    End Sub

#Region "フォームロード"
    Private Sub frmKeiri_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Text = "[" & Module1.SuitouKaikeiName & "]" & "現金・口座別明細"
        Dim SaraDB As String

        Dim strWindowState As String
        ' The stored value "1" means maximized, and any other value opens the form at normal size.
        strWindowState = InitialValues.IniSara_InitialValues("WindowState").ToString
        If strWindowState = "1" Then
            Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Else
            Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        End If

        SaraDB = Module1.AppSoftID
        ' AppSoftID picks which menu items show: "N" hides all eight, "K" or "S" hides five and
        ' shows withholding tax and both cashbooks, "F" shows all, and any other value hides only
        ' items 48, 49 and 52.
        If SaraDB = "N" Then
            Me.MenuItem39.Visible = False '仕入
            Me.MenuItem40.Visible = False '諸経費
            Me.MenuItem48.Visible = False '不足明細
            Me.MenuItem49.Visible = False '現金支払伝票
            Me.MenuItem52.Visible = False '本科目一致明細
            Me.MenuItem58.Visible = False '源泉所得税
            Me.MenuItem14.Visible = False '現金出納帳
            Me.MenuItem17.Visible = False '預金出納帳
        ElseIf SaraDB = "K" OrElse SaraDB = "S" Then
            Me.MenuItem39.Visible = False '仕入
            Me.MenuItem40.Visible = False '諸経費
            Me.MenuItem48.Visible = False '不足明細
            Me.MenuItem49.Visible = False '現金支払伝票
            Me.MenuItem52.Visible = False '本科目一致明細
            Me.MenuItem58.Visible = True  '源泉所得税
            Me.MenuItem14.Visible = True
            Me.MenuItem17.Visible = True
        ElseIf SaraDB = "F" Then
            Me.MenuItem39.Visible = True  '仕入
            Me.MenuItem40.Visible = True  '諸経費
            Me.MenuItem48.Visible = True  '不足明細
            Me.MenuItem49.Visible = True  '現金支払伝票
            Me.MenuItem52.Visible = True  '本科目一致明細
            Me.MenuItem58.Visible = True  '源泉所得税
            Me.MenuItem14.Visible = True
            Me.MenuItem17.Visible = True
        Else
            Me.MenuItem39.Visible = True  '仕入
            Me.MenuItem40.Visible = True  '諸経費
            Me.MenuItem48.Visible = False '不足明細
            Me.MenuItem49.Visible = False '現金支払伝票
            Me.MenuItem52.Visible = False '本科目一致明細
            Me.MenuItem58.Visible = True  '源泉所得税
            Me.MenuItem14.Visible = True
            Me.MenuItem17.Visible = True
        End If
        Module1.ReferenceText = ""
        Module1.ReferenceText2 = ""
        ' This is reset on every load because it is Shared and may still hold a mismatch mode from
        ' an earlier instance.
        Me.MismatchDetailsKB = 0
        'ボタンセット
        FormInitButtonSet()
        '処理中はマウスカーソルを「砂時計」にする
        Cursor = Cursors.WaitCursor
        'フォームの初期処理
        FormInit()
        'フィールドインデックス
        FormInit_Indexing()
        '表示データセット
        FormInitDataSet(Me.lstKouza.SelectedValue, True)
        ' Set only after the first data set is bound, so selection changes raised during FormInit
        ' or FormInitDataSet do not trigger extra reloads through the handlers.
        frmKeiri.FormLine = True
        'マウスカーソルを元に戻す
        Cursor = Cursors.Default
        Me.FpSpread1.Focus()
    End Sub
#End Region

#Region "ツールバー"
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        Dim KouzaID As Long
        Dim ButtonTitle As String

        KouzaID = Me.lstKouza.SelectedValue
        ButtonTitle = e.Button.Text
        ' Dispatch is by the button's caption text, so a changed caption makes its action silently
        ' do nothing.
        Select Case ButtonTitle
            Case "新規入力"
                If Me.lblCount.Text <> "0" Then
                    ' The active row is read only when rows exist, so the dialog's follow-up
                    ' AddSelect can return to it. With zero rows, intGridRow keeps its earlier
                    ' value.
                    Module1.intGridRow = Me.FpSpread1.Sheets(0).ActiveRow.Index
                End If
                NewInput_Process()
            Case "訂正"
                Correction_Process()
            Case "預金"
                If Me.lblCount.Text <> "0" Then
                    Module1.intGridRow = Me.FpSpread1.Sheets(0).ActiveRow.Index
                End If
                Deposit_Process()
            Case "引出"
                If Me.lblCount.Text <> "0" Then
                    Module1.intGridRow = Me.FpSpread1.Sheets(0).ActiveRow.Index
                End If
                Withdrawal_Process()
            Case "口座間移動"
                If Me.lblCount.Text <> "0" Then
                    Module1.intGridRow = Me.FpSpread1.Sheets(0).ActiveRow.Index
                End If
                AccountBetweenTheMobile_Process()
            Case "複写"
                LineDataCopy()
            Case "上へ"
                UpButton_Click()
            Case "下へ"
                DownButton_Click()
            Case "一番上へ"
                FirstButton_Click()
            Case "一番下へ"
                LastButton_Click()
            Case "削除"
                DataLine_Delete()
            Case "検索"
                Data_Search()
            Case "印刷"
                ' Printing is given the account selected at click time.
                InitPrint(Me.lstKouza.SelectedValue)
            Case "検索前に戻す"
                Data_Clear()
            Case "終了"
                Close()
        End Select
    End Sub
#End Region

#Region "科目選択変更時"
    Private Sub lstKouza_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmKeiri.FormLine = False Then Exit Sub
        Me.lblSearchKB.Text = ""
        ' Setting the flag before the date list is rebuilt keeps
        ' cmbMeisaiDate_SelectedIndexChanged from reloading, so only the FormInitDataSet call
        ' below refreshes the grid for the new account.
        HandlingFg = True
        forminitMeisaiDate()
        '表示データセット
        FormInitDataSet(Me.lstKouza.SelectedValue, True)
        Me.FpSpread1.Focus()
    End Sub
#End Region

    Private Sub cmbMeisaiDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmKeiri.FormLine = False Then Exit Sub
        ' Returns while HandlingFg is set, so rebuilding the date list after an account change
        ' does not cause a second load.
        If HandlingFg = True Then Exit Sub

        FormInitDataSet(Me.lstKouza.SelectedValue, False)

        ' A date-filtered view counts as a narrowed view, so the button that restores the full
        ' view is enabled.
        ToolBar1.Buttons(13).Enabled = True

    End Sub

#Region "検索前に戻す"
    ''' <summary>
    ''' Drops the search and mismatch modes and resets the display date to today. The running
    ''' opening balance goes back to the stored opening balance before the account is reloaded.
    ''' </summary>
    Private Sub Data_Clear()
        Me.MismatchDetailsKB = 0
        Me.lblStartDate.Text = ""
        Me.lblSearchKB.Text = ""
        Module1.ReferenceText = ""
        Me.dtDisplayDate.Value = Date.Now
        Me.txtKishuzan.Text = Me.txtOpeningBalance.Text

        FormInitDataSet(Me.lstKouza.SelectedValue, True)

        ' Button 13 is the one that brought the user here, and it is disabled again until a
        ' search, date filter or mismatch listing narrows the view.
        ToolBar1.Buttons(13).Enabled = False

    End Sub
#End Region

#Region "検索処理"
    Private Sub Data_Search()

        Dim frmSearchCreate As New frmKeiriSearchCreate
        With frmSearchCreate
            .ShowDialog(Me)           'ダイヤログ表示
            .Dispose()                '領域解放
        End With


        '表示データセット
        FormInitDataSet(Me.lstKouza.SelectedValue, True)

        ' This is enabled even when the search dialog was cancelled.
        ToolBar1.Buttons(13).Enabled = True

    End Sub
#End Region

#Region "明細行選択時"
    Private Sub DataLine_Select()
        Dim frmMeisaiInput As Form

        '選択行設定
        Module1.intGridRow = Me.FpSpread1.Sheets(0).ActiveRow.Index

        ' Column 0 holds the row ID, and an empty cell means there is no detail row to open.
        If Me.FpSpread1.ActiveSheet.Cells(Module1.intGridRow, 0).Value Is Nothing Then
            Exit Sub
        End If
        Module1.FormName = "frmKeiri"
        Module1.KB = True
        Module1.ID = Long.Parse(Me.FpSpread1.ActiveSheet.Cells(Module1.intGridRow, 0).Value.ToString)

        Try
            Try
                ' Column 4 picks the editor. Any value other than "88" or "99" opens
                ' frmMeisaiInput. For "88" or "99", column 32 decides: "0" opens frmMeisaiInput,
                ' and any other value, such as "1", opens frmGinkouEdit.
                If ((Me.FpSpread1.ActiveSheet.Cells(Module1.intGridRow, 4).Value.ToString = "88") = False) And ((Me.FpSpread1.ActiveSheet.Cells(Module1.intGridRow, 4).Value.ToString = "99") = False) Then
                    frmMeisaiInput = New frmMeisaiInput
                Else
                    If ((Me.FpSpread1.ActiveSheet.Cells(Module1.intGridRow, 32).Value.ToString = "0") = False) Then
                        frmMeisaiInput = New frmGinkouEdit
                    Else
                        frmMeisaiInput = New frmMeisaiInput
                    End If
                End If
            Catch exNumFormat As Exception
                ' An empty cell in column 4 or 32 makes ToString throw, and that case falls back
                ' to the general input dialog.
                frmMeisaiInput = New frmMeisaiInput
            End Try
        Catch exCom As Exception
        End Try

        ' The variable is typed as Form, so either dialog can be shown and disposed through it.
        frmMeisaiInput.ShowDialog(Me)
        frmMeisaiInput.Dispose()

        '不一致明細により切り替える
        Select Case MismatchDetailsKB
            Case 1
                MismatchDetails1()
            Case 2
                MismatchDetails2()
            Case Else
                FormInitDataSet(Me.lstKouza.SelectedValue, False)
        End Select

        AddSelect(Module1.intGridRow)

    End Sub
#End Region

#Region "明細行削除"
    Private Sub DataLine_Delete()
        Dim strID As String

        If lblCount.Text = "0" Then
            MessageBox.Show("データが存在しないため削除はできません。", "削除", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        '選択行設定
        Module1.intGridRow = Me.FpSpread1.Sheets(0).ActiveRow.Index

        ' Column 0 holds the row ID, and the delete is built from it.
        If Me.FpSpread1.ActiveSheet.Cells(Module1.intGridRow, 0).Value Is Nothing Then
            Exit Sub
        End If
        strID = ""
        strID = Me.FpSpread1.ActiveSheet.Cells(Module1.intGridRow, 0).Value.ToString

        Dim TweetButton As System.Windows.Forms.DialogResult
        ' The question text is the row ID followed by message 16 from ERRORMSG.
        TweetButton = MessageBox.Show("通番： " & strID & ERRORMSG.InitErrorMsg(16), "削除処理", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If TweetButton = System.Windows.Forms.DialogResult.Yes Then
            Try
                Dim strOrder As String
                strOrder = "SELECT * FROM Meisai"
                Dim strDelete As String
                ' CLng turns the ID text into a number before it is joined into the SQL. Text that
                ' is not numeric throws here and is reported by the Catch below.
                strDelete = "DELETE FROM Meisai WHERE ID=" & CLng(strID) & ""
                CommandDataSet.DeleteSearchCreate(strDelete, strOrder, "Meisai", "")
            Catch ex As Exception
                MessageBox.Show(ex.Message, "削除", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

            '不一致明細により切り替える
            Select Case MismatchDetailsKB
                Case 1
                    MismatchDetails1()
                Case 2
                    MismatchDetails2()
                Case Else
                    FormInitDataSet(Me.lstKouza.SelectedValue, False)
            End Select
            AddSelect(Module1.intGridRow)

        End If

    End Sub
#End Region

#Region "複写"
    Private Sub LineDataCopy()

        Dim fSq As String

        Dim strID As String

        '選択行設定
        Module1.intGridRow = Me.FpSpread1.Sheets(0).ActiveRow.Index

        ' Column 0 holds the row ID of the source row to copy.
        If Me.FpSpread1.ActiveSheet.Cells(Module1.intGridRow, 0).Value Is Nothing Then
            Exit Sub
        End If

        strID = ""
        strID = Me.FpSpread1.ActiveSheet.Cells(Module1.intGridRow, 0).Value.ToString

        Dim TweetButton As System.Windows.Forms.DialogResult
        TweetButton = MessageBox.Show("通番： " & strID & "　のデータを複写しますか？", "複写処理", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If TweetButton = System.Windows.Forms.DialogResult.Yes Then
            '処理中はマウスカーソルを「砂時計」にする
            Cursor = Cursors.WaitCursor

            Dim strSeiriNo As String
            strSeiriNo = InitMaxSeiriNo()

            ' The new row's ID comes from FormInitMaxID. The value is also used as its Hyouzijun,
            ' so the copy sorts by that display order next to rows of the same date.
            fSq = FormInitMaxID()
            Try
                Dim strOrder As String
                strOrder = "SELECT * FROM Meisai"
                Dim strUpdate As String
                ' INSERT ... SELECT copies every listed column from the source row, except ID,
                ' Hyouzijun and SeiriNo. fSq and strSeiriNo are joined into the SQL as literals,
                ' so they must be numeric text.
                strUpdate = "INSERT INTO Meisai (ID, MeisaiDate, DkamokuNo, CkamokuNo, SkamokuNo, DkamokuName, CkamokuName, SkoumokuName, Shuunyuukingaku, Shishutukingaku, Kingaku, Zandaka, HouseNo, Setainushi, Hyouzijun, Kouza, HanyouNo, Memo1, Memo2, YGenkinKB, SGenkinKB, YKouzaKB, SKouzaKB, KouzaID, YSID, SetainushiKB, SeiriNo, Renmei1, Renmei2, Renmei3, Renmei4, Renmei5, Renmei6, Memo3, KamokuID) SELECT " & fSq & ", Meisai.MeisaiDate, Meisai.DkamokuNo, Meisai.CkamokuNo, Meisai.SkamokuNo, Meisai.DkamokuName, Meisai.CkamokuName, Meisai.SkoumokuName, Meisai.Shuunyuukingaku, Meisai.Shishutukingaku, Meisai.Kingaku, Meisai.Zandaka, Meisai.HouseNo, Meisai.Setainushi, " & fSq & ", Meisai.Kouza, Meisai.HanyouNo, Meisai.Memo1, Meisai.Memo2, Meisai.YGenkinKB, Meisai.SGenkinKB, Meisai.YKouzaKB, Meisai.SKouzaKB, Meisai.KouzaID, Meisai.YSID, Meisai.SetainushiKB, " & strSeiriNo & ", Meisai.Renmei1, Meisai.Renmei2, Meisai.Renmei3, Meisai.Renmei4, Meisai.Renmei5, Meisai.Renmei6, Meisai.Memo3, Meisai.KamokuID FROM Meisai WHERE (((Meisai.ID)=" & CLng(strID) & "));"

                ' A True result ends the copy without reloading the grid. Only a False result
                ' falls through to the refresh below.
                If CommandDataSet.RegisterSearchCreate(strUpdate, strOrder, "Meisai", "") = True Then
                    Cursor = Cursors.Default
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "更新", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Cursor = Cursors.Default
                Exit Sub
            End Try

            '表示データセット
            FormInitDataSet(Me.lstKouza.SelectedValue, False)

            'マウスカーソルを元に戻す
            Cursor = Cursors.Default

        End If

    End Sub
#End Region

#Region "印刷処理"
    Private Sub InitPrint(ByVal KouzaID As Long)

        '処理中はマウスカーソルを「砂時計」にする
        Cursor = Cursors.WaitCursor
        ' Reloading first makes the written data match the current account and filters.
        FormInitDataSet(Me.lstKouza.SelectedValue, False)
        '初期処理
        If InitWriteXml() = True Then
            'マウスカーソルを元に戻す
            Cursor = Cursors.Default
            Exit Sub
        Else
            'マウスカーソルを元に戻す
            Cursor = Cursors.Default
            ' These Module1 values tell frmPrintSelect which form and report kind started the
            ' print.
            Module1.PrintfromFormName = "frmKeiri"
            Module1.PrintfromFG = "Suitoucho"
            Dim frmPrintSelect As New frmPrintSelect
            frmPrintSelect.ShowDialog(Me)
            frmPrintSelect.Dispose()
        End If
    End Sub
#End Region

#Region "フォームが閉じるとき"
    Private Sub frmKeiri_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Try
            ' RegisterIEMDB runs before any state is cleared or any data object is disposed.
            RegisterIEMDB()
            'Closingイベント処理
            frmKeiri.FormLine = False
            Me.MismatchDetailsKB = 0

            Dim i As Integer = 0
            Do Until i > 37
                frmKeiri.DisplayClassification(i) = False
                i += 1
            Loop

            'データグリッドにＤａｔａソースにセットされている場合は、一旦クリア
            If SheetView1.DataSource Is Nothing = False Then
                ' The grid is unbound before the dataset it shows is disposed.
                SheetView1.DataSource = Nothing
            End If

            Me.conMeisai.Dispose()
            Me.daMeisai.Dispose()
            Me.dsMeisai.Dispose()

        Catch ex As Exception
            ' Errors are only shown to the user, and the close still goes ahead because e.Cancel
            ' is never set.
            MessageBox.Show(ex.Message, "Closing", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region

End Class
