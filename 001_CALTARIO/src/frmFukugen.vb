' Restores application data from a user-chosen LZH backup through the unlha32 DLL, and also
' provides menu actions that open the help page and start a remote-support program. The restore
' button copies the chosen archive to a fixed working path, checks that the DLL loads and is idle,
' and extracts the archive into the data directory read from InitialValues. On success it runs a
' data-check program, waits for it to finish, then ends the process. LhaExtractArchive is a shared
' helper that performs the same checks but reports problems by throwing ApplicationException.
Imports System.Runtime.InteropServices
Imports System.IO
Partial Public Class frmFukugen

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    'メニューItem2クリック
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Starting a URL through Process.Start lets the shell open it in the default browser.
        System.Diagnostics.Process.Start("http://help.example")
    End Sub
    'メニューItem4クリック
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim cmd As String
        Dim full As String
        cmd = "C:\CALTARIO\enkaku.exe"
        full = System.IO.Path.GetFullPath(cmd)
        If Not System.IO.File.Exists(full) Then
            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", "遠隔サポートプログラム", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            ' Shell returns as soon as the program starts and does not wait for it to exit.
            Shell(cmd, AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Without an explicit CharSet, these declarations marshal strings as ANSI. Any failure to load
    ''' the DLL appears as an exception on the first call.
    ''' </summary>
    <DllImport("unlha32")> _
    Private Shared Function UnlhaGetVersion() As UInt16
    End Function
    <DllImport("unlha32")> _
        Private Shared Function UnlhaGetRunning() As Boolean
    End Function
    <DllImport("unlha32")> _
         Private Shared Function UnlhaCheckArchive(ByVal szFileName As String, ByVal iMode As Int32) As Boolean
    End Function
    <DllImport("unlha32")> _
        Private Shared Function Unlha(ByVal hwnd As Int32, ByVal szCmdLine As String, ByVal szOutput As String, ByVal dwSize As Int32) As Int32
    End Function
    'Lha解凍用
    Public Shared Sub LhaExtractArchive(ByVal archiveFile As String, ByVal extractDir As String)
        'ファイルが存在しないときは、例外を発生させる
        If Not File.Exists(archiveFile) Then _
            Throw New ApplicationException("ファイルが見つかりません")
        ' The version call serves as a load probe, so a missing DLL becomes a clear
        ' ApplicationException instead of a DllNotFoundException later.
        Try
            Dim ver As UInt16 = UnlhaGetVersion()
            Console.WriteLine("バージョン：{0}", ver)
        Catch
            Throw New ApplicationException("Unlha32.dllがインストールされていません")
        End Try
        If UnlhaGetRunning() Then
            Throw New ApplicationException("DLLが動作中")
        End If
        '圧縮ファイルかどうか調べる
        If Not UnlhaCheckArchive(archiveFile, 0) Then
            Throw New ApplicationException("対応書庫ではありません")
        End If
        '空白がある時は""で囲む(ファイル名)
        If archiveFile.IndexOf(" "c) > 0 Then
            archiveFile = """" & archiveFile & """"
        End If

        '後ろに\が無ければ追加する
        If Not extractDir.EndsWith("\") Then
            extractDir &= "\"
        End If
        '抽出先フォルダに空白がある時は""で囲む
        If extractDir.IndexOf(" "c) > 0 Then
            extractDir = """" & extractDir & """"
        End If

        '解凍する
        Dim cmdLine As String = String.Format("x {0} {1} *", archiveFile, extractDir)
        ' A zero window handle, null buffer and zero size mean no owner window and no output text
        ' is returned. Any nonzero result is treated as failure.
        Dim ret As Int32 = Unlha(0, cmdLine, Nothing, 0)
        If ret <> 0 Then
            Throw New ApplicationException("書庫の展開に失敗しました")

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        ' The old working copy is deleted first, even if the user then cancels the dialog.
        If System.IO.File.Exists("c:\caltario\backup.lzh") Then
            System.IO.File.Delete("c:\caltario\backup.lzh")
        End If
        Dim ret As Long
        Dim fn As String
        Dim ofd As OpenFileDialog = Nothing
        Try

            ofd = New OpenFileDialog()

            '[ファイルの種類]に表示される選択肢を指定する
            ofd.Filter = "沙羅バックアップファイル (*.lzh)|*.lzh"
            'タイトルを設定する
            ofd.Title = "ファイルを選択してください。"
            ofd.ShowDialog()

            ' The ShowDialog result is ignored, so an empty FileName is what detects a cancel.
            If ofd.FileName = "" Then
                Exit Sub

            End If
            fn = ofd.FileName
            ' Overwriting lets the fixed archive path in the command below always name the file
            ' just chosen.
            System.IO.File.Copy(fn, "C:\caltario\backup.lzh", True)
            Dim cmd As String
            Dim path As String
            'UNLHA32を使えるようにする
            Try
                Dim ver2 As UInt16 = UnlhaGetVersion()
                Console.WriteLine("バージョン：{0}", ver2)
            Catch
                MessageBox.Show("Unlha32.dllが見つかりません。" & vbCr & "[http://downloads.example/dlfile/ULH3198B.EXE]より[Unlha32.dll]をダウンロードして下さい。", "DLL存在チェック", MessageBoxButtons.OK, MessageBoxIcon.Question)
                Me.Cursor = Cursors.Default
                Exit Sub


            End Try
            ' This exception reaches the outer Catch and produces the generic failure message.
            If UnlhaGetRunning() Then
                Throw New ApplicationException("DLLが動作中")
            End If
            path = InitialValues.IniMDB_InitialValues("DataDir").ToString & "\"
            cmd = "x -c -m c:\caltario\backup.lzh """ & path & """"

            ret = Unlha(0, cmd, Nothing, 0)
            Me.Cursor = Cursors.Default
            If ret = 0 Then
                If Not File.Exists("C:\CALTARIO\SaraRegKey\SaraRegKey.exe") Then
                    MessageBox.Show("データチェックプログラムがインストールされていません。", "データベース最適化", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Else
                    ' Passing True makes Shell block until the checker exits, so the restart
                    ' message appears only afterwards.
                    Shell("C:\CALTARIO\SaraRegKey\SaraRegKey.exe", AppWinStyle.NormalFocus, True)
                End If
                ' The End after this message terminates the whole process at once, which is why
                ' the user is told to restart.
                MessageBox.Show("終了しました。沙羅を再起動してください。", "バックアップ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End
            Else
                MessageBox.Show("復元に失敗しました。", "バックアップ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("復元に失敗しました。保存先を変更してください。")
        Finally
            ' The Finally block also runs on the Exit Sub paths, so the dialog is disposed in
            ' every case.
            If ofd IsNot Nothing Then
                ofd.Dispose()
            End If
        End Try

    End Sub
End Class
