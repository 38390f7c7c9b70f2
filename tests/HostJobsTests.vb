Imports System.Windows.Forms

' Jobs that go through the Windows host: settings in caltario.ini (the kernel32 INI calls), the shipped
' one included, files under C:\CALTARIO named in either case, documents handed to the desktop. tests/run
' maps C:\ onto a temporary folder and logs what is handed to the desktop (stubs/host).
Public Class HostJobsTests

    ' Answers the next message box the code shows with the given button.
    Private Shared Sub AnswerNextMessageBox(answer As DialogResult)
        ' Each call makes its own timer, which answers only one box.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   ' The timer disposes itself, and the loop ends at once after
                                   ' DialogResult is set, so the OpenForms collection is not
                                   ' walked again after it changes.
                                   If f.Modal Then t.Dispose() : f.DialogResult = answer : Exit For
                               Next
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub SlipDesignFilesSavedToTheIniAreReadBackBySettingsReaders()
        Directory.CreateDirectory("C:\CALTARIO")
        ' A new name for every run, so the value read back can only come from this save.
        Dim slip = "C:\CALTARIO\xls_user\入金伝票" & Guid.NewGuid().ToString("N") & ".xlsx"
        Using frm As New VariableList.frmSlipDesignSetup()
            frm.Show()
            frm.Controls.Find("txtFileName1", True)(0).Text = slip
            ' Started before the click, so it is running when the question shows.
            AnswerNextMessageBox(DialogResult.Yes)
            CType(frm.Controls.Find("btnRegist", True)(0), Button).PerformClick()
        End Using
        ' The same key read by both programs' readers; the second gets type "String" and default
        ' "".
        Assert.Equal(slip, VariableList.InitialValues.IniSara_InitialValues("FilePathReceivingSlip"))
        Assert.Equal(slip, CALTARIO.InitialValues.IniSettingFile_InitialValues("String", "FilePathReceivingSlip", ""))
        ' A key the file lacks gives the reader's default.
        Assert.Equal("墓地管理費", VariableList.InitialValues.IniSara_InitialValues("BelBochikanri"))
        ' A new instance reads the path from the ini and shows it.
        Using again As New VariableList.frmSlipDesignSetup()
            again.Show()
            Assert.Equal(slip, again.Controls.Find("txtFileName1", True)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ShippedSettingsNameTheColumnsOfTheDeathRegisterAndScheduleExports()
        ' caltario.ini as start.sh installs it beside the register that tests/run builds in C:\CALTARIO.
        Dim top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        ' Overwrites any ini left by another test.
        File.Copy(Path.Combine(top, "001_CALTARIO", "caltario.ini"), "C:\CALTARIO\caltario.ini", True)
        CALTARIO.SetOleDbconnection.ConnectionText("")
        ' Each form ID exports to its own CSV under WINHOST_ROOT.
        For Each id In {"2", "3", "9", "11", "12"}
            Dim csv = Path.Combine(Environment.GetEnvironmentVariable("WINHOST_ROOT"), "export" & id & ".csv")
            ' The file dialog is given the file and saves; the message that follows is answered.
            Dim answer As New Timer With {.Interval = 50}
            AddHandler answer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                            Dim name = f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.Text = "新しいファイル.CSV")
                                            ' Any modal form without the default file name box
                                            ' gets OK; Continue For skips the typing.
                                            If name Is Nothing Then f.DialogResult = DialogResult.OK : Continue For
                                            name.Text = csv
                                            f.AcceptButton.PerformClick()
                                        Next
                                    End Sub
            ' Opened as the main menu opens its CSV書き出し entry.
            CALTARIO.Clear_Variable.ClearScreenTransitionVariable()
            For Each v In {"FormName", "FormName2"} : Module1(v, id) : Next
            Using frm As New CALTARIO.frmCSV()
                ' Set before Show, so the form loads with this ID.
                frm.Controls.Find("lblFormID", True)(0).Text = id
                frm.Show()
                ' Started only after Show, so it answers nothing the form shows while opening.
                answer.Start()
                CType(frm.Controls.Find("btnWriteCSV", True)(0), Button).PerformClick()
            End Using
            ' A new timer for every ID, disposed after each export.
            answer.Dispose()
            ' Read as code page 932 (Shift_JIS); the header line must name the 戒名 column.
            Assert.Contains("戒名", File.ReadAllLines(csv, Text.Encoding.GetEncoding(932))(0))
        Next
    End Sub

    <Fact>
    Public Sub ManualIsFoundWhateverTheCaseOfItsNameAndOpened()
        ' Lower case here, while the assertion expects the upper-case folder name in the log.
        Directory.CreateDirectory("c:\caltario\PDF")
        File.WriteAllText("c:\caltario\PDF\KeiriSaraKansu.pdf", "%PDF-1.4")
        Dim log = Environment.GetEnvironmentVariable("WINHOST_OPEN_LOG")
        Using frm As New VariableList.frmSlipDesignSetup()
            frm.Show()
            ' The first entry of the form's first menu.
            frm.Menu.MenuItems(0).MenuItems(0).PerformClick()
        End Using
        ' Up to 100 × 50 ms, 5 seconds, for the log, which may be written after the click returns.
        For i = 1 To 100
            If File.Exists(log) AndAlso File.ReadAllText(log).Contains("/PDF/KeiriSaraKansu.pdf") Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Assert.Contains("/PDF/KeiriSaraKansu.pdf", File.ReadAllText(log))
    End Sub

    <Fact>
    Public Sub BackupArchiveWrittenThroughUnlhaIsUnpackedByTheRestore()
        Directory.CreateDirectory("C:\CALTARIO")
        ' The first 8 hex digits of a new GUID, so each run has its own names.
        Dim name = "Save" & Guid.NewGuid().ToString("N").Substring(0, 8)
        File.WriteAllText("C:\CALTARIO\" & name & ".mdb", "台帳")
        Dim arc = "C:\CALTARIO\" & name & ".lzh"
        ' The database is named in upper case under a lower-case folder; a return of 0 is
        ' expected.
        Assert.Equal(0L, CALTARIO.SaraSave.Unlha(0, "a " & arc & " c:\caltario\" & name.ToUpper() & ".MDB", Nothing, 5000))
        CALTARIO.frmFukugen.LhaExtractArchive(arc, "C:\CALTARIO\" & name)
        ' Unpacked into a folder named after the archive, with the content unchanged.
        Assert.Equal("台帳", File.ReadAllText("c:\caltario\" & name & "\" & name & ".mdb"))
        ' A file that is no archive is refused.
        Dim ex = Assert.Throws(Of ApplicationException)(Sub() CALTARIO.frmFukugen.LhaExtractArchive("C:\CALTARIO\" & name & ".mdb", "C:\CALTARIO\" & name))
        Assert.Equal("対応書庫ではありません", ex.Message)
    End Sub

    <Fact>
    Public Sub BackupOpensWithoutTheArchiverToCopyAndReportsADatabaseItCouldNotAdd()
        ' No archiver DLL to copy to the system folder, and a register the settings name but the disk lacks.
        Dim dlls = {"C:\CALTARIO\UNLHA32.DLL", Environment.GetFolderPath(Environment.SpecialFolder.System) & "\UNLHA32.DLL"}
        ' Moved aside with a ".away" suffix; the Finally below moves them back even when the test
        ' fails.
        For Each dll In dlls.Where(Function(f) File.Exists(f)) : File.Move(dll, dll & ".away") : Next
        ' The only database the ini names does not exist.
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf & "AtenaFileName=C:\CALTARIO\NoSuchAtena.mdb" & vbCrLf)
        CALTARIO.SetOleDbconnection.ConnectionText("")
        ' Created so they exist for the backup.
        For Each folder In {"pic", "filelink"} : Directory.CreateDirectory("C:\CALTARIO\" & folder) : Next
        Dim arc = Path.Combine(Environment.GetEnvironmentVariable("WINHOST_ROOT"), "backup" & Guid.NewGuid().ToString("N") & ".lzh")
        Dim said = ""
        Dim answer As New Timer With {.Interval = 50}
        AddHandler answer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                        ' The save dialog is recognised by a file name box
                                        ' starting with SaraData.
                                        Dim name = f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.Text.StartsWith("SaraData"))
                                        If name IsNot Nothing Then
                                            name.Text = arc
                                            f.AcceptButton.PerformClick()
                                        ElseIf f.GetType().Name = "MessageBoxForm" Then
                                            ' The text of each message box is read from its
                                            ' private field; every box overwrites said, so the
                                            ' assertion sees the last message.
                                            said = CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                            f.DialogResult = DialogResult.OK
                                        End If
                                    Next
                                End Sub
        Try
            Using menu As New CALTARIO.mainmenu, frm = FromTheMenu(menu, "バックアップ")
                answer.Start()
                ' Button3 starts the backup, during which the timer answers the save dialog and
                ' the messages.
                CType(frm.Controls.Find("Button3", True)(0), Button).PerformClick()
            End Using
        Finally
            answer.Dispose()
            For Each dll In dlls.Where(Function(f) File.Exists(f & ".away")) : File.Move(dll & ".away", dll) : Next
        End Try
        ' The archive is written even though one database could not be added.
        Assert.True(File.Exists(arc))
        Assert.Equal("バックアップを失敗しました。", said)
    End Sub

End Class
