' Builds a backup archive of the application's data. On the button click it reads the data file
' names from the initial-values settings, asks where to save, and checks that the unlha32 DLL
' loads and is idle. It then adds the database files, the ini and xml files and three data folders
' to one LZH archive, one DLL call at a time. Each call's return code is Or-ed into one value that
' picks the final message, and the form closes afterwards. On load, a copy of the DLL is put in
' the system folder if none is there, and two menu handlers open the support page and start a
' remote support program.
Option Explicit On 

Imports System.IO
Imports System.Runtime.InteropServices
Imports CALTARIO.InitialValues
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports vbReport
Imports GrapeCity.Win.Input.Design
Imports GrapeCity.Win.Input
Public Class SaraSave

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        '初期化後の処理を InitComponent() 呼び出しの後に追加します。

    End Sub

    '2006.03.02 Add Start 使い方/FAQのページへ表示
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        ' Process.Start hands the address to the shell, which opens it with the default handler
        ' for web addresses, normally the browser.
        System.Diagnostics.Process.Start("http://support.example")

    End Sub

    '2006.03.02 Add Start 遠隔サポートプログラムの起動
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click

        ' The remote support program is looked for only at this fixed install path; if the file is
        ' absent the user gets a warning and nothing is started.
        Dim execfilename As String = "C:\CALTARIO\enkaku.exe"
        System.IO.Path.GetFullPath(execfilename)

        If System.IO.File.Exists(execfilename) Then
            ' NormalFocus shows the started program in a normal window and gives it the focus;
            ' Shell returns without waiting for it to end.
            Shell(execfilename, AppWinStyle.NormalFocus)
        Else
            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", "遠隔サポートプログラム", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Declare Function Unlha Lib "unlha32" (ByVal hWindows As Long, _
    <MarshalAs(UnmanagedType.LPStr)> ByVal CmdLine As String, <MarshalAs(UnmanagedType.LPStr)> ByVal Console As String, ByVal size As Long) As Long

    ''' <summary>
    ''' Counts bytes in code page 932 (Shift_JIS), where ASCII characters take one byte and
    ''' full-width Japanese characters take two, so "A" followed by one kanji gives 3.
    ''' </summary>
    Private Shared Function LenB(ByVal str As String) As Integer

        Return System.Text.Encoding.GetEncoding(932).GetByteCount(str)

    End Function

    ' 圧縮、解凍プログラム"Unlha32.dll"の(一部の)関数　宣言
    <DllImport("unlha32", EntryPoint:="UnlhaGetVersion")> _
    Private Shared Function UnlhaGetVersion() As UInt16
    End Function

    ''' <summary>
    ''' True while the DLL is busy with another operation; the click handler checks this before the
    ''' first archive call and aborts if it is set.
    ''' </summary>
    <DllImport("unlha32", EntryPoint:="UnlhaGetRunning")> _
    Private Shared Function UnlhaGetRunning() As Boolean
    End Function

    <DllImport("unlha32", EntryPoint:="UnlhaCheckArchive")> _
    Private Shared Function UnlhaCheckArchive(ByVal szFileName As String, ByVal iMode As Integer) As Boolean
    End Function

    ''' <summary>
    ''' The calls in Button3_Click pass Integer literals for the window handle and size, so overload
    ''' resolution prefers this Integer declaration over the Long one declared with Declare.
    ''' </summary>
    <DllImport("unlha32", EntryPoint:="Unlha")> _
    Private Shared Function Unlha(ByVal hwnd As Integer, ByVal szCmdLine As String, ByVal szOutput As String, ByVal dwSize As Integer) As Integer
    End Function

    ''' <summary>
    ''' New String(30) gives 31 slots, indices 0 to 30, one for each assignment in indexSet; being
    ''' Shared, every instance reads the names left by the most recent indexSet call.
    ''' </summary>
    Private Shared MDBFileName() As String = New String(30) {}

    ''' <summary>
    ''' Copies each data file name from the settings into its fixed slot. Slots 0 to 13 are archived
    ''' on every backup, slots 14 to 30 only as AccountingNoCount allows. Called at the start of
    ''' each backup click, so settings changed since the form opened are used.
    ''' </summary>
    Private Shared Function indexSet() As Boolean

        MDBFileName(0) = IniMDB_InitialValues("AtenaFileName").ToString
        MDBFileName(1) = IniMDB_InitialValues("CSVFileName").ToString
        MDBFileName(2) = IniMDB_InitialValues("FileLinkFileName").ToString
        MDBFileName(3) = IniMDB_InitialValues("GenzaiFileName").ToString
        MDBFileName(4) = IniMDB_InitialValues("IEFileName").ToString
        MDBFileName(5) = IniMDB_InitialValues("KeiriRenumberFileName").ToString
        MDBFileName(6) = IniMDB_InitialValues("MiraiFileName").ToString
        MDBFileName(7) = IniMDB_InitialValues("SaraFileName").ToString
        MDBFileName(8) = IniMDB_InitialValues("UnPaymentFileName").ToString
        MDBFileName(9) = IniMDB_InitialValues("SqldataFileName").ToString
        MDBFileName(10) = IniMDB_InitialValues("ZaisanFileName").ToString
        ' Slots 11 to 13 are the first accounting files and go into every archive; together with
        ' the slots from 14 added by the Select Case, the count of accounting files stored equals
        ' AccountingNoCount when that value is handled.
        MDBFileName(11) = IniMDB_InitialValues("KeiriFileName").ToString
        MDBFileName(12) = IniMDB_InitialValues("KeiriAFileName").ToString
        MDBFileName(13) = IniMDB_InitialValues("KeiriBFileName").ToString
        MDBFileName(14) = IniMDB_InitialValues("KeiriCFileName").ToString
        MDBFileName(15) = IniMDB_InitialValues("KeiriDFileName").ToString
        MDBFileName(16) = IniMDB_InitialValues("KeiriEFileName").ToString
        MDBFileName(17) = IniMDB_InitialValues("KeiriFFileName").ToString
        MDBFileName(18) = IniMDB_InitialValues("KeiriGFileName").ToString
        MDBFileName(19) = IniMDB_InitialValues("KeiriHFileName").ToString
        MDBFileName(20) = IniMDB_InitialValues("KeiriIFileName").ToString
        MDBFileName(21) = IniMDB_InitialValues("KeiriJFileName")
        MDBFileName(22) = IniMDB_InitialValues("KeiriKFileName")
        MDBFileName(23) = IniMDB_InitialValues("KeiriLFileName")
        MDBFileName(24) = IniMDB_InitialValues("KeiriMFileName")
        MDBFileName(25) = IniMDB_InitialValues("KeiriNFileName")
        MDBFileName(26) = IniMDB_InitialValues("KeiriOFileName")
        MDBFileName(27) = IniMDB_InitialValues("KeiriPFileName")
        MDBFileName(28) = IniMDB_InitialValues("KeiriQFileName")
        MDBFileName(29) = IniMDB_InitialValues("KeiriRFileName")
        MDBFileName(30) = IniMDB_InitialValues("KeiriSFileName")

    End Function

    Private SaveFG As Boolean


    Private Sub SaraSave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Cleared each time the form loads.
        SaveFG = False
        Dim strUnlha32dllPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.System).ToString & "\UNLHA32.DLL"
        If Not System.IO.File.Exists(strUnlha32dllPath) Then
            ' The DllImport declarations load "unlha32" by name, so a copy is placed in the system
            ' folder when none is there. The True argument allows overwriting. Without the source
            ' or the rights to the system folder no copy is made, and the DLL check of the backup
            ' tells the user.
            Try
                System.IO.File.Copy("C:\CALTARIO\UNLHA32.DLL", strUnlha32dllPath, True)
            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The whole backup runs on the UI thread, so the form stays unresponsive from the dialog's OK
    ''' until the last Unlha call returns.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Runs before the dialog, so the name table is refreshed even when the user then cancels;
        ' its return value is not used.
        Call indexSet()

        ' Any exception below, for example a non-numeric AccountingNoCount or the busy check,
        ' lands in the Catch, which resets the cursor and shows a generic failure. The proposed
        ' file name joins year, month, day, hour and minute with no padding or separators, so its
        ' length varies.
        Try

            '============================================================================
            '   SaveFileDialogクラスのインスタンスを作成
            '============================================================================
            Dim sfd As New SaveFileDialog()

            '*****************************************************************************
            '
            '   [ 保存 ]ダイアログボックスのプロパティを設定する
            '
            '*****************************************************************************
            '============================================================================
            '   [ファイルの種類]で表示される選択肢を指定する
            '       [すべてのファイル]が選択されているとき、実際に表示されるファイルは、
            '       フィルタプロパティでさらに制限される。
            '============================================================================
            sfd.FileName = "SaraData" & Now.Year & Now.Month & Now.Day & Now.Hour & Now.Minute & ".lzh"
            '============================================================================
            '   [保存]ダイアログボックスを開くフォルダを指定する
            '============================================================================
            sfd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            '============================================================================
            '   ファイルの種類を設定する
            '============================================================================
            sfd.Filter = "圧縮ファイル(*.lzh)|*.lzh"
            '============================================================================
            '   ダイアログのタイトルを指定する
            '============================================================================
            sfd.Title = "保存先のファイルを選択してください"
            '============================================================================
            '   ダイアログボックスを閉じる前に現在のディレクトリを復元するようにする
            '============================================================================
            sfd.RestoreDirectory = True
            '============================================================================
            '   既に存在するファイル名を指定したとき警告低下する
            '   デフォルトでTrueなので指定する必要はない
            '============================================================================
            sfd.OverwritePrompt = True
            '============================================================================
            '   存在しないパスが指定されたとき警告を表示する
            '   デフォルトでTrueなので指定する必要はない
            '============================================================================
            sfd.CheckPathExists = True
            '*****************************************************************************
            '
            '   [ 保存 ]ダイアログボックスを表示した後の処理
            '
            '*****************************************************************************
            If sfd.ShowDialog() = DialogResult.OK Then

                Me.Cursor = Cursors.WaitCursor

                '仮の保存先のファイル名（ファイル名を含むパス）を退避
                Dim saveFilename As String = sfd.FileName

                ' Repaints the form once the dialog has closed, before the blocking work starts,
                ' so no part of the dialog is left drawn over it.
                Me.Refresh()
                Me.Cursor = Cursors.WaitCursor

                ' These values are fixed steps set one after another, not a measure of work done;
                ' the bar jumps to 48 before any file is added.
                Me.ProgressBar1.Value = 3
                Me.ProgressBar1.Value = 10
                Me.ProgressBar1.Value = 16
                Me.ProgressBar1.Value = 24
                Me.ProgressBar1.Value = 29
                Me.ProgressBar1.Value = 32
                Me.ProgressBar1.Value = 36
                Me.ProgressBar1.Value = 38
                Me.ProgressBar1.Value = 41
                Me.ProgressBar1.Value = 45
                Me.ProgressBar1.Value = 48

                ' Decides how many accounting files beyond slot 13 are added; CInt throws on a
                ' non-numeric setting, which ends in the outer Catch.
                Dim iniCnt As Integer = CInt(IniMDB_InitialValues("AccountingNoCount"))

                'unlha32.dllの存在チェックとバージョンの取得
                Dim usVer As UInt16
                ' First call into the DLL. If the DLL cannot be loaded, the exception is caught
                ' here, the user is told, and the handler returns before any archive is written.
                Try
                    usVer = UnlhaGetVersion()
                    System.Console.WriteLine("バージョン：{0}", usVer)
                Catch
                    MessageBox.Show("Unlha32.dllが見つかりません。" + ControlChars.Cr + _
                                    "[http://homepage3.nifty.com/csdinc/archiver/lib/ulh3251b.exe]より[Unlha32.dll]をダウンロードして下さい。", _
                                     "DLL存在チェック", MessageBoxButtons.OK, MessageBoxIcon.Question)
                    Me.Cursor = Cursors.Default
                    Return
                End Try

                Me.ProgressBar1.Value = 53

                'DLLが動作中でないことの確認
                If UnlhaGetRunning() Then
                    ' Caught by the outer Catch, so the user sees only the generic failure
                    ' message.
                    Throw New ApplicationException("DLLが動作中")
                End If

                Me.ProgressBar1.Value = 59

                '--------------------------------------------------------------------------------
                'lzhファイルの作成
                '--------------------------------------------------------------------------------
                Dim Commandline As String
                Dim Console As String
                Dim outvar As Long

                '* 処理内容：指定されたファイルを全て圧縮する。
                '* lha <-- コマンド名
                '* " " <-- 必ず一つスペースを挟む
                '* a <-- コマンドについてくる文字列
                '* "C:\My Documents\TEST.lzh" <-- 本来しているアーカイブ名※常に文字列は""で囲む
                '* " " <-- 必ず一つスペースを挟む
                '* "C:\Temp\*.*" <-- 本来しているすべてのファイル
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(0)) & ""
                ' The "a" command adds the named file to the archive given first, creating the
                ' archive on the first call. Window handle 0 means no owner window, and 5000 is
                ' the size given for the output buffer. Each file is a separate call, so the
                ' archive grows step by step.
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(1)) & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(2)) & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(3)) & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(4)) & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(5)) & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(6)) & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(7)) & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(8)) & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(9)) & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(10)) & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(11)) & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(12)) & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(13)) & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)

                ' 5科目 
                Select Case iniCnt

                    ' Adds slots 14 up to 10 + iniCnt: with iniCnt 5 the loop runs i = 0 to 1 and
                    ' adds slots 14 and 15; with 10 it adds 14 to 20. Any other count except 20
                    ' adds nothing beyond slot 13.
                    Case 4, 5, 6, 7, 8, 9, 10
                        Dim i As Integer
                        For i = 0 To iniCnt - 4
                            Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(14 + i)) & ""
                            outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                        Next

                        ' 19科目 
                    Case 20

                        ' Runs i = 0 to 16, adding slots 14 to 30, so every name indexSet stored
                        ' goes into the archive.
                        Dim i As Integer
                        For i = 0 To 20 - 4
                            Commandline = "a " & AddQuotesToFN(saveFilename) & " " & AddQuotesToFN(MDBFileName(14 + i)) & ""
                            outvar = outvar Or Unlha(0, Commandline, Console, 5000)
                        Next

                End Select

                Me.ProgressBar1.Value = 72

                'iniファイルを上記のファイルに追加する
                Dim fnameNoYMD As String = "c:\caltario\*.ini"
                ' The wildcard is passed without AddQuotesToFN, which would only add quotes if the
                ' path held a space or comma, and this one holds neither.
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & fnameNoYMD & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)

                Me.ProgressBar1.Value = 76

                'xls_userフォルダを上記に追加
                Commandline = "a -x1 -r2 " & AddQuotesToFN(saveFilename) & " ""C:\caltario\"" ""xls_user"""
                ' Gives the base directory and then the folder name; the -x1 and -r2 switches ask
                ' the DLL to take the folder recursively and keep its paths relative to the base,
                ' so it restores as a folder.
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)

                Me.ProgressBar1.Value = 80


                'XMLファイルを上記のファイルに追加する
                fnameNoYMD = "c:\caltario\*.xml"
                Commandline = "a " & AddQuotesToFN(saveFilename) & " " & fnameNoYMD & ""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)

                Me.ProgressBar1.Value = 86

                'picフォルダを上記のファイルに追加する
                Commandline = "a -x1 -r2 " & AddQuotesToFN(saveFilename) & " ""C:\caltario\"" ""pic"""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)

                Me.ProgressBar1.Value = 92

                'filelinkフォルダを上記のファイルに追加する
                Commandline = "a -x1 -r2 " & AddQuotesToFN(saveFilename) & " ""C:\caltario\"" ""filelink"""
                outvar = outvar Or Unlha(0, Commandline, Console, 5000)

                Me.ProgressBar1.Value = 96

                Dim strfilename As String = sfd.FileName

                Me.ProgressBar1.Value = 100

                Me.Cursor = Cursors.Default

                ' Every Unlha result is Or-ed into outvar, so this message says success (0) only
                ' when no call failed.
                If outvar = 0 Then
                    MessageBox.Show("終了しました。", "バックアップ", _
                                                            MessageBoxButtons.OK, _
                                                            MessageBoxIcon.Information)
                Else
                    MessageBox.Show("バックアップを失敗しました。", "バックアップ", _
                                                            MessageBoxButtons.OK, _
                                                            MessageBoxIcon.Information)
                End If

                ' Closes the form after either message, so a failed backup must be retried by
                ' opening the form again.
                Me.Close()


            Else ' Cancel
                ' Cancelling writes nothing, though indexSet has already refreshed the name table.
                Return
            End If

        Catch ex As Exception

            Me.Cursor = Cursors.Default
            MessageBox.Show("バックアップできませんでした。")

        End Try

    End Sub

    ''' <summary>
    ''' InStr gives the position of the character or 0, and the Or of the two positions is nonzero
    ''' when either is found. "C:\My Documents\a.mdb" has a space at position 13 and comes back
    ''' wrapped in double quotes; "C:\a.mdb" gives 0 Or 0 and is returned unchanged.
    ''' </summary>
    Function AddQuotesToFN(ByVal strFileName As String) As String
        'ファイル名にスペースもしくはコンマが含まれていたら両側にダブルクォートを追加
        If (InStr(strFileName, " ") Or InStr(strFileName, ",")) Then
            AddQuotesToFN = """" & strFileName & """"
        Else
            AddQuotesToFN = strFileName
        End If
    End Function
End Class
