Imports System.Windows.Forms

' Jobs of the household screen (frmBelcho2), a household moved to another number (frmShori), the death
' register's editor and the cash book's slips, each opened as the program opens it (the main menu's entry,
' or frmBelcho2 as Sub Main opens it for a house number), on the databases tests/run builds into
' C:\CALTARIO with the settings an install ships. Every question is answered はい.
Public Class HouseholdAndSlipJobsTests

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this constructor resets the shared state
    ''' before each job runs.
    ''' </summary>
    Public Sub New()
        ' Every test ends with Assert.Null(Failure). Clearing it here means that check judges only
        ' what happened during the current test.
        Failure = Nothing
        ' Four levels up from the test binaries' folder is the repository top, where 001_CALTARIO
        ' holds the settings file an install ships.
        Dim top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        File.Copy(Path.Combine(top, "001_CALTARIO", "caltario.ini"), "C:\CALTARIO\caltario.ini", True)
        CALTARIO.SetOleDbconnection.ConnectionText("")
        ' Both connections are set to Nothing, so a connection left open by an earlier test does
        ' not carry over.
        For Each v In {"GOleDbconnection", "FOleDbconnection"} : Module1(v, Nothing) : Next
        Module1("SARASoftName", 0)
    End Sub

    <Fact>
    Public Sub ASlipTemplateOnTheDriveIsHandedToTheOpenerWhateverThisMachinesRootHolds()
        ' A folder of the drive named as one this machine's root has too (a stray /CALTARIO there did the same to C:\CALTARIO\xls_user):
        ' Mono's process code drops the drive of what Process.Start is given, and only the host can put it back.
        Dim folder = "C:\tmp\slip" & Guid.NewGuid().ToString("N")
        Directory.CreateDirectory(folder)
        ' An empty file is enough, because only the path handed to the opener is checked, not the
        ' file's content.
        File.WriteAllText(folder & "\入金伝票.xls", "")
        Using menu As New CALTARIO.mainmenu, frm = FromTheMenu(menu, "伝票デザイン設定")
            Find(frm, "txtFileName1").Text = folder & "\入金伝票.xls"
            Press(frm, "btnEdit1")
        End Using
        Dim log = Environment.GetEnvironmentVariable("WINHOST_OPEN_LOG")
        ' The expected path is the host root joined with the folder minus its "C:\" and with
        ' slashes. For example, C:\tmp\slipab12 becomes <root>/tmp/slipab12/入金伝票.xls.
        Dim opened = Path.Combine(Environment.GetEnvironmentVariable("WINHOST_ROOT"), folder.Substring(3).Replace("\", "/"), "入金伝票.xls")
        ' The opener runs outside this process, so the log is polled up to 100 times, 50 ms apart,
        ' about five seconds in all.
        For i = 1 To 100
            If File.Exists(log) AndAlso File.ReadAllText(log).Contains(opened) Then Exit For
            Threading.Thread.Sleep(50)
        Next
        ' This is checked after the loop, so a timeout fails here and shows the log's text.
        Assert.Contains(opened, File.ReadAllText(log))
    End Sub

    <Fact>
    Public Sub TheTempleSavedInTempleInformationIsNamedOnTheChuuinTable()
        Dim report As String = ""
        Using menu As New CALTARIO.mainmenu, answer = Yes(), frm = FromTheMenu(menu, "過去帳の新規登録")
            ' The handler is set up before the press that shows the dialog, so it is in place when
            ' the dialog appears.
            WhenShown(Of CALTARIO.frmMasterUser)(Sub(dlg)
                                                     Find(dlg, "txtTempleName").Text = "西方寺"
                                                     Press(dlg, "btnRegist")
                                                 End Sub)
            ' The menu item has no control name that Find can reach, so the form's private field
            ' is read by reflection and clicked.
            CType(frm.GetType().GetField("_MenuItem22", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), MenuItem).PerformClick()
            Find(frm, "txtBuddhistName").Text = "釋浄心"
            Find(frm, "txtSeireki").Text = "2020"
            Find(frm, "txtMonth").Text = "3"
            Find(frm, "txtDay").Text = "15"
            Find(frm, "txtDeathAge").Text = "82"
            Find(frm, "txtJapanYear").Text = "令和2年"
            ' The viewer's text holds the report's fields, one "Name = value" per line.
            WhenShown(Of CALTARIO.frmPrintSara)(Sub(dlg) report = Find(dlg, "CrystalReportViewer1").Text)
            Press(frm, "btnPrintChuuin1")
        End Using
        Assert.Null(Failure)
        ' The text is split on CRLF or LF, and one whole line must read exactly "TeraName = 西方寺".
        Assert.Contains("TeraName = 西方寺", report.Split({vbCrLf, vbLf}, StringSplitOptions.None))
    End Sub

    <Fact>
    Public Sub NewRecordsFromTheHouseholdScreenAreSavedToThatHousehold()
        ' The household exists before the screen opens, so the screen loads it as its current
        ' house number.
        Sql("CALTARIO.mdb", "INSERT INTO Believer (HouseNo, FamilyName, Name) VALUES (1901, '柊', '誠');")
        ' The house number is set as Sub Main sets it before it opens frmBelcho2.
        Module1("ID", 1901L)
        Using household As New CALTARIO.frmBelcho2, answer = Yes()
            household.Show()
            WhenShown(Of CALTARIO.frmOldEdit)(Sub(dlg)
                                                  Find(dlg, "txtBuddhistName").Text = "釋真如"
                                                  Press(dlg, "btnRegist")
                                              End Sub)
            Press(household, "btnOldNew")
            WhenShown(Of CALTARIO.frmGenzaiEdit)(Sub(dlg)
                                                     Find(dlg, "txtName").Text = "結衣"
                                                     Press(dlg, "btnRegister")
                                                 End Sub)
            Press(household, "btnGenzaiNew")
            Assert.Null(Failure)
            ' Single fails unless each grid holds exactly one row. The death register grid is read
            ' by BuddhistName and the present-members grid by Name.
            Assert.Equal({"釋真如", "結衣"}, {"dgOld", "dgGenzai"}.Select(Function(g) CType(Find(household, g), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(If(g = "dgOld", "BuddhistName", "Name")).Value.ToString()).Single()))
        End Using
        ' Sql joins the selected fields with "|". FamilyName on the death record holds the
        ' householder's family and given name, joined by a full-width space.
        Assert.Equal("1901|柊　誠", Sql("CALTARIO.mdb", "SELECT HouseNo, FamilyName FROM Old WHERE BuddhistName = '釋真如'"))
        ' The present member goes to Genzai2004.mdb, not CALTARIO.mdb, with the householder in
        ' Setainushi.
        Assert.Equal("1901|柊　誠", Sql("Genzai2004.mdb", "SELECT HouseNo, Setainushi FROM Genzai WHERE Name = '結衣'"))
    End Sub

    <Fact>
    Public Sub AHouseholdMovedToAnotherNumberTakesItsCashBookEntriesAlong()
        ' The settings text is kept so the Finally block can put it back after the line appended
        ' next.
        Dim ini = File.ReadAllText("C:\CALTARIO\caltario.ini")
        File.AppendAllText("C:\CALTARIO\caltario.ini", "AccountingNoCount=10" & vbCrLf)
        Sql("CALTARIO.mdb", "INSERT INTO Believer (HouseNo, FamilyName, Name) VALUES (1911, '楠', '進');")
        Sql("SaraKeiriJ.mdb", "INSERT INTO Meisai (ID, HouseNo) VALUES (1911, '1911');")
        ' The house numbers asked for, typed in and confirmed.
        Dim typeIn = Sub(houseNo As String) WhenShown(Sub(dlg)
                                                           ' Each prompt is expected to hold exactly one
                                                           ' TextBox. Its AcceptButton confirms what was typed.
                                                           dlg.Controls.OfType(Of TextBox)().Single().Text = houseNo
                                                           dlg.AcceptButton.PerformClick()
                                                       End Sub)
        Try
            Using menu As New CALTARIO.mainmenu, answer = Yes()
                ' This answer is queued before the entry is opened, for the first house number
                ' asked for.
                typeIn("1911")
                Using frm = FromTheMenu(menu, "世帯の削除・データの初期化")
                    CType(Find(frm, "RadioButton2"), RadioButton).Checked = True
                    ' The new number is queued after the second radio button is chosen and before
                    ' btnNext, which asks for it.
                    typeIn("1912")
                    Press(frm, "btnNext")
                End Using
            End Using
        Finally
            ' The settings are restored even when the job throws.
            File.WriteAllText("C:\CALTARIO\caltario.ini", ini)
        End Try
        Assert.Null(Failure)
        ' The entry that was filed under 1911 must now carry 1912.
        Assert.Equal("1912", Sql("SaraKeiriJ.mdb", "SELECT HouseNo FROM Meisai WHERE ID = 1911"))
    End Sub

    <Fact>
    Public Sub TheHouseholdScreenPrintsItsHouseholdsLists()
        ' The preview pictures the print screen shows: blank ones, as an install ships them.
        Directory.CreateDirectory("C:\CALTARIO\bin\Images\一覧表")
        ' The seven pictures are 1×1 GIFs. Only their presence matters to the print screen.
        For Each name In {"家別過去帳", "檀家カルテ", "檀家カルテ2", "家別過去帳A4", "家別現在帳A4", "檀家カルテ4", "家別過去帳A4-2"}
            Using bmp As New Drawing.Bitmap(1, 1), s As New MemoryStream()
                bmp.Save(s, Drawing.Imaging.ImageFormat.Gif)
                File.WriteAllBytes("C:\CALTARIO\bin\Images\一覧表\" & name & ".gif", s.ToArray())
            End Using
        Next
        Sql("CALTARIO.mdb", "INSERT INTO Believer (HouseNo, FamilyName, Name) VALUES (1902, '樫', '実');")
        Module1("ID", 1902L)
        Dim shown As String = ""
        Using household As New CALTARIO.frmBelcho2
            household.Show()
            ' What is captured is the group box's title, a space, then the file-name part of the
            ' picture box's text.
            WhenShown(Of CALTARIO.frmPrintSelect)(Sub(dlg) shown = Find(dlg, "GroupBox1").Text & " " & Path.GetFileName(Find(dlg, "PictureBox1").Text))
            Press(household, "btnPrint")
            ' The householder label joins family and given name with a full-width space.
            Assert.Equal("樫　実", Find(household, "lblSetainushi").Text)
        End Using
        Assert.Null(Failure)
        ' Backslashes become slashes and any /一覧表/ segment is removed before comparing, so how the
        ' folder part is written does not affect the match.
        Assert.Equal("家別過去帳一覧表 家kako.rpt", shown.Replace("\", "/").Replace("/一覧表/", ""))
    End Sub

    <Fact>
    Public Sub TheFirstMemoIsChosenFromItsRemarks()
        ' FormID 2 with BikouNo 1 is the row the first memo button lists on the death record
        ' screen.
        Sql("CALTARIO.mdb", "INSERT INTO MasterSummary (ID, FormID, BikouNo, Name) VALUES (1901, 2, 1, '納骨堂に安置');")
        Using menu As New CALTARIO.mainmenu, answer = Yes(), frm = FromTheMenu(menu, "過去帳の新規登録")
            ' The row whose Name matches is picked when the search dialog opens, and is handed
            ' back to the caller.
            ChooseWhenShown(Of CALTARIO.frmSearchMaster)("Name", "納骨堂に安置")
            Press(frm, "btnBikou1")
            Assert.Null(Failure)
            Assert.Equal("納骨堂に安置", Find(frm, "txtMemo").Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheSlipButtonsFollowIncomeOrExpense()
        Using menu As New CALTARIO.mainmenu, answer = Yes(), frm = FromTheMenu(menu, "記帳しないデータの入力")
            ' The order here matches the Boolean arrays: receipt, receiving slip, then
            ' disbursement slip.
            Dim slips = {"btnPrintReceipt", "btnPrintReceivingSlip", "btnPrintDisbursementSlip"}
            CType(Find(frm, "lstShuushi"), ComboBox).SelectedItem = "支出"
            ' Expense enables only the disbursement slip.
            Assert.Equal({False, False, True}, slips.Select(Function(b) Find(frm, b).Enabled))
            CType(Find(frm, "lstShuushi"), ComboBox).SelectedItem = "収入"
            ' Income enables the receipt and the receiving slip and disables the disbursement
            ' slip.
            Assert.Equal({True, True, False}, slips.Select(Function(b) Find(frm, b).Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub TheOriginalSlipsCounterpartIsChosenAsAHouseholdOrACompany()
        ' SectionName is set so the household choice can be seen filling txtSectionName.
        Sql("CALTARIO.mdb", "INSERT INTO Believer (HouseNo, FamilyName, Name, SectionName) VALUES (1903, '楓', '和夫', '東町');")
        ' The company's ID equals the house number, so lblHouseNo reads 1903 after either choice.
        Sql("SaraKeiri.mdb", "INSERT INTO MasterCompany (ID, Name) VALUES (1903, '花屋');")
        Using menu As New CALTARIO.mainmenu, answer = Yes(), frm = FromTheMenu(menu, "オリジナル伝票")
            ChooseWhenShown(Of CALTARIO.frmSearchHome)("HouseNo", "1903")
            Press(frm, "btnSelectHuman")
            ' lblButtonKB records which button chose the counterpart: 1 after the household
            ' search.
            Assert.Equal({"1903", "楓　和夫", "東町", "1"}, {"lblHouseNo", "txtSetainushi", "txtSectionName", "lblButtonKB"}.Select(Function(b) Find(frm, b).Text))
            ChooseWhenShown(Of CALTARIO.frmSearchMaster)("Name", "花屋")
            Press(frm, "btnCompany")
            ' After the company search, lblButtonKB reads 2 and the counterpart box takes the
            ' company's name.
            Assert.Equal({"1903", "花屋", "2"}, {"lblHouseNo", "txtSetainushi", "lblButtonKB"}.Select(Function(b) Find(frm, b).Text))
        End Using
        Assert.Null(Failure)
    End Sub

    <Fact>
    Public Sub AFreshInstallListsAnExpenseItemToMakeTheFirstAccountUnder()
        ' No rows are added, so both lists show only what a fresh install holds.
        Using menu As New CALTARIO.mainmenu, answer = Yes(), frm = FromTheMenu(menu, "勘定科目の新規登録")
            CType(Find(frm, "lstShuushiKB"), ComboBox).SelectedItem = "支出"
            ChooseWhenShown(Of CALTARIO.frmSearchMaster)("Name", "支出")
            ' The D list is opened first; the test then chooses from the C list with 寺院支出.
            Press(frm, "btnDList")
            ChooseWhenShown(Of CALTARIO.frmSearchMaster)("Name", "寺院支出")
            Press(frm, "btnCList")
            Assert.Null(Failure)
            Assert.Equal({"支出", "寺院支出"}, {"txtDKamoku", "txtCKamoku"}.Select(Function(b) Find(frm, b).Text))
        End Using
    End Sub

End Class
