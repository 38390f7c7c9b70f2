' Lets the user pick a pre-designed Excel template, open it for editing, or fill it from a
' believer data XML file and preview it for printing. The chosen path is held only in txtFileName.
' btnPrint reads the path's extension and sends .xls files through XlsReportCtrl1 and .xlsx files
' through XlsxReportCtrl1. Each preview routine opens the template, begins a page, calls one of
' two fillers chosen by file name, sets view and paper options, ends the page and then shows the
' preview. One filler places names four to a page along a row; the other writes every record into
' numbered cells on one page, sorted by section and house number.
Imports System.IO

Public Class frmExcelSelect

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Enter in the file name box is marked handled so the key does not reach the text box, and
    ''' focus moves to the print button, so a typed path followed by Enter leads straight to the
    ''' preview step.
    ''' </summary>
    Private Sub txtFileName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileName.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            btnPrint.Focus()
        End If
    End Sub

    '******************************************************************
    ' 機能：   フォームの初期化
    '******************************************************************
    Private Sub FormInit()
        '画面コントロールの初期化
        txtFileName.Text = ""
    End Sub
    ''' <summary>
    ''' Opens a fixed help PDF with whatever program the system associates with PDF files; if that
    ''' file does not exist nothing happens and no message is shown.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim xMsg As String = "C:\CALTARIO\pdf\saraexcelcustomfree.pdf"
        Dim xFull As String = IO.Path.GetFullPath(xMsg)
        If File.Exists(xMsg) = True Then
            System.Diagnostics.Process.Start(xMsg)

        End If
    End Sub


    ''' <summary>
    ''' Clears the path box, then puts focus on the select button so the usual first step is picking
    ''' a template.
    ''' </summary>
    Private Sub frmExcelSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormInit()
        btnSelectxls.Focus()
    End Sub

    ''' <summary>
    ''' The dialog starts in xlsFilePath and lists only .xls and .xlsx files; on Cancel the text box
    ''' keeps whatever it held before. The dialog is created on each click, so it is disposed here
    ''' before focus moves on to the print button.
    ''' </summary>
    Private Sub btnSelectxls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectxls.Click
        Dim opdFile As New OpenFileDialog()
        With opdFile
            .InitialDirectory = xlsFilePath
            .Filter = "エクセルファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
            .Title = "あらかじめ設計されたExcelファイルを選択してください。"
        End With
        If opdFile.ShowDialog() = DialogResult.OK Then
            txtFileName.Text = opdFile.FileName
        End If
        opdFile.Dispose()
        btnPrint.Focus()
    End Sub

    ''' <summary>
    ''' Passes the path to the shell so the file opens in the program registered for its extension;
    ''' a missing or unopenable file raises an exception whose message is shown as a warning rather
    ''' than ending the program.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        'Excelを直接起動できる
        If txtFileName.Text = "" Then
            MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", MessageBoxButtons.OK, _
                MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            System.Diagnostics.Process.Start(txtFileName.Text.ToString())
        Catch ex As Exception
            MessageBox.Show(ex.Message, "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If txtFileName.Text = "" Then
            MessageBox.Show("帳票名(Xlsファイル)を選択して下さい。", "帳票名(Xlsファイル)選択", _
                                MessageBoxButtons.OK, MessageBoxIcon.Stop)
            btnSelectxls.Focus()
            Exit Sub
        End If
        Dim strExt As String
        ' The extension is lowercased so "Book.XLSX" still maps to ".xlsx"; any other extension,
        ' which a hand-typed path can have, matches no case and the click does nothing.
        strExt = IO.Path.GetExtension(txtFileName.Text).ToLower
        Select Case strExt
            Case ".xls"
                PreView_Xls(txtFileName.Text)
            Case ".xlsx"
                PreView_Xlsx(txtFileName.Text)
        End Select

    End Sub

    ''' <summary>
    ''' Fills and previews an .xls template. Data must be written between Page.Begin and Page.End,
    ''' because the fillers write cells on the page that Begin opened and the size settings apply to
    ''' that page.
    ''' </summary>
    Private Sub PreView_Xls(ByVal strFileName As String)

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            With XlsReportCtrl1
                .FileName = strFileName
                .Name = IO.Path.GetFileNameWithoutExtension(strFileName)
                ' Opens the template named by FileName; the report name is the bare file name, so
                ' "C:\x\List.xls" becomes "List".
                .Start.File()
                '１枚目の開始
                .Page.Begin("sheet1", "1")
                'データをセットする
                If InStr(txtFileName.Text, "もり供養塔婆.xls") <> 0 Then
                    ' InStr returns a 1-based position or 0, so any path containing the special
                    ' template name chooses the row-of-names filler. Because the name being
                    ' searched ends in ".xls", a path ending in ".xlsx" matches too. Every other
                    ' template gets the section list filler.
                    SetData_xls()
                Else
                    SetDataSectionGojiList_xls()
                End If

                ' Zoom, caption and paper size are set after the data is written and before the
                ' page ends.
                .Option.ViewZoom = VBReport.XlsReportCtrl.xlViewZoom.xlFit  'プレビュー表示をフィットにする
                .Option.ViewCaption = "沙羅.NET エクセルプレビュー"
                .Page.Attr.Size(VBReport.XlsReportCtrl.xlOrientation.xlPortrait, 120, Drawing.Printing.PaperKind.A4)
                '１枚目の終了
                .Page.End()
            End With
            ' The cursor is restored before the preview opens. An exception from any step,
            ' including one from the fillers that they do not catch themselves, is shown with the
            ' form's title.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            XlsReportCtrl1.Out.PreView()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub PreView_Xlsx(ByVal strFileName As String)

        Try
            ' Same sequence as the .xls path, but through the .xlsx control and its own enum
            ' types; this path leaves the cursor unchanged.
            With XlsxReportCtrl1
                .FileName = strFileName
                .Name = IO.Path.GetFileNameWithoutExtension(strFileName)
                .Start.File()
                '１枚目の開始
                .Page.Begin("sheet1", "1")
                'データをセットする
                If InStr(txtFileName.Text, "もり供養塔婆.xls") <> 0 Then
                    SetData_xlsx()
                Else
                    SetDataSectionGojiList_xlsx()
                End If

                .Option.ViewZoom = VBReport6.xlViewZoom.xlFit  'プレビュー表示をフィットにする
                .Option.ViewCaption = "沙羅.NET エクセルプレビュー"
                .Page.Attr.Size(VBReport6.xlOrientation.xlPortrait, 100, Drawing.Printing.PaperKind.A4)
                .Page.End()
            End With
            XlsxReportCtrl1.Out.PreView()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Writes each believer's full name across one row of the page, four slots per page. intXAdd
    ''' picks the slot and HasuN counts how many slots are filled before a page break is needed.
    ''' </summary>
    Private Sub SetData_xls()
        Dim i As Integer
        Dim flgNewpage As Boolean
        Dim vw As DataView
        Dim intXAdd As Integer
        Dim intDspCount As Integer = 0
        Dim xCol As Integer
        Dim xRow As Integer
        Dim xPage As Integer
        Dim HasuN As Integer
        Dim intPageMax As Integer

        intDspCount = 3
        xCol = 2
        xRow = 18
        xPage = 1
        vw = New DataView
        HasuN = 0
        flgNewpage = True
        Try
            'データの読み込み
            Dim strPath As String = "c:\caltario\bin\reports\believerprint.xml"
            Dim xData As DataSet = New DataSet
            ' FileMode.Open throws if the file is missing, and the outer Catch reports that. If
            ' ReadXml fails, the full exception text is shown but execution goes on; the stream is
            ' closed in Finally either way.
            Dim fsData As New FileStream(strPath, FileMode.Open)
            Try
                xData.ReadXml(fsData)
            Catch ex As System.Exception
                MessageBox.Show(ex.ToString())
            Finally
                fsData.Close()
            End Try
            ' With no Believer table the sub returns at once and writes no cells; the caller still
            ' ends the page.
            If xData.Tables("Believer") Is Nothing Then Exit Sub
            vw = xData.Tables("Believer").DefaultView
            For i = 0 To vw.Count - 1
                If flgNewpage = True Then
                    ' A page is started only for the first record and after each Page.Next,
                    ' because flgNewpage is true only at those points.
                    XlsReportCtrl1.Page.Start(1)
                End If
                ' Slots are five columns apart on row 18: intXAdd 0..3 gives columns 2, 7, 12 and
                ' 17.
                Select Case intXAdd
                    Case 0
                        XlsReportCtrl1.Pos(xCol, xRow).Value = vw(i)("FamilyName").ToString() & vw(i)("Name").ToString()
                    Case 1
                        XlsReportCtrl1.Pos(xCol + 5, xRow).Value = vw(i)("FamilyName").ToString() & vw(i)("Name").ToString()
                    Case 2
                        XlsReportCtrl1.Pos(xCol + 10, xRow).Value = vw(i)("FamilyName").ToString() & vw(i)("Name").ToString()
                    Case 3
                        XlsReportCtrl1.Pos(xCol + 15, xRow).Value = vw(i)("FamilyName").ToString() & vw(i)("Name").ToString()
                End Select
                ' The serial cells on each page are numbered 1 to 4 by slot and restart on every
                ' page, so they do not follow the record's overall position.
                XlsReportCtrl1.Cell("**連番数字" & intXAdd + 1).Value = intXAdd + 1
                ' Trace: records 0, 1 and 2 raise HasuN to 1, 2 and 3. Record 3 finds HasuN = 3,
                ' which is not below intDspCount, so the page advances and the counters reset;
                ' record 4 then lands in column 2 on a new page.
                If HasuN < intDspCount Then
                    flgNewpage = False
                    intXAdd = intXAdd + 1
                    HasuN = HasuN + 1
                Else
                    XlsReportCtrl1.Page.Next(True)
                    flgNewpage = True
                    intXAdd = 0
                    HasuN = 0
                    xPage = xPage + 1
                End If
            Next
            XlsReportCtrl1.Page.Attr.Center = VBReport.XlsReportCtrl.xlPageCenter.xlCenterAbsolute '印刷位置を用紙の中心にする 
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        'View破棄
        vw.Dispose()
    End Sub

    ''' <summary>
    ''' Lists every believer on one page with name, kana, address, telephone, section, note, fee and
    ''' three roles. Each field goes to a template cell whose name carries a running index, for
    ''' example "**TEL" &amp; 2 for the second row.
    ''' </summary>
    Private Sub SetDataSectionGojiList_xls()
        Dim flgNewPage As Boolean = True
        Dim xData As DataSet = New DataSet
        Dim vw As DataView = New DataView
        Dim i As Integer
        Dim intEndCount As Integer
        Dim intChikuCount As Integer = 0
        Dim intLineCount As Integer

        intLineCount = 0
        Try
            'データの読み込み
            Dim strPath As String = "c:\caltario\bin\reports\believerprint.xml"
            Dim fsData As New FileStream(strPath, FileMode.Open)
            Try
                xData.ReadXml(fsData)
            Catch ex As System.Exception
                MessageBox.Show(ex.ToString())
            Finally
                fsData.Close()
            End Try
            ' Exit Try still runs the Finally block, so the view and data set are disposed even
            ' when the table is absent.
            If xData.Tables("Believer") Is Nothing Then Exit Try
            vw = xData.Tables("Believer").DefaultView
            ' Sorting by SectionCD then HouseNo groups rows by section, and the first sorted row
            ' supplies the page heading.
            vw.Sort = "SectionCD, HouseNo"
            ' Index of the last row; it is -1 for an empty table, in which case the loop does not
            ' run and "**Count" receives 0.
            intEndCount = vw.Count - 1
            For i = 0 To vw.Count - 1
                ' flgNewPage is never set back to true, so only the first record starts a page and
                ' sets the section heading.
                If flgNewPage = True Then
                    XlsReportCtrl1.Page.Start(1)
                    XlsReportCtrl1.Cell("**ChikuName").Value = Trim(vw(i)("SectionName").ToString())
                    intChikuCount = 1
                End If
                XlsReportCtrl1.Cell("**世帯主名" & intChikuCount).Value = _
                                    vw(i)("FamilyName").ToString() & _
                                    vw(i)("Name").ToString()
                XlsReportCtrl1.Cell("**世帯主名カナ" & intChikuCount).Value = _
                                    vw(i)("FamilyNameKana").ToString() & _
                                    vw(i)("NameKana").ToString()
                XlsReportCtrl1.Cell("**住所" & intChikuCount).Value = _
                                    vw(i)("Address1").ToString() & _
                                    vw(i)("Address2").ToString()
                XlsReportCtrl1.Cell("**TEL" & intChikuCount).Value = _
                                    vw(i)("Telephone").ToString()
                XlsReportCtrl1.Cell("**地区名" & intChikuCount).Value = _
                                    Trim(vw(i)("SectionName").ToString())
                XlsReportCtrl1.Cell("**備考" & intChikuCount).Value = _
                                    Trim(vw(i)("Bikou1").ToString())
                ' An empty fee is written as 0. Otherwise Long.Parse is used, and a non-numeric
                ' value throws, which stops the filling and is reported by the outer Catch.
                If vw(i)("TeraFee").ToString() = "" Then
                    XlsReportCtrl1.Cell("**護持会費" & intChikuCount).Value = 0
                Else
                    XlsReportCtrl1.Cell("**護持会費" & intChikuCount).Value = _
                                    Long.Parse(vw(i)("TeraFee").ToString())
                End If
                XlsReportCtrl1.Cell("**役職1-" & intChikuCount).Value = _
                                    Trim(vw(i)("Yakushoku1").ToString())
                XlsReportCtrl1.Cell("**役職2-" & intChikuCount).Value = _
                                    Trim(vw(i)("Yakushoku2").ToString())
                XlsReportCtrl1.Cell("**役職3-" & intChikuCount).Value = _
                                    Trim(vw(i)("Yakushoku3").ToString())
                ' The serial number is the 1-based position in sorted order.
                XlsReportCtrl1.Cell("**連番数字" & intChikuCount).Value = i + 1
                ' intChikuCount advances on every row except the last, so it ends equal to the row
                ' count. For example, with 3 rows intEndCount is 2: rows 0 and 1 raise the count
                ' to 2 and then 3, and at row 2 the test 2 < 2 fails, leaving 3.
                If intLineCount < intEndCount Then
                    flgNewPage = False
                    intChikuCount = intChikuCount + 1
                    intLineCount = intLineCount + 1
                End If
            Next i
            ' The template receives the number of rows written, so it can size or sum its list.
            XlsReportCtrl1.Cell("**Count").Value = intChikuCount
            XlsReportCtrl1.Page.Attr.Center = VBReport.XlsReportCtrl.xlPageCenter.xlCenterAbsolute '印刷位置を用紙の中心にする 
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            'View,データセット破棄
            vw.Dispose()
            xData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Twin of SetData_xls for the .xlsx control: same four-slot layout, column offsets and
    ''' page-break rule, with its own enum for centring.
    ''' </summary>
    Private Sub SetData_xlsx()
        Dim i As Integer
        Dim flgNewpage As Boolean
        Dim vw As DataView
        Dim intXAdd As Integer
        Dim intDspCount As Integer = 0
        Dim xCol As Integer
        Dim xRow As Integer
        Dim xPage As Integer
        Dim HasuN As Integer
        Dim intPageMax As Integer

        intDspCount = 3
        xCol = 2
        xRow = 18
        xPage = 1
        vw = New DataView
        HasuN = 0
        flgNewpage = True
        Try
            'データの読み込み
            Dim strPath As String = "c:\caltario\bin\reports\believerprint.xml"
            Dim xData As DataSet = New DataSet
            Dim fsData As New FileStream(strPath, FileMode.Open)
            Try
                xData.ReadXml(fsData)
            Catch ex As System.Exception
                MessageBox.Show(ex.ToString())
            Finally
                fsData.Close()
            End Try
            If xData.Tables("Believer") Is Nothing Then Exit Sub
            vw = xData.Tables("Believer").DefaultView
            For i = 0 To vw.Count - 1
                If flgNewpage = True Then
                    XlsxReportCtrl1.Page.Start(1)
                End If
                Select Case intXAdd
                    Case 0
                        XlsxReportCtrl1.Pos(xCol, xRow).Value = vw(i)("FamilyName").ToString() & vw(i)("Name").ToString()
                    Case 1
                        XlsxReportCtrl1.Pos(xCol + 5, xRow).Value = vw(i)("FamilyName").ToString() & vw(i)("Name").ToString()
                    Case 2
                        XlsxReportCtrl1.Pos(xCol + 10, xRow).Value = vw(i)("FamilyName").ToString() & vw(i)("Name").ToString()
                    Case 3
                        XlsxReportCtrl1.Pos(xCol + 15, xRow).Value = vw(i)("FamilyName").ToString() & vw(i)("Name").ToString()
                End Select
                XlsxReportCtrl1.Cell("**連番数字" & intXAdd + 1).Value = intXAdd + 1
                If HasuN < intDspCount Then
                    flgNewpage = False
                    intXAdd = intXAdd + 1
                    HasuN = HasuN + 1
                Else
                    XlsxReportCtrl1.Page.Next(True)
                    flgNewpage = True
                    intXAdd = 0
                    HasuN = 0
                    xPage = xPage + 1
                End If
            Next
            XlsxReportCtrl1.Page.Attr.Center = VBReport6.xlPageCenter.xlCenterAbsolute '印刷位置を用紙の中心にする 
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        'View破棄
        vw.Dispose()
    End Sub

    ''' <summary>
    ''' Twin of SetDataSectionGojiList_xls for the .xlsx control: same sort, numbered cell names,
    ''' fee handling and count logic.
    ''' </summary>
    Private Sub SetDataSectionGojiList_xlsx()
        Dim flgNewPage As Boolean = True
        Dim xData As DataSet = New DataSet
        Dim vw As DataView = New DataView
        Dim i As Integer
        Dim intEndCount As Integer
        Dim intChikuCount As Integer = 0
        Dim intLineCount As Integer

        intLineCount = 0
        Try
            'データの読み込み
            Dim strPath As String = "c:\caltario\bin\reports\believerprint.xml"
            Dim fsData As New FileStream(strPath, FileMode.Open)
            Try
                xData.ReadXml(fsData)
            Catch ex As System.Exception
                MessageBox.Show(ex.ToString())
            Finally
                fsData.Close()
            End Try
            If xData.Tables("Believer") Is Nothing Then Exit Try
            vw = xData.Tables("Believer").DefaultView
            vw.Sort = "SectionCD, HouseNo"
            intEndCount = vw.Count - 1
            For i = 0 To vw.Count - 1
                If flgNewPage = True Then
                    XlsxReportCtrl1.Page.Start(1)
                    XlsxReportCtrl1.Cell("**ChikuName").Value = Trim(vw(i)("SectionName").ToString())
                    intChikuCount = 1
                End If
                XlsxReportCtrl1.Cell("**世帯主名" & intChikuCount).Value = _
                                    vw(i)("FamilyName").ToString() & _
                                    vw(i)("Name").ToString()
                XlsxReportCtrl1.Cell("**世帯主名カナ" & intChikuCount).Value = _
                                    vw(i)("FamilyNameKana").ToString() & _
                                    vw(i)("NameKana").ToString()
                XlsxReportCtrl1.Cell("**住所" & intChikuCount).Value = _
                                    vw(i)("Address1").ToString() & _
                                    vw(i)("Address2").ToString()
                XlsxReportCtrl1.Cell("**TEL" & intChikuCount).Value = _
                                    vw(i)("Telephone").ToString()
                XlsxReportCtrl1.Cell("**地区名" & intChikuCount).Value = _
                                    Trim(vw(i)("SectionName").ToString())
                XlsxReportCtrl1.Cell("**備考" & intChikuCount).Value = _
                                    Trim(vw(i)("Bikou1").ToString())
                If vw(i)("TeraFee").ToString() = "" Then
                    XlsxReportCtrl1.Cell("**護持会費" & intChikuCount).Value = 0
                Else
                    XlsxReportCtrl1.Cell("**護持会費" & intChikuCount).Value = _
                                    Long.Parse(vw(i)("TeraFee").ToString())
                End If
                XlsxReportCtrl1.Cell("**役職1-" & intChikuCount).Value = _
                                    Trim(vw(i)("Yakushoku1").ToString())
                XlsxReportCtrl1.Cell("**役職2-" & intChikuCount).Value = _
                                    Trim(vw(i)("Yakushoku2").ToString())
                XlsxReportCtrl1.Cell("**役職3-" & intChikuCount).Value = _
                                    Trim(vw(i)("Yakushoku3").ToString())
                XlsxReportCtrl1.Cell("**連番数字" & intChikuCount).Value = i + 1
                If intLineCount < intEndCount Then
                    flgNewPage = False
                    intChikuCount = intChikuCount + 1
                    intLineCount = intLineCount + 1
                End If
            Next i
            XlsxReportCtrl1.Cell("**Count").Value = intChikuCount
            XlsxReportCtrl1.Page.Attr.Center = VBReport6.xlPageCenter.xlCenterAbsolute '印刷位置を用紙の中心にする 
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            'View,データセット破棄
            vw.Dispose()
            xData.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Releases both report controls when the form closes. Any exception from disposal is swallowed
    ''' so that closing cannot be blocked.
    ''' </summary>
    Private Sub frmExcelSelect_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            XlsReportCtrl1.Dispose()
            XlsxReportCtrl1.Dispose()
        Catch ex As Exception

        End Try
    End Sub
End Class
