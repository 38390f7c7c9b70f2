' Handles a setup form for custom slip items laid out in seven rows, each with an item box, three
' Kamoku boxes, a Kamoku ID label and a Kouza combo, worked by per-row buttons whose last name
' character gives the row. Saving goes through RegisterInitialValues from both the Register button
' and the Closing event. The shared EditLineFlg makes sure the save prompt is asked once. Load
' clears the flag, the Register and skip buttons set it before closing, and Closing then skips its
' prompt and disposes conKouza.
Imports System.Data.OleDb

Partial Public Class frmItemSetting
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで作成されたコード "

    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents conKouza As System.Data.OleDb.OleDbConnection

#End Region

#Region "フォームイベント"
    ''' <summary>
    ''' Opens a fixed web address with the system's default handler.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim hyper As String = "http://www.vendor.example"
        System.Diagnostics.Process.Start(hyper)
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim strFilePath As String = "C:\CALTARIO\enkaku.exe"
        System.IO.Path.GetFullPath(strFilePath)
        ' If the remote support program is not found, a warning is shown and nothing runs;
        ' otherwise it is started with normal focus.
        If System.IO.File.Exists(strFilePath) Then
        Else
            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", "遠隔サポートプログラム", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Shell(strFilePath, AppWinStyle.NormalFocus)
    End Sub
#End Region

#Region "フォームイベント"
    '登録処理変数宣言部-------------------------------------------------------------

    Private Shared EditLineFlg As Boolean  '項目編集中かどうかを示すフラグ


    'フォームロードイベント----------------------------------------------------------
    Private Sub frmItemSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window title is prefixed with SuitouKaikeiName in brackets.
        Me.Text = "[" & SuitouKaikeiName & "]" & "オリジナル伝票項目設定"

        'イベント処理
        Call FormInitIndex()  'プロパティの初期値を設定する
        Call FormInit()  '初期処理
        Call forminitKouzakB()
        Call FormInitDataSet() 'dataset初期処理
        ' Cleared last because the flag is Shared, so a True value left by an earlier instance
        ' would otherwise let this one close without the save prompt.
        EditLineFlg = False  'フラグの初期化
    End Sub

    '検索ボタンクリックイベント------------------------------------------------------
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch1.Click, btnSearch2.Click, btnSearch3.Click, btnSearch4.Click, btnSearch5.Click, btnSearch6.Click, btnSearch7.Click
        ' Stores this form's name in the shared FormName before the search dialog is shown.
        FormName = "frmItemSetting"

        ' The last character of the button name is the row number, 1 to 7.
        Dim btnName As String = Microsoft.VisualBasic.Strings.Right(CType(sender, Button).Name, 1)
        Dim frmkeiriIkkatuKamokuSearch As New frmKeiriIkkatuKamoku

        With frmkeiriIkkatuKamokuSearch
            .lblIndex.Text = ""

            '入力対象テキストボックスを指定
            .lblIndex.Text = Microsoft.VisualBasic.Strings.Right(btnName, 1)

            .ShowDialog(Me)
            .Dispose()
        End With

        ' The txtItem array is zero-based, so index 3 after btnSearch3 is the fourth row's box and
        ' focus moves to the next row; row 7 has no next row, so Register gets focus.
        If btnName = "7" Then
            btnRegister.Focus()
        Else
            txtItem(Integer.Parse(btnName)).Focus()
        End If


    End Sub

    '行の行き先を無くすボタンクリックイベント-----------------------------------------------
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete1.Click, btnDelete2.Click, btnDelete3.Click, btnDelete4.Click, btnDelete5.Click, btnDelete6.Click, btnDelete7.Click
        Dim btnName As String = Microsoft.VisualBasic.Strings.Right(CType(sender, Button).Name, 1)

        ' For btnDelete3 the digit 3 gives index 2, the third row, whose texts and Kamoku ID are
        ' blanked and whose Kouza combo returns to its first entry.
        txtItem(Integer.Parse(btnName) - 1).Text = ""
        txtDKamoku(Integer.Parse(btnName) - 1).Text = ""
        txtCKamoku(Integer.Parse(btnName) - 1).Text = ""
        txtSKamoku(Integer.Parse(btnName) - 1).Text = ""
        lblKamokuID(Integer.Parse(btnName) - 1).Text = ""
        cmbKouza(Integer.Parse(btnName) - 1).SelectedIndex = 0

        If btnName = "7" Then
            btnRegister.Focus()
        Else
            txtItem(Integer.Parse(btnName)).Focus()
        End If
    End Sub

#Region "エクセルファイル選択処理"
    Private Sub btnSelectxls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectxls.Click
        Dim OpenFileDialog1 As New OpenFileDialog()

        OpenFileDialog1.InitialDirectory = xlsUserFilePath
        OpenFileDialog1.Filter = "エクセルファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
        OpenFileDialog1.Title = "あらかじめ設計されたExcelファイルを選択してください。"

        ' Only a confirmed choice replaces the file name; cancelling keeps the previous one.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFileName.Text = OpenFileDialog1.FileName
        End If
        OpenFileDialog1.Dispose()
        btnRegister.Focus()

    End Sub
#End Region

#Region "ファイル編集処理"
    '編集ボタンを押されたら、インポートされたExcelファイルを編集できる処理
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim ret As DialogResult
        If txtFileName.Text = "" Then
            ret = MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Try
                ' Opens the file with the application associated with its type; a failure such as
                ' a missing file is shown as a warning instead of propagating.
                System.Diagnostics.Process.Start(txtFileName.Text.ToString)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub
#End Region

#Region "初期設定登録処理(実行）"
    '登録処理------------------------------------------------------------------------
    '登録ボタンをクリック
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click

        ' With the flag already set, the form just closes.
        If EditLineFlg = True Then
            '何もする必要なし 

        Else
            Dim ret As DialogResult

            ret = MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If ret = DialogResult.Yes Then
                ' A True result from RegisterInitialValues keeps the form open; False, like
                ' answering No, falls through and closes.
                If RegisterInitialValues() = True Then
                    Exit Sub
                End If
            ElseIf ret = MsgBoxResult.Cancel Then
                Exit Sub
            End If

        End If

        ' Set before Close so the Closing handler does not ask again.
        EditLineFlg = True
        Me.Close()

    End Sub


    '「登録しない」ボタンクリックで、登録処理を飛ばして画面遷移する。
    Private Sub btnNotRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotRegister.Click
        EditLineFlg = True
        Me.Close()
    End Sub

    'フォームの閉じるをクリック
    Private Sub frmItemSetting_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The flag is still False when the user closes the window directly, so the same prompt is
        ' asked here; a True result from RegisterInitialValues or a Cancel answer cancels the
        ' close.
        If EditLineFlg = True Then
            '何もする必要なし 

        Else
            Dim mRet As DialogResult
            mRet = MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If mRet = MsgBoxResult.Yes Then
                If RegisterInitialValues() = True Then
                    e.Cancel = True
                    Exit Sub
                End If
            ElseIf mRet = MsgBoxResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        '変数の初期化
        EditLineFlg = True

        ' The connection is disposed on every close that goes ahead, and any error from that is
        ' ignored.
        Try
            Me.conKouza.Dispose()
        Catch ex As Exception
            '何もしない
        End Try

    End Sub
#End Region


#End Region

End Class
