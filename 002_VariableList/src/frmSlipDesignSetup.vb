''' <summary>
''' Form for choosing three Excel design files, opening any of them for editing, and saving their
''' paths to an ini file. On load, the three select buttons and three edit buttons are put into
''' shared arrays and wired to two common handlers. Each handler finds its row from the last
''' character of the clicked button's Name. FormInit fills the text boxes from InitialValues using
''' the same three keys that btnRegist_Click later writes under the Startup section, after which the
''' form closes.
''' </summary>
Public Class frmSlipDesignSetup
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' The arrays are Shared, so they belong to the class rather than to one form; each Load
    ''' overwrites all three slots with the buttons of the form being loaded.
    ''' </summary>
    Private Shared btnSelectxls(2) As Button
    Private Shared btnEdit(2) As Button

    ''' <summary>
    ''' Pressing Enter in a path box moves focus to the select button on the same row instead of
    ''' being treated as a typed key.
    ''' </summary>
    Private Sub txtFileName1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileName1.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True ''ビープ音を消す
            btnSelectxls1.Focus()
        End If
    End Sub
    Private Sub txtFileName2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileName2.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True ''ビープ音を消す
            btnSelectxls2.Focus()
        End If
    End Sub
    Private Sub txtFileName3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileName3.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True ''ビープ音を消す
            btnSelectxls3.Focus()
        End If
    End Sub
    '**********************************************************************
    '処理名：画面初期化処理
    '
    '処理概要：画面初期化を行う
    '引数    ：なし
    '戻り値  ：なし
    '**********************************************************************
    Private Sub FormInit()
        ' The keys read here match the keys written in btnRegist_Click, so a saved path reappears
        ' when the form is next opened.
        txtFileName1.Text = InitialValues.IniSara_InitialValues("FilePathReceivingSlip").ToString 'あらかじめ設計されたExcelファイルを選択
        txtFileName2.Text = InitialValues.IniSara_InitialValues("FilePathDisbursementSlip").ToString 'あらかじめ設計されたExcelファイルを選択
        txtFileName3.Text = InitialValues.IniSara_InitialValues("FilePathReceipt").ToString 'あらかじめ設計されたExcelファイルを選択

    End Sub

    ''' <summary>
    ''' メニュー項目をクリックされた際に処理を行います。
    ''' </summary>
    ''' <param name="sender">イベントの発生元</param>
    ''' <param name="e">イベントの内容</param>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        'PDFファイルを起動（保存済ファイルを開く[Adobe Reader必須]）
        Dim FilePath As String = "C:\CALTARIO\pdf\keirisarakansu.pdf"
        Dim FullPath As String = System.IO.Path.GetFullPath(FilePath)

        ''//存在チェック
        If System.IO.File.Exists(FilePath) = True Then
            ' Starting a document path opens it in the program associated with its file type; if
            ' the file is absent, the menu item does nothing.
            System.Diagnostics.Process.Start(FilePath)
        End If

    End Sub

    Private Sub frmSlipDesignSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        btnSelectxls(0) = btnSelectxls1
        btnSelectxls(1) = btnSelectxls2
        btnSelectxls(2) = btnSelectxls3

        btnEdit(0) = btnEdit1
        btnEdit(1) = btnEdit2
        btnEdit(2) = btnEdit3

        Dim lngCnt As Integer
        For lngCnt = 0 To 2
            ' The handlers are attached here rather than with Handles, so one method serves all
            ' three rows.
            AddHandler btnSelectxls(lngCnt).Click, AddressOf Me.btnSelectxls_Click
            AddHandler btnEdit(lngCnt).Click, AddressOf Me.btnEdit_Click
        Next

        ' Runs after the button arrays are filled, so the saved paths appear before focus is set.
        FormInit()        'フォーム初期化

        btnSelectxls1.Focus()
    End Sub
    Private Sub btnSelectxls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim cOpenFileDig As New OpenFileDialog

        ' The dialog starts in the folder held in xlsFilePath and lists only .xls and .xlsx files.
        cOpenFileDig.InitialDirectory = xlsFilePath
        cOpenFileDig.Filter = "エクセルファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
        cOpenFileDig.Title = "あらかじめ設計されたExcelファイルを選択してください。"

        'ダイアログを表示する
        If cOpenFileDig.ShowDialog() = DialogResult.OK Then
            ''ファイル名を取出し。
            Dim selName As String = cOpenFileDig.FileName
            ' The row is taken from the button name's last character: "btnSelectxls2" gives "2",
            ' which fills txtFileName2 and moves focus to btnSelectxls3. Renaming a button so it
            ' no longer ends in 1, 2 or 3 means no row is updated.
            Dim flgNum As String = Microsoft.VisualBasic.Right(CType(sender, System.Windows.Forms.Button).Name, 1)
            If flgNum = "1" Then
                txtFileName1.Text = selName
                btnSelectxls2.Focus()
            ElseIf flgNum = "2" Then
                txtFileName2.Text = selName
                btnSelectxls3.Focus()
            ElseIf flgNum = "3" Then
                txtFileName3.Text = selName
                ' After the third file is chosen, focus moves to the register button as the
                ' natural next step.
                btnRegist.Focus()
            End If

        End If
        ' The dialog is disposed whether the user chose a file or cancelled.
        cOpenFileDig.Dispose()

    End Sub

    ''' <summary>
    ''' The row is found from the clicked button's Name, the same way as in btnSelectxls_Click.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '選択されてる伝票に応じてファイルを探し、編集ボタンが押された時に選択ファイルの編集画面へ遷移するように変更いたします。2007. 8.15
        '選択されているのが入金伝票ならば入金ファイルを開いて、出金伝票なら出金伝票ファイルを開く。
        Dim flgNum As String = Microsoft.VisualBasic.Right(CType(sender, System.Windows.Forms.Button).Name, 1)

        ' An empty path shows a notice. Otherwise the path is started with its associated program,
        ' and any exception from that, such as a missing file, is shown as a warning message.
        Try
            If flgNum = "1" Then
                If txtFileName1.Text = "" Then
                    System.Windows.Forms.MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Else
                    System.Diagnostics.Process.Start(txtFileName1.Text.ToString)
                End If

            ElseIf flgNum = "2" Then
                If txtFileName2.Text = "" Then
                    System.Windows.Forms.MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Else
                    System.Diagnostics.Process.Start(txtFileName2.Text.ToString)
                End If
            ElseIf flgNum = "3" Then
                If txtFileName3.Text = "" Then
                    System.Windows.Forms.MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Else
                    System.Diagnostics.Process.Start(txtFileName3.Text.ToString)
                End If
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "設計ファイルの編集", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click

        Dim Ans As Int32
        ' Yes saves and closes, No closes without saving, and Cancel leaves the form open.
        Ans = MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If Ans = DialogResult.Yes Then
            ' If writing fails, the exception is caught and the form still closes.
            Try
                'INIファイルに書き込む
                Dim strPath As String = SaraPath & "\caltario.ini"
                ' Each box's text is written to the Startup section of caltario.ini in the
                ' SaraPath folder, including empty text.
                WritePrivateProfileString("Startup", "FilePathReceivingSlip", txtFileName1.Text, strPath.ToString)
                WritePrivateProfileString("Startup", "FilePathDisbursementSlip", txtFileName2.Text, strPath.ToString)
                WritePrivateProfileString("Startup", "FilePathReceipt", txtFileName3.Text, strPath.ToString)
            Catch ex As Exception


            End Try
        ElseIf Ans = DialogResult.Cancel Then
            ' Returns before Me.Close, so Cancel keeps the form open with its current entries.
            Exit Sub
        End If


        'メニュー[画面]へ戻る
        Me.Close()

    End Sub

End Class
