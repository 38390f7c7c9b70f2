Imports System.Windows.Forms

' The cash-book jobs opened from the main menu's entries as its clicks open them, on the first cash book
' (the one the menu's Load chooses), with databases built afresh for each test by 001_CALTARIO/db/build.sh
' and named in caltario.ini. Every question is answered はい unless a test answers it itself.
Public Class CashbookJobsTests
    Implements IDisposable

    ''' <summary>
    ''' The program reads its database paths from this fixed ini file, so each test rewrites it in
    ''' the constructor and puts back the earlier text in Dispose.
    ''' </summary>
    Private Const Ini As String = "C:\CALTARIO\caltario.ini"
    ''' <summary>
    ''' Each test instance gets its own folder under the temp path, named with a fresh GUID in "N"
    ''' form (32 hex digits, no hyphens), so databases built for one test never meet another's;
    ''' Dispose deletes it with everything in it.
    ''' </summary>
    Private ReadOnly Data As String = Path.Combine(Path.GetTempPath(), "caltario-cashbook-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Field initialisers run before the constructor body rewrites the ini, so this captures the
    ''' earlier text; Nothing means there was no file, and Dispose then deletes the one the test
    ''' wrote.
    ''' </summary>
    Private ReadOnly OldIni As String = If(File.Exists(Ini), File.ReadAllText(Ini), Nothing)
    Public Sub New()
        ' Cleared per test because several tests assert it is still Nothing after their jobs have
        ' run.
        Failure = Nothing
        ' Four ".." steps up from the test binaries' folder are taken as the folder that holds
        ' 001_CALTARIO; a base directory three folders deep under a tests folder lands on that
        ' folder's parent.
        Dim top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        ' Both paths are wrapped in double quotes so spaces survive; WaitForExit makes sure the
        ' databases exist before the ini below points at them.
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("bash", """" & top & "/001_CALTARIO/db/build.sh"" """ & Data & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        ' The three database paths are joined to Data with "/" and written under [Startup].
        File.WriteAllText(Ini, "[Startup]" & vbCrLf & $"SaraFileName={Data}/CALTARIO.mdb" & vbCrLf & $"KeiriFileName={Data}/SaraKeiri.mdb" & vbCrLf & $"IEFileName={Data}/IE.mdb" & vbCrLf)
        ' The register's connection, as the start makes it.
        CALTARIO.SetOleDbconnection.ConnectionText("")
        ' An account to deposit into; the items are the shipped ones (3 お布施 for 収入).
        Sql("SaraKeiri", "INSERT INTO MasterKouza (ID, Ryakushou) VALUES (2, '普通預金');")
    End Sub

    ''' <summary>
    ''' Restores the ini first, then removes this test's databases.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If OldIni Is Nothing Then File.Delete(Ini) Else File.WriteAllText(Ini, OldIni)
        Directory.Delete(Data, True)
        ' These shared values are set back by name to zero or Nothing, so a connection made in one
        ' test does not carry into the next.
        Module1("SARASoftName", 0)
        Module1("KOleDbCon", Nothing)
        Module1("KOleDbconnection", Nothing)
    End Sub

    Private Function Sql(ByVal file As String, ByVal text As String) As String
        Dim info As New Diagnostics.ProcessStartInfo("sqlite3", """" & Data & "/" & file & ".mdb"" """ & text & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Diagnostics.Process.Start(info)
            ' The output is read to the end before WaitForExit, so a full output pipe cannot stall
            ' the child process.
            Dim rows = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            ' sqlite3's default list output separates columns with "|" and rows with newlines;
            ' after trimming, rows are joined with " / ". For example, two rows give "1|預入 /
            ' 2|引出".
            Return rows.Trim().Replace(vbLf, " / ")
        End Using
    End Function

    ' A click on the cash book's toolbar button of that caption.
    Private Shared Sub Tool(ByVal frm As Form, ByVal caption As String)
        ' The toolbar is looked up by its control name.
        Dim bar = CType(Find(frm, "ToolBar1"), ToolBar)
        ' Single throws when no button, or more than one, carries the caption.
        Dim button = bar.Buttons.Cast(Of ToolBarButton).Single(Function(b) b.Text = caption)
        ' ToolBar has no public way to raise ButtonClick, so its protected OnButtonClick is
        ' invoked through reflection with the chosen button.
        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(button)})
    End Sub

    ' The written file's first row, each value named by its heading ("heading=value"); one row only.
    Private Shared Function FirstRow(ByVal csv As String) As String()
        ' Read as code page 932 and split on every comma with surrounding quotes trimmed, so a
        ' value that holds a comma would be split apart.
        Dim lines = File.ReadAllLines(csv, Text.Encoding.GetEncoding(932)).Select(Function(l) l.Split(","c).Select(Function(v) v.Trim(""""c))).ToArray()
        ' The file must be exactly one heading line and one data line.
        Assert.Equal(2, lines.Length)
        Return lines(0).Zip(lines(1), Function(h, v) h & "=" & v).ToArray()
    End Function

    ' The line of that ID made the active one in the cash book's list, as a click on it does.
    Private Shared Sub SelectLine(ByVal frm As Form, ByVal id As Integer)
        Dim grid = CType(Find(frm, "FpSpread1"), DataGridView)
        ' The grid row whose ID cell equals id; Single throws when there is none.
        Dim row = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("ID").Value) = id)
        ' The first visible cell is used because a DataGridView refuses a hidden cell as
        ' CurrentCell.
        grid.CurrentCell = row.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
    End Sub

    ' The item editor of the line of that ID, opened as 訂正 and then the line editor's 科目編集 open it, and
    ' handled by edit.
    Private Shared Sub EditTheLinesItem(ByVal frm As Form, ByVal id As Integer, ByVal edit As Action(Of Form))
        SelectLine(frm, id)
        ' The handlers nest in the order the forms open. The line editor's handler is in place
        ' before 訂正 is clicked, and inside it the item editor's handler is set before btnKamoku is
        ' pressed.
        WhenShown(Sub(line)
                      WhenShown(edit)
                      Press(line, "btnKamoku")
                  End Sub)
        Tool(frm, "訂正")
    End Sub

    <Fact>
    Public Sub DepositLineCorrectedOpensTheDepositEditorWithItsAmountAndAccount()
        Dim opened = ""
        Using menu As New CALTARIO.mainmenu, answer = Yes(), frm = FromTheMenu(menu, "現金・口座別明細")
            ' Set up before the 預金 click that opens the deposit dialog.
            WhenShown(Sub(dlg)
                          Find(dlg, "numKingaku").Focus()
                          Find(dlg, "numKingaku").Text = "10000"
                          CType(Find(dlg, "cmbKouza"), ComboBox).SelectedValue = 2
                          Press(dlg, "btnRegister")
                      End Sub)
            Tool(frm, "預金")
            SelectLine(frm, 1)
            ' The amount goes through CDec, so a grouped display such as 10,000 still compares as
            ' 10000.
            WhenShown(Sub(dlg) opened = String.Join(" ", dlg.Name, CDec(Find(dlg, "numKingaku").Text), Find(dlg, "cmbKouza").Text, Find(dlg, "lblKB").Text))
            Tool(frm, "訂正")
        End Using
        Assert.Null(Failure)
        ' The deposit is stored as two lines, one on account 1 and one on the chosen account 2.
        Assert.Equal("99 1 / 88 2", Sql("SaraKeiri", "SELECT SkamokuNo, KouzaID FROM Meisai ORDER BY ID").Replace("|", " "))
        Assert.Equal("frmGinkouEdit 10000 普通預金 預金", opened)
    End Sub

    <Fact>
    Public Sub ItemRenamedFromTheLineEditorIsTheLinesItem()
        ' A line of item 3 (お布施), dated today in the same text form the other inserts use.
        Sql("SaraKeiri", $"INSERT INTO Meisai (ID, MeisaiDate, DkamokuNo, CkamokuNo, SkamokuNo, SkoumokuName, Shuunyuukingaku, Shishutukingaku, Kingaku, Hyouzijun, KouzaID, KamokuID) VALUES (2, '{Date.Today:yyyy-MM-dd} 00:00:00', 1, 1, 1, 'お布施', 3000, 0, 3000, 2, 1, 3);")
        Using menu As New CALTARIO.mainmenu, answer = Yes(), frm = FromTheMenu(menu, "現金・口座別明細")
            EditTheLinesItem(frm, 2, Sub(item)
                                         Find(item, "txtSKamoku").Text = "御布施"
                                         Press(item, "btnRegister")
                                     End Sub)
        End Using
        Assert.Null(Failure)
        ' Only item 3's name changes; the other master items keep theirs.
        Assert.Equal("1|預入 / 2|引出 / 3|御布施 / 4|雑費", Sql("SaraKeiri", "SELECT ID, SkamokuName FROM MasterKoumoku ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub ItemMovedUnderAnotherMajorItemTakesTheNextNumberThereAndLeavesTheOtherItemsLines()
        Sql("SaraKeiri", $"INSERT INTO Meisai (ID, MeisaiDate, DkamokuNo, CkamokuNo, SkamokuNo, SkoumokuName, Shuunyuukingaku, Shishutukingaku, Kingaku, Hyouzijun, KouzaID, KamokuID) VALUES (2, '{Date.Today:yyyy-MM-dd} 00:00:00', 1, 1, 1, 'お布施', 3000, 0, 3000, 2, 1, 3), (3, '{Date.Today:yyyy-MM-dd} 00:00:00', 2, 1, 1, '雑費', 0, 500, 500, 3, 1, 4);")
        Using menu As New CALTARIO.mainmenu, answer = Yes(), frm = FromTheMenu(menu, "現金・口座別明細")
            EditTheLinesItem(frm, 2, Sub(item)
                                         CType(Find(item, "lstShuushiKB"), ComboBox).SelectedItem = "支出"
                                         ' Each search handler is set up just before the button
                                         ' that opens that search.
                                         ChooseWhenShown(Of CALTARIO.frmSearchMaster)("Name", "支出")
                                         Press(item, "btnDList")
                                         ChooseWhenShown(Of CALTARIO.frmSearchMaster)("Name", "寺院支出")
                                         Press(item, "btnCList")
                                         Press(item, "btnRegister")
                                     End Sub)
        End Using
        Assert.Null(Failure)
        ' 雑費 already holds 2-1-1, so the moved お布施 becomes 2-1-2.
        Assert.Equal("3|2|1|2 / 4|2|1|1", Sql("SaraKeiri", "SELECT ID, DkamokuNo, CkamokuNo, SkamokuNo FROM MasterKoumoku WHERE ID IN (3, 4) ORDER BY ID"))
        ' Moving item 3 does not rename the lines of item 4.
        Assert.Equal("雑費", Sql("SaraKeiri", "SELECT SkoumokuName FROM Meisai WHERE ID = 3"))
    End Sub

    <Fact>
    Public Sub TransferWithTheDateClearedIsSavedWithoutADate()
        Using menu As New CALTARIO.mainmenu, answer = Yes(), frm = FromTheMenu(menu, "現金・口座別明細")
            WhenShown(Sub(dlg)
                          Find(dlg, "txtMeisaiDate").Text = ""
                          Find(dlg, "numKingaku").Focus()
                          Find(dlg, "numKingaku").Text = "12000"
                          CType(Find(dlg, "cmbKouza2"), ComboBox).SelectedValue = 2
                          Press(dlg, "btnRegister")
                      End Sub)
            Tool(frm, "口座間移動")
        End Using
        Assert.Null(Failure)
        ' The leading "|" of each row is the empty date. The transfer is written as two lines of
        ' 12000, on accounts 1 and 2.
        Assert.Equal("|99|12000|1 / |88|12000|2", Sql("SaraKeiri", "SELECT MeisaiDate, SkamokuNo, Kingaku, KouzaID FROM Meisai ORDER BY ID"))
    End Sub

    <Fact>
    Public Sub EntryClosedFromItsMenuWithoutSavingIsNotWritten()
        ' The save question is answered No, so closing from the menu's 閉じる must leave Meisai
        ' empty.
        Using menu As New CALTARIO.mainmenu, no = SaveQuestionAnswered(Function() DialogResult.No), frm = FromTheMenu(menu, "記帳しないデータの入力")
            Find(frm, "numKingaku").Focus()
            Find(frm, "numKingaku").Text = "5000"
            frm.Menu.MenuItems.Cast(Of MenuItem).Single(Function(m) m.Text = "閉じる").PerformClick()
        End Using
        Assert.Equal("0", Sql("SaraKeiri", "SELECT COUNT(*) FROM Meisai"))
    End Sub

    <Fact>
    Public Sub EntryWithACompanyChosenIsSavedAsTheCompanys()
        Sql("SaraKeiri", "INSERT INTO MasterCompany (ID, Name) VALUES (5, '山田工務店');")
        Using menu As New CALTARIO.mainmenu, answer = Yes(), frm = FromTheMenu(menu, "記帳しないデータの入力")
            Find(frm, "numKingaku").Focus()
            Find(frm, "numKingaku").Text = "5000"
            ChooseWhenShown(Of CALTARIO.frmSearchMaster)("Name", "山田工務店")
            Press(frm, "btnCompany")
            Press(frm, "btnRegister")
        End Using
        Assert.Null(Failure)
        ' HouseNo takes the company's ID 5, and Setainushi takes its name.
        Assert.Equal("山田工務店|5|2", Sql("SaraKeiri", "SELECT Setainushi, HouseNo, SetainushiKB FROM Meisai"))
    End Sub

    <Fact>
    Public Sub SlipLineIsSavedWithItsItemsName()
        ' The slip's first line as オリジナル伝票項目設定 stores it for the first cash book.
        File.AppendAllText(Ini, "Kaikei1Item1=お布施" & vbCrLf & "Kaikei1KamokuID1=3" & vbCrLf & "Kaikei1KouzaID1=1" & vbCrLf)
        Using menu As New CALTARIO.mainmenu, answer = Yes(), frm = FromTheMenu(menu, "オリジナル伝票")
            Find(frm, "numKingaku1").Focus()
            Find(frm, "numKingaku1").Text = "5000"
            CType(Find(frm, "chkPrint"), CheckBox).Checked = False
            Press(frm, "btnRegister")
        End Using
        Assert.Equal("お布施|5000|3", Sql("SaraKeiri", "SELECT SkoumokuName, Shuunyuukingaku, KamokuID FROM Meisai"))
    End Sub

    <Fact>
    Public Sub CashbookCsvGivesTheHouseholdsKanaAndDistrict()
        ' The kana are stored half-width, and the line's HouseNo is the text '961'.
        Sql("CALTARIO", "INSERT INTO Believer (HouseNo, FamilyName, Name, FamilyNameKana, NameKana, SectionName) VALUES (961, '檜山', '誠', 'ﾋﾔﾏ', 'ﾏｺﾄ', '東地区');")
        Sql("SaraKeiri", "INSERT INTO Meisai (ID, MeisaiDate, SkoumokuName, Shuunyuukingaku, Kingaku, HouseNo, Setainushi, Hyouzijun, KouzaID) VALUES (1, '2026-04-01 00:00:00', 'お布施', 30000, 30000, '961', '檜山　誠', 1, 1);")
        Dim csv = Path.Combine(Data, "出納帳.csv")
        Using menu As New CALTARIO.mainmenu, answer = Yes(csv), frm = FromTheMenu(menu, "CSV書き出し(出納帳)")
            Press(frm, "btnWriteCSV")
        End Using
        Dim row = FirstRow(csv)
        ' Family and given kana are joined by a half-width space.
        Assert.Contains("名カナ=ﾋﾔﾏ ﾏｺﾄ", row)
        Assert.Contains("地区名=東地区", row)
    End Sub

    <Fact>
    Public Sub MonthlyVisitsCsvListsTheVisitsWithTheirHousehold()
        Sql("CALTARIO", "INSERT INTO Believer (HouseNo, FamilyName, Name) VALUES (962, '森', '一'); INSERT INTO GakkiMeisai (HouseNo, Tantou, DayNo) VALUES (962, '山本', 15);")
        Dim csv = Path.Combine(Data, "月参り.csv")
        Using menu As New CALTARIO.mainmenu, answer = Yes(csv), frm = FromTheMenu(menu, "CSV書き出し(月参り)")
            Press(frm, "btnWriteCSV")
        End Using
        Dim row = FirstRow(csv)
        Assert.Contains("家番号=962", row)
        ' Family and given names are joined by a full-width space.
        Assert.Contains("名=森　一", row)
        Assert.Contains("担当者=山本", row)
    End Sub

    <Fact>
    Public Sub ReplaceInTheCashbookChangesTheChosenColumnOfItsLines()
        Sql("SaraKeiri", "INSERT INTO Meisai (ID, MeisaiDate, Kingaku, Memo1, KouzaID) VALUES (1, '2026-04-01 00:00:00', 1000, '御布施 四月', 1), (2, '2026-04-02 00:00:00', 2000, '灯明料', 1);")
        Using menu As New CALTARIO.mainmenu, frm = FromTheMenu(menu, "置換(出納帳)")
            Find(frm, "txtChikan1").Text = "御布施"
            Find(frm, "txtChikan2").Text = "お布施"
            CType(Find(frm, "lstChikan"), ListControl).SelectedValue = "Memo1"
            Press(frm, "btnRegist")
        End Using
        Assert.Equal("お布施 四月 / 灯明料", Sql("SaraKeiri", "SELECT Memo1 FROM Meisai ORDER BY ID"))
    End Sub

End Class
