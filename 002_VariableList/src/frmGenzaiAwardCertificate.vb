''' <summary>
''' Lets the user choose an Excel template (.xls or .xlsx) into txtFileName, open it with its
''' associated application, or preview it filled with values. txtFileName is the state shared by the
''' edit, print and both preview routines. The print button picks a preview routine by file
''' extension. Each routine drives its own report control in a fixed order: set the file,
''' Start.File, Page.Begin on "sheet1", fill values through GenzaiManager, set view options,
''' Page.End, then Out.PreView. Closing the form disposes both report controls, and a menu item
''' opens a fixed PDF if it exists.
''' </summary>
Public Class frmGenzaiAwardCertificate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before anything else, because every handler below uses the
    ''' controls it creates.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region " コントロールの変更時の動作 "

    ''' <summary>
    ''' Enter in the path box moves focus to the print button, so a second Enter starts the preview.
    ''' Setting Handled stops the text box from handling the key itself.
    ''' </summary>
    Private Sub txtFileName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileName.KeyPress

        '改行が入力された時にフォーカスを移動する
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            e.Handled = True '正規のデバイス入力であり、すでに処理済みであることをマーク
            btnPrint.Focus()
        End If

    End Sub

#End Region

#Region " フォームの初期化 "

    ''' <summary>
    ''' フォームの初期化処理を行います。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormInit()

        ' Starting with an empty path makes the print and edit buttons show their "no file
        ' selected" messages until a template is chosen.
        Me.txtFileName.Text = ""

    End Sub

#End Region

#Region " 授与証印刷メニュークリックイベント "

    ''' <summary>
    ''' Opens the fixed PDF with the application associated with .pdf. If the file does not exist,
    ''' nothing happens and no message is shown.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        Dim filetoOpen As String = "C:\CALTARIO\pdf\juyosho.pdf"
        Dim Path As String = System.IO.Path.GetFullPath(filetoOpen)
        If (System.IO.File.Exists(filetoOpen)) Then
            System.Diagnostics.Process.Start(filetoOpen)
        End If

    End Sub

#End Region


#Region " XLSプレビュー処理 "

    ''' <summary>
    ''' PreView_Xlsを使用してダミー帳票データをプレビュー表示する処理を行います。
    ''' </summary>
    ''' <remarks>
    ''' <para>作成日時―09/02/06 09:32</para>
    ''' </remarks>
    Private Sub PreView_Xls()
        ' Any exception from setup or preview is shown as a warning, with the form caption as its
        ' title.
        Try

            'プレビュー中のマウスカーソルを処理中カーソルにする
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' The report name is the file name without its folder or extension, so
            ' "D:\forms\cert.xls" gives "cert".
            Me.XlsReportCtrl1.FileName = Me.txtFileName.Text
            Me.XlsReportCtrl1.Name = IO.Path.GetFileNameWithoutExtension(Me.txtFileName.Text)
            'Xlsモード開始

            Me.XlsReportCtrl1.Start.File()
            'シートの選択
            Me.XlsReportCtrl1.Page.Begin("sheet1", "1")

            '変数データを与える(サブルーチンに代入)
            Call GenzaiManager.Setting_Value_Award_Certificate_Printing_VB_Reports5(Me.XlsReportCtrl1)

            'プレビュー表示
            Me.XlsReportCtrl1.Option.ViewZoom = VBReport.XlsReportCtrl.xlViewZoom.xlPageWidth            'ページ幅を合わせる
            Me.XlsReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"                      'プレビュータイトル

            '必要な帳票枚数分ページ設定をする
            Me.XlsReportCtrl1.Page.Attr.Size(VBReport.XlsReportCtrl.xlOrientation.xlPortrait, 120, System.Drawing.Printing.PaperKind.A4)

            ' Page.End closes the sheet opened by Page.Begin. The value fill, zoom, caption and
            ' page size above are all applied between the two calls, and the preview comes after.
            Me.XlsReportCtrl1.Page.End()

            'プレビュー中のカーソルを元に戻す
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            ' The cursor is reset before the preview call, so the preview is not shown under the
            ' wait cursor.
            Me.XlsReportCtrl1.Out.PreView()

        Catch exp As Exception

            MessageBox.Show(exp.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try


    End Sub

#End Region

#Region " Xlsxプレビュー処理 "

    ''' <summary>
    ''' PreView_Xlsxを使用してダミー帳票データをプレビュー表示する処理を行います。
    ''' </summary>
    ''' <remarks>
    ''' <para>作成日時―09/12/10</para>
    ''' </remarks>
    Private Sub PreView_Xlsx()
        ' Follows the same sequence as PreView_Xls, but on the .xlsx control, with that control's
        ' fill routine, and without the page size call.
        Try

            'プレビュー中のマウスカーソルを処理中カーソルにする
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Me.XlsxReportCtrl1.FileName = Me.txtFileName.Text
            Me.XlsxReportCtrl1.Name = IO.Path.GetFileNameWithoutExtension(Me.txtFileName.Text)
            'Xlsモード開始

            Me.XlsxReportCtrl1.Start.File()
            'シートの選択
            Me.XlsxReportCtrl1.Page.Begin("sheet1", "1")

            '変数データを与える(サブルーチンに代入)
            GenzaiManager.Setting_Value_Award_Certificate_Printing_VB_Reports6(Me.XlsxReportCtrl1)

            'プレビュー表示
            Me.XlsxReportCtrl1.Option.ViewZoom = VBReport6.xlViewZoom.xlPageWidth            'ページ幅を合わせる
            Me.XlsxReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"                      'プレビュータイトル

            Me.XlsxReportCtrl1.Page.End()

            'プレビュー中のカーソルを元に戻す
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Me.XlsxReportCtrl1.Out.PreView()

        Catch exp As Exception

            MessageBox.Show(exp.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub

#End Region

#Region " フォームロードイベント処理 "

    ''' <summary>
    ''' フォームロード時の処理を実行します
    ''' </summary>
    ''' <param name="sender">呼び出し元オブジェクト</param>
    ''' <param name="e">イベントパラメータ</param>
    ''' <remarks>
    ''' <para>作成日時：2009/02/04</para>
    ''' </remarks>
    Private Sub frmGenzaiAwardCertificate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'フォームの初期化
        Call Me.FormInit()

        '起動時フォーカス
        Me.btnSelectxls.Focus()

    End Sub

#End Region

#Region " bXls(Xls)ファイルパス選択ボタンクリック時の処理 "

    ''' <summary>
    ''' bXls(Xls)ファイルパス選択ボタンクリック時の処理を行います
    ''' </summary>
    ''' <remarks>
    ''' <para>作成日時―09/02/02 14:16</para>
    ''' </remarks>
    Private Sub btnSelectxls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectxls.Click

        ' The dialog starts in ModuleInputData.xlsFilePath. Cancelling leaves the current path
        ' unchanged.
        Dim ofd As New OpenFileDialog

        'インスタンスの生成
        'ダイアログの初期フォルダー
        ofd.InitialDirectory = ModuleInputData.xlsFilePath

        'フィルタの設定
        ofd.Filter = "エクセルファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
        'user追加 09/12/10
        ofd.Title = "あらかじめ設計されたExcelファイルを選択してください。"

        'OKボタンがクリックされたときは、選択された結果を表示
        If (ofd.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            'テキストボックスにファイル名設定
            Me.txtFileName.Text = ofd.FileName
        End If
        ' The dialog is disposed whatever the result. Focus then moves to print, so Enter starts
        ' the preview straight away.
        ofd.Dispose()

        Me.btnPrint.Focus()

    End Sub

#End Region

#Region " 設計ファイルを編集ボタンクリック時の処理 "

    ''' <summary>
    ''' 設計ファイルを編集ボタンクリック時の処理を行います
    ''' </summary>
    ''' <remarks>
    ''' <para>作成日時―09/02/05 14:10</para>
    ''' </remarks>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        ' Only an empty string is rejected here. A path made of spaces gets through and fails in
        ' Process.Start instead.
        If Me.txtFileName.Text = "" Then
            MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            ' Process.Start opens the template in the application associated with its extension. A
            ' missing file or a missing association is reported as a warning.
            System.Diagnostics.Process.Start(Me.txtFileName.Text.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

#End Region

#Region " 印刷ボタンクリック時の処理 "

    ''' <summary>
    ''' 印刷ボタンクリック時の処理を行います
    ''' </summary>
    ''' <remarks>
    ''' <para>作成日時―09/02/02 15:18</para>
    ''' </remarks>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim strExt As String

        ' With no file chosen, focus goes back to the select button so the user can pick one.
        If Me.txtFileName.Text = "" Then

            MessageBox.Show("帳票名(Xlsファイル)を選択して下さい。", "帳票名(Xlsファイル)選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.btnSelectxls.Focus()
            Exit Sub

        Else
            ' The extension is lowercased before comparing, so "Cert.XLSX" gives ".xlsx" and goes
            ' to PreView_Xlsx. Any other extension does nothing and shows no message.
            strExt = System.IO.Path.GetExtension(Me.txtFileName.Text).ToLower
            ' 拡張子が.xlsならば
            If strExt = ".xls" Then
                'エクセル呼び出し
                Call PreView_Xls()
                ' 拡張子が.xlsxならば
            ElseIf strExt = ".xlsx" Then
                'エクセル呼び出し
                Call PreView_Xlsx()
            End If

        End If

    End Sub

#End Region

#Region "Xls終了設定ｲﾍﾞﾝﾄ"
    'Xls終了設定
    Private Sub frmGenzaiAwardCertificate_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Both report controls are disposed on close. Any exception is swallowed, so closing the
        ' form is never blocked.
        Try
            Me.XlsReportCtrl1.Dispose()
            Me.XlsxReportCtrl1.Dispose()
        Catch ex As Exception
        End Try
    End Sub
#End Region


End Class
