Imports System.Windows.Forms

' The entry screens through their own routines: a new household (frmBelcho3) and a new death record
' (frmOldEdit) registered into the database, a household's joint name deleted, the original-slip lines
' set on frmItemSetting and kept in caltario.ini, and an original slip (frmOriginalSlip) registered into
' the cash book.
Public Class FormRoutinesTests

    ''' <summary>
    ''' The assembly in which the OleDb types are looked up by name and then created.
    ''' </summary>
    Private Shared ReadOnly Program As Reflection.Assembly = GetType(CALTARIO.frmItemSetting).Assembly
    ''' <summary>
    ''' A GUID in "N" format makes the folder unique to each test instance.
    ''' </summary>
    Private ReadOnly Data As String = Path.Combine(Path.GetTempPath(), "caltario-forms-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        ' Four levels up from the test output folder is the repository top with 001_CALTARIO.
        Dim top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        ' Both paths are quoted as single arguments; waiting for exit makes the databases exist
        ' before the ini names them.
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("bash", """" & top & "/001_CALTARIO/db/build.sh"" """ & Data & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        Directory.CreateDirectory("C:\CALTARIO")
        ' Written whole, so every test starts from these five names, all pointing into this
        ' instance's folder.
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf &
            "SaraFileName=" & Data & "/CALTARIO.mdb" & vbCrLf & "GenzaiFileName=" & Data & "/Genzai2004.mdb" & vbCrLf &
            "KeiriAFileName=" & Data & "/SaraKeiriA.mdb" & vbCrLf & "IEFileName=" & Data & "/IE.mdb" & vbCrLf &
            "MasterYearAnniversary=" & Data & "/MasterYearAnniversary.mdb" & vbCrLf)
        ' Set before any form is constructed, so each form starts from these values.
        Module1("SARASoftName", 0)
        Module1("FormName2", "")
        Module1("KB", False)
        ' A new, unopened connection to this folder's cash book.
        Module1("KOleDbconnection", Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Data & "/SaraKeiriA.mdb;"))
        Program.GetType("CALTARIO.SetOleDbconnection").GetMethod("ConnectionText").Invoke(Nothing, {"Sara"})
        ' Accounts 1 (現金) and 7 (郵便局) and item 5, whose middle name 寄付金 is what the slip tests
        ' expect to see shown and stored.
        Sql("SaraKeiriA", "INSERT INTO MasterKouza (ID, Ryakushou) VALUES (1, '現金')")
        Sql("SaraKeiriA", "INSERT INTO MasterKouza (ID, Ryakushou) VALUES (7, '郵便局')")
        Sql("SaraKeiriA", "INSERT INTO MasterKoumoku (ID, DkamokuNo, CkamokuNo, SkamokuNo, DkamokuName, CkamokuName, SkamokuName) VALUES (5, 1, 2, 3, '収入', '寄付金', '布施')")
    End Sub

    ''' <summary>Runs SQL on a database; a SELECT gives its rows as "a|b|…" lines.</summary>
    Private Function Sql(db As String, text As String) As List(Of String)
        Dim rows As New List(Of String)
        ' A new connection for every call, to the database named by db in this instance's folder.
        Dim conn = Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Data & "/" & db & ".mdb;")
        conn.Open()
        Try
            Dim cmd = Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbCommand"), text, conn)
            ' An INSERT gives a reader without rows, so it comes back as an empty list.
            Using r = cmd.ExecuteReader()
                While r.Read()
                    ' A null column gives an empty string, so a row whose first column is null and
                    ' second is False reads "|False".
                    rows.Add(String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(i) r.GetValue(i).ToString())))
                End While
            End Using
        Finally
            ' Closed in Finally, so a failing command does not leave the database open for the
            ' form under test.
            conn.Close()
        End Try
        Return rows
    End Function

    ''' <summary>Answers the message boxes the screen shows, in turn, and keeps their captions.</summary>
    Private Shared Function Answer(shown As List(Of String), ParamArray answers() As DialogResult) As Timer
        ' Answers are given in the order passed; once they run out, each further modal form is
        ' answered Cancel.
        Dim queue As New Queue(Of DialogResult)(answers)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.Modal Then
                                       shown.Add(f.Text)
                                       ' Setting DialogResult ends the modal loop, so the box
                                       ' closes and the screen's code continues with that answer.
                                       f.DialogResult = If(queue.Count > 0, queue.Dequeue(), DialogResult.Cancel)
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub NewHouseholdIsRegisteredUnderTheNextHouseNumber()
        Dim shown As New List(Of String)
        ' The timer is disposed when the block ends, so no later test's dialogs are answered by
        ' it.
        Using Answer(shown, DialogResult.Yes)
            Using frm As New CALTARIO.frmBelcho3()
                frm.Show()
                ' With the Believer table still empty, the first number offered is 1.
                Assert.Equal("1", Find(frm, "txtHouseNo").Text)
                Find(frm, "txtFamilyName").Text = "山田"
                Find(frm, "txtName").Text = "太郎"
                Find(frm, "txtAddress1").Text = "京都市"
                CType(Find(frm, "btnRegister"), Button).PerformClick()
            End Using
        End Using
        Assert.Equal({"保存の確認"}, shown.ToArray())
        ' One row, "HouseNo|FamilyName|Name|Address1".
        Assert.Equal({"1|山田|太郎|京都市"}, Sql("CALTARIO", "SELECT HouseNo, FamilyName, Name, Address1 FROM Believer").ToArray())
    End Sub

    <Fact>
    Public Sub JointNameDeletedFromAHouseholdIsClearedWithItsPrintFlag()
        ' Jet stores True as -1, so the print flag starts set.
        Sql("CALTARIO", "INSERT INTO Believer (HouseNo, FamilyName, Name, Renmei1, RenmeiKB1) VALUES (12, '山田', '太郎', '山田一郎', -1)")
        ' The household opened as frmBelcho2's 世帯主詳細 button opens it.
        For Each v In {"FormName", "FormName2"} : Module1(v, "frmBelcho2") : Next
        Module1("KB", True)
        ' A Long, the same number as the HouseNo inserted above.
        Module1("ID", 12L)
        Dim shown As New List(Of String)
        Using Answer(shown, DialogResult.Yes)
            Using frm As New CALTARIO.frmBelcho3()
                frm.Show()
                Assert.Equal("山田一郎", Find(frm, "txtRenmei1").Text)
                CType(Find(frm, "btnRenmeiDel1"), Button).PerformClick()
            End Using
        End Using
        Assert.Equal({"連名削除"}, shown.ToArray())
        ' Renmei1 is read back as null (the empty part before the bar) and RenmeiKB1 as False.
        Assert.Equal({"|False"}, Sql("CALTARIO", "SELECT Renmei1, RenmeiKB1 FROM Believer WHERE HouseNo=12").ToArray())
    End Sub

    <Fact>
    Public Sub NewDeathRecordIsRegisteredWithItsDatesOfDeathAndBirth()
        Module1("FormName2", "frmKako")
        Dim shown As New List(Of String)
        Using Answer(shown, DialogResult.Yes)
            Using frm As New CALTARIO.frmOldEdit()
                frm.Show()
                Find(frm, "txtBuddhistName").Text = "釋浄心"
                Find(frm, "txtSeireki").Text = "2020"
                Find(frm, "txtMonth").Text = "3"
                Find(frm, "txtDay").Text = "15"
                ' The assertion expects 不明 to be stored as -1 in DeathAge.
                Find(frm, "txtDeathAge").Text = "不明"
                ' 昭和 15: 昭和 1 is 1926, so year 15 is 1940, the BirthNen the assertion expects.
                CType(Find(frm, "cmbJapanYear"), ComboBox).SelectedItem = "昭和"
                Find(frm, "txtBYear").Text = "15"
                Find(frm, "txtBMonth").Text = "5"
                Find(frm, "txtBDay").Text = "3"
                ' Shown before registering: 2021, one year after the year of death 2020.
                Assert.Equal("2021", Find(frm, "lblYear1").Text)
                CType(Find(frm, "btnRegist"), Button).PerformClick()
            End Using
        End Using
        Assert.Equal({"保存の確認"}, shown.ToArray())
        Dim row = Sql("CALTARIO", "SELECT ID, BuddhistName, Seireki, Tuki, Hi, DeathAge, BirthWareki, BirthJapanYear, BirthNen, DeathDate, Birthday FROM Old").Single().Split("|"c)
        ' ID is 1 because this is the first record in Old.
        Assert.Equal({"1", "釋浄心", "2020", "3", "15", "-1", "昭和", "15", "1940"}, row.Take(9).ToArray())
        ' Only the date parts are compared, so the stored time of day does not matter.
        Assert.Equal({#3/15/2020#, #5/3/1940#}, {CDate(row(9)).Date, CDate(row(10)).Date})
    End Sub

    <Fact>
    Public Sub OriginalSlipLinesAreStoredForTheEditionAndShownAgain()
        ' With this value the assertions expect the settings under keys with the Kaikei2 prefix.
        Module1("SARASoftName", 2)
        Dim shown As New List(Of String)
        Using Answer(shown, DialogResult.Yes)
            Using frm As New CALTARIO.frmItemSetting()
                frm.Show()
                Find(frm, "txtItem1").Text = "御布施"
                ' The label is set directly to the item's ID 5 inserted in New.
                Find(frm, "lblKamokuID1").Text = "5"
                ' 7 is the ID of 郵便局.
                CType(Find(frm, "cmbKouza1"), ComboBox).SelectedValue = 7
                CType(Find(frm, "btnRegister"), Button).PerformClick()
            End Using
        End Using
        Assert.Equal({"保存の確認"}, shown.ToArray())
        Dim ini = File.ReadAllText("C:\CALTARIO\caltario.ini")
        Assert.Contains("Kaikei2Item1=御布施", ini)
        Assert.Contains("Kaikei2KouzaID1=7", ini)
        ' A new instance reads the lines back from caltario.ini, not from the first form.
        Using again As New CALTARIO.frmItemSetting()
            again.Show()
            Assert.Equal("御布施", Find(again, "txtItem1").Text)
            ' 寄付金 is the middle name of item 5, found from the stored ID.
            Assert.Equal("寄付金", Find(again, "txtCKamoku1").Text)
            Assert.Equal(7, CType(Find(again, "cmbKouza1"), ComboBox).SelectedValue)
            ' A line that was never set shows the first entry of its account list.
            Assert.Equal(0, CType(Find(again, "cmbKouza2"), ComboBox).SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub OriginalSlipRegistersTheAmountOfAConfiguredLineInTheCashBook()
        Module1("SARASoftName", 2)
        ' Appended to [Startup]; with account 0 the assertion expects YGenkinKB True.
        File.AppendAllText("C:\CALTARIO\caltario.ini", "Kaikei2Item1=御布施" & vbCrLf & "Kaikei2KamokuID1=5" & vbCrLf & "Kaikei2KouzaID1=0" & vbCrLf)
        Dim shown As New List(Of String)
        Using Answer(shown, DialogResult.Yes)
            Using frm As New CALTARIO.frmOriginalSlip()
                frm.Show()
                Assert.Equal("御布施", Find(frm, "lblItem1").Text)
                Find(frm, "txtMeisaiDate").Text = "2024/04/08"
                Find(frm, "numKingaku1").Text = "3000"
                ' Unchecked, so registering does not print.
                CType(Find(frm, "chkPrint"), CheckBox).Checked = False
                CType(Find(frm, "btnRegister"), Button).PerformClick()
            End Using
        End Using
        Assert.Equal({"保存の確認"}, shown.ToArray())
        Dim row = Sql("SaraKeiriA", "SELECT KamokuID, CkamokuName, Shuunyuukingaku, YGenkinKB, MeisaiDate FROM Meisai").Single().Split("|"c)
        ' The amount goes through CDec and CLng, so only the whole number is compared, whatever
        ' decimal places the stored text carries.
        Assert.Equal({"5", "寄付金", "3000", "True"}, {row(0), row(1), CLng(CDec(row(2))).ToString(), row(3)})
        Assert.Equal(#4/8/2024#, CDate(row(4)).Date)
    End Sub

    <Fact>
    Public Sub AnAmountOnASlipLineWithNoAccountIsRefused()
        Module1("SARASoftName", 2)
        Dim shown As New List(Of String)
        ' Yes to the first save question, OK to the ERROR message, No to the second save question,
        ' in the order the screen asks them.
        Using Answer(shown, DialogResult.Yes, DialogResult.OK, DialogResult.No)
            Using frm As New CALTARIO.frmOriginalSlip()
                frm.Show()
                Find(frm, "numKingaku2").Text = "500"
                CType(Find(frm, "btnRegister"), Button).PerformClick()
                ' Still visible: registration was refused, and the form stayed open.
                Assert.True(frm.Visible)
                ' Closed by hand; the second 保存の確認 the assertion expects is answered with the
                ' queued No.
                frm.Close()
            End Using
        End Using
        Assert.Equal({"保存の確認", "ERROR", "保存の確認"}, shown.ToArray())
        ' Nothing was written to the cash book.
        Assert.Empty(Sql("SaraKeiriA", "SELECT ID FROM Meisai"))
    End Sub

End Class
