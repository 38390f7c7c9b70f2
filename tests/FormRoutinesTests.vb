Imports System.Windows.Forms

' The setting of the original slip (オリジナル伝票項目設定): the seven lines (item, account, bank
' account) are stored in caltario.ini under the keys of the edition, and the screen shows them again.
Public Class FormRoutinesTests

    Private Shared ReadOnly Program As Reflection.Assembly = GetType(CALTARIO.frmItemSetting).Assembly
    Private ReadOnly Data As String = Path.Combine(Path.GetTempPath(), "caltario-slip-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Dim top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("bash", """" & top & "/001_CALTARIO/db/build.sh"" """ & Data & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        Directory.CreateDirectory("C:\CALTARIO")
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf)
        Module1("SARASoftName", 2)
        Module1("KOleDbconnection", Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Data & "/SaraKeiriA.mdb;"))
        Sql("INSERT INTO MasterKouza (ID, Ryakushou) VALUES (1, '現金')")
        Sql("INSERT INTO MasterKouza (ID, Ryakushou) VALUES (7, '郵便局')")
        Sql("INSERT INTO MasterKoumoku (ID, DkamokuName, CkamokuName, SkamokuName) VALUES (5, '収入', '寄付金', '布施')")
    End Sub

    Private Shared Sub Module1(field As String, value As Object)
        Program.GetType("CALTARIO.Module1").GetField(field).SetValue(Nothing, value)
    End Sub

    Private Sub Sql(text As String)
        Dim conn = Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Data & "/SaraKeiriA.mdb;")
        conn.Open()
        Try
            Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbCommand"), text, conn).ExecuteNonQuery()
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>Answers the message boxes the screen shows, in turn, and keeps their captions.</summary>
    Private Shared Function Answer(shown As List(Of String), ParamArray answers() As DialogResult) As Timer
        Dim queue As New Queue(Of DialogResult)(answers)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.Modal Then
                                       shown.Add(f.Text)
                                       f.DialogResult = If(queue.Count > 0, queue.Dequeue(), DialogResult.Cancel)
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    Private Shared Function Find(frm As Form, name As String) As Control
        Return frm.Controls.Find(name, True)(0)
    End Function

    <Fact>
    Public Sub OriginalSlipLinesAreStoredForTheEditionAndShownAgain()
        Dim shown As New List(Of String)
        Using Answer(shown, DialogResult.Yes)
            Using frm As New CALTARIO.frmItemSetting()
                frm.Show()
                Find(frm, "txtItem1").Text = "御布施"
                Find(frm, "lblKamokuID1").Text = "5"
                CType(Find(frm, "cmbKouza1"), ComboBox).SelectedValue = 7
                CType(Find(frm, "btnRegister"), Button).PerformClick()
            End Using
        End Using
        Assert.Equal({"保存の確認"}, shown.ToArray())
        Dim ini = File.ReadAllText("C:\CALTARIO\caltario.ini")
        Assert.Contains("Kaikei2Item1=御布施", ini)
        Assert.Contains("Kaikei2KouzaID1=7", ini)
        Using again As New CALTARIO.frmItemSetting()
            again.Show()
            Assert.Equal("御布施", Find(again, "txtItem1").Text)
            Assert.Equal("寄付金", Find(again, "txtCKamoku1").Text)
            Assert.Equal(7, CType(Find(again, "cmbKouza1"), ComboBox).SelectedValue)
            Assert.Equal(0, CType(Find(again, "cmbKouza2"), ComboBox).SelectedIndex)
        End Using
    End Sub

End Class
