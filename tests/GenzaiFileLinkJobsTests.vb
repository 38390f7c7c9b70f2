Imports System.Windows.Forms

' The living members (frmGenzaiEdit) and the external file links (frmFileLinkEdit), opened from the main
' menu's entries and from the one-household screen (frmBelcho2) as the program opens them, on the
' databases tests/run builds into C:\CALTARIO. Every question is answered はい.
Public Class GenzaiFileLinkJobsTests

    ' The settings name only the register; the shared connections and the module (SARASoftName) are as at the start.
    Public Sub New()
        ' xUnit builds a new instance for each test, so this clears a failure left by an earlier
        ' test's dialog.
        Failure = Nothing
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf & "SaraFileName=C:\CALTARIO\CALTARIO.mdb" & vbCrLf)
        CALTARIO.SetOleDbconnection.ConnectionText("")
        For Each v In {"GOleDbconnection", "FOleDbconnection"} : Module1(v, Nothing) : Next
        Module1("SARASoftName", 0)
    End Sub

    ''' <summary>
    ''' Single throws when no row or more than one row holds the number; WhenShown catches that into
    ''' Failure and closes the dialog.
    ''' </summary>
    Private Sub ChooseHouseholdWhenShown(ByVal houseNo As String)
        WhenShown(Of CALTARIO.frmSearchHome)(Sub(dlg)
                                                 Dim grid = dlg.Controls.OfType(Of DataGridView)().First()
                                                 ' The first cell of the matching row becomes
                                                 ' current, so that row is the one btnSelect picks.
                                                 grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("HouseNo").Value.ToString() = houseNo).Cells(0)
                                                 Press(dlg, "btnSelect")
                                             End Sub)
    End Sub

    <Fact>
    Public Sub MembersAreSavedOneAfterAnotherTheFirstWithTheHouseholdChosen()
        ' House number 951 is used by this test only, so the WHERE clauses cannot pick up rows of
        ' others.
        Sql("CALTARIO.mdb", "INSERT INTO Believer (HouseNo, FamilyName, Name, Address1) VALUES (951, '檜垣', '正', '奈良市');")
        ' The three are disposed in reverse order: the form, then the answering timer, then the
        ' menu.
        Using menu As New CALTARIO.mainmenu, answer = Yes(), frm = FromTheMenu(menu, "現在帳(家族帳)の新規登録")
            ' Registered before the button is pressed: WhenShown only looks for forms opened after
            ' this call.
            ChooseHouseholdWhenShown("951")
            Press(frm, "btnSelectHuman")
            Find(frm, "txtName").Text = "澄子"
            Press(frm, "btnNextRegister")
            ' After the next-register button the house number is empty for the second member.
            Assert.Equal("", Find(frm, "txtHouseNo").Text)
            Find(frm, "txtName").Text = "陽太"
            Press(frm, "btnRegister")
            ' Registering closes the form and disposes it.
            Assert.True(frm.IsDisposed)
        End Using
        ' The first member carries the household's number, head as family and given name joined by
        ' a full-width space, and address; the second has 0 and empty fields. sqlite3 separates
        ' rows with LF.
        Assert.Equal("951|澄子|檜垣　正|奈良市" & vbLf & "0|陽太||", Sql("Genzai2004.mdb", "SELECT HouseNo, Name, Setainushi, Address1 FROM Genzai WHERE Name IN ('澄子', '陽太') ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub AMemberOpenedFromTheHouseholdScreenIsSavedAsEdited()
        Sql("CALTARIO.mdb", "INSERT INTO Believer (HouseNo, FamilyName, Name) VALUES (961, '楠', '一');")
        Sql("Genzai2004.mdb", "INSERT INTO Genzai (ID, HouseNo, FamilyName, Name) VALUES (961, 961, '楠', '二郎');")
        ' A Long, the household the screen loads.
        Module1("ID", 961L)
        Using household As New CALTARIO.frmBelcho2, answer = Yes()
            household.Show()
            ' Registered before the press, because the press opens the dialog modally and returns
            ' only after the timer has used and closed it.
            WhenShown(Of CALTARIO.frmGenzaiEdit)(Sub(dlg)
                                                     Find(dlg, "txtZokugara").Text = "次男"
                                                     Press(dlg, "btnRegister")
                                                 End Sub)
            Press(household, "btnGenzaiEdit")
        End Using
        ' Failure is also Nothing if no dialog came within 100 ticks; the database check below
        ' covers that case.
        Assert.Null(Failure)
        Assert.Equal("961|二郎|次男", Sql("Genzai2004.mdb", "SELECT HouseNo, Name, Zokugara FROM Genzai WHERE ID = 961"))
    End Sub

    <Fact>
    Public Sub TheHouseholdEditedFromTheMemberScreenIsCopiedBackIntoIt()
        Sql("CALTARIO.mdb", "INSERT INTO Believer (HouseNo, FamilyName, Name, Address1) VALUES (971, '榊', '守', '堺市');")
        Using menu As New CALTARIO.mainmenu, answer = Yes(), frm = FromTheMenu(menu, "現在帳(家族帳)の新規登録")
            ' Typed directly, so the household edit opens on 971.
            Find(frm, "txtHouseNo").Text = "971"
            WhenShown(Of CALTARIO.frmBelcho3)(Sub(dlg)
                                                  Find(dlg, "txtAddress2").Text = "北町"
                                                  Press(dlg, "btnRegister")
                                              End Sub)
            Press(frm, "btnSetaiEdit")
            Assert.Null(Failure)
            ' After the household is saved, the member screen shows its head, first and second
            ' address lines.
            Assert.Equal({"榊　守", "堺市", "北町"}, {"txtSetainushi", "txtAddress1", "txtAddress2"}.Select(Function(b) Find(frm, b).Text))
        End Using
    End Sub

    <Fact>
    Public Sub AFileLinkIsRegisteredForTheChosenHouseholdWithItsFileCopied()
        Sql("CALTARIO.mdb", "INSERT INTO Believer (HouseNo, FamilyName, Name) VALUES (981, '椿', '道子');")
        ' Its content "plan" is what the copy is checked for.
        File.WriteAllText("C:\CALTARIO\図面.pdf", "plan")
        Using menu As New CALTARIO.mainmenu, answer = Yes(), frm = FromTheMenu(menu, "外部ファイルリンクの新規登録")
            ChooseHouseholdWhenShown("981")
            Press(frm, "btnSelectHuman")
            Find(frm, "txtTitle").Text = "墓所図面"
            Find(frm, "txtFileName").Text = "C:\CALTARIO\図面.pdf"
            Press(frm, "btnRegister")
        End Using
        ' The ID is given by the program, so it is kept apart and used to name the copied file.
        Dim row = Sql("filelink.mdb", "SELECT ID, HouseNo, Household, Title, DestinationFolder FROM FileLink WHERE HouseNo = 981").Split("|"c)
        ' DestinationFolder holds the extension, and the copy sits under filelink as the ID plus
        ' ".pdf".
        Assert.Equal({"981", "椿　道子", "墓所図面", ".pdf"}, row.Skip(1).ToArray())
        Assert.Equal("plan", File.ReadAllText("C:\CALTARIO\filelink\" & row(0) & ".pdf"))
    End Sub

    <Fact>
    Public Sub AFileLinkChosenOnTheHouseholdScreenIsDeleted()
        Sql("CALTARIO.mdb", "INSERT INTO Believer (HouseNo, FamilyName, Name) VALUES (991, '柊', '清');")
        Sql("filelink.mdb", "INSERT INTO FileLink (ID, HouseNo, Household, Title) VALUES (991, 991, '柊　清', '古い図面');")
        Module1("ID", 991L)
        Dim shown As String = Nothing
        Using household As New CALTARIO.frmBelcho2, answer = Yes()
            household.Show()
            WhenShown(Of CALTARIO.frmFileLinkEdit)(Sub(dlg)
                                                       ' Read before delete, to show that the dialog opened
                                                       ' on this household's link.
                                                       shown = Find(dlg, "txtTitle").Text
                                                       Press(dlg, "btnDelete")
                                                   End Sub)
            Press(household, "btnFileLinkEdit")
        End Using
        Assert.Null(Failure)
        Assert.Equal("古い図面", shown)
        ' sqlite3 prints nothing for no rows, which Sql trims to "".
        Assert.Equal("", Sql("filelink.mdb", "SELECT ID FROM FileLink WHERE HouseNo = 991"))
    End Sub

End Class
