' VariableList's Excel-template print forms: each is opened from its main-menu entry, which writes the
' XML the form reads from the register, given a template and printed with its own button; the merged
' workbook is read back, from an .xls and from an .xlsx template. The award certificate is shown with the
' XML snapshot its caller (frmGenzaiEdit's 授与証 button) writes.
Imports System.Windows.Forms
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

''' <summary>
''' Prints each Excel-template form against freshly built databases and checks the merged workbook
''' cell by cell. The constructor builds the databases in a temp folder unique to each test
''' instance, points the shared ini file at them and makes that folder current. Dispose puts the ini
''' back and removes the folder. Each test seeds rows with Sql, makes a template with Template, runs
''' the form through PrintFromMenu or Print, and reads the result with Book and Text. Both runners
''' fail the test when any other window appears, and most tests repeat the same scenario for an .xls
''' and an .xlsx template against the same seeded rows.
''' </summary>
Public Class VariableListPrintTests
    Implements IDisposable

    ''' <summary>
    ''' A fixed machine-wide path: the constructor replaces this file and Dispose restores it, so
    ''' two instances running at once would overwrite each other's settings.
    ''' </summary>
    Private Const Ini As String = "C:\CALTARIO\caltario.ini"

    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    ''' <summary>
    ''' Nothing means no ini existed before the test; Dispose then deletes the file instead of
    ''' writing old text back.
    ''' </summary>
    Private ReadOnly OldIni As String
    ''' <summary>
    ''' "N" gives 32 hex digits with no hyphens, so each test instance gets its own folder for
    ''' databases, templates and outputs.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "vlprint" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' The forms read their XML from c:\caltario\bin\reports\…: in this folder, or where the host's path mapper puts that folder.
        Environment.CurrentDirectory = dir
        ' CreateDirectory does nothing for a folder that already exists, so reruns and a machine
        ' that already has these folders both pass this step.
        For Each d As String In {"c:\caltario", "c:\caltario\bin", "c:\caltario\bin\reports"}
            Directory.CreateDirectory(d)
        Next
        ' The register, the members and the first cash book, as the shipped databases are on a first start.
        OldIni = If(File.Exists(Ini), File.ReadAllText(Ini), Nothing)
        ' Four levels above the test output folder is the root that holds 001_CALTARIO; the toubai
        ' test copies its shipped template from the same root.
        Dim top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        ' Both paths are quoted for spaces. The script gets the temp folder as its argument, and
        ' the ini written next expects CALTARIO.mdb, Genzai2004.mdb and SaraKeiri.mdb there.
        Run("bash", """" & top & "/001_CALTARIO/db/build.sh"" """ & dir & """")
        ' Written only after the build, so every file it names already exists when the connection
        ' is made below.
        File.WriteAllText(Ini, "[Startup]" & vbCrLf & "SaraFileName=" & dir & "/CALTARIO.mdb" & vbCrLf &
            "GenzaiFileName=" & dir & "/Genzai2004.mdb" & vbCrLf & "KeiriFileName=" & dir & "/SaraKeiri.mdb" & vbCrLf)
        CALTARIO.SetOleDbconnection.ConnectionText("")   ' the register's connection, as the start makes it
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs first so the ini is restored even if the folder delete below throws.
        If OldIni Is Nothing Then File.Delete(Ini) Else File.WriteAllText(Ini, OldIni)
        Environment.CurrentDirectory = oldDir
        ' The current directory is moved off the folder first, because Windows will not delete a
        ' folder that is a process's working directory.
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' UseShellExecute False starts the program directly, so ExitCode is available. Its output is
    ''' not redirected, so the console output is where to look when the exception reports only the
    ''' program name.
    ''' </summary>
    Private Shared Sub Run(file As String, args As String)
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(file, args) With {.UseShellExecute = False})
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException(file & " failed")
        End Using
    End Sub

    ''' <summary>Enters rows into one of the databases built for the test (CALTARIO, Genzai2004, SaraKeiri).</summary>
    Private Sub Sql(db As String, statements As String)
        ' The whole statement list goes as one double-quoted argument, so the SQL may only use
        ' single-quoted literals. Several statements separated by semicolons run in order, and
        ' sqlite3 opens these .mdb files as the build leaves them.
        Run("sqlite3", """" & dir & "/" & db & ".mdb"" """ & statements & """")
    End Sub

    ''' <summary>
    ''' Makes a template: a sheet named sheetName holding the given texts, as pairs of address and text. A .xlsx
    ''' holds them as inline strings, as streaming writers save a .xlsx's text.
    ''' </summary>
    Private Function Template(name As String, sheetName As String, ParamArray cells() As String) As String
        ' FileMode.Create below truncates, so a template of the same name is replaced.
        Dim file As String = Path.Combine(dir, name)
        ' The last letter picks the format: "名簿.xlsx" gets the streaming XSSF workbook and
        ' "名簿.xls" gets HSSF.
        Dim book As IWorkbook = If(name.EndsWith("x"), CType(New NPOI.XSSF.Streaming.SXSSFWorkbook(), IWorkbook), New NPOI.HSSF.UserModel.HSSFWorkbook())
        Dim sheet As ISheet = book.CreateSheet(sheetName)
        ' Arguments come in address/text pairs; "A4","**連番数字1" becomes row index 3, column 0. An
        ' odd count throws on the missing text.
        For i As Integer = 0 To cells.Length - 1 Step 2
            Dim at As New CellReference(cells(i))
            ' Several placeholders share a row (A2…E2). CreateRow on an index that already exists
            ' would replace the row and lose the cells written before.
            Dim row As IRow = If(sheet.GetRow(at.Row), sheet.CreateRow(at.Row))
            ' Every value, number-like or not, is stored as a text cell, so the forms see
            ' placeholders such as "**連番数字1" as strings.
            row.CreateCell(at.Col).SetCellValue(cells(i + 1))
        Next
        Using s As New FileStream(file, FileMode.Create)
            book.Write(s)
        End Using
        Return file
    End Function

    ''' <summary>Writes a snapshot as the callers do: one table, typed columns ("Name:Int32"), inline schema; rows as "Col=value|…".</summary>
    Private Shared Sub Snapshot(file As String, table As String, columns As String, ParamArray rows() As String)
        ' "NewDataSet" is the default DataSet name, so the root element matches what a default
        ' DataSet writes.
        Dim ds As New DataSet("NewDataSet")
        Dim t As DataTable = ds.Tables.Add(table)
        For Each c As String In columns.Split(","c)
            Dim p() As String = c.Split(":"c)
            ' "ID:Int32" resolves through Type.GetType("System.Int32"); a column with no suffix is
            ' a String.
            t.Columns.Add(p(0), If(p.Length > 1, Type.GetType("System." & p(1)), GetType(String)))
        Next
        For Each r In rows
            Dim row As DataRow = t.NewRow()
            For Each kv As String In r.Split("|"c)
                ' "HouseNo=5" is split at "=", and a value containing a further "=" would be cut
                ' there. Columns a row does not name stay DBNull; the award test relies on this
                ' for the second member's address.
                row(kv.Split("="c)(0)) = kv.Split("="c)(1)
            Next
            t.Rows.Add(row)
        Next
        ' The inline schema lets the reader get the column types back instead of treating every
        ' column as a string.
        ds.WriteXml(file, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>
    ''' Opens the print form from its main-menu entry, as the user does; once it shows, fills the template and
    ''' the named text boxes, clicks Print and closes it. Returns the saved workbook.
    ''' </summary>
    Private Function PrintFromMenu(entry As String, template As String, ParamArray fields() As String) As IWorkbook
        ' A message box would wait for a click: it is closed and its caption kept, and the test fails on it.
        Dim shown As New List(Of String)
        ' Set once the print form has been filled. Later ticks skip that form while the queued
        ' click is pending, and the final assert proves the entry opened a form at all.
        Dim printed As Boolean = False
        ' A Forms Timer ticks only while a message loop is pumping. The driver therefore works
        ' inside whatever loop the menu entry's click enters; if the click returns without one,
        ' printed stays False and the test fails.
        Using menu As New CALTARIO.mainmenu, driver As New Timer With {.Interval = 100}
            AddHandler driver.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            ' A form counts as the print form when a btnPrint
                                            ' control exists anywhere in its control tree. Any
                                            ' other window is taken as an unexpected message.
                                            Dim isPrintForm As Boolean = f.Controls.Find("btnPrint", True).Length <> 0
                                            ' frmPrintSara, minimized, waits for the print form it opened.
                                            If f Is menu OrElse f.WindowState = FormWindowState.Minimized OrElse (printed AndAlso isPrintForm) Then Continue For
                                            If Not isPrintForm Then
                                                shown.Add(f.Text) : f.Close()
                                                Continue For
                                            End If
                                            printed = True
                                            ' Find(...)(0) throws when the form has no control of
                                            ' that name. Field pairs such as "txtVisibleRow","2"
                                            ' go in after the template path.
                                            f.Controls.Find("txtFileName", True)(0).Text = template
                                            For i As Integer = 0 To fields.Length - 1 Step 2
                                                f.Controls.Find(fields(i), True)(0).Text = fields(i + 1)
                                            Next
                                            ' Clicked after this tick, so that the timer goes on closing message boxes meanwhile.
                                            f.BeginInvoke(Sub()
                                                              ' Closing the form inside the same queued call lets
                                                              ' the entry's handler carry on and the menu click
                                                              ' return.
                                                              CType(f.Controls.Find("btnPrint", True)(0), Button).PerformClick()
                                                              f.Close()
                                                          End Sub)
                                        Next
                                    End Sub
            ' Shown so it is in OpenForms, where each tick recognises it and skips it.
            menu.Show()
            driver.Start()
            ' Only the items one level below the top menus are searched. Single throws unless
            ' exactly one caption matches, full-width parentheses included.
            menu.Menu.MenuItems.Cast(Of MenuItem)().SelectMany(Function(m) m.MenuItems.Cast(Of MenuItem)()).Single(Function(m) m.Text = entry).PerformClick()
        End Using
        ' Checked after Using, so the timer and menu are already disposed; any caption collected
        ' here means a message box appeared.
        Assert.Empty(shown)
        Assert.True(printed)
        Return Book(template)
    End Function

    ''' <summary>Shows the form, fills the named text boxes, clicks Print and returns the saved workbook.</summary>
    Private Function Print(form As Form, template As String, ParamArray fields() As String) As IWorkbook
        ' A message box would wait for a click: it is closed and its caption kept, and the test fails on it.
        Dim shown As New List(Of String)
        ' Here every open form other than the given one is treated as a message box; there is no
        ' btnPrint test as in PrintFromMenu.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f IsNot form Then shown.Add(f.Text) : f.Close()
                                    Next
                                End Sub
        closer.Start()
        Try
            ' Using disposes the form and Finally stops the timer even when a Find throws.
            Using form
                form.Show()
                ' Processes the messages Show queued, Shown among them, before the text boxes are
                ' filled, so anything the form puts there on showing is replaced.
                Application.DoEvents()
                form.Controls.Find("txtFileName", True)(0).Text = template
                For i As Integer = 0 To fields.Length - 1 Step 2
                    form.Controls.Find(fields(i), True)(0).Text = fields(i + 1)
                Next
                ' The print runs synchronously. The closer ticks during it only while a message
                ' box or another loop pumps messages.
                CType(form.Controls.Find("btnPrint", True)(0), Button).PerformClick()
                form.Close()
            End Using
        Finally
            closer.Dispose()
        End Try
        Assert.Empty(shown)
        Return Book(template)
    End Function

    ''' <summary>The workbook saved next to the template as &lt;Name&gt;_out.xls[x].</summary>
    Private Shared Function Book(template As String) As IWorkbook
        ' "…\名簿.xls" is read back as "…\名簿_out.xls" in the same folder. FileMode.Open throws when
        ' the form saved nothing.
        Dim outFile As String = Path.Combine(Path.GetDirectoryName(template), Path.GetFileNameWithoutExtension(template) & "_out" & Path.GetExtension(template))
        Using s As New FileStream(outFile, FileMode.Open)
            Return WorkbookFactory.Create(s)
        End Using
    End Function

    ''' <summary>
    ''' Sheets are named by page number ("1", "2"). A missing sheet, row or cell gives Nothing. A
    ''' numeric cell holding 3000 reads "3000", and a blank cell reads "". Tests expecting ""
    ''' therefore need the leftover placeholder cell to still exist, emptied.
    ''' </summary>
    Private Shared Function Text(book As IWorkbook, sheet As String, address As String) As String
        Dim at As New CellReference(address)
        Dim c As ICell = book.GetSheet(sheet)?.GetRow(at.Row)?.GetCell(at.Col)
        If c Is Nothing Then Return Nothing
        Return If(c.CellType = CellType.Numeric, c.NumericCellValue.ToString(), c.StringCellValue)
    End Function

    <Fact>
    Public Sub BelieverListPutsFifteenHouseholdsOnEachPage()
        ' Sixteen households against fifteen rows per page: households 1–15 go on sheet "1", and
        ' the 16th opens sheet "2".
        Sql("CALTARIO", "INSERT INTO Believer (HouseNo, FamilyName, Name, Address1, Address2, Telephone) VALUES " &
            String.Join(", ", Enumerable.Range(1, 16).Select(Function(n) $"({n}, '山田', '太郎{n}', '東町', '{n}番', '03-{n}')")))
        For Each ext In {".xls", ".xlsx"}
            ' The template holds only the serial cells; the form fills columns B–D of each serial
            ' row itself, joining name parts and address parts with no separator.
            Dim book = PrintFromMenu("檀信徒名簿(エクセル)", Template("名簿" & ext, "Sheet1", "A4", "**連番数字1", "A18", "**連番数字15"))
            Assert.Equal({"1", "2"}, {book.GetSheetName(0), book.GetSheetName(1)})
            Assert.Equal("山田太郎1", Text(book, "1", "B4"))
            Assert.Equal("東町15番", Text(book, "1", "C18"))
            Assert.Equal("15", Text(book, "1", "A18"))
            Assert.Equal("03-16", Text(book, "2", "D4"))
            ' Page 2 has one household, so its 15th serial cell is emptied rather than left
            ' holding the placeholder.
            Assert.Equal("", Text(book, "2", "A18"))
        Next
    End Sub

    <Fact>
    Public Sub BelieverList2FillsTheRowsOfEachSheetAndTurnsThePage()
        ' With two rows per page, three households make two sheets. NULL TeraFee prints "0",
        ' PostFG -1 prints "○", and names are joined with a full-width space.
        Sql("CALTARIO", "INSERT INTO Believer (HouseNo, FamilyName, Name, TeraFee, PostFG) VALUES (5, '山田', '一郎', 3000, -1), (6, '田中', '二郎', NULL, 0), (7, '佐藤', '三郎', NULL, 0)")
        For Each ext In {".xls", ".xlsx"}
            Dim book = PrintFromMenu("檀信徒名簿一覧表(エクセル)", Template("檀家一覧" & ext, "Sheet1",
                "A2", "**家番号1", "B2", "**氏名1", "C2", "**護持会費1", "D2", "**連番数字1", "E2", "**案内不要1",
                "A3", "**家番号2", "B3", "**氏名2", "C3", "**護持会費2", "D3", "**連番数字2"), "txtVisibleRow", "2")
            Assert.Equal(2, book.NumberOfSheets)
            Assert.Equal({"5", "山田　一郎", "3000", "1", "○"}, {"A2", "B2", "C2", "D2", "E2"}.Select(Function(a) Text(book, "1", a)))
            Assert.Equal({"6", "田中　二郎", "0", "2"}, {"A3", "B3", "C3", "D3"}.Select(Function(a) Text(book, "1", a)))
            ' The serial number carries on across pages (3 on sheet 2), and the unused second row
            ' is emptied.
            Assert.Equal({"7", "佐藤　三郎", "3", ""}, {"A2", "B2", "D2", "B3"}.Select(Function(a) Text(book, "2", a)))
        Next
    End Sub

    <Fact>
    Public Sub CalendarListsTheScheduleEntriesPerPage()
        ' Ordered by date, then start time: ID 3 (4/1 10:00), ID 2 (4/1 13:00), ID 1 (4/2 15:00).
        ' HouseNo '12' is matched to the believer for the name and address; '0' has none.
        Sql("CALTARIO", "INSERT INTO Believer (HouseNo, FamilyName, Name, Address1) VALUES (12, '山田', '一郎', '東町1'); " &
            "INSERT INTO ScheduleInputDate (ID, ScheDate, StartTime, Naiyou, HouseNo, Basyo) VALUES (1, '2026-04-02 00:00:00', '15:00', '葬儀', '0', NULL), " &
            "(2, '2026-04-01 00:00:00', '13:00', '法事', '0', '本堂'), (3, '2026-04-01 00:00:00', '10:00', '月参り', '12', NULL)")
        For Each ext In {".xls", ".xlsx"}
            Dim book = PrintFromMenu("カレンダー一覧表(エクセル)", Template("予定" & ext, "Sheet1",
                "A1", "**開始時間1", "B1", "**内容1", "C1", "**氏名1", "D1", "**家番号1", "E1", "**連番数字1", "F1", "**住所1", "G1", "**日付日1",
                "A2", "**開始時間2", "B2", "**内容2", "F2", "**場所2"), "txtVisibleRow", "2")
            Assert.Equal({"10:00", "月参り", "山田　一郎", "12", "1", "東町1", "1日"}, {"A1", "B1", "C1", "D1", "E1", "F1", "G1"}.Select(Function(a) Text(book, "1", a)))
            Assert.Equal({"13:00", "法事", "本堂"}, {"A2", "B2", "F2"}.Select(Function(a) Text(book, "1", a)))
            Assert.Equal({"15:00", "葬儀", "3", "2日", ""}, {"A1", "B1", "E1", "G1", "A2"}.Select(Function(a) Text(book, "2", a)))
        Next
    End Sub

    <Fact>
    Public Sub ExcelSelectPutsFourNamesOnEachToubaSheet()
        ' The shipped .xls design is copied in and checked alongside a made-up .xlsx with the same
        ' four serial cells in row 18.
        Dim shipped As String = Path.Combine(dir, "もり供養塔婆.xls")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "001_CALTARIO", "xls_user", "もり供養塔婆.xls"), shipped)
        Sql("CALTARIO", "INSERT INTO Believer (HouseNo, FamilyName, Name) VALUES " & String.Join(", ", Enumerable.Range(1, 5).Select(Function(n) $"({n}, '山田', '{n}郎')")))
        For Each design As String In {shipped, Template("もり供養塔婆.xlsx", "Sheet1", "C18", "**連番数字1", "H18", "**連番数字2", "M18", "**連番数字3", "R18", "**連番数字4")}
            Dim book = PrintFromMenu("Excel差込印刷(世帯)", design)
            ' Each name lands one row below its serial cell. Five households fill sheet 1 with
            ' four and put the fifth alone on sheet 2.
            Assert.Equal({"山田1郎", "山田2郎", "山田3郎", "山田4郎"}, {"C19", "H19", "M19", "R19"}.Select(Function(a) Text(book, "1", a)))
            Assert.Equal({"1", "4"}, {"C18", "R18"}.Select(Function(a) Text(book, "1", a)))
            Assert.Equal({"山田5郎", "1", ""}, {"C19", "C18", "H18"}.Select(Function(a) Text(book, "2", a)))
        Next
    End Sub

    <Fact>
    Public Sub VariableListGivesEachHouseholdAPageOfItsColumns()
        ' Inserted out of order; the pages come out by HouseNo. The placeholders are the column
        ' names themselves.
        Sql("CALTARIO", "INSERT INTO Believer (HouseNo, FamilyName, Name, Address1) VALUES (2, '田中', '花子', '西町'), (1, '山田', '太郎', '東町')")
        For Each ext In {".xls", ".xlsx"}
            Dim book = PrintFromMenu("Excel自由設計(世帯)", Template("自由設計" & ext, "Sheet1", "A1", "**HouseNo", "B1", "**FamilyName", "C1", "**Name", "D1", "**Address1"))
            Assert.Equal({"1", "山田", "太郎", "東町"}, {"A1", "B1", "C1", "D1"}.Select(Function(a) Text(book, "1", a)))
            Assert.Equal({"2", "田中", "花子", "西町"}, {"A1", "B1", "C1", "D1"}.Select(Function(a) Text(book, "2", a)))
        Next
    End Sub

    <Fact>
    Public Sub AwardCertificateGivesEachMemberAPage()
        ' Written to the fixed path the form reads, with every column as a string. Address1 "東町1"
        ' and Address2 "-2" are joined with no separator, and 通番 comes from ID.
        Snapshot("c:\caltario\bin\reports\GenzaiPrint.xml", "Genzai", "ID,HouseNo,DankaNo,FamilyName,Name,FamilyNameKana,NameKana,Setainushi,PostalCode,Address1,Address2,Telephone,PTelephone,SectionName,Yakushoku1,Yakushoku2,Yakushoku3,Zokugara,Seibetsu,Wareki,JapanYear,BirthNen,BirthTuki,BirthHi,BirthDay,Nenrei,Eto,SeizenKaimyou,SeizenKaimyouKana,SeizenKaimyouDate,Koumoku1,Koumoku2,Koumoku3,Koumoku4,Koumoku5,Koumoku6,Koumoku7,Koumoku8,Koumoku9,Bikou1,Bikou2",
                 "ID=21|HouseNo=5|FamilyName=山田|Name=花子|Address1=東町1|Address2=-2|Zokugara=妻", "ID=22|HouseNo=5|FamilyName=山田|Name=一郎|Zokugara=世帯主")
        ' This form has no menu entry here, so it is shown directly.
        Dim book = Print(New VariableList.frmGenzaiAwardCertificate(), Template("授与証.xlsx", "Sheet1",
            "B2", "**氏名", "B3", "**住所", "B4", "**続柄", "B5", "**通番"))
        Assert.Equal({"山田　花子", "東町1-2", "妻", "21"}, {"B2", "B3", "B4", "B5"}.Select(Function(a) Text(book, "1", a)))
        Assert.Equal({"山田　一郎", "", "世帯主", "22"}, {"B2", "B3", "B4", "B5"}.Select(Function(a) Text(book, "2", a)))
    End Sub

    <Fact>
    Public Sub IncomeStatementNamesTheCashBookAndListsTheUsedAccountsAndTheirTotals()
        ' ShuushiKB 1 feeds the income rows and 2 the expense rows. ID 5 has ShiyouFg 0 and is
        ' left out. Hyoujijun 1 puts 布施 before 護持会費.
        Sql("SaraKeiri", "INSERT INTO MasterKoumoku (ID, ShuushiKB, ShiyouFg, Hyoujijun, Narabi, SkamokuName, Yosan, Kessan) VALUES " &
            "(3, 1, -1, 2, 1, '護持会費', 1000, 900), (4, 1, -1, 1, 1, '布施', 500, 700), (5, 1, 0, 3, 1, '休止', 50, 50), (6, 2, -1, 1, 1, '修繕費', 400, 300)")
        For Each ext In {".xls", ".xlsx"}
            Dim book = PrintFromMenu("収支計算書(エクセル)", Template("収支" & ext, "Sheet1",
                "A1", "**帳票タイトル", "B1", "**印刷日", "C1", "**会計名", "A3", "**収入小科目名1", "B3", "**収入決算額1", "A4", "**収入小科目名2",
                "A6", "**支出小科目名1", "B6", "**支出決算額1", "B8", "**収入決算額合計", "C8", "**支出決算額合計", "D8", "**収入計マイナス支出計"),
                "txtFormTitle", "収支計算書", "txtPrintDate", "令和6年4月1日")
            Assert.Equal({"収支計算書", "令和6年4月1日", "会計1", "布施", "700", "護持会費", "修繕費", "300"}, {"A1", "B1", "C1", "A3", "B3", "A4", "A6", "B6"}.Select(Function(a) Text(book, "1", a)))
            ' Totals use Kessan: income 700+900=1600, expense 300, balance 1600−300=1300.
            Assert.Equal({"1600", "300", "1300"}, {"B8", "C8", "D8"}.Select(Function(a) Text(book, "1", a)))
        Next
    End Sub

    <Fact>
    Public Sub IncomeStatementGivesTheIncomeAsTheBalanceWhenNoExpenseIsInUse()
        ' The UPDATE turns off every expense item the build shipped. The expected totals show the
        ' income is this row's 700 alone, and with no expense the balance is 700−0.
        Sql("SaraKeiri", "UPDATE MasterKoumoku SET ShiyouFg = 0 WHERE ShuushiKB = 2; " &
            "INSERT INTO MasterKoumoku (ID, ShuushiKB, ShiyouFg, Hyoujijun, Narabi, SkamokuName, Yosan, Kessan) VALUES (5, 1, -1, 5, 1, '布施', 500, 700)")
        For Each ext In {".xls", ".xlsx"}
            Dim book = PrintFromMenu("収支計算書(エクセル)", Template("収支" & ext, "Sheet1", "B8", "**収入決算額合計", "D8", "**収入計マイナス支出計"))
            Assert.Equal({"700", "700"}, {"B8", "D8"}.Select(Function(a) Text(book, "1", a)))
        Next
    End Sub

    <Fact>
    Public Sub OldListWritesTheDeceasedRowsPerPage()
        ' Rows print in ID order, not insert order. BelieverName NULL is not checked, and DeathAge
        ' -2 prints as 当歳, as the assert shows.
        Sql("CALTARIO", "INSERT INTO Old (ID, HouseNo, BuddhistName, BelieverName, DeathAge) VALUES (3, 6, '釈三', NULL, 70), (1, 5, '釈一', '山田一', 80), (2, 5, '釈二', NULL, -2)")
        For Each ext In {".xls", ".xlsx"}
            Dim book = PrintFromMenu("過去帳短冊(エクセル)", Template("過去帳一覧" & ext, "Sheet1",
                "A1", "**ページ番号", "A2", "**法名1", "B2", "**俗名1", "C2", "**享年1", "D2", "**連番数字1", "A3", "**法名2", "C3", "**享年2"),
                "txtVisibleRow", "2")
            Assert.Equal({"1", "釈一", "山田一", "80", "1", "釈二", "当歳"}, {"A1", "A2", "B2", "C2", "D2", "A3", "C3"}.Select(Function(a) Text(book, "1", a)))
            ' The page number and the serial both continue on sheet 2, and the emptied second row
            ' stays "".
            Assert.Equal({"2", "釈三", "3", ""}, {"A1", "A2", "D2", "A3"}.Select(Function(a) Text(book, "2", a)))
        Next
    End Sub

    <Fact>
    Public Sub OldListWritesEachRowsHouseholdAddressOnThatRow()
        ' The address is looked up per row from that row's own household (5 → 東町1番, 6 → 西町2番), not
        ' once per page.
        Sql("CALTARIO", "INSERT INTO Believer (HouseNo, FamilyName, Name, Address1, Address2) VALUES (5, '山田', '一郎', '東町', '1番'), (6, '田中', '二郎', '西町', '2番'); " &
            "INSERT INTO Old (ID, HouseNo, BuddhistName) VALUES (1, 5, '釈一'), (2, 6, '釈二')")
        For Each ext In {".xls", ".xlsx"}
            Dim book = PrintFromMenu("過去帳短冊(エクセル)", Template("過去帳一覧" & ext, "Sheet1",
                "A1", "**法名1", "B1", "**住所1", "A2", "**法名2", "B2", "**住所2"), "txtVisibleRow", "2")
            Assert.Equal({"釈一", "東町1番", "釈二", "西町2番"}, {"A1", "B1", "A2", "B2"}.Select(Function(a) Text(book, "1", a)))
        Next
    End Sub

    <Fact>
    Public Sub OldByHouseStartsEachHouseOnItsOwnSheet()
        ' Each HouseNo gets its own sheet headed by the householder's name. Within house 5, the
        ' 2000 death is listed before the 1990 one, and 通番 is the ID.
        Sql("CALTARIO", "INSERT INTO Believer (HouseNo, FamilyName, Name) VALUES (5, '山田', '一郎'), (6, '田中', '二郎'); " &
            "INSERT INTO Old (ID, HouseNo, BuddhistName, Seireki, Tuki, Hi) VALUES (1, 5, '釈一', 1990, 1, 1), (2, 5, '釈二', 2000, 1, 1), (3, 6, '釈三', 1995, 1, 1)")
        For Each ext In {".xls", ".xlsx"}
            Dim book = PrintFromMenu("家別過去帳(エクセル)", Template("家別過去帳" & ext, "Sheet1",
                "A1", "**世帯主名", "A2", "**法名1", "B2", "**通番1", "A3", "**法名2", "B3", "**通番2"))
            Assert.Equal({"山田　一郎", "釈二", "2", "釈一", "1"}, {"A1", "A2", "B2", "A3", "B3"}.Select(Function(a) Text(book, "1", a)))
            Assert.Equal({"田中　二郎", "釈三", "3", ""}, {"A1", "A2", "B2", "A3"}.Select(Function(a) Text(book, "2", a)))
        Next
    End Sub

    <Fact>
    Public Sub OldByHousePrintsTheDeceasedWithoutAHouseNumberToo()
        ' The deceased with a NULL HouseNo get a sheet of their own with an empty householder
        ' cell, ahead of house 5.
        Sql("CALTARIO", "INSERT INTO Believer (HouseNo, FamilyName, Name) VALUES (5, '山田', '一郎'); " &
            "INSERT INTO Old (ID, HouseNo, BuddhistName, Seireki, Tuki, Hi) VALUES (1, 5, '釈一', 1990, 1, 1), (2, NULL, '釈無', 1995, 1, 1)")
        For Each ext In {".xls", ".xlsx"}
            Dim book = PrintFromMenu("家別過去帳(エクセル)", Template("家別過去帳" & ext, "Sheet1", "A1", "**世帯主名", "A2", "**法名1", "B2", "**通番1"))
            Assert.Equal({"", "釈無", "2"}, {"A1", "A2", "B2"}.Select(Function(a) Text(book, "1", a)))
            Assert.Equal({"山田　一郎", "釈一", "1"}, {"A1", "A2", "B2"}.Select(Function(a) Text(book, "2", a)))
        Next
    End Sub

    <Fact>
    Public Sub FamilyBookStartsEachHouseOnItsOwnSheet()
        Sql("CALTARIO", "INSERT INTO Believer (HouseNo, FamilyName, Name) VALUES (5, '山田', '一郎'), (6, '佐藤', '三郎')")
        ' Both orders in the comment below put ID 32 first in house 5: it has DankaNo '1' against
        ' '2', and BirthNen 1960 against 1950. One assert therefore covers both formats.
        Sql("Genzai2004", "INSERT INTO Genzai (ID, HouseNo, DankaNo, BirthNen, FamilyName, Name) VALUES (31, 5, '2', 1950, '山田', '花子'), (32, 5, '1', 1960, '山田', '一郎'), (33, 6, '1', NULL, NULL, '三郎')")
        ' The first order is by 檀家番号 for an .xls, by birth year descending for an .xlsx (FamilybookManager).
        For Each ext In {".xls", ".xlsx"}
            Dim book = PrintFromMenu("家別現在帳(エクセル)", Template("家族台帳" & ext, "Sheet1",
                "A2", "**通番1", "B2", "**氏名1", "A3", "**通番2", "B3", "**氏名2"))
            Assert.Equal({"32", "山田　一郎", "31", "山田　花子"}, {"A2", "B2", "A3", "B3"}.Select(Function(a) Text(book, "1", a)))
            ' FamilyName NULL prints as "三郎" alone, with no full-width space before it.
            Assert.Equal({"33", "三郎", ""}, {"A2", "B2", "A3"}.Select(Function(a) Text(book, "2", a)))
        Next
    End Sub

    <Fact>
    Public Sub FamilyBookPrintsTheMembersWithoutAHouseNumberToo()
        Sql("CALTARIO", "INSERT INTO Believer (HouseNo, FamilyName, Name) VALUES (5, '山田', '一郎')")
        ' A member with a NULL HouseNo gets sheet 1; house 5 follows on sheet 2.
        Sql("Genzai2004", "INSERT INTO Genzai (ID, HouseNo, DankaNo, BirthNen, FamilyName, Name) VALUES (31, 5, '1', 1950, '山田', '一郎'), (32, NULL, '1', 1960, '佐藤', '花子')")
        For Each ext In {".xls", ".xlsx"}
            Dim book = PrintFromMenu("家別現在帳(エクセル)", Template("家族台帳" & ext, "Sheet1", "A2", "**通番1", "B2", "**氏名1"))
            Assert.Equal({"32", "佐藤　花子"}, {"A2", "B2"}.Select(Function(a) Text(book, "1", a)))
            Assert.Equal({"31", "山田　一郎"}, {"A2", "B2"}.Select(Function(a) Text(book, "2", a)))
        Next
    End Sub

End Class
