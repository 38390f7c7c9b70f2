''' <summary>
''' Merge print into a user-designed Excel file: each household of believerprint.xml fills one
''' page, every cell "**Name" of the sheet taking the household's Name column.
''' </summary>
Public Class frmVariableList

	Private Sub frmVariableList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Each opening starts with no file chosen.
		txtFileName.Text = ""
		btnSelectxls.Focus()
	End Sub

	Private Sub btnSelectxls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectxls.Click
		Dim ofd As New OpenFileDialog()
		ofd.InitialDirectory = ModuleInputData.xlsFilePath
		ofd.Filter = "エクセルファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
		ofd.Title = "あらかじめ設計されたExcelファイルを選択してください。"
		' The file name changes only when the dialog ends with OK.
		If ofd.ShowDialog() = DialogResult.OK Then
			txtFileName.Text = ofd.FileName
		End If
		ofd.Dispose()
		btnPrint.Focus()
	End Sub

	Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
		If txtFileName.Text = "" Then
			MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
		Else
			Try
				' The shell opens the design file in the program associated with its extension.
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
		ElseIf IO.Path.GetExtension(txtFileName.Text).ToLower() = ".xls" Then
			PreView(XlsReportCtrl1, txtFileName.Text)
		ElseIf IO.Path.GetExtension(txtFileName.Text).ToLower() = ".xlsx" Then
			PreView(XlsxReportCtrl1, txtFileName.Text)
		End If
	End Sub

	''' <summary>rpt is XlsReportCtrl1 or XlsxReportCtrl1; both take the same calls.</summary>
	Private Sub PreView(ByVal rpt As Object, ByVal strFileName As String)
		Dim ds As New System.Data.DataSet
		Try
			Cursor.Current = Cursors.WaitCursor
			' When the file has no Believer table, the loop below throws, and the Catch shows the
			' message.
			ds.ReadXml("c:\caltario\bin\reports\believerprint.xml")
			rpt.FileName = strFileName
			rpt.Name = IO.Path.GetFileNameWithoutExtension(strFileName)
			rpt.Start.File()
			rpt.Page.Begin("sheet1", "1")
			For Each drv As DataRowView In ds.Tables("Believer").DefaultView
				' Each household row begins a new page.
				rpt.Page.Start(1)
				For Each col As DataColumn In ds.Tables("Believer").Columns
					' A column named HouseNo fills the cell named "**HouseNo".
					rpt.Cell("**" & col.ColumnName).Value = drv(col.ColumnName).ToString
				Next
				rpt.Page.Next(True)
			Next
			rpt.Page.End()
			rpt.Option.ViewCaption = "沙羅.NET エクセルプレビュー"
			' The cursor is restored before the preview window opens.
			Cursor.Current = Cursors.Default
			rpt.Out.PreView()
		Catch oErr As Exception
			Cursor.Current = Cursors.Default
			MessageBox.Show(oErr.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			' The DataSet is disposed whether or not the preview succeeded.
			ds.Dispose()
		End Try
	End Sub

End Class
