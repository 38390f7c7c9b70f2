''' <summary>
''' Lets the user create, edit or delete one FileLink record that ties a date, household, title and
''' memo to a file, and copies that file into a link folder. Load picks new or edit mode from
''' FormName2 and the KB or UpdateKB flag. In edit mode FormInitEdit reads the row by ID; in new
''' mode FormInit blanks the fields. RegisterFileLink inserts or updates the row through an
''' OleDbDataAdapter on the shared FOleDbconnection, then calls FileLinkCopy, which stores the file
''' under its record ID plus extension. The shared EditLineFlg decides whether closing asks to save,
''' and RegisterFailed reports a failed save back so the close or next-entry step stops.
''' </summary>
Public Class frmFileLinkEdit
    Inherits System.Windows.Forms.Form

    Private Shared ErrCode As ERRORMSG
    ''' <summary>
    ''' Shared across every instance of this form. True means the next close goes ahead without the
    ''' save prompt, and the Closing handler sets it back to False once a close proceeds.
    ''' </summary>
    Private Shared EditLineFlg As Boolean = False
    ''' <summary>
    ''' SQL text built by FormInitEdit to read the one record being edited.
    ''' </summary>
    Private Shared SelectText As String
    ''' <summary>
    ''' Set by RegisterFileLink when the insert or update throws. The register, next-entry and
    ''' closing handlers read it so they stay on the form instead of moving on.
    ''' </summary>
    Private RegisterFailed As Boolean

    ''' <summary>
    ''' Handled keeps the Enter character out of the date box, and focus moves to the
    ''' person-selection button, giving a keyboard path through the form.
    ''' </summary>
    Private Sub txtLinkDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLinkDate.KeyPress
        If e.KeyChar = vbCr Then '改行文字を検索
            e.Handled = True
            btnSelectHuman.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same Enter handling as the date box: from the title, focus jumps to the memo.
    ''' </summary>
    Private Sub txtTitle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTitle.KeyPress
        If e.KeyChar = vbCr Then '改行文字を検索
            e.Handled = True
            txtMemo1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Blanks the form for a new record and prefills today's date in short date format. Household
    ''' and house number are cleared unless FormName is "frmBelcho2"; in that case the boxes keep
    ''' whatever they already hold.
    ''' </summary>
    Private Sub FormInit()
        txtFileName.Text = ""
        txtLinkDate.Text = Date.Now.ToShortDateString
        txtMemo1.Text = ""
        txtTitle.Text = ""
        lblID.Text = ""
        lblDestinationFolder.Text = ""
        Select Case FormName
            Case "frmBelcho2"
            Case Else
                txtHousehold.Text = ""
                txtHouseNo.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' Clears every field, then loads the record to edit. The ID comes from SearchMstNo when
    ''' FormName is "frmBelcho2" and from ID otherwise, and it is joined into the SQL as a bare
    ''' number.
    ''' </summary>
    Private Sub FormInitEdit()
        txtFileName.Text = ""
        txtLinkDate.Text = ""
        txtMemo1.Text = ""
        txtTitle.Text = ""
        lblID.Text = ""
        lblDestinationFolder.Text = ""
        txtHousehold.Text = ""
        txtHouseNo.Text = ""

        Select Case FormName
            Case "frmBelcho2"
                SelectText = "SELECT FileLink.* FROM FileLink WHERE FileLink.ID=" & SearchMstNo & ""
            Case Else
                SelectText = "SELECT FileLink.* FROM FileLink WHERE FileLink.ID=" & ID & ""
        End Select
        Dim OleDbDatAdapter1 As OleDb.OleDbDataAdapter
        Dim mydataset1 As New System.Data.DataSet()
        'OleDbDatAdapter1にselect文と_cnを渡す。
        Try
            ' Fill opens the connection itself if it is closed. Only the first row of the result
            ' is shown, and when no row matches the fields stay blank.
            OleDbDatAdapter1 = New OleDb.OleDbDataAdapter(SelectText, FOleDbconnection)
            'dateset1に取得したデータテーブル(FileLink)をフィル
            OleDbDatAdapter1.Fill(mydataset1, "FileLink")
            If mydataset1.Tables("FileLink").DefaultView.Count <> 0 Then
                txtFileName.Text = mydataset1.Tables("FileLink").DefaultView(0).Item("FileName").ToString
                ' A null LinkDate becomes an empty string through ToString, so it shows as a blank
                ' date instead of reaching Date.Parse.
                If mydataset1.Tables("FileLink").DefaultView(0).Item("LinkDate").ToString = "" Then
                    txtLinkDate.Text = ""
                Else
                    txtLinkDate.Text = Date.Parse(mydataset1.Tables("FileLink").DefaultView(0).Item("LinkDate").ToString).ToShortDateString
                    ' Moving the calendar to the stored date can throw, for example for a date
                    ' outside the calendar's allowed range. That error is ignored so the text box
                    ' still shows the date.
                    Try
                        MonthCalendar1.SetDate(Date.Parse(mydataset1.Tables("FileLink").DefaultView(0).Item("LinkDate").ToString))
                    Catch ex As Exception
                    End Try
                End If
                txtMemo1.Text = mydataset1.Tables("FileLink").DefaultView(0).Item("Memo1").ToString
                txtTitle.Text = mydataset1.Tables("FileLink").DefaultView(0).Item("Title").ToString
                lblID.Text = mydataset1.Tables("FileLink").DefaultView(0).Item("ID").ToString
                txtHousehold.Text = mydataset1.Tables("FileLink").DefaultView(0).Item("Household").ToString
                txtHouseNo.Text = mydataset1.Tables("FileLink").DefaultView(0).Item("HouseNo").ToString
                lblDestinationFolder.Text = mydataset1.Tables("FileLink").DefaultView(0).Item("DestinationFolder").ToString
            End If
            'エラーの種類(エラーORスルー)
        Catch ex As Exception

            ' A read error is only reported. The form stays open with whatever fields were filled
            ' before the error.
            MessageBox.Show(ex.Message)
        Finally

            'nullでなければクローズする。
            If Not FOleDbconnection Is Nothing Then
                ' RegisterFileLink calls Open on this same connection, and Open throws if the
                ' connection is already open, so it is closed here after the read.
                FOleDbconnection.Close()
            End If
            'Disposeする。
            OleDbDatAdapter1.Dispose()
            mydataset1.Dispose()
        End Try
    End Sub

    Private Sub btnSelectHuman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectHuman.Click
        ' FormName is switched to this form's name before the search dialog opens. FormInit and
        ' FormInitEdit also read FormName, so after this click it no longer holds "frmBelcho2".
        OldNewBelieverNew = False
        FormName = "frmFileLinkEdit"
        Dim wkrefarencetext As String
        ' ReferenceText is saved here and put back after the dialog, so whatever the search dialog
        ' leaves in it is replaced by the value from before.
        wkrefarencetext = ReferenceText
        '新規ベリーバー登録あるかどうかのオプション
        Dim frmSearchHome1 As New frmSearchHome 'frmSearchHomeオブジェクトを生成
        ' Modal: this click waits until the search dialog closes.
        frmSearchHome1.ShowDialog(Me)
        frmSearchHome1.Dispose() '破棄
        ' If the shared connection has no data source after the dialog, it is set again by calling
        ' SetOleDbconnection.ConnectionText with "FileLink".
        If FOleDbconnection.DataSource = "" Then
            Call SetOleDbconnection.ConnectionText("FileLink")
        End If
        ReferenceText = wkrefarencetext

        txtTitle.Focus()
    End Sub

    ''' <summary>
    ''' Clears only the person fields; the rest of the record is untouched.
    ''' </summary>
    Private Sub btnHumanClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHumanClear.Click
        txtHousehold.Text = ""
        txtHouseNo.Text = ""
    End Sub

    ''' <summary>
    ''' Lets the user pick a file, starting in My Documents. Only OK writes the full path into
    ''' txtFileName, which RegisterFileLink later stores and copies.
    ''' </summary>
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        Dim ofd As New OpenFileDialog
        Dim strInitDir As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ofd.InitialDirectory = strInitDir
        ofd.FilterIndex = 2
        ofd.Title = "ファイルを選択してください。"
        If ofd.ShowDialog() = DialogResult.OK Then
            txtFileName.Text = ofd.FileName
        End If
        ofd.Dispose()
        btnRegister.Focus()
    End Sub

    ''' <summary>
    ''' Returns, as text, the value CommandDataSet.FormInitRMaxID gives for the Max(ID) query, and
    ''' RegisterFileLink uses it unchanged as the new row's ID. If the call throws, the error is
    ''' shown and the function returns Nothing.
    ''' </summary>
    Private Function FormInitMaxID() As String

        Try
            FormInitMaxID = CommandDataSet.FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM FileLink;", "FileLink", "FileLink").ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message, "最大値ID取得", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Saves the form to the FileLink table and then copies the linked file. The flag that chooses
    ''' the branch is UpdateKB when FormName2 is "frmBelcho2" and KB otherwise: False inserts, True
    ''' updates. Errors in either branch set RegisterFailed for the callers.
    ''' </summary>
    Private Sub RegisterFileLink()
        Dim bKB As Boolean
        Dim odaMenseki As OleDb.OleDbDataAdapter
        Dim DbMenseki As System.Data.DataSet
        RegisterFailed = False

        Select Case FormName2
            Case "frmBelcho2"
                bKB = UpdateKB
        Case Else
            bKB = KB
        End Select

        'データテーブルを作成
        DbMenseki = New System.Data.DataSet()
        ' The adapter is filled from the whole table so the row can be built as a DataRow with the
        ' table's schema. Update then sends the added or changed row through the command set up
        ' below.
        odaMenseki = New OleDb.OleDbDataAdapter _
                   ("SELECT * FROM FileLink", FOleDbconnection)

        If bKB = False Then
            Try
                ' The new ID is written to lblID first because both the new row and the later
                ' FileLinkCopy call read it from there.
                lblID.Text = FormInitMaxID()
                'インサートコマンドのインスタンスを生成
                odaMenseki.InsertCommand = New System.Data.OleDb.OleDbCommand _
                ("INSERT INTO FileLink(ID, LinkDate, HouseNo, Household, Title, Memo1, FileName, DestinationFolder) VALUES (?, ?, ?, ?, ?, ?, ?, ?);", FOleDbconnection)
                'InsertCommandコマンドのパラメータを設定
                odaMenseki.InsertCommand.CommandType = System.Data.CommandType.Text
                ' OleDb binds ? placeholders by position, not by name, so these Add calls must
                ' stay in the same order as the INSERT's column list. Each parameter takes its
                ' value from the DataRow column of the same name.
                odaMenseki.InsertCommand.Parameters.Add("@ID", OleDb.OleDbType.Numeric, 38, "ID")
                odaMenseki.InsertCommand.Parameters.Add("@LinkDate", OleDb.OleDbType.Date, 50, "LinkDate")
                odaMenseki.InsertCommand.Parameters.Add("@HouseNo", OleDb.OleDbType.Numeric, 38, "HouseNo")
                odaMenseki.InsertCommand.Parameters.Add("@Household", OleDb.OleDbType.VarChar, 50, "Household")
                odaMenseki.InsertCommand.Parameters.Add("@Title", OleDb.OleDbType.VarChar, 50, "Title")
                odaMenseki.InsertCommand.Parameters.Add("@Memo1", OleDb.OleDbType.VarChar, 50, "Memo1")
                odaMenseki.InsertCommand.Parameters.Add("@FileName", OleDb.OleDbType.VarChar, 255, "FileName")
                odaMenseki.InsertCommand.Parameters.Add("@DestinationFolder", OleDb.OleDbType.VarChar, 10, "DestinationFolder")

                'FOleDbconnectionを開く
                FOleDbconnection.Open()

                '行を追加
                odaMenseki.Fill(DbMenseki, "FileLink")

                Dim newMensekiRow As DataRow
                'テーブルに新しい行を追加
                newMensekiRow = DbMenseki.Tables("FileLink").NewRow()

                newMensekiRow("ID") = lblID.Text
                ' A date left blank or typed badly is stored as NULL instead of failing the save.
                If Not IsDate(txtLinkDate.Text) Then
                    newMensekiRow("LinkDate") = System.DBNull.Value
                Else
                    newMensekiRow("LinkDate") = Date.Parse(txtLinkDate.Text)
                End If
                ' An empty house number is stored as 0. Other text is converted by the HouseNo
                ' column type, so "12" becomes 12, and non-numeric text throws and fails the save.
                newMensekiRow("HouseNo") = IIf(txtHouseNo.Text = "", 0, txtHouseNo.Text)
                newMensekiRow("Household") = Trim(txtHousehold.Text)
                newMensekiRow("Title") = Trim(txtTitle.Text)
                newMensekiRow("Memo1") = Trim(txtMemo1.Text)
                newMensekiRow("FileName") = Trim(txtFileName.Text)
                ' DestinationFolder holds the file's extension, not a folder. For
                ' "C:\docs\plan.pdf" it gets ".pdf", which FileLinkCopy appends to the ID to name
                ' the copy. With no file it holds an empty string.
                If txtFileName.Text = "" Then
                    newMensekiRow("DestinationFolder") = ""
                Else
                    Dim wkString As String = System.IO.Path.GetExtension(Trim(txtFileName.Text))
                    If wkString Is Nothing Then
                        MessageBox.Show("ファイル名が不正です。", "ファイルチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtFileName.Focus()
                        If Not FOleDbconnection Is Nothing Then
                            FOleDbconnection.Close()
                        End If
                        ' Leaves before anything is written; the Finally block below still runs.
                        Exit Sub
                    End If
                    lblDestinationFolder.Text = wkString
                    newMensekiRow("DestinationFolder") = lblDestinationFolder.Text
                End If

                ' Adding the row marks it as Added, which is what makes Update run the
                ' InsertCommand for it.
                DbMenseki.Tables("FileLink").Rows.Add(newMensekiRow)
                'データベースへの反映       
                odaMenseki.Update(DbMenseki, "FileLink")

            Catch ex As Exception
                MessageBox.Show(ex.Message, "新規登録", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                RegisterFailed = True
            Finally
                'nullでなければクローズする。
                If Not FOleDbconnection Is Nothing Then
                    FOleDbconnection.Close()
                End If
            End Try
            ' The file is copied only when a path was given and the insert succeeded. The copy is
            ' named by the new ID, so ID 15 with ".pdf" gives 15.pdf in the link folder.
            If txtFileName.Text <> "" And Not RegisterFailed Then
                Call FileLinkCopy(Trim(txtFileName.Text), lblID.Text, lblDestinationFolder.Text)

            End If
        Else
            Try
                'アップデートコマンドのインスタンスを生成
                odaMenseki.UpdateCommand = New System.Data.OleDb.OleDbCommand _
                ("UPDATE FileLink SET LinkDate=?, HouseNo=?, Household=?, Title=?, Memo1=?, FileName=?, DestinationFolder=? WHERE (ID = ?);", FOleDbconnection)
                'アップデートコマンドのパラメータを設定
                odaMenseki.UpdateCommand.CommandType = System.Data.CommandType.Text
                odaMenseki.UpdateCommand.Parameters.Add("@LinkDate", OleDb.OleDbType.Date, 50, "LinkDate")
                odaMenseki.UpdateCommand.Parameters.Add("@HouseNo", OleDb.OleDbType.Numeric, 38, "HouseNo")
                odaMenseki.UpdateCommand.Parameters.Add("@Household", OleDb.OleDbType.VarChar, 50, "Household")
                odaMenseki.UpdateCommand.Parameters.Add("@Title", OleDb.OleDbType.VarChar, 50, "Title")
                odaMenseki.UpdateCommand.Parameters.Add("@Memo1", OleDb.OleDbType.VarChar, 50, "Memo1")
                odaMenseki.UpdateCommand.Parameters.Add("@FileName", OleDb.OleDbType.VarChar, 255, "FileName")
                odaMenseki.UpdateCommand.Parameters.Add("@DestinationFolder", OleDb.OleDbType.VarChar, 10, "DestinationFolder")

                ' @ID comes last because it fills the WHERE placeholder that follows the seven SET
                ' placeholders. It takes the row's current ID value, which is lblID.Text.
                odaMenseki.UpdateCommand.Parameters.Add("@ID", OleDb.OleDbType.Numeric, 38, "ID")
                'FOleDbconnectionを開く
                FOleDbconnection.Open()

                '行を追加
                odaMenseki.Fill(DbMenseki, "FileLink")

                Dim newMensekiRow As DataRow
                'テーブルに新しい行を追加
                newMensekiRow = DbMenseki.Tables("FileLink").Rows(0)
                If Not IsDate(txtLinkDate.Text) Then
                    newMensekiRow("LinkDate") = System.DBNull.Value
                Else
                    newMensekiRow("LinkDate") = Date.Parse(txtLinkDate.Text)
                End If
                newMensekiRow("HouseNo") = IIf(txtHouseNo.Text = "", 0, txtHouseNo.Text)
                newMensekiRow("Household") = Trim(txtHousehold.Text)
                newMensekiRow("Title") = Trim(txtTitle.Text)
                newMensekiRow("Memo1") = Trim(txtMemo1.Text)
                newMensekiRow("FileName") = Trim(txtFileName.Text)
                If txtFileName.Text = "" Then
                    newMensekiRow("DestinationFolder") = ""
                Else
                    Dim wkString As String = System.IO.Path.GetExtension(Trim(txtFileName.Text))
                    If wkString Is Nothing Then
                        MessageBox.Show("ファイル名が不正です。", "ファイルチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtFileName.Focus()
                        If Not FOleDbconnection Is Nothing Then
                            FOleDbconnection.Close()
                        End If
                        Exit Sub
                    End If
                    lblDestinationFolder.Text = wkString
                    newMensekiRow("DestinationFolder") = lblDestinationFolder.Text

                End If
                newMensekiRow("ID") = lblID.Text
                'データベースへの反映       
                odaMenseki.Update(DbMenseki, "FileLink")

            Catch ex As Exception
                MessageBox.Show(ex.Message, "更新処理", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                RegisterFailed = True
            Finally
                'nullでなければクローズする。
                If Not FOleDbconnection Is Nothing Then
                    FOleDbconnection.Close()
                End If
            End Try
            ' Here the copy runs whenever a file path is present. If a copy with that name already
            ' exists, FileLinkCopy asks before replacing it.
            If txtFileName.Text <> "" Then
                Call FileLinkCopy(Trim(txtFileName.Text), lblID.Text, lblDestinationFolder.Text)
            End If
        End If

        ' Errors while disposing are ignored, so they cannot turn a finished save into a failure
        ' message.
        Try
            'Disposeする。
            odaMenseki.Dispose()
            DbMenseki.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the source file into the link folder under the name strID &amp; DestinationFolder,
    ''' where DestinationFolder is the extension. It asks before replacing an existing copy.
    ''' </summary>
    Private Function FileLinkCopy(ByVal SourceFileName As String, ByVal strID As String, ByVal DestinationFolder As String)
        Dim key1 As String
        Dim strData As String
        Dim strPath As String

        ' The link folder sits on the same drive as the DataDir setting, named by its first letter
        ' (Mono's GetPathRoot knows no drive letters): "D:\…" gives "D:\CALTARIO\filelink\", and
        ' any C drive gives "C:\CALTARIO\filelink\".
        key1 = InitialValues.IniMDB_InitialValues("DataDir").ToString()
        If Microsoft.VisualBasic.Left(StrConv(key1, VbStrConv.Uppercase), 1) = "C" Then
            strPath = "C:\CALTARIO\filelink\"
        Else
            strPath = Microsoft.VisualBasic.Left(key1, 1) & ":" & "\CALTARIO\filelink\"
        End If

        ' Any folder or copy error is shown in a message.
        Try
            ' MkDir creates the folder when it is missing, so the copy below has somewhere to go.
            If System.IO.Directory.Exists(strPath) = False Then
                MkDir(strPath)
            End If

            strData = strPath & strID & DestinationFolder
            ' A new name is copied straight away. An existing one is replaced only if the user
            ' answers Yes; otherwise the old copy stays.
            If System.IO.File.Exists(strData) = False Then
                System.IO.File.Copy(SourceFileName, strData, True)
            Else
                If MessageBox.Show("既に存在しますが上書きしますか？", "ファイルコピー", _
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    System.IO.File.Copy(SourceFileName, strData, True)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ファイルコピー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function

    ''' <summary>
    ''' Opens the support web page in the default browser through the shell.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        '「使い方／FAQのページへ」を押した時の処理
        System.Diagnostics.Process.Start("http://jp.support-portal.example")

    End Sub

    ''' <summary>
    ''' Launches the remote support program from its fixed path, or warns when that file is not
    ''' there.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        '「遠隔サポートプログラムの起動」を押した時の処理
        'C:\CALTARIO\enkaku.exe　を起動する
        Dim myPath As String = "C:\CALTARIO\enkaku.exe"
        'myPathのファイルが存在しているか確かめる
        System.IO.Path.GetFullPath(myPath)
        If System.IO.File.Exists(myPath) = False Then
            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", "遠隔サポートプログラム", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            'Shell関数でプログラムを起動する
            Shell(myPath, AppWinStyle.NormalFocus)
        End If

    End Sub

    ''' <summary>
    ''' Chooses the mode when the form opens. FormName2 decides the flag: UpdateKB for "frmBelcho2",
    ''' KB otherwise. False gives new-entry captions (first argument 0) and a blank form; True gives
    ''' edit captions (1) and loads the record. Focus starts on the title for "frmBelcho2" and on
    ''' the date otherwise.
    ''' </summary>
    Private Sub frmFileLinkEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case FormName2
            Case "frmBelcho2"
                If UpdateKB = False Then
                    Call InitialValues_ButtonName.VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnEnd)
                    FormInit()
                Else
                    Call InitialValues_ButtonName.VarButtonNameDesignationConversion(1, 0, btnRegister, btnNextRegister, btnEnd)
                    FormInitEdit()
                End If
                txtTitle.Focus()

            Case Else ''登録の場合の初期設定
                If KB = False Then
                    Call InitialValues_ButtonName.VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnEnd)
                    FormInit()
                Else
                    Call InitialValues_ButtonName.VarButtonNameDesignationConversion(1, 0, btnRegister, btnNextRegister, btnEnd)
                    FormInitEdit()
                End If
                txtLinkDate.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Picking a day copies it into the date box in short date form and moves focus on, as Enter
    ''' does in that box.
    ''' </summary>
    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        txtLinkDate.Text = MonthCalendar1.SelectionRange.Start.ToShortDateString
        btnSelectHuman.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the displayed record by the ID in lblID after a Yes/No prompt. The prompt names the
    ''' record by its title, or by a generic phrase when the title is empty.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim DeleteName As String
        Dim Ret As DialogResult
        DeleteName = ""
        If txtTitle.Text = "" Then
            DeleteName = "表示されているデータ"
        Else
            DeleteName = txtTitle.Text
        End If
        Ret = MessageBox.Show(DeleteName & _
                        " の情報を削除しますか？", _
                        "削除処理", _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question)
        If Ret = DialogResult.Yes Then
            Try
                ' CommandDataSet.DeleteSearchCreate receives the DELETE with the ID appended as a
                ' number, plus the select text and table names. On error the form stays open.
                CommandDataSet.DeleteSearchCreate("DELETE FROM FileLink WHERE ID = " & lblID.Text & "", _
                                        "SELECT * FROM FileLink", "FileLink", "FileLink")
            Catch ex As Exception
                MessageBox.Show(ex.Message, "削除処理", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End Try
            ' Setting the flag before Close keeps the Closing handler from offering to save the
            ' record just deleted.
            EditLineFlg = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Asks, saves and closes. When EditLineFlg is already True, no prompt is shown and the form
    ''' just closes.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        If EditLineFlg = False Then
            Dim Ret As DialogResult
            Ret = MessageBox.Show("登録しますか？", _
                                           "保存の確認", _
                                           MessageBoxButtons.YesNoCancel, _
                                           MessageBoxIcon.Question)
            ' No closes without saving; Cancel or a failed save keeps the form open.
            Select Case Ret
                Case DialogResult.Yes
                    RegisterFileLink()
                    If RegisterFailed Then
                        Exit Sub
                    End If
                Case DialogResult.Cancel
                    Exit Sub
            End Select
        End If
        ' The flag is raised so the Closing handler does not ask a second time.
        EditLineFlg = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same save prompt as the register button, but after it the form is reset for another new
    ''' record instead of closing.
    ''' </summary>
    Private Sub btnNextRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextRegister.Click
        If EditLineFlg = False Then
            Dim Ret As DialogResult
            Ret = MessageBox.Show("登録しますか？", _
                                           "保存の確認", _
                                           MessageBoxButtons.YesNoCancel, _
                                           MessageBoxIcon.Question)
            Select Case Ret
                Case DialogResult.Yes
                    'データベースへの反映       
                    RegisterFileLink()
                    If RegisterFailed Then Exit Sub
                Case DialogResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Back to new-entry mode: captions as for a new record, and KB or UpdateKB set to False so
        ' the next RegisterFileLink inserts instead of updating.
        EditLineFlg = False
        Call InitialValues_ButtonName.VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnEnd)
        Select Case FormName2
            Case "frmBelcho2"
                UpdateKB = False
                FormInit()
                txtTitle.Focus()
            Case Else
                KB = False
                FormInit()
                txtLinkDate.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Closes without saving or asking.
    ''' </summary>
    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        EditLineFlg = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles every other way of closing, such as the window's close box. When EditLineFlg is
    ''' False it offers to save: Yes with a failed save, or Cancel, keeps the form open, and No
    ''' closes without saving.
    ''' </summary>
    Private Sub frmFileLinkEdit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If EditLineFlg = False Then
            Dim Ret As DialogResult
            Ret = MessageBox.Show("登録しますか？", _
                                           "保存の確認", _
                                           MessageBoxButtons.YesNoCancel, _
                                           MessageBoxIcon.Question)
            Select Case Ret
                Case DialogResult.Yes
                    RegisterFileLink()
                    If RegisterFailed Then e.Cancel = True : Exit Sub
                Case DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
        ' The flag is shared, so it is reset here and the next instance of this form prompts again
        ' on close.
        EditLineFlg = False
    End Sub
End Class
