' VariableList's Excel-template print forms: each is shown, given a template and the XML snapshot its
' caller writes, and printed with its own button; the merged workbook is read back.
Imports System.Windows.Forms
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Public Class VariableListPrintTests
    Implements IDisposable

    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "vlprint" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' The forms read their snapshots from c:\caltario\bin\reports\…; they are kept in this folder.
        Environment.CurrentDirectory = dir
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

    ''' <summary>Writes a snapshot as the callers do: one table, typed columns, inline schema.</summary>
    Private Shared Sub Snapshot(file As String, table As String, columns As String, ParamArray rows()() As Object)
        Dim ds As New DataSet("NewDataSet")
        Dim t As DataTable = ds.Tables.Add(table)
        For Each c As String In columns.Split(","c)
            Dim p() As String = c.Split(":"c)
            t.Columns.Add(p(0), If(p.Length > 1, Type.GetType("System." & p(1)), GetType(String)))
        Next
        For Each r In rows
            t.Rows.Add(r)
        Next
        ds.WriteXml(file, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>Shows the form, fills the named text boxes, clicks Print and returns the saved workbook.</summary>
    Private Function Print(form As Form, template As String, ParamArray fields() As String) As IWorkbook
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
        Dim outFile As String = Path.Combine(dir, Path.GetFileNameWithoutExtension(template) & "_out" & Path.GetExtension(template))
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
        Dim rows As New List(Of Object())
        For n As Integer = 1 To 16
            rows.Add({"山田", "太郎" & n, "東町", n & "番", "03-" & n})
        Next
        Snapshot("c:\caltario\bin\reports\believerprint.xml", "Believer", "FamilyName,Name,Address1,Address2,Telephone", rows.ToArray())
        Dim book = Print(New VariableList.frmBelieverList(), Template("名簿.xls", "Sheet1", "A4", "**連番数字1", "A18", "**連番数字15"))
        Assert.Equal({"1", "2"}, {book.GetSheetName(0), book.GetSheetName(1)})
        Assert.Equal("山田太郎1", Text(book, "1", "B4"))
        Assert.Equal("東町15番", Text(book, "1", "C18"))
        Assert.Equal("15", Text(book, "1", "A18"))
        Assert.Equal("03-16", Text(book, "2", "D4"))
        Assert.Equal("", Text(book, "2", "A18"))
    End Sub

End Class
