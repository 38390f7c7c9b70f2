' Lets the user pick a designed Excel template, fills it with schedule records read from a fixed
' XML file, and opens a print preview. btnPrint_Click checks the file name and the rows-per-page
' value, then picks a path by file extension: PreView_Xls with XlsReportCtrl1 for .xls, or
' PreView_Xlsx with XlsxReportCtrl1 for .xlsx. Each PreView routine opens the template, begins
' "sheet1", calls its matching SetData routine to write one numbered block of named cells per
' record, sets the page attributes, ends the page and shows the preview. Both SetData routines use
' the form-level counter i as their record index. Closing the form disposes both report controls.
Option Explicit On 

Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' The form-level field i is the loop index of both SetData routines, so neither routine may be
''' called while the other's loop is running.
''' </summary>
Public Class frmCalendarXls
	'=========================================================
	'機能：カレンダー一覧表　印刷
	'履歴：２００８年  月　 日　新規
	'========================================================
	Dim i, ii As Integer

    '=========================================================
    '機能：テキストボックス遷移
    '引数：なし
    '戻値：なし
    'Since：2006/9/28
    '=========================================================
    Private Sub txtFileName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileName.KeyPress
        ' Enter (Chr(13)) is marked handled so the key is not passed on to the text box, and focus
        ' moves on. Together with txtVisibleRow_KeyPress this gives the Enter order: file name,
        ' row count, print button.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            txtVisibleRow.Focus()
        End If
    End Sub

    '=========================================================
    '機能：テキストボックス遷移
    '引数：なし
    '戻値：なし
    'Since：2006/9/28
    '=========================================================
    Private Sub txtVisibleRow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVisibleRow.KeyPress
        ' Same Enter handling as txtFileName_KeyPress, ending on btnPrint.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnPrint.Focus()
        End If
    End Sub

    '=========================================================
    '機能：フォームの初期化
    '引数：なし
    '戻値：なし
    'Since：2006/9/27
    '=========================================================
    Private Sub FormInit()
        txtFileName.Text = ""
        ' Default of 20 detail rows per page; SetData reads this value as MaxRow.
        txtVisibleRow.Text = "20"
    End Sub


    '=========================================================
    '機能：格納されているPDFを開く
    '引数：なし
    '戻値：なし
    'Since：2007/07/01
    '=========================================================
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Opens the fixed PDF with the program the shell associates with it. If the file is
        ' absent, nothing happens and no message is shown.
        Dim strXmlPath As String
        strXmlPath = "C:\CALTARIO\pdf\calendarlist.pdf"
        System.IO.Path.GetFullPath(strXmlPath)
        If System.IO.File.Exists(strXmlPath) = True Then
            System.Diagnostics.Process.Start(strXmlPath)
        End If
    End Sub


    '=========================================================
    '機能：フォームのロード
    '引数：なし
    '戻値：なし
    'Since：2006/9/27
    '=========================================================
    Private Sub frmCalendarXls_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '画面の初期化
        Call FormInit()
        btnSelectxls.Focus()
    End Sub

    '=========================================================
    '機能：設計ファイルを選択する
    '引数：なし
    '戻値：なし
    'Since：2006/9/27
    '=========================================================
    Private Sub btnSelectxls_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelectxls.Click
        ' The dialog starts in xlsFilePath and shows both template formats. Cancelling leaves
        ' txtFileName unchanged, and focus moves to the row count either way.
        Dim theDialog As New OpenFileDialog
        theDialog.InitialDirectory = xlsFilePath
        theDialog.Filter = "エクセルファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
        theDialog.Title = "あらかじめ設計されたExcelファイルを選択してください。"
        If theDialog.ShowDialog() = DialogResult.OK Then
            txtFileName.Text = theDialog.FileName
        End If
        theDialog.Dispose()
        txtVisibleRow.Focus()
    End Sub

    '=========================================================
    '機能：設計ファイルを編集する
    '引数：なし
    '戻値：なし
    'Since：2006/9/27
    '=========================================================
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Only an empty name is rejected here. A path that does not exist reaches Process.Start,
        ' which throws; the Catch shows that message as a warning.
        If txtFileName.Text = "" Then
            MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            ' Opens the template in the program associated with its extension, so the user can
            ' edit its layout.
            System.Diagnostics.Process.Start(txtFileName.Text.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the input, then dispatches by extension. Only "" and "0" are rejected for the row
    ''' count. Text such as "abc" passes and fails later at Integer.Parse in SetData, which runs
    ''' before that routine's Try, so PreView's Catch shows the error. A negative value such as "-1"
    ''' passes too, and then Line &lt; MaxRow is never true, so every record gets its own page.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        '帳票選択
        If txtFileName.Text = "" Then
            MessageBox.Show("帳票名(Xlsファイル)を選択して下さい。", "帳票名(Xlsファイル)選択", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            btnSelectxls.Focus()
            Exit Sub
        End If

        '入力チェック
        If txtVisibleRow.Text = "" Or txtVisibleRow.Text = "0" Then
            MessageBox.Show("表示行数を入力して下さい。", "入力チェック", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            txtVisibleRow.Focus()
            Exit Sub
        End If

        ' The extension is lowercased so ".XLSX" also matches. Any other extension matches no
        ' Case, and the click does nothing.
        Select Case Path.GetExtension(txtFileName.Text).ToLower
            Case ".xls" 'Ver2003
                PreView_Xls(txtFileName.Text)
            Case ".xlsx" 'Ver2007/2010
                PreView_Xlsx(txtFileName.Text)
        End Select

    End Sub

#Region "Excelプレビュー"
    '=========================================================
    '機能：プレビュー処理(帳票コントロールへのセット)
    '引数：strFileName 帳票ファイル名
    '戻値：なし
    'Since：2006/9/27
    '=========================================================
    Private Sub PreView_Xls(ByVal strFileName As String)
        ' The order of calls matters. FileName and Name are set before Start.File. Page.Begin
        ' comes before SetData_xls, because SetData writes cells and calls Page.Start and
        ' Page.Next. Attributes are set after the data, and Page.End must come before Out.PreView.
        ' Any exception in these steps, or escaping SetData, is shown in a box titled with the
        ' form's caption.
        Try
            Cursor.Current = Cursors.WaitCursor

            XlsReportCtrl1.FileName = strFileName
            XlsReportCtrl1.Name = Path.GetFileNameWithoutExtension(strFileName)

            XlsReportCtrl1.Start.File()
            XlsReportCtrl1.Page.Begin("sheet1", "1") '' ワークブックを指定する
            Call SetData_xls()
            XlsReportCtrl1.Option.ViewZoom = VBReport.XlsReportCtrl.xlViewZoom.xlAuto
            XlsReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"
            ' Landscape A4 layout. The numeric argument here is 120, while PreView_Xlsx passes
            ' 100.
            XlsReportCtrl1.Page.Attr.Size(VBReport.XlsReportCtrl.xlOrientation.xlLandscape, 120, Printing.PaperKind.A4)
            XlsReportCtrl1.Page.End()

            Cursor.Current = Cursors.Default
            XlsReportCtrl1.Out.PreView()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text.ToString, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        Finally
        End Try
    End Sub

    '=========================================================
    '機能：プレビュー処理(帳票コントロールへのセット)
    '引数：strFileName 帳票ファイル名
    '戻値：なし
    'Since：2006/9/27
    '=========================================================
    Private Sub PreView_Xlsx(ByVal strFileName As String)
        ' Mirrors PreView_Xls but drives XlsxReportCtrl1 and its enums for .xlsx templates.
        ' Changes to the call order must be kept in step between the two.
        Try
            Cursor.Current = Cursors.WaitCursor

            XlsxReportCtrl1.FileName = strFileName
            XlsxReportCtrl1.Name = Path.GetFileNameWithoutExtension(strFileName)

            XlsxReportCtrl1.Start.File()
            XlsxReportCtrl1.Page.Begin("sheet1", "1") '' ワークブックを指定する
            Call SetData_xlsx()
            XlsxReportCtrl1.Option.ViewZoom = VBReport6.xlViewZoom.xlAuto
            XlsxReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"
            XlsxReportCtrl1.Page.Attr.Size(VBReport6.xlOrientation.xlLandscape, 100, Printing.PaperKind.A4)
            XlsxReportCtrl1.Page.End()

            Cursor.Current = Cursors.Default
            XlsxReportCtrl1.Out.PreView()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text.ToString, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        Finally
        End Try
    End Sub
#End Region


#Region "帳票にデータをセットする処理"
    '=========================================================
    '機能：帳票にデータをセットする処理(ワークブック毎)
    '引数：なし
    '戻値：なし
    'Since：2006/09/27
    '=========================================================
    Private Sub SetData_xls()

        Dim strAG_Yomigana As String
        ' When Page is True, Page.Start must be called before the next record is written. This is
        ' so for the first record and after each page break.
        Dim Page As Boolean '改ページフラグ
        Dim Line As Integer '行カウント


        ' Line is the 1-based row suffix added to every cell name. For example, the third record
        ' on a page writes "**日付3".
        Line = 1
        ' Parsed outside the Try below, so a non-numeric row count propagates to PreView_Xls's
        ' Catch.
        Dim MaxRow As Integer = Integer.Parse(txtVisibleRow.Text)

        Dim myDataSet As New DataSet
        Dim myDataView As New DataView

        Page = True

        Try

            Dim strPath As String = "c:\caltario\bin\reports\PrintMainSchedule.xml"
            ' The FileStream is opened inside the outer Try, so a missing file is reported by the
            ' outer Catch and no rows are written.
            Dim IsStream As FileStream = New FileStream(strPath, FileMode.Open)
            Try
                ' If the read fails, the full exception text is shown and the stream is still
                ' closed. The dataset may then lack "Schedule", which the next check handles.
                myDataSet.ReadXml(IsStream)
            Catch EX As Exception
                MessageBox.Show(EX.ToString)
            Finally
                IsStream.Close()
            End Try
            ' Exit Try skips the loop and goes straight to the disposal after the Try block.
            If myDataSet.Tables("Schedule") Is Nothing Then Exit Try

            myDataView = myDataSet.Tables("Schedule").DefaultView
            Dim ScheYmd As DateTime
            For i = 0 To myDataView.Count - 1

                'ページ属性設定（改ページの必要ならば）
                If Page = True Then '１レコード目もしくは改ヘッダーならば
                    ' Starts a new page from the template before the first record and again after
                    ' each Page.Next.
                    XlsReportCtrl1.Page.Start(1)
                End If
                ' Reset for each record so that an era string from an earlier record is never
                ' reused.
                Dim strYY As String = ""
                ' If ScheDate is empty, none of the date, era, weekday or 六曜 cells are written for
                ' this line. The remaining fields are still filled. A date that DateTime.Parse
                ' rejects throws to the outer Catch, and that stops all remaining records.
                If myDataView.Item(i)("ScheDate").ToString <> "" Then
                    ScheYmd = DateTime.Parse(myDataView.Item(i)("ScheDate").ToString)
                    XlsReportCtrl1.Cell("**日付" & Line).Value = ScheYmd.ToShortDateString
                    XlsReportCtrl1.Cell("**日付年" & Line).Value = ScheYmd.Year & "年"
                    XlsReportCtrl1.Cell("**日付月" & Line).Value = ScheYmd.Month & "月"
                    XlsReportCtrl1.Cell("**日付日" & Line).Value = ScheYmd.Day & "日"
                    Try
                        ' Looks up MasterYear's Name for the year code. Only a non-empty result is
                        ' passed with the date to the conversion. Any failure here is swallowed,
                        ' which leaves strYY empty, so the 和暦 cell shows only month and day, such
                        ' as "5月3日".
                        strAG_Yomigana = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & ScheYmd.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
                        If strAG_Yomigana <> "" Then strYY = clsConversionJapaneseCalendar.Get_The_Correct_Year(ScheYmd, strAG_Yomigana, False)
                    Catch Ex As Exception
                    End Try
                    XlsReportCtrl1.Cell("**日付和暦" & Line).Value = strYY & ScheYmd.Month.ToString & "月" & ScheYmd.Day.ToString & "日"
                    XlsReportCtrl1.Cell("**日付年和暦" & Line).Value = strYY
                    ' "ddd" gives the abbreviated weekday name of the current culture.
                    XlsReportCtrl1.Cell("**曜日" & Line).Value = ScheYmd.ToString("ddd")
                    XlsReportCtrl1.Cell("**六曜" & Line).Value = GetFunction_OldCalendar(ScheYmd, ScheYmd.Year)

                End If

                XlsReportCtrl1.Cell("**開始時間" & Line).Value = Trim(myDataView.Item(i)("StartTime").ToString)
                XlsReportCtrl1.Cell("**終了時間" & Line).Value = Trim(myDataView.Item(i)("EndTime").ToString)
                XlsReportCtrl1.Cell("**内容" & Line).Value = Trim(myDataView.Item(i)("Naiyou").ToString)
                ' An empty HouseNo is written as the number 0. A non-numeric value makes
                ' Long.Parse throw, and that aborts the rest of the loop.
                If myDataView.Item(i)("HouseNo").ToString = "" Then
                    XlsReportCtrl1.Cell("**家番号" & Line).Value = Long.Parse("0")
                Else
                    XlsReportCtrl1.Cell("**家番号" & Line).Value = Long.Parse(myDataView.Item(i)("HouseNo").ToString)
                End If
                ' The two name parts are joined with a full-width space and are not trimmed,
                ' unlike most other fields.
                XlsReportCtrl1.Cell("**氏名" & Line).Value = myDataView.Item(i)("FamilyName").ToString & "　" & myDataView.Item(i)("Name").ToString
                XlsReportCtrl1.Cell("**氏名カナ" & Line).Value = myDataView.Item(i)("FamilyNameKana").ToString & "　" & myDataView.Item(i)("NameKana").ToString
                XlsReportCtrl1.Cell("**郵便番号" & Line).Value = Trim(myDataView.Item(i)("PostalCode").ToString)
                XlsReportCtrl1.Cell("**住所" & Line).Value = Trim(myDataView.Item(i)("Address1").ToString) & Trim(myDataView.Item(i)("Address2").ToString)
                XlsReportCtrl1.Cell("**住所上段" & Line).Value = Trim(myDataView.Item(i)("Address1").ToString)
                XlsReportCtrl1.Cell("**住所下段" & Line).Value = Trim(myDataView.Item(i)("Address2").ToString)
                XlsReportCtrl1.Cell("**電話番号" & Line).Value = Trim(myDataView.Item(i)("Telephone").ToString)
                XlsReportCtrl1.Cell("**法名" & Line).Value = Trim(myDataView.Item(i)("Kaimyou").ToString)
                XlsReportCtrl1.Cell("**場所" & Line).Value = Trim(myDataView.Item(i)("Basyo").ToString)
                XlsReportCtrl1.Cell("**メモ" & Line).Value = Trim(myDataView.Item(i)("Memo1").ToString)
                XlsReportCtrl1.Cell("**担当者" & Line).Value = Trim(myDataView.Item(i)("Tantou").ToString)

                ' The serial number runs on across pages. With 25 records and MaxRow 20, page
                ' two's rows 1 to 5 show 21 to 25.
                XlsReportCtrl1.Cell("**連番数字" & Line).Value = i + 1

                'ヘッダーと明細との間のスペースを調整する
                If Line < MaxRow Then
                    Page = False
                    Line += 1 '改ヘッダーまたは範囲の最後の行でなければ行カウント増加
                Else
                    Page = True
                    Line = 1
                    XlsReportCtrl1.Page.Next(True)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        Finally
        End Try
        ' Runs after the Try block, so it also runs after Exit Try or a caught error.
        myDataView.Dispose()
        myDataSet.Dispose()

    End Sub

    '=========================================================
    '機能：帳票にデータをセットする処理(ワークブック毎)
    '引数：なし
    '戻値：なし
    'Since：2016/12/13
    'Update:2017/11/15
    '=========================================================
    Private Sub SetData_xlsx()

        ' Same logic as SetData_xls, written to XlsxReportCtrl1. Any change to cell names, paging
        ' or field handling must be made in both routines.
        Dim strAG_Yomigana As String
        Dim Page As Boolean '改ページフラグ
        Dim Line As Integer '行カウント

        Line = 1
        ' As in SetData_xls, this parse is outside the Try, so a bad value is reported by
        ' PreView_Xlsx.
        Dim MaxRow As Integer = Integer.Parse(txtVisibleRow.Text)
        Dim myDataSet As New DataSet
        Dim myDataView As New DataView

        Page = True

        Try

            Dim strPath As String = "c:\caltario\bin\reports\PrintMainSchedule.xml"
            Dim IsStream As FileStream = New FileStream(strPath, FileMode.Open)
            Try
                myDataSet.ReadXml(IsStream)
            Catch EX As Exception
                MessageBox.Show(EX.ToString)
            Finally
                IsStream.Close()
            End Try
            ' A missing "Schedule" table skips the loop and goes straight to disposal.
            If myDataSet.Tables("Schedule") Is Nothing Then Exit Try

            myDataView = myDataSet.Tables("Schedule").DefaultView
            Dim ScheYmd As DateTime
            For i = 0 To myDataView.Count - 1

                'ページ属性設定（改ページの必要ならば）
                If Page = True Then '１レコード目もしくは改ヘッダーならば
                    XlsxReportCtrl1.Page.Start(1)
                End If
                Dim strYY As String = ""
                ' An empty ScheDate leaves the date-related cells of this line unwritten. A date
                ' that DateTime.Parse rejects ends the loop through the outer Catch.
                If myDataView.Item(i)("ScheDate").ToString <> "" Then
                    ScheYmd = DateTime.Parse(myDataView.Item(i)("ScheDate").ToString)
                    XlsxReportCtrl1.Cell("**日付" & Line).Value = ScheYmd.ToShortDateString
                    XlsxReportCtrl1.Cell("**日付年" & Line).Value = ScheYmd.Year & "年"
                    XlsxReportCtrl1.Cell("**日付月" & Line).Value = ScheYmd.Month & "月"
                    XlsxReportCtrl1.Cell("**日付日" & Line).Value = ScheYmd.Day & "日"
                    ' Lookup failures are swallowed, so strYY stays empty and the era cells show
                    ' no year part.
                    Try
                        strAG_Yomigana = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & ScheYmd.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
                        If strAG_Yomigana <> "" Then strYY = clsConversionJapaneseCalendar.Get_The_Correct_Year(ScheYmd, strAG_Yomigana, False)
                    Catch Ex As Exception
                    End Try
                    XlsxReportCtrl1.Cell("**日付和暦" & Line).Value = strYY & ScheYmd.Month.ToString & "月" & ScheYmd.Day.ToString & "日"
                    XlsxReportCtrl1.Cell("**日付年和暦" & Line).Value = strYY
                    XlsxReportCtrl1.Cell("**曜日" & Line).Value = ScheYmd.ToString("ddd")
                    XlsxReportCtrl1.Cell("**六曜" & Line).Value = GetFunction_OldCalendar(ScheYmd, ScheYmd.Year)
                End If
                XlsxReportCtrl1.Cell("**開始時間" & Line).Value = Trim(myDataView.Item(i)("StartTime").ToString)
                XlsxReportCtrl1.Cell("**終了時間" & Line).Value = Trim(myDataView.Item(i)("EndTime").ToString)
                XlsxReportCtrl1.Cell("**内容" & Line).Value = Trim(myDataView.Item(i)("Naiyou").ToString)
                If myDataView.Item(i)("HouseNo").ToString = "" Then
                    XlsxReportCtrl1.Cell("**家番号" & Line).Value = Long.Parse("0")
                Else
                    XlsxReportCtrl1.Cell("**家番号" & Line).Value = Long.Parse(myDataView.Item(i)("HouseNo").ToString)
                End If
                XlsxReportCtrl1.Cell("**氏名" & Line).Value = myDataView.Item(i)("FamilyName").ToString & "　" & myDataView.Item(i)("Name").ToString
                XlsxReportCtrl1.Cell("**氏名カナ" & Line).Value = myDataView.Item(i)("FamilyNameKana").ToString & "　" & myDataView.Item(i)("NameKana").ToString
                XlsxReportCtrl1.Cell("**郵便番号" & Line).Value = Trim(myDataView.Item(i)("PostalCode").ToString)
                XlsxReportCtrl1.Cell("**住所" & Line).Value = Trim(myDataView.Item(i)("Address1").ToString) & Trim(myDataView.Item(i)("Address2").ToString)
                XlsxReportCtrl1.Cell("**住所上段" & Line).Value = Trim(myDataView.Item(i)("Address1").ToString)
                XlsxReportCtrl1.Cell("**住所下段" & Line).Value = Trim(myDataView.Item(i)("Address2").ToString)
                XlsxReportCtrl1.Cell("**電話番号" & Line).Value = Trim(myDataView.Item(i)("Telephone").ToString)
                XlsxReportCtrl1.Cell("**法名" & Line).Value = Trim(myDataView.Item(i)("Kaimyou").ToString)
                XlsxReportCtrl1.Cell("**場所" & Line).Value = Trim(myDataView.Item(i)("Basyo").ToString)
                XlsxReportCtrl1.Cell("**メモ" & Line).Value = Trim(myDataView.Item(i)("Memo1").ToString)
                XlsxReportCtrl1.Cell("**担当者" & Line).Value = Trim(myDataView.Item(i)("Tantou").ToString)
                ' Serial numbers continue across pages, as in SetData_xls.
                XlsxReportCtrl1.Cell("**連番数字" & Line).Value = i + 1
                'ヘッダーと明細との間のスペースを調整する
                If Line < MaxRow Then
                    ' Paging matches SetData_xls: a page ends after the record written at Line =
                    ' MaxRow, and the next record starts at suffix 1.
                    Page = False
                    Line += 1 '改ヘッダーまたは範囲の最後の行でなければ行カウント増加
                Else
                    Page = True
                    Line = 1
                    XlsxReportCtrl1.Page.Next(True)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        Finally
        End Try
        myDataView.Dispose()
        myDataSet.Dispose()

    End Sub

#End Region

    '*********************************************************
    '機能：フォームの閉じる処理
    '戻値：なし
    'Since:2007.01.20
    '*********************************************************
    Private Sub frmCalendarXls_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Both report controls are disposed whichever one was used. Exceptions during disposal are
        ' ignored, so closing the form always goes on.
        Try
            XlsReportCtrl1.Dispose()
            XlsxReportCtrl1.Dispose()
        Catch ex As Exception
        End Try
    End Sub
End Class
