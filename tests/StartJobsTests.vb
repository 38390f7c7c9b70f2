' The start of the program and the screens it opens that no other file defines: the ended trial's message,
' whose はい opens the order page, the start-up password dialog that CheckRegist opens, the one-household
' screen that Sub Main opens for a house number, the settings file Sub Main exports for the reports, and the
' cash book's entry and deposit dialogs, through the program's own code.
Imports System.Windows.Forms
Imports Microsoft.Win32

Public Class StartJobsTests

    <Fact>
    Public Sub AWrongStartPasswordIsRefusedAndTheSetOneLetsTheStartGoOn()
        ' CreateSubKey opens the key or creates it. The current value is kept and restored in the
        ' Finally block, or replaced with an empty string if there was none.
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Rhizome\Sara\PWD")
        Dim before As Object = key.GetValue("string")
        key.SetValue("string", "kannon")
        Try
            Dim pwd As New CALTARIO.InputPwd
            ' Set before Show, so the dialog knows which password it is checking when it opens.
            Ctl(pwd, "lblPasswordType").Text = "0"
            pwd.Show()
            Ctl(pwd, "txtPass").Text = "jizou"
            CType(Ctl(pwd, "Button1"), Button).PerformClick()
            ' A wrong password leaves the dialog open and its DialogResult not OK.
            Assert.True(pwd.Visible)
            Assert.NotEqual(DialogResult.OK, pwd.DialogResult)
            Ctl(pwd, "txtPass").Text = "kannon"
            CType(Ctl(pwd, "Button1"), Button).PerformClick()
            ' The matching password sets OK, which is the result the start waits for before it
            ' goes on.
            Assert.Equal(DialogResult.OK, pwd.DialogResult)
            pwd.Dispose()
        Finally
            key.SetValue("string", If(before, ""))
            key.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AHouseNumberShowsThatHouseholdWithItsDeceasedLivingMembersAndVisits()
        Dim dir = Databases()
        Run("sqlite3", """" & dir & "/CALTARIO.mdb"" ""INSERT INTO Believer (HouseNo, FamilyName, Name) VALUES (12, '山田', '太郎'); " &
            "INSERT INTO Old (ID, HouseNo, BuddhistName) VALUES (1, 12, '釈浄信'), (2, 13, '釈妙華'); INSERT INTO GakkiMeisai (HouseNo, Tantou) VALUES (12, '住職');""")
        Run("sqlite3", """" & dir & "/Genzai2004.mdb"" ""INSERT INTO Genzai (ID, HouseNo, FamilyName, Name) VALUES (1, 12, '山田', '花子'), (2, 14, '佐藤', '一郎');""")
        ' The house number is handed over in Module1's ID before the screen is created.
        Module1("ID", 12L)

        Using household As New CALTARIO.frmBelcho2
            household.Show()
            ' Processes the queued messages once, before the labels and grids are read.
            Application.DoEvents()
            ' The householder's family and given names are joined by a full-width space.
            Assert.Equal("山田　太郎", Ctl(household, "lblSetainushi").Text)
            Assert.Equal("釈浄信", Rows(household, "dgOld").Single()("BuddhistName"))
            Assert.Equal("花子", Rows(household, "dgGenzai").Single()("Name"))
            Assert.Equal("住職", Rows(household, "dgGakki").Single()("Tantou"))
        End Using
    End Sub

    <Fact>
    Public Sub ANewCashBookLineIsSavedForTheBooksAccount()
        Dim dir = Databases()
        CashBookA(dir)
        Module1("KB", False)
        ' The book form supplies lstKouza with account 1 and owns the entry dialog.
        Using book = CashBook(), line As New CALTARIO.frmMeisaiInput
            line.Show(book)
            Ctl(line, "txtMeisaiDate").Text = "2026/04/08"
            Ctl(line, "numKingaku").Text = "5000"
            CType(Ctl(line, "btnRegister"), Button).PerformClick()
        End Using
        ' sqlite3 prints columns separated by |. The new line is ID 1, income 5000, no expense,
        ' saved on 現金, the account the book shows.
        Assert.Equal("1|5000|0|お布施|3|現金", Query(dir & "/SaraKeiriA.mdb", "SELECT ID, Shuunyuukingaku, Shishutukingaku, SkoumokuName, KamokuID, Kouza FROM Meisai"))
    End Sub

    <Fact>
    Public Sub ADepositMovesTheAmountFromTheBooksAccountIntoTheBank()
        Dim dir = Databases()
        ' A bank account that is added so the deposit has a target.
        Run("sqlite3", """" & dir & "/SaraKeiriA.mdb"" ""INSERT INTO MasterKouza (ID, Ryakushou) VALUES (2, '銀行');""")
        CashBookA(dir)
        Using book = CashBook(), deposit As New CALTARIO.frmGinkouEdit
            ' Set before Show, so the dialog opens as a new 預金 entry with its date already filled
            ' in.
            Ctl(deposit, "lblAddKB").Text = "False"
            Ctl(deposit, "lblKB").Text = "預金"
            Ctl(deposit, "txtMeisaiDate").Text = "2026/04/08"
            deposit.Show(book)
            ' Chooses 銀行, account 2, as the deposit's target.
            CType(Ctl(deposit, "cmbKouza"), ComboBox).SelectedValue = 2
            Ctl(deposit, "numKingaku").Text = "30000"
            CType(Ctl(deposit, "btnRegister"), Button).PerformClick()
        End Using
        ' One deposit writes two linked rows with the same YSID: ID 1 pays 30000 out of account 1
        ' and ID 2 takes 30000 into account 2. The rows are joined by LF, because only the
        ' output's trailing newline is trimmed.
        Assert.Equal("1|1|0|30000|99|1" & vbLf & "2|2|30000|0|88|1", Query(dir & "/SaraKeiriA.mdb", "SELECT ID, KouzaID, Shuunyuukingaku, Shishutukingaku, SkamokuNo, YSID FROM Meisai ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub AnsweringYesToTheEndedTrialOpensTheOrderPage()
        ' A trial install past its end date, in a home of its own (Mono keeps HKEY_CURRENT_USER in ~/.mono/registry).
        Dim home = Path.Combine(Environment.GetEnvironmentVariable("WINHOST_ROOT"), "trial-" & Guid.NewGuid().ToString("N"))
        ' The key folder sits under the trial home, so the registry values written here are the
        ' only ones the started program sees.
        Dim key = Path.Combine(home, ".mono", "registry", "CurrentUser", "software", "rhizome", "sara")
        Directory.CreateDirectory(key)
        ' The trial values place the end date long in the past.
        File.WriteAllText(Path.Combine(key, "values.xml"), "<values><value name=""LimVer"" type=""string"">1</value><value name=""LimDt"" type=""string"">2000/01/01</value></values>")
        ' The file this environment variable names is read after the run, to find the order page
        ' the program asked to open.
        Dim log = Environment.GetEnvironmentVariable("WINHOST_OPEN_LOG")
        ' The program runs as its own process under mono, with HOME set to the trial home.
        Dim start As New Diagnostics.ProcessStartInfo("mono", """" & GetType(CALTARIO.mainmenu).Assembly.Location & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("HOME") = home
        ' The program started as the user starts it, and the message box's はい (its Yes button) clicked.
        Using program = Diagnostics.Process.Start(start),
              answer = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("xdotool", "search --sync --onlyvisible --name ^Yes$ mousemove --window %1 10 10 click 1") With {.UseShellExecute = False})
            ' Waits up to a minute. Both processes are killed if still running, so neither
            ' outlives the test, and only then does it assert that the program ended.
            Dim ended = program.WaitForExit(60000)
            If Not ended Then program.Kill()
            If Not answer.HasExited Then answer.Kill()
            Assert.True(ended)
        End Using
        ' A missing log reads as an empty string, so the check fails instead of throwing.
        Assert.Contains("http://www.vendor.example", If(File.Exists(log), File.ReadAllText(log), ""))
    End Sub

    <Fact>
    Public Sub TheStartExportsEachNumberLabelOfTheDeathRegisterUnderItsOwnName()
        Directory.CreateDirectory("C:\CALTARIO\bin\Reports")
        ' Two number labels, which must each come out under an element named after its own key.
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf & "KakoSuu1=墓地面積" & vbCrLf & "KakoSuu2=納骨数" & vbCrLf)
        CALTARIO.CreatingXML.CreateAIniFile_XML()
        Dim xml = File.ReadAllText("C:\CALTARIO\bin\Reports\IniFileList.xml")
        Assert.Contains("<KakoSuu1>墓地面積</KakoSuu1>", xml)
        Assert.Contains("<KakoSuu2>納骨数</KakoSuu2>", xml)
    End Sub

    ''' <summary>Builds the shipped databases into a new folder and points caltario.ini at them.</summary>
    Private Shared Function Databases() As String
        ' Four folders above the test binaries' base directory; the build script lives under this
        ' folder.
        Dim top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Dim dir = Path.Combine(Path.GetTempPath(), "caltario-db-" & Guid.NewGuid().ToString("N"))
        ' Run throws when the build exits with an error, so no test works on a broken copy.
        Run("bash", """" & top & "/001_CALTARIO/db/build.sh"" """ & dir & """")
        Directory.CreateDirectory("C:\CALTARIO")
        ' Only the register, members and cash book A entries are written, the three files these
        ' tests use.
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf & "SaraFileName=" & dir & "/CALTARIO.mdb" & vbCrLf &
            "GenzaiFileName=" & dir & "/Genzai2004.mdb" & vbCrLf & "KeiriAFileName=" & dir & "/SaraKeiriA.mdb" & vbCrLf)
        Return dir
    End Function

    ''' <summary>Cash book A chosen, as the main menu chooses it through clsCashbookDatabaseInformation.</summary>
    Private Shared Sub CashBookA(dir As String)
        ' The cash book file is set first and then the edition value 2.
        Module1("KOleDbCon", dir & "/SaraKeiriA.mdb")
        Module1("SARASoftName", 2)
    End Sub

    ''' <summary>The cash book screen's account list, as frmKeiri holds it, showing account 1 (現金).</summary>
    Private Shared Function CashBook() As Form
        ' A plain form with only the lstKouza combo showing account 1; it is shown so the dialogs
        ' can be owned by it.
        Dim book As New Form
        Dim accounts As New DataTable
        accounts.Columns.Add("ID", GetType(Integer))
        accounts.Columns.Add("Ryakushou", GetType(String))
        accounts.Rows.Add(1, "現金")
        book.Controls.Add(New ComboBox With {.Name = "lstKouza", .DisplayMember = "Ryakushou", .ValueMember = "ID", .DataSource = accounts})
        book.Show()
        Return book
    End Function

    Private Shared Function Ctl(form As Form, name As String) As Control
        ' Finds the first control with this name, searching nested containers too; it throws if
        ' none exists.
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Rows(form As Form, grid As String) As IEnumerable(Of DataRow)
        ' The grid must be bound to a DataTable, or the cast throws.
        Return CType(CType(Ctl(form, grid), DataGridView).DataSource, DataTable).Rows.Cast(Of DataRow)()
    End Function

    Private Shared Function Query(db As String, sql As String) As String
        ' Output is redirected so the rows can be read back, and both the file and the SQL are
        ' quoted.
        Dim info As New Diagnostics.ProcessStartInfo("sqlite3", """" & db & """ """ & sql & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Diagnostics.Process.Start(info)
            ' Output is read to the end before WaitForExit, so a full pipe cannot block the child
            ' process.
            Dim text = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            ' Trim drops the trailing newline, so one-row results compare as a plain string.
            Return text.Trim()
        End Using
    End Function

    Private Shared Sub Run(file As String, args As String)
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(file, args) With {.UseShellExecute = False})
            p.WaitForExit()
            ' A non-zero exit code stops the test before it goes on with missing data.
            If p.ExitCode <> 0 Then Throw New InvalidOperationException(file & " failed")
        End Using
    End Sub

End Class
