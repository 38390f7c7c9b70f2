' Collects a template workbook path, a report title and a print date, then shows a print preview
' by filling that workbook through one of two report controls. Pressing Enter in each text box
' moves focus along the chain from file name to title to date to the print button. The print
' button picks the .xls or .xlsx routine from the file's lowercased extension. Each routine opens
' the template, begins page "sheet1", passes the control, title and date to IncomeStatementManager
' to fill in values, sets view options, ends the page and previews it. Both controls are disposed
' when the form closes.
Option Strict Off
Option Explicit On
Imports System.ComponentModel

Public Class frmIncomeStatement
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()

		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()

		'InitializeComponent() 呼び出しの後で初期化処理を追加
	End Sub

    ''' <summary>
    ''' Chr(13) is Enter. Marking the key as handled stops the character from reaching the text box,
    ''' and focus then moves to the next field.
    ''' </summary>
    Private Sub txtFileName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileName.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            txtFormTitle.Focus()
        End If

    End Sub

    Private Sub txtFormTitle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFormTitle.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            txtPrintDate.Focus()
        End If

    End Sub

    Private Sub txtPrintDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrintDate.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnPrint.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Empties all three inputs, so the print and edit buttons refuse to run until a template is
    ''' chosen.
    ''' </summary>
    Private Sub FormInit()
        txtFileName.Text = ""
        txtFormTitle.Text = ""
        txtPrintDate.Text = ""
    End Sub

    ''' <summary>
    ''' Opens a fixed PDF in the viewer associated with the file type, and only if that file exists.
    ''' Otherwise the click does nothing.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim fileName As String = "C:\CALTARIO\pdf\shushikeisansho.pdf.pdf"
        Dim fullPath As String
        fullPath = System.IO.Path.GetFullPath(fileName)
        If System.IO.File.Exists(fileName) Then
            'PDFファイルを開く
            System.Diagnostics.Process.Start("C:\CALTARIO\pdf\shushikeisansho.pdf.pdf")
        End If
    End Sub

    ''' <summary>
    ''' Builds and previews a report from an .xls template. Keep the order: the page must be begun
    ''' before IncomeStatementManager writes values, and view options and paper size must be set
    ''' before Page.End. Any exception from the control or the filler shows as a warning titled with
    ''' the form caption.
    ''' </summary>
    Private Sub PreView_Xls()
        Try
            '--------------------------------------------------------------------------------------
            ' Microsoft Excel Report印刷処理
            '--------------------------------------------------------------------------------------
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            With XlsReportCtrl1
                .FileName = txtFileName.Text
                ' The report name is the template's file name without its extension, so
                ' "C:\data\pl.xls" gives "pl".
                .Name = System.IO.Path.GetFileNameWithoutExtension(txtFileName.Text)
                .Start.File()
                .Page.Begin("sheet1", "1")
                IncomeStatementManager.Setting_Value_IncomeStatement_VB_Reports5(XlsReportCtrl1, txtFormTitle.Text, txtPrintDate.Text)

                .Option.ViewZoom = CType(-2, VBReport.XlsReportCtrl.xlViewZoom)
                .Option.ViewCaption = "沙羅.NET エクセルプレビュー"
                ' Portrait A4 is set only here. The .xlsx routine leaves page setup to the
                ' template.
                .Page.Attr.Size(VBReport.XlsReportCtrl.xlOrientation.xlPortrait, 120, System.Drawing.Printing.PaperKind.A4)
                .Page.End()

            End With

            Cursor.Current = System.Windows.Forms.Cursors.Default

            XlsReportCtrl1.Out.PreView()

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same sequence as PreView_Xls on the second control with the Reports6 filler,
    ''' minus the page-size call.
    ''' </summary>
    Private Sub PreView_Xlsx()
        Try
            '--------------------------------------------------------------------------------------
            ' Microsoft Excel Report印刷処理
            '--------------------------------------------------------------------------------------
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            With XlsxReportCtrl1
                .FileName = txtFileName.Text
                .Name = System.IO.Path.GetFileNameWithoutExtension(txtFileName.Text)
                .Start.File()
                .Page.Begin("sheet1", "1")
                IncomeStatementManager.Setting_Value_IncomeStatement_VB_Reports6(XlsxReportCtrl1, txtFormTitle.Text, txtPrintDate.Text)

                .Option.ViewZoom = CType(-2, VBReport6.xlViewZoom)
                .Option.ViewCaption = "沙羅.NET エクセルプレビュー"
                .Page.End()
            End With

            Cursor.Current = System.Windows.Forms.Cursors.Default

            XlsxReportCtrl1.Out.PreView()

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub frmIncomeStatement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'テキストボックス初期化
        FormInit()
        btnSelectxls.Focus()
    End Sub

    ''' <summary>
    ''' The dialog starts in the 出納帳 subfolder under ModuleInputData.xlsFilePath. If the user
    ''' cancels, the previous file name stays. Either way, the dialog is disposed and focus moves to
    ''' the title box.
    ''' </summary>
    Private Sub btnSelectxls_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectxls.Click
        'xlsファイル選択
        Dim OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
        OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog

        OpenFileDialog1.InitialDirectory = ModuleInputData.xlsFilePath + "\出納帳"
        OpenFileDialog1.Filter =
            "エクセルファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
        OpenFileDialog1.Title = "あらかじめ設計されたExcelファイルを選択してください。"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFileName.Text = OpenFileDialog1.FileName
        End If
        OpenFileDialog1.Dispose()
        txtFormTitle.Focus()
    End Sub

    ''' <summary>
    ''' Opens the chosen template in the application associated with it so its layout can be edited.
    ''' A start failure is reported instead of raised.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        'xlsファイルの編集
        If txtFileName.Text = "" Then
            MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            System.Diagnostics.Process.Start(txtFileName.Text.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        With txtFileName
            If .Text = "" Then
                MessageBox.Show("帳票名(Xlsファイル)を選択して下さい。", "帳票名(Xlsファイル)選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
                btnSelectxls.Focus()
            Else
                ' Lowercasing lets "Report.XLSX" match ".xlsx". Any other extension falls through
                ' the Select Case silently, with no preview.
                Dim fileExtension As String = System.IO.Path.GetExtension(.Text).ToLower 'txtFileName.Textの拡張子取得

                Select Case fileExtension
                    Case ".xls"
                        PreView_Xls()
                    Case ".xlsx"
                        PreView_Xlsx()
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' Disposes both report controls as the form closes. Any exception is swallowed so closing
    ''' still goes ahead.
    ''' </summary>
    Private Sub frmIncomeStatement_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Try
            XlsReportCtrl1.Dispose()
            XlsxReportCtrl1.Dispose()
        Catch ex As Exception
        End Try
    End Sub

End Class
