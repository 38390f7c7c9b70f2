' Stands in for the Excel report controls of VB-Report (VBReport.XlsReportCtrl.XlsReportCtrl for .xls
' and VBReport6.XlsxReportCtrl for .xlsx): this is the part both share, written from the callers and
' doing the work through NPOI. The template workbook named by FileName is opened by Start.File();
' Page.Begin(sheet, name) takes that sheet as the page template; each page (Page.Start, or the first
' write) is a copy of it, closed by Page.Next and Page.End. Cell("**Marker"[, dx, dy]) writes to the
' cell that holds the marker text in the template, moved by dx columns and dy rows; Pos(col, row)
' writes by 0-based position; a marker the template lacks takes no value. Markers left unwritten are
' blanked when a page closes, and the template sheet is dropped from the output at Page.End.
' Out.PreView and Out.DoPrint save the merged workbook next to the template (in TempPath when it is
' set) as <Name>_out.xls[x] and hand it to the document opener, since there is neither a preview
' window nor a printer here.
Imports NPOI.SS.UserModel

Namespace VBReport

    Public Class ReportCtrlBase(Of TMode, TZoom, TOrient, TCenter)
        Inherits System.Windows.Forms.Control

        Public Property FileName As String = ""
        Public Property TempPath As String = ""
        Public Property CtrlMode As TMode

        Friend Book As IWorkbook
        Friend Template As ISheet
        Friend PageName As String
        Friend PageCount As Integer
        Friend Current As ISheet
        Friend Markers As Dictionary(Of String, Integer())

        Public ReadOnly Property Start As New StartObject(Me)
        Public ReadOnly Property Page As New PageObject(Me)
        Public ReadOnly Property [Option] As New OptionObject()
        Public ReadOnly Property Out As New OutObject(Me)

        Public ReadOnly Property Cell(ByVal marker As String, Optional ByVal dx As Integer = 0, Optional ByVal dy As Integer = 0) As CellObject
            Get
                Dim at As Integer() = Nothing
                If Markers Is Nothing OrElse Not Markers.TryGetValue(marker, at) Then Return New CellObject(Nothing)
                Return Pos(at(0) + dx, at(1) + dy)
            End Get
        End Property

        Public ReadOnly Property Pos(ByVal col As Integer, ByVal row As Integer) As CellObject
            Get
                If Current Is Nothing Then Page.Start(1)
                Dim r As IRow = If(Current.GetRow(row), Current.CreateRow(row))
                Return New CellObject(If(r.GetCell(col), r.CreateCell(col)))
            End Get
        End Property

        Public Class CellObject
            Private ReadOnly target As ICell
            Friend Sub New(ByVal c As ICell)
                target = c
            End Sub
            Public WriteOnly Property Value As Object
                Set(ByVal v As Object)
                    If target Is Nothing Then Exit Property
                    ' Emptied first: a marker a .xlsx template holds as an inline string (t="inlineStr")
                    ' would keep its text over a new string, which NPOI stores beside it.
                    target.SetBlank()
                    If v Is Nothing OrElse TypeOf v Is DBNull Then
                        Exit Property
                    ElseIf TypeOf v Is Date Then
                        target.SetCellValue(CDate(v))
                    ElseIf TypeOf v Is Boolean Then
                        target.SetCellValue(CBool(v))
                    ElseIf TypeOf v Is String OrElse Not IsNumeric(v) Then
                        target.SetCellValue(v.ToString())
                    Else
                        target.SetCellValue(CDbl(v))
                    End If
                End Set
            End Property
        End Class

        Public Class StartObject
            Private ReadOnly ctl As ReportCtrlBase(Of TMode, TZoom, TOrient, TCenter)
            Friend Sub New(ByVal owner As ReportCtrlBase(Of TMode, TZoom, TOrient, TCenter))
                ctl = owner
            End Sub
            Public Sub File()
                Using s As New IO.MemoryStream(IO.File.ReadAllBytes(ctl.FileName))
                    ctl.Book = WorkbookFactory.Create(s)
                End Using
                ctl.Template = Nothing
                ctl.Current = Nothing
                ctl.Markers = Nothing
            End Sub
        End Class

        Public Class PageObject
            Private ReadOnly ctl As ReportCtrlBase(Of TMode, TZoom, TOrient, TCenter)
            Public ReadOnly Property Attr As New AttrObject()
            Friend Sub New(ByVal owner As ReportCtrlBase(Of TMode, TZoom, TOrient, TCenter))
                ctl = owner
            End Sub

            Public Sub Begin(ByVal sheetName As String, ByVal pageName As String)
                ctl.Template = Nothing
                For i As Integer = 0 To ctl.Book.NumberOfSheets - 1
                    If String.Equals(ctl.Book.GetSheetName(i), sheetName, StringComparison.OrdinalIgnoreCase) Then ctl.Template = ctl.Book.GetSheetAt(i)
                Next
                If ctl.Template Is Nothing Then Throw New ArgumentException("シート " & sheetName & " がありません。")
                ctl.PageName = pageName
                ctl.PageCount = 0
                ctl.Current = Nothing
                ctl.Markers = New Dictionary(Of String, Integer())
                For Each r As IRow In ctl.Template
                    For Each c As ICell In r
                        If c.CellType = CellType.String AndAlso c.StringCellValue.Trim().StartsWith("**") AndAlso Not ctl.Markers.ContainsKey(c.StringCellValue.Trim()) Then
                            ctl.Markers.Add(c.StringCellValue.Trim(), {c.ColumnIndex, c.RowIndex})
                        End If
                    Next
                Next
            End Sub

            ''' <summary>Opens a new page from the template unless one is open already.</summary>
            Public Sub Start(ByVal n As Integer)
                If ctl.Current IsNot Nothing Then Exit Sub
                Dim name As String = ctl.PageName
                Dim first As Integer
                If ctl.PageCount > 0 Then name = If(Integer.TryParse(name, first), CStr(first + ctl.PageCount), name & "(" & (ctl.PageCount + 1) & ")")
                While ctl.Book.GetSheetIndex(name) >= 0
                    name &= "_"
                End While
                ctl.Current = ctl.Book.CloneSheet(ctl.Book.GetSheetIndex(ctl.Template))
                ctl.Book.SetSheetName(ctl.Book.GetSheetIndex(ctl.Current), name)
                ctl.PageCount += 1
            End Sub

            ''' <summary>Closes the page being written; the next write or Start opens another.</summary>
            Public Sub [Next](ByVal newPage As Boolean)
                If ctl.Current Is Nothing Then Exit Sub
                For Each kv As KeyValuePair(Of String, Integer()) In ctl.Markers
                    Dim c As ICell = ctl.Current.GetRow(kv.Value(1))?.GetCell(kv.Value(0))
                    If c IsNot Nothing AndAlso c.CellType = CellType.String AndAlso c.StringCellValue.Trim() = kv.Key Then c.SetBlank()
                Next
                ctl.Current = Nothing
            End Sub

            Public Sub [End]()
                If ctl.Template Is Nothing Then Exit Sub
                If ctl.PageCount = 0 Then Start(1)
                [Next](True)
                ctl.Book.RemoveSheetAt(ctl.Book.GetSheetIndex(ctl.Template))
                ctl.Book.SetActiveSheet(0)
                ctl.Book.SetSelectedTab(0)
                ctl.Template = Nothing
            End Sub
        End Class

        Public Class AttrObject
            Public Property Center As TCenter
            Friend Orientation As TOrient
            Friend Zoom As Integer
            Friend Paper As System.Drawing.Printing.PaperKind
            Public Sub Size(ByVal orient As TOrient, ByVal zoomPercent As Integer, ByVal paperKind As System.Drawing.Printing.PaperKind)
                Orientation = orient
                Zoom = zoomPercent
                Paper = paperKind
            End Sub
        End Class

        Public Class OptionObject
            Public Property ViewZoom As TZoom
            Public Property ViewCaption As String = ""
        End Class

        Public Class OutObject
            Private ReadOnly ctl As ReportCtrlBase(Of TMode, TZoom, TOrient, TCenter)
            Friend Sub New(ByVal owner As ReportCtrlBase(Of TMode, TZoom, TOrient, TCenter))
                ctl = owner
            End Sub

            Public Sub PreView()
                Open(Save())
            End Sub

            Public Sub DoPrint(ByVal documentName As String, ByVal pages As String, ByVal copies As Integer)
                Open(Save())
            End Sub

            ''' <summary>Writes the merged workbook and returns its path.</summary>
            Private Function Save() As String
                ctl.Page.End()
                Dim a As AttrObject = ctl.Page.Attr
                For i As Integer = 0 To ctl.Book.NumberOfSheets - 1
                    Dim ps As IPrintSetup = ctl.Book.GetSheetAt(i).PrintSetup
                    If a.Zoom > 0 Then
                        ps.Landscape = (Convert.ToInt32(a.Orientation) = 2)
                        ps.Scale = CShort(a.Zoom)
                        ps.PaperSize = CShort(a.Paper)
                    End If
                    ctl.Book.GetSheetAt(i).HorizontallyCenter = (Convert.ToInt32(a.Center) And 1) <> 0
                    ctl.Book.GetSheetAt(i).VerticallyCenter = (Convert.ToInt32(a.Center) And 2) <> 0
                Next
                Dim cut As Integer = Math.Max(ctl.FileName.LastIndexOf("\"c), ctl.FileName.LastIndexOf("/"c)) + 1
                Dim folder As String = If(ctl.TempPath <> "", ctl.TempPath.TrimEnd("\"c, "/"c) & If(ctl.TempPath.Contains("\"), "\", "/"), ctl.FileName.Substring(0, cut))
                Dim outFile As String = folder & If(ctl.Name <> "", ctl.Name, IO.Path.GetFileNameWithoutExtension(ctl.FileName)) & "_out" & IO.Path.GetExtension(ctl.FileName)
                Using s As New IO.FileStream(outFile, IO.FileMode.Create, IO.FileAccess.Write)
                    ctl.Book.Write(s)
                End Using
                Return outFile
            End Function

            ''' <summary>Hands the saved workbook to the document opener; the file stays saved when there is none.</summary>
            Private Sub Open(ByVal outFile As String)
                Try
                    System.Diagnostics.Process.Start(If(outFile.Contains("\"), outFile, IO.Path.GetFullPath(outFile)))
                Catch ex As System.ComponentModel.Win32Exception
                End Try
            End Sub
        End Class
    End Class

End Namespace
