' The cash book screen (frmKeiri) on the databases that 001_CALTARIO/db/build.sh builds.
Imports System.Windows.Forms

Public Class KeiriJobsTests
    Implements IDisposable

    ''' <summary>
    ''' The OleDb types are taken from the program's own assembly, and the connection and commands
    ''' are late-bound through Object.
    ''' </summary>
    Private Shared ReadOnly Program As Reflection.Assembly = GetType(CALTARIO.CommandDataSet).Assembly
    Private Const Ini As String = "C:\CALTARIO\caltario.ini"
    ''' <summary>
    ''' A unique temporary folder per test instance keeps parallel or repeated runs from sharing
    ''' databases.
    ''' </summary>
    Private ReadOnly Data As String = Path.Combine(Path.GetTempPath(), "caltario-keiri-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The existing settings, or Nothing if there were none, are captured at construction so
    ''' Dispose can restore or remove them.
    ''' </summary>
    Private ReadOnly OldIni As String = If(File.Exists(Ini), File.ReadAllText(Ini), Nothing)

    Public Sub New()
        Dim top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        ' build.sh writes the databases into the Data folder. WaitForExit makes sure they exist
        ' before the settings point at them.
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("bash", """" & top & "/001_CALTARIO/db/build.sh"" """ & Data & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        Directory.CreateDirectory("C:\CALTARIO")
        ' The settings hold only IEFileName, pointing into the freshly built folder.
        File.WriteAllText(Ini, "[Startup]" & vbCrLf & "IEFileName=" & Data & "/IE.mdb" & vbCrLf)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A settings file that did not exist before this test is deleted, not left behind.
        If OldIni Is Nothing Then File.Delete(Ini) Else File.WriteAllText(Ini, OldIni)
        Directory.Delete(Data, True)
        ' The cash book connections are cleared so a later test does not reuse one pointing at the
        ' deleted folder.
        Module1("KOleDbCon", Nothing)
        Module1("KOleDbconnection", Nothing)
    End Sub

    <Fact>
    Public Sub CashBookListsTheAccountsJournalLinesWithTheirRunningBalance()
        Dim book = Data & "/SaraKeiri.mdb"
        Dim conn As Object = Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & book & ";")
        conn.Open()
        ' The first two rows belong to account 1 and the third to account 2. The screen lists only
        ' account 1, even though the third row's date falls between them.
        For Each insert As String In {
                "INSERT INTO Meisai (ID, MeisaiDate, SkamokuNo, SkoumokuName, Shuunyuukingaku, Shishutukingaku, Kingaku, Hyouzijun, KouzaID) VALUES (1, #2026/04/01#, 1, 'お布施', 30000, 0, 30000, 1, 1)",
                "INSERT INTO Meisai (ID, MeisaiDate, SkamokuNo, SkoumokuName, Shuunyuukingaku, Shishutukingaku, Kingaku, Hyouzijun, KouzaID) VALUES (2, #2026/04/03#, 2, '光熱費', 0, 8000, 8000, 2, 1)",
                "INSERT INTO Meisai (ID, MeisaiDate, SkamokuNo, SkoumokuName, Shuunyuukingaku, Shishutukingaku, Kingaku, Hyouzijun, KouzaID) VALUES (3, #2026/04/02#, 1, '別口座', 5000, 0, 5000, 3, 2)"}
            Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbCommand"), insert, conn).ExecuteNonQuery()
        Next
        conn.Close()
        ' As the main menu's cash book entry sets them.
        Module1("KOleDbCon", book)
        ' The connection string is rebuilt for the cash book from the KOleDbCon path just set.
        CALTARIO.SetOleDbconnection.ConnectionText("Keiri")
        Using frm As New CALTARIO.frmKeiri
            frm.Show()
            Dim grid = CType(frm.Controls.Find("FpSpread1", True)(0), DataGridView)
            Dim lines = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) $"{r.Cells("SkoumokuName").Value} {CLng(r.Cells("Zandaka").Value)}").ToArray()
            ' The running balance is 30000 after the offering, then 30000 − 8000 = 22000 after the
            ' utilities expense.
            Assert.Equal({"お布施 30000", "光熱費 22000"}, lines)
            ' The count label reflects only the two account-1 lines.
            Assert.Equal("2", frm.Controls.Find("lblCount", True)(0).Text)
            frm.Close()
        End Using
    End Sub

End Class
