Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmBelcho3

#Region " FormInit "
    '初期処理（新規）：入力欄を空にし、次の家番号を振る
    Private Sub FormInit()

        ' FormInitClear runs first so that the house number set on the next line lands on a
        ' cleared screen, and FormInitPicData then runs with that number already in place.
        FormInitClear()

        ' FormInitMaxID returns the proposed next house number as text. In new-entry mode,
        ' RegisterBelcho3 still checks Believer for that number before it inserts a row.
        txtHouseNo.Text = FormInitMaxID()

        '画像初期処理
        FormInitPicData()
    End Sub
#End Region

#Region " RegisterBelcho3 "
    ''' <summary>
    ''' Saves the screen to Believer: a new row in new-entry mode, otherwise the row with this
    ''' house number is overwritten. Returns True when nothing was saved (a message has been
    ''' shown), so callers stop there.
    ''' </summary>
    Private Function RegisterBelcho3() As Boolean
        ' Starts as Nothing so the Finally block can tell whether a command was ever built. For
        ' example, the duplicate-number check exits inside the Try before any command exists.
        Dim cmd As OleDbCommand = Nothing
        ' True means INSERT and False means UPDATE. It decides both the SQL text and whether the
        ' duplicate-number check runs.
        Dim blnNew As Boolean
        ' Column list shared by the INSERT and the UPDATE, with 97 names. Adding or moving a name
        ' here needs a matching AddWithValue at the same place below, before @HouseNo, or every
        ' later value lands in the wrong column.
        Dim strCols() As String = {"FamilyName", "Name", "FamilyNameKana", "NameKana", "Sex", "PostalCode", "Address1", "Address2", "Telephone", "Fax", "PTelephone", "Assortment", "SectionCD", "SectionName", "BirthDay", "AcreCD", "AcreName", "AcreFee", "TeraFee", "Kingaku1", "Kingaku2", "AcreFee2", "AcreFee3", "AcreFee4", "AmountCharge", "ProcessType", "Yagou", "Memo1", "Memo2", "Memo3", "Bikou1", "Bikou2", "Bikou3", "Bikou4", "Bikou5", "Yakushoku1", "Yakushoku2", "Yakushoku3", "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "Koumoku7", "Koumoku8", "Koumoku9", "Koumoku10", "Koumoku11", "Koumoku12", "Koumoku13", "Koumoku14", "Koumoku15", "PostFG", "Jyunban1", "Renmei1", "Renmei2", "Renmei3", "Renmei4", "RenmeiKB1", "RenmeiKB2", "RenmeiKB3", "RenmeiKB4", "AcreLine", "AcreNo", "Plat", "TeraShubetu", "MailAddress", "MapUrl", "CompanyPostalCode", "CompanyAddress1", "CompanyAddress2", "CompanyTelephone", "CompanyFax", "AtenaKB", "LicenseNo", "SacredGround", "Frontage1", "Frontage2", "ApplicationDate", "IssueDate", "RequestDate", "AcreBikou1", "AcreBikou2", "AcreBikou3", "BankName", "BranchName", "AccountType", "AccountNo", "AccountName", "BankNo", "BranchNo", "BankNameKana", "BranchNameKana", "ProcessingFg", "HCalculationM", "GenzaiID"}
        Dim strSQL As String

        ' The result assumes failure until ExecuteNonQuery succeeds. Every early Exit Function and
        ' the Catch path leave True, which tells the caller to stop.
        RegisterBelcho3 = True

        '誕生日の入力チェック
        If BirthDayInputCheck() Then Exit Function
        ' An empty or non-numeric house number would make the CLng calls below throw, so it is
        ' caught here with a message and focus goes back to the field. A value such as 12.6 passes
        ' IsNumeric, and CLng rounds it to 13 for both the duplicate check and the saved key.
        If txtHouseNo.Text = "" Or IsNumeric(txtHouseNo.Text) = False Then
            MessageBox.Show("家番号を確認して下さい。", "登録処理", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtHouseNo.Focus()
            Exit Function
        End If

        ' The flag that chooses new versus update depends on the screen that opened this form.
        ' From frmOldEdit, frmGenzaiEdit or frmSearchHome it reads UpdateKB_Believer; from any
        ' other screen it reads KB. In both cases False means a new entry.
        Select Case FormName2
            Case "frmOldEdit", "frmGenzaiEdit", "frmSearchHome"
                blnNew = (UpdateKB_Believer = False)
            Case Else
                blnNew = (KB = False)
        End Select

        Try
            If blnNew Then
                ' House number acts as the row key, so a new entry is refused when
                ' FormInitSelectData returns any non-empty HouseNo for it. The number goes through
                ' CLng first, so only a whole number is concatenated into this query text.
                If CommandDataSet.FormInitSelectData("SELECT HouseNo FROM Believer WHERE HouseNo=" & CLng(txtHouseNo.Text) & "", "Believer", "HouseNo") <> "" Then
                    MessageBox.Show("この家番号は既に登録されています。", "登録処理", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtHouseNo.Focus()
                    Exit Function
                End If
                ' For a list starting FamilyName, Name, the text becomes INSERT INTO Believer
                ' (FamilyName, Name, …, HouseNo) VALUES (?, ?, …, ?). That is one marker per
                ' listed column plus a final one for HouseNo.
                strSQL = "INSERT INTO Believer (" & String.Join(", ", strCols) & ", HouseNo) VALUES (" & String.Join(", ", Array.ConvertAll(strCols, Function(s As String) "?")) & ", ?);"
            Else
                ' Each column is paired with =? and HouseNo is placed last as the WHERE key. The
                ' same parameter sequence therefore fits both statements, and an update never
                ' changes HouseNo itself.
                strSQL = "UPDATE Believer SET " & String.Join(", ", Array.ConvertAll(strCols, Function(s As String) s & "=?")) & " WHERE HouseNo=?;"
            End If
            ' OleDb binds by position: the values below follow strCols, then HouseNo.
            cmd = New OleDbCommand(strSQL, objOleDbconnection)
            With cmd.Parameters
                .AddWithValue("@FamilyName", txtFamilyName.Text)
                .AddWithValue("@Name", txtName.Text)
                .AddWithValue("@FamilyNameKana", txtFamilyNameKana.Text)
                .AddWithValue("@NameKana", txtNameKana.Text)
                ' Takes the text of the first checked item, or an empty string when none is
                ' checked. If several items are checked, only the first in list order is saved.
                .AddWithValue("@Sex", If(chklstSex.CheckedItems.Count = 0, "", chklstSex.CheckedItems(0).ToString))
                .AddWithValue("@PostalCode", txtPostalCode.Text)
                .AddWithValue("@Address1", txtAddress1.Text)
                .AddWithValue("@Address2", txtAddress2.Text)
                .AddWithValue("@Telephone", txtTelephone.Text)
                .AddWithValue("@Fax", txtFax.Text)
                .AddWithValue("@PTelephone", txtPTelephone.Text)
                .AddWithValue("@Assortment", txtAssortment.Text)
                ' An empty code label stores 0. Otherwise Val reads the leading number, so a label
                ' of 12 stores 12.
                .AddWithValue("@SectionCD", IIf(lblSectionCD.Text = "", 0, Val(lblSectionCD.Text)))
                .AddWithValue("@SectionName", txtSectionName.Text)
                ' Gives a date built from the era fields, or DBNull when the birthday is
                ' incomplete or the era is unknown.
                .AddWithValue("@BirthDay", BirthDayValue())
                .AddWithValue("@AcreCD", IIf(lblAcreCD.Text = "", 0, Val(lblAcreCD.Text)))
                .AddWithValue("@AcreName", txtAcreName.Text)
                ' Blank numeric boxes are stored as 0 rather than as an empty value; the same
                ' applies to the other amount fields below.
                .AddWithValue("@AcreFee", NumberValue(numAcreFee.Value))
                .AddWithValue("@TeraFee", NumberValue(numTeraFee.Value))
                .AddWithValue("@Kingaku1", NumberValue(numKingaku1.Value))
                .AddWithValue("@Kingaku2", NumberValue(numKingaku2.Value))
                .AddWithValue("@AcreFee2", NumberValue(numAcreFee2.Value))
                .AddWithValue("@AcreFee3", NumberValue(numAcreFee3.Value))
                .AddWithValue("@AcreFee4", NumberValue(numAcreFee4.Value))
                .AddWithValue("@AmountCharge", NumberValue(numAmountCharge.Value))
                ' The list position is stored, not the displayed text. With nothing selected,
                ' SelectedIndex is -1 and that value is saved.
                .AddWithValue("@ProcessType", cmbProcessType.SelectedIndex)
                .AddWithValue("@Yagou", txtYagou.Text)
                .AddWithValue("@Memo1", txtMemo1.Text)
                .AddWithValue("@Memo2", txtMemo2.Text)
                .AddWithValue("@Memo3", txtMemo3.Text)
                .AddWithValue("@Bikou1", txtBikou1.Text)
                .AddWithValue("@Bikou2", txtBikou2.Text)
                .AddWithValue("@Bikou3", txtBikou3.Text)
                .AddWithValue("@Bikou4", txtBikou4.Text)
                .AddWithValue("@Bikou5", txtBikou5.Text)
                .AddWithValue("@Yakushoku1", txtYakushoku1.Text)
                .AddWithValue("@Yakushoku2", txtYakushoku2.Text)
                .AddWithValue("@Yakushoku3", txtYakushoku3.Text)
                ' Check boxes are passed as Boolean values, one for each of Koumoku1 to Koumoku15
                ' in order.
                .AddWithValue("@Koumoku1", chkKoumoku1.Checked)
                .AddWithValue("@Koumoku2", chkKoumoku2.Checked)
                .AddWithValue("@Koumoku3", chkKoumoku3.Checked)
                .AddWithValue("@Koumoku4", chkKoumoku4.Checked)
                .AddWithValue("@Koumoku5", chkKoumoku5.Checked)
                .AddWithValue("@Koumoku6", chkKoumoku6.Checked)
                .AddWithValue("@Koumoku7", chkKoumoku7.Checked)
                .AddWithValue("@Koumoku8", chkKoumoku8.Checked)
                .AddWithValue("@Koumoku9", chkKoumoku9.Checked)
                .AddWithValue("@Koumoku10", chkKoumoku10.Checked)
                .AddWithValue("@Koumoku11", chkKoumoku11.Checked)
                .AddWithValue("@Koumoku12", chkKoumoku12.Checked)
                .AddWithValue("@Koumoku13", chkKoumoku13.Checked)
                .AddWithValue("@Koumoku14", chkKoumoku14.Checked)
                .AddWithValue("@Koumoku15", chkKoumoku15.Checked)
                .AddWithValue("@PostFG", ckPostFG.Checked)
                ' The order number comes from txtJyunjyo. Empty or non-numeric text stores 0.
                .AddWithValue("@Jyunban1", IIf(IsNumeric(txtJyunjyo.Text), Val(txtJyunjyo.Text), 0))
                .AddWithValue("@Renmei1", txtRenmei1.Text)
                .AddWithValue("@Renmei2", txtRenmei2.Text)
                .AddWithValue("@Renmei3", txtRenmei3.Text)
                .AddWithValue("@Renmei4", txtRenmei4.Text)
                .AddWithValue("@RenmeiKB1", ckRHyouji1.Checked)
                .AddWithValue("@RenmeiKB2", ckRHyouji2.Checked)
                .AddWithValue("@RenmeiKB3", ckRHyouji3.Checked)
                .AddWithValue("@RenmeiKB4", ckRHyouji4.Checked)
                .AddWithValue("@AcreLine", txtAcreLine.Text)
                .AddWithValue("@AcreNo", txtAcreNo.Text)
                .AddWithValue("@Plat", txtPlat.Text)
                .AddWithValue("@TeraShubetu", txtTeraShubetu.Text)
                .AddWithValue("@MailAddress", txtMailAddress.Text)
                .AddWithValue("@MapUrl", txtMapUrl.Text)
                .AddWithValue("@CompanyPostalCode", txtCompanyPostalCode.Text)
                .AddWithValue("@CompanyAddress1", txtCompanyAddress1.Text)
                .AddWithValue("@CompanyAddress2", txtCompanyAddress2.Text)
                .AddWithValue("@CompanyTelephone", txtCompanyTelephone.Text)
                .AddWithValue("@CompanyFax", txtCompanyFax.Text)
                ' Stores 1 when rdAtenaKB2 is selected, and 0 whichever other option is chosen.
                .AddWithValue("@AtenaKB", IIf(rdAtenaKB2.Checked, 1, 0))
                .AddWithValue("@LicenseNo", txtLicenseNo.Text)
                .AddWithValue("@SacredGround", txtSacredGround.Text)
                .AddWithValue("@Frontage1", txtFrontage1.Text)
                .AddWithValue("@Frontage2", txtFrontage2.Text)
                ' An unset picker value (Nothing) is sent as DBNull, so the column is cleared
                ' instead of holding a default date. IssueDate on the next line works the same
                ' way.
                .AddWithValue("@ApplicationDate", IIf(dtApplicationDate.Value Is Nothing, DBNull.Value, dtApplicationDate.Value))
                .AddWithValue("@IssueDate", IIf(dtIssueDate.Value Is Nothing, DBNull.Value, dtIssueDate.Value))
                .AddWithValue("@RequestDate", txtRequestDate.Text)
                .AddWithValue("@AcreBikou1", txtAcreBikou1.Text)
                .AddWithValue("@AcreBikou2", txtAcreBikou2.Text)
                .AddWithValue("@AcreBikou3", txtAcreBikou3.Text)
                .AddWithValue("@BankName", txtBankName.Text)
                .AddWithValue("@BranchName", txtBranchName.Text)
                ' The account type is saved as the combo's text, unlike ProcessType and
                ' HCalculationM, which save the index.
                .AddWithValue("@AccountType", cmbAccountType.Text)
                .AddWithValue("@AccountNo", txtAccountNo.Text)
                .AddWithValue("@AccountName", txtAccountName.Text)
                .AddWithValue("@BankNo", txtBankNo.Text)
                .AddWithValue("@BranchNo", txtBranchNo.Text)
                .AddWithValue("@BankNameKana", txtBankNameKana.Text)
                .AddWithValue("@BranchNameKana", txtBranchNameKana.Text)
                .AddWithValue("@ProcessingFg", chkProcessingFg.Checked)
                .AddWithValue("@HCalculationM", cmbHCalculationM.SelectedIndex)
                ' An empty lblGenzaiID stores 0. RegisterGenzaiSet fills this label when it
                ' creates a new Genzai row.
                .AddWithValue("@GenzaiID", IIf(lblGenzaiID.Text = "", 0, Val(lblGenzaiID.Text)))
                ' Must stay last: it fills the final marker, which is the HouseNo value in the
                ' INSERT and the WHERE key in the UPDATE.
                .AddWithValue("@HouseNo", CLng(txtHouseNo.Text))
            End With

            ' The shared connection is opened only for this one statement and closed again in
            ' Finally.
            objOleDbconnection.Open()
            cmd.ExecuteNonQuery()
            ' Reached only after the statement ran without an exception; this is the single path
            ' that returns False.
            RegisterBelcho3 = False

        Catch ex As Exception
            ' Any database or conversion error is shown here, and the function returns True so the
            ' caller treats the save as not done.
            MessageBox.Show(ex.Message, "登録処理", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The connection is closed on success and on failure but not disposed, so the next
            ' save can open it again.
            If Not objOleDbconnection Is Nothing Then objOleDbconnection.Close()
            If Not cmd Is Nothing Then cmd.Dispose()
        End Try

    End Function

    '金額欄の値（空は0）
    Private Shared Function NumberValue(ByVal objValue As Object) As Object
        ' Nothing, or a value whose text is empty, gives 0. Anything else passes through
        ' unchanged, so 1500 stays 1500.
        If objValue Is Nothing OrElse objValue.ToString = "" Then Return 0
        Return objValue
    End Function

    '年号・誕生年（和暦）・月・日から誕生日を求める。未入力は DBNull
    Private Function BirthDayValue() As Object
        ' Holds the western year just before the chosen era's year 1.
        Dim intFirstYear As Integer
        ' If any of the three parts is blank there is no birthday: DBNull is returned and the
        ' column is stored empty.
        If txtBYear.Text = "" Or txtBMonth.Text = "" Or txtBDay.Text = "" Then Return DBNull.Value
        ' The year before each era's first year, as clsHoshi.ComputeFirstYear gives it.
        Select Case cmbJapanYear.Text
            Case "明治"
                intFirstYear = 1867
            Case "大正"
                intFirstYear = 1911
            Case "昭和"
                intFirstYear = 1925
            Case "平成"
                intFirstYear = 1988
            Case "令和"
                intFirstYear = 2018
            ' Era text that matches none of the cases gives DBNull, even when year, month and day
            ' are all filled in.
            Case Else
                Return DBNull.Value
        End Select
        ' DateSerial rolls out-of-range parts over, so month 13 of 1975 becomes January 1976. CInt
        ' throws on non-numeric text.
        Return DateSerial(intFirstYear + CInt(txtBYear.Text), CInt(txtBMonth.Text), CInt(txtBDay.Text))
    End Function
#End Region

#Region " RegisterGenzaiSet "
    ''' <summary>
    ''' Writes the householder's own details (name, birthday, sex, address) to the Genzai row
    ''' lblGenzaiID names (blnUpdate True), or to a new Genzai row under the next ID, which is then
    ''' shown in lblGenzaiID (blnUpdate False).
    ''' </summary>
    Private Sub RegisterGenzaiSet(ByVal blnUpdate As Boolean)
        ' Starts as Nothing so Finally only disposes a command that was actually created.
        Dim cmd As OleDbCommand = Nothing
        ' Computed once and reused for the BirthDay value and for the western year saved in
        ' BirthNen.
        Dim objBirthDay As Object = BirthDayValue()

        Try
            ' The shared Genzai connection is built only when it has not been set up or has no
            ' data source yet; otherwise the existing one is reused.
            If Module1.GOleDbconnection Is Nothing OrElse Module1.GOleDbconnection.DataSource = "" Then
                SetOleDbconnection.ConnectionText("Genzai")
            End If
            If blnUpdate Then
                cmd = New OleDbCommand("UPDATE Genzai SET HouseNo=?, FamilyName=?, Name=?, FamilyNameKana=?, NameKana=?, Setainushi=?, SectionCD=?, SectionName=?, BirthDay=?, Wareki=?, JapanYear=?, BirthNen=?, BirthTuki=?, BirthHi=?, Seibetsu=?, PostalCode=?, Address1=?, Address2=?, Telephone=?, PTelephone=? WHERE ID=?;", GOleDbconnection)
            Else
                ' The new ID is written into lblGenzaiID before the command is built, because @ID
                ' below reads it back from that label. This is the same label RegisterBelcho3
                ' stores as GenzaiID.
                lblGenzaiID.Text = FormInitGenzaiNo()
                cmd = New OleDbCommand("INSERT INTO Genzai (HouseNo, FamilyName, Name, FamilyNameKana, NameKana, Setainushi, SectionCD, SectionName, BirthDay, Wareki, JapanYear, BirthNen, BirthTuki, BirthHi, Seibetsu, PostalCode, Address1, Address2, Telephone, PTelephone, ID) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?);", GOleDbconnection)
            End If
            ' Both statements list ID last, so this one parameter sequence serves the UPDATE and
            ' the INSERT.
            With cmd.Parameters
                .AddWithValue("@HouseNo", CLng(txtHouseNo.Text))
                .AddWithValue("@FamilyName", txtFamilyName.Text)
                .AddWithValue("@Name", txtName.Text)
                .AddWithValue("@FamilyNameKana", txtFamilyNameKana.Text)
                .AddWithValue("@NameKana", txtNameKana.Text)
                .AddWithValue("@Setainushi", txtFamilyName.Text + "　" + txtName.Text)
                .AddWithValue("@SectionCD", IIf(lblSectionCD.Text = "", 0, Val(lblSectionCD.Text)))
                .AddWithValue("@SectionName", txtSectionName.Text)
                .AddWithValue("@BirthDay", objBirthDay)
                .AddWithValue("@Wareki", cmbJapanYear.Text)
                ' Stores the era year as typed, or 0 when it is not numeric.
                .AddWithValue("@JapanYear", IIf(IsNumeric(txtBYear.Text), Val(txtBYear.Text), 0))
                ' Uses If rather than IIf so Year is only called on a real date. A birthday of 昭和
                ' 50 stores 1975; no birthday stores 0.
                .AddWithValue("@BirthNen", If(objBirthDay Is DBNull.Value, 0, Year(objBirthDay)))
                .AddWithValue("@BirthTuki", IIf(IsNumeric(txtBMonth.Text), Val(txtBMonth.Text), 0))
                .AddWithValue("@BirthHi", IIf(IsNumeric(txtBDay.Text), Val(txtBDay.Text), 0))
                .AddWithValue("@Seibetsu", If(chklstSex.CheckedItems.Count = 0, "", chklstSex.CheckedItems(0).ToString))
                .AddWithValue("@PostalCode", txtPostalCode.Text)
                .AddWithValue("@Address1", txtAddress1.Text)
                .AddWithValue("@Address2", txtAddress2.Text)
                .AddWithValue("@Telephone", txtTelephone.Text)
                .AddWithValue("@PTelephone", txtPTelephone.Text)
                ' In update mode lblGenzaiID must already hold a numeric ID. Empty text makes CLng
                ' throw, and the message below is shown.
                .AddWithValue("@ID", CLng(lblGenzaiID.Text))
            End With
            ' Opened only for this statement and closed in Finally on every path through the Try.
            GOleDbconnection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are reported with their own caption, and the caller gets no result to check.
            MessageBox.Show(ex.Message, "世帯主個人情報を変更_Genzai", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If Not GOleDbconnection Is Nothing Then GOleDbconnection.Close()
            If Not cmd Is Nothing Then cmd.Dispose()
        End Try
    End Sub
#End Region

#Region "EnterKey"
    ''' <summary>
    ''' Enter acts like Tab for the controls listed in Handles. A control added to the form moves on
    ''' with Enter only if it is added here too.
    ''' </summary>
    Private Sub EnterKey_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkProcessingFg.KeyPress, chklstSex.KeyPress, cmbAccountType.KeyPress, cmbJapanYear.KeyPress, cmbProcessType.KeyPress, dtApplicationDate.KeyPress, dtIssueDate.KeyPress, numAcreFee.KeyPress, numAcreFee2.KeyPress, numAcreFee3.KeyPress, numAcreFee4.KeyPress, numAmountCharge.KeyPress, numKingaku1.KeyPress, numKingaku2.KeyPress, numTeraFee.KeyPress, txtAccountNo.KeyPress, txtAcreLine.KeyPress, txtAcreName.KeyPress, txtAcreNo.KeyPress, txtAddress1.KeyPress, txtAddress2.KeyPress, txtAssortment.KeyPress, txtBDay.KeyPress, txtBMonth.KeyPress, txtBYear.KeyPress, txtBankName.KeyPress, txtBankNameKana.KeyPress, txtBankNo.KeyPress, txtBikou1.KeyPress, txtBikou2.KeyPress, txtBikou3.KeyPress, txtBikou4.KeyPress, txtBikou5.KeyPress, txtBranchNameKana.KeyPress, txtBranchNo.KeyPress, txtCompanyAddress1.KeyPress, txtCompanyAddress2.KeyPress, txtCompanyFax.KeyPress, txtCompanyPostalCode.KeyPress, txtCompanyTelephone.KeyPress, txtFamilyName.KeyPress, txtFamilyNameKana.KeyPress, txtFax.KeyPress, txtJyunjyo.KeyPress, txtMailAddress.KeyPress, txtMapUrl.KeyPress, txtName.KeyPress, txtNameKana.KeyPress, txtPTelephone.KeyPress, txtPostalCode.KeyPress, txtRenmei1.KeyPress, txtRenmei2.KeyPress, txtRenmei3.KeyPress, txtRenmei4.KeyPress, txtRequestDate.KeyPress, txtTelephone.KeyPress, txtTeraShubetu.KeyPress, txtYagou.KeyPress, txtYakushoku1.KeyPress, txtYakushoku2.KeyPress, txtYakushoku3.KeyPress
        'エンターキーが押されたら
        If e.KeyChar = ChrW(13) Then
            '例外を発生させないようにする
            e.Handled = True
            'タブ順で次の項目へフォーカスの移動
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
#End Region

End Class
