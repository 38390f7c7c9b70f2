''' <summary>
''' Edits one GakkiMeisai record through a dialog that runs in either new mode or update mode. Load
''' picks the mode from the shared caller name FormName2 and the shared flags UpdateKB or KB. New
''' mode clears the controls with FormInit; update mode reads the record by ID with FormInitEdit.
''' RegisterGakki then builds an INSERT or an UPDATE from the controls. Lookup buttons set shared
''' values such as FormName, SearchMstName, SearchMstNo, BikouFormID and BikouNo before they open
''' modal search dialogs. The shared EditLineFlg ties the register, next-register and end buttons to
''' the Closing handler: it is set True before a deliberate close so the save prompt is not shown
''' twice, and set False whenever the form is ready for fresh input.
''' </summary>
Public Class frmGakkiEdit

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Shared by every instance of this form, so Load resets it. False means a close must still ask
    ''' whether to save. The register and end paths set it True just before Me.Close, so the Closing
    ''' handler lets that close through without a second prompt.
    ''' </summary>
    Private Shared EditLineFlg As Boolean = False   '編集終了確認フラグ
    ''' <summary>
    ''' Shared field that receives the SELECT text FormInitEdit builds. RegisterGakki declares local
    ''' variables with the same name, so it never touches this field.
    ''' </summary>
    Private Shared SelectText As String             '検索SELECT文

    '-----------------------------------------------------------------------------------
    'KeyPress処理
    '-----------------------------------------------------------------------------------
    Private Sub txtTantou_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTantou.KeyPress

        'エンターキーが押されたら登録ボタンにフォーカス
        If e.KeyChar = ChrW(13) Then
            '例外を発生させないようにする
            e.Handled = True
            'フォーカスの移動
            btnTantou.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Enter moves focus along a fixed chain: cmbMonthOrder, txtDayNo, ComboBox2, cmbWeekNo,
    ''' cmbWeekDayNo, cmbTimeKB, txtHourNo, txtMinuteNo, txtBikou1, txtBikou2, txtMemo1. Setting
    ''' Handled stops the control from processing the Enter character itself, and every other key
    ''' passes through unchanged. The txtTantou handler above sends Enter to btnTantou instead.
    ''' </summary>
    Private Sub cmbMonthOrder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbMonthOrder.KeyPress
        'エンターキーが押されたら
        If e.KeyChar = ChrW(13) Then
            '例外を発生させないようにする
            e.Handled = True
            '入力できなくフォーカスの移動を行う
            txtDayNo.Focus()
        End If
    End Sub

    Private Sub txtDayNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDayNo.KeyPress
        'エンターキーが押されたら
        If e.KeyChar = ChrW(13) Then
            '例外を発生させないようにする
            e.Handled = True
            '入力できなくフォーカスの移動を行う
            ComboBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ComboBox2 sits between the day box and the week combos in the Enter chain.
    ''' </summary>
    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        'エンターキーが押されたら
        If e.KeyChar = ChrW(13) Then
            '例外を発生させないようにする
            e.Handled = True
            '入力できなくフォーカスの移動を行う
            cmbWeekNo.Focus()
        End If
    End Sub

    Private Sub cmbWeekNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbWeekNo.KeyPress
        'エンターキーが押されたら
        If e.KeyChar = ChrW(13) Then
            '例外を発生させないようにする
            e.Handled = True
            '入力できなくフォーカスの移動を行う
            cmbWeekDayNo.Focus()
        End If
    End Sub

    Private Sub cmbWeekDayNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbWeekDayNo.KeyPress
        'エンターキーが押されたら
        If e.KeyChar = ChrW(13) Then
            '例外を発生させないようにする
            e.Handled = True
            '入力できなくフォーカスの移動を行う
            cmbTimeKB.Focus()
        End If
    End Sub

    Private Sub cmbTimeKB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTimeKB.KeyPress
        'エンターキーが押されたら
        If e.KeyChar = ChrW(13) Then
            '例外を発生させないようにする
            e.Handled = True
            '入力できなくフォーカスの移動を行う
            txtHourNo.Focus()
        End If
    End Sub

    Private Sub txtHourNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHourNo.KeyPress
        'エンターキーが押されたら
        If e.KeyChar = ChrW(13) Then
            '例外を発生させないようにする
            e.Handled = True
            '入力できなくフォーカスの移動を行う
            txtMinuteNo.Focus()
        End If
    End Sub

    Private Sub txtMinuteNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinuteNo.KeyPress
        'エンターキーが押されたら
        If e.KeyChar = ChrW(13) Then
            '例外を発生させないようにする
            e.Handled = True
            '入力できなくフォーカスの移動を行う
            txtBikou1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in txtBikou1 goes straight to txtBikou2 and passes over the btnBikou1 lookup button.
    ''' The lookup button itself moves focus to the same place after its dialog closes.
    ''' </summary>
    Private Sub txtBikou1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBikou1.KeyPress
        'エンターキーが押されたら
        If e.KeyChar = ChrW(13) Then
            '例外を発生させないようにする
            e.Handled = True
            '入力できなくフォーカスの移動を行う
            txtBikou2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' txtMemo1 ends the Enter chain.
    ''' </summary>
    Private Sub txtBikou2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBikou2.KeyPress
        'エンターキーが押されたら
        If e.KeyChar = ChrW(13) Then
            '例外を発生させないようにする
            e.Handled = True
            '入力できなくフォーカスの移動を行う
            txtMemo1.Focus()
        End If
    End Sub

    '-----------------------------------------------------------------------------------
    '初期表示設定(登録用のテキストボックスとコンボボックスはクリアにする)
    '-----------------------------------------------------------------------------------
    Private Sub FormInit()

        '編集文字列を消去する
        txtDayNo.Text = ""              '日
        ' Resets the controls for a new record: texts are emptied, the combos go to index 0, the
        ' day option is chosen and all twelve months are checked. lblID is emptied too, and that
        ' label is what RegisterGakki's UPDATE reads, so FormInit is called only on the paths that
        ' have just chosen new mode.
        txtHourNo.Text = ""             '時
        txtMemo1.Text = ""              'メモ1
        txtMinuteNo.Text = ""           '分
        txtTantou.Text = ""             '担当者名
        txtBikou1.Text = ""
        txtBikou2.Text = ""
        lblID.Text = ""                 '月参りID
        '設定文字列を読む
        cmbTimeKB.SelectedIndex = 0             '時間
        ' Setting cmbMonthOrder to index 0 can raise SelectedIndexChanged, which checks every
        ' month. The explicit assignments below give the same result whether or not the index
        ' actually changed.
        cmbMonthOrder.SelectedIndex = 0         '月順
        cmbWeekDayNo.SelectedIndex = 0          '曜日2
        cmbWeekNo.SelectedIndex = 0             '第?週
        ComboBox2.SelectedIndex = 0             '末
        ' rdKubun1 is the option that RegisterGakki stores as Kubun 0.
        rdKubun1.Checked = True                 '指定日
        ckMonth1.Checked = True                 '1月
        ckMonth2.Checked = True                 '2月
        ckMonth3.Checked = True                 '3月
        ckMonth4.Checked = True                 '4月
        ckMonth5.Checked = True                 '5月
        ckMonth6.Checked = True                 '6月
        ckMonth7.Checked = True                 '7月
        ckMonth8.Checked = True                 '8月
        ckMonth9.Checked = True                 '9月
        ckMonth10.Checked = True                '10月
        ckMonth11.Checked = True                '11月
        ckMonth12.Checked = True                '12月
        '世帯主か確認する
        If FormName <> "frmBelcho2" Then
            txtHouseNo.Text = ""        '世帯主ID
            txtSetainushi.Text = ""     '世帯主
        End If
    End Sub

    '-----------------------------------------------------------------------------------
    '初期表示設定(登録済みの月参り情報を表示する)
    '-----------------------------------------------------------------------------------
    Private Sub FormInitEdit()

        '編集文字列を消去する
        txtDayNo.Text = ""              '日
        ' Starts from the same blank state as FormInit, but it always clears the household fields,
        ' because they are refilled from the loaded row. If no row matches, the form stays in this
        ' blank state.
        txtHourNo.Text = ""             '時
        txtHouseNo.Text = ""            '世帯主ID
        txtMemo1.Text = ""              'メモ1
        txtMinuteNo.Text = ""           '分
        txtSetainushi.Text = ""         '世帯主
        txtTantou.Text = ""             '担当者名
        txtBikou1.Text = ""
        txtBikou2.Text = ""
        lblID.Text = ""                 '月参りID
        '設定文字列を読む
        cmbTimeKB.SelectedIndex = 0             '時間
        cmbMonthOrder.SelectedIndex = 0         '月順
        cmbWeekDayNo.SelectedIndex = 0          '曜日2
        cmbWeekNo.SelectedIndex = 0             '第?週
        ComboBox2.SelectedIndex = 0             '末
        rdKubun1.Checked = True                 '指定日
        ckMonth1.Checked = True                 '1月
        ckMonth2.Checked = True                 '2月
        ckMonth3.Checked = True                 '3月
        ckMonth4.Checked = True                 '4月
        ckMonth5.Checked = True                 '5月
        ckMonth6.Checked = True                 '6月
        ckMonth7.Checked = True                 '7月
        ckMonth8.Checked = True                 '8月
        ckMonth9.Checked = True                 '9月
        ckMonth10.Checked = True                '10月
        ckMonth11.Checked = True                '11月
        ckMonth12.Checked = True                '12月

        Dim objDataAdapter As OleDb.OleDbDataAdapter    'データアダプタ
        Dim objDataSet As DataSet                       'データセット

        'SQL文の設定
        Select Case FormName
            ' The record ID comes from SearchMstNo when FormName names one of these two callers,
            ' and from the shared ID otherwise. Apart from that value the two queries are the
            ' same.
            Case "frmBelcho2", "frmScheduleEdit" '月並教化ダイアログ・方面リームから呼ばれていれば
                ' The LEFT JOIN keeps the GakkiMeisai row even when no Believer shares its
                ' HouseNo. Setainushi joins FamilyName and Name with a full-width space for
                ' txtSetainushi. The ID is concatenated into the text as is, so it has to be a
                ' number for the SQL to be valid.
                SelectText = "SELECT GakkiMeisai.*, Believer.FamilyName & '　' & Believer.Name AS Setainushi " & _
                    "FROM GakkiMeisai LEFT JOIN Believer ON GakkiMeisai.HouseNo = Believer.HouseNo " & _
                    "WHERE GakkiMeisai.ID=" & SearchMstNo & ""
            Case Else
                SelectText = "SELECT GakkiMeisai.*, Believer.FamilyName & '　' & Believer.Name AS Setainushi " & _
                    "FROM GakkiMeisai LEFT JOIN Believer ON GakkiMeisai.HouseNo = Believer.HouseNo " & _
                    "WHERE GakkiMeisai.ID=" & ID & ""
        End Select

        objDataSet = New DataSet

        'データセット
        Try
            '月参り情報を取得する
            objDataAdapter = New OleDb.OleDbDataAdapter(SelectText, objOleDbconnection)

            ' Fill opens the shared objOleDbconnection itself when it is closed, and puts the
            ' result into a table named GakkiMeisai. The Finally block closes that connection
            ' afterwards.
            objDataAdapter.Fill(objDataSet, "GakkiMeisai")

            ' Only the first row of the view is read. With no match, every control keeps the blank
            ' value set above.
            If objDataSet.Tables("GakkiMeisai").DefaultView.Count <> 0 Then

                txtDayNo.Text = objDataSet.Tables("GakkiMeisai").DefaultView(0)("DayNo").ToString                           '日
                txtHourNo.Text = objDataSet.Tables("GakkiMeisai").DefaultView(0)("HourNo").ToString                         '時
                txtHouseNo.Text = objDataSet.Tables("GakkiMeisai").DefaultView(0)("HouseNo").ToString                       '世帯主ID
                txtMemo1.Text = objDataSet.Tables("GakkiMeisai").DefaultView(0)("Memo1").ToString                           'メモ1
                txtMinuteNo.Text = objDataSet.Tables("GakkiMeisai").DefaultView(0)("MinuteNo").ToString                     '分
                ' Setainushi is the alias built in the query, not a GakkiMeisai column.
                txtSetainushi.Text = objDataSet.Tables("GakkiMeisai").DefaultView(0)("Setainushi").ToString                 '世帯主
                txtTantou.Text = objDataSet.Tables("GakkiMeisai").DefaultView(0)("Tantou").ToString                         '担当者名
                ' lblID keeps the record ID that RegisterGakki later uses in the WHERE clause of
                ' its UPDATE.
                lblID.Text = objDataSet.Tables("GakkiMeisai").DefaultView(0)("ID").ToString                                 '月参りID
                '設定文字列を読む
                cmbTimeKB.Text = objDataSet.Tables("GakkiMeisai").DefaultView(0)("TimeKB").ToString                         '時間
                ' MonthOrder, WeekDayNo and WeekNo hold the combo indexes that RegisterGakki
                ' saved; for example, WeekNo 2 selects the third entry. Setting cmbMonthOrder here
                ' can raise SelectedIndexChanged, which rewrites every month box. That is why the
                ' stored month flags are loaded after this line and not before it.
                cmbMonthOrder.SelectedIndex = objDataSet.Tables("GakkiMeisai").DefaultView(0)("MonthOrder")                 '月順
                cmbWeekDayNo.SelectedIndex = objDataSet.Tables("GakkiMeisai").DefaultView(0)("WeekDayNo")                   '曜日2
                cmbWeekNo.SelectedIndex = objDataSet.Tables("GakkiMeisai").DefaultView(0)("WeekNo")                         '第?週
                '月参り区分
                Select Case objDataSet.Tables("GakkiMeisai").DefaultView(0)("Kubun").ToString
                    ' Kubun maps back to the radio buttons in the reverse of RegisterGakki: 1
                    ' selects rdKubun2, 2 selects rdKubun3, and 0 or any other value selects
                    ' rdKubun1.
                    Case "1"    '曜日
                        rdKubun2.Checked = True
                    Case "2"    '週日
                        rdKubun3.Checked = True
                    Case Else   '日
                        rdKubun1.Checked = True
                End Select
                '毎月
                ckMonth1.Checked = objDataSet.Tables("GakkiMeisai").DefaultView(0)("MonthFalse1")       '1月
                ' Each MonthFalse column supplies one month box's Checked value in order, from
                ' MonthFalse1 for the first box through MonthFalse12. RegisterGakki saves the
                ' boxes back to the same columns.
                ckMonth2.Checked = objDataSet.Tables("GakkiMeisai").DefaultView(0)("MonthFalse2")       '2月
                ckMonth3.Checked = objDataSet.Tables("GakkiMeisai").DefaultView(0)("MonthFalse3")       '3月
                ckMonth4.Checked = objDataSet.Tables("GakkiMeisai").DefaultView(0)("MonthFalse4")       '4月
                ckMonth5.Checked = objDataSet.Tables("GakkiMeisai").DefaultView(0)("MonthFalse5")       '5月
                ckMonth6.Checked = objDataSet.Tables("GakkiMeisai").DefaultView(0)("MonthFalse6")       '6月
                ckMonth7.Checked = objDataSet.Tables("GakkiMeisai").DefaultView(0)("MonthFalse7")       '7月
                ckMonth8.Checked = objDataSet.Tables("GakkiMeisai").DefaultView(0)("MonthFalse8")       '8月
                ckMonth9.Checked = objDataSet.Tables("GakkiMeisai").DefaultView(0)("MonthFalse9")       '9月
                ckMonth10.Checked = objDataSet.Tables("GakkiMeisai").DefaultView(0)("MonthFalse10")     '10月
                ckMonth11.Checked = objDataSet.Tables("GakkiMeisai").DefaultView(0)("MonthFalse11")     '11月
                ckMonth12.Checked = objDataSet.Tables("GakkiMeisai").DefaultView(0)("MonthFalse12")     '12月
                ' The Bikou values are trimmed on load, matching the Trim applied when they are
                ' saved.
                txtBikou1.Text = Trim(objDataSet.Tables("GakkiMeisai").DefaultView(0)("Bikou1").ToString)
                txtBikou2.Text = Trim(objDataSet.Tables("GakkiMeisai").DefaultView(0)("Bikou2").ToString)

            End If

        Catch objException As Exception

            ' A failure in the query or in reading the row is shown as a message. The form stays
            ' open with whatever had been filled in so far.
            MessageBox.Show(objException.Message)

        Finally

            'データベース切断
            If (Not objOleDbconnection Is Nothing) Then
                ' The shared connection is closed after each load, whether or not the load
                ' succeeded.
                objOleDbconnection.Close()
            End If

            objDataAdapter.Dispose()    'データアダプタの破棄
            objDataSet.Dispose()        'データセットの破棄

        End Try

    End Sub

    '-----------------------------------------------------------------------------------
    '世帯主選択
    '-----------------------------------------------------------------------------------
    Private Sub btnSelectHuman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectHuman.Click
        'どのフォームから呼ばれたか記憶する変数に現在のフォーム（月参り基礎情報）を記憶する
        FormName = "frmGakkiEdit"
        'SearchHomeフォームへ移動する
        Dim frmSearchHomeDialog As New frmSearchHome
        ' The call is modal, so execution waits here until the household search closes and only
        ' then moves focus to txtTantou. FormName was set to this form's name first, and it keeps
        ' that value after the dialog closes.
        frmSearchHomeDialog.ShowDialog(Me)
        '解放
        frmSearchHomeDialog.Dispose()
        '担当者名へフォーカス移動
        txtTantou.Focus()
    End Sub

    '-----------------------------------------------------------------------------------
    '担当者呼出
    '-----------------------------------------------------------------------------------
    Private Sub btnTantou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTantou.Click

        '呼び出した時の選択行番号を記録する(この場合は担当者フィールドなので"1")
        SearchMstName = "Summary"                           'SearchMasterフォームから呼ばれた項目の呼び出し先を記録する変数に呼ばれたフィールドの字列型説明を代入する
        ' The three lookup buttons set the same shared values before frmSearchMaster is created
        ' and differ only in the numbers: 1 for Tantou, 2 for Bikou1 and 3 for Bikou2. The same
        ' number goes into both SearchMstNo and BikouNo.
        SearchMstNo = 1                                     '呼び出したマスターの選択行番号を記録する変数(1=担当者フィールド)
        'どのフォームから呼ばれたか記憶する変数に現在のフォーム（月参り基礎情報：frmGakkiEdit）を記憶する
        FormName = "frmGakkiEdit"                           '復帰フォームを現在のフォーム（月参り基礎情報）にする
        ' BikouFormID is 12 for all three lookups in this form.
        BikouFormID = 12                                    '呼び出しフォームで登録されている備考文字列の列
        BikouNo = 1                                         '備考フィールドの備考番号
        'SearchMasterダイアログの呼び出し(担当者フィールドなので"1")
        Dim frmSearchMasterDialog As New frmSearchMaster
        ' ShowDialog blocks until the search dialog closes. A form shown modally is not disposed
        ' when it closes, which is why it is disposed explicitly here.
        frmSearchMasterDialog.ShowDialog(Me)
        'フォームの解放
        frmSearchMasterDialog.Dispose()
    End Sub

    '-----------------------------------------------------------------------------------
    '過去帳呼出
    '-----------------------------------------------------------------------------------
    Private Sub btnOld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOld.Click
        '世帯主が選択されていなければメッセージを表示する
        If txtHouseNo.Text = "" Then
            ' Without a household number there is nothing to look up, so the method stops and
            ' sends focus to the household button.
            MessageBox.Show("世帯主を選択して下さい。", "過去帳呼出", MessageBoxButtons.OK, MessageBoxIcon.Error)
            '世帯主選択ボタンにフォーカスを移動する
            btnSelectHuman.Focus()
            Exit Sub
        End If

        '呼び出したマスターの選択行番号を記録する(行番号の設定はこの時点）
        FormName = "frmGakkiEdit"   '復帰フォームを現在のフォーム（月参り基礎情報：frmGakkiEdit）にする
        ' SearchMstNo is set to 1 here too, which overwrites whatever an earlier lookup left in
        ' this shared value.
        SearchMstNo = 1

        'SearchMasterダイアログの呼び出し
        Dim frmSearchKakoDialog As New frmSearchKako
        '現在選択されている世帯主の世帯主ID、世帯主を過去帳フォームのラベルに設定する
        frmSearchKakoDialog.lblFamilyName.Text = txtSetainushi.Text
        ' The dialog's labels are filled before ShowDialog, so they show the current household
        ' when the dialog opens.
        frmSearchKakoDialog.lblHouseNo.Text = txtHouseNo.Text
        '過去帳フォームの呼び出し
        frmSearchKakoDialog.ShowDialog(Me)
        'フォームの解放
        frmSearchKakoDialog.Dispose()
    End Sub

    '-----------------------------------------------------------------------------------
    '備考呼出1
    '-----------------------------------------------------------------------------------
    Private Sub btnBikou1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBikou1.Click

        '呼び出した時の選択行番号を記録する(この場合は備考1フィールドなので"2")
        SearchMstName = "Summary"                           'SearchMasterフォームから呼ばれた項目の呼び出し先を記録する変数に呼ばれたフィールドの字列型説明を代入する
        SearchMstNo = 2                                     '呼び出したマスターの選択行番号を記録する変数(2=備考1フィールド)
        'どのフォームから呼ばれたか記憶する変数に現在のフォーム（月参り基礎情報：frmGakkiEdit）を記憶する
        FormName = "frmGakkiEdit"                           '復帰フォームを現在のフォーム（月参り基礎情報）にする
        BikouFormID = 12                                    '呼び出しフォームで登録されている備考文字列の列
        BikouNo = 2                                         '備考フィールドの備考番号
        'SearchMasterダイアログの呼び出し(備考1フィールドなので"2")
        Dim frmSearchMasterDialog As New frmSearchMaster
        frmSearchMasterDialog.ShowDialog(Me)
        'フォームの解放
        frmSearchMasterDialog.Dispose()

        ' After the Bikou1 lookup closes, focus moves on to txtBikou2, as Enter in txtBikou1 does.
        txtBikou2.Focus()

    End Sub

    '-----------------------------------------------------------------------------------
    '備考呼出2
    '-----------------------------------------------------------------------------------
    Private Sub btnBikou2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBikou2.Click

        '呼び出した時の選択行番号を記録する(この場合は備考2フィールドなので"3")
        SearchMstName = "Summary"                           'SearchMasterフォームから呼ばれた項目の呼び出し先を記録する変数に呼ばれたフィールドの字列型説明を代入する
        SearchMstNo = 3                                     '呼び出したマスターの選択行番号を記録する変数(3=備考2フィールド)
        'どのフォームから呼ばれたか記憶する変数に現在のフォーム（月参り基礎情報：frmGakkiEdit）を記憶する
        FormName = "frmGakkiEdit"                           '復帰フォームを現在のフォーム（月参り基礎情報）にする
        BikouFormID = 12                                    '呼び出しフォームで登録されている備考文字列の列
        BikouNo = 3                                         '備考フィールドの備考番号
        'SearchMasterダイアログの呼び出し(備考2フィールドなので"3")
        Dim frmSearchMasterDialog As New frmSearchMaster
        frmSearchMasterDialog.ShowDialog(Me)
        'フォームの解放
        frmSearchMasterDialog.Dispose()

        ' After the Bikou2 lookup, focus moves to txtMemo1, the same target as Enter in txtBikou2.
        txtMemo1.Focus()

    End Sub

    '-----------------------------------------------------------------------------------
    '月参り基礎情報登録処理
    '戻り値 :True=登録失敗
    '-----------------------------------------------------------------------------------
    Private Function RegisterGakki() As Boolean
        ' Returns True on failure and False on success. The function's value starts as False and
        ' is set True only when the save call reports True or an exception is caught. Kubun holds
        ' the chosen radio option as 0, 1 or 2.
        Dim Kubun As Integer
        ' This local KB hides the module-level KB, which is why the Else branch below names
        ' Module1.KB explicitly.
        Dim KB As Boolean

        ' Chooses between insert (KB False) and update (KB True) from the caller recorded in
        ' FormName2. UpdateKB decides for the first two callers, the frmGenzai pair always
        ' inserts, and the module's KB decides for everyone else. Unlike Load, which uses KB for
        ' the frmGenzai pair, this method forces those two callers to insert.
        Select Case FormName2
            Case "frmBelcho2", "frmScheduleEdit" '月並教化ダイアログ・方面リームから呼ばれていれば
                KB = UpdateKB
            Case "frmGenzai", "frmBelcho2Genzai" '現在ダイアログ・現在家族構成から呼ばれていれば
                KB = False
            Case Else
                KB = Module1.KB
        End Select

        '月参り区分の判定
        If rdKubun1.Checked Then Kubun = 0  '日付指定
        ' If no option is checked, Kubun keeps the Integer default of 0, the same value as
        ' rdKubun1.
        If rdKubun2.Checked Then Kubun = 1  '曜日指定
        If rdKubun3.Checked Then Kubun = 2  '週日指定

        If KB = False Then
            '新規       KB: False

            '新規時のSQL文(insert) 
            Try
                ' This local SelectText hides the shared field with the same name.
                Dim SelectText As String                                        'SQL(select)文字列
                Dim InsertText As String                                        'SQL(insert)文字列
                SelectText = "SELECT * FROM GakkiMeisai"                        'データベースのテーブルを全て選択するSQL文の設定
                ' The 25 column names and the 25 values must stay in the same order. Text values
                ' are wrapped in single quotes with each quote doubled, so it's becomes 'it''s'.
                ' Booleans concatenate as True or False, numeric boxes go through NumberText, and
                ' a combo with no selection (index -1) is saved as 0. Memo1 and the Bikou texts
                ' are trimmed; Tantou and TimeKB are not.
                InsertText = "INSERT INTO GakkiMeisai(" & _
                             "HouseNo, " & _
                             "Tantou, " & _
                             "MonthOrder, " & _
                             "MonthFalse1, " & _
                             "MonthFalse2, " & _
                             "MonthFalse3, " & _
                             "MonthFalse4, " & _
                             "MonthFalse5, " & _
                             "MonthFalse6, " & _
                             "MonthFalse7, " & _
                             "MonthFalse8, " & _
                             "MonthFalse9, " & _
                             "MonthFalse10, " & _
                             "MonthFalse11, " & _
                             "MonthFalse12, " & _
                             "Kubun, " & _
                             "DayNo, " & _
                             "WeekNo, " & _
                             "WeekDayNo, " & _
                             "TimeKB, " & _
                             "HourNo, " & _
                             "MinuteNo, " & _
                             "Memo1, " & _
                             "Bikou1, " & _
                             "Bikou2) VALUES (" & _
                             NumberText(txtHouseNo.Text) & ", " & _
                             "'" & Replace(txtTantou.Text, "'", "''") & "', " & _
                             cmbMonthOrder.SelectedIndex & ", " & _
                             ckMonth1.Checked & ", " & _
                             ckMonth2.Checked & ", " & _
                             ckMonth3.Checked & ", " & _
                             ckMonth4.Checked & ", " & _
                             ckMonth5.Checked & ", " & _
                             ckMonth6.Checked & ", " & _
                             ckMonth7.Checked & ", " & _
                             ckMonth8.Checked & ", " & _
                             ckMonth9.Checked & ", " & _
                             ckMonth10.Checked & ", " & _
                             ckMonth11.Checked & ", " & _
                             ckMonth12.Checked & ", " & _
                             Kubun & ", " & _
                             NumberText(txtDayNo.Text) & ", " & _
                             IIf(cmbWeekNo.SelectedIndex = -1, 0, cmbWeekNo.SelectedIndex) & ", " & _
                             IIf(cmbWeekDayNo.SelectedIndex = -1, 0, cmbWeekDayNo.SelectedIndex) & ", " & _
                             "'" & Replace(cmbTimeKB.Text, "'", "''") & "', " & _
                             NumberText(txtHourNo.Text) & ", " & _
                             NumberText(txtMinuteNo.Text) & ", " & _
                             "'" & Replace(Trim(txtMemo1.Text), "'", "''") & "', " & _
                             "'" & Replace(Trim(txtBikou1.Text), "'", "''") & "', " & _
                             "'" & Replace(Trim(txtBikou2.Text), "'", "''") & "');"
                ' A True result from RegisterSearchCreate is passed on as failure and leaves the
                ' Try at once. Otherwise the function keeps its default of False.
                If CommandDataSet.RegisterSearchCreate(InsertText, SelectText, "GakkiMeisai", "") Then
                    RegisterGakki = True
                    Exit Try
                End If
            Catch ex As Exception
                ' Errors here include a FormatException from NumberText when a numeric box holds
                ' text such as "12a". The message is shown, and True tells the caller to keep the
                ' form open.
                MessageBox.Show(ex.Message, "新規登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                RegisterGakki = True
            End Try

        Else
            '変更       KB: True

            Try
                Dim SelectText As String                                        'SQL(select)文字列
                Dim UpdateText As String                                        'SQL(update)文字列
                SelectText = "SELECT * FROM GakkiMeisai"                        'データベースのテーブルを全て選択するSQL文の設定
                ' Uses the same columns, value handling and order rules as the INSERT, with the
                ' row chosen by the ID that FormInitEdit put into lblID. That label is
                ' concatenated as is, so it has to hold the loaded record's number.
                UpdateText = "UPDATE GakkiMeisai SET " & _
                             "HouseNo=" & NumberText(txtHouseNo.Text) & ", " & _
                             "Tantou='" & Replace(txtTantou.Text, "'", "''") & "', " & _
                             "MonthOrder=" & cmbMonthOrder.SelectedIndex & ", " & _
                             "MonthFalse1=" & ckMonth1.Checked & ", " & _
                             "MonthFalse2=" & ckMonth2.Checked & ", " & _
                             "MonthFalse3=" & ckMonth3.Checked & ", " & _
                             "MonthFalse4=" & ckMonth4.Checked & ", " & _
                             "MonthFalse5=" & ckMonth5.Checked & ", " & _
                             "MonthFalse6=" & ckMonth6.Checked & ", " & _
                             "MonthFalse7=" & ckMonth7.Checked & ", " & _
                             "MonthFalse8=" & ckMonth8.Checked & ", " & _
                             "MonthFalse9=" & ckMonth9.Checked & ", " & _
                             "MonthFalse10=" & ckMonth10.Checked & ", " & _
                             "MonthFalse11=" & ckMonth11.Checked & ", " & _
                             "MonthFalse12=" & ckMonth12.Checked & ", " & _
                             "Kubun=" & Kubun & ", " & _
                             "DayNo=" & NumberText(txtDayNo.Text) & ", " & _
                             "WeekNo=" & IIf(cmbWeekNo.SelectedIndex = -1, 0, cmbWeekNo.SelectedIndex) & ", " & _
                             "WeekDayNo=" & IIf(cmbWeekDayNo.SelectedIndex = -1, 0, cmbWeekDayNo.SelectedIndex) & ", " & _
                             "TimeKB='" & Replace(cmbTimeKB.Text, "'", "''") & "', " & _
                             "HourNo=" & NumberText(txtHourNo.Text) & ", " & _
                             "MinuteNo=" & NumberText(txtMinuteNo.Text) & ", " & _
                             "Memo1='" & Replace(Trim(txtMemo1.Text), "'", "''") & "', " & _
                             "Bikou1='" & Replace(Trim(txtBikou1.Text), "'", "''") & "', " & _
                             "Bikou2='" & Replace(Trim(txtBikou2.Text), "'", "''") & "' WHERE (ID=" & lblID.Text & ");"
                ' A True result from UpdateSearchCreate means failure and is handled the same way
                ' as for the insert.
                If CommandDataSet.UpdateSearchCreate(UpdateText, SelectText, "GakkiMeisai", "") Then
                    RegisterGakki = True
                    Exit Try
                End If
            Catch ex As Exception
                ' The caption differs from the insert branch, so the user can tell an update
                ' failure from an insert failure.
                MessageBox.Show(ex.Message, "更新処理", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                RegisterGakki = True
            End Try
        End If
    End Function

    '-----------------------------------------------------------------------------------
    '数値入力をSQL用の数値文字列に変換する(空欄は0)
    '-----------------------------------------------------------------------------------
    Private Function NumberText(ByVal text As String) As String
        ' Empty input becomes "0". Other input is parsed with the invariant culture and
        ' NumberStyles.Number, so "1,200" gives "1200" and " 7 " gives "7". Text that is not a
        ' number, such as "12a", throws a FormatException, which RegisterGakki's Catch reports.
        If text = "" Then Return "0"
        ' Formatting with the invariant culture always yields a period as the decimal separator
        ' and no grouping, whatever the machine's regional settings. Decimal keeps its scale, so
        ' "2.50" stays "2.50".
        Return Decimal.Parse(text, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    '-----------------------------------------------------------------------------------
    'ヘルプメニュー処理
    '-----------------------------------------------------------------------------------
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Opens the help address with the system's default handler for it.
        System.Diagnostics.Process.Start("http://help.example")
    End Sub

    '-----------------------------------------------------------------------------------
    '遠隔起動処理
    '-----------------------------------------------------------------------------------
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim Name As String
        Name = "C:\CALTARIO\enkaku.exe"
        System.IO.Path.GetFullPath(Name)

        'ファイルが存在しなければメッセージを表示する
        If System.IO.File.Exists(Name) = False Then
            ' When the remote support program is absent, only this message is shown.
            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", "遠隔サポートプログラム", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' Wait is False, so Shell returns as soon as the program has started and this form
            ' stays usable.
            Shell(Name, AppWinStyle.NormalFocus, False, -1)
        End If
    End Sub

    '-----------------------------------------------------------------------------------
    'フォームロード処理
    '-----------------------------------------------------------------------------------
    Private Sub frmGakkiEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '備考名の取得
        lblBikou1.Text = InitialValues.IniNow_InitialValues("GakkiBikou1").ToString
        lblBikou2.Text = InitialValues.IniNow_InitialValues("GakkiBikou2").ToString

        ' Opens in new mode when the deciding flag is False and in update mode otherwise. UpdateKB
        ' decides for the two callers named here, and the module-level KB decides for any other.
        ' The 0 or 1 passed first to both InitialValues_ButtonName calls follows that mode, and
        ' FormInit or FormInitEdit then fills the controls to match.
        Select Case FormName2
            Case "frmBelcho2", "frmScheduleEdit" '月並教化ダイアログ・方面リームから呼ばれていれば
                If UpdateKB = False Then
                    '新規登録
                    Call InitialValues_ButtonName.VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnEnd)
                    Call InitialValues_ButtonName.VarMenuItemNameDesignationConversion(0, MenuItem6, MenuItem7, MenuItem8)
                    '初期画面表示
                    FormInit()
                Else
                    '更新
                    Call InitialValues_ButtonName.VarButtonNameDesignationConversion(1, 0, btnRegister, btnNextRegister, btnEnd)
                    Call InitialValues_ButtonName.VarMenuItemNameDesignationConversion(1, MenuItem6, MenuItem7, MenuItem8)
                    '初期画面表示
                    FormInitEdit()
                End If
            Case Else
                ' KB here is the module-level value, because Load declares no local with that
                ' name.
                If KB = False Then
                    Call InitialValues_ButtonName.VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnEnd)
                    Call InitialValues_ButtonName.VarMenuItemNameDesignationConversion(0, MenuItem6, MenuItem7, MenuItem8)
                    '初期画面表示
                    FormInit()
                Else
                    Call InitialValues_ButtonName.VarButtonNameDesignationConversion(1, 0, btnRegister, btnNextRegister, btnEnd)
                    Call InitialValues_ButtonName.VarMenuItemNameDesignationConversion(1, MenuItem6, MenuItem7, MenuItem8)
                    '初期画面表示
                    FormInitEdit()
                End If
        End Select
        ' Every close that goes through leaves this shared flag True, so it is reset here last to
        ' make sure the new form asks before closing.
        EditLineFlg = False
    End Sub

    '-----------------------------------------------------------------------------------
    '月参り区分が毎月なら全ての月にチェックを入れる
    '-----------------------------------------------------------------------------------
    Private Sub cmbMonthOrder_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMonthOrder.SelectedIndexChanged
        ' Index 0 checks all twelve months and any other index clears them all, so after choosing
        ' another order the wanted months must be ticked by hand. This handler also fires when
        ' code sets SelectedIndex, which is why FormInitEdit loads the stored months only after
        ' setting this combo.
        If cmbMonthOrder.SelectedIndex = 0 Then
            ckMonth1.Checked = True                 '1月
            ckMonth2.Checked = True                 '2月
            ckMonth3.Checked = True                 '3月
            ckMonth4.Checked = True                 '4月
            ckMonth5.Checked = True                 '5月
            ckMonth6.Checked = True                 '6月
            ckMonth7.Checked = True                 '7月
            ckMonth8.Checked = True                 '8月
            ckMonth9.Checked = True                 '9月
            ckMonth10.Checked = True                '10月
            ckMonth11.Checked = True                '11月
            ckMonth12.Checked = True                '12月
        Else
            ckMonth1.Checked = False                '1月
            ckMonth2.Checked = False                '2月
            ckMonth3.Checked = False                '3月
            ckMonth4.Checked = False                '4月
            ckMonth5.Checked = False                '5月
            ckMonth6.Checked = False                '6月
            ckMonth7.Checked = False                '7月
            ckMonth8.Checked = False                '8月
            ckMonth9.Checked = False                '9月
            ckMonth10.Checked = False               '10月
            ckMonth11.Checked = False               '11月
            ckMonth12.Checked = False               '12月
        End If
    End Sub

    '-----------------------------------------------------------------------------------
    '登録処理
    '-----------------------------------------------------------------------------------
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click, btnRegister.Click

        ' The prompt appears only while the flag is False. Yes saves and keeps the form open if
        ' saving fails, No closes without saving, and Cancel keeps the form open.
        If EditLineFlg = False Then
            Select Case MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Yes
                    If RegisterGakki() = True Then Exit Sub
                Case Windows.Forms.DialogResult.No
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Set before Me.Close so the Closing handler does not ask the same question again.
        EditLineFlg = True      '編集終了確認チェックはない
        Me.Close()              'ダイアログの終了

    End Sub

    '-----------------------------------------------------------------------------------
    '次を登録処理
    '-----------------------------------------------------------------------------------
    Private Sub btnNextRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click, btnNextRegister.Click

        ' Shows the same save prompt as the register button, but afterwards the form stays open
        ' for another record.
        If EditLineFlg = False Then
            Select Case MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Yes
                    If RegisterGakki() = True Then Exit Sub
                Case Windows.Forms.DialogResult.No
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Set back to False so the next record gets the save prompt when the form closes.
        EditLineFlg = False     '編集終了確認チェックある

        ' 新規状態にする
        Select Case FormName2
            ' Clearing whichever flag Load and RegisterGakki read for this caller puts the form
            ' into insert mode for the next record. The Else branch clears the module-level KB.
            Case "frmBelcho2", "frmScheduleEdit" '月並教化ダイアログ・方面リームから呼ばれていれば
                UpdateKB = False
            Case Else
                KB = False
        End Select

        '変数を初期化
        Call InitialValues_ButtonName.VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnEnd)
        '初期画面表示
        FormInit()

        '世帯主選択ボタンにカーソルを移動
        btnSelectHuman.Focus()

    End Sub

    '-----------------------------------------------------------------------------------
    '終了処理
    '-----------------------------------------------------------------------------------
    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click, btnEnd.Click
        ' Set True first, so the Closing handler closes without asking and nothing is saved.
        EditLineFlg = True      '編集終了確認チェックは無い
        'ダイアログの終了
        Me.Close()
    End Sub

    '-----------------------------------------------------------------------------------
    '終了確認ダイアログ
    '-----------------------------------------------------------------------------------
    Private Sub frmGakkiEdit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        '未編集の時
        If EditLineFlg = False Then
            ' MessageBox.Show returns a DialogResult, which is stored here and compared with
            ' DialogResult values below.
            Dim Check As MsgBoxResult   '確認のチェック
            Check = MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            ' Yes saves the record. When RegisterGakki returns True, the close is cancelled so the
            ' user can correct the input.
            If Check = Windows.Forms.DialogResult.Yes Then         '「はい」の処理
                If RegisterGakki() = True Then e.Cancel = True : Exit Sub
            ElseIf Check = Windows.Forms.DialogResult.No Then      '「いいえ」の処理
                '閉じるだけ
            Else                                                    '「キャンセル」の処理
                ' Cancel keeps the form open and leaves the flag False, so the next attempt to
                ' close asks again.
                e.Cancel = True
                Exit Sub                                            'ダイアログを閉じない
            End If
        End If
        ' Reached on every close that is allowed to go ahead, so the flag is True once the form is
        ' gone, and Load must reset it.
        EditLineFlg = True      '結果的に編集した事となる

    End Sub

End Class
