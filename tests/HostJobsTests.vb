' Jobs that go through the Windows host: settings in caltario.ini (the kernel32 INI calls) and files under
' C:\CALTARIO named in either case. tests/run maps C:\ onto a temporary folder (stubs/host).
Public Class HostJobsTests

    ' VariableList's own declaration of the kernel32 call, as its settings screens save with it.
    Private Shared Function WritePrivateProfileString(app As String, key As String, value As String, file As String) As Integer
        Dim m = GetType(VariableList.InitialValues).Assembly.GetType("VariableList.Module1").GetMethod("WritePrivateProfileString")
        Return CInt(m.Invoke(Nothing, New Object() {app, key, value, file}))
    End Function

    <Fact>
    Public Sub SettingWrittenUnderOneSpellingIsReadBackByTheSettingsReaders()
        Directory.CreateDirectory("C:\CALTARIO")
        Dim slip = "C:\CALTARIO\xls_user\入金伝票" & Guid.NewGuid().ToString("N") & ".xlsx"
        Assert.NotEqual(0, WritePrivateProfileString("startup", "FilePathReceivingSlip", slip, "c:\caltario\CALTARIO.INI"))
        Assert.Equal(slip, VariableList.InitialValues.IniSara_InitialValues("FilePathReceivingSlip"))
        ' A key the file lacks gives the reader's default.
        Assert.Equal("墓地管理費", VariableList.InitialValues.IniSara_InitialValues("BelBochikanri"))
    End Sub

End Class
