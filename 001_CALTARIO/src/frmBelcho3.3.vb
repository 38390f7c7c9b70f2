' Holds the birthday check and the event handlers of a data-entry form for a Believer record. Most
' lookup buttons follow one pattern: they assign shared variables such as SearchMstName,
' SearchMstNo, BikouNo, FormName, cmdPostalCode or cmdAddress, open a search dialog modally, then
' copy any non-empty results (PostalCodeAcquisition, AddressAcquisition) back into text boxes and
' move focus to the next field. Kana fields are built by appending IME conversion results that
' pass IsNarrow, and are emptied when their name box is cleared. The joint-name delete buttons
' confirm with the user, run an UPDATE keyed on the house number, and clear the matching box and
' check box afterwards.
Option Strict Off
Option Explicit On
Imports PostalcodeDictionary
Partial Public Class frmBelcho3
	Inherits System.Windows.Forms.Form
	'**************************************************
	'ファンクション
	'機能:誕生日入力チェック
	'返り値:Boolean（エラー:true エラーなし:false）
	'**************************************************
	Private Function BirthDayInputCheck() As Boolean
		
		'誕生年、誕生月、誕生日のすべてを入力すること
		'それぞれ一部の入力は許さない。
		'年号が空の場合は、誕生年、誕生月、誕生日のすべてが空であること
		
		BirthDayInputCheck = False
		
		'年号または誕生年の入力をチェック
		If cmbJapanYear.Text = "" Then
			'年号が空の場合
			
			'誕生年の入力をチェック
			If txtBYear.Text = "" And txtBMonth.Text = "" And txtBDay.Text = "" Then
			ElseIf txtBYear.Text <> "" And txtBMonth.Text = "" And txtBDay.Text = "" Then 
				' Returns True when there is an error. With no era chosen, the only accepted state
				' is all three fields empty. Every other combination, even all three filled, shows
				' the same message, puts focus on the era box and returns True, so a date without
				' an era is refused. Only emptiness is tested: the year, month and day values are
				' not checked for range or calendar validity.
				MessageBox.Show(ERRORMSG.InitErrorMsg(3) & vbCr & "誕生日を確認して下さい。", "誕生日入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				cmbJapanYear.Focus()
				BirthDayInputCheck = True
				Exit Function
			ElseIf txtBYear.Text = "" And txtBMonth.Text <> "" And txtBDay.Text = "" Then 
				MessageBox.Show(ERRORMSG.InitErrorMsg(3) & vbCr & "誕生日を確認して下さい。", "誕生日入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				cmbJapanYear.Focus()
				BirthDayInputCheck = True
				Exit Function
			ElseIf txtBYear.Text = "" And txtBMonth.Text = "" And txtBDay.Text <> "" Then 
				MessageBox.Show(ERRORMSG.InitErrorMsg(3) & vbCr & "誕生日を確認して下さい。", "誕生日入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				cmbJapanYear.Focus()
				BirthDayInputCheck = True
				Exit Function
			ElseIf txtBYear.Text <> "" And txtBMonth.Text <> "" And txtBDay.Text = "" Then 
				MessageBox.Show(ERRORMSG.InitErrorMsg(3) & vbCr & "誕生日を確認して下さい。", "誕生日入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				cmbJapanYear.Focus()
				BirthDayInputCheck = True
				Exit Function
			ElseIf txtBYear.Text <> "" And txtBMonth.Text = "" And txtBDay.Text <> "" Then 
				MessageBox.Show(ERRORMSG.InitErrorMsg(3) & vbCr & "誕生日を確認して下さい。", "誕生日入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				cmbJapanYear.Focus()
				BirthDayInputCheck = True
				Exit Function
			ElseIf txtBYear.Text = "" And txtBMonth.Text <> "" And txtBDay.Text <> "" Then 
				MessageBox.Show(ERRORMSG.InitErrorMsg(3) & vbCr & "誕生日を確認して下さい。", "誕生日入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				cmbJapanYear.Focus()
				BirthDayInputCheck = True
				Exit Function
			ElseIf txtBYear.Text <> "" And txtBMonth.Text <> "" And txtBDay.Text <> "" Then 
				MessageBox.Show(ERRORMSG.InitErrorMsg(3) & vbCr & "誕生日を確認して下さい。", "誕生日入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				cmbJapanYear.Focus()
				BirthDayInputCheck = True
				Exit Function
			End If 
			
		Else
			'年号が空でない場合

			If txtBYear.Text = "" And txtBMonth.Text = "" And txtBDay.Text = "" Then
				' With an era chosen, all three fields must be filled. Any combination with an
				' empty field focuses one of the date boxes and returns True. The all-filled case
				' matches no branch and keeps the False set at the start. Example: era set, year
				' "40", month "5" and day empty reach the year-and-month branch, which focuses the
				' day box.
				MessageBox.Show(ERRORMSG.InitErrorMsg(3) & vbCr & "誕生日を確認して下さい。", "誕生日入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				txtBYear.Focus()
				BirthDayInputCheck = True
				Exit Function
			ElseIf txtBYear.Text <> "" And txtBMonth.Text = "" And txtBDay.Text = "" Then 
				MessageBox.Show(ERRORMSG.InitErrorMsg(3) & vbCr & "誕生日を確認して下さい。", "誕生日入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				txtBMonth.Focus()
				BirthDayInputCheck = True
				Exit Function
			ElseIf txtBYear.Text = "" And txtBMonth.Text <> "" And txtBDay.Text = "" Then 
				MessageBox.Show(ERRORMSG.InitErrorMsg(3) & vbCr & "誕生日を確認して下さい。", "誕生日入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				txtBMonth.Focus()
				BirthDayInputCheck = True
				Exit Function
			ElseIf txtBYear.Text = "" And txtBMonth.Text = "" And txtBDay.Text <> "" Then 
				MessageBox.Show(ERRORMSG.InitErrorMsg(3) & vbCr & "誕生日を確認して下さい。", "誕生日入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				txtBDay.Focus()
				BirthDayInputCheck = True
				Exit Function
			ElseIf txtBYear.Text <> "" And txtBMonth.Text <> "" And txtBDay.Text = "" Then 
				MessageBox.Show(ERRORMSG.InitErrorMsg(3) & vbCr & "誕生日を確認して下さい。", "誕生日入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				txtBDay.Focus()
				BirthDayInputCheck = True
				Exit Function
			ElseIf txtBYear.Text <> "" And txtBMonth.Text = "" And txtBDay.Text <> "" Then 
				MessageBox.Show(ERRORMSG.InitErrorMsg(3) & vbCr & "誕生日を確認して下さい。", "誕生日入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				txtBMonth.Focus()
				BirthDayInputCheck = True
				Exit Function
			ElseIf txtBYear.Text = "" And txtBMonth.Text <> "" And txtBDay.Text <> "" Then 
				MessageBox.Show(ERRORMSG.InitErrorMsg(3) & vbCr & "誕生日を確認して下さい。", "誕生日入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				txtBYear.Focus()
				BirthDayInputCheck = True
				Exit Function
			End If
		End If
		
	End Function
	''' <summary>
	''' Each summary button assigns the shared search values before ShowDialog, so they already hold
	''' this button's values while the modal dialog runs. SearchMstNo and BikouNo always carry the
	''' same slot number in these handlers: 1 here, 2 and 3 for the next buttons, 4 and 5 for the
	''' memo buttons, 6 to 8 for the acre buttons and 9 to 11 for the fourth to sixth summary
	''' buttons.
	''' </summary>
	Private Sub btnBikou1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBikou1.Click
		
		SearchMstName = "Summary"
		SearchMstNo = 1
		BikouFormID = 1	'物件備考の場合"1"を入れる
		BikouNo = 1    '物件備考の1番目の場合"1"を入れる
		Dim objSearchMaster As New frmSearchMaster
		FormName = "frmBelcho3"
		' ShowDialog blocks until the dialog closes. A form shown modally is not disposed when it
		' closes, so Dispose is called right after it returns. Focus then moves on so entry
		' continues in field order.
		objSearchMaster.ShowDialog(Me)
		objSearchMaster.Dispose()
		objSearchMaster = Nothing
		
		'フォーカスを移動
		txtBikou2.Focus()
		
	End Sub
	
	''' <summary>
	''' Slot 2: same steps as the first summary button, with focus going to the third summary box
	''' afterwards.
	''' </summary>
	Private Sub btnBikou2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBikou2.Click
		
		SearchMstName = "Summary"
		SearchMstNo = 2
		BikouFormID = 1	'物件備考の場合"1"を入れる
		BikouNo = 2
		Dim objSearchMaster As New frmSearchMaster
		FormName = "frmBelcho3"
		objSearchMaster.ShowDialog(Me)
		objSearchMaster.Dispose()
		objSearchMaster = Nothing
		
		'フォーカスを移動
		
		txtBikou3.Focus()
		
	End Sub
	
	Private Sub btnBikou3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBikou3.Click
		
		SearchMstName = "Summary"
		SearchMstNo = 3
		BikouFormID = 1	'物件備考の場合"1"を入れる
		BikouNo = 3
		Dim objSearchMaster As New frmSearchMaster
		FormName = "frmBelcho3"
		objSearchMaster.ShowDialog(Me)
		objSearchMaster.Dispose()
		objSearchMaster = Nothing
		
		'フォーカスを移動
		
		txtMemo1.Focus()
		
	End Sub
	
	''' <summary>
	''' Slots 4 and 5 continue the numbering after the three summary buttons and serve the memo
	''' fields.
	''' </summary>
	Private Sub btnMemo2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMemo2.Click
		
		SearchMstName = "Summary"
		SearchMstNo = 4
		BikouFormID = 1	'物件備考の場合"1"を入れる
		BikouNo = 4
		Dim objSearchMaster As New frmSearchMaster
		FormName = "frmBelcho3"
		objSearchMaster.ShowDialog(Me)
		objSearchMaster.Dispose()
		objSearchMaster = Nothing
		
		'フォーカスを移動
		
		txtMemo3.Focus()
		
	End Sub
	
	Private Sub btnMemo3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMemo3.Click
		
		SearchMstName = "Summary"
		SearchMstNo = 5
		BikouFormID = 1	'物件備考の場合"1"を入れる
		BikouNo = 5
		Dim objSearchMaster As New frmSearchMaster
		FormName = "frmBelcho3"
		objSearchMaster.ShowDialog(Me)
		objSearchMaster.Dispose()
		objSearchMaster = Nothing
		
		'フォーカスを移動
		
		btnRegister.Focus()
		
	End Sub
	
	''' <summary>
	''' The Section, Assortment and Acre lookups set only the master name and FormName. SearchMstNo
	''' and BikouNo keep whatever values the last summary button left in them.
	''' </summary>
	Private Sub btnChiku_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChiku.Click
		
		SearchMstName = "Section"
		Dim objSearchMaster As New frmSearchMaster
		FormName = "frmBelcho3"
		objSearchMaster.ShowDialog(Me)
		objSearchMaster.Dispose()
		objSearchMaster = Nothing
		
		'フォーカスを移動
		txtJyunjyo.Focus()
		
	End Sub
	
	Private Sub btnShubetu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShubetu.Click
		
		SearchMstName = "Assortment"
		Dim objSearchMaster As New frmSearchMaster
		FormName = "frmBelcho3"
		objSearchMaster.ShowDialog(Me)
		objSearchMaster.Dispose()
		objSearchMaster = Nothing
		
		'フォーカスを移動
		
		btnChiku.Focus()
		
	End Sub
	
	Private Sub btnBochi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBochi.Click
		
		SearchMstName = "Acre"
		Dim objSearchMaster As New frmSearchMaster
		FormName = "frmBelcho3"
		objSearchMaster.ShowDialog(Me)
		objSearchMaster.Dispose()
		objSearchMaster = Nothing
		
		'フォーカスを移動
		
		txtLicenseNo.Focus()
		
	End Sub
	
	''' <summary>
	''' Slots 6 to 8 belong to the three acre summary buttons. Each one passes focus to the next
	''' button in the row, and the last passes it to the license print button.
	''' </summary>
	Private Sub btnAcreBikou1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcreBikou1.Click
		
		SearchMstName = "Summary"
		SearchMstNo = 6
		BikouFormID = 1	'物件備考の場合"1"を入れる
		BikouNo = 6
		Dim objSearchMaster As New frmSearchMaster
		FormName = "frmBelcho3"
		objSearchMaster.ShowDialog(Me)
		objSearchMaster.Dispose()
		objSearchMaster = Nothing
		
		btnAcreBikou2.Focus()
		
	End Sub
	
	Private Sub btnAcreBikou2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcreBikou2.Click
		
		SearchMstName = "Summary"
		SearchMstNo = 7
		BikouFormID = 1	'物件備考の場合"1"を入れる
		BikouNo = 7
		Dim objSearchMaster As New frmSearchMaster
		FormName = "frmBelcho3"
		objSearchMaster.ShowDialog(Me)
		objSearchMaster.Dispose()
		objSearchMaster = Nothing
		
		btnAcreBikou3.Focus()
		
	End Sub
	
	Private Sub btnAcreBikou3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcreBikou3.Click
		
		SearchMstName = "Summary"
		SearchMstNo = 8
		BikouFormID = 1	'物件備考の場合"1"を入れる
		BikouNo = 8
		Dim objSearchMaster As New frmSearchMaster
		FormName = "frmBelcho3"
		objSearchMaster.ShowDialog(Me)
		objSearchMaster.Dispose()
		objSearchMaster = Nothing
		
		btnPrintLicense.Focus()
		
	End Sub
	
	''' <summary>
	''' The bank lookup uses its own dialog and sets only FormName before opening it. Focus then
	''' moves to the account type box.
	''' </summary>
	Private Sub btnBank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBank.Click
		
		Dim objSearchBank As New frmSearchBank
		FormName = "frmBelcho3"
		objSearchBank.ShowDialog(Me)
		objSearchBank.Dispose()
		objSearchBank = Nothing
		
		'フォーカスを移動
		
		cmbAccountType.Focus()
		
	End Sub
	
	''' <summary>
	''' Slots 9 to 11 belong to the fourth to sixth summary buttons.
	''' </summary>
	Private Sub btnBikou4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBikou4.Click
		
		SearchMstName = "Summary"
		SearchMstNo = 9
		BikouFormID = 1	'物件備考の場合"1"を入れる
		BikouNo = 9
		Dim objSearchMaster As New frmSearchMaster
		FormName = "frmBelcho3"
		objSearchMaster.ShowDialog(Me)
		objSearchMaster.Dispose()
		objSearchMaster = Nothing
		
		txtBikou5.Focus()
		
	End Sub
	
	Private Sub btnBikou5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBikou5.Click
		
		SearchMstName = "Summary"
		SearchMstNo = 10
		BikouFormID = 1	'物件備考の場合"1"を入れる
		BikouNo = 10
		Dim objSearchMaster As New frmSearchMaster
		FormName = "frmBelcho3"
		objSearchMaster.ShowDialog(Me)
		objSearchMaster.Dispose()
		objSearchMaster = Nothing
		
		txtMapUrl.Focus()
		
	End Sub
	
	Private Sub btnBikou6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBikou6.Click
		
		SearchMstName = "Summary"
		SearchMstNo = 11
		BikouFormID = 1	'物件備考の場合"1"を入れる
		BikouNo = 11
		Dim objSearchMaster As New frmSearchMaster
		FormName = "frmBelcho3"
		objSearchMaster.ShowDialog(Me)
		objSearchMaster.Dispose()
		objSearchMaster = Nothing
		
		' Both this handler and the previous one move focus to the map URL box after the dialog
		' closes.
		txtMapUrl.Focus()
		
	End Sub
	
	''' <summary>
	''' An empty postal code is refused before the dictionary is touched. Otherwise the shared
	''' dictionary state is cleared and the code is passed in cmdPostalCode exactly as typed,
	''' without Trim, unlike the company version. After the modal search, any non-empty returned
	''' code or address overwrites its box. An empty result leaves the typed text unchanged.
	''' </summary>
	Private Sub btnPostalCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPostalCode.Click
		
		'郵便番号テキスト長さチェック
		If txtPostalCode.Text = "" Then
			MessageBox.Show("郵便番号を入力して下さい。", "郵便番号辞書", MessageBoxButtons.OK, MessageBoxIcon.Error)
			txtPostalCode.Focus()
			Exit Sub
		End If
		
		'郵便番号辞書呼び出し
		Call clsPostalcode.modClear()
		
		cmdPostalCode = txtPostalCode.Text
		
		Dim frmPostalSearch As New frmPostalCodeSearch
		frmPostalSearch.ShowDialog(Me)
		frmPostalSearch.Dispose()
		
		If PostalCodeAcquisition <> "" Then
			txtPostalCode.Text = PostalCodeAcquisition
		End If
		If AddressAcquisition <> "" Then
			txtAddress1.Text = AddressAcquisition
		End If
		
		txtAddress2.Focus()
		' Clearing a second time after the results are read means the returned code and address do
		' not stay in the shared state once this handler ends.
		Call clsPostalcode.modClear()
		
	End Sub
	
	''' <summary>
	''' The address lookup needs text in the first address line. That text is trimmed and passed in
	''' cmdAddress, and a non-empty returned postal code always replaces the code box.
	''' </summary>
	Private Sub btnAddressCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddressCode.Click
		
		If txtAddress1.Text = "" Then
			MessageBox.Show("住所を入力して下さい。", "郵便番号辞書", MessageBoxButtons.OK, MessageBoxIcon.Error)
			txtAddress1.Focus()
			Exit Sub
		End If
		
		'郵便番号辞書呼び出し
		Call clsPostalcode.modClear()
		
		cmdAddress = Trim(txtAddress1.Text)
		
		Dim frmPostalSearch As New frmPostalCodeSearch
		frmPostalSearch.ShowDialog(Me)
		frmPostalSearch.Dispose()
		
		If PostalCodeAcquisition <> "" Then
			txtPostalCode.Text = PostalCodeAcquisition
		End If
		If AddressAcquisition <> "" Then
			' The returned address replaces the typed one only when it is longer. Example: with
			' "港区" typed (2 characters) and a 6-character result, the box takes the result. A
			' result of equal or shorter length keeps the typed text, so a more detailed entry is
			' never shortened.
			If Len(txtAddress1.Text) < Len(AddressAcquisition) Then
				txtAddress1.Text = AddressAcquisition
			End If
		End If
		
		txtAddress1.Focus()
		Call clsPostalcode.modClear()
		
	End Sub
	
	''' <summary>
	''' Unlike the home postal lookup, the code is trimmed before it is passed, and a returned
	''' postal code is not written back. Only a non-empty address fills the first company address
	''' line.
	''' </summary>
	Private Sub btnCompanyPostalCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCompanyPostalCode.Click
		
		'郵便番号テキスト長さチェック
		If txtCompanyPostalCode.Text = "" Then
			MessageBox.Show("郵便番号を入力して下さい。", "郵便番号辞書", MessageBoxButtons.OK, MessageBoxIcon.Error)
			txtCompanyPostalCode.Focus()
			Exit Sub
		End If
		
		'郵便番号辞書呼び出し
		Call clsPostalcode.modClear()
		
		cmdPostalCode = Trim(txtCompanyPostalCode.Text)
		
		Dim frmPostalSearch As New frmPostalCodeSearch
		frmPostalSearch.ShowDialog(Me)
		frmPostalSearch.Dispose()
		
		If AddressAcquisition <> "" Then
			txtCompanyAddress1.Text = AddressAcquisition
		End If
		
		txtCompanyAddress2.Focus()
		Call clsPostalcode.modClear()
		
	End Sub
	
	''' <summary>
	''' Same steps as the home address lookup, applied to the company boxes, including the rule that
	''' only a longer returned address replaces the typed one.
	''' </summary>
	Private Sub btnCompanyAddress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCompanyAddress.Click
		
		If txtCompanyAddress1.Text = "" Then
			MessageBox.Show("住所を入力して下さい。", "郵便番号辞書", MessageBoxButtons.OK, MessageBoxIcon.Error)
			txtCompanyAddress1.Focus()
			Exit Sub
		End If
		
		'郵便番号辞書呼び出し
		Call clsPostalcode.modClear()
		
		cmdAddress = Trim(txtCompanyAddress1.Text)
		
		Dim frmPostalSearch As New frmPostalCodeSearch
		frmPostalSearch.ShowDialog(Me)
		frmPostalSearch.Dispose()
		
		If PostalCodeAcquisition <> "" Then
			txtCompanyPostalCode.Text = PostalCodeAcquisition
		End If
		If AddressAcquisition <> "" Then
			If Len(txtCompanyAddress1.Text) < Len(AddressAcquisition) Then
				txtCompanyAddress1.Text = AddressAcquisition
			End If
		End If
		
		txtCompanyAddress1.Focus()
		Call clsPostalcode.modClear()
		
	End Sub
	
	''' <summary>
	''' Clearing the family name also clears its kana, because kana is built by appending
	''' conversions and would otherwise keep stale text. An edit that leaves any text in the box
	''' keeps the kana as it is.
	''' </summary>
	Private Sub txtFamilyName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFamilyName.TextChanged
		
		'氏名が空の場合だけふりがなも空にする
		If sender.Equals(txtFamilyName) Then
			If Len(txtFamilyName.Text) = 0 Then
				txtFamilyNameKana.Text = ""
			End If
		End If
		
	End Sub
	
	Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
		
		'氏名が空の場合だけふりがなも空にする
		If sender.Equals(txtName) Then
			If Len(txtName.Text) = 0 Then
				txtNameKana.Text = ""
			End If
		End If
		
	End Sub
	
	'**************************************************
	'サブルーチン
	'機能：ふりがな追加（ふりがな変換のみ）
	'返り値：なし
	'機能説明：なし
	'**************************************************
	Private Sub clsTextBox1Furi1_Converted(ByVal sender As System.Object, ByVal e As IMEComp.ConvertedEventArgs) Handles clsTextBox1Furi1.Converted
		
		' The furigana is appended, not assigned, so each IME conversion adds to the kana already
		' there. Strings that fail IsNarrow are dropped, and conversions raised for any control
		' other than the family-name box are ignored.
		If sender.Equals(txtFamilyName) Then
			If IsNarrow(e.FuriganaString) Then
				txtFamilyNameKana.Text = txtFamilyNameKana.Text & e.FuriganaString
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Same rule for the given name: narrow furigana from conversions on txtName is appended to
	''' txtNameKana.
	''' </summary>
	Private Sub clsTextBox1Furi2_Converted(ByVal sender As System.Object, ByVal e As IMEComp.ConvertedEventArgs) Handles clsTextBox1Furi2.Converted
		
		If sender.Equals(txtName) Then
			If IsNarrow(e.FuriganaString) Then
				txtNameKana.Text = txtNameKana.Text & e.FuriganaString
			End If
		End If
		
	End Sub
	
	'**************************************************
	'ファンクション
	'機能：半角文字かどうかを確認する
	'返り値：Boolean（半角:true 半角以外:false）
	'機能説明：文字列として与えられた文字が、半角か
	'          どうかを返します。
	'**************************************************
	Private Function IsNarrow(ByVal s As String) As Boolean
		
		' Starts as True, so an empty string, for which the loop runs zero times, counts as
		' narrow.
		Dim result As Boolean = True
		
		Dim i As Integer
		For i = 1 To Len(s)
			' Asc gives the code of one character. The first code below 0 or above 255 ends the
			' scan with False. Example: "abc" gives 97, 98 and 99, so the result stays True.
			Dim c As Integer = Asc(Mid(s, i, 1))
			If (c < 0) Or (c > 255) Then
				result = False
				Exit For
			End If
		Next 
		
		IsNarrow = result
		
	End Function
	
	'**************************************************
	'ファンクション
	'機能：最大ＩＤを確認する
	'返り値：例：CStr()
	'機能説明：テーブルの中で、最大のＩＤを返します。
	'**************************************************
	Private Function FormInitGenzaiNo() As String
		
		Dim TotalCount As String = ""
		
		'It is success when acquisition has been achieved.
		Try
			' The maximum ID returned by the query is converted to text. If the call throws, the
			' message is shown and the empty string set above is returned, so callers receive ""
			' on failure.
			TotalCount = CommandDataSet.FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM Genzai;", "Genzai", "Genzai").ToString
		Catch excpError As Exception
			'エラーの場合はMessageをだして終了します。
			MessageBox.Show(excpError.Message, "最大値ID取得", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
		
		FormInitGenzaiNo = TotalCount
		
	End Function
	
	'**************************************************
	'サブルーチン
	'機能：送信用のメールアプリケーションを起動
	'返り値：なし
	'**************************************************
	Private Sub btnSendMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendMail.Click
		
		' The box text is appended to a mailto: URI and handed to the shell, which opens the
		' program registered for that scheme.
		Process.Start("mailto:" & txtMailAddress.Text)
		
	End Sub
	
	'**************************************************
	'サブルーチン
	'機能：Webブラウザーでマップをひらく
	'返り値：なし
	'**************************************************
	Private Sub btnMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMap.Click
		
		' The box text goes straight to Process.Start, so the shell opens it with whatever handler
		' is registered for it, which is a browser for an http address.
		Process.Start(txtMapUrl.Text)
		
	End Sub
	
	'**************************************************
	'サブルーチン
	'機能：メールアドレス欄をクリア
	'返り値：なし
	'**************************************************
	Private Sub btnDeleteSendMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteSendMail.Click
		
		' Only the box is cleared. No stored data is changed here.
		txtMailAddress.Text = ""
		
	End Sub
	
	'**************************************************
	'サブルーチン
	'機能：マップURL欄をクリア
	'返り値：なし
	'**************************************************
	Private Sub btnDeleteMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteMap.Click
		
		txtMapUrl.Text = ""
		
	End Sub
	
	'**************************************************
	'サブルーチン
	'機能：連名削除
	'返り値：
	'機能説明：
	'**************************************************
	Private Sub btnRenmeiDel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRenmeiDel1.Click
		' Nothing happens when the first joint-name box is empty. Otherwise the name is shown
		' together with a shared message text, and the update runs only if the user answers Yes.
		Dim strMsg As String
		Dim strSQL As String

		If (txtRenmei1.Text <> "") Then

			strMsg = "連名:　" & txtRenmei1.Text & ERRORMSG.InitErrorMsg(16)

			If MessageBox.Show(strMsg, "連名削除", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
				Try

					' This SELECT is passed to UpdateSearchCreate as its second argument,
					' alongside the UPDATE.
					strSQL = "SELECT * FROM Believer"
					' The name and its print flag are cleared. Val reads only the leading number of the
					' house number: "12a" gives 12 and non-numeric text gives 0.
					If CommandDataSet.UpdateSearchCreate("UPDATE Believer SET Renmei1='', RenmeiKB1=False WHERE (HouseNo=" & Val(txtHouseNo.Text) & ");", strSQL, "Believer", "") = True Then
						Exit Sub
					End If

					' The box and its display check box are cleared only after the update call
					' returns something other than True.
					txtRenmei1.Text = ""
					ckRHyouji1.Checked = False

                Catch excpError As Exception
                    ' On an exception the clearing lines are skipped, so the name and check box
                    ' keep their values.
                    MessageBox.Show(excpError.Message, "削除", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End Try

            End If

        End If

    End Sub

    ''' <summary>
    ''' Same steps as the first joint-name delete, applied to txtRenmei2, ckRHyouji2 and the Renmei2
    ''' and RenmeiKB2 columns.
    ''' </summary>
    Private Sub btnRenmeiDel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRenmeiDel2.Click
        Dim strMsg As String
        Dim strSQL As String

        If (txtRenmei2.Text <> "") Then

            strMsg = "連名:　" & txtRenmei2.Text & ERRORMSG.InitErrorMsg(16)

            If MessageBox.Show(strMsg, "連名削除", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Try

                    strSQL = "SELECT * FROM Believer"
                    ' Same rule as the first joint name: the name and its flag are cleared, the house
                    ' number goes through Val, and a True result leaves the boxes unchanged.
                    If CommandDataSet.UpdateSearchCreate("UPDATE Believer SET Renmei2='', RenmeiKB2=False WHERE (HouseNo=" & Val(txtHouseNo.Text) & ");", strSQL, "Believer", "") = True Then
                        Exit Sub
                    End If

                    ' Reached only when the update call did not return True and did not throw.
                    txtRenmei2.Text = ""
                    ckRHyouji2.Checked = False

                Catch excpError As Exception
                    MessageBox.Show(excpError.Message, "削除", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End Try

            End If

        End If

    End Sub

End Class
