' A Windows form lets the user choose a designed Excel template (.xls or .xlsx), open it for
' editing, and preview a report filled from it. Pressing Enter moves focus from the file name box
' to the row-count box, then to the print button. Print checks both inputs and then picks a report
' control by file extension. Each preview path loads the template, begins "sheet1", passes the
' control and the parsed row count to a value-setting routine, sets zoom, caption and A4 portrait
' size, ends the page and shows the preview. Both report controls are disposed when the form
' closes.
Option Explicit On

Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports VariableList.ModuleInputData
Imports VariableList.OldManager
Imports System.IO
Imports VBReport

Public Class frmOldList1
    Dim i, ii As Integer

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub txtFileName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileName.KeyPress
        ' ChrW(Keys.Enter) is the carriage-return character; setting Handled stops the key from
        ' reaching the text box before focus moves on.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            Me.txtVisibleRow.Focus()
        End If
    End Sub

    Private Sub txtVisibleRow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVisibleRow.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            Me.btnPrint.Focus()
        End If
    End Sub


    Private Sub FormInit()
        Me.txtFileName.Text = ""
        ' The row count starts at "4". Print rejects an empty value or exactly "0", so this
        ' default lets the user print without typing.
        Me.txtVisibleRow.Text = "4" '画面文字
    End Sub
    'ヘルプコマンド
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim fpath As String

        fpath = "C:\CALTARIO\pdf\kakotanzaku.pdf"
        Path.GetFullPath(fpath)  '絶対パスを返す
        ' The PDF is opened with whatever program the shell associates with it, and only if the
        ' file exists; otherwise the menu item does nothing.
        If File.Exists(fpath) Then
            'AcrobatReaderの起動
            System.Diagnostics.Process.Start(fpath)
        End If
    End Sub

    Private Sub frmOldList1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FormInit()
        btnSelectxls.Focus()
    End Sub


    Private Sub btnSelectxls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectxls.Click
        Dim ofd As New OpenFileDialog

        ' The dialog starts in the folder held by xlsFilePath. The file name box changes only on
        ' OK, so cancelling keeps the previous selection.
        ofd.InitialDirectory = xlsFilePath
        ofd.Filter = "エクセルファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
        ofd.Title = "あらかじめ設計されたExcelファイルを選択してください。"
        If ofd.ShowDialog() = DialogResult.OK Then
            txtFileName.Text = ofd.FileName
        End If
        ofd.Dispose()
        txtVisibleRow.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If txtFileName.Text = "" Then
            MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' ＊＊＊ Excel OLE 起動 ＊＊＊
            Try
                ' The shell opens the template with its associated program. A failure, such as a
                ' missing file, is shown as a warning instead of ending the handler.
                Call System.Diagnostics.Process.Start(txtFileName.Text.ToString)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub
    '印刷
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim strExtention As String

        If txtFileName.Text = "" Then
            MessageBox.Show("帳票名(Xlsファイル)を選択して下さい。", "帳票名(Xlsファイル)選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnSelectxls.Focus()
            Exit Sub
        ElseIf txtVisibleRow.Text = "" Or txtVisibleRow.Text = "0" Then
            MessageBox.Show("表示行数を入力して下さい。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtVisibleRow.Focus()
            Exit Sub
        End If

        ' ToLower lets ".XLS" and ".Xlsx" match. Any other extension falls through both branches,
        ' so nothing is previewed and no message appears.
        strExtention = Path.GetExtension(txtFileName.Text).ToLower
        If strExtention = ".xls" Then
            Call PreView_Xls(txtFileName.Text)

        ElseIf strExtention = ".xlsx" Then
            Call PreView_Xlsx(txtFileName.Text)

        End If

    End Sub

    'Xlsファイルプレビュー表示ルーチン
    Private Sub PreView_Xls(ByVal strFileName As String)

        ' The steps run in order. FileName is set before Start.File and Page.Begin so the template
        ' is loaded before the sheet opens. The value routine writes while the page is open, and
        ' Page.End comes before Out.PreView. Any exception along the way skips the rest and is
        ' shown in a box titled with the form's caption.
        Try

            '１）砂時計カーソル表示
            Cursor.Current = Cursors.WaitCursor

            '２）テンプレート(Xlsファイル)のテキストボックスの値をデザイナー情報に取込み設定
            XlsReportCtrl1.FileName = strFileName

            '３）レポートコントロールの名称にXlsファイル名称を設定(テンプレート名付加の為)
            XlsReportCtrl1.Name = Path.GetFileNameWithoutExtension(strFileName)

            '４）辺数処理：短冊・過去帳VBレポート 
            '　　ファイル先頭のスタート位置【引数】
            XlsReportCtrl1.Start.File()

            '　　カレントシートの設定【引数】
            XlsReportCtrl1.Page.Begin("sheet1", "1")

            '　　値設定
            Call Setting_Value_Past_Book_List_And_Strip_VB_Reports5(XlsReportCtrl1, Integer.Parse(txtVisibleRow.Text))

            '６）プレビュー表示時倍率【引数】
            XlsReportCtrl1.Option.ViewZoom = VBReport.XlsReportCtrl.xlViewZoom.xlFitToWidth '幅で合わせる
            XlsReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"
            XlsReportCtrl1.Page.Attr.Size(VBReport.XlsReportCtrl.xlOrientation.Portrait, 120, Printing.PaperKind.A4) ' A4サイズ印刷

            '　　ページの終了【引数】
            XlsReportCtrl1.Page.End()

            '７）砂時計カーソル解除【引数】
            Cursor.Current = Cursors.Default

            '８）プレビュー表示【メソッド】
            XlsReportCtrl1.Out.PreView()


        Catch ex As Exception
            '例外が発生した時の処理
            MessageBox.Show(ex.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub

    'Xlsxファイルプレビュー表示ルーチン
    Private Sub PreView_Xlsx(ByVal strFileName As String)

        ' This is the same sequence as the .xls routine, but it runs on the .xlsx control, uses
        ' the VBReport6 enumerations and calls the routine ending in 6. The third argument to Size
        ' is 100 here and 120 in the .xls path.
        Try

            '１）砂時計カーソル表示
            Cursor.Current = Cursors.WaitCursor

            '２）テンプレート(Xlsx)のテキストボックスの値をデザイナー情報に取込み設定
            XlsxReportCtrl1.FileName = strFileName

            '３）レポートコントロールの名称にXlsファイル名称を設定(テンプレート名付加の為)
            XlsxReportCtrl1.Name = Path.GetFileNameWithoutExtension(strFileName)

            '４）辺数処理：短冊・過去帳VBレポート 
            '　　ファイル先頭のスタート位置【引数】
            XlsxReportCtrl1.Start.File()

            '　　カレントシートの設定【引数】
            XlsxReportCtrl1.Page.Begin("sheet1", "1")

            '　　値設定
            Call Setting_Value_Past_Book_List_And_Strip_VB_Reports6(XlsxReportCtrl1, Integer.Parse(txtVisibleRow.Text))

            '５）プレビュー表示時倍率【引数】
            XlsxReportCtrl1.Option.ViewZoom = VBReport6.xlViewZoom.xlFitToWidth '幅で合わせる
            XlsxReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"
            XlsxReportCtrl1.Page.Attr.Size(VBReport6.xlOrientation.Portrait, 100, Printing.PaperKind.A4) ' A4サイズ印刷


            '　　ページの終了【引数】
            XlsxReportCtrl1.Page.End()


            '７）砂時計カーソル解除【引数】
            Cursor.Current = Cursors.Default

            '８）プレビュー表示【メソッド】
            XlsxReportCtrl1.Out.PreView()


        Catch ex As Exception
            '例外が発生した時の処理
            MessageBox.Show(ex.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub
    'フォーム終了処理
    Private Sub frmOldList1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Errors from disposing are swallowed so the form still closes. If the first Dispose
        ' throws, the second control is not disposed.
        Try

            'VBレポートオブジェクトの制御解除
            XlsReportCtrl1.Dispose()
            XlsxReportCtrl1.Dispose()

        Catch ex As System.Exception

        End Try
    End Sub

End Class
