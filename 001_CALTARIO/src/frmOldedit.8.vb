' Holds the click handlers for the buttons and menu items of frmOldEdit. Most handlers pass data
' to another form through shared variables such as SearchMstName, SearchMstNo, FormName, BikouNo
' and the Owner* values. They set these before a modal ShowDialog(Me) and dispose the dialog once
' it returns. Other handlers fill or clear fields on the form, recompute memorial dates through
' MeinitiKeisan2 and AnniversaryOfTheDeathOfTheCalculation, open a Wikipedia article for a year,
' or delete the current row from the OLD table over the shared OleDb connection. Saving and
' printing go through RegisterOldEdit. EditLineFlg records whether closing the form should still
' ask to save, and KB or UpdateKB is raised depending on which form FormName2 names.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Text
Imports System.Web


Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The shared search values are assigned before ShowDialog so they are already set when
    ''' frmSearchMaster opens. Buttons 1–7 differ only in SearchMstNo/BikouNo and in which box gets
    ''' focus afterwards.
    ''' </summary>
    Private Sub btnBikou1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBikou1.Click
        SearchMstName = "Summary"
        SearchMstNo = 1
        FormName = "frmOldEdit"
        BikouFormID = 2
        BikouNo = 1

        ' ShowDialog blocks until the search form closes, so Dispose runs only after that form has
        ' finished using the shared values, and a new instance is created on each click.
        Dim frmSearchMaster As New frmSearchMaster
        frmSearchMaster.ShowDialog(Me)
        frmSearchMaster.Dispose()
    End Sub

    ''' <summary>
    ''' Same pattern as button 1, with SearchMstNo and BikouNo both set to 2.
    ''' </summary>
    Private Sub btnBikou2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBikou2.Click
        SearchMstName = "Summary"
        SearchMstNo = 2
        FormName = "frmOldEdit"
        BikouFormID = 2
        BikouNo = 2

        Dim frmSearchMaster As New frmSearchMaster
        frmSearchMaster.ShowDialog(Me)
        frmSearchMaster.Dispose()
    End Sub

    Private Sub btnBikou3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBikou3.Click
        SearchMstName = "Summary"
        SearchMstNo = 3
        FormName = "frmOldEdit"
        BikouFormID = 2
        BikouNo = 3


        Dim frmSearchMaster As New frmSearchMaster
        frmSearchMaster.ShowDialog(Me)
        frmSearchMaster.Dispose()

    End Sub

    Private Sub btnBikou4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBikou4.Click
        SearchMstName = "Summary"
        SearchMstNo = 4
        FormName = "frmOldEdit"
        BikouFormID = 2
        BikouNo = 4

        Dim frmSearchMaster As New frmSearchMaster
        frmSearchMaster.ShowDialog(Me)
        frmSearchMaster.Dispose()

        ' Buttons 4 to 7 move focus to a chosen box once the search form has closed. Buttons 1 to
        ' 3 set no focus.
        txtKakoMoji2.Focus()

    End Sub

    Private Sub btnBikou5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBikou5.Click
        SearchMstName = "Summary"
        SearchMstNo = 5
        FormName = "frmOldEdit"
        BikouFormID = 2
        BikouNo = 5

        Dim frmSearchMaster As New frmSearchMaster
        frmSearchMaster.ShowDialog(Me)
        frmSearchMaster.Dispose()

        txtKakoMoji3.Focus()

    End Sub

    Private Sub btnBikou6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBikou6.Click
        SearchMstName = "Summary"
        SearchMstNo = 6
        FormName = "frmOldEdit"
        BikouFormID = 2
        BikouNo = 6


        Dim frmSearchMaster As New frmSearchMaster
        frmSearchMaster.ShowDialog(Me)
        frmSearchMaster.Dispose()

        txtKakoSuu1.Focus()

    End Sub

    Private Sub btnBikou7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBikou7.Click
        SearchMstName = "Summary"
        SearchMstNo = 7
        FormName = "frmOldEdit"
        BikouFormID = 2
        BikouNo = 7


        Dim frmSearchMaster As New frmSearchMaster
        frmSearchMaster.ShowDialog(Me)
        frmSearchMaster.Dispose()

        txtSougiTeraName.Focus()

    End Sub
    ''' <summary>
    ''' Opens frmBelcho3 to edit the household. The house number box decides whether an existing
    ''' household is passed in.
    ''' </summary>
    Private Sub btnSetaiEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetaiEdit.Click


        ' Or is not short-circuit here, but both operands are plain comparisons, so that has no
        ' effect. An empty box and "0" are treated alike as no house, which matches the "0" that
        ' btnUnknownHouse writes.
        If (txtHouseNo.Text = "" Or txtHouseNo.Text = "0") Then
            SearchMstNo = 0
            UpdateKB_Believer = False
        Else
            ' With Option Strict Off the box text is converted implicitly to the type of
            ' SearchMstNo. For example, "15" becomes 15 together with UpdateKB_Believer = True.
            SearchMstNo = txtHouseNo.Text
            UpdateKB_Believer = True
        End If

        FormName = "frmOldEdit"
        FormName2 = "frmOldEdit"


        Dim frmBelcho3 As New frmBelcho3
        frmBelcho3.ShowDialog(Me)
        frmBelcho3.Dispose()

        ' Runs only after the modal frmBelcho3 has closed, so it sees whatever state that dialog
        ' left behind.
        ChangeBefore_ParishionerNameAcquisition()


    End Sub
    Private Sub btnEidaiType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEidaiType.Click

        ' Uses the same search form as the Bikou buttons, but with the "EidaiType" master and both
        ' numbers set to 0.
        SearchMstName = "EidaiType"
        SearchMstNo = 0
        FormName = "frmOldEdit"
        BikouFormID = 2
        BikouNo = 0


        Dim frmSearchMaster As New frmSearchMaster
        frmSearchMaster.ShowDialog(Me)
        frmSearchMaster.Dispose()

        txtKakoMoji1.Focus()

    End Sub
    Private Sub btnDeleteEver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteEver.Click

        ' Clears the displayed text and resets the hidden ID label to "0" together, so the two
        ' stay consistent.
        txtEver.Text = ""
        lblEverID.Text = "0"


    End Sub
    Private Sub btnSelectHuman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectHuman.Click

        ' OldNewBelieverNew, FormName and FormName3 are set before frmSearchHome opens so that
        ' form can read them.
        OldNewBelieverNew = False
        FormName = "frmOldEdit"
        FormName3 = "frmOldEdit"

        Dim frmSearchHome As New frmSearchHome
        frmSearchHome.ShowDialog(Me)
        frmSearchHome.Dispose()

        ' FormName3 holds "frmOldEdit" only while frmSearchHome is open. It is cleared again as
        ' soon as the dialog returns.
        FormName3 = ""
        ChangeBefore_ParishionerNameAcquisition()
        txtZokugara.Focus()

    End Sub
    Private Sub btnBuddhist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuddhist.Click
        ' The "Houdic" connection is opened just for frmKmake and closed right after it returns,
        ' so it is not held open for the rest of the form.
        Call SetOleDbconnection.ConnectionText("Houdic") 'Connect先の指定：Houdic
        Dim frmKmake As New frmKmake
        FormName = "frmOldEdit"
        frmKmake.ShowDialog(Me)
        frmKmake.Dispose()
        SetOleDbconnection.ConnectionClose("Houdic")


    End Sub
    ''' <summary>
    ''' Copies the current death-date fields into the shared Owner* values and raises fromFG before
    ''' frmSearchYear opens, so that form starts from the values already entered.
    ''' </summary>
    Private Sub btnSelectYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectYear.Click

        OwnerJapanYear = txtJapanYear.Text
        OwnerSeireki = txtSeireki.Text
        OwnerMonth = txtMonth.Text
        OwnerDay = txtDay.Text

        fromFG = True


        Dim frmSearchYear As New frmSearchYear
        frmSearchYear.ShowDialog(Me)
        frmSearchYear.Dispose()


        btnSelectHuman.Focus()
    End Sub
    Private Sub btnRelationshipReflects1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelationshipReflects1.Click

        ' Starts the relationship text with the holder's name plus "の". For example, holder name
        ' "A" gives "Aの". The list of relationship words is then shown for picking the rest.
        txtZokugara.Text = txtHholderName.Text & "の"
        lstZokugara.Visible = True
    End Sub

    Private Sub btnRelationshipReflects2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelationshipReflects2.Click
        txtZokugara.Text = txtDonorName.Text & "の"
        lstZokugara.Visible = True
    End Sub

    Private Sub btnBirthClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBirthClear.Click
        txtBDay.Text = ""
        txtBMonth.Text = ""
        txtBYear.Text = ""
        lblBirthday.Text = ""
        lblBYear.Text = ""

        ' Resets the era combo to its first entry. This needs the combo to hold at least one item,
        ' or setting SelectedIndex to 0 throws.
        cmbJapanYear.SelectedIndex = 0


    End Sub
    Private Sub btnHumei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHumei.Click

        ' Puts a fixed text into the age box in place of a number.
        txtDeathAge.Text = "不明"
    End Sub

    Private Sub btnTousai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTousai.Click

        txtDeathAge.Text = "当"
    End Sub

    Private Sub btnChuin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChuin.Click

        ' All three date boxes must be filled. CDate then parses "year/month/day". A value such as
        ' month 13 makes CDate throw, and no Try catches it in this handler.
        If txtSeireki.Text <> "" And txtMonth.Text <> "" And txtDay.Text <> "" Then
            ' The first nine numbers passed here are each one greater than those btnTaiya passes
            ' (6 against 5, up to 99 against 98), and the last argument is 0 here and 1 there.
            ' After this call the anniversary fields are recalculated from the same date.
            MeinitiKeisan2(CDate(txtSeireki.Text & "/" & txtMonth.Text & "/" & txtDay.Text), 6, 13, 20, 27, 34, 41, 48, 55, 99, 0)
            '命日の逆算
            AnniversaryOfTheDeathOfTheCalculation()

        End If
    End Sub
    Private Sub btnTaiya_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaiya.Click

        If txtSeireki.Text <> "" And txtMonth.Text <> "" And txtDay.Text <> "" Then
            ' Same as btnChuin except that each of the first nine numbers is one smaller and the
            ' last argument is 1.
            MeinitiKeisan2(CDate(txtSeireki.Text & "/" & txtMonth.Text & "/" & txtDay.Text), 5, 12, 19, 26, 33, 40, 47, 54, 98, 1)
            '命日の逆算
            AnniversaryOfTheDeathOfTheCalculation()

        End If
    End Sub
    ''' <summary>
    ''' Resets the checkboxes from the ini values. Boolean.Parse accepts only "True" or "False",
    ''' ignoring case and surrounding spaces. Any other value, such as "1", throws out of the
    ''' handler.
    ''' </summary>
    Private Sub btnAllsche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllsche.Click

        'ini関連
        If Boolean.Parse(IniChuuin_InitialValues("Day7boolean").ToString()) = True Then CB1.Checked = True Else CB1.Checked = False

        If Boolean.Parse(IniChuuin_InitialValues("Day27boolean").ToString()) = True Then CB2.Checked = True Else CB2.Checked = False

        If Boolean.Parse(IniChuuin_InitialValues("Day37boolean").ToString()) = True Then CB3.Checked = True Else CB3.Checked = False

        If Boolean.Parse(IniChuuin_InitialValues("Day47boolean").ToString()) = True Then CB4.Checked = True Else CB4.Checked = False

        ' The checkbox numbers do not follow the key order. Day57 maps to CB6, Day67 to CB7, Day77
        ' to CB8, Day87 to CB11, Day100 to CB9, and HGboolean to CB5.
        If Boolean.Parse(IniChuuin_InitialValues("Day57boolean").ToString()) = True Then CB6.Checked = True Else CB6.Checked = False

        If Boolean.Parse(IniChuuin_InitialValues("Day67boolean").ToString()) = True Then CB7.Checked = True Else CB7.Checked = False

        If Boolean.Parse(IniChuuin_InitialValues("Day77boolean").ToString()) = True Then CB8.Checked = True Else CB8.Checked = False

        If Boolean.Parse(IniChuuin_InitialValues("Day87boolean").ToString()) = True Then CB11.Checked = True Else CB11.Checked = False

        If Boolean.Parse(IniChuuin_InitialValues("Day100boolean").ToString()) = True Then CB9.Checked = True Else CB9.Checked = False

        If Boolean.Parse(IniChuuin_InitialValues("HGboolean").ToString()) = True Then CB5.Checked = True Else CB5.Checked = False

    End Sub
    ''' <summary>
    ''' Each chkN takes the value of the YearNboolean key with the same N, under the same
    ''' Boolean.Parse rule as btnAllsche.
    ''' </summary>
    Private Sub btnAllsche2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllsche2.Click
        'ini関連NenkiIni.ini
        If Boolean.Parse(IniNenki_InitialValues("Year1boolean").ToString()) = True Then chk1.Checked = True Else chk1.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year3boolean").ToString()) = True Then chk3.Checked = True Else chk3.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year7boolean").ToString()) = True Then chk7.Checked = True Else chk7.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year13boolean").ToString()) = True Then chk13.Checked = True Else chk13.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year17boolean").ToString()) = True Then chk17.Checked = True Else chk17.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year23boolean").ToString()) = True Then chk23.Checked = True Else chk23.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year25boolean").ToString()) = True Then chk25.Checked = True Else chk25.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year27boolean").ToString()) = True Then chk27.Checked = True Else chk27.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year33boolean").ToString()) = True Then chk33.Checked = True Else chk33.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year37boolean").ToString()) = True Then chk37.Checked = True Else chk37.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year43boolean").ToString()) = True Then chk43.Checked = True Else chk43.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year47boolean").ToString()) = True Then chk47.Checked = True Else chk47.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year50boolean").ToString()) = True Then chk50.Checked = True Else chk50.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year70boolean").ToString()) = True Then chk70.Checked = True Else chk70.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year100boolean").ToString()) = True Then chk100.Checked = True Else chk100.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year130boolean").ToString()) = True Then chk130.Checked = True Else chk130.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year60boolean").ToString()) = True Then chk60.Checked = True Else chk60.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year80boolean").ToString()) = True Then chk80.Checked = True Else chk80.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year90boolean").ToString()) = True Then chk90.Checked = True Else chk90.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year31boolean").ToString()) = True Then chk31.Checked = True Else chk31.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year61boolean").ToString()) = True Then chk61.Checked = True Else chk61.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year40boolean").ToString()) = True Then chk40.Checked = True Else chk40.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year66boolean").ToString()) = True Then chk66.Checked = True Else chk66.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year75boolean").ToString()) = True Then chk75.Checked = True Else chk75.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year49boolean").ToString()) = True Then chk49.Checked = True Else chk49.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year21boolean").ToString()) = True Then chk21.Checked = True Else chk21.Checked = False

        If Boolean.Parse(IniNenki_InitialValues("Year55boolean").ToString()) = True Then chk55.Checked = True Else chk55.Checked = False


    End Sub
    ''' <summary>
    ''' Clears the death date, the ten schedule rows and every yearly anniversary box. The chkN
    ''' checkboxes set by btnAllsche2 are left unchanged.
    ''' </summary>
    Private Sub btnDelMeinichi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelMeinichi.Click
        Dim i As Integer

        txtJapanYear.Text = ""
        txtSeireki.Text = ""
        txtMonth.Text = ""
        txtDay.Text = ""
        txtWeek0.Text = ""

        ' Runs over indexes 0 to 9, so txtUseDay, txtUseWeek and ckScheduleKB must each hold at
        ' least ten controls.
        For i = 0 To 9
            txtUseDay(i).Text = ""
            txtUseWeek(i).Text = ""
            ckScheduleKB(i).Checked = False
        Next i
        txtYear1.Text = ""
        txtYear100.Text = ""
        txtYear13.Text = ""
        txtYear17.Text = ""
        txtYear23.Text = ""
        txtYear25.Text = ""
        txtYear27.Text = ""
        txtYear3.Text = ""
        txtYear130.Text = ""
        txtYear33.Text = ""
        txtYear37.Text = ""
        txtYear43.Text = ""
        txtYear47.Text = ""
        txtYear50.Text = ""
        txtYear7.Text = ""
        txtYear70.Text = ""
        txtYear31.Text = ""
        txtYear60.Text = ""
        txtYear61.Text = ""
        txtYear80.Text = ""
        txtYear90.Text = ""
        txtYear31.Text = ""
        txtYear61.Text = ""
        txtYear40.Text = ""
        txtYear66.Text = ""
        txtYear75.Text = ""
        txtYear49.Text = ""
        txtYear21.Text = ""
        txtYear55.Text = ""

    End Sub
    Private Sub btnHistory1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory1.Click

        ' An empty or "0" Western year leaves the handler doing nothing.
        If txtSeireki.Text = "" Or txtSeireki.Text = "0" Then


        Else
            Dim Flags As Integer
            Dim EncodeText As String

            Try

                '接続チェック ※接続状態を返す
                If InternetGetConnectedState(Flags, 0) Then

                    'Webブラウザを起動・表示
                    EncodeText = txtSeireki.Text & "年"
                    ' The title "<year>年" is UTF-8 percent-encoded so the Japanese character
                    ' survives in the URL. For example, a year of 1950 gives "1950" followed by
                    ' %E5%B9%B4.
                    EncodeText = HttpUtility.UrlEncode(EncodeText, System.Text.Encoding.GetEncoding("UTF-8"))
                    ' Opens the page in the default browser. Any failure from Process.Start goes
                    ' to the Catch below and is shown as an error message.
                    System.Diagnostics.Process.Start("http://ja.wikipedia.org/wiki/" & EncodeText & "")

                Else
                    ' 接続されていない場合はメッセージを表示  
                    MessageBox.Show("インターネットに接続されていない為、表示できません。", _
                    "ウィキペディア表示", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End If

            Catch ex As Exception

                MessageBox.Show(ex.Message, "ウィキペディア表示", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If


    End Sub
    Private Sub btnHistory2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory2.Click

        ' Both the era text and the birth year must be present and the year must not be "0". The
        ' title is then the era name, the year and "年" joined together.
        If cmbJapanYear.Text = "" Or txtBYear.Text = "" Then
            Exit Sub
        ElseIf txtBYear.Text = "0" Then
            Exit Sub
        Else
            Dim Flags As Integer
            Dim EncodeText As String

            Try

                '接続チェック ※接続状態を返す
                If InternetGetConnectedState(Flags, 0) Then

                    'Webブラウザを起動・表示
                    EncodeText = cmbJapanYear.Text & txtBYear.Text & "年"
                    EncodeText = HttpUtility.UrlEncode(EncodeText, System.Text.Encoding.GetEncoding("UTF-8"))
                    System.Diagnostics.Process.Start("http://ja.wikipedia.org/wiki/" & EncodeText & "")

                Else
                    ' 接続されていない場合はメッセージを表示  
                    MessageBox.Show("インターネットに接続されていない為、表示できません。", _
                    "ウィキペディア表示", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End If

            Catch ex As Exception

                MessageBox.Show(ex.Message, "ウィキペディア表示", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If


    End Sub

    Private Sub btnUnknownHouse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnknownHouse.Click

        ' The confirmation text includes the CultType ini value. Only a Yes answer sets the house
        ' number to "0" and clears the name fields.
        If MessageBox.Show("家番号→0、" & IniBeliever_InitialValues("CultType").ToString() & "名→空白 にします。", "家不明・未確定", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
            txtHouseNo.Text = "0"
            txtFamilyName.Text = ""
            txtHholderName.Text = ""
            lblFamilyName.Text = ""

            txtDonorName.Focus()
        End If
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        ' Pattern 1 passes the "Chuuin" report keys. MenuItem10 passes the "Chuuin2" keys with
        ' pattern 2, and PrintChuuinSetUp chooses the print path from the report ID.
        PrintChuuinSetUp(IniSara_InitialValues("ReportIDChuuin").ToString(), IniSara_InitialValues("ReportAddressChuuin").ToString(), 1)
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        PrintChuuinSetUp(IniSara_InitialValues("ReportIDChuuin2").ToString(), IniSara_InitialValues("ReportAddressChuuin2").ToString(), 2)
    End Sub


    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        PrintNenki()
    End Sub


    Private Sub MenuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        ' EditLineFlg is raised before printing, as the register-and-print paths also do.
        EditLineFlg = True
        PrintChuuin("Pselect", 1)
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        EditLineFlg = True
        PrintChuuin("Pselect", 2)

    End Sub


    ''' <summary>
    ''' Deletes the current row from OLD after confirmation. The label and Buddhist name are shown
    ''' in the prompt.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        '削除処理        
        EditLineFlg = False

        ' EditLineFlg stays False if the user answers No or the delete fails. It becomes True only
        ' after a successful delete, just before the form closes.
        If MessageBox.Show(lblHoumyou.Text & "： " & txtBuddhistName.Text & " を削除しますか？", "削除", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim objAdapter As OleDbDataAdapter

            Dim objDataSet As New DataSet

            Try
                ' Fill loads the whole OLD table into the DataSet before the delete. The DataSet
                ' is only disposed afterwards, and the delete itself runs directly through
                ' ExecuteNonQuery, not through the adapter's Update.
                objAdapter = New OleDbDataAdapter("SELECT * FROM OLD", objOleDbconnection)
                objAdapter.DeleteCommand = New OleDb.OleDbCommand("DELETE FROM OLD WHERE OLD.ID = ?", objOleDbconnection)
                ' OleDb binds "?" placeholders by position, so the "@ID" name does not matter.
                ' CLng throws for a non-numeric ID, and the Catch below reports that error.
                objAdapter.DeleteCommand.Parameters.AddWithValue("@ID", CLng(txtID.Text))
                objAdapter.DeleteCommand.CommandType = CommandType.Text
                objOleDbconnection.Open()
                objAdapter.Fill(objDataSet, "OLD")
                objAdapter.DeleteCommand.ExecuteNonQuery()
                objOleDbconnection.Close()
            Catch ex As Exception

                MessageBox.Show(ex.Message, "削除", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                objOleDbconnection.Close()
                Exit Sub
            Finally
                ' Finally also runs after Exit Sub in the Catch. Closing an already closed
                ' OleDbConnection has no effect, so the repeated Close calls are harmless.
                objOleDbconnection.Close()
                objAdapter.Dispose()
                objDataSet.Dispose()
            End Try

            EditLineFlg = True
            Me.Close()

        End If
    End Sub


    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ' The save prompt appears only while EditLineFlg is False. Either way the flag is then set
        ' to True and the form closes.
        If EditLineFlg = False Then
            If MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Call RegisterOldEdit()
            End If
        End If
        FormName = "frmOldEdit"
        EditLineFlg = True
        Me.Close()
    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        System.Diagnostics.Process.Start("http://jp.support.example")
    End Sub

    ''' <summary>
    ''' Saves the record first, then raises one of two shared flags before printing.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        RegisterOldEdit()
        EditLineFlg = True

        ' When FormName2 names frmBelcho2, frmGenzai or frmBelcho2Genzai, UpdateKB is raised. Any
        ' other caller gets KB raised instead. The same branch appears in PrintChuuinSetUp, so
        ' both places must change together.
        Select Case FormName2
            Case "frmBelcho2",
                 "frmGenzai",
                 "frmBelcho2Genzai"
                If UpdateKB = False Then
                    UpdateKB = True
                End If

            Case Else
                If KB = False Then
                    KB = True
                End If
        End Select


        Printxls()


    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click


        RegisterOldEdit()
        EditLineFlg = True

        Try
            ' If writing the XML fails, the error is shown and the print selection form never
            ' opens. The record has still been saved by then.
            Call InitWriteXml()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "信徒録XML作成", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' These shared values tell frmPrintSelect which form and print mode it was opened for.
        PrintfromFormName = "frmOldEdit"
        PrintfromFG = "Ryoushu"

        Dim frmReportSingle As New frmPrintSelect
        frmReportSingle.ShowDialog(Me)
        frmReportSingle.Dispose()

    End Sub

    ''' <summary>
    ''' 遠隔サポートプログラムを実行します
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        Const FilePath As String = "C:\CALTARIO\enkaku.exe"
        Dim Abt As String = IO.Path.GetFullPath(FilePath)
        If IO.File.Exists(FilePath) = False Then
            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", "遠隔サポートプログラム", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The program is launched only after the file check, so a missing file gives the message
        ' and nothing is run.
        Call Shell(FilePath, AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' 管理者モードで開きます
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MenuItem22_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem22.Click
        ' Opens modal with no owner argument and is disposed when it returns.
        Dim mu As New frmMasterUser
        mu.ShowDialog()
        mu.Dispose()
    End Sub

    ''' <summary>
    ''' Report ID "22" saves the record, raises KB or UpdateKB and previews the workbook given by
    ''' strReportAddressChuuin. Any other ID calls PrintChuuin with intPatternKB.
    ''' </summary>
    Private Sub PrintChuuinSetUp(ByVal strReportIDChuuin As String, ByVal strReportAddressChuuin As String, ByVal intPatternKB As Integer)

        'パターン別で処理を変える
        Select Case strReportIDChuuin
            Case "22"

                RegisterOldEdit()   '登録
                EditLineFlg = True

                Select Case FormName2
                    Case "frmBelcho2",
                         "frmGenzai",
                         "frmBelcho2Genzai"
                        If UpdateKB = False Then
                            UpdateKB = True
                        End If

                    Case Else
                        If KB = False Then
                            KB = True
                        End If
                End Select

                ' The extension is lowercased, so ".XLS" and ".xls" are treated alike. Extensions
                ' other than .xls and .xlsx match no case, and nothing is previewed, although the
                ' record has already been saved.
                Dim strExt As String = IO.Path.GetExtension(strReportAddressChuuin).ToLower
                Select Case strExt
                    Case ".xls"
                        Call PreView_Xls(strReportAddressChuuin)
                    Case ".xlsx"
                        Call PreView_Xlsx(strReportAddressChuuin)
                End Select

            ' On this path the report address is not used, and no register step runs beforehand.
            Case Else
                '従来の手順
                PrintChuuin("oldedit", intPatternKB)
        End Select

    End Sub
End Class
