' Jobs that read and write the databases: the program's own data helpers, on the databases that
' 001_CALTARIO/db/build.sh builds (SQLite files, through the System.Data.OleDb stand-in in stubs/OleDb).
Imports System.Windows.Forms

Public Class OleDbJobsTests
    Implements IDisposable

    ''' <summary>
    ''' The assembly that holds the program's types, so the helpers below can look up its OleDb
    ''' classes and its non-referenced managers by name and call them through reflection.
    ''' </summary>
    Private Shared ReadOnly Program As Reflection.Assembly = GetType(CALTARIO.CommandDataSet).Assembly
    ''' <summary>
    ''' The program reads its database paths from this fixed file; the constructor overwrites it and
    ''' Dispose puts back what was there before.
    ''' </summary>
    Private Const Ini As String = "C:\CALTARIO\caltario.ini"
    ''' <summary>
    ''' A new folder name for each instance, so each test builds and works on its own copy of the
    ''' databases; Dispose deletes it.
    ''' </summary>
    Private ReadOnly Data As String = Path.Combine(Path.GetTempPath(), "caltario-db-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Field initializers run before the constructor body, so this captures the file as it was
    ''' before the constructor rewrites it; Nothing means there was no file, and Dispose then
    ''' deletes it instead of restoring it.
    ''' </summary>
    Private ReadOnly OldIni As String = If(File.Exists(Ini), File.ReadAllText(Ini), Nothing)

    ''' <summary>Builds the shipped databases into a new folder for each test and points caltario.ini at them.</summary>
    Public Sub New()
        ' Four folders above the test binaries' base directory; the build script is found under
        ' this folder.
        Dim top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        ' Both the script path and the output folder are wrapped in double quotes, so a space in
        ' either stays inside one argument.
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("bash", """" & top & "/001_CALTARIO/db/build.sh"" """ & Data & """") With {.UseShellExecute = False})
            p.WaitForExit()
            ' A failed build stops the constructor, so no test runs against missing or half-built
            ' databases.
            If p.ExitCode <> 0 Then Throw New InvalidOperationException("build.sh failed")
        End Using
        Directory.CreateDirectory("C:\CALTARIO")
        ' Each database entry points into the freshly built folder, so every helper and screen the
        ' tests call opens these copies rather than files from an earlier run.
        File.WriteAllText(Ini, "[Startup]" & vbCrLf &
            "SaraFileName=" & Data & "/CALTARIO.mdb" & vbCrLf & "GenzaiFileName=" & Data & "/Genzai2004.mdb" & vbCrLf &
            "SqldataFileName=" & Data & "/Sqldata.mdb" & vbCrLf & "KeiriAFileName=" & Data & "/SaraKeiriA.mdb" & vbCrLf &
            "IEFileName=" & Data & "/IE.mdb" & vbCrLf & "MasterYearAnniversary=" & Data & "/MasterYearAnniversary.mdb" & vbCrLf)
        ' Resets the shared edition value, which SlipIsCopiedIntoTheIncomeAndExpenseBook sets to
        ' 2, so no earlier test's value carries over.
        Module1("SARASoftName", 0)
    End Sub

    ''' <summary>
    ''' Restores the ini file, removes the built folder, then clears the shared values the tests
    ''' set, so no later test finds a connection that points into a deleted folder.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If OldIni Is Nothing Then File.Delete(Ini) Else File.WriteAllText(Ini, OldIni)
        Directory.Delete(Data, True)
        Module1("SARASoftName", 0)
        Module1("objOleDbconnection", Nothing)
        Module1("KOleDbconnection", Nothing)
    End Sub

    ''' <summary>A connection of the program's own OleDb classes (the type its Module1 fields hold).</summary>
    Private Function Connection(file As String) As Object
        ' Created from the program's assembly rather than the test's references, so the object has
        ' the type the program's shared fields hold; it is returned as Object, and the calls made
        ' on it are late-bound.
        Return Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(Data, file) & ";")
    End Function

    ''' <summary>Puts rows into a table as the input screens do, with positional parameters.</summary>
    Private Sub Seed(file As String, sql As String, ParamArray rows()() As Object)
        ' One connection serves all rows and is closed in the Finally block even when an insert
        ' throws; with no rows it only opens and closes.
        Dim conn = Connection(file)
        conn.Open()
        Try
            For Each values In rows
                ' A new command for each row, so parameters from the previous row do not pile up
                ' on it.
                Dim cmd = Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbCommand"), sql, conn)
                For Each v In values
                    ' The parameter name is not used for matching; values bind to the ?
                    ' placeholders in the order they are added, so each row's array must follow
                    ' the column order of the SQL.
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
        ' Collects the caption of every form the timer closes, in the order they were closed.
        Dim shown As New List(Of String)
        ' A Windows Forms timer ticks only while a message loop runs on this thread, so it fires
        ' while the job waits in a modal box and not while it runs straight through.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    ' Copied to a list first, because closing a form changes
                                    ' Application.OpenForms during the loop.
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        shown.Add(f.Text) : f.Close()
                                    Next
                                End Sub
        closer.Start()
        Try
            Dim result = job()
            ' The captions must match exactly and in order; an empty expected list means the job
            ' finished without showing any form.
            Assert.Equal(expected, shown)
            Return result
        Finally
            ' Disposed even when the job or the assertion throws, so the timer cannot close forms
            ' during a later test.
            closer.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Reads one column's value as text through the program's FormInitSelectData; no message box is
    ''' allowed.
    ''' </summary>
    Private Shared Function Field(sql As String, master As String, name As String) As String
        Return Run(Function() CALTARIO.CommandDataSet.FormInitSelectData(sql, master, name))
    End Function

    ''' <summary>
    ''' Runs the program's FormInitRMaxID on a Max(ID) query. The tests show it returns the highest
    ''' ID plus one: 3 after IDs 1 and 2, 6 when 5 is the highest, and 1 on an empty table.
    ''' </summary>
    Private Shared Function NextID(sql As String, master As String, mdb As String) As Long
        Return Run(Function() CALTARIO.CommandDataSet.FormInitRMaxID(sql, master, mdb))
    End Function

    <Fact>
    Public Sub SavedSearchKeepsItsJetTextAndTakesTheNextNumber()
        ' As frmSaveRef saves a search: the next ID, and the condition in a double-quoted literal.
        Dim where = "MeisaiDate>=#2024/04/01# AND Setainushi Like ""山*"" AND Memo1<>'x'"
        ' The built SqlList table starts empty here, so the two passes save IDs 1 and 2 and the
        ' next number is 3.
        For i = 1 To 2
            Dim sql = "INSERT INTO SqlList(ID, SqlName, SqlText, FormID) VALUES (" & NextID("SELECT Max(ID) AS TotalCount FROM SqlList;", "SqlList", "Sql") &
                      ", '四月分', " & """'" & Replace(where, """", """""") & "'"", 10);"
            ' False with no message box is the result this test expects from a save that succeeds.
            Assert.False(Run(Function() CALTARIO.CommandDataSet.RegisterSearchCreate(sql, "SELECT * FROM SqlList", "SqlList", "Sql")))
        Next
        Assert.Equal(3L, NextID("SELECT Max(ID) AS TotalCount FROM SqlList;", "SqlList", "Sql"))
        Assert.Equal("'" & where & "'", Field("SELECT SqlText FROM SqlList WHERE ID=2;", "Sql", "SqlText"))
    End Sub

    <Fact>
    Public Sub HouseholdRecordsAreWrittenChangedAndDeletedThroughTheDataHelpers()
        Seed("CALTARIO.mdb", "INSERT INTO Believer (HouseNo, FamilyName, BirthDay) VALUES (?, ?, ?)", {21, "山田", #1/2/1950#})
        ' frmGakkiEdit's monthly visit: check boxes spliced in as True/False, then read back joined to the household.
        Dim insert = "INSERT INTO GakkiMeisai(HouseNo, Tantou, MonthFalse1, MonthFalse2, Memo1) VALUES (21, '住職', " & True & ", " & False & ", 'it''s');"
        Assert.False(Run(Function() CALTARIO.CommandDataSet.RegisterSearchCreate(insert, "SELECT * FROM GakkiMeisai", "GakkiMeisai", "")))
        Dim visit = "SELECT GakkiMeisai.*, Believer.FamilyName & '　' & Believer.Name AS Setainushi FROM GakkiMeisai LEFT JOIN Believer ON GakkiMeisai.HouseNo = Believer.HouseNo WHERE GakkiMeisai.HouseNo=21"
        Assert.Equal("山田　", Field(visit, "GakkiMeisai", "Setainushi"))
        ' A Yes/No column read through Field comes back as the text True or False.
        Assert.Equal("True", Field(visit, "GakkiMeisai", "MonthFalse1"))
        Assert.Equal("False", Field(visit, "GakkiMeisai", "MonthFalse2"))
        ' Compared with the date's ToString in the current culture, so the expected text follows
        ' the same culture as the value that is read back.
        Assert.Equal(#1/2/1950#.ToString(), Field("SELECT BirthDay FROM Believer WHERE HouseNo=21", "Believer", "BirthDay"))
        ' frmOldEdit.11's clearing of the birthday and deleting of a member.
        Assert.False(Run(Function() CALTARIO.CommandDataSet.UpdateSearchCreate("UPDATE Believer SET Believer.BirthDay=Null WHERE (((Believer.HouseNo)=21));", "SELECT * FROM Believer", "Believer", "")))
        ' Once the column is set to Null, Field returns an empty string for it.
        Assert.Equal("", Field("SELECT BirthDay FROM Believer WHERE HouseNo=21", "Believer", "BirthDay"))
        Seed("Genzai2004.mdb", "INSERT INTO Genzai (ID, HouseNo, Name) VALUES (?, ?, ?)", {1, 21, "一郎"}, {2, 21, "次郎"})
        ' After row 2 is deleted, only ID 1 remains, so the next number is 2. The number comes
        ' from the current maximum, not from a stored counter or a row count.
        Assert.False(Run(Function() CALTARIO.CommandDataSet.DeleteSearchCreate("DELETE Genzai.* FROM Genzai WHERE Genzai.ID=2;", "SELECT * FROM Genzai", "Genzai", "Genzai")))
        Assert.Equal(2L, NextID("SELECT Max(ID) AS TotalCount FROM Genzai;", "Genzai", "Genzai"))
    End Sub

    <Fact>
    Public Sub HouseNumberSearchStepsThroughTheHouseholdsInNumberOrder()
        ' Seeded out of order as 100, 9 and 10, so number order (9, 10, 100) differs from text
        ' order ("10", "100", "9").
        Seed("CALTARIO.mdb", "INSERT INTO Believer (HouseNo, FamilyName) VALUES (?, ?)", {100, "c"}, {9, "a"}, {10, "b"})
        CALTARIO.SetOleDbconnection.ConnectionText("")
        ' Looked up by name in the program's assembly and called as a Shared method.
        Dim search = Program.GetType("CALTARIO.HouseNoSearchManager").GetMethod("HouseNoSearch")
        ' With houses 9, 10 and 100, the calls give these results: mode 0 from nothing gives 9
        ' (the lowest), mode 2 from 10 gives 100, mode 1 from 10 gives 9, and mode 3 from nothing
        ' gives 100 (the highest).
        Assert.Equal("9", Run(Function() search.Invoke(Nothing, {"", 0})))
        Assert.Equal("100", Run(Function() search.Invoke(Nothing, {"10", 2})))
        Assert.Equal("9", Run(Function() search.Invoke(Nothing, {"10", 1})))
        Assert.Equal("100", Run(Function() search.Invoke(Nothing, {"", 3})))
        CALTARIO.SetOleDbconnection.ConnectionClose("")
    End Sub

    <Fact>
    Public Sub SlipIsCopiedIntoTheIncomeAndExpenseBook()
        ' Slip 5 in cash book A. The copies that follow take its ID into MeisaiID.
        Seed("SaraKeiriA.mdb", "INSERT INTO Meisai (ID, MeisaiDate, Kingaku, YGenkinKB) VALUES (?, ?, ?, ?)", {5, #4/1/2024#, 3000, True})
        ' Set before the copy; the constructor and Dispose reset it to 0.
        Module1("SARASoftName", 2)
        ' frmOriginalSlip's copy of a slip of cash book A into the IE file, and its removal of an earlier copy.
        Dim copy = "INSERT INTO Meisai ( MeisaiID, KaikeiID, MeisaiDate, Kingaku, YGenkinKB ) IN '" & Path.Combine(Data, "IE.mdb") & "'" &
                   "SELECT Meisai.ID, 2, Meisai.MeisaiDate, Meisai.Kingaku, Meisai.YGenkinKB FROM Meisai WHERE (((Meisai.ID)=5));"
        ' Run twice, so IE.mdb holds two copies of slip 5 with IDs 1 and 2, and the next number
        ' there is 3.
        Assert.False(Run(Function() CALTARIO.CommandDataSet.RegisterSearchCreate(copy, "SELECT * FROM Meisai", "Meisai", "")))
        Assert.False(Run(Function() CALTARIO.CommandDataSet.RegisterSearchCreate(copy, "SELECT * FROM Meisai", "Meisai", "")))
        Assert.Equal(3L, NextID("SELECT Max(ID) AS TotalCount FROM Meisai;", "Meisai", "IE"))
        ' Deleting by MeisaiID removes both copies, so IE.mdb is empty and its next number is 1.
        ' With an empty name the lookup reaches cash book A, where slip 5 still remains, so it
        ' gives 6.
        Assert.False(Run(Function() CALTARIO.CommandDataSet.DeleteSearchCreate("DELETE Meisai.* FROM Meisai WHERE MeisaiID=5;", "SELECT * FROM Meisai", "Meisai", "IE")))
        Assert.Equal(1L, NextID("SELECT Max(ID) AS TotalCount FROM Meisai;", "Meisai", "IE"))
        Assert.Equal(6L, NextID("SELECT Max(ID) AS TotalCount FROM Meisai;", "Meisai", ""))
    End Sub

    <Fact>
    Public Sub CashBookListStartsAtTheFirstEntryWhenTheChosenDayHasNone()
        ' Row 3 is on account 2 and row 4's payer does not match YAMA*. That leaves rows 1 (4/10)
        ' and 2 (4/3) for account 1, and 4/5 itself has no entry, so the earliest match, 4/3,
        ' becomes the start.
        Seed("SaraKeiriA.mdb", "INSERT INTO Meisai (ID, MeisaiDate, KouzaID, Setainushi, Hyouzijun) VALUES (?, ?, ?, ?, ?)",
             {1, #4/10/2024#, 1, "Yamada", 1}, {2, #4/3/2024#, 1, "yamamoto", 2}, {3, #4/1/2024#, 2, "Yamada", 3}, {4, #4/2/2024#, 1, "Sato", 4})
        ' SearchConditionSetting reads through this shared connection, so it must point at cash
        ' book A before the call.
        Module1("KOleDbconnection", Connection("SaraKeiriA.mdb"))
        ' The account's entries from 4/2 whose payer starts with "YAMA" (any case): the list opens on 4/3, the first of them.
        Assert.Equal(#4/3/2024#.ToShortDateString(), Run(Function() CALTARIO.CreatingSearchCondition.SearchConditionSetting(1, "MeisaiDate>=#2024/04/02# AND Setainushi Like 'YAMA*'", "2024/04/05")))
        ' A day that has entries stays the start.
        Assert.Equal("2024/04/10", Run(Function() CALTARIO.CreatingSearchCondition.SearchConditionSetting(99, "MeisaiDate>=#2024/04/02#", "2024/04/10")))
    End Sub

    <Fact>
    Public Sub CardSoftwareExportListsTheHouseholdsThatTakeMail()
        Seed("CALTARIO.mdb", "INSERT INTO Believer (HouseNo, FamilyName, Name, PostalCode, Address1) VALUES (?, ?, ?, ?, ?)",
             {7, "山田", "太郎", "1000001", "東町"}, {8, "佐藤", "花子", "1000002", "西町"})
        Seed("CALTARIO.mdb", "INSERT INTO Old (ID, HouseNo, BuddhistName, PostFG) VALUES (?, ?, ?, ?)", {1, 7, "釈一", False}, {2, 8, "釈二", True})
        ' The export reads through this shared connection, which is set here to the register built
        ' for this test.
        Module1("objOleDbconnection", Connection("CALTARIO.mdb"))
        ' A Shared method found by name, so Invoke takes Nothing as its target.
        Dim export = Program.GetType("CALTARIO.OutPutObject").GetMethod("OutPutFudemame4")
        ' The export must show exactly one box, with this caption. Its XML goes to
        ' C:\年賀状データ\sara.xml, and there the family and given names are joined by a full-width
        ' space.
        Run(Function() export.Invoke(Nothing, {"SELECT Old.*, Believer.FamilyName AS BFamilyName, Believer.Name, Believer.FamilyNameKana, Believer.NameKana, Believer.PostalCode, " &
            "Believer.Address1, Believer.Address2, Believer.Telephone FROM Old LEFT JOIN Believer ON Old.HouseNo = Believer.HouseNo ORDER BY Old.HouseNo"}), "筆まめへデータ書出し")
        ' Only the household whose deceased has PostFG off (Yes/No read back as False) goes to the card software.
        Dim xml = File.ReadAllText("C:\年賀状データ\sara.xml")
        Assert.Contains("山田　太郎", xml)
        Assert.DoesNotContain("佐藤", xml)
    End Sub

    <Fact>
    Public Sub StartReadsTheTempleAndWritesTheLabelLayouts()
        ' An UPDATE with no WHERE, run once with one row of parameters, so every row of
        ' MasterUserEntry takes these values.
        Seed("CALTARIO.mdb", "UPDATE MasterUserEntry SET TempleName = ?, Tel1 = ?, Tel2 = ?, Tel3 = ?", {"西光寺", "03", "1234", "5678"})
        ' INIFileRead is what writes the report layout files checked below; Run closes any box it
        ' shows.
        Run(Function() Program.GetType("CALTARIO.modSystem").GetMethod("INIFileRead").Invoke(Nothing, Nothing))
        For Each name In {"A4MadoAnnai", "A4TateAnnai", "B5Annai", "HagakiAnnai", "ChuuinNenki", "EidaiAnnai", "BelieverAnnai"}
            ' Each layout file must contain an ID element.
            Assert.Contains("<ID>", File.ReadAllText("C:\CALTARIO\bin\Reports\" & name & ".xml"))
        Next
        ' The temple name seeded above has to reach the user list file.
        Assert.Contains("西光寺", File.ReadAllText("C:\CALTARIO\bin\Reports\UserList.xml"))
    End Sub

    <Fact>
    Public Sub EraNameOfAYearIsLookedUpInTheYearTable()
        ' Unlike Field, this calls VariableList's four-argument overload directly. The last
        ' argument is the same name as the ini entry that the constructor points at
        ' MasterYearAnniversary.mdb.
        Assert.Equal("平成元年", VariableList.CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=1989;", "MasterYear", "Name", "MasterYearAnniversary"))
        Assert.Equal("令和元年", VariableList.CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=2019;", "MasterYear", "Name", "MasterYearAnniversary"))
    End Sub

End Class
