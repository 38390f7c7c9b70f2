' VariableList's Excel-template print forms: each is shown, given a template and the XML snapshot its
' caller writes, and printed with its own button; the merged workbook is read back.
Imports System.Windows.Forms
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Public Class VariableListPrintTests
    Implements IDisposable

    Private Const BelieverXml As String = "c:\caltario\bin\reports\believerprint.xml"
    Private Const OldXml As String = "c:\caltario\bin\reports\OLDPrint.xml"
    Private Const OldColumns As String = "ID,HouseNo:Int32,BuddhistName,BuddhistNameKana,BelieverName,BelieverNameKana,DonorName,Zokugara,JapanYear,Seireki:Int32,Tuki:Int32,Hi:Int32,FirstDate,DeathAge,SectionName,SectionNameOld,CharnelSpace,CharnelDate,Ever,SougiDate,SougiPlace,SougiTeraName,SougiDoshi,SougiKiroku,SougiMemo,Moji1,Moji2,Moji3,Suu1,Suu2,Suu3,Kubun1,Kubun2,Kubun3,Kubun4,Memo1,Memo2,Memo3"

    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "vlprint" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' The forms read their snapshots from c:\caltario\bin\reports\…: in this folder, or where the host's path mapper puts that folder.
        Environment.CurrentDirectory = dir
        For Each d As String In {"c:\caltario", "c:\caltario\bin", "c:\caltario\bin\reports"}
            Directory.CreateDirectory(d)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = oldDir
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>Makes a template: a sheet named sheetName holding the given texts, as pairs of address and text.</summary>
    Private Function Template(name As String, sheetName As String, ParamArray cells() As String) As String
        Dim file As String = Path.Combine(dir, name)
        Dim book As IWorkbook = If(name.EndsWith("x"), CType(New NPOI.XSSF.UserModel.XSSFWorkbook(), IWorkbook), New NPOI.HSSF.UserModel.HSSFWorkbook())
        Dim sheet As ISheet = book.CreateSheet(sheetName)
        For i As Integer = 0 To cells.Length - 1 Step 2
            Dim at As New CellReference(cells(i))
            Dim row As IRow = If(sheet.GetRow(at.Row), sheet.CreateRow(at.Row))
            row.CreateCell(at.Col).SetCellValue(cells(i + 1))
        Next
        Using s As New FileStream(file, FileMode.Create)
            book.Write(s)
        End Using
        Return file
    End Function

    ''' <summary>Writes a snapshot as the callers do: one table, typed columns ("Name:Int32"), inline schema; rows as "Col=value|…".</summary>
    Private Shared Sub Snapshot(file As String, table As String, columns As String, ParamArray rows() As String)
        Dim ds As New DataSet("NewDataSet")
        Dim t As DataTable = ds.Tables.Add(table)
        For Each c As String In columns.Split(","c)
            Dim p() As String = c.Split(":"c)
            t.Columns.Add(p(0), If(p.Length > 1, Type.GetType("System." & p(1)), GetType(String)))
        Next
        For Each r In rows
            Dim row As DataRow = t.NewRow()
            For Each kv As String In r.Split("|"c)
                row(kv.Split("="c)(0)) = kv.Split("="c)(1)
            Next
            t.Rows.Add(row)
        Next
        ds.WriteXml(file, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>Shows the form, fills the named text boxes, clicks Print and returns the saved workbook.</summary>
    Private Function Print(form As Form, template As String, ParamArray fields() As String) As IWorkbook
        ' A message box would wait for a click: it is closed and its caption kept, and the test fails on it.
        Dim shown As New List(Of String)
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f IsNot form Then shown.Add(f.Text) : f.Close()
                                    Next
                                End Sub
        closer.Start()
        Try
            Using form
                form.Show()
                Application.DoEvents()
                form.Controls.Find("txtFileName", True)(0).Text = template
                For i As Integer = 0 To fields.Length - 1 Step 2
                    form.Controls.Find(fields(i), True)(0).Text = fields(i + 1)
                Next
                CType(form.Controls.Find("btnPrint", True)(0), Button).PerformClick()
                form.Close()
            End Using
        Finally
            closer.Dispose()
        End Try
        Assert.Empty(shown)
        Dim outFile As String = Path.Combine(Path.GetDirectoryName(template), Path.GetFileNameWithoutExtension(template) & "_out" & Path.GetExtension(template))
        Using s As New FileStream(outFile, FileMode.Open)
            Return WorkbookFactory.Create(s)
        End Using
    End Function

    Private Shared Function Text(book As IWorkbook, sheet As String, address As String) As String
        Dim at As New CellReference(address)
        Dim c As ICell = book.GetSheet(sheet)?.GetRow(at.Row)?.GetCell(at.Col)
        If c Is Nothing Then Return Nothing
        Return If(c.CellType = CellType.Numeric, c.NumericCellValue.ToString(), c.StringCellValue)
    End Function

    <Fact>
    Public Sub BelieverListPutsFifteenMembersOnEachPage()
        Snapshot(BelieverXml, "Believer", "FamilyName,Name,Address1,Address2,Telephone",
                 Enumerable.Range(1, 16).Select(Function(n) "FamilyName=山田|Name=太郎" & n & "|Address1=東町|Address2=" & n & "番|Telephone=03-" & n).ToArray())
        Dim book = Print(New VariableList.frmBelieverList(), Template("名簿.xls", "Sheet1", "A4", "**連番数字1", "A18", "**連番数字15"))
        Assert.Equal({"1", "2"}, {book.GetSheetName(0), book.GetSheetName(1)})
        Assert.Equal("山田太郎1", Text(book, "1", "B4"))
        Assert.Equal("東町15番", Text(book, "1", "C18"))
        Assert.Equal("15", Text(book, "1", "A18"))
        Assert.Equal("03-16", Text(book, "2", "D4"))
        Assert.Equal("", Text(book, "2", "A18"))
    End Sub

    <Fact>
    Public Sub BelieverList2FillsTheRowsOfEachSheetAndTurnsThePage()
        Snapshot(BelieverXml, "Believer", "HouseNo,FamilyName,Name,FamilyNameKana,NameKana,Assortment,SectionCD,SectionName,Jyunban1,Yagou,Renmei4,Yakushoku1,Yakushoku2,Yakushoku3,MapUrl,MailAddress,PostalCode,Address1,Address2,Telephone,Fax,CompanyPostalCode,CompanyAddress1,CompanyAddress2,CompanyTelephone,CompanyFax,AcreCD,AcreName,AcreLine,AcreNo,AcreFee,AcreFee2,AcreFee3,AcreFee4,AcreBikou1,AcreBikou2,AcreBikou3,TeraFee,Kingaku1,Kingaku2,PostFG,Koumoku1,Koumoku2,Koumoku3,Koumoku4,Koumoku5,Koumoku6,Koumoku7,Koumoku8,Koumoku9,Koumoku10,Koumoku11,Koumoku12,Koumoku13,Koumoku14,Koumoku15,Memo1,Memo2,Memo3,Bikou1,Bikou2,Bikou3,Bikou4,Bikou5,SacredGround,Plat,Frontage1,Frontage2,LicenseNo,ApplicationDate,IssueDate",
                 "HouseNo=5|FamilyName=山田|Name=一郎|TeraFee=3000|PostFG=true", "HouseNo=6|FamilyName=田中|Name=二郎", "HouseNo=7|FamilyName=佐藤|Name=三郎")
        Dim book = Print(New VariableList.frmBelieverList2(), Template("檀家一覧.xlsx", "Sheet1",
            "A2", "**家番号1", "B2", "**氏名1", "C2", "**護持会費1", "D2", "**連番数字1", "E2", "**案内不要1",
            "A3", "**家番号2", "B3", "**氏名2", "C3", "**護持会費2", "D3", "**連番数字2"), "txtVisibleRow", "2")
        Assert.Equal(2, book.NumberOfSheets)
        Assert.Equal({"5", "山田　一郎", "3000", "1", "○"}, {"A2", "B2", "C2", "D2", "E2"}.Select(Function(a) Text(book, "1", a)))
        Assert.Equal({"6", "田中　二郎", "0", "2"}, {"A3", "B3", "C3", "D3"}.Select(Function(a) Text(book, "1", a)))
        Assert.Equal({"7", "佐藤　三郎", "3", ""}, {"A2", "B2", "D2", "B3"}.Select(Function(a) Text(book, "2", a)))
    End Sub

    <Fact>
    Public Sub CalendarListsTheScheduleRowsPerPage()
        Snapshot("c:\caltario\bin\reports\PrintMainSchedule.xml", "Schedule", "ScheDate,StartTime,EndTime,Naiyou,HouseNo,FamilyName,Name,FamilyNameKana,NameKana,PostalCode,Address1,Address2,Telephone,Kaimyou,Basyo,Memo1,Tantou",
                 "StartTime=10:00|Naiyou=月参り|HouseNo=12|FamilyName=山田|Name=一郎", "StartTime=13:00|Naiyou=法事|Basyo=本堂", "StartTime=15:00|Naiyou=葬儀")
        Dim book = Print(New VariableList.frmCalendarXls(), Template("予定.xls", "Sheet1",
            "A1", "**開始時間1", "B1", "**内容1", "C1", "**氏名1", "D1", "**家番号1", "E1", "**連番数字1",
            "A2", "**開始時間2", "B2", "**内容2", "F2", "**場所2"), "txtVisibleRow", "2")
        Assert.Equal({"10:00", "月参り", "山田　一郎", "12", "1"}, {"A1", "B1", "C1", "D1", "E1"}.Select(Function(a) Text(book, "1", a)))
        Assert.Equal({"13:00", "法事", "本堂"}, {"A2", "B2", "F2"}.Select(Function(a) Text(book, "1", a)))
        Assert.Equal({"15:00", "葬儀", "3", ""}, {"A1", "B1", "E1", "A2"}.Select(Function(a) Text(book, "2", a)))
    End Sub

    <Fact>
    Public Sub ExcelSelectPutsFourNamesOnEachToubaSheet()
        Dim template As String = Path.Combine(dir, "もり供養塔婆.xls")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "001_CALTARIO", "xls_user", "もり供養塔婆.xls"), template)
        Snapshot(BelieverXml, "Believer", "FamilyName,Name",
                 Enumerable.Range(1, 5).Select(Function(n) "FamilyName=山田|Name=" & n & "郎").ToArray())
        Dim book = Print(New VariableList.frmExcelSelect(), template)
        Assert.Equal({"山田1郎", "山田2郎", "山田3郎", "山田4郎"}, {"C19", "H19", "M19", "R19"}.Select(Function(a) Text(book, "1", a)))
        Assert.Equal({"1", "4"}, {"C18", "R18"}.Select(Function(a) Text(book, "1", a)))
        Assert.Equal({"山田5郎", "1", ""}, {"C19", "C18", "H18"}.Select(Function(a) Text(book, "2", a)))
    End Sub

    <Fact>
    Public Sub AwardCertificateGivesEachMemberAPage()
        Snapshot("c:\caltario\bin\reports\GenzaiPrint.xml", "Genzai", "ID,HouseNo,DankaNo,FamilyName,Name,FamilyNameKana,NameKana,Setainushi,PostalCode,Address1,Address2,Telephone,PTelephone,SectionName,Yakushoku1,Yakushoku2,Yakushoku3,Zokugara,Seibetsu,Wareki,JapanYear,BirthNen,BirthTuki,BirthHi,BirthDay,Nenrei,Eto,SeizenKaimyou,SeizenKaimyouKana,SeizenKaimyouDate,Koumoku1,Koumoku2,Koumoku3,Koumoku4,Koumoku5,Koumoku6,Koumoku7,Koumoku8,Koumoku9,Bikou1,Bikou2",
                 "ID=21|HouseNo=5|FamilyName=山田|Name=花子|Address1=東町1|Address2=-2|Zokugara=妻", "ID=22|HouseNo=5|FamilyName=山田|Name=一郎|Zokugara=世帯主")
        Dim book = Print(New VariableList.frmGenzaiAwardCertificate(), Template("授与証.xlsx", "Sheet1",
            "B2", "**氏名", "B3", "**住所", "B4", "**続柄", "B5", "**通番"))
        Assert.Equal({"山田　花子", "東町1-2", "妻", "21"}, {"B2", "B3", "B4", "B5"}.Select(Function(a) Text(book, "1", a)))
        Assert.Equal({"山田　一郎", "", "世帯主", "22"}, {"B2", "B3", "B4", "B5"}.Select(Function(a) Text(book, "2", a)))
    End Sub

    <Fact>
    Public Sub IncomeStatementListsTheUsedAccountsAndTheirTotals()
        Snapshot("c:\caltario\bin\reports\PrintKamokuSetting.xml", "MasterKoumoku", "ShuushiKB:Int32,ShiyouFg:Boolean,Hyoujijun:Int32,Narabi:Int32,DkamokuNo,CkamokuNo,SkamokuNo,DkamokuName,CkamokuName,SkamokuName,Yosan:Int32,Kessan:Int32,Zan:Int32,TasseiRitu",
                 "ShuushiKB=1|ShiyouFg=true|Hyoujijun=2|Narabi=1|SkamokuName=護持会費|Yosan=1000|Kessan=900",
                 "ShuushiKB=1|ShiyouFg=true|Hyoujijun=1|Narabi=1|SkamokuName=布施|Yosan=500|Kessan=700",
                 "ShuushiKB=1|ShiyouFg=false|Hyoujijun=3|Narabi=1|SkamokuName=休止|Yosan=50|Kessan=50",
                 "ShuushiKB=2|ShiyouFg=true|Hyoujijun=1|Narabi=1|SkamokuName=修繕費|Yosan=400|Kessan=300")
        Dim book = Print(New VariableList.frmIncomeStatement(), Template("収支.xls", "Sheet1",
            "A1", "**帳票タイトル", "B1", "**印刷日", "A3", "**収入小科目名1", "B3", "**収入決算額1", "A4", "**収入小科目名2",
            "A6", "**支出小科目名1", "B6", "**支出決算額1", "B8", "**収入決算額合計", "C8", "**支出決算額合計", "D8", "**収入計マイナス支出計"),
            "txtFormTitle", "収支計算書", "txtPrintDate", "令和6年4月1日")
        Assert.Equal({"収支計算書", "令和6年4月1日", "布施", "700", "護持会費", "修繕費", "300"}, {"A1", "B1", "A3", "B3", "A4", "A6", "B6"}.Select(Function(a) Text(book, "1", a)))
        Assert.Equal({"1600", "300", "1300"}, {"B8", "C8", "D8"}.Select(Function(a) Text(book, "1", a)))
    End Sub

    <Fact>
    Public Sub OldListWritesTheDeceasedRowsPerPage()
        Snapshot("c:\caltario\bin\reports\BelieverPrint.xml", "Believer", "HouseNo:Int32,FamilyName,Name")
        Snapshot(OldXml, "Old", OldColumns,
                 "ID=1|HouseNo=5|BuddhistName=釈一|BelieverName=山田一|DeathAge=80", "ID=2|HouseNo=5|BuddhistName=釈二|DeathAge=-2", "ID=3|HouseNo=6|BuddhistName=釈三|DeathAge=70")
        Dim book = Print(New VariableList.frmOldList1(), Template("過去帳一覧.xls", "Sheet1",
            "A1", "**ページ番号", "A2", "**法名1", "B2", "**俗名1", "C2", "**享年1", "D2", "**連番数字1", "A3", "**法名2", "C3", "**享年2"),
            "txtVisibleRow", "2")
        Assert.Equal({"1", "釈一", "山田一", "80", "1", "釈二", "当歳"}, {"A1", "A2", "B2", "C2", "D2", "A3", "C3"}.Select(Function(a) Text(book, "1", a)))
        Assert.Equal({"2", "釈三", "3", ""}, {"A1", "A2", "D2", "A3"}.Select(Function(a) Text(book, "2", a)))
    End Sub

    <Fact>
    Public Sub OldByHouseStartsEachHouseOnItsOwnSheet()
        Snapshot("c:\caltario\bin\reports\BelieverPrint.xml", "Believer", "HouseNo:Int32,FamilyName,Name")
        Snapshot(OldXml, "Old", OldColumns,
                 "ID=1|HouseNo=5|BuddhistName=釈一|Seireki=1990|Tuki=1|Hi=1", "ID=2|HouseNo=5|BuddhistName=釈二|Seireki=2000|Tuki=1|Hi=1", "ID=3|HouseNo=6|BuddhistName=釈三|Seireki=1995|Tuki=1|Hi=1")
        Dim book = Print(New VariableList.frmOldByHouse(), Template("家別過去帳.xlsx", "Sheet1",
            "A2", "**法名1", "B2", "**通番1", "A3", "**法名2", "B3", "**通番2"))
        Assert.Equal({"釈二", "2", "釈一", "1"}, {"A2", "B2", "A3", "B3"}.Select(Function(a) Text(book, "1", a)))
        Assert.Equal({"釈三", "3", ""}, {"A2", "B2", "A3"}.Select(Function(a) Text(book, "2", a)))
    End Sub

    <Fact>
    Public Sub FamilyBookStartsEachHouseOnItsOwnSheet()
        Snapshot("c:\caltario\bin\reports\BelieverPrint.xml", "Believer", "HouseNo:Int32,FamilyName,Name")
        Snapshot("c:\caltario\bin\reports\GenzaiPrint.xml", "Genzai", "ID:Int32,HouseNo:Int32,DankaNo:Int32,FamilyName,Name,FamilyNameKana,NameKana,PostalCode,Address1,Address2,Telephone,PTelephone,Yakushoku1,Yakushoku2,Yakushoku3,Zokugara,Seibetsu,Wareki,JapanYear,BirthNen,BirthTuki,BirthHi,BirthDay,Nenrei,Eto,SeizenKaimyou,SeizenKaimyouKana,SeizenKaimyouDate,Koumoku1,Koumoku2,Koumoku3,Koumoku4,Koumoku5,Koumoku6,Koumoku7,Koumoku8,Koumoku9,Bikou1,Bikou2",
                 "ID=31|HouseNo=5|DankaNo=2|FamilyName=山田|Name=花子", "ID=32|HouseNo=5|DankaNo=1|FamilyName=山田|Name=一郎", "ID=33|HouseNo=6|DankaNo=1|Name=三郎")
        Dim book = Print(New VariableList.FrmHousespecificFamilyBook(), Template("家族台帳.xls", "Sheet1",
            "A2", "**通番1", "B2", "**氏名1", "A3", "**通番2", "B3", "**氏名2"))
        Assert.Equal({"32", "山田　一郎", "31", "山田　花子"}, {"A2", "B2", "A3", "B3"}.Select(Function(a) Text(book, "1", a)))
        Assert.Equal({"33", "三郎", ""}, {"A2", "B2", "A3"}.Select(Function(a) Text(book, "2", a)))
    End Sub

End Class
