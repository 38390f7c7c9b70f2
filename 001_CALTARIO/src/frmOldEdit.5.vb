' Clears and fills the input form for one record of the Old table, for both a new entry and an
' edit. FormInitClear resets every text box, check box, date control, the ten-slot control arrays
' and the sex list, then re-enables fields and reloads the family-relation data. FormInit clears,
' may copy household data when opened from frmBelcho2, then updates the picture labels.
' FormInitEdit clears, reads one Old row joined to Believer by HouseNo through the shared
' objOleDbconnection, copies each column into its control and closes that connection. It then
' updates the picture labels from the loaded house number and may reset the bronze-statue check
' boxes.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class frmOldEdit
	Inherits System.Windows.Forms.Form
#Region "フォームイニシャライズ 字名、記録"

    '初期処理（新規・Edit 共通）：入力欄をすべて空にする
    Private Sub FormInitClear()

        ' Clearing every control first means FormInitEdit only has to assign the columns it reads:
        ' a row with no match, or a load that stops early, leaves the rest of the form in this
        ' empty state.
        txtID.Text = ""
        txtAcreLine.Text = ""
        txtAcreName.Text = ""
        txtAcreNo.Text = ""
        txtBelieverNameKana.Text = ""
        txtBelieverName.Text = ""
        txtBuddhistName.Text = ""
        txtBuddhistNameKana.Text = ""
        txtCharnelSpace.Text = ""
        txtDay.Text = ""
        txtDeathAge.Text = ""
        txtDonorName.Text = ""
        txtEver.Text = ""
        txtFamilyName.Text = ""
        txtHholderName.Text = ""
        txtHouseNo.Text = ""
        txtJapanYear.Text = ""
        txtMemo.Text = ""
        txtMemo2.Text = ""
        txtMonth.Text = ""
        txtSectionCD.Text = ""
        txtSectionName.Text = ""
        txtSectionNameOld.Text = ""
        txtSeireki.Text = ""
        txtWeek0.Text = ""
        txtYear1.Text = ""
        txtYear100.Text = ""
        txtYear13.Text = ""
        txtYear17.Text = ""
        txtYear23.Text = ""
        txtYear25.Text = ""
        txtYear27.Text = ""
        txtYear3.Text = ""
        txtYear130.Text = ""
        txtYear31.Text = ""
        txtYear33.Text = ""
        txtYear37.Text = ""
        txtYear43.Text = ""
        txtYear47.Text = ""
        txtYear50.Text = ""
        txtYear60.Text = ""
        txtYear61.Text = ""
        txtYear7.Text = ""
        txtYear70.Text = ""
        txtYear80.Text = ""
        txtYear90.Text = ""
        txtYear40.Text = ""
        txtYear66.Text = ""
        txtYear75.Text = ""
        txtYear49.Text = ""
        txtYear21.Text = ""
        txtYear55.Text = ""
        txtZokugara.Text = ""
        txtMemo3.Text = ""

        ' Labels such as lblAcreCD and lblEverID hold keys read from the row rather than typed, so
        ' they are cleared here too; otherwise a key from an earlier record could stay on screen.
        CB10.Checked = False
        lblAcreCD.Text = ""
        lblGenzaiID.Text = ""
        lblBirthday.Text = ""

        txtTeraShubetu.Text = ""
        txtKakoSuu1.Text = ""
        txtKakoSuu2.Text = ""
        txtKakoSuu3.Text = ""
        txtKakoMoji1.Text = ""
        txtKakoMoji2.Text = ""
        txtKakoMoji3.Text = ""
        ckKakoKubun1.Checked = False
        ckKakoKubun2.Checked = False
        ckKakoKubun3.Checked = False
        txtBYear.Text = ""
        txtBMonth.Text = ""
        txtBDay.Text = ""
        lblBYear.Text = ""
        ' Puts the era combo back on its first entry; FormInitEdit later sets it from BirthWareki.
        cmbJapanYear.SelectedIndex = 0
        ' The date controls are set to Nothing so that FormInitEdit only has to give them a value
        ' when the stored date column is non-empty.
        dtSougiDate.Value = Nothing
        txtSougiDoshi.Text = ""
        txtSougiKiroku.Text = ""
        txtSougiMemo.Text = ""
        txtSougiPlace.Text = ""
        txtSougiTeraName.Text = ""
        dtCharnelDate.Value = Nothing

        lblFamilyName.Text = ""
        lblEverID.Text = ""
        ckKakoKubun4.Checked = False
        chkNenki1.Checked = False
        chkNenki100.Checked = False
        chkNenki13.Checked = False
        chkNenki17.Checked = False
        chkNenki21.Checked = False
        chkNenki23.Checked = False
        chkNenki25.Checked = False
        chkNenki27.Checked = False
        chkNenki3.Checked = False
        chkNenki31.Checked = False
        chkNenki33.Checked = False
        chkNenki37.Checked = False
        chkNenki40.Checked = False
        chkNenki43.Checked = False
        chkNenki47.Checked = False
        chkNenki49.Checked = False
        chkNenki50.Checked = False
        chkNenki60.Checked = False
        chkNenki61.Checked = False
        chkNenki66.Checked = False
        chkNenki7.Checked = False
        chkNenki70.Checked = False
        chkNenki75.Checked = False
        chkNenki80.Checked = False
        chkNenki90.Checked = False
        chkNenki55.Checked = False
        txtPlat.Text = ""

        dtBuddhistNameReceiptDate.Value = Nothing
        chkUndefinedDeathDateFg.Checked = False

        ' The ten-slot control arrays txtUseDay, txtUseWeek, ckScheduleKB and lblChuuinYear are
        ' walked by index 0 to 9, so each must hold at least ten controls.
        For intLoop As Integer = 0 To 9
            txtUseDay(intLoop).Text = ""
            txtUseWeek(intLoop).Text = ""
            ckScheduleKB(intLoop).Checked = False
            lblChuuinYear(intLoop).Text = ""
        Next intLoop

        ' The sex list has three items, indexes 0, 1 and 2, which FormInitEdit checks for 男, 女 and
        ' 不明; all are unchecked so at most one is set after a load.
        For intLoop As Integer = 0 To 2
            chklstSex.SetItemChecked(intLoop, False)
        Next intLoop
        ' Enabling and hiding run after the values are cleared, and the family-relation data is
        ' reloaded last, so each new record starts from the same control state.
        TextEnabledSet()
        lstZokugara.Visible = False

        FormInitFamilyRelationDataSet()

    End Sub

    '新規登録：入力欄を空にし、写真の有無を表示する
    Private Sub FormInit()
        ' New entry: the same clearing as an edit, with no database read.
        FormInitClear()
        ' A new record opened from the household screen (frmBelcho2) is that household's, as 選択 fills it.
        If FormName2 = "frmBelcho2" Then frmSearchHome.CopyHouseholdOf(Me, "frmOldEdit", ID)
        ' The picture labels are worked out from txtHouseNo, so this must run after the clearing
        ' and after any household copy above.
        FormInitPicData()
    End Sub

    ''' <summary>
    ''' Edit entry: loads one Old record into the form, or leaves it cleared if no row matches.
    ''' </summary>
    Private Sub FormInitEdit()

        FormInitClear()

        ' When FormName is frmBelcho2 the record key comes from SearchMstNo, otherwise from ID;
        ' FormInit checks FormName2 instead.
        If FormName = "frmBelcho2" Then
            ' The LEFT JOIN keeps the Old row even when no Believer row has its HouseNo; Myouji
            ' and Name are then NULL and come out as empty strings through ToString.
            SelectText = "SELECT Old.*, Believer.FamilyName as Myouji, Believer.Name FROM Old LEFT JOIN Believer ON Old.HouseNo = Believer.HouseNo WHERE Old.ID=" & SearchMstNo & ""
        Else
            SelectText = "SELECT Old.*, Believer.FamilyName as Myouji, Believer.Name FROM Old LEFT JOIN Believer ON Old.HouseNo = Believer.HouseNo WHERE Old.ID=" & ID & ""
        End If
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As New DataSet()
        Try
            ' The adapter uses the shared connection; the Finally block closes it whether or not
            ' the load succeeded.
            da = New OleDb.OleDbDataAdapter(SelectText, objOleDbconnection)
            da.Fill(ds, "OLD")
            ' With zero rows every control keeps its cleared value and no message is shown.
            If ds.Tables("OLD").DefaultView.Count <> 0 Then
                txtID.Text = ds.Tables("OLD").DefaultView(0).Item("ID").ToString
                lblAcreCD.Text = ds.Tables("OLD").DefaultView(0).Item("AcreCD").ToString
                txtAcreLine.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("AcreLine").ToString)
                txtAcreName.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("AcreName").ToString)
                txtAcreNo.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("AcreNo").ToString)
                txtBelieverName.Text = ds.Tables("OLD").DefaultView(0).Item("BelieverName").ToString
                txtBelieverNameKana.Text = ds.Tables("OLD").DefaultView(0).Item("BelieverNameKana").ToString
                txtBuddhistName.Text = ds.Tables("OLD").DefaultView(0).Item("BuddhistName").ToString
                txtBuddhistNameKana.Text = ds.Tables("OLD").DefaultView(0).Item("BuddhistNameKana").ToString
                txtCharnelSpace.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("CharnelSpace").ToString)
                ' DeathAge holds codes as well as ages: -1 shows 不明, -2 shows 当, -3 shows blank,
                ' and any other value, for example 82, is shown as it is.
                Select Case ds.Tables("OLD").DefaultView(0).Item("DeathAge").ToString
                    Case "-1"
                        txtDeathAge.Text = "不明"
                    Case "-2"
                        txtDeathAge.Text = "当"
                    Case "-3"
                        txtDeathAge.Text = ""
                    Case Else
                        txtDeathAge.Text = ds.Tables("OLD").DefaultView(0).Item("DeathAge").ToString
                End Select
                txtDonorName.Text = ds.Tables("OLD").DefaultView(0).Item("DonorName").ToString
                txtEver.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("Ever").ToString)
                txtFamilyName.Text = ds.Tables("OLD").DefaultView(0).Item("FamilyName").ToString
                ' A stored HouseNo of 0 is shown as blank, so the field reads as "no household"
                ' rather than as the number 0.
                txtHouseNo.Text = IIf(ds.Tables("OLD").DefaultView(0).Item("HouseNo").ToString = "0", "", ds.Tables("OLD").DefaultView(0).Item("HouseNo").ToString).ToString
                txtJapanYear.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("JapanYear").ToString)
                txtMemo.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("Memo1").ToString)
                txtMemo2.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("Memo2").ToString)
                ' Seireki, Tuki and Hi each fall back on their own to DeathDate when stored as 0.
                ' For example, Seireki 0, Tuki 0, Hi 5 and DeathDate 1987-03-15 give 1987, 3 and
                ' 5. A 0 with an empty DeathDate leaves the field blank.
                If ds.Tables("OLD").DefaultView(0).Item("Seireki").ToString = "0" Then
                    If ds.Tables("OLD").DefaultView(0).Item("DeathDate").ToString <> "" Then txtSeireki.Text = CDate(ds.Tables("OLD").DefaultView(0).Item("DeathDate")).Year
                Else
                    txtSeireki.Text = ds.Tables("OLD").DefaultView(0).Item("Seireki").ToString
                End If
                If ds.Tables("OLD").DefaultView(0).Item("Tuki").ToString = "0" Then
                    If ds.Tables("OLD").DefaultView(0).Item("DeathDate").ToString <> "" Then txtMonth.Text = CDate(ds.Tables("OLD").DefaultView(0).Item("DeathDate")).Month
                Else
                    txtMonth.Text = ds.Tables("OLD").DefaultView(0).Item("Tuki").ToString
                End If
                If ds.Tables("OLD").DefaultView(0).Item("Hi").ToString = "0" Then
                    If ds.Tables("OLD").DefaultView(0).Item("DeathDate").ToString <> "" Then txtDay.Text = CDate(ds.Tables("OLD").DefaultView(0).Item("DeathDate")).Day
                Else
                    txtDay.Text = ds.Tables("OLD").DefaultView(0).Item("Hi").ToString
                End If
                ' SectionCD 0 is shown as blank, the same as HouseNo.
                txtSectionCD.Text = IIf(ds.Tables("OLD").DefaultView(0).Item("SectionCD").ToString = "0", "", ds.Tables("OLD").DefaultView(0).Item("SectionCD").ToString).ToString
                txtSectionName.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("SectionName").ToString)
                txtSectionNameOld.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("SectionNameOld").ToString)
                txtZokugara.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("Zokugara").ToString)
                txtMemo3.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("Memo3").ToString)
                ' Name comes from the joined Believer row, so the householder shown is whoever
                ' holds this HouseNo now.
                txtHholderName.Text = ds.Tables("OLD").DefaultView(0).Item("Name").ToString
                ' Boolean.Parse accepts only True or False text. A NULL flag gives an empty
                ' string, which throws into the outer Catch: the error text is shown and every
                ' control after the failing one keeps its cleared value.
                ckPostFg.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("PostFG").ToString)
                txtTeraShubetu.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("TeraShubetu").ToString)
                txtKakoSuu1.Text = ds.Tables("OLD").DefaultView(0).Item("Suu1").ToString
                txtKakoSuu2.Text = ds.Tables("OLD").DefaultView(0).Item("Suu2").ToString
                txtKakoSuu3.Text = ds.Tables("OLD").DefaultView(0).Item("Suu3").ToString
                txtKakoMoji1.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("Moji1").ToString)
                txtKakoMoji2.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("Moji2").ToString)
                txtKakoMoji3.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("Moji3").ToString)
                ckKakoKubun1.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Kubun1").ToString)
                ckKakoKubun2.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Kubun2").ToString)
                ckKakoKubun3.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Kubun3").ToString)
                ' Birth day, month and Japanese-calendar year use 0 to mean "not entered" and are
                ' shown blank.
                txtBDay.Text = IIf(ds.Tables("OLD").DefaultView(0).Item("BirthHi").ToString = "0", "", ds.Tables("OLD").DefaultView(0).Item("BirthHi").ToString)
                txtBMonth.Text = IIf(ds.Tables("OLD").DefaultView(0).Item("BirthTuki").ToString = "0", "", ds.Tables("OLD").DefaultView(0).Item("BirthTuki").ToString)
                ' This has its own Try, so a failure while choosing the era does not stop the rest
                ' of the row from loading; the combo then keeps the first entry set during
                ' clearing.
                Try
                    cmbJapanYear.SelectedItem = Trim(ds.Tables("OLD").DefaultView(0).Item("BirthWareki").ToString)
                Catch ex As Exception

                End Try
                txtBYear.Text = IIf(ds.Tables("OLD").DefaultView(0).Item("BirthJapanYear").ToString = "0", "", ds.Tables("OLD").DefaultView(0).Item("BirthJapanYear").ToString)
                ' BirthNen goes into a label, not a text box, and like the other birth parts it is
                ' blank when 0.
                lblBYear.Text = IIf(ds.Tables("OLD").DefaultView(0).Item("BirthNen").ToString = "0", "", ds.Tables("OLD").DefaultView(0).Item("BirthNen").ToString)
                ' Stored dates are parsed with the date control's own Parse only when the column
                ' is non-empty; otherwise the control stays at Nothing from the clearing.
                If ds.Tables("OLD").DefaultView(0).Item("SougiDate").ToString <> "" Then dtSougiDate.Value = GrapeCity.Win.Input.DateTimeEx.Parse(ds.Tables("OLD").DefaultView(0).Item("SougiDate").ToString)
                txtSougiDoshi.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("SougiDoshi").ToString)
                txtSougiKiroku.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("SougiKiroku").ToString)
                txtSougiMemo.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("SougiMemo").ToString)
                txtSougiPlace.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("SougiPlace").ToString)
                txtSougiTeraName.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("SougiTeraName").ToString)
                If ds.Tables("OLD").DefaultView(0).Item("CharnelDate").ToString <> "" Then dtCharnelDate.Value = GrapeCity.Win.Input.DateTimeEx.Parse(ds.Tables("OLD").DefaultView(0).Item("CharnelDate").ToString)
                ' Myouji is the alias for Believer.FamilyName, kept apart from Old.FamilyName,
                ' which went into txtFamilyName above.
                lblFamilyName.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("Myouji").ToString)
                lblEverID.Text = ds.Tables("OLD").DefaultView(0).Item("EverID").ToString
                ckKakoKubun4.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Kubun4").ToString)
                chkNenki1.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki1").ToString)
                chkNenki100.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki100").ToString)
                chkNenki13.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki13").ToString)
                chkNenki17.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki17").ToString)
                chkNenki21.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki21").ToString)
                chkNenki23.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki23").ToString)
                chkNenki25.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki25").ToString)
                chkNenki27.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki27").ToString)
                chkNenki3.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki3").ToString)
                chkNenki31.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki31").ToString)
                chkNenki33.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki33").ToString)
                chkNenki37.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki37").ToString)
                chkNenki40.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki40").ToString)
                chkNenki43.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki43").ToString)
                chkNenki47.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki47").ToString)
                chkNenki49.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki49").ToString)
                chkNenki50.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki50").ToString)
                chkNenki60.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki60").ToString)
                chkNenki61.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki61").ToString)
                chkNenki66.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki66").ToString)
                chkNenki7.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki7").ToString)
                chkNenki70.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki70").ToString)
                chkNenki75.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki75").ToString)
                chkNenki80.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki80").ToString)
                chkNenki90.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki90").ToString)
                chkNenki55.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("Nenki55").ToString)

                ' Only 男, 女 or 不明 check an item (indexes 0, 1, 2); any other value leaves all
                ' three unchecked.
                Select Case ds.Tables("OLD").DefaultView(0).Item("Sex").ToString
                    Case "男"
                        chklstSex.SetItemChecked(0, True)
                    Case "女"
                        chklstSex.SetItemChecked(1, True)
                    Case "不明"
                        chklstSex.SetItemChecked(2, True)
                End Select
                txtPlat.Text = Trim(ds.Tables("OLD").DefaultView(0).Item("Plat").ToString)
                If ds.Tables("OLD").DefaultView(0).Item("BuddhistNameReceiptDate").ToString <> "" Then dtBuddhistNameReceiptDate.Value = GrapeCity.Win.Input.DateTimeEx.Parse(ds.Tables("OLD").DefaultView(0).Item("BuddhistNameReceiptDate").ToString)
                chkUndefinedDeathDateFg.Checked = Boolean.Parse(ds.Tables("OLD").DefaultView(0).Item("UndefinedDeathDateFg").ToString)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The connection is closed here even though Fill may have opened it, so later code
            ' must not assume it is still open after this method.
            If Not objOleDbconnection Is Nothing Then objOleDbconnection.Close()
            da.Dispose()
            ds.Dispose()
        End Try

        ' Runs after the load so Picture_Save gets the loaded house number, with 0 already turned
        ' into blank, instead of the cleared value.
        FormInitPicData()

        'リロード時に青銅のチェック処理
        If Boolean.Parse(InitialValues.IniOld_InitialValues("BronzeStatuePrinting").ToString()) Then
            chkBonji1.Checked = False
            chkBonji2.Checked = False
            chkBonji3.Checked = False
            chkBonji4.Checked = False
            chkBonji5.Checked = False
            chkBonji6.Checked = False
            chkBonji7.Checked = False
            chkBonji8.Checked = True
            chkBonji9.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Sets the visibility of the two drawing labels from Picture_Save for image slots 1 and 2
    ''' under "Kako", keyed by the current house number. Any exception is swallowed and leaves both
    ''' labels as they were.
    ''' </summary>
    Private Sub FormInitPicData()
        '図面
        Try
            lblMapRegist1.Visible = InitialValues_Picture.Picture_Save(txtHouseNo.Text, 1, "Kako")
            lblMapRegist2.Visible = InitialValues_Picture.Picture_Save(txtHouseNo.Text, 2, "Kako")
        Catch ex As Exception

        End Try

    End Sub

#End Region
End Class
