' Fills a user-chosen, pre-designed Excel template with family-book data and shows it in an Excel
' preview, with a sort order and a visible-row count taken from the form. Load calls FormInit to
' set the defaults. btnSelectxls fills the file path, and btnPrint checks the inputs, then
' branches on the file extension to PreView_Xls or PreView_Xlsx. Each of those opens the template,
' begins page "sheet1", hands the report control, sort index and row count to the matching
' Setting_Value routine, ends the page and previews. Enter in each input field moves focus along
' txtFileName, cmbSort, txtVisibleRow, btnPrint, and closing the form disposes both report
' controls.
Imports VariableList.FamilybookManager
Imports VariableList.ModuleInputData
Imports System.IO
Imports SARANET.DataAccess
Imports SARANET.Kanri.Operation.DataAccess
Imports System.ComponentModel

Public Class frmHousespecificFamilybook

    '※課題管理No.591対応 ADD START
    Private Sub txtFileName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFileName.KeyPress
        ' Marking the key as handled stops Enter from being processed further by the text box,
        ' then focus moves to the next field in the chain.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            cmbSort.Focus()
        End If
    End Sub

    Private Sub cmbSort_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbSort.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            txtVisibleRow.Focus()
        End If
    End Sub

    Private Sub txtVisibleRow_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVisibleRow.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            btnPrint.Focus()
        End If
    End Sub
    '※課題管理No.591対応 ADD END

    Private Sub FormInit()
        ' The visible-row box defaults to "10", so btnPrint passes 10 unless the user changes it.
        Me.txtFileName.Text = ""
        Me.txtVisibleRow.Text = "10"
        Me.cmbSort.Items.Clear()
        ' The report routines receive the SelectedIndex rather than the label text, so the order
        ' of these Add calls fixes what each index means: 0 is the configured GDankaNo entry, 1 is
        ' ascending serial, and so on up to 5 for month-day order.
        Me.cmbSort.Items.Add(IniSara_InitialValues("GDankaNo"))
        Me.cmbSort.Items.Add("通番昇順")
        Me.cmbSort.Items.Add("通番降順")
        Me.cmbSort.Items.Add("誕生日若い順、通番")
        Me.cmbSort.Items.Add("誕生日逆順、通番")
        Me.cmbSort.Items.Add("月日順（1月から順に）")
        Me.cmbSort.SelectedIndex = 0
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        ' Opens a fixed PDF path with its associated application, and only if the file exists;
        ' otherwise the menu item does nothing.
        Dim FileName As String = "C:\CALTARIO\pdf\HousespecificFamilybook.pdf"
        Dim RetStr As String = Path.GetFullPath(FileName)

        '存在チェック後に起動
        If File.Exists(FileName) Then
            Dim p As System.Diagnostics.Process = System.Diagnostics.Process.Start(FileName)
        End If
    End Sub

    Private Sub PreView_Xls()
        Try

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' The template path becomes the control's file, and its bare name becomes the report
            ' name, so "C:\a\Book.xls" gives the name "Book".
            Me.XlsReportCtrl1.FileName = Me.txtFileName.Text

            XlsReportCtrl1.Name = Path.GetFileNameWithoutExtension(Me.txtFileName.Text)
            ' 帳票出力開始
            XlsReportCtrl1.Start.File()
            ' ページ開始
            XlsReportCtrl1.Page.Begin("sheet1", "1")
            ' Integer.Parse throws on text that does not parse as an integer, and the Catch below
            ' turns that into a warning box before any preview opens.
            Call Setting_Value_House_Specific_Family_Book_VB_Reports5(XlsReportCtrl1, cmbSort.SelectedIndex, Integer.Parse(txtVisibleRow.Text))

            '★Excel表示タイトル設定
            XlsReportCtrl1.Option.ViewZoom = VBReport.XlsReportCtrl.xlViewZoom.xlFitOnePage  ' 1ページが全て表示されるように設定
            XlsReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"


            XlsReportCtrl1.Page.Attr.Size(VBReport.XlsReportCtrl.xlOrientation.xlPortrait, 120, Printing.PaperKind.A4)
            ' ページ終了
            XlsReportCtrl1.Page.End()

            ' The cursor is reset before the preview opens, so it is not left as a wait cursor
            ' while the preview is shown.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            '印刷ダイアログを表示し印刷する
            XlsReportCtrl1.Out.PreView()

        Catch ex As Exception
            ' Any failure in opening, filling or previewing is shown with the form's caption as
            ' the title, and nothing is rethrown.
            MessageBox.Show(ex.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub PreView_Xlsx()
        Try

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Me.XlsxReportCtrl1.FileName = Me.txtFileName.Text

            XlsxReportCtrl1.Name = System.IO.Path.GetFileNameWithoutExtension(Me.txtFileName.Text)
            ' 帳票出力開始
            XlsxReportCtrl1.Start.File()
            ' ページ開始
            XlsxReportCtrl1.Page.Begin("sheet1", "1")
            ' This mirrors the .xls path but uses the Reports6 routine and VBReport6 enums that
            ' match the .xlsx control.
            Call Setting_Value_House_Specific_Family_Book_VB_Reports6(XlsxReportCtrl1, cmbSort.SelectedIndex, Integer.Parse(txtVisibleRow.Text))

            '★Excel表示タイトル設定
            XlsxReportCtrl1.Option.ViewZoom = VBReport6.xlViewZoom.xlFitOnePage  ' 1ページが全て表示されるように設定
            XlsxReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"
            ' ページ終了
            XlsxReportCtrl1.Page.End()

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            '印刷ダイアログを表示し印刷する
            XlsxReportCtrl1.Out.PreView()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    '#################################################################################
    '		【処理名】　　フォームロード（frmHousespecificFamilybook_Load）
    '		【関数名】　　frmHousespecificFamilybook_Load()
    '
    '		【機能】　　　ロード時の初期処理を行う。
    '		【引数】　　　なし
    '		【戻り値】　　なし
    '
    '#################################################################################
    Private Sub frmHousespecificFamilybook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Me.FormInit() '帳票一覧初期化
        ' Focus starts on the template-selection button because a file must be chosen before
        ' printing.
        Me.btnSelectxls.Focus()
    End Sub
    '#################################################################################
    '	【処理名】　　エクセル選択（Xls選択ボタン）（btnSelectxls_Click）
    '	【関数名】　　btnSelectxls_Click()
    '
    '	【機能】 　　 エクセルファイルを選択し帳表名を設定する
    '	【引数】　　　なし
    '	【戻り値】　　なし
    '
    '#################################################################################
    Private Sub btnSelectxls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectxls.Click
        Dim fOpenFileDialog As New OpenFileDialog()
        fOpenFileDialog.InitialDirectory = xlsFilePath
        fOpenFileDialog.Filter = "エクセルファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
        fOpenFileDialog.Title = "あらかじめ設計されたExcelファイルを選択してください。"
        ' A cancelled dialog leaves any earlier path in txtFileName unchanged.
        If fOpenFileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Me.txtFileName.Text = fOpenFileDialog.FileName
        End If
        ' The dialog is disposed explicitly because it is created fresh on each click.
        fOpenFileDialog.Dispose()
        Me.btnPrint.Focus()
    End Sub

    '#################################################################################
    '	【処理名】　　設計ファイル編集（エクセル起動）（btnEdit_Click）
    '	【関数名】　　btnEdit_Click()
    '
    '	【機能】　　　エクセル設計ファイルを編集する
    '	【引数】　　　なし
    '	【戻り値】　　なし
    '
    '#################################################################################
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' An empty path is rejected here, because starting a process with it would fail.
        If Me.txtFileName.Text = "" Then
            MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            ' The template is opened with the application registered for its extension, and start
            ' errors are reported as a warning.
            Dim p As System.Diagnostics.Process = System.Diagnostics.Process.Start(Me.txtFileName.Text.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    '#################################################################################
    '	【処理名】　　帳票出力（btnPrint_Click）
    '	【関数名】　　btnPrint_Click()
    '
    '	【機能】　　　設計ファイルへ帳票出力する
    '	【引数】　　　なし
    '	【戻り値】　　なし
    '
    '#################################################################################
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' エラーチェック
        ' 帳票選択チェック
        If Me.txtFileName.Text = "" Then
            ' Each failed check puts focus on the control to fix and stops before any report work.
            MessageBox.Show("帳票名(Xlsファイル)を選択して下さい。", "帳票名(Xlsファイル)選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.btnSelectxls.Focus()
            Exit Sub
        End If

        '※課題管理No.591対応 ADD START
        If Me.txtVisibleRow.Text = "" Then
            MessageBox.Show("表示行数を入力して下さい。", "帳票名(Xlsファイル)選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtVisibleRow.Focus()
            Exit Sub
        End If

        ' IsNumeric screens out text such as "abc", but the later Integer.Parse can still reject
        ' values it accepts, and that case is caught in the preview methods.
        If IsNumeric(Me.txtVisibleRow.Text) = False Then
            MessageBox.Show("数値を入力して下さい。", "帳票名(Xlsファイル)選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtVisibleRow.Focus()
            Exit Sub
        End If
        '※課題管理No.591対応 ADD END

        Dim Ext As String

        ' Lowercasing makes the match case-insensitive, so "Book.XLSX" gives ".xlsx" and goes to
        ' PreView_Xlsx. Any other extension matches no case and nothing happens.
        Ext = System.IO.Path.GetExtension(Me.txtFileName.Text).ToLower
        Select Case Ext
            Case ".xls"
                Call Me.PreView_Xls()

            Case ".xlsx"
                Call Me.PreView_Xlsx()
        End Select

    End Sub

    Private Sub frmHousespecificFamilybook_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Both report controls are disposed on close, and any exception is ignored so the form
            ' still closes.
            Me.XlsReportCtrl1.Dispose()
            Me.XlsxReportCtrl1.Dispose()
        Catch ex As Exception

        End Try
    End Sub
End Class
