' Lets the user pick a pre-designed Excel template, open it in its associated application, or
' preview a list report built from it. The print button checks the file extension and takes one of
' two parallel paths: XlsReportCtrl1 for .xls and XlsxReportCtrl1 for .xlsx. Each path opens the
' template, begins a page on sheet1 and calls its matching SetData routine. That routine fills
' rows from the Believer table of a fixed XML file, after which the path ends the page and shows
' the preview. Both report controls are disposed when the form closes.
Option Strict Off
Option Explicit On
Public Class frmBelieverList
	Private i As Integer
	Private ii As Integer

	Private Sub txtFileName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileName.KeyPress
		' Enter is consumed so the text box does not receive it, and focus jumps to the print
		' button, so a second Enter starts the preview.
		If e.KeyChar = Chr(Keys.Return) Then
			e.Handled = True
			btnPrint.Focus()
		End If
	End Sub

	Private Sub FormInit()
		txtFileName.Text = ""
	End Sub

	Private Sub frmBelieverList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		FormInit()
		' Focus starts on the selection button because FormInit has just cleared the file name.
		btnSelectxls.Focus()
	End Sub

	Private Sub btnSelectxls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectxls.Click
		Dim ofd As New OpenFileDialog()

		'初期表示するディレクトリを指定
		ofd.InitialDirectory = ModuleInputData.xlsFilePath
		' The filter offers only the two extensions that btnPrint_Click can handle.
		ofd.Filter = _
			"エクセルファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
		'タイトルを設定する
		ofd.Title = "あらかじめ設計されたExcelファイルを選択してください。"
		'ダイアログを表示する
		If ofd.ShowDialog() = DialogResult.OK Then
			'OKボタンがクリックされたとき、選択されたファイル名を表示する
			txtFileName.Text = ofd.FileName
			'キャンセルされたとき、何もしない 
		End If
		' The dialog is disposed whatever its result, and focus always moves on to the print
		' button.
		ofd.Dispose()
		btnPrint.Focus()
	End Sub

	Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
		If txtFileName.Text = "" Then
			MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
		Else
			Try
				' Opens the template with the application the shell associates with its extension;
				' a missing file or an extension with no associated application raises an
				' exception, which is shown as a warning.
				System.Diagnostics.Process.Start(txtFileName.Text.ToString)
			Catch ex As Exception
				MessageBox.Show(ex.Message, "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			End Try
		End If
	End Sub

	Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
		If txtFileName.Text = "" Then
			MessageBox.Show("帳票名(Xlsファイル)を選択して下さい。", "帳票名(Xlsファイル)選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
			btnSelectxls.Focus()
		Else
			Dim filExtension As String
			' Lowercasing lets ".XLS" or ".Xlsx" match; any other extension falls through both
			' branches and nothing happens.
			filExtension = IO.Path.GetExtension(txtFileName.Text).ToLower()
			If filExtension = ".xls" Then
				PreView_Xls(txtFileName.Text)
			ElseIf filExtension = ".xlsx" Then
				PreView_Xlsx(txtFileName.Text)
			End If
		End If
	End Sub

	Private Sub PreView_Xls(ByVal strFileName As String)
		Try
			' The wait cursor is reset only on the success path, just before the preview window
			' opens.
			Cursor.Current = Cursors.WaitCursor
			'エクセル連携
			XlsReportCtrl1.FileName = strFileName
			XlsReportCtrl1.Name = IO.Path.GetFileNameWithoutExtension(strFileName)
			'帳票定義体を開く
			XlsReportCtrl1.Start.File()
			'帳票定義体のシート名を指定してページを開始する
			XlsReportCtrl1.Page.Begin("sheet1", "1")

			' Must run between Page.Begin and Page.End, because it writes cells into the open page
			' and may start further pages.
			SetData_xls()
			'処理終了
			XlsReportCtrl1.Page.End()
			'プレビュー用オプション初期化
			XlsReportCtrl1.Option.ViewZoom = VBReport.XlsReportCtrl.xlViewZoom.xlViewDefault
			XlsReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"
			Cursor.Current = Cursors.Default
			'プレビュー実行
			XlsReportCtrl1.Out.PreView()
		Catch oErr As Exception
			MessageBox.Show(oErr.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End Try
	End Sub

	Private Sub PreView_Xlsx(ByVal strFileName As String)
		Try
			Cursor.Current = Cursors.WaitCursor
			'エクセル連携
			XlsxReportCtrl1.FileName = strFileName
			XlsxReportCtrl1.Name = IO.Path.GetFileNameWithoutExtension(strFileName)
			'帳票定義体を開く
			XlsxReportCtrl1.Start.File()
			'帳票定義体のシート名を指定してページを開始する
			XlsxReportCtrl1.Page.Begin("sheet1", "1")

			' Same ordering as the .xls path: data is written only while the page is open.
			SetData_xlsx()
			'処理終了
			XlsxReportCtrl1.Page.End()
			'プレビュー用オプション初期化
			XlsxReportCtrl1.Option.ViewZoom = VBReport6.xlViewZoom.xlViewDefault
			XlsxReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"
			Cursor.Current = Cursors.Default
			'プレビュー実行
			XlsxReportCtrl1.Out.PreView()
		Catch oErr As Exception
			MessageBox.Show(oErr.Message, Me.Text.ToString, MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End Try
	End Sub

	Private Sub SetData_xls()
		Dim ds As DataSet
		Dim stdsource As System.IO.FileStream
		Dim fullfilepath As String
		Dim xmlds As DataView
		Dim Maxline As Integer
		Dim rec As Integer
		Dim shidx As Integer
		Dim PageLine As Integer
		Dim xPos As Integer
		Dim yPos As Integer
		Dim pno As Integer
		Dim flg As Boolean

		'印字できる行数を設定
		Maxline = 14
		xPos = 1
		yPos = 3
		shidx = 1

		xmlds = New System.Data.DataView

		'１ページの行数はカウントする
		PageLine = 0
		' While flg is True, the next record opens a page with Page.Start(1); this happens for the
		' first record and after each Page.Next.
		flg = True

		Try

            fullfilepath = "c:\caltario\bin\reports\believerprint.xml"
			'パラメータファイルを読み込む
			ds = New System.Data.DataSet
			' If the file cannot be opened, the outer handler catches the error. If ReadXml fails,
			' it only shows the error and carries on with whatever the DataSet holds. The stream
			' is closed in both cases.
			stdsource = New IO.FileStream(fullfilepath, IO.FileMode.Open)
			Try
				ds.ReadXml(stdsource)
			Catch oerr As Exception
				MessageBox.Show(oerr.ToString)
			Finally
				stdsource.Close()
			End Try
			' With no Believer element in the XML, no rows are written.
			If ds.Tables("Believer") Is Nothing Then Exit Sub
			xmlds = ds.Tables("Believer").DefaultView

			For rec = 0 To xmlds.Count() - 1

				If flg = True Then
					XlsReportCtrl1.Page.Start(1)
				End If

				' Family name and given name are joined with no separator, and the two address
				' parts are joined the same way.
				XlsReportCtrl1.Pos(xPos, yPos + pno).Value = xmlds(rec).Item("FamilyName").ToString() + xmlds(rec).Item("Name").ToString()
				XlsReportCtrl1.Pos(xPos + 1, yPos + pno).Value = xmlds(rec).Item("Address1").ToString() + xmlds(rec).Item("Address2").ToString()
				XlsReportCtrl1.Pos(xPos + 2, yPos + pno).Value = xmlds(rec).Item("Telephone").ToString()


				'連番数字
				XlsReportCtrl1.Cell("**連番数字" & pno + 1).Value = pno + 1

				If PageLine < Maxline Then
					flg = False
					pno = pno + 1
					PageLine = PageLine + 1
				Else
					XlsReportCtrl1.Page.Next(True)
					flg = True
					pno = 0
					PageLine = 0
					shidx = shidx + 1
				End If
			Next


			'ページの中央を指定
			XlsReportCtrl1.Page.Attr.Center = 1

		Catch oErr As Exception
			MessageBox.Show(oErr.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try

		xmlds.Dispose()
	End Sub

	Private Sub SetData_xlsx()
		Dim ds As DataSet
		Dim stdsource As System.IO.FileStream
		Dim fullfilepath As String
		Dim xmlds As DataView
		Dim Maxline As Integer
		Dim rec As Integer
		Dim shidx As Integer
		Dim PageLine As Integer
		Dim xPos As Integer
		Dim yPos As Integer
		Dim pno As Integer
		Dim flg As Boolean

		'印字できる行数を設定
		Maxline = 14
		xPos = 1
		yPos = 3
		shidx = 1

		xmlds = New System.Data.DataView

		'１ページの行数はカウントする
		PageLine = 0
		flg = True

		Try

            fullfilepath = "c:\caltario\bin\reports\believerprint.xml"
			'パラメータファイルを読み込む
			ds = New System.Data.DataSet
			stdsource = New IO.FileStream(fullfilepath, IO.FileMode.Open)
			Try
				ds.ReadXml(stdsource)
			Catch oerr As Exception
				MessageBox.Show(oerr.ToString)
			Finally
				stdsource.Close()
			End Try
			If ds.Tables("Believer") Is Nothing Then Exit Sub
			xmlds = ds.Tables("Believer").DefaultView

			For rec = 0 To xmlds.Count() - 1

				If flg = True Then
					XlsxReportCtrl1.Page.Start(1)
				End If

				XlsxReportCtrl1.Pos(xPos, yPos + pno).Value = xmlds(rec).Item("FamilyName").ToString() + xmlds(rec).Item("Name").ToString()
				XlsxReportCtrl1.Pos(xPos + 1, yPos + pno).Value = xmlds(rec).Item("Address1").ToString() + xmlds(rec).Item("Address2").ToString()
				XlsxReportCtrl1.Pos(xPos + 2, yPos + pno).Value = xmlds(rec).Item("Telephone").ToString()


				'連番数字
				XlsxReportCtrl1.Cell("**連番数字" & pno + 1).Value = pno + 1

				If PageLine < Maxline Then
					flg = False
					pno = pno + 1
					PageLine = PageLine + 1
				Else
					XlsxReportCtrl1.Page.Next(True)
					flg = True
					pno = 0
					PageLine = 0
					shidx = shidx + 1
				End If
			Next


			'ページの中央を指定
			XlsxReportCtrl1.Page.Attr.Center = 1

		Catch oErr As Exception
			MessageBox.Show(oErr.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End Try

		xmlds.Dispose()
	End Sub

	Private Sub frmBelieverList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		Try
			' Both controls are disposed even if only one was used. An exception here is swallowed
			' and e.Cancel stays unset, so the form still closes, but if the first Dispose throws,
			' the second is skipped.
			XlsReportCtrl1.Dispose()
			XlsxReportCtrl1.Dispose()
		Catch oErr As Exception
			Exit Sub
		End Try
	End Sub

End Class
