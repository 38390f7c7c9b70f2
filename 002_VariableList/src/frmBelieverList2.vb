' Lets the user pick a pre-designed Excel template, set how many records fit on one page, and
' preview a list report filled from an XML data file. The print button checks the inputs and picks
' the .xls or .xlsx report control by the file's extension. The matching PreView routine opens the
' template, calls its SetData routine, then sets zoom, caption and page size before ending the
' page and showing the preview. Each SetData routine reads the "Believer" table and writes one
' record per numbered marker row, moving to a new page once the per-page row counter reaches the
' visible row count. Other buttons open the chosen template or a fixed PDF with their associated
' programs, and closing the form disposes both report controls.
Imports System.IO
Public Class frmBelieverList2
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' i is the record index driven by the For loops in both SetData routines, so the fill routines
    ''' share it as form state. It also feeds the running serial number written to each row.
    ''' </summary>
    Dim i, ii As Integer

    ''' <summary>
    ''' Pressing Enter here moves focus to the row-count box. This gives keyboard entry the order
    ''' file name, row count, print button.
    ''' </summary>
    Private Sub txtFileName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileName.KeyPress
        ' ChrW(Keys.Enter) is the carriage-return character, so this matches only the Enter key
        ' and not other keystrokes.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            ' Marking the key as handled stops the Enter character from reaching the text box, so
            ' no character or beep is produced before focus moves.
            e.Handled = True
            txtVisibleRow.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Second link of the Enter-key chain: from the row count, Enter moves focus straight to the
    ''' print button.
    ''' </summary>
    Private Sub txtVisibleRow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVisibleRow.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            btnPrint.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Resets the inputs to their starting state: no template chosen and 20 rows per page. The
    ''' SetData routines later turn that row count into the page-break threshold.
    ''' </summary>
    Private Sub FormInit()
        txtFileName.Text = ""
        ' The default of 20 means that, unless the user changes it, a new page starts after every
        ' 20th record.
        txtVisibleRow.Text = "20"
    End Sub
    ''' <summary>
    ''' Opens a fixed PDF document with whatever program the system associates with PDF files.
    ''' Nothing happens, and no message is shown, when the file is absent.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim strFileName As String = "C:\CALTARIO\pdf\saradankaichiran.pdf"
        Dim strFullPath As String = Path.GetFullPath(strFileName)

        ' The existence check keeps Process.Start from being reached with a missing file, so the
        ' menu item silently does nothing in that case.
        If File.Exists(strFileName) Then
            System.Diagnostics.Process.Start(strFileName)
        End If

    End Sub

    ''' <summary>
    ''' On load the inputs are reset, and focus is sent to the template-selection button, since
    ''' choosing a file is the first step.
    ''' </summary>
    Private Sub frmBelieverList2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FormInit()
        btnSelectxls.Focus()
    End Sub

    ''' <summary>
    ''' Shows a file dialog restricted to .xls and .xlsx files, starting in the folder held by
    ''' xlsFilePath. The chosen path goes into the file-name box.
    ''' </summary>
    Private Sub btnSelectxls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectxls.Click
        Dim ofd As New OpenFileDialog()
        ofd.InitialDirectory = xlsFilePath
        ofd.Filter = "エクセルファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
        ofd.Title = "あらかじめ設計されたExcelファイルを選択してください。"


        ' Only an OK result replaces the file name. Cancelling keeps whatever path was already in
        ' the box.
        If ofd.ShowDialog() = DialogResult.OK Then
            txtFileName.Text = ofd.FileName
        End If
        ' The dialog is released once its result has been read, and focus then moves on to the row
        ' count, which is the next input.
        ofd.Dispose()
        txtVisibleRow.Focus()
    End Sub

    ''' <summary>
    ''' Opens the chosen template in its associated program so its layout can be edited. An empty
    ''' name only triggers an information message.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If txtFileName.Text = "" Then
            MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Launch errors, such as a missing file or no associated program, are caught and shown
            ' as a warning instead of ending the application.
            Try
                System.Diagnostics.Process.Start(txtFileName.Text.ToString)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Validates the inputs, then sends the template to the preview routine that matches its
    ''' extension. Each failed check shows an error message and puts focus back on the field to
    ''' correct.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim Ext As String

        If txtFileName.Text = "" Then
            MessageBox.Show("帳票名(Xlsファイル)を選択して下さい。", "帳票名(Xlsファイル)選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnSelectxls.Focus()
            Exit Sub
        ElseIf txtVisibleRow.Text = "" Or txtVisibleRow.Text = "0" Then
            MessageBox.Show("表示行数を入力して下さい。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtVisibleRow.Focus()
            Exit Sub
        Else

            ' The extension is lowercased so that ".XLS" and ".Xlsx" still match the cases below.
            ' Any other extension matches no case, and the click ends without a preview or a
            ' message.
            Ext = Path.GetExtension(txtFileName.Text).ToLower
            Select Case Ext
                Case ".xls"
                    PreView_Xls(txtFileName.Text)
                Case ".xlsx"
                    PreView_Xlsx(txtFileName.Text)
            End Select

        End If


    End Sub
    ''' <summary>
    ''' Builds and previews the report through the .xls control. The order matters: the file is set
    ''' and started, a page is begun, records are filled, page attributes are set, the page is
    ''' ended, and only then is the preview shown.
    ''' </summary>
    Private Sub PreView_Xls(ByVal strFileName As String)
        Try
            ' The wait cursor covers the XML read and the cell filling, which can take a while for
            ' many records.
            Cursor.Current = Cursors.WaitCursor

            XlsReportCtrl1.FileName = strFileName
            ' The report name is the template's file name without its folder or extension; for
            ' example, a template path ending in list.xls gives "list".
            XlsReportCtrl1.Name = System.IO.Path.GetFileNameWithoutExtension(strFileName)

            XlsReportCtrl1.Start.File()
            XlsReportCtrl1.Page.Begin("sheet1", "1") 'エクセル名、シート名入力

            ' SetData_xls catches its own errors. When it stops early, this routine still ends the
            ' page and shows the preview with whatever rows were written before the stop.
            Call SetData_xls()

            XlsReportCtrl1.Option.ViewZoom = VBReport.XlsReportCtrl.xlViewZoom.emFitOne
            XlsReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"
            ' The page is set to landscape A4. The middle argument is 120 here and 100 in the
            ' .xlsx routine, so the two formats are not configured identically.
            XlsReportCtrl1.Page.Attr.Size(VBReport.XlsReportCtrl.xlOrientation.emLandscape, 120, Printing.PaperKind.A4)

            XlsReportCtrl1.Page.End()
            ' The normal cursor is restored before the preview opens, so the preview is not shown
            ' under a wait cursor.
            Cursor.Current = Cursors.Default
            XlsReportCtrl1.Out.PreView()


        Catch ex As Exception
            ' Errors from the report control, including a bad row-count parse in SetData_xls, end
            ' up here and are shown with the form's caption as the title.
            MessageBox.Show(ex.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try


    End Sub
    ''' <summary>
    ''' Mirror of PreView_Xls for .xlsx templates, with the same call order. It uses the second
    ''' report control and that control's enum types, and passes 100 instead of 120 in the page-size
    ''' call.
    ''' </summary>
    Private Sub PreView_Xlsx(ByVal strFileName As String)
        Try
            ' The wait cursor stays on while SetData_xlsx reads the XML file and writes every
            ' record.
            Cursor.Current = Cursors.WaitCursor

            XlsxReportCtrl1.FileName = strFileName
            XlsxReportCtrl1.Name = System.IO.Path.GetFileNameWithoutExtension(strFileName)

            XlsxReportCtrl1.Start.File()
            XlsxReportCtrl1.Page.Begin("sheet1", "1") 'エクセル名、シート名入力

            ' SetData_xlsx uses the same per-page row counter and page-break scheme as
            ' SetData_xls, so both formats break pages at the same records.
            Call SetData_xlsx()

            XlsxReportCtrl1.Option.ViewZoom = VBReport6.xlViewZoom.emFitOne
            XlsxReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"
            XlsxReportCtrl1.Page.Attr.Size(VBReport6.xlOrientation.emLandscape, 100, Printing.PaperKind.A4)

            XlsxReportCtrl1.Page.End()
            Cursor.Current = Cursors.Default
            ' The preview is shown only after Page.End, once every row and page attribute has been
            ' set.
            XlsxReportCtrl1.Out.PreView()


        Catch ex As Exception
            ' Any exception thrown by the .xlsx control or by the row-count parse is reported here
            ' as a warning.
            MessageBox.Show(ex.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the "Believer" table from a fixed XML file and writes each record into the .xls
    ''' template. Cells are addressed by marker names made of a field label plus the current row
    ''' number on the page. intj runs from 1 to the visible row count, and smode marks that the next
    ''' record starts a fresh page.
    ''' </summary>
    Private Sub SetData_xls()
        Dim intj As Integer = 1 'マーカー重数現在行数
        Dim intVisibleRow As Integer 'エクセル表示行数
        Dim smode As Boolean
        Dim ds As New DataSet
        Dim dv As New DataView
        Dim fs As FileStream
        Dim strFN As String

        ' This parse runs outside the local Try. Non-numeric text, such as "abc", throws to
        ' PreView_Xls, so nothing is filled in that case.
        intVisibleRow = Integer.Parse(txtVisibleRow.Text)    '表示行数（エクセルによって変わる）

        ' Starting with smode True makes the first record call Page.Start before any cell is
        ' written.
        smode = True

        Try
            'メインデータ検索------------
            strFN = "c:\caltario\bin\reports\believerprint.xml"
            ' FileMode.Open throws when the XML file does not exist. That error is caught by the
            ' outer Catch below, so the loop never runs.
            fs = New FileStream(strFN, FileMode.Open)
            ' A read error is shown here and the stream is still closed.
            Try
                ' ReadXml builds the tables from the XML, naming them after the elements it finds.
                ds.ReadXml(fs)
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            Finally
                fs.Close()
            End Try


            '<!-- *************************************** -->
            '<!-- *****          実行                   ***** -->
            '<!-- *************************************** -->

            If ds.Tables("Believer") Is Nothing Then Exit Try
            ' When the file has no "Believer" table, Exit Try skips the loop, leaving dv as the
            ' empty view created above. That view is disposed as usual at the end.
            dv = ds.Tables("Believer").DefaultView

            ' Each pass writes one record to row intj of the current page. The loop's end,
            ' dv.Count - 1, is fixed when the loop starts, and an empty table makes it -1, so
            ' nothing is written.
            For i = 0 To dv.Count - 1
                ' smode is True for the first record and for the first record after each page
                ' break. A new page is started only at those points.
                If smode = True Then
                    XlsReportCtrl1.Page.Start(1)
                End If

                ' Numeric code fields follow one rule: an empty value is written as the number 0,
                ' and anything else is parsed as a Long. For example, "123" gives 123. Text such
                ' as "12a" throws a FormatException, which jumps to the outer Catch and stops
                ' filling the records that follow.
                If dv(i)("HouseNo").ToString = "" Then
                    XlsReportCtrl1.Cell("**家番号" & intj).Value = Long.Parse("0")
                Else
                    XlsReportCtrl1.Cell("**家番号" & intj).Value = Long.Parse(dv(i)("HouseNo").ToString)
                End If


                XlsReportCtrl1.Cell("**氏名" & intj).Value = dv(i)("FamilyName").ToString & "　" & dv(i)("Name").ToString
                XlsReportCtrl1.Cell("**氏名カナ" & intj).Value = dv(i)("FamilyNameKana").ToString & "　" & dv(i)("NameKana").ToString
                ' Trim removes leading and trailing spaces, so padded values in the XML do not
                ' shift text inside the template cells.
                XlsReportCtrl1.Cell("**種別名" & intj).Value = Trim(dv(i)("Assortment").ToString)

                If dv(i)("SectionCD").ToString = "" Then
                    XlsReportCtrl1.Cell("**地区コード" & intj).Value = Long.Parse("0")
                Else
                    XlsReportCtrl1.Cell("**地区コード" & intj).Value = Long.Parse(dv(i)("SectionCD").ToString)
                End If

                XlsReportCtrl1.Cell("**地区名" & intj).Value = Trim(dv(i)("SectionName").ToString)

                If dv(i)("Jyunban1").ToString = "" Then
                    XlsReportCtrl1.Cell("**回る順番" & intj).Value = Long.Parse("0")
                Else
                    XlsReportCtrl1.Cell("**回る順番" & intj).Value = Long.Parse(dv(i)("Jyunban1").ToString)
                End If

                ' The text fields from here down are written trimmed. Empty fields still overwrite
                ' their marker, with an empty string.
                XlsReportCtrl1.Cell("**屋号" & intj).Value = Trim(dv(i)("Yagou").ToString)
                '役職とか連名とかも
                XlsReportCtrl1.Cell("**文字4-" & intj).Value = Trim(dv(i)("Renmei4").ToString)
                XlsReportCtrl1.Cell("**役職1-" & intj).Value = Trim(dv(i)("Yakushoku1").ToString)
                XlsReportCtrl1.Cell("**役職2-" & intj).Value = Trim(dv(i)("Yakushoku2").ToString)
                XlsReportCtrl1.Cell("**役職3-" & intj).Value = Trim(dv(i)("Yakushoku3").ToString)
                XlsReportCtrl1.Cell("**URL" & intj).Value = Trim(dv(i)("MapUrl").ToString)
                XlsReportCtrl1.Cell("**メールアドレス" & intj).Value = Trim(dv(i)("MailAddress").ToString)

                ' Same name as above with the honorific 様 appended, for use as a mailing name.
                XlsReportCtrl1.Cell("**氏名宛名付き" & intj).Value = dv(i)("FamilyName").ToString & "　" & dv(i)("Name").ToString & "様"

                XlsReportCtrl1.Cell("**郵便番号1-" & intj).Value = Trim(dv(i)("PostalCode").ToString)
                ' The combined address joins the two lines with no separator. The two cells below
                ' keep the lines apart for templates that print the address on two rows.
                XlsReportCtrl1.Cell("**住所1-" & intj).Value = Trim(dv(i)("Address1").ToString) & Trim(dv(i)("Address2").ToString)
                '法人
                XlsReportCtrl1.Cell("**住所1上段" & intj).Value = Trim(dv(i)("Address1").ToString)
                XlsReportCtrl1.Cell("**住所1下段" & intj).Value = Trim(dv(i)("Address2").ToString)
                XlsReportCtrl1.Cell("**電話番号1-" & intj).Value = Trim(dv(i)("Telephone").ToString)
                XlsReportCtrl1.Cell("**FAX1-" & intj).Value = Trim(dv(i)("Fax").ToString)
                XlsReportCtrl1.Cell("**携帯番号1-" & intj).Value = Trim(dv(i)("PTelephone").ToString)
                ' The second postal code, address, phone and fax group is filled the same way as
                ' the first, from the Company* columns.
                XlsReportCtrl1.Cell("**郵便番号2-" & intj).Value = Trim(dv(i)("CompanyPostalCode").ToString)
                XlsReportCtrl1.Cell("**住所2-" & intj).Value = Trim(dv(i)("CompanyAddress1").ToString) & Trim(dv(i)("CompanyAddress2").ToString)
                XlsReportCtrl1.Cell("**住所2上段" & intj).Value = Trim(dv(i)("CompanyAddress1").ToString)
                XlsReportCtrl1.Cell("**住所2下段" & intj).Value = Trim(dv(i)("CompanyAddress2").ToString)
                XlsReportCtrl1.Cell("**電話番号2-" & intj).Value = Trim(dv(i)("CompanyTelephone").ToString)
                XlsReportCtrl1.Cell("**FAX2-" & intj).Value = Trim(dv(i)("CompanyFax").ToString)
                ' Follows the same empty-means-0 numeric rule as the house number.
                If dv(i)("AcreCD").ToString = "" Then
                    XlsReportCtrl1.Cell("**墓地コード" & intj).Value = Long.Parse("0")
                Else
                    XlsReportCtrl1.Cell("**墓地コード" & intj).Value = Long.Parse(dv(i)("AcreCD").ToString)
                End If
                XlsReportCtrl1.Cell("**墓地名" & intj).Value = Trim(dv(i)("AcreName").ToString)
                XlsReportCtrl1.Cell("**許可番号" & intj).Value = Trim(dv(i)("LicenseNo").ToString)
                XlsReportCtrl1.Cell("**墓地区" & intj).Value = Trim(dv(i)("Plat").ToString)
                XlsReportCtrl1.Cell("**墓地列" & intj).Value = Trim(dv(i)("AcreLine").ToString)
                XlsReportCtrl1.Cell("**墓地番" & intj).Value = Trim(dv(i)("AcreNo").ToString)
                XlsReportCtrl1.Cell("**聖地" & intj).Value = Trim(dv(i)("SacredGround").ToString)
                XlsReportCtrl1.Cell("**間口1-" & intj).Value = Trim(dv(i)("Frontage1").ToString)
                XlsReportCtrl1.Cell("**間口2-" & intj).Value = Trim(dv(i)("Frontage2").ToString)

                ' Both dates are copied as their text form after trimming, so the cell shows
                ' whatever format the XML holds.
                XlsReportCtrl1.Cell("**申込日" & intj).Value = Trim(dv(i)("ApplicationDate").ToString)
                XlsReportCtrl1.Cell("**発行日" & intj).Value = Trim(dv(i)("IssueDate").ToString)

                ' Each fee and amount uses the empty-means-0 rule. The 金額3 to 金額5 markers take the
                ' AcreFee2 to AcreFee4 columns, so marker numbers and column numbers differ by
                ' one.
                If dv(i)("TeraFee").ToString = "" Then
                    XlsReportCtrl1.Cell("**護持会費" & intj).Value = Long.Parse("0")
                Else
                    XlsReportCtrl1.Cell("**護持会費" & intj).Value = Long.Parse(dv(i)("TeraFee").ToString)
                End If
                If dv(i)("AcreFee").ToString = "" Then
                    XlsReportCtrl1.Cell("**墓地管理費" & intj).Value = Long.Parse("0")
                Else
                    XlsReportCtrl1.Cell("**墓地管理費" & intj).Value = Long.Parse(dv(i)("AcreFee").ToString)
                End If
                If dv(i)("Kingaku1").ToString = "" Then
                    XlsReportCtrl1.Cell("**金額1-" & intj).Value = Long.Parse("0")
                Else
                    XlsReportCtrl1.Cell("**金額1-" & intj).Value = Long.Parse(dv(i)("Kingaku1").ToString)
                End If
                If dv(i)("Kingaku2").ToString = "" Then
                    XlsReportCtrl1.Cell("**金額2-" & intj).Value = Long.Parse("0")
                Else
                    XlsReportCtrl1.Cell("**金額2-" & intj).Value = Long.Parse(dv(i)("Kingaku2").ToString)
                End If
                If dv(i)("AcreFee2").ToString = "" Then
                    XlsReportCtrl1.Cell("**金額3-" & intj).Value = Long.Parse("0")
                Else
                    XlsReportCtrl1.Cell("**金額3-" & intj).Value = Long.Parse(dv(i)("AcreFee2").ToString)
                End If
                If dv(i)("AcreFee3").ToString = "" Then
                    XlsReportCtrl1.Cell("**金額4-" & intj).Value = Long.Parse("0")
                Else
                    XlsReportCtrl1.Cell("**金額4-" & intj).Value = Long.Parse(dv(i)("AcreFee3").ToString)
                End If
                If dv(i)("AcreFee4").ToString = "" Then
                    XlsReportCtrl1.Cell("**金額5-" & intj).Value = Long.Parse("0")
                Else
                    XlsReportCtrl1.Cell("**金額5-" & intj).Value = Long.Parse(dv(i)("AcreFee4").ToString)
                End If

                ' The remark and memo fields are plain trimmed copies. The Memo2 and Memo3 columns
                ' go to the 摘要1 and 摘要2 markers.
                XlsReportCtrl1.Cell("**墓地備考1-" & intj).Value = Trim(dv(i)("AcreBikou1").ToString)
                XlsReportCtrl1.Cell("**墓地備考2-" & intj).Value = Trim(dv(i)("AcreBikou2").ToString)
                XlsReportCtrl1.Cell("**墓地備考3-" & intj).Value = Trim(dv(i)("AcreBikou3").ToString)


                XlsReportCtrl1.Cell("**備考1-" & intj).Value = Trim(dv(i)("Bikou1").ToString)
                XlsReportCtrl1.Cell("**備考2-" & intj).Value = Trim(dv(i)("Bikou2").ToString)
                XlsReportCtrl1.Cell("**備考3-" & intj).Value = Trim(dv(i)("Bikou3").ToString)
                XlsReportCtrl1.Cell("**備考4-" & intj).Value = Trim(dv(i)("Bikou4").ToString)
                XlsReportCtrl1.Cell("**備考5-" & intj).Value = Trim(dv(i)("Bikou5").ToString)

                XlsReportCtrl1.Cell("**メモ" & intj).Value = Trim(dv(i)("Memo1").ToString)
                XlsReportCtrl1.Cell("**摘要1-" & intj).Value = Trim(dv(i)("Memo2").ToString)
                XlsReportCtrl1.Cell("**摘要2-" & intj).Value = Trim(dv(i)("Memo3").ToString)

                XlsReportCtrl1.Cell("**文字4-" & intj).Value = Trim(dv(i)("Renmei4").ToString)
                ' The serial number counts records across all pages rather than rows within a
                ' page. With 20 rows per page, the first row of page 2 is numbered 21.
                XlsReportCtrl1.Cell("**連番数字" & intj).Value = i + 1

                ' Flag columns are skipped when blank and otherwise read with Boolean.Parse, which
                ' accepts "True" or "False" in any letter case. True writes a ○ mark. False leaves
                ' the cell as the template has it. Any other text, such as "1", throws and ends
                ' filling through the outer Catch.
                If Trim(dv(i)("PostFG").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("PostFG").ToString) = True Then
                        XlsReportCtrl1.Cell("**案内不要" & intj).Value = "○"
                    End If
                End If

                ' Koumoku1 to Koumoku15 each follow the same blank-skip, parse, then mark rule,
                ' each writing to its own 項目 marker.
                If Trim(dv(i)("Koumoku1").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku1").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目1-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku2").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku2").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目2-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku3").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku3").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目3-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku4").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku4").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目4-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku5").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku5").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目5-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku6").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku6").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目6-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku7").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku7").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目7-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku8").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku8").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目8-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku9").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku9").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目9-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku10").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku10").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目10-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku11").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku11").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目11-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku12").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku12").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目12-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku13").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku13").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目13-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku14").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku14").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目14-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku15").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku15").ToString) = True Then
                        XlsReportCtrl1.Cell("**項目15-" & intj).Value = "○"
                    End If
                End If

                ' Advances the row counter, or closes the page once it is full. With 20 visible
                ' rows and 45 records, rows 1 to 20 fill page 1, and after the 20th record
                ' Page.Next is called and intj is reset to 1. Records 21 to 40 fill page 2, and
                ' records 41 to 45 take rows 1 to 5 of page 3.
                If intj < intVisibleRow Then
                    ' While rows remain on the page, smode is cleared so the next record reuses
                    ' the current page instead of starting a new one.
                    smode = False
                    intj = intj + 1
                Else
                    smode = True
                    intj = 1

                    ' After a page break, smode is True again, so the next record calls
                    ' Page.Start. When the last record exactly fills a page, this break still
                    ' happens and no further Page.Start follows.
                    XlsReportCtrl1.Page.Next(True) '次頁
                End If

            Next i
        Catch ex As Exception
            ' Errors from opening the XML file, numeric or flag parsing, and cell writes all land
            ' here. Rows written before the error remain on the report.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        ' Runs after the Try block whether or not filling succeeded, so the view and dataset are
        ' released on every path that reaches this line.
        dv.Dispose()
        ds.Dispose()


    End Sub
    ''' <summary>
    ''' Mirror of SetData_xls for the .xlsx control. It reads the same XML table, writes the same
    ''' marker cells with the same empty, numeric and flag rules, and breaks pages at the same row
    ''' count. Changes to one routine need the same change in the other to keep both formats alike.
    ''' </summary>
    Private Sub SetData_xlsx()
        Dim intj As Integer = 1 'マーカー重数現在行数
        Dim intVisibleRow As Integer 'エクセル表示行数
        Dim smode As Boolean
        Dim ds As New DataSet
        Dim dv As New DataView
        Dim fs As FileStream
        Dim strFN As String

        ' As in the .xls routine, a non-numeric row count throws before the Try and is reported by
        ' PreView_Xlsx.
        intVisibleRow = Integer.Parse(txtVisibleRow.Text)    '表示行数（エクセルによって変わる）

        smode = True

        Try
            'メインデータ検索------------
            strFN = "c:\caltario\bin\reports\believerprint.xml"
            ' A missing XML file throws here and is handled by the outer Catch, so no records are
            ' written.
            fs = New FileStream(strFN, FileMode.Open)
            Try
                ds.ReadXml(fs)
            Catch ex As Exception
                ' Unlike the outer handler, this one shows the exception's full text, including
                ' its stack trace, in an untitled message box.
                MessageBox.Show(ex.ToString)
            Finally
                fs.Close()
            End Try


            '<!-- *************************************** -->
            '<!-- *****          実行                   ***** -->
            '<!-- *************************************** -->

            If ds.Tables("Believer") Is Nothing Then Exit Try
            ' The view over the "Believer" table is read by index inside the loop below, one row
            ' per record.
            dv = ds.Tables("Believer").DefaultView

            ' Same loop as in SetData_xls. It shares the form-level i, so the serial number
            ' written below also comes from that field.
            For i = 0 To dv.Count - 1
                If smode = True Then
                    XlsxReportCtrl1.Page.Start(1)
                End If

                ' An empty HouseNo is written as 0. Any other value must parse as a Long, or
                ' filling stops at this record.
                If dv(i)("HouseNo").ToString = "" Then
                    XlsxReportCtrl1.Cell("**家番号" & intj).Value = Long.Parse("0")
                Else
                    XlsxReportCtrl1.Cell("**家番号" & intj).Value = Long.Parse(dv(i)("HouseNo").ToString)
                End If


                ' The full-width space between the family and given names matches the .xls output,
                ' so both templates receive identical text.
                XlsxReportCtrl1.Cell("**氏名" & intj).Value = dv(i)("FamilyName").ToString & "　" & dv(i)("Name").ToString
                XlsxReportCtrl1.Cell("**氏名カナ" & intj).Value = dv(i)("FamilyNameKana").ToString & "　" & dv(i)("NameKana").ToString
                XlsxReportCtrl1.Cell("**種別名" & intj).Value = Trim(dv(i)("Assortment").ToString)

                If dv(i)("SectionCD").ToString = "" Then
                    XlsxReportCtrl1.Cell("**地区コード" & intj).Value = Long.Parse("0")
                Else
                    XlsxReportCtrl1.Cell("**地区コード" & intj).Value = Long.Parse(dv(i)("SectionCD").ToString)
                End If

                XlsxReportCtrl1.Cell("**地区名" & intj).Value = Trim(dv(i)("SectionName").ToString)

                If dv(i)("Jyunban1").ToString = "" Then
                    XlsxReportCtrl1.Cell("**回る順番" & intj).Value = Long.Parse("0")
                Else
                    XlsxReportCtrl1.Cell("**回る順番" & intj).Value = Long.Parse(dv(i)("Jyunban1").ToString)
                End If

                XlsxReportCtrl1.Cell("**屋号" & intj).Value = Trim(dv(i)("Yagou").ToString)
                '役職とか連名とかも
                XlsxReportCtrl1.Cell("**文字4-" & intj).Value = Trim(dv(i)("Renmei4").ToString)
                XlsxReportCtrl1.Cell("**役職1-" & intj).Value = Trim(dv(i)("Yakushoku1").ToString)
                XlsxReportCtrl1.Cell("**役職2-" & intj).Value = Trim(dv(i)("Yakushoku2").ToString)
                XlsxReportCtrl1.Cell("**役職3-" & intj).Value = Trim(dv(i)("Yakushoku3").ToString)
                XlsxReportCtrl1.Cell("**URL" & intj).Value = Trim(dv(i)("MapUrl").ToString)
                XlsxReportCtrl1.Cell("**メールアドレス" & intj).Value = Trim(dv(i)("MailAddress").ToString)

                ' The addressee form of the name, ending in 様, built the same way as the .xls
                ' version.
                XlsxReportCtrl1.Cell("**氏名宛名付き" & intj).Value = dv(i)("FamilyName").ToString & "　" & dv(i)("Name").ToString & "様"

                XlsxReportCtrl1.Cell("**郵便番号1-" & intj).Value = Trim(dv(i)("PostalCode").ToString)
                XlsxReportCtrl1.Cell("**住所1-" & intj).Value = Trim(dv(i)("Address1").ToString) & Trim(dv(i)("Address2").ToString)
                '法人
                XlsxReportCtrl1.Cell("**住所1上段" & intj).Value = Trim(dv(i)("Address1").ToString)
                XlsxReportCtrl1.Cell("**住所1下段" & intj).Value = Trim(dv(i)("Address2").ToString)
                XlsxReportCtrl1.Cell("**電話番号1-" & intj).Value = Trim(dv(i)("Telephone").ToString)
                XlsxReportCtrl1.Cell("**FAX1-" & intj).Value = Trim(dv(i)("Fax").ToString)
                XlsxReportCtrl1.Cell("**携帯番号1-" & intj).Value = Trim(dv(i)("PTelephone").ToString)
                XlsxReportCtrl1.Cell("**郵便番号2-" & intj).Value = Trim(dv(i)("CompanyPostalCode").ToString)
                XlsxReportCtrl1.Cell("**住所2-" & intj).Value = Trim(dv(i)("CompanyAddress1").ToString) & Trim(dv(i)("CompanyAddress2").ToString)
                XlsxReportCtrl1.Cell("**住所2上段" & intj).Value = Trim(dv(i)("CompanyAddress1").ToString)
                XlsxReportCtrl1.Cell("**住所2下段" & intj).Value = Trim(dv(i)("CompanyAddress2").ToString)
                XlsxReportCtrl1.Cell("**電話番号2-" & intj).Value = Trim(dv(i)("CompanyTelephone").ToString)
                XlsxReportCtrl1.Cell("**FAX2-" & intj).Value = Trim(dv(i)("CompanyFax").ToString)
                If dv(i)("AcreCD").ToString = "" Then
                    XlsxReportCtrl1.Cell("**墓地コード" & intj).Value = Long.Parse("0")
                Else
                    XlsxReportCtrl1.Cell("**墓地コード" & intj).Value = Long.Parse(dv(i)("AcreCD").ToString)
                End If
                XlsxReportCtrl1.Cell("**墓地名" & intj).Value = Trim(dv(i)("AcreName").ToString)
                XlsxReportCtrl1.Cell("**許可番号" & intj).Value = Trim(dv(i)("LicenseNo").ToString)
                XlsxReportCtrl1.Cell("**墓地区" & intj).Value = Trim(dv(i)("Plat").ToString)
                XlsxReportCtrl1.Cell("**墓地列" & intj).Value = Trim(dv(i)("AcreLine").ToString)
                XlsxReportCtrl1.Cell("**墓地番" & intj).Value = Trim(dv(i)("AcreNo").ToString)
                XlsxReportCtrl1.Cell("**聖地" & intj).Value = Trim(dv(i)("SacredGround").ToString)
                XlsxReportCtrl1.Cell("**間口1-" & intj).Value = Trim(dv(i)("Frontage1").ToString)
                XlsxReportCtrl1.Cell("**間口2-" & intj).Value = Trim(dv(i)("Frontage2").ToString)

                XlsxReportCtrl1.Cell("**申込日" & intj).Value = Trim(dv(i)("ApplicationDate").ToString)
                XlsxReportCtrl1.Cell("**発行日" & intj).Value = Trim(dv(i)("IssueDate").ToString)

                ' The fees and amounts use the same mapping as the .xls routine, including
                ' AcreFee2 to AcreFee4 going to the 金額3 to 金額5 markers.
                If dv(i)("TeraFee").ToString = "" Then
                    XlsxReportCtrl1.Cell("**護持会費" & intj).Value = Long.Parse("0")
                Else
                    XlsxReportCtrl1.Cell("**護持会費" & intj).Value = Long.Parse(dv(i)("TeraFee").ToString)
                End If
                If dv(i)("AcreFee").ToString = "" Then
                    XlsxReportCtrl1.Cell("**墓地管理費" & intj).Value = Long.Parse("0")
                Else
                    XlsxReportCtrl1.Cell("**墓地管理費" & intj).Value = Long.Parse(dv(i)("AcreFee").ToString)
                End If
                If dv(i)("Kingaku1").ToString = "" Then
                    XlsxReportCtrl1.Cell("**金額1-" & intj).Value = Long.Parse("0")
                Else
                    XlsxReportCtrl1.Cell("**金額1-" & intj).Value = Long.Parse(dv(i)("Kingaku1").ToString)
                End If
                If dv(i)("Kingaku2").ToString = "" Then
                    XlsxReportCtrl1.Cell("**金額2-" & intj).Value = Long.Parse("0")
                Else
                    XlsxReportCtrl1.Cell("**金額2-" & intj).Value = Long.Parse(dv(i)("Kingaku2").ToString)
                End If
                If dv(i)("AcreFee2").ToString = "" Then
                    XlsxReportCtrl1.Cell("**金額3-" & intj).Value = Long.Parse("0")
                Else
                    XlsxReportCtrl1.Cell("**金額3-" & intj).Value = Long.Parse(dv(i)("AcreFee2").ToString)
                End If
                If dv(i)("AcreFee3").ToString = "" Then
                    XlsxReportCtrl1.Cell("**金額4-" & intj).Value = Long.Parse("0")
                Else
                    XlsxReportCtrl1.Cell("**金額4-" & intj).Value = Long.Parse(dv(i)("AcreFee3").ToString)
                End If
                If dv(i)("AcreFee4").ToString = "" Then
                    XlsxReportCtrl1.Cell("**金額5-" & intj).Value = Long.Parse("0")
                Else
                    XlsxReportCtrl1.Cell("**金額5-" & intj).Value = Long.Parse(dv(i)("AcreFee4").ToString)
                End If

                XlsxReportCtrl1.Cell("**墓地備考1-" & intj).Value = Trim(dv(i)("AcreBikou1").ToString)
                XlsxReportCtrl1.Cell("**墓地備考2-" & intj).Value = Trim(dv(i)("AcreBikou2").ToString)
                XlsxReportCtrl1.Cell("**墓地備考3-" & intj).Value = Trim(dv(i)("AcreBikou3").ToString)


                XlsxReportCtrl1.Cell("**備考1-" & intj).Value = Trim(dv(i)("Bikou1").ToString)
                XlsxReportCtrl1.Cell("**備考2-" & intj).Value = Trim(dv(i)("Bikou2").ToString)
                XlsxReportCtrl1.Cell("**備考3-" & intj).Value = Trim(dv(i)("Bikou3").ToString)
                XlsxReportCtrl1.Cell("**備考4-" & intj).Value = Trim(dv(i)("Bikou4").ToString)
                XlsxReportCtrl1.Cell("**備考5-" & intj).Value = Trim(dv(i)("Bikou5").ToString)

                XlsxReportCtrl1.Cell("**メモ" & intj).Value = Trim(dv(i)("Memo1").ToString)
                XlsxReportCtrl1.Cell("**摘要1-" & intj).Value = Trim(dv(i)("Memo2").ToString)
                XlsxReportCtrl1.Cell("**摘要2-" & intj).Value = Trim(dv(i)("Memo3").ToString)

                XlsxReportCtrl1.Cell("**文字4-" & intj).Value = Trim(dv(i)("Renmei4").ToString)
                ' A running number across pages, the same as in the .xls output.
                XlsxReportCtrl1.Cell("**連番数字" & intj).Value = i + 1


                ' Only a parsed True writes the ○ mark. Blank values are skipped, and text other
                ' than True or False throws to the outer Catch.
                If Trim(dv(i)("PostFG").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("PostFG").ToString) = True Then
                        XlsxReportCtrl1.Cell("**案内不要" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku1").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku1").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目1-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku2").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku2").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目2-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku3").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku3").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目3-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku4").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku4").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目4-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku5").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku5").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目5-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku6").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku6").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目6-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku7").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku7").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目7-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku8").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku8").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目8-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku9").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku9").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目9-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku10").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku10").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目10-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku11").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku11").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目11-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku12").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku12").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目12-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku13").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku13").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目13-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku14").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku14").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目14-" & intj).Value = "○"
                    End If
                End If

                If Trim(dv(i)("Koumoku15").ToString) <> "" Then
                    If Boolean.Parse(dv(i)("Koumoku15").ToString) = True Then
                        XlsxReportCtrl1.Cell("**項目15-" & intj).Value = "○"
                    End If
                End If

                ' The same page-break rule as the .xls routine. A row count of 1 breaks after
                ' every record, so each record gets its own page.
                If intj < intVisibleRow Then
                    smode = False
                    intj = intj + 1
                Else
                    smode = True
                    intj = 1

                    XlsxReportCtrl1.Page.Next(True) '次頁
                End If

            Next i
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        ' The view and dataset are released here after both success and caught errors.
        dv.Dispose()
        ds.Dispose()


    End Sub
    ''' <summary>
    ''' Releases both report controls when the form closes. Any exception from disposal is
    ''' swallowed, so it cannot stop the form from closing.
    ''' </summary>
    Private Sub frmBelieverList2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try

            Me.XlsReportCtrl1.Dispose()
            Me.XlsxReportCtrl1.Dispose()
        Catch ex As Exception

        End Try
    End Sub


End Class
