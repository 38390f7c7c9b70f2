' Loads one Believer record into the editing controls of this form. FormInitEdit first calls
' FormInitClear to put the input controls back to blank defaults. It then picks the HouseNo to
' open from SearchMstNo or ID, depending on FormName2, and fills a DataSet through the shared
' objOleDbconnection. Row 0 is copied field by field into text boxes, check boxes, numeric, date
' and combo controls. FormInitPicData then sets four label visibilities from
' InitialValues_Picture.Picture_Save, keyed on the HouseNo just shown, and FormInitMaxID
' separately returns the largest HouseNo through CommandDataSet.FormInitRMaxID.
Imports System.Data.OleDb

Imports GrapeCity.Win.Input

Partial Public Class frmBelcho3
    Inherits System.Windows.Forms.Form

#Region " FormInitEdit "
    '初期処理（新規・Edit 共通）：入力欄を空にする
    Private Sub FormInitClear()

        ' Blanking the text boxes first means a record with an empty column shows an empty field,
        ' not the value left from the record shown before.
        txtAcreName.Text = ""
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        txtAssortment.Text = ""
        txtBDay.Text = ""
        txtBMonth.Text = ""
        txtBYear.Text = ""
        txtFamilyName.Text = ""
        txtFamilyNameKana.Text = ""
        txtFax.Text = ""
        txtHouseNo.Text = ""
        txtMemo3.Text = ""
        txtMemo1.Text = ""
        txtMemo2.Text = ""
        txtName.Text = ""
        txtNameKana.Text = ""
        txtPostalCode.Text = ""
        txtPTelephone.Text = ""
        txtSectionName.Text = ""
        txtTelephone.Text = ""

        lblAcreCD.Text = ""
        lblSectionCD.Text = ""

        chkKoumoku1.Checked = False
        chkKoumoku2.Checked = False
        chkKoumoku3.Checked = False
        chkKoumoku4.Checked = False
        chkKoumoku5.Checked = False
        chkKoumoku6.Checked = False

        txtYagou.Text = ""
        txtBikou1.Text = ""
        txtBikou2.Text = ""
        txtBikou3.Text = ""
        txtYakushoku1.Text = ""
        txtYakushoku2.Text = ""
        txtYakushoku3.Text = ""
        txtRenmei1.Text = ""
        txtRenmei2.Text = ""
        txtRenmei3.Text = ""
        txtRenmei4.Text = ""
        ckRHyouji1.Checked = False
        ckRHyouji2.Checked = False
        ckRHyouji3.Checked = False
        ckRHyouji4.Checked = False
        txtMailAddress.Text = ""
        txtMapUrl.Text = ""

        chkKoumoku7.Checked = False
        chkKoumoku8.Checked = False
        chkKoumoku9.Checked = False
        chkKoumoku10.Checked = False
        chkKoumoku11.Checked = False
        txtJyunjyo.Text = ""
        txtAcreLine.Text = ""
        txtAcreNo.Text = ""
        txtTeraShubetu.Text = ""

        ckPostFG.Checked = False
        lblGenzaiID.Text = ""
        ' The numeric controls go back to 0 because FormInitEdit assigns them only when the column
        ' is non-empty, so without this reset a previous record's amount would stay on screen.
        numAcreFee.Value = 0
        numTeraFee.Value = 0
        numKingaku1.Value = 0
        numKingaku2.Value = 0

        txtCompanyAddress1.Text = ""
        txtCompanyAddress2.Text = ""
        txtCompanyFax.Text = ""
        txtCompanyPostalCode.Text = ""
        txtCompanyTelephone.Text = ""
        txtLicenseNo.Text = ""

        txtPlat.Text = ""
        txtSacredGround.Text = ""
        txtFrontage1.Text = ""
        txtFrontage2.Text = ""
        txtAcreBikou1.Text = ""
        txtAcreBikou2.Text = ""
        txtAcreBikou3.Text = ""
        ' The date controls are set to Nothing so they show no date. FormInitEdit fills them only
        ' when the column has text.
        dtApplicationDate.Value = Nothing
        dtIssueDate.Value = Nothing
        numAcreFee2.Value = 0
        numAcreFee3.Value = 0
        numAcreFee4.Value = 0

        ' The first address-type option is the default. FormInitEdit switches to the second only
        ' when AtenaKB is "1".
        rdAtenaKB1.Checked = True
        rdAtenaKB2.Checked = False

        txtBankName.Text = ""
        txtBranchName.Text = ""
        ' Resetting by index needs each of these combo boxes to hold at least one item, since
        ' setting index 0 on an empty list throws.
        cmbAccountType.SelectedIndex = 0
        txtAccountNo.Text = ""
        txtAccountName.Text = ""
        numAmountCharge.Value = 0
        chkProcessingFg.Checked = False
        txtBankNo.Text = ""
        txtBranchNo.Text = ""
        cmbProcessType.SelectedIndex = 0
        txtBankNameKana.Text = ""
        txtBranchNameKana.Text = ""
        cmbHCalculationM.SelectedIndex = 0
        txtRequestDate.Text = ""
        txtBikou4.Text = ""
        txtBikou5.Text = ""
        chkKoumoku12.Checked = False
        chkKoumoku13.Checked = False
        chkKoumoku14.Checked = False
        chkKoumoku15.Checked = False

        ' The era combo is cleared through its text, not its index, so no era appears for a record
        ' without a birthday.
        cmbJapanYear.Text = ""

        ' Indexes 0 and 1 are the two entries FormInitEdit checks for "男" and "女", so the list
        ' must hold at least two items.
        For i As Integer = 0 To 1
            chklstSex.SetItemChecked(i, False)
        Next
    End Sub

    '初期処理（Edit)
    Private Sub FormInitEdit()

        Dim daBelcho As OleDbDataAdapter
        Dim dsBelcho As DataSet
        Dim SexSign As String
        Dim OpenKeiriID As Long


        ' Clearing runs before the query, so a HouseNo with no matching row leaves a blank form
        ' and not the previous record.
        FormInitClear()

        'SQL文の生成 
        Select Case FormName2
            ' Only frmOldEdit and frmGenzaiEdit take the key from SearchMstNo. Any other
            ' FormName2, including an unset one, falls through to ID.
            Case "frmOldEdit", "frmGenzaiEdit"
                OpenKeiriID = SearchMstNo
            Case Else
                OpenKeiriID = ID
        End Select

        Try
            ' OpenKeiriID is a Long, so the text joined into the query is a plain number; for
            ' example 125 gives "SELECT * FROM Believer WHERE HouseNo = 125".
            daBelcho = _
                New OleDbDataAdapter("SELECT * FROM Believer WHERE HouseNo = " & OpenKeiriID & "", objOleDbconnection)

            dsBelcho = New DataSet
            ' Fill opens objOleDbconnection itself when it is closed and returns it to that state.
            ' The Finally block below closes it in any case.
            daBelcho.Fill(dsBelcho, "Believer")

            ' Only the first row of the default view is read, so if several rows share the HouseNo
            ' the rest are ignored. With no row at all the cleared values from FormInitClear
            ' remain.
            If dsBelcho.Tables("Believer").DefaultView.Count <> 0 Then

                txtAcreName.Text = dsBelcho.Tables("Believer").DefaultView(0)("AcreName").ToString
                txtAddress1.Text = dsBelcho.Tables("Believer").DefaultView(0)("Address1").ToString

                txtAddress2.Text = dsBelcho.Tables("Believer").DefaultView(0)("Address2").ToString
                txtAssortment.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Assortment").ToString)

                ' A DBNull birthday turns into "" through ToString, so a record without one leaves
                ' day, month, year and era blank.
                If dsBelcho.Tables("Believer").DefaultView(0)("Birthday").ToString <> "" Then
                    ' The "dd" and "MM" formats give two-digit values; a birthday of 1975/03/07
                    ' gives "07" for the day and "03" for the month.
                    txtBDay.Text = Format(dsBelcho.Tables("Believer").DefaultView(0)("Birthday"), "dd")
                    txtBMonth.Text = Format(dsBelcho.Tables("Believer").DefaultView(0)("Birthday"), "MM")
                    dtBirthDate.Value = DateTimeEx.Parse(dsBelcho.Tables("Believer").DefaultView(0)("Birthday").ToString)
                    ' The year text is taken from dtBirthDate's own display, not computed from the
                    ' date. Three characters starting at position 3 are trimmed and stripped of 年,
                    ' so this depends on the display format set on that control putting the era
                    ' year there.
                    txtBYear.Text = Replace(Trim(Mid(dtBirthDate.DisplayText, 3, 3)), "年", "")

                    '生年月日から和暦を表示
                    Dim SelectedDate As Date = CDate(dsBelcho.Tables("Believer").DefaultView(0)("Birthday"))

                    '選択された日付に該当する年号を取得
                    If (SelectedDate >= CDate("1868/10/23")) AndAlso _
                       (SelectedDate <= CDate("1912/07/29")) Then
                        ' The era ranges are inclusive and each one starts the day after the
                        ' previous one ends. Dates before 1868/10/23 match no branch and leave
                        ' cmbJapanYear blank, as FormInitClear set it.
                        cmbJapanYear.Text = "明治"
                    ElseIf (SelectedDate >= CDate("1912/07/30")) AndAlso _
                           (SelectedDate <= CDate("1926/12/24")) Then
                        cmbJapanYear.Text = "大正"
                    ElseIf (SelectedDate >= CDate("1926/12/25")) AndAlso
                           (SelectedDate <= CDate("1989/01/07")) Then
                        cmbJapanYear.Text = "昭和"
                    ElseIf (SelectedDate >= CDate("1989/01/08")) AndAlso
                           (SelectedDate <= CDate("2019/04/30")) Then
                        cmbJapanYear.Text = "平成"
                    ElseIf (SelectedDate >= CDate("2019/05/01")) Then
                        ' The last branch has no upper bound; 2019/04/30 falls into the previous
                        ' branch, and 2019/05/01 or any later date lands here.
                        cmbJapanYear.Text = "令和"
                    End If

                End If

                txtFamilyName.Text = dsBelcho.Tables("Believer").DefaultView(0)("FamilyName").ToString
                txtFamilyNameKana.Text = dsBelcho.Tables("Believer").DefaultView(0)("FamilyNameKana").ToString
                txtFax.Text = dsBelcho.Tables("Believer").DefaultView(0)("Fax").ToString
                ' txtHouseNo now holds the loaded key, and FormInitPicData reads it after this
                ' method finishes.
                txtHouseNo.Text = dsBelcho.Tables("Believer").DefaultView(0)("HouseNo").ToString
                txtMemo3.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Memo3").ToString)
                txtMemo1.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Memo1").ToString)
                txtMemo2.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Memo2").ToString)
                txtName.Text = dsBelcho.Tables("Believer").DefaultView(0)("Name").ToString
                txtNameKana.Text = dsBelcho.Tables("Believer").DefaultView(0)("NameKana").ToString
                txtPostalCode.Text = dsBelcho.Tables("Believer").DefaultView(0)("PostalCode").ToString
                txtPTelephone.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("PTelephone").ToString)
                txtSectionName.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("SectionName").ToString)
                txtTelephone.Text = dsBelcho.Tables("Believer").DefaultView(0)("Telephone").ToString

                ' A stored code of "0" is shown as an empty label; AcreCD 0 gives "", while 12
                ' gives "12". The same rule applies to SectionCD and, further down, GenzaiID.
                lblAcreCD.Text = IIf(dsBelcho.Tables("Believer").DefaultView(0)("AcreCD").ToString = "0", "", dsBelcho.Tables("Believer").DefaultView(0)("AcreCD").ToString).ToString
                lblSectionCD.Text = IIf(dsBelcho.Tables("Believer").DefaultView(0)("SectionCD").ToString = "0", "", dsBelcho.Tables("Believer").DefaultView(0)("SectionCD").ToString).ToString

                ' Only "男" and "女" check an entry. Any other value, including empty, leaves both
                ' entries unchecked as FormInitClear set them.
                SexSign = dsBelcho.Tables("Believer").DefaultView(0)("Sex").ToString
                Select Case SexSign
                    Case "男"
                        chklstSex.SetItemChecked(0, True)
                    Case "女"
                        chklstSex.SetItemChecked(1, True)
                End Select


                ' The Boolean columns are assigned through implicit conversion. A DBNull here
                ' throws, control jumps to the Catch, and every field below stays at its cleared
                ' value.
                chkKoumoku1.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku1")
                chkKoumoku2.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku2")
                chkKoumoku3.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku3")
                chkKoumoku4.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku4")
                chkKoumoku5.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku5")
                chkKoumoku6.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku6")

                txtYagou.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Yagou").ToString)
                txtBikou1.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Bikou1").ToString)
                txtBikou2.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Bikou2").ToString)
                txtBikou3.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Bikou3").ToString)
                txtYakushoku1.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Yakushoku1").ToString)
                txtYakushoku2.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Yakushoku2").ToString)
                txtYakushoku3.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Yakushoku3").ToString)

                ' The Jyunban1 column feeds the txtJyunjyo box; the names differ, so keep this
                ' pairing when renaming either side.
                txtJyunjyo.Text = dsBelcho.Tables("Believer").DefaultView(0)("Jyunban1").ToString

                txtRenmei1.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Renmei1").ToString)
                txtRenmei2.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Renmei2").ToString)
                txtRenmei3.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Renmei3").ToString)
                txtRenmei4.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Renmei4").ToString)

                ckRHyouji1.Checked = dsBelcho.Tables("Believer").DefaultView(0)("RenmeiKB1")
                ckRHyouji2.Checked = dsBelcho.Tables("Believer").DefaultView(0)("RenmeiKB2")
                ckRHyouji3.Checked = dsBelcho.Tables("Believer").DefaultView(0)("RenmeiKB3")
                ckRHyouji4.Checked = dsBelcho.Tables("Believer").DefaultView(0)("RenmeiKB4")

                txtAcreLine.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("AcreLine").ToString)
                txtAcreNo.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("AcreNo").ToString)
                txtTeraShubetu.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("TeraShubetu").ToString)
                txtMailAddress.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("MailAddress").ToString)
                txtMapUrl.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("MapUrl").ToString)

                chkKoumoku7.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku7")
                chkKoumoku8.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku8")
                chkKoumoku9.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku9")
                chkKoumoku10.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku10")
                chkKoumoku11.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku11")


                ckPostFG.Checked = dsBelcho.Tables("Believer").DefaultView(0)("PostFG")
                lblGenzaiID.Text = IIf(dsBelcho.Tables("Believer").DefaultView(0)("GenzaiID").ToString = "0", "", dsBelcho.Tables("Believer").DefaultView(0)("GenzaiID").ToString).ToString

                ' An amount is assigned only when the column is non-empty, and its text is
                ' converted implicitly to the control's value type. A null amount keeps the 0 from
                ' FormInitClear.
                If dsBelcho.Tables("Believer").DefaultView(0)("AcreFee").ToString <> "" Then numAcreFee.Value = dsBelcho.Tables("Believer").DefaultView(0)("AcreFee").ToString
                If dsBelcho.Tables("Believer").DefaultView(0)("TeraFee").ToString <> "" Then numTeraFee.Value = dsBelcho.Tables("Believer").DefaultView(0)("TeraFee").ToString
                If dsBelcho.Tables("Believer").DefaultView(0)("Kingaku1").ToString <> "" Then numKingaku1.Value = dsBelcho.Tables("Believer").DefaultView(0)("Kingaku1").ToString
                If dsBelcho.Tables("Believer").DefaultView(0)("Kingaku2").ToString <> "" Then numKingaku2.Value = dsBelcho.Tables("Believer").DefaultView(0)("Kingaku2").ToString

                txtCompanyAddress1.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("CompanyAddress1").ToString)
                txtCompanyAddress2.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("CompanyAddress2").ToString)
                txtCompanyFax.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("CompanyFax").ToString)
                txtCompanyPostalCode.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("CompanyPostalCode").ToString)
                txtCompanyTelephone.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("CompanyTelephone").ToString)
                txtLicenseNo.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("LicenseNo").ToString)

                txtPlat.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Plat").ToString)
                txtSacredGround.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("SacredGround").ToString)
                txtFrontage1.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Frontage1").ToString)
                txtFrontage2.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Frontage2").ToString)
                txtAcreBikou1.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("AcreBikou1").ToString)
                txtAcreBikou2.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("AcreBikou2").ToString)
                txtAcreBikou3.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("AcreBikou3").ToString)

                ' Dates are passed through their text form into DateTimeEx.Parse; a missing date
                ' keeps the empty value set in FormInitClear.
                If dsBelcho.Tables("Believer").DefaultView(0)("ApplicationDate").ToString <> "" Then dtApplicationDate.Value = DateTimeEx.Parse(dsBelcho.Tables("Believer").DefaultView(0)("ApplicationDate").ToString)
                If dsBelcho.Tables("Believer").DefaultView(0)("IssueDate").ToString <> "" Then dtIssueDate.Value = DateTimeEx.Parse(dsBelcho.Tables("Believer").DefaultView(0)("IssueDate").ToString)

                If dsBelcho.Tables("Believer").DefaultView(0)("AcreFee2").ToString <> "" Then numAcreFee2.Value = dsBelcho.Tables("Believer").DefaultView(0)("AcreFee2").ToString
                If dsBelcho.Tables("Believer").DefaultView(0)("AcreFee3").ToString <> "" Then numAcreFee3.Value = dsBelcho.Tables("Believer").DefaultView(0)("AcreFee3").ToString
                If dsBelcho.Tables("Believer").DefaultView(0)("AcreFee4").ToString <> "" Then numAcreFee4.Value = dsBelcho.Tables("Believer").DefaultView(0)("AcreFee4").ToString

                ' Only the exact text "1" selects the second option. Any other stored value, empty
                ' included, selects the first.
                If dsBelcho.Tables("Believer").DefaultView(0)("AtenaKB").ToString = "1" Then
                    rdAtenaKB1.Checked = False
                    rdAtenaKB2.Checked = True
                Else
                    rdAtenaKB1.Checked = True
                    rdAtenaKB2.Checked = False
                End If

                txtBankName.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("BankName").ToString)
                txtBranchName.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("BranchName").ToString)
                ' The account type is chosen by matching its text against the items. An empty
                ' value keeps the item at index 0 from FormInitClear.
                If Trim(dsBelcho.Tables("Believer").DefaultView(0)("AccountType").ToString) <> "" Then cmbAccountType.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("AccountType").ToString)
                txtAccountNo.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("AccountNo").ToString)
                txtAccountName.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("AccountName").ToString)
                If Trim(dsBelcho.Tables("Believer").DefaultView(0)("AmountCharge").ToString) <> "" Then numAmountCharge.Value = Trim(dsBelcho.Tables("Believer").DefaultView(0)("AmountCharge").ToString)
                chkProcessingFg.Checked = dsBelcho.Tables("Believer").DefaultView(0)("ProcessingFg")
                txtBankNo.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("BankNo").ToString)
                txtBranchNo.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("BranchNo").ToString)
                ' ProcessType is stored as a list index, so "2" selects the third item. The stored
                ' number must be within the item count or the assignment throws.
                If dsBelcho.Tables("Believer").DefaultView(0)("ProcessType").ToString <> "" Then cmbProcessType.SelectedIndex = Integer.Parse(dsBelcho.Tables("Believer").DefaultView(0)("ProcessType").ToString)

                txtBankNameKana.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("BankNameKana").ToString)
                txtBranchNameKana.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("BranchNameKana").ToString)

                ' HCalculationM follows the same index rule, except that an empty column
                ' explicitly falls back to the first item.
                If dsBelcho.Tables("Believer").DefaultView(0)("HCalculationM").ToString = "" Then
                    cmbHCalculationM.SelectedIndex = 0
                Else
                    cmbHCalculationM.SelectedIndex = Integer.Parse(dsBelcho.Tables("Believer").DefaultView(0)("HCalculationM").ToString)
                End If

                txtRequestDate.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("RequestDate").ToString)
                txtBikou4.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Bikou4").ToString)
                txtBikou5.Text = Trim(dsBelcho.Tables("Believer").DefaultView(0)("Bikou5").ToString)

                chkKoumoku12.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku12")
                chkKoumoku13.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku13")
                chkKoumoku14.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku14")
                chkKoumoku15.Checked = dsBelcho.Tables("Believer").DefaultView(0)("Koumoku15")

            End If


        Catch E As Exception

            ' Any error in the query or in a conversion shows only its message. Fields assigned
            ' before the failure stay filled, and FormInitPicData still runs afterwards.
            MessageBox.Show(E.Message)

        Finally

            ' The shared connection is closed whether or not the load succeeded, so later users of
            ' objOleDbconnection must open it again or let their adapter do so.
            If Not objOleDbconnection Is Nothing Then
                objOleDbconnection.Close()
            End If


            daBelcho.Dispose()
            dsBelcho.Dispose()

        End Try

        '画像初期処理
        FormInitPicData()
    End Sub

#End Region

#Region " FormInitData "

    ''' <summary>
    ''' An empty HouseNo is passed as "0". The second argument picks an image slot, and slots 4 and
    ''' 3 go to the third and fourth labels in that crossed order. Each label is shown only when the
    ''' call returns True. Errors are rethrown to the caller, and FormInitEdit does not catch them
    ''' around this call.
    ''' </summary>
    Private Sub FormInitPicData()
        '画像初期処理
        Try
            lblMapRegist1.Visible = InitialValues_Picture.Picture_Save(IIf(txtHouseNo.Text = "", "0", txtHouseNo.Text), 1, "Believer")
            lblMapRegist2.Visible = InitialValues_Picture.Picture_Save(IIf(txtHouseNo.Text = "", "0", txtHouseNo.Text), 2, "Believer")
            lblMapRegist3.Visible = InitialValues_Picture.Picture_Save(IIf(txtHouseNo.Text = "", "0", txtHouseNo.Text), 4, "Believer")
            lblMapRegist4.Visible = InitialValues_Picture.Picture_Save(IIf(txtHouseNo.Text = "", "0", txtHouseNo.Text), 3, "Believer")
        Catch E As Exception
            Throw E
        End Try
    End Sub
#End Region

#Region " FormInitMaxID "

    Private Function FormInitMaxID() As String

        Try
            ' The largest HouseNo in Believer is returned as text through ToString on whatever
            ' FormInitRMaxID gives back.
            FormInitMaxID = CommandDataSet.FormInitRMaxID("SELECT Max(HouseNo) AS TotalCount FROM Believer;", "Believer", "").ToString

        Catch E As Exception
            ' After an error the message is shown and the function returns Nothing, since no value
            ' was assigned to it.
            MessageBox.Show(E.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function
#End Region


End Class
