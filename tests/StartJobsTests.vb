' The start of the program: the start-up password dialog that CheckRegist opens, and the one-household
' screen that Sub Main opens for a house number, through the program's own code.
Imports System.Windows.Forms
Imports Microsoft.Win32

Public Class StartJobsTests

    Private Shared ReadOnly Program As Reflection.Assembly = GetType(CALTARIO.frmBelcho2).Assembly

    <Fact>
    Public Sub AWrongStartPasswordIsRefusedAndTheSetOneLetsTheStartGoOn()
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Rhizome\Sara\PWD")
        Dim before As Object = key.GetValue("string")
        key.SetValue("string", "kannon")
        Try
            Dim pwd As New CALTARIO.InputPwd
            Ctl(pwd, "lblPasswordType").Text = "0"
            pwd.Show()
            Ctl(pwd, "txtPass").Text = "jizou"
            CType(Ctl(pwd, "Button1"), Button).PerformClick()
            Assert.True(pwd.Visible)
            Assert.NotEqual(DialogResult.OK, pwd.DialogResult)
            Ctl(pwd, "txtPass").Text = "kannon"
            CType(Ctl(pwd, "Button1"), Button).PerformClick()
            Assert.Equal(DialogResult.OK, pwd.DialogResult)
            pwd.Dispose()
        Finally
            key.SetValue("string", If(before, ""))
            key.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AHouseNumberShowsThatHouseholdWithItsDeceasedLivingMembersAndVisits()
        Dim top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Dim dir = Path.Combine(Path.GetTempPath(), "caltario-db-" & Guid.NewGuid().ToString("N"))
        Run("bash", """" & top & "/001_CALTARIO/db/build.sh"" """ & dir & """")
        Directory.CreateDirectory("C:\CALTARIO")
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf & "SaraFileName=" & dir & "/CALTARIO.mdb" & vbCrLf & "GenzaiFileName=" & dir & "/Genzai2004.mdb" & vbCrLf)
        Run("sqlite3", """" & dir & "/CALTARIO.mdb"" ""INSERT INTO Believer (HouseNo, FamilyName, Name) VALUES (12, '山田', '太郎'); " &
            "INSERT INTO Old (ID, HouseNo, BuddhistName) VALUES (1, 12, '釈浄信'), (2, 13, '釈妙華'); INSERT INTO GakkiMeisai (HouseNo, Tantou) VALUES (12, '住職');""")
        Run("sqlite3", """" & dir & "/Genzai2004.mdb"" ""INSERT INTO Genzai (ID, HouseNo, FamilyName, Name) VALUES (1, 12, '山田', '花子'), (2, 14, '佐藤', '一郎');""")
        Program.GetType("CALTARIO.Module1").GetField("ID").SetValue(Nothing, 12L)

        Using household As New CALTARIO.frmBelcho2
            household.Show()
            Application.DoEvents()
            Assert.Equal("山田　太郎", Ctl(household, "lblSetainushi").Text)
            Assert.Equal("釈浄信", Rows(household, "dgOld").Single()("BuddhistName"))
            Assert.Equal("花子", Rows(household, "dgGenzai").Single()("Name"))
            Assert.Equal("住職", Rows(household, "dgGakki").Single()("Tantou"))
        End Using
    End Sub

    Private Shared Function Ctl(form As Form, name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Rows(form As Form, grid As String) As IEnumerable(Of DataRow)
        Return CType(CType(Ctl(form, grid), DataGridView).DataSource, DataTable).Rows.Cast(Of DataRow)()
    End Function

    Private Shared Sub Run(file As String, args As String)
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(file, args) With {.UseShellExecute = False})
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException(file & " failed")
        End Using
    End Sub

End Class
