' Edits the three file paths stored in the AcreBikou1 to AcreBikou3 columns of one Believer row,
' picked by the house number shown in lblHouseNo. On load the form fills its text boxes from that
' row; the select buttons fill them from a file dialog, and the display buttons open the named
' file. Saving goes through Register_Believer, reached either from the register button or from the
' closing handler. The shared EditLineFlg links these: once a button has already settled whether
' to save, it is set to True so the closing handler does not ask a second time.
Imports System.Data.OleDb

''' <summary>
''' EditLineFlg is Shared, so every open instance of this form sees one value; Load resets it to
''' False each time a form opens.
''' </summary>
Public Class frmBochimap

    '[ 編集行が変更されたか判断する為のフラグ ]
    Private Shared EditLineFlg As Boolean = False

    Private Sub txtFileName1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileName1.KeyPress
        ' Enter is marked handled so the text box does not act on it, and focus moves on; the
        ' chain runs txtFileName1, txtFileName2, txtFileName3, then the register button.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            txtFileName2.Focus()
        End If
    End Sub

    Private Sub txtFileName2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileName2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            txtFileName3.Focus()
        End If
    End Sub

    Private Sub txtFileName3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileName3.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            btnRegist.Focus()
        End If
    End Sub

    '[ フォームの初期化処理を行う ]
    Private Sub FormInit()

        ' The boxes are cleared first, so they stay empty if no row is found or the read fails,
        ' rather than keeping earlier text.
        txtFileName1.Text = ""
        txtFileName2.Text = ""
        txtFileName3.Text = ""

        Dim dataAdapter As OleDbDataAdapter
        Dim dataTable As DataSet

        '--
        '-- 信徒データの現在の信徒のカレントレコードを読み込む
        Try
            dataAdapter = New OleDbDataAdapter( _
              "SELECT * FROM Believer WHERE HouseNo = ?", objOleDbconnection)
            ' Val reads the leading number of the label text, so "12A" gives 12 and an empty label
            ' gives 0; the OLE DB parameter is matched by position to the single ? placeholder.
            dataAdapter.SelectCommand.Parameters.AddWithValue("HouseNo", Val(lblHouseNo.Text))

            dataTable = New DataSet()
            '--
            '-- 信徒データレコードに該当データが存在した場合
            dataAdapter.Fill(dataTable, "Believer")

            ' With no matching row the boxes stay empty; if several rows share the house number,
            ' only the first is shown.
            If dataTable.Tables("Believer").DefaultView.Count <> 0 Then
                ' ToString turns a DBNull column into an empty string, and Trim drops surrounding
                ' spaces from the stored value.
                txtFileName1.Text = Trim(dataTable.Tables("Believer").DefaultView(0).Item("AcreBikou1").ToString())
                txtFileName2.Text = Trim(dataTable.Tables("Believer").DefaultView(0).Item("AcreBikou2").ToString())
                txtFileName3.Text = Trim(dataTable.Tables("Believer").DefaultView(0).Item("AcreBikou3").ToString())
            End If

        Catch exc As Exception
            MessageBox.Show(exc.Message)
            ' The stored paths were not read, so saving from this form is turned off.
            btnRegist.Enabled = False
            ' Setting the flag also keeps the closing handler from offering to save values that
            ' were never loaded.
            EditLineFlg = True

        Finally
            ' The shared connection is closed whatever happened, so this form leaves it closed.
            If Not objOleDbconnection Is Nothing Then
                objOleDbconnection.Close()
            End If
            dataAdapter.Dispose()
            dataTable.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Each select handler opens the dialog in the user's Documents folder and lists only the five
    ''' image types in the filter; cancelling the dialog leaves the box unchanged.
    ''' </summary>
    Private Sub btnSelection1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelection1.Click


        '************************************************
        ' OpenFileDialogクラスのインスタンスを作成
        '************************************************
        Dim ofdpic As New OpenFileDialog

        '************************************************
        ' はじめのファイルルダイアログのフォルダ位置を指定する
        '************************************************
        'ドキュメントフォルダを指定
        ofdpic.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        '************************************************
        ' [ファイルの種類]に表示するフィルタ指定をする
        '************************************************
        ofdpic.Filter = "イメージファイル(*.gif;*.jpg;*.bmp;*.wmf;*.png)|" & _
            "*.gif;*.jpg;*.bmp;*.wmf;*.png"
        '************************************************
        ' ファイルダイアログに表示するタイトルを指定する。
        '************************************************
        ofdpic.Title = "画像を選択してください。"

        '************************************************
        ' [開く]ボタンを押されたら
        '************************************************
        If ofdpic.ShowDialog() = DialogResult.OK Then
            '************************************************
            ' 選択したファイル名をテキストボックスに設定する
            '************************************************
            txtFileName1.Text = ofdpic.FileName
        End If
        ' The dialog is disposed whether or not a file was chosen; focus then moves to the next
        ' select button, following the same order as the Enter chain.
        ofdpic.Dispose()

        btnSelection2.Focus()

    End Sub

    Private Sub btnSelection2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelection2.Click

        '************************************************
        ' OpenFileDialogクラスのインスタンスを作成
        '************************************************
        Dim ofdpic As New OpenFileDialog

        '************************************************
        ' はじめのファイルルダイアログのフォルダ位置を指定する
        '************************************************
        'ドキュメントフォルダを指定
        ofdpic.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        '************************************************
        ' [ファイルの種類]に表示するフィルタ指定をする
        '************************************************
        ofdpic.Filter = "イメージファイル(*.gif;*.jpg;*.bmp;*.wmf;*.png)|" & _
            "*.gif;*.jpg;*.bmp;*.wmf;*.png"
        '************************************************
        ' ファイルダイアログに表示するタイトルを指定する。
        '************************************************
        ofdpic.Title = "画像を選択してください。"

        '************************************************
        ' [開く]ボタンを押されたら
        '************************************************
        If ofdpic.ShowDialog() = DialogResult.OK Then
            '************************************************
            ' 選択したファイル名をテキストボックスに設定する
            '************************************************
            txtFileName2.Text = ofdpic.FileName
        End If
        ofdpic.Dispose()

        btnSelection3.Focus()

    End Sub

    Private Sub btnSelection3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelection3.Click

        '************************************************
        ' OpenFileDialogクラスのインスタンスを作成
        '************************************************
        Dim ofdpic As New OpenFileDialog

        '************************************************
        ' はじめのファイルルダイアログのフォルダ位置を指定する
        '************************************************
        'ドキュメントフォルダを指定
        ofdpic.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        '************************************************
        ' [ファイルの種類]に表示するフィルタ指定をする
        '************************************************
        ofdpic.Filter = "イメージファイル(*.gif;*.jpg;*.bmp;*.wmf;*.png)|" & _
            "*.gif;*.jpg;*.bmp;*.wmf;*.png"
        '************************************************
        ' ファイルダイアログに表示するタイトルを指定する。
        '************************************************
        ofdpic.Title = "画像を選択してください。"

        '************************************************
        ' [開く]ボタンを押されたら
        '************************************************
        If ofdpic.ShowDialog() = DialogResult.OK Then
            '************************************************
            ' 選択したファイル名をテキストボックスに設定する
            '************************************************
            txtFileName3.Text = ofdpic.FileName
        End If
        ofdpic.Dispose()

        btnRegist.Focus()

    End Sub

    Private Sub btnDisplay1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay1.Click
        ' An empty box is caught here before Process.Start; a name of only spaces gets through,
        ' and then the exception message is shown instead.
        If txtFileName1.Text = "" Then
            MessageBox.Show("ファイル名が選択されていません。" _
                            , "ファイルの表示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            ' Process.Start with a path opens the file in the program associated with its type, so
            ' a missing file or an unassociated type ends in the catch.
            System.Diagnostics.Process.Start(txtFileName1.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ファイルの表示", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Same handling as btnDisplay1_Click, for the second path.
    ''' </summary>
    Private Sub btnDisplay2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay2.Click
        If txtFileName2.Text = "" Then
            MessageBox.Show("ファイル名が選択されていません。" _
                            , "ファイルの表示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            System.Diagnostics.Process.Start(txtFileName2.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ファイルの表示", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Same handling as btnDisplay1_Click, for the third path.
    ''' </summary>
    Private Sub btnDisplay3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay3.Click
        If txtFileName3.Text = "" Then
            MessageBox.Show("ファイル名が選択されていません。" _
                            , "ファイルの表示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            System.Diagnostics.Process.Start(txtFileName3.Text.ToString())
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ファイルの表示", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    '
    ' 信徒データレコードを更新する
    Private Function Register_Believer() As Boolean
        Dim ErrFlg As Boolean = False
        Dim selectstr As String
        Dim updatestr As String
        Try
            ' The whole-table select and the table name are passed to
            ' CommandDataSet.UpdateSearchCreate together with the update statement.
            selectstr = "SELECT * FROM Believer"
            'Jpegファイル,PNGファイル,PDFファイル,Excelファイル,Wordファイルの場合
            updatestr = "UPDATE Believer " & _
                        "SET AcreBikou1='" + Replace(txtFileName1.Text, "'", "''") + "', AcreBikou2='" + Replace(txtFileName2.Text, "'", "''") + "', AcreBikou3='" + Replace(txtFileName3.Text, "'", "''") + "' " & _
                        "WHERE (HouseNo=" & Val(lblHouseNo.Text) & ");"

            ' A True result from UpdateSearchCreate is treated as failure and turned into ErrFlg =
            ' True.
            If CommandDataSet.UpdateSearchCreate(updatestr, selectstr, "Believer", "") = True Then
                ErrFlg = True
                Exit Try
            End If

        Catch exc As Exception
            MessageBox.Show(exc.Message, "更新処理", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ErrFlg = True
        End Try
        ' True means the update failed and its message was shown; False is the normal result.
        Return ErrFlg
    End Function

    ' フォームロード
    '
    Private Sub frmBochimap_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captions for the three paths come from InitialValues under the same keys as the column
        ' names.
        lblAcreBikou1.Text = InitialValues.IniBeliever_InitialValues("AcreBikou1").ToString
        lblAcreBikou2.Text = InitialValues.IniBeliever_InitialValues("AcreBikou2").ToString
        lblAcreBikou3.Text = InitialValues.IniBeliever_InitialValues("AcreBikou3").ToString

        ' The reset is needed because the flag is shared; a True left by a previously closed form
        ' would otherwise skip the save prompt in the closing handler.
        EditLineFlg = False

        FormInit()
        txtFileName1.Focus()

    End Sub


    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click

        ' Yes saves and closes unless the save fails; No closes without saving; Cancel leaves the
        ' form open with its edits.
        Select Case MessageBox.Show("登録しますか？", "保存の確認", _
            MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            Case System.Windows.Forms.DialogResult.Yes
                Try
                    ' On failure the message has already been shown by Register_Believer, and the
                    ' form stays open so the user can correct the paths.
                    If Register_Believer() = True Then
                        Exit Sub
                    End If

                Catch exc As Exception
                    Exit Sub
                End Try

            Case System.Windows.Forms.DialogResult.No

            Case System.Windows.Forms.DialogResult.Cancel
                Exit Sub

        End Select

        ' The flag is set before Close so the closing handler does not ask the same question
        ' again.
        EditLineFlg = True
        Close()

    End Sub

    Private Sub btnNotRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotRegister.Click

        ' Closing without saving; the flag suppresses the save prompt in the closing handler.
        EditLineFlg = True

        Me.Close()

    End Sub

    Private Sub frmBochimap_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' The flag is still False only when closing started somewhere other than the two buttons,
        ' such as the window's close box.
        If EditLineFlg = False Then
            Select Case MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case System.Windows.Forms.DialogResult.Yes
                    If Register_Believer() = True Then
                        ' Cancelling the close after a failed save keeps the typed paths on
                        ' screen.
                        e.Cancel = True
                        Exit Sub
                    End If

                Case System.Windows.Forms.DialogResult.No

                Case System.Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
        ' Set after the prompt so a further Closing for this form does not ask again.
        EditLineFlg = True
    End Sub

End Class
