' Jobs that read and write the databases: the program's own data helpers, on the databases that
' 001_CALTARIO/db/build.sh builds (SQLite files, through the System.Data.OleDb stand-in in stubs/OleDb).
Imports System.Windows.Forms

Public Class OleDbJobsTests

    Private Shared ReadOnly Program As Reflection.Assembly = GetType(CALTARIO.CreatingSearchCondition).Assembly
    Private ReadOnly Data As String = BuildDatabases()

    ''' <summary>Builds the shipped databases into a new folder for each test and points caltario.ini at them.</summary>
    Private Shared Function BuildDatabases() As String
        Dim top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Dim dir = Path.Combine(Path.GetTempPath(), "caltario-db-" & Guid.NewGuid().ToString("N"))
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("bash", """" & top & "/001_CALTARIO/db/build.sh"" """ & dir & """") With {.UseShellExecute = False})
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException("build.sh failed")
        End Using
        Directory.CreateDirectory("C:\CALTARIO")
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf &
            "SaraFileName=" & dir & "/CALTARIO.mdb" & vbCrLf & "GenzaiFileName=" & dir & "/Genzai2004.mdb" & vbCrLf &
            "SqldataFileName=" & dir & "/Sqldata.mdb" & vbCrLf & "KeiriAFileName=" & dir & "/SaraKeiriA.mdb" & vbCrLf &
            "IEFileName=" & dir & "/IE.mdb" & vbCrLf & "MasterYearAnniversary=" & dir & "/MasterYearAnniversary.mdb" & vbCrLf)
        Module1("SARASoftName", 0)
        Return dir
    End Function

    ''' <summary>Sets a field of CALTARIO's Module1 (the program's shared connections and edition).</summary>
    Private Shared Sub Module1(field As String, value As Object)
        Program.GetType("CALTARIO.Module1").GetField(field).SetValue(Nothing, value)
    End Sub

    ''' <summary>A connection of the program's own OleDb classes (the type its Module1 fields hold).</summary>
    Private Function Connection(file As String) As Object
        Return Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(Data, file) & ";")
    End Function

    ''' <summary>Puts rows into a table as the input screens do, with positional parameters.</summary>
    Private Sub Seed(file As String, sql As String, ParamArray rows()() As Object)
        Dim conn = Connection(file)
        conn.Open()
        Try
            For Each values In rows
                Dim cmd = Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbCommand"), sql, conn)
                For Each v In values
                    cmd.Parameters.AddWithValue("?", v)
                Next
                cmd.ExecuteNonQuery()
            Next
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>Runs a job of the program. A message box it shows is closed; the captions must be those expected (none: its error paths).</summary>
    Private Shared Function Run(Of T)(job As Func(Of T), ParamArray expected() As String) As T
        Dim shown As New List(Of String)
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        shown.Add(f.Text) : f.Close()
                                    Next
                                End Sub
        closer.Start()
        Try
            Dim result = job()
            Assert.Equal(expected, shown)
            Return result
        Finally
            closer.Dispose()
        End Try
    End Function

    <Fact>
    Public Sub CashBookListStartsAtTheFirstEntryWhenTheChosenDayHasNone()
        Seed("SaraKeiriA.mdb", "INSERT INTO Meisai (ID, MeisaiDate, KouzaID, Setainushi, Hyouzijun) VALUES (?, ?, ?, ?, ?)",
             {1, #4/10/2024#, 1, "Yamada", 1}, {2, #4/3/2024#, 1, "yamamoto", 2}, {3, #4/1/2024#, 2, "Yamada", 3}, {4, #4/2/2024#, 1, "Sato", 4})
        Module1("KOleDbconnection", Connection("SaraKeiriA.mdb"))
        ' The account's entries from 4/2 whose payer starts with "YAMA" (any case): the list opens on 4/3, the first of them.
        Assert.Equal(#4/3/2024#.ToShortDateString(), Run(Function() CALTARIO.CreatingSearchCondition.SearchConditionSetting(1, "MeisaiDate>=#2024/04/02# AND Setainushi Like 'YAMA*'", "2024/04/05")))
        ' A day that has entries stays the start.
        Assert.Equal("2024/04/10", Run(Function() CALTARIO.CreatingSearchCondition.SearchConditionSetting(99, "MeisaiDate>=#2024/04/02#", "2024/04/10")))
    End Sub

    <Fact>
    Public Sub EraNameOfAYearIsLookedUpInTheYearTable()
        Assert.Equal("平成元年", VariableList.CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=1989;", "MasterYear", "Name", "MasterYearAnniversary"))
        Assert.Equal("令和元年", VariableList.CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=2019;", "MasterYear", "Name", "MasterYearAnniversary"))
    End Sub

End Class
