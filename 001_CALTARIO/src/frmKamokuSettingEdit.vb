''' <summary>
''' Creates or edits one MasterKoumoku row from a form whose mode is chosen at load from the shared
''' FormName together with MKamokuKB or KB: new mode blanks the inputs and edit mode reads the row
''' by ID. The D and C numbers come from frmSearchMaster, which is opened after the shared
''' SearchMstName, SearchMstNo and FormName values are set and shows lblDID and lblCID. Both
''' register buttons run ErrorChecked, ask for confirmation, then call RegisterMasterKoumokuEdit,
''' which builds INSERT or UPDATE text for the shared helpers and also renames the S item in Meisai
''' on update. The shared EditLineFlg lets a second register press skip checking and saving until
''' the next load resets it.
''' </summary>
Public Class frmKamokuSettingEdit

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    ''' <summary>
    ''' Shared by every instance of the form, so it outlives a closed form. Load clears it and
    ''' btnRegister sets it just before closing. While it is True, both register buttons skip
    ''' validation and saving.
    ''' </summary>
    Private Shared EditLineFlg As Boolean = False

    ''' <summary>
    ''' The major and middle numbers of the item as FormInitEdit read it, "major,middle".
    ''' </summary>
    Private LoadedNumbers As String

    ''' <summary>
    ''' Blanks the inputs for a new item and marks it as in use. The lstShuushiKB selection is left
    ''' as it was.
    ''' </summary>
    Private Sub FormInit()
        Me.txtDKamoku.Text = ""
        Me.txtCKamoku.Text = ""
        Me.txtSKamoku.Text = ""
        Me.txtNarabi.Text = ""
        Me.txtYosan.Text = ""
        Me.lblID.Text = ""
        Me.lblDID.Text = ""
        Me.lblCID.Text = ""
        Me.lblSID.Text = ""
        Me.CheckBox1.Checked = True
        Me.CheckBox2.Checked = False
    End Sub

    Private Sub FormInitEdit()
        'within bug18590
        Me.txtDKamoku.Text = ""
        Me.txtCKamoku.Text = ""
        Me.txtSKamoku.Text = ""
        Me.txtNarabi.Text = ""
        Me.txtYosan.Text = ""
        Me.lblID.Text = ""
        Me.lblDID.Text = ""
        Me.lblCID.Text = ""
        Me.lblSID.Text = ""
        Me.CheckBox1.Checked = True
        Me.CheckBox2.Checked = False

        Dim DBAdapter As System.Data.OleDb.OleDbDataAdapter
        ' When opened from frmMeisaiInput the row comes from MKamokuID, otherwise from Module1.ID.
        Dim ID As Long = IIf(FormName = "frmMeisaiInput", MKamokuID, Module1.ID)

        Dim DS As New DataSet

        Try
            'データセットの取得
            DBAdapter = New System.Data.OleDb.OleDbDataAdapter( _
                    "SELECT * FROM MasterKoumoku WHERE ID = " & ID & "", KOleDbconnection)
            DBAdapter.Fill(DS, "MasterKoumoku")

            If DS.Tables("MasterKoumoku").DefaultView.Count <> 0 Then
                'コンボボックスにセット
                Try
                    ' ShuushiKB 1 selects "収入", 2 selects "支出", and any other number tries "". A
                    ' null or non-numeric value throws inside this inner Try and is ignored, so
                    ' the current selection stays.
                    Me.lstShuushiKB.SelectedItem = IIf(Integer.Parse(DS.Tables("MasterKoumoku").DefaultView(0)("ShuushiKB").ToString()) = 1, "収入", IIf(Integer.Parse(DS.Tables("MasterKoumoku").DefaultView(0)("ShuushiKB").ToString()) = 2, "支出", ""))
                Catch ex As Exception
                End Try
                Me.txtDKamoku.Text = DS.Tables("MasterKoumoku").DefaultView(0).Item("DkamokuName").ToString
                Me.txtCKamoku.Text = DS.Tables("MasterKoumoku").DefaultView(0).Item("CkamokuName").ToString
                Me.txtSKamoku.Text = DS.Tables("MasterKoumoku").DefaultView(0).Item("SkamokuName").ToString
                Me.txtNarabi.Text = DS.Tables("MasterKoumoku").DefaultView(0).Item("Narabi").ToString
                Me.txtYosan.Text = DS.Tables("MasterKoumoku").DefaultView(0).Item("Yosan").ToString
                Me.lblID.Text = ID.ToString
                Me.lblCID.Text = DS.Tables("MasterKoumoku").DefaultView(0).Item("CkamokuNo").ToString
                Me.lblDID.Text = DS.Tables("MasterKoumoku").DefaultView(0).Item("DkamokuNo").ToString
                Me.lblSID.Text = DS.Tables("MasterKoumoku").DefaultView(0).Item("SkamokuNo").ToString
                ' For D number 3 and C number 12 this stores "3,12". RegisterMasterKoumokuEdit
                ' compares it with the labels to detect a move.
                LoadedNumbers = Me.lblDID.Text & "," & Me.lblCID.Text
                ' Only the text "0" marks the item unused. Any other value, empty included, leaves
                ' it in use.
                If (DS.Tables("MasterKoumoku").DefaultView(0).Item("ShiyouFg").ToString = "0") Then
                    Me.CheckBox1.Checked = False
                    Me.CheckBox2.Checked = True
                Else
                    Me.CheckBox1.Checked = True
                    Me.CheckBox2.Checked = False
                End If
            End If
        Catch ex As Exception
            ' The Finally block closes the shared connection whether the load worked or not.
            MessageBox.Show(ex.Message)
        Finally
            'データベース接続閉じる
            If KOleDbconnection IsNot Nothing Then KOleDbconnection.Close()

            'データベースアダプタのリソースを解放
            DBAdapter.Dispose()
            'データセットのリソースを解放
            DS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Sets lblSID from FormInitRMaxID's result for the largest S number within the current D and C
    ''' pair. Both labels must hold numeric text because they are joined straight into the query. On
    ''' error lblSID keeps its old text.
    ''' </summary>
    Private Sub FormInitSkamokuNo()
        Try
            '勘定科目番号の最大値に１加算
            Me.lblSID.Text = CStr(FormInitRMaxID("SELECT Max(SkamokuNo) AS TotalCount FROM MasterKoumoku WHERE " & _
                "DkamokuNo=" & Me.lblDID.Text & " AND CkamokuNo=" & Me.lblCID.Text & ";", "MasterKoumoku", ""))

        Catch ex As Exception
            MessageBox.Show(ex.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '************************************************************
    '*  処理概要    D科目設定
    '*  特記事項    
    '*  機能説明    D科目選択
    '*　変更履歴    2003/10/20
    '************************************************************
    Private Sub DkamokuSet()

        SearchMstName = "Dkamoku"
        ' Any text other than "収入", an empty selection included, sends 2.
        SearchMstNo = IIf(Me.lstShuushiKB.Text = "収入", 1, 2)

        Dim frm3 As New frmSearchMaster     '検索フォーム

        ' FormName is set before the dialog opens and keeps this value afterwards.
        FormName = "frmKamokuSettingEdit"
        frm3.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frm3.Dispose()

        Me.btnCList.Focus()

    End Sub

    '************************************************************
    '*  処理概要    C科目設定
    '*  特記事項    
    '*  機能説明    C科目選択
    '*　変更履歴    2003/10/20
    '************************************************************
    Private Sub CkamokuSet()

        SearchMstName = "Ckamoku"
        ' Sends 0 when no D number has been chosen yet.
        SearchMstNo = IIf(Me.lblDID.Text = "", 0, Me.lblDID.Text)

        Dim frm3 As New frmSearchMaster     '検索フォーム

        FormName = "frmKamokuSettingEdit"
        frm3.ShowDialog(Me)
        frm3.Dispose()

        Me.txtSKamoku.Focus()

    End Sub

    Private Sub btnDList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDList.Click
        DkamokuSet()
    End Sub

    Private Sub btnCList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCList.Click
        CkamokuSet()
    End Sub

    ''' <summary>
    ''' Inserts when the flag is False and updates the row in lblID when it is True. The flag comes
    ''' from MKamokuKB when FormName2 is "frmMeisaiInput", otherwise from KB. Errors, including a
    ''' null lstShuushiKB selection, end in the warning below rather than reaching the caller.
    ''' </summary>
    Private Sub RegisterMasterKoumokuEdit()
        Dim Flg As Boolean = Boolean.Parse(IIf(FormName2 = "frmMeisaiInput", MKamokuKB, KB).ToString)
        Dim str1, str2 As String, str5 As String

        Try
            'データの追加・更新用
            Dim Str() As String

            If Flg = False Then   'データの追加(条件が新規登録 OR 途中番号欠けの商品の場合 OR 科目名が途中で空白にした)
                'IDや勘定科目番号を最大値に１加算し設定
                Me.lblID.Text = CStr(FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM MasterKoumoku;", "MasterKoumoku", ""))

                Me.txtNarabi.Text = Me.lblID.Text
                ' The S number is recomputed within the chosen D and C pair before the INSERT text
                ' is built.
                Call FormInitSkamokuNo()
                'データの設定（MasterKoumoku検索文）
                str1 = "SELECT * FROM MasterKoumoku"
                ' Only element 0 is filled. String.Concat treats the empty elements as empty
                ' strings, so str2 equals Str(0).
                ReDim Str(6)
                ' "収入" becomes 1, "支出" 2 and anything else 3. Quotes in names are doubled, so A'B
                ' is written as 'A''B'. An empty Narabi becomes 0. Kessan, Zan and TasseiRitu
                ' start at 0, and ShiyouFg is written as the text True or False.
                Str(0) = "INSERT INTO MasterKoumoku(ID, ShuushiKB, DkamokuNo, CkamokuNo, SkamokuNo, DkamokuName, CkamokuName, SkamokuName, " & _
                          "Narabi, Yosan, Kessan, Zan, TasseiRitu, ShiyouFg) VALUES (" & Me.lblID.Text & _
                          ", " & IIf(Me.lstShuushiKB.SelectedItem.ToString = "収入", 1, IIf(Me.lstShuushiKB.SelectedItem.ToString = "支出", 2, 3)).ToString & _
                          ", " & Me.lblDID.Text & ", " & Me.lblCID.Text & ", " & Me.lblSID.Text & _
                          ", '" & Replace(Me.txtDKamoku.Text, "'", "''") & "', '" & Replace(Me.txtCKamoku.Text, "'", "''") & "', '" & Replace(Me.txtSKamoku.Text, "'", "''") & "', " & _
                          IIf(Me.txtNarabi.Text = "", 0, Me.txtNarabi.Text).ToString & _
                          ", " & ToSqlNumber(Me.txtYosan.Text) & _
                          ", 0, 0, 0" & _
                          ", " & IIf(Me.CheckBox1.Checked = True, True, False).ToString & ");"
                str2 = String.Concat(Str)

                If RegisterSearchCreate(str2, str1, "MasterKoumoku", "") Then Exit Sub
            Else                                        'データの更新
                ' An item moved under another major or middle number takes the next minor number
                ' there, as a new item does, so that it keeps numbers of its own.
                If LoadedNumbers <> Me.lblDID.Text & "," & Me.lblCID.Text Then Call FormInitSkamokuNo()
                'データの設定（MasterKoumoku更新文）
                str1 = "SELECT * FROM MasterKoumoku"
                ' The row is found by lblID alone, so D, C and S numbers can all change here.
                str2 = "UPDATE MasterKoumoku SET ShuushiKB=" & IIf(Me.lstShuushiKB.SelectedItem.ToString = "収入", 1, IIf(Me.lstShuushiKB.SelectedItem.ToString = "支出", 2, 3)).ToString & _
                       ", DkamokuNo=" & Me.lblDID.Text & _
                       ", CkamokuNo=" & Me.lblCID.Text & _
                       ", SkamokuNo=" & Me.lblSID.Text & _
                       ", DkamokuName='" & Replace(Me.txtDKamoku.Text, "'", "''") & "'" & _
                       ", CkamokuName='" & Replace(Me.txtCKamoku.Text, "'", "''") & "'" & _
                       ", SkamokuName='" & Replace(Me.txtSKamoku.Text, "'", "''") & "'" & _
                       ", Narabi=" & _
                        IIf(Me.txtNarabi.Text = "", 0, Me.txtNarabi.Text).ToString & _
                       ", Yosan=" & _
                       ToSqlNumber(Me.txtYosan.Text) & _
                       ", ShiyouFg=" & _
                       IIf(Me.CheckBox1.Checked = True, True, False).ToString & _
                       " WHERE (ID=" & Me.lblID.Text & ");"

                ' A True result ends the method before Meisai is touched.
                If UpdateSearchCreate(str2, str1, "MasterKoumoku", "") Then Exit Sub

                str1 = "SELECT * FROM Meisai"
                ' Meisai rows are matched on the label numbers as they are now, after any
                ' renumbering above.
                str5 = "UPDATE Meisai SET SkoumokuName='" & Replace(Me.txtSKamoku.Text, "'", "''") & "' WHERE (DkamokuNo=" & Me.lblDID.Text & ") AND (CkamokuNo=" & Me.lblCID.Text & ") AND (SkamokuNo=" & Me.lblSID.Text & ");"

                If UpdateSearchCreate(str5, str1, "Meisai", "") Then Exit Sub

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "更新", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Enter moves focus along lstShuushiKB, btnDList, btnCList, txtSKamoku, txtYosan, txtNarabi,
    ''' CheckBox1. Setting Handled stops the key from being processed further.
    ''' </summary>
    Private Sub lstShuushiKB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstShuushiKB.KeyPress
        '[Return]キーを押されたなら
        If e.KeyChar = Chr(13) Then
            e.Handled = True

            '[Tab]キーを押されたのと同じになる
            btnDList.Focus()
        End If
    End Sub

    Private Sub btnDList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles btnDList.KeyPress
        '[Return]キーを押されたなら
        If e.KeyChar = Chr(13) Then
            e.Handled = True

            '[Tab]キーを押されたのと同じになる
            btnCList.Focus()
        End If
    End Sub

    Private Sub btnCList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles btnCList.KeyPress
        '[Return]キーを押されたなら
        If e.KeyChar = Chr(13) Then
            e.Handled = True

            '[Tab]キーを押されたのと同じになる
            Me.txtSKamoku.Focus()
        End If
    End Sub

    ''' <summary>
    ''' txtDKamoku and txtCKamoku are not in this Enter chain.
    ''' </summary>
    Private Sub txtSKamoku_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSKamoku.KeyPress
        '[Return]キーを押されたなら
        If e.KeyChar = Chr(13) Then
            e.Handled = True

            '[Tab]キーを押されたのと同じになる
            Me.txtYosan.Focus()
        End If
    End Sub

    Private Sub txtYosan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYosan.KeyPress
        '[Return]キーを押されたなら
        If e.KeyChar = Chr(13) Then
            e.Handled = True

            '[Tab]キーを押されたのと同じになる
            Me.txtNarabi.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This ends the chain. From CheckBox1 the CheckedChanged handlers send focus to btnRegister.
    ''' </summary>
    Private Sub txtNarabi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNarabi.KeyPress
        '[Return]キーを押されたなら
        If e.KeyChar = Chr(13) Then
            e.Handled = True

            '[Tab]キーを押されたのと同じになる
            Me.CheckBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens a fixed web address with the system's default handler.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        '[FAQのページへ] が選択されたときの処理

        System.Diagnostics.Process.Start("http://jp.support.example")
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        '[遠隔サポート起動] が選択されたときの処理

        Dim prg As String = "C:\CALTARIO\enkaku.exe"
        System.IO.Path.GetFullPath(prg)

        ' A missing program only raises a warning. Otherwise Shell starts it with normal focus.
        If Not (System.IO.File.Exists(prg)) Then
            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", "遠隔サポートプログラム", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Shell(prg, AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Opened from frmMeisaiInput, the mode follows MKamokuKB. Otherwise it follows KB. False is
    ''' new mode and True is edit mode, and the first argument to VarButtonNameDesignationConversion
    ''' is 0 or 1 to match.
    ''' </summary>
    Private Sub frmKamokuSettingEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If FormName = "frmMeisaiInput" Then
            If Not MKamokuKB Then
                Call VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnNotRegister)
                Call FormInit()
            Else
                Call VarButtonNameDesignationConversion(1, 0, btnRegister, btnNextRegister, btnNotRegister)
                Call FormInitEdit()
            End If
        Else
            If Not KB Then
                Call VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnNotRegister)
                Call FormInit()
            Else
                Call VarButtonNameDesignationConversion(1, 0, btnRegister, btnNextRegister, btnNotRegister)
                Call FormInitEdit()
            End If
        End If

        ' Cleared on every load so that each opening of the form validates and saves once.
        EditLineFlg = False

    End Sub

    ''' <summary>
    ''' The two boxes act as a pair. Checking either one unchecks the other. Unchecking one does not
    ''' check the other, and saving reads only CheckBox1.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If Me.CheckBox1.Checked = True Then
            Me.CheckBox2.Checked = False
            Me.btnRegister.Focus()
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If Me.CheckBox2.Checked = True Then
            Me.CheckBox1.Checked = False
            Me.btnRegister.Focus()
        End If
    End Sub

    ''' <summary>
    ''' With the flag clear, validation errors or Cancel keep the form open. Yes saves and then
    ''' closes, and No closes without saving. A failed save is caught inside
    ''' RegisterMasterKoumokuEdit, so the form still closes.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim intRet As DialogResult

        If EditLineFlg = False Then     'within bug19405

            '「入力(編集)チェック」関数異常あり?
            If ErrorChecked() = False Then
                intRet = MessageBox.Show("登録しますか？", _
                                         "保存の確認", MessageBoxButtons.YesNoCancel, _
                                         MessageBoxIcon.Question)

                '「登録します」が選択された場合
                If intRet = DialogResult.Yes Then
                    '「入力(編集)チェック」関数(異常なし)が実行され、異常なしと判断された場合
                    Call RegisterMasterKoumokuEdit()
                ElseIf intRet = DialogResult.Cancel Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End If
        ' The shared name is changed before closing, so code that reads FormName afterwards sees
        ' this value.
        FormName = "frmMasterKoumokuInput"

        EditLineFlg = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Behaves like btnRegister up to the save, but it then readies the form for another item under
    ''' the same D and C numbers instead of closing. The names, the D and C labels, LoadedNumbers
    ''' and the lstShuushiKB selection are kept.
    ''' </summary>
    Private Sub btnNextRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextRegister.Click
        Dim iRet As DialogResult

        If EditLineFlg = False Then     'within bug19405
            If ErrorChecked() = False Then
                iRet = MessageBox.Show("登録しますか？", _
                                       "保存の確認", MessageBoxButtons.YesNoCancel, _
                                       MessageBoxIcon.Question)

                '「登録します」が選択された場合
                If iRet = DialogResult.Yes Then
                    '「入力(編集)チェック」関数(異常なし)が実行され、異常なしと判断された場合
                    Call RegisterMasterKoumokuEdit()
                ElseIf iRet = DialogResult.Cancel Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End If

        '画面項目の入力のクリア
        Me.txtSKamoku.Text = ""
        ' Only the S level inputs are cleared. The D and C choices carry over to the next entry.
        Me.txtNarabi.Text = ""
        Me.txtYosan.Text = ""

        Me.lblID.Text = ""
        Me.lblSID.Text = ""

        Me.CheckBox1.Checked = True
        Me.CheckBox2.Checked = False

        'ID番号の最大値に１加算
        Me.lblID.Text = CStr(FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM MasterKoumoku;", "MasterKoumoku", ""))
        Me.txtNarabi.Text = Me.lblID.Text

        'within bug18008
        KB = False

        'モードフラグの設定(新規登録)
        Call VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnNotRegister)

        '小科目入力テキストにフォーカスをセット
        Me.txtSKamoku.Focus()

    End Sub

    ''' <summary>
    ''' Closes without saving and leaves EditLineFlg as it is.
    ''' </summary>
    Private Sub btnNotRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotRegister.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True when input is rejected, after showing a message and focusing the field at
    ''' fault. Checks run in order and stop at the first numeric failure. An empty Narabi or Yosan
    ''' passes and is later saved as 0.
    ''' </summary>
    Private Function ErrorChecked() As Boolean
        Dim Flg As Boolean = False

        '「入力(編集)チェック」処理
        If Not Me.txtNarabi.Text = "" Then
            If IsNumeric(Me.txtNarabi.Text) = False Then    'データ型のエラー
                MessageBox.Show(InitErrorMsg(2), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNarabi.Focus()
                Flg = True
                Return Flg
            End If
            ' A value such as "-5" passes IsNumeric but is rejected here. Yosan has no such sign
            ' check, so a negative amount is accepted.
            If Strings.Left(Me.txtNarabi.Text, 1) = "-" Then
                MessageBox.Show(InitErrorMsg(3), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNarabi.Focus()
                Flg = True
                Return Flg
            End If
        End If

        If Not Me.txtYosan.Text = "" Then
            If IsNumeric(Me.txtYosan.Text) = False Then    'データ型のエラー
                MessageBox.Show(InitErrorMsg(2), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtYosan.Focus()
                Flg = True
                Return Flg
            End If
        End If

        ' When both D and C are missing, only the D message is shown. This branch falls through to
        ' the return below instead of returning early.
        If Me.lblDID.Text = "" Then
            MessageBox.Show(InitErrorMsg(9), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.btnDList.Focus()
            Flg = True
        ElseIf Me.lblCID.Text = "" Then
            MessageBox.Show(InitErrorMsg(9), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.btnCList.Focus()
            Flg = True
        Else
        End If

        ErrorChecked = Flg
    End Function

    ''' <summary>
    ''' Turns budget text into a number literal for SQL, with "" becoming "0". CDec parses the text
    ''' with the current culture and the result is written with the invariant culture, so "1,500"
    ''' under a Japanese culture becomes 1500 and the decimal separator in SQL is always a period.
    ''' </summary>
    Private Shared Function ToSqlNumber(ByVal text As String) As String
        If text = "" Then Return "0"
        Return CDec(text).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
