' Lets the user pick a pre-designed Excel template, choose a sort order and a visible-row count,
' and preview a report filled from that template. The print button checks the inputs and then
' picks the preview routine by the file's extension. Each preview routine loads the template into
' its report control, opens sheet1, has OldManager write the values, and shows the preview. The
' two report controls are disposed when the form closes.
Imports System.ComponentModel
Imports VBReport6
Imports System.IO

Public Class frmOldByHouse

#Region "テキストボックスエンター処理"
    ''' <summary>
    ''' Pressing Enter moves focus along the chain file name, sort, visible rows, print button;
    ''' setting Handled stops the Enter character from reaching the box.
    ''' </summary>
    Private Sub txtFileName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileName.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            e.Handled = True
            cmbSort.Focus()
        End If
    End Sub

    Private Sub cmbSort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbSort.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            e.Handled = True
            txtVisibleRow.Focus()
        End If
    End Sub

    Private Sub txtVisibleRow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVisibleRow.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            e.Handled = True
            btnPrint.Focus()
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Clears the file name so printing is refused until a template is chosen, sets the row count
    ''' to 10 and selects the first sort entry.
    ''' </summary>
    Private Sub FormInit()
        txtFileName.Text = ""
        txtVisibleRow.Text = "10"
        cmbSort.SelectedIndex = 0
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' The PDF opens in the system's default viewer only if the file exists; otherwise the menu
        ' item does nothing.
        Dim strFName As String = "C:\CALTARIO\pdf\iebetsukakocho.pdf"
        System.IO.Path.GetFullPath(strFName)
        If System.IO.File.Exists(strFName) = True Then System.Diagnostics.Process.Start(strFName)
    End Sub

    ''' <summary>
    ''' Previews a .xls template: the file is loaded, the page is begun, OldManager fills it using
    ''' the sort index and row count, and Page.End runs before Out.PreView shows it.
    ''' </summary>
    Private Sub PreView_Xls()
        Try
            Cursor.Current = Cursors.WaitCursor

            XlsReportCtrl1.FileName = txtFileName.Text
            XlsReportCtrl1.Name = System.IO.Path.GetFileNameWithoutExtension(txtFileName.Text)

            XlsReportCtrl1.Start.File()
            XlsReportCtrl1.Page.Begin("sheet1", "1")

            ' Integer.Parse throws when the row count is numeric but not an integer, such as
            ' "1.5", because IsNumeric accepts it; the Catch turns this into a warning box.
            Call OldManager.Setting_Value_House_Specific_Past_Book_VB_Reports5(XlsReportCtrl1, _
                                                                    cmbSort.SelectedIndex, _
                                                                    Integer.Parse(txtVisibleRow.Text))

            '帳票定義テスト プレビュー機能追加（印刷ダイアログは、起動時に表示）
            With XlsReportCtrl1
                .Option.ViewZoom = VBReport.XlsReportCtrl.xlViewZoom.pzPageWidth
                .Option.ViewCaption = "沙羅.NET エクセルプレビュー"
                .Page.Attr.Size(VBReport.XlsReportCtrl.xlOrientation.or_Portrait, 120, System.Drawing.Printing.PaperKind.A4)
                .Page.End()
            End With
            Cursor.Current = Cursors.Default
            XlsReportCtrl1.Out.PreView()

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Previews a .xlsx template in the same order as PreView_Xls, using the second report control;
    ''' unlike the .xls path, no page size is set.
    ''' </summary>
    Private Sub PreView_Xlsx()
        Try
            Cursor.Current = Cursors.WaitCursor
            XlsxReportCtrl1.FileName = txtFileName.Text
            XlsxReportCtrl1.Name = System.IO.Path.GetFileNameWithoutExtension(txtFileName.Text)

            XlsxReportCtrl1.Start.File()
            XlsxReportCtrl1.Page.Begin("sheet1", "1")

            Call OldManager.Setting_Value_House_Specific_Past_Book_VB_Reports6(XlsxReportCtrl1, _
                                                                    cmbSort.SelectedIndex, _
                                                                    Integer.Parse(txtVisibleRow.Text))

            '帳票定義テスト プレビュー機能追加（印刷ダイアログは、起動時に表示）
            With XlsxReportCtrl1
                .Option.ViewZoom = VBReport6.xlViewZoom.pzPageWidth
                .Option.ViewCaption = "沙羅.NET エクセルプレビュー"

                .Page.End()

                Cursor.Current = Cursors.Default
                XlsxReportCtrl1.Out.PreView()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' On load the defaults are applied and focus goes to the template-select button, since nothing
    ''' can print until a template is chosen.
    ''' </summary>
    Private Sub frmOldByHouse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FormInit()
        btnSelectxls.Focus()
    End Sub

    ''' <summary>
    ''' Cancelling the dialog keeps any file name already chosen; the dialog is disposed and focus
    ''' moves to print.
    ''' </summary>
    Private Sub btnSelectxls_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectxls.Click
        'エクセルファイルの選択
        Dim fn As New System.Windows.Forms.OpenFileDialog
        fn.InitialDirectory = ModuleInputData.xlsFilePath
        fn.Filter = "エクセルファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
        fn.Title = "あらかじめ設計されたExcelファイルを選択してください。"

        If fn.ShowDialog() = DialogResult.OK Then
            txtFileName.Text = fn.FileName
        End If
        fn.Dispose()
        btnPrint.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If txtFileName.Text = "" Then
            MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'エクセルファイルを開く
        Try
            ' Starting the workbook path opens it in whatever program the system associates with
            ' the extension.
            System.Diagnostics.Process.Start(txtFileName.Text.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order: file name, then empty row count, then non-numeric row count, and each
    ''' failure focuses the field to correct.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If txtFileName.Text = "" Then
            MessageBox.Show("帳票名(Xlsファイル)を選択して下さい。", "帳票名(Xlsファイル)選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnSelectxls.Focus()
            Exit Sub
        End If

        If txtVisibleRow.Text = "" Then
            MessageBox.Show("表示行数を入力して下さい。", "帳票名(Xlsファイル)選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtVisibleRow.Focus()
            Exit Sub
        ElseIf IsNumeric(txtVisibleRow.Text) = False Then
            MessageBox.Show("数値を入力して下さい。", "帳票名(Xlsファイル)選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtVisibleRow.Focus()
            Exit Sub
        End If

        ' ToLower makes the match case-insensitive, so "Book.XLSX" gives ".xlsx" and goes to
        ' PreView_Xlsx; any other extension matches neither case and nothing happens.
        Select Case Path.GetExtension(txtFileName.Text).ToLower
            Case Is = ".xls"
                Call PreView_Xls()

            Case Is = ".xlsx"
                Call PreView_Xlsx()
        End Select
    End Sub


    ''' <summary>
    ''' Both report controls are disposed on close, and any error from disposing is ignored so that
    ''' closing still completes.
    ''' </summary>
    Private Sub frmOldByHouse_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            Me.XlsReportCtrl1.Dispose()
            Me.XlsxReportCtrl1.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' InitializeComponent creates the controls that the handlers above rely on, so it must run
    ''' before the form is used.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub
End Class
