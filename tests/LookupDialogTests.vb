Imports System.Windows.Forms

' The lookup dialogs, each opened from one of its real callers: the caller's button opens the dialog
' modally, the dialog lists the rows put into its table, and the chosen row lands in the boxes the
' caller reads. tests/run builds the databases into C:\CALTARIO.
Public Class LookupDialogTests

    ' The register is the one in C:\CALTARIO, opened afresh from the settings.
    Public Sub New()
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf & "SaraFileName=C:\CALTARIO\CALTARIO.mdb" & vbCrLf)
        CALTARIO.SetOleDbconnection.ConnectionText("")
        ' Most tests here use frmGakkiEdit, so the monthly visit list's context is set by default,
        ' and the other tests override it.
        OpenedFromTheMenuFor("frmGakkiList")
    End Sub

    ' The values the main menu sets before it opens an editor for a new entry in this context.
    Private Shared Sub OpenedFromTheMenuFor(ByVal context As String)
        ' Screen-transition variables are cleared first, so nothing from an earlier editor's
        ' session affects the new one.
        CALTARIO.Clear_Variable.ClearScreenTransitionVariable()
        For Each v In {"FormName", "FormName2"} : Module1(v, context) : Next
        For Each v In {"KB", "UpdateKB"} : Module1(v, False) : Next
    End Sub

    ' What a click, a double click or a key does to a control, which has no PerformClick of its own.
    Private Shared Sub Raise(ByVal target As Control, ByVal handler As String, ByVal e As EventArgs)
        ' The protected On* method is invoked by reflection, which raises the event as a real
        ' click or key would.
        target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Private Shared Sub Sql(ByVal text As String, Optional ByVal file As String = "CALTARIO.mdb")
        ' The program's C:\CALTARIO maps to the CALTARIO folder under WINHOST_ROOT, so the rows
        ' are written to the files the program reads.
        Dim db = Path.Combine(Environment.GetEnvironmentVariable("WINHOST_ROOT"), "CALTARIO", file)
        ' The statement is passed inside double quotes on the sqlite3 command line, so it must not
        ' contain a double quote itself.
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("sqlite3", """" & db & """ """ & text & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
    End Sub

    <Fact>
    Public Sub RemarkChosenFromTheMasterGoesToTheMonthlyVisitsPersonInCharge()
        ' Two remarks share FormID 12 and BikouNo 1, and a third has BikouNo 2. Choosing 担当 川口
        ' shows that the second of the pair, not the first, is the one taken.
        Sql("INSERT INTO MasterSummary (ID, FormID, BikouNo, Name) VALUES (901, 12, 1, '担当 山本'), (902, 12, 1, '担当 川口'), (903, 12, 2, '備考のみ');")
        Using frm As New CALTARIO.frmGakkiEdit()
            frm.Show()
            ChooseWhenShown(Of CALTARIO.frmSearchMaster)("Name", "担当 川口")
            Press(frm, "btnTantou")
            Assert.Equal("担当 川口", frm.Controls.Find("txtTantou", True)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub HouseholdFoundByItsReadingBecomesTheMonthlyVisitsHousehold()
        ' Both households share the family reading ﾋﾔﾏ, so the search lists two rows and 912 must
        ' be chosen by house number.
        Sql("INSERT INTO Believer (HouseNo, FamilyName, Name, FamilyNameKana, NameKana) VALUES (911, '檜山', '誠', 'ﾋﾔﾏ', 'ﾏｺﾄ'), (912, '檜山', '京子', 'ﾋﾔﾏ', 'ｷｮｳｺ');")
        Using frm As New CALTARIO.frmGakkiEdit()
            frm.Show()
            ChooseWhenShown(Of CALTARIO.frmSearchHome)("HouseNo", "912", "ﾋﾔﾏ")
            Press(frm, "btnSelectHuman")
            Assert.Equal("912", frm.Controls.Find("txtHouseNo", True)(0).Text)
            ' The householder box joins family and given name with a full-width space.
            Assert.Equal("檜山　京子", frm.Controls.Find("txtSetainushi", True)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub BuddhistNameOfTheHouseholdsDeadGoesToTheMonthlyVisitsMemo()
        ' Two records belong to house 920 and one to house 999. The house number typed next
        ' decides which dead the search offers.
        Sql("INSERT INTO Old (ID, HouseNo, BuddhistName, BelieverName) VALUES (921, 920, '釋浄心', '森 一'), (922, 920, '釋尼妙華', '森 花'), (923, 999, '釋別家', '他家');")
        Using frm As New CALTARIO.frmGakkiEdit()
            frm.Show()
            frm.Controls.Find("txtHouseNo", True)(0).Text = "920"
            frm.Controls.Find("txtSetainushi", True)(0).Text = "森　一"
            ChooseWhenShown(Of CALTARIO.frmSearchKako)("BuddhistName", "釋尼妙華")
            Press(frm, "btnOld")
            Assert.Equal("釋尼妙華", frm.Controls.Find("txtMemo1", True)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub BankBranchChosenGoesToTheHouseholdsBankBoxes()
        ' One bank has two branches. The choice of 002 proves the branch, not just the bank,
        ' reaches the boxes.
        Sql("INSERT INTO Bank VALUES ('0931', '湊信用金庫', 'ﾐﾅﾄｼﾝﾖｳｷﾝｺ', '001', '本店', 'ﾎﾝﾃﾝ'), ('0931', '湊信用金庫', 'ﾐﾅﾄｼﾝﾖｳｷﾝｺ', '002', '浜支店', 'ﾊﾏ');", "bank.mdb")
        ' frmBelcho3 opened as frmOldEdit's 世帯 button opens it for a new household.
        For Each v In {"FormName", "FormName2"} : Module1(v, "frmOldEdit") : Next
        ' These are the values frmOldEdit sets before it opens the household editor for a new
        ' household.
        Module1("SearchMstNo", 0)
        Module1("UpdateKB_Believer", False)
        Using frm As New CALTARIO.frmBelcho3()
            frm.Show()
            ChooseWhenShown(Of CALTARIO.frmSearchBank)("BranchNo", "002", "ﾐﾅﾄ")
            ' PerformClick does nothing for a button that cannot be selected. The button's tab
            ' page is found by walking up its parents and made the shown tab first.
            Dim page = frm.Controls.Find("btnBank", True)(0).Parent
            Do Until TypeOf page Is TabPage : page = page.Parent : Loop
            CType(page.Parent, TabControl).SelectedTab = CType(page, TabPage)
            Press(frm, "btnBank")
            ' The bank's number and name and the branch's number, name and reading are all copied
            ' from the chosen row.
            Assert.Equal({"0931", "湊信用金庫", "002", "浜支店", "ﾊﾏ"}, {"txtBankNo", "txtBankName", "txtBranchNo", "txtBranchName", "txtBranchNameKana"}.Select(Function(b) frm.Controls.Find(b, True)(0).Text))
        End Using
    End Sub

    <Fact>
    Public Sub DeathDateEnteredGoesToTheDeathRecordWithTheEraOfTheDay()
        OpenedFromTheMenuFor("frmKako")
        Using frm As New CALTARIO.frmOldEdit()
            frm.Show()
            WhenShown(Of CALTARIO.frmSearchYear)(Sub(dlg)
                                                     dlg.Controls.Find("txtSeireki", True)(0).Text = "2019"
                                                     dlg.Controls.Find("txtMonth", True)(0).Text = "04"
                                                     dlg.Controls.Find("txtDay", True)(0).Text = "30"
                                                     Press(dlg, "btnOK")
                                                 End Sub)
            Press(frm, "btnSelectYear")
            ' 30 April 2019 is the last day of Heisei, so the era reads 平成三十一年. The month "04"
            ' comes back as "4".
            Assert.Equal({"2019", "4", "30", "平成三十一年"}, {"txtSeireki", "txtMonth", "txtDay", "txtJapanYear"}.Select(Function(b) frm.Controls.Find(b, True)(0).Text))
        End Using
    End Sub

    <Fact>
    Public Sub WordsPickedFromTheDictionaryMakeTheBuddhistNameAndItsReading()
        ' The fourth word's reading is never searched, so only three words make up the name.
        Sql("INSERT INTO Houdic VALUES (1, '釋', 'ｼｬｸ'), (2, '浄', 'ｼﾞｮｳ'), (3, '心', 'ｼﾝ'), (4, '妙', 'ﾐｮｳ');", "houdic2004.mdb")
        OpenedFromTheMenuFor("frmKako")
        ' The button shows only in an edition with the dictionary (jiten in the edition file); this
        ' test's own call stands for that edition, and nothing else sets it.
        Module1("AppJiten", True)
        Using frm As New CALTARIO.frmOldEdit()
            frm.Show()
            ' The flag is cleared right after Show, once the button's visibility is fixed, so no
            ' later test sees the dictionary edition.
            Module1("AppJiten", False)
            WhenShown(Of CALTARIO.frmKmake)(Sub(dlg)
                                                Dim grid = dlg.Controls.OfType(Of DataGridView)().First()
                                                For Each yomi In {"ｼｬｸ", "ｼﾞｮｳ", "ｼﾝ"}
                                                    dlg.Controls.Find("txtYomi", True)(0).Text = yomi
                                                    Press(dlg, "btnSearch")
                                                    ' Double-clicking the first row of each search
                                                    ' result appends that word. The three picks build
                                                    ' 釋浄心 and ｼｬｸｼﾞｮｳｼﾝ in order.
                                                    Raise(grid, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                                                Next
                                                Press(dlg, "btnOK")
                                            End Sub)
            Press(frm, "btnBuddhist")
            Assert.Equal("釋浄心", frm.Controls.Find("txtBuddhistName", True)(0).Text)
            Assert.Equal("ｼｬｸｼﾞｮｳｼﾝ", frm.Controls.Find("txtBuddhistNameKana", True)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub TemplesOwnRecordSavedFromTheDeathRecordsMenuIsShownNextTime()
        OpenedFromTheMenuFor("frmKako")
        Dim shown As String = Nothing
        Using frm As New CALTARIO.frmOldEdit()
            frm.Show()
            ' The first click saves the temple's record. The second opens the same dialog again to
            ' read what it shows.
            Dim menu = CType(frm.GetType().GetField("_MenuItem22", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), MenuItem)
            WhenShown(Of CALTARIO.frmMasterUser)(Sub(dlg)
                                                     dlg.Controls.Find("txtTempleName", True)(0).Text = "浄願寺"
                                                     dlg.Controls.Find("txtTel1", True)(0).Text = "0123"
                                                     Press(dlg, "btnRegist")
                                                 End Sub)
            menu.PerformClick()
            WhenShown(Of CALTARIO.frmMasterUser)(Sub(dlg) shown = dlg.Controls.Find("txtTempleName", True)(0).Text & " " & dlg.Controls.Find("txtTel1", True)(0).Text)
            menu.PerformClick()
        End Using
        Assert.Equal("浄願寺 0123", shown)
    End Sub

    <Fact>
    Public Sub PictureRegisteredForAHouseholdsSlotIsMarkedOnTheHouseholdScreen()
        OpenedFromTheMenuFor("frmSearchPrint")
        ' The picture is written under WINHOST_ROOT, where the program can reach it as a host
        ' path.
        Dim picture = Path.Combine(Environment.GetEnvironmentVariable("WINHOST_ROOT"), "map.png")
        Using bmp As New Drawing.Bitmap(8, 8) : bmp.Save(picture) : End Using
        Using frm As New CALTARIO.frmBelcho3()
            frm.Show()
            frm.Controls.Find("txtHouseNo", True)(0).Text = "931"
            ' RegistPicture is called directly with the file's path, standing in for the dialog's
            ' file choice.
            WhenShown(Of CALTARIO.frmMap)(Sub(dlg) dlg.GetType().GetMethod("RegistPicture", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, {picture}))
            ' A click on this label opens the map dialog for the household's first picture slot.
            Raise(frm.Controls.Find("Label31", True)(0), "OnClick", EventArgs.Empty)
            Assert.True(File.Exists("C:\CALTARIO\pic\Believer\1\931.jpg"))
            Assert.True(frm.Controls.Find("lblMapRegist1", True)(0).Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ReadingTypedIntoTheFamilyNameGoesToItsKanaBox()
        OpenedFromTheMenuFor("frmSearchPrint")
        Using frm As New CALTARIO.frmBelcho3()
            frm.Show()
            Dim name = frm.Controls.Find("txtFamilyName", True)(0)
            For Each c In "ひやま"
                ' Each hiragana is sent as a key press, and the screen writes its half-width
                ' katakana reading into the kana box.
                Raise(name, "OnKeyPress", New KeyPressEventArgs(c))
            Next
            Assert.Equal("ﾋﾔﾏ", frm.Controls.Find("txtFamilyNameKana", True)(0).Text)
        End Using
    End Sub

End Class
