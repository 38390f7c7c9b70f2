Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmItemSetting

    '初期処理（7行の項目・科目・口座と設計ファイルを空にする）
    Private Sub FormInit()
        ' The seven rows, indices 0 to 6, match the seven Item, KamokuID and KouzaID keys that
        ' RegisterInitialValues writes, numbered 1 to 7.
        For i = 0 To 6
            txtItem(i).Text = ""
            txtDKamoku(i).Text = ""
            txtCKamoku(i).Text = ""
            txtSKamoku(i).Text = ""
            lblKamokuID(i).Text = ""
            ' The combo box is unbound before Items.Clear, because a combo box's items cannot be
            ' cleared while a DataSource is set.
            cmbKouza(i).DataSource = Nothing
            cmbKouza(i).Items.Clear()
        Next i
        txtFileName.Text = ""
    End Sub

    '口座コンボデータセット（行ごとに別のリストを結び付ける）
    Private Sub forminitKouzakB()
        Dim MsDataAdapter As New OleDbDataAdapter
        Dim MsDataSet As New DataSet
        Dim MsOleDbSelectCmd As OleDbCommand = Nothing
        Dim Os As ArrayList
        Dim j As Long
        Try
            MsOleDbSelectCmd = New OleDbCommand("SELECT MasterKouza.* FROM MasterKouza ORDER BY MasterKouza.ID;", KOleDbconnection)
            MsDataAdapter.SelectCommand = MsOleDbSelectCmd

            MsDataAdapter.Fill(MsDataSet, "MasterKouza")

            ' Each combo box gets its own ArrayList. If every combo box were bound to one list
            ' under the form's BindingContext, choosing an account in one row would change it in
            ' every row.
            For i = 0 To 6
                Os = New ArrayList
                For j = 0 To MsDataSet.Tables("MasterKouza").DefaultView.Count - 1
                    ' Each MasterKouza row becomes a clsRyakushou with its short name and ID. The
                    ' ID goes through CInt, so a null or non-numeric ID throws and lands in the
                    ' Catch.
                    Os.Add(New clsRyakushou(MsDataSet.Tables("MasterKouza").DefaultView(j).Item("Ryakushou").ToString, CInt(MsDataSet.Tables("MasterKouza").DefaultView(j).Item("ID"))))
                Next j
                With cmbKouza(i)
                    .DisplayMember = "RyakushouName"
                    .ValueMember = "RyakushouId"
                    .DataSource = Os
                    ' This selects the first account. With an empty MasterKouza, index 0 is out of
                    ' range and throws, so the loop stops at the first row and the later rows stay
                    ' unbound.
                    .SelectedIndex = 0
                End With
            Next i
        Catch myException As Exception
            System.Windows.Forms.MessageBox.Show(myException.Message, "現金／銀行", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The shared connection is closed whether or not the fill succeeded.
            If Not KOleDbconnection Is Nothing Then
                KOleDbconnection.Close()
            End If
            If Not MsOleDbSelectCmd Is Nothing Then MsOleDbSelectCmd.Dispose()
            MsDataAdapter.Dispose()
            MsDataSet.Dispose()
        End Try
    End Sub

    '登録処理：7行の項目・科目ID・口座IDと設計ファイルをiniファイルへ書出す
    'FormInitDataSet が読むのと同じキー（KaikeiN…）に書く。失敗したら True を返し画面を閉じない。
    Private Function RegisterInitialValues() As Boolean
        ' The ini file sits in the SaraPath folder. WritePrivateProfileString creates the file or
        ' key if it is not there yet.
        Dim strIniFileName As String = SaraPath & "\caltario.ini"
        ' The cash book's number goes into every key name; for example, 2 gives the keys
        ' Kaikei2Item1 through Kaikei2KouzaID7. When it is 0 the seven rows are skipped, but the
        ' slip file name is still written.
        Dim intKaikei As Integer = KaikeiIniNo()

        Try
            If intKaikei <> 0 Then
                For i = 0 To 6
                    WritePrivateProfileString("Startup", "Kaikei" & CStr(intKaikei) & "Item" & CStr(i + 1), txtItem(i).Text, strIniFileName)
                    WritePrivateProfileString("Startup", "Kaikei" & CStr(intKaikei) & "KamokuID" & CStr(i + 1), lblKamokuID(i).Text, strIniFileName)
                    ' A row with no account selected writes an empty KouzaID, so any account
                    ' stored earlier for that row is cleared rather than kept.
                    If cmbKouza(i).SelectedValue Is Nothing Then
                        WritePrivateProfileString("Startup", "Kaikei" & CStr(intKaikei) & "KouzaID" & CStr(i + 1), "", strIniFileName)
                    Else
                        WritePrivateProfileString("Startup", "Kaikei" & CStr(intKaikei) & "KouzaID" & CStr(i + 1), CStr(cmbKouza(i).SelectedValue), strIniFileName)
                    End If
                Next i
            End If
            WritePrivateProfileString("Startup", "OriginalSlipFile", txtFileName.Text, strIniFileName)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "INIファイル書出し", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' True tells the caller the write failed, and the screen stays open. Only an exception
            ' from the loop reaches here.
            Return True
        End Try

        Return False
    End Function

End Class
