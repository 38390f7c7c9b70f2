Imports System.IO

Partial Public Class frmCSV

    ''' <summary>
    ''' The cash-book columns in the order frmDisplayPreferences stores them: label i is shown
    ''' when KeiriColumnHeader(i + 1) is True.
    ''' </summary>
    Private Shared KeiriDisplayColumns() As String = {"通番", "仕訳日", "大科目番号", "中科目番号", "小科目番号", "大科目", "中科目", "小科目", "収入金額", "支出金額", "金額", "残高", "相手先番号", "相手先名", "取扱番号", "取扱", "備考1", "備考2", "備考3", "整理番号", "表示順", "連名1", "連名2", "連名3", "連名4", "連名5", "連名6"}

    'チェックリストボックスのチェックを表示画面の設定値に合わせる（出納帳のみ表示設定がある）
    Private Sub DisplayCheckedProperty()
        Dim i As Integer
        Dim j As Integer
        ' Only form ID "10", the cash book, has stored column display settings. For any other
        ' form, the list keeps its current checks.
        If Me.lblFormID.Text.ToString() <> "10" Then Exit Sub
        For i = 0 To CheckedListBox1.Items.Count - 1
            ' Each list item is matched by its label, and position j maps to setting
            ' KeiriColumnHeader(j + 1). For example, 仕訳日 at index 1 reads KeiriColumnHeader2. An
            ' item not found in the array (IndexOf gives -1) keeps its check state.
            j = Array.IndexOf(KeiriDisplayColumns, CheckedListBox1.Items(i).ToString())
            If j <> -1 Then
                ' The stored setting is converted with CBool, so it must hold a value CBool
                ' accepts, such as True or False.
                CheckedListBox1.SetItemChecked(i, CBool(InitialValues.IniKeiri_InitialValues("KeiriColumnHeader" & CStr(j + 1))))
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Each wrapper picks the database file from its setting plus the table name the filled rows
    ''' are kept under; the query is always ConStr.
    ''' </summary>
    Private Sub BelieverWriteCSV()
        WriteCheckedCSV(InitialValues.IniMDB_InitialValues("SaraFileName").ToString(), "Believer")
    End Sub

    Private Sub OldWriteCSV()
        WriteCheckedCSV(InitialValues.IniMDB_InitialValues("SaraFileName").ToString(), "Old")
    End Sub

    Private Sub NenkiWriteCSV()
        WriteCheckedCSV(InitialValues.IniMDB_InitialValues("SaraFileName").ToString(), "Oldprint")
    End Sub

    Private Sub GenzaiWriteCSV()
        WriteCheckedCSV(InitialValues.IniMDB_InitialValues("GenzaiFileName").ToString(), "Genzai")
    End Sub

    Private Sub AtenaWriteCSV()
        WriteCheckedCSV(InitialValues.IniMDB_InitialValues("AtenaFileName").ToString(), "Atena")
    End Sub

    Private Sub GakkiWriteCSV()
        ' This table name only labels the filled rows inside the DataSet; it does not change which
        ' query runs.
        WriteCheckedCSV(InitialValues.IniMDB_InitialValues("SaraFileName").ToString(), "月参り基礎情報CSV")
    End Sub

    Private Sub HoshiWriteCSV()
        WriteCheckedCSV(InitialValues.IniMDB_InitialValues("GenzaiFileName").ToString(), "GenzaiPrint")
    End Sub

    Private Sub OldCheckWriteCSV()
        WriteCheckedCSV(InitialValues.IniMDB_InitialValues("SaraFileName").ToString(), "Old")
    End Sub

    Private Sub KeiriWriteCSV()
        ' KOleDbCon goes in as the database file name, where the other wrappers pass a file name
        ' from settings.
        WriteCheckedCSV(KOleDbCon, "Meisai")
    End Sub

    Private Sub ScheduleWriteCSV()
        WriteCheckedCSV(InitialValues.IniMDB_InitialValues("SaraFileName").ToString(), "ScheduleInputDate")
    End Sub

    Private Sub MainScheduleWriteCSV()
        WriteCheckedCSV(InitialValues.IniMDB_InitialValues("SaraFileName").ToString(), "Schedule")
    End Sub

    ''' <summary>
    ''' Runs ConStr against the database file strMdbFile and writes the checked items of
    ''' CheckedListBox1, in the list's order, to the CSV file the user picks: one header line of
    ''' the item names, then one line per row with each value quoted. Every item name is the
    ''' alias of its column in ConStr.
    ''' </summary>
    Private Sub WriteCheckedCSV(ByVal strMdbFile As String, ByVal strTable As String)
        Dim sfdSaveFileDialog As SaveFileDialog
        Dim streamCSV As StreamWriter = Nothing
        Dim targetConnection As System.Data.OleDb.OleDbConnection = Nothing
        Dim objAdapter As System.Data.OleDb.OleDbDataAdapter = Nothing
        Dim dsCSV As New DataSet
        Dim strColumns As New ArrayList
        Dim i As Integer
        Dim i2 As Integer

        ' Checked before the save dialog opens, so the user is not asked for a file when no column
        ' is chosen.
        If CheckedListBox1.CheckedIndices.Count = 0 Then
            MessageBox.Show("書き出す項目を選択して下さい。", "CSVファイルの書き出し", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Try
            sfdSaveFileDialog = New SaveFileDialog
            sfdSaveFileDialog.FileName = "新しいファイル.CSV"
            sfdSaveFileDialog.InitialDirectory = "C:\"
            sfdSaveFileDialog.Filter = "CSVファイル(*.csv)|*.csv"
            sfdSaveFileDialog.Title = "保存先のファイルを選択してください"
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' and OverwritePrompt asks before replacing an existing file.
            sfdSaveFileDialog.RestoreDirectory = True
            sfdSaveFileDialog.OverwritePrompt = True
            sfdSaveFileDialog.CheckPathExists = True

            If (sfdSaveFileDialog.ShowDialog() = DialogResult.OK) Then
                Me.Cursor = Cursors.WaitCursor

                ' The connection is built from the file path for this export only and is disposed
                ' in Finally.
                targetConnection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strMdbFile & ";Persist Security Info=False")
                objAdapter = New System.Data.OleDb.OleDbDataAdapter(Me.ConStr, targetConnection)
                ' Fill opens and closes the connection itself and runs ConStr whatever the checked
                ' items are; the items only pick columns from its result.
                objAdapter.Fill(dsCSV, strTable)

                ' CheckedIndices is in ascending order, so the CSV columns follow the list's
                ' order, not the order of checking.
                For i = 0 To CheckedListBox1.CheckedIndices.Count - 1
                    strColumns.Add(CheckedListBox1.Items(CheckedListBox1.CheckedIndices(i)).ToString())
                Next

                ' False overwrites rather than appends, and text is written in Shift_JIS.
                streamCSV = New StreamWriter(sfdSaveFileDialog.FileName, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
                '見出し行
                For i = 0 To strColumns.Count - 1
                    If i > 0 Then streamCSV.Write(",")
                    streamCSV.Write(EncloseDoubleQuotesIfNeed(strColumns(i).ToString()))
                Next
                streamCSV.Write(vbNewLine)
                'データ行
                For i2 = 0 To dsCSV.Tables(strTable).DefaultView.Count - 1
                    For i = 0 To strColumns.Count - 1
                        If i > 0 Then streamCSV.Write(",")
                        ' Each value is looked up by the item's label as a column name, so a label
                        ' that is not a column in ConStr's result throws and lands in the Catch.
                        ' DBNull values print as empty text.
                        streamCSV.Write(EncloseDoubleQuotesIfNeed(dsCSV.Tables(strTable).DefaultView(i2)(strColumns(i).ToString()).ToString()))
                    Next
                    streamCSV.Write(vbNewLine)
                Next
                ' Set to Nothing after closing so Finally does not close the writer a second time.
                streamCSV.Close()
                streamCSV = Nothing

                Me.Cursor = Cursors.Default
                MessageBox.Show("終了しました。", "CSVファイルの書き出し", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' The wait cursor set before the work is restored here when any step fails.
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "CSVファイルの書き出しエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If Not streamCSV Is Nothing Then streamCSV.Close()
            If Not objAdapter Is Nothing Then objAdapter.Dispose()
            If Not targetConnection Is Nothing Then targetConnection.Dispose()
            ' The DataSet is always created, so it is disposed without a Nothing check.
            dsCSV.Dispose()
        End Try
    End Sub

End Class
