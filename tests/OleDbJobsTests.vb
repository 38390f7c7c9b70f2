' Jobs that read and write the databases: the program's own data helpers, on the databases that
' 001_CALTARIO/db/build.sh builds (SQLite files, through the System.Data.OleDb stand-in in stubs/OleDb).
Public Class OleDbJobsTests

    Private Shared ReadOnly Data As String = BuildDatabases()

    ''' <summary>Builds the shipped databases into a temporary folder and points caltario.ini at them.</summary>
    Private Shared Function BuildDatabases() As String
        Dim top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Dim dir = Path.Combine(Path.GetTempPath(), "caltario-db-" & Guid.NewGuid().ToString("N"))
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("bash", """" & top & "/001_CALTARIO/db/build.sh"" """ & dir & """") With {.UseShellExecute = False})
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException("build.sh failed")
        End Using
        Directory.CreateDirectory("C:\CALTARIO")
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf &
            "SaraFileName=" & dir & "/CALTARIO.mdb" & vbCrLf &
            "MasterYearAnniversary=" & dir & "/MasterYearAnniversary.mdb" & vbCrLf)
        Return dir
    End Function

    <Fact>
    Public Sub EraNameOfAYearIsLookedUpInTheYearTable()
        Assert.Equal("平成元年", VariableList.CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=1989;", "MasterYear", "Name", "MasterYearAnniversary"))
        Assert.Equal("令和元年", VariableList.CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=2019;", "MasterYear", "Name", "MasterYearAnniversary"))
    End Sub

End Class
