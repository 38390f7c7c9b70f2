Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The western year of each anniversary, index 0 to 26 in the order FormInit_IndexSetting
    ''' gives (一周忌 … 百三十回忌), beside txtNenkiYear.
    ''' </summary>
    Private Shared lblNenkiYear() As Label

    ''' <summary>
    ''' The anniversary of each index of lblNenkiYear/txtNenkiYear: 一周忌 is the year after the
    ''' death, and the N回忌 falls N - 1 years after it.
    ''' </summary>
    Private Shared NenkiYearCount() As Integer = {1, 2, 6, 12, 16, 20, 22, 24, 26, 30, 32, 36, 39, 42, 46, 48, 49, 54, 59, 60, 65, 69, 74, 79, 89, 99, 129}

#Region "現在帳からの死亡処理"
    ''' <summary>
    ''' A new death record made from a living member (Genzai): the fields are cleared, then the
    ''' member's house, names, relation, sex, district and birth date are taken from the Genzai row
    ''' (SearchMstNo when opened from frmBelcho2Genzai, ID otherwise). lblGenzaiID keeps the row and
    ''' DeathTreatmentFg is raised, so that registering deletes the member from Genzai
    ''' (InitDeleteGenzaiData). With no such row the screen stays a blank new record.
    ''' </summary>
    Private Sub FormInitGenzai()
        Dim da As OleDbDataAdapter = Nothing
        Dim ds As New DataSet()

        FormInit()
        Try
            If Module1.GOleDbconnection Is Nothing OrElse Module1.GOleDbconnection.DataSource = "" Then
                SetOleDbconnection.ConnectionText("Genzai")
            End If
            da = New OleDbDataAdapter("SELECT * FROM Genzai WHERE ID=?", GOleDbconnection)
            da.SelectCommand.Parameters.AddWithValue("@ID", IIf(FormName2 = "frmBelcho2Genzai", SearchMstNo, ID))
            da.Fill(ds, "Genzai")
            If ds.Tables("Genzai").DefaultView.Count <> 0 Then
                With ds.Tables("Genzai").DefaultView(0)
                    lblGenzaiID.Text = .Item("ID").ToString
                    txtHouseNo.Text = IIf(.Item("HouseNo").ToString = "0", "", .Item("HouseNo").ToString).ToString
                    txtFamilyName.Text = .Item("Setainushi").ToString
                    lblFamilyName.Text = .Item("FamilyName").ToString
                    txtBelieverName.Text = Trim(.Item("FamilyName").ToString & "　" & .Item("Name").ToString)
                    txtBelieverNameKana.Text = Trim(.Item("FamilyNameKana").ToString & "　" & .Item("NameKana").ToString)
                    txtZokugara.Text = .Item("Zokugara").ToString
                    txtSectionCD.Text = IIf(.Item("SectionCD").ToString = "0", "", .Item("SectionCD").ToString).ToString
                    txtSectionName.Text = .Item("SectionName").ToString
                    txtSectionNameOld.Text = .Item("SectionName").ToString
                    Select Case .Item("Seibetsu").ToString
                        Case "男"
                            chklstSex.SetItemChecked(0, True)
                        Case "女"
                            chklstSex.SetItemChecked(1, True)
                    End Select
                    Try
                        cmbJapanYear.SelectedItem = Trim(.Item("Wareki").ToString)
                    Catch ex As Exception
                    End Try
                    txtBYear.Text = IIf(.Item("JapanYear").ToString = "0", "", .Item("JapanYear").ToString).ToString
                    txtBMonth.Text = IIf(.Item("BirthTuki").ToString = "0", "", .Item("BirthTuki").ToString).ToString
                    txtBDay.Text = IIf(.Item("BirthHi").ToString = "0", "", .Item("BirthHi").ToString).ToString
                    lblBYear.Text = IIf(.Item("BirthNen").ToString = "0", "", .Item("BirthNen").ToString).ToString
                End With
                DeathTreatmentFg = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not GOleDbconnection Is Nothing Then GOleDbconnection.Close()
            If Not da Is Nothing Then da.Dispose()
            ds.Dispose()
        End Try
        FormInitPicData()
    End Sub
#End Region

    ''' <summary>
    ''' Hands the saved record back to the anniversary list (frmNenki) that opened this screen. That
    ''' list is not part of this program: mainmenu opens the screen for a new record in the frmNenki
    ''' context, with no list waiting for it, so there is nothing to hand back.
    ''' </summary>
    Private Sub PassValue_Nenki()
    End Sub

#Region "年忌の年"
    ''' <summary>
    ''' From the western year of death (and its month and day, when given) sets each anniversary's
    ''' western year in lblNenkiYear and its era year, as MasterYear names it, in txtNenkiYear; a
    ''' year MasterYear lacks shows as the western year and 年, as MeinitiKeisan does.
    ''' </summary>
    Private Sub AnniversaryOfTheDeathOfTheCalculation()
        Dim adpYear As OleDb.OleDbDataAdapter = Nothing
        Dim dstYear As New DataSet()
        Dim intSeireki As Integer
        Dim intYear As Integer
        Dim dtNenki As Date
        Dim i As Integer

        If Not Integer.TryParse(txtSeireki.Text, intSeireki) Then Exit Sub
        Try
            conYear.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" _
                  & InitialValues.IniMDB_InitialValues("MasterYearAnniversary").ToString _
                  & ";Persist Security Info=False"
            adpYear = New OleDb.OleDbDataAdapter("SELECT * FROM MasterYear", conYear)
            adpYear.Fill(dstYear, "MasterYear")

            For i = 0 To 26
                intYear = intSeireki + NenkiYearCount(i)
                lblNenkiYear(i).Text = intYear.ToString
                If IsNumeric(txtMonth.Text) And IsNumeric(txtDay.Text) AndAlso IsDate(intYear.ToString & "/" & txtMonth.Text & "/" & txtDay.Text) Then
                    dtNenki = CDate(intYear.ToString & "/" & txtMonth.Text & "/" & txtDay.Text)
                Else
                    dtNenki = DateSerial(intYear, 12, 31)
                End If
                dstYear.Tables("MasterYear").DefaultView.RowFilter = "Code=" & intYear & ""
                If dstYear.Tables("MasterYear").DefaultView.Count = 0 Then
                    txtNenkiYear(i).Text = intYear.ToString & "年"
                Else
                    txtNenkiYear(i).Text = clsConversionJapaneseCalendar.Convert_To_NewEra(dtNenki, dstYear.Tables("MasterYear").DefaultView(0).Item("Name").ToString, True)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "年忌計算", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not conYear Is Nothing Then conYear.Close()
            If Not adpYear Is Nothing Then adpYear.Dispose()
            dstYear.Dispose()
        End Try
    End Sub
#End Region

#Region "スケジュールへ転記"
    ''' <summary>
    ''' Adds one day to the schedule (ScheduleInputDate) under the next ID: the date, what it is
    ''' (strNaiyou), and this record's house number, household name and Buddhist name. A date
    ''' that is not a date adds nothing.
    ''' </summary>
    Private Sub RegisterSchedualList(ByVal strScheDate As String, ByVal strNaiyou As String)
        Dim cmd As OleDbCommand = Nothing

        If strScheDate = "" OrElse Not IsDate(strScheDate) Then Exit Sub
        Try
            cmd = New OleDbCommand("INSERT INTO ScheduleInputDate " & _
                            "(ID, ScheDate, StartTime, EndTime, Naiyou, HouseNo, HouseName, Kaimyou, Basyo, Memo1, GoogleUpdate) " & _
                            "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?);", objOleDbconnection)
            cmd.Parameters.AddWithValue("@ID", CommandDataSet.FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM ScheduleInputDate;", "ScheduleInputDate", ""))
            cmd.Parameters.AddWithValue("@ScheDate", Format(CDate(strScheDate), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@StartTime", "")
            cmd.Parameters.AddWithValue("@EndTime", "")
            cmd.Parameters.AddWithValue("@Naiyou", strNaiyou)
            cmd.Parameters.AddWithValue("@HouseNo", IIf(txtHouseNo.Text = "", "0", txtHouseNo.Text))
            cmd.Parameters.AddWithValue("@HouseName", txtFamilyName.Text)
            cmd.Parameters.AddWithValue("@Kaimyou", txtBuddhistName.Text)
            cmd.Parameters.AddWithValue("@Basyo", "")
            cmd.Parameters.AddWithValue("@Memo1", "")
            cmd.Parameters.AddWithValue("@GoogleUpdate", True)
            objOleDbconnection.Open()
            cmd.ExecuteNonQuery()
        Finally
            If Not objOleDbconnection Is Nothing Then objOleDbconnection.Close()
            If Not cmd Is Nothing Then cmd.Dispose()
        End Try
    End Sub
#End Region

#Region "登録処理"
    ''' <summary>
    ''' Saves the screen to Old: every column FormInitEdit reads is written back. A new record
    ''' (KB, or UpdateKB for the household callers, False) is added under the next ID, which is
    ''' then shown in txtID, so a later save of the same screen overwrites it. Returns True when
    ''' nothing was saved; the message has been shown.
    ''' </summary>
    Private Function RegisterOldEdit() As Boolean
        Dim cmd As OleDbCommand = Nothing
        Dim blnNew As Boolean
        Dim strSQL As String
        Dim intDeathAge As Integer
        Dim strCols() As String = {"BuddhistName", "BuddhistNameKana", "DeathDate", "JapanYear", "Seireki", "Tuki", "Hi", "UndefinedDeathDateFg", "BuddhistNameReceiptDate", "HouseNo", "FamilyName", "DonorName", "Zokugara", "BelieverName", "BelieverNameKana", "Sex", "DeathAge", "SectionCD", "SectionName", "SectionNameOld", "PostFG", "AcreCD", "AcreName", "Plat", "AcreLine", "AcreNo", "CharnelSpace", "CharnelDate", "EverID", "Ever", "TeraShubetu", "SougiDate", "SougiPlace", "SougiTeraName", "SougiDoshi", "SougiKiroku", "SougiMemo", "Memo1", "Memo2", "Memo3", "Moji1", "Moji2", "Moji3", "Suu1", "Suu2", "Suu3", "Kubun1", "Kubun2", "Kubun3", "Kubun4", "Birthday", "BirthNen", "BirthTuki", "BirthHi", "BirthJapanYear", "BirthWareki", "Nenki1", "Nenki3", "Nenki7", "Nenki13", "Nenki17", "Nenki21", "Nenki23", "Nenki25", "Nenki27", "Nenki31", "Nenki33", "Nenki37", "Nenki40", "Nenki43", "Nenki47", "Nenki49", "Nenki50", "Nenki55", "Nenki60", "Nenki61", "Nenki66", "Nenki70", "Nenki75", "Nenki80", "Nenki90", "Nenki100"}
        Dim chkNenki() As CheckBox = {chkNenki1, chkNenki3, chkNenki7, chkNenki13, chkNenki17, chkNenki21, chkNenki23, chkNenki25, chkNenki27, chkNenki31, chkNenki33, chkNenki37, chkNenki40, chkNenki43, chkNenki47, chkNenki49, chkNenki50, chkNenki55, chkNenki60, chkNenki61, chkNenki66, chkNenki70, chkNenki75, chkNenki80, chkNenki90, chkNenki100}

        RegisterOldEdit = True

        Select Case FormName2
            Case "frmBelcho2", "frmGenzai", "frmBelcho2Genzai", "frmSearchHome"
                blnNew = (UpdateKB = False)
            Case Else
                blnNew = (KB = False)
        End Select
        If txtID.Text = "" Then blnNew = True

        ' DeathAge keeps the codes FormInitEdit reads back: 不明 -1, 当 -2, blank -3.
        Select Case txtDeathAge.Text
            Case "不明"
                intDeathAge = -1
            Case "当"
                intDeathAge = -2
            Case ""
                intDeathAge = -3
            Case Else
                intDeathAge = CInt(Val(txtDeathAge.Text))
        End Select

        ' The western birth year: the era's base year plus the era year typed, as txtBDay_TextChanged counts it.
        Dim strFirstYear As String = ""
        If IsNumeric(txtBYear.Text) Then strFirstYear = GetFirstYear(txtBYear.Text)
        lblBYear.Text = IIf(strFirstYear = "", "", Val(strFirstYear) + Val(txtBYear.Text)).ToString

        Try
            If blnNew Then
                txtID.Text = CommandDataSet.FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM Old;", "Old", "").ToString
                strSQL = "INSERT INTO Old (" & String.Join(", ", strCols) & ", ID) VALUES (" & String.Join(", ", Array.ConvertAll(strCols, Function(s As String) "?")) & ", ?);"
            Else
                strSQL = "UPDATE Old SET " & String.Join(", ", Array.ConvertAll(strCols, Function(s As String) s & "=?")) & " WHERE ID=?;"
            End If
            ' OleDb binds by position: the values below follow strCols, then ID.
            cmd = New OleDbCommand(strSQL, objOleDbconnection)
            With cmd.Parameters
                .AddWithValue("@BuddhistName", txtBuddhistName.Text)
                .AddWithValue("@BuddhistNameKana", txtBuddhistNameKana.Text)
                If IsNumeric(txtSeireki.Text) And IsNumeric(txtMonth.Text) And IsNumeric(txtDay.Text) AndAlso IsDate(txtSeireki.Text & "/" & txtMonth.Text & "/" & txtDay.Text) Then
                    .AddWithValue("@DeathDate", CDate(txtSeireki.Text & "/" & txtMonth.Text & "/" & txtDay.Text))
                Else
                    .AddWithValue("@DeathDate", DBNull.Value)
                End If
                .AddWithValue("@JapanYear", txtJapanYear.Text)
                .AddWithValue("@Seireki", CInt(Val(txtSeireki.Text)))
                .AddWithValue("@Tuki", CInt(Val(txtMonth.Text)))
                .AddWithValue("@Hi", CInt(Val(txtDay.Text)))
                .AddWithValue("@UndefinedDeathDateFg", chkUndefinedDeathDateFg.Checked)
                .AddWithValue("@BuddhistNameReceiptDate", IIf(dtBuddhistNameReceiptDate.Value Is Nothing, DBNull.Value, dtBuddhistNameReceiptDate.Value))
                .AddWithValue("@HouseNo", CLng(Val(txtHouseNo.Text)))
                .AddWithValue("@FamilyName", txtFamilyName.Text)
                .AddWithValue("@DonorName", txtDonorName.Text)
                .AddWithValue("@Zokugara", txtZokugara.Text)
                .AddWithValue("@BelieverName", txtBelieverName.Text)
                .AddWithValue("@BelieverNameKana", txtBelieverNameKana.Text)
                .AddWithValue("@Sex", If(chklstSex.CheckedItems.Count = 0, "", chklstSex.CheckedItems(0).ToString))
                .AddWithValue("@DeathAge", intDeathAge)
                .AddWithValue("@SectionCD", CInt(Val(txtSectionCD.Text)))
                .AddWithValue("@SectionName", txtSectionName.Text)
                .AddWithValue("@SectionNameOld", txtSectionNameOld.Text)
                .AddWithValue("@PostFG", ckPostFg.Checked)
                .AddWithValue("@AcreCD", lblAcreCD.Text)
                .AddWithValue("@AcreName", txtAcreName.Text)
                .AddWithValue("@Plat", txtPlat.Text)
                .AddWithValue("@AcreLine", txtAcreLine.Text)
                .AddWithValue("@AcreNo", txtAcreNo.Text)
                .AddWithValue("@CharnelSpace", txtCharnelSpace.Text)
                .AddWithValue("@CharnelDate", IIf(dtCharnelDate.Value Is Nothing, DBNull.Value, dtCharnelDate.Value))
                .AddWithValue("@EverID", CLng(Val(lblEverID.Text)))
                .AddWithValue("@Ever", txtEver.Text)
                .AddWithValue("@TeraShubetu", txtTeraShubetu.Text)
                .AddWithValue("@SougiDate", IIf(dtSougiDate.Value Is Nothing, DBNull.Value, dtSougiDate.Value))
                .AddWithValue("@SougiPlace", txtSougiPlace.Text)
                .AddWithValue("@SougiTeraName", txtSougiTeraName.Text)
                .AddWithValue("@SougiDoshi", txtSougiDoshi.Text)
                .AddWithValue("@SougiKiroku", txtSougiKiroku.Text)
                .AddWithValue("@SougiMemo", txtSougiMemo.Text)
                .AddWithValue("@Memo1", txtMemo.Text)
                .AddWithValue("@Memo2", txtMemo2.Text)
                .AddWithValue("@Memo3", txtMemo3.Text)
                .AddWithValue("@Moji1", txtKakoMoji1.Text)
                .AddWithValue("@Moji2", txtKakoMoji2.Text)
                .AddWithValue("@Moji3", txtKakoMoji3.Text)
                .AddWithValue("@Suu1", CLng(Val(txtKakoSuu1.Text)))
                .AddWithValue("@Suu2", CLng(Val(txtKakoSuu2.Text)))
                .AddWithValue("@Suu3", CLng(Val(txtKakoSuu3.Text)))
                .AddWithValue("@Kubun1", ckKakoKubun1.Checked)
                .AddWithValue("@Kubun2", ckKakoKubun2.Checked)
                .AddWithValue("@Kubun3", ckKakoKubun3.Checked)
                .AddWithValue("@Kubun4", ckKakoKubun4.Checked)
                If IsNumeric(lblBYear.Text) And IsNumeric(txtBMonth.Text) And IsNumeric(txtBDay.Text) AndAlso IsDate(lblBYear.Text & "/" & txtBMonth.Text & "/" & txtBDay.Text) Then
                    .AddWithValue("@Birthday", CDate(lblBYear.Text & "/" & txtBMonth.Text & "/" & txtBDay.Text))
                Else
                    .AddWithValue("@Birthday", DBNull.Value)
                End If
                .AddWithValue("@BirthNen", CInt(Val(lblBYear.Text)))
                .AddWithValue("@BirthTuki", CInt(Val(txtBMonth.Text)))
                .AddWithValue("@BirthHi", CInt(Val(txtBDay.Text)))
                .AddWithValue("@BirthJapanYear", CInt(Val(txtBYear.Text)))
                .AddWithValue("@BirthWareki", cmbJapanYear.Text)
                For Each chk As CheckBox In chkNenki
                    .AddWithValue("@" & chk.Name, chk.Checked)
                Next
                .AddWithValue("@ID", CLng(txtID.Text))
            End With

            objOleDbconnection.Open()
            cmd.ExecuteNonQuery()
            RegisterOldEdit = False

        Catch ex As Exception
            MessageBox.Show(ex.Message, "登録処理", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If Not objOleDbconnection Is Nothing Then objOleDbconnection.Close()
            If Not cmd Is Nothing Then cmd.Dispose()
        End Try

    End Function
#End Region

#Region "中陰表（Excel）"
    '中陰表：命日から逮夜・中陰の月日を書く（xlsx は OutputBothChuuin_xlsx）
    Private Sub SetData_xlsx()
        If IsDate(txtSeireki.Text & "/" & txtMonth.Text & "/" & txtDay.Text) Then
            OutputBothChuuin_xlsx(CDate(txtSeireki.Text & "/" & txtMonth.Text & "/" & txtDay.Text))
        End If
    End Sub

    ''' <summary>
    ''' The same cells as OutputBothChuuin_xlsx, for an .xls template: each week's eve (逮夜) and
    ''' day (中陰) as kanji month and day, with the weekday for 初七日, 百ケ日 and 初月忌.
    ''' </summary>
    Private Sub SetData_xls()
        Dim strNames() As String = {"初七日", "二七日", "三七日", "四七日", "五七日", "六七日", "七七日", "八七日", "百ケ日"}
        Dim intDays() As Integer = {6, 13, 20, 27, 34, 41, 48, 55, 99}
        Dim dtDeathDate As Date
        Dim dtDay As Date
        Dim i As Integer

        If Not IsDate(txtSeireki.Text & "/" & txtMonth.Text & "/" & txtDay.Text) Then Exit Sub
        dtDeathDate = CDate(txtSeireki.Text & "/" & txtMonth.Text & "/" & txtDay.Text)
        Try
            For i = 0 To 8
                dtDay = DateAdd(DateInterval.Day, intDays(i) - 1, dtDeathDate)
                XlsReportCtrl1.Cell("**" & strNames(i) & "逮夜月").Value = Kanji(dtDay.Month.ToString)
                XlsReportCtrl1.Cell("**" & strNames(i) & "逮夜日").Value = Kanji(dtDay.Day.ToString)
                If i = 0 Or i = 8 Then XlsReportCtrl1.Cell("**" & strNames(i) & "逮夜曜").Value = WeekdayName(Weekday(dtDay), True)
                dtDay = DateAdd(DateInterval.Day, intDays(i), dtDeathDate)
                XlsReportCtrl1.Cell("**" & strNames(i) & "中陰月").Value = Kanji(dtDay.Month.ToString)
                XlsReportCtrl1.Cell("**" & strNames(i) & "中陰日").Value = Kanji(dtDay.Day.ToString)
                If i = 0 Or i = 8 Then XlsReportCtrl1.Cell("**" & strNames(i) & "中陰曜").Value = WeekdayName(Weekday(dtDay), True)
            Next i
            dtDay = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, dtDeathDate))
            XlsReportCtrl1.Cell("**初月忌逮夜月").Value = Kanji(dtDay.Month.ToString)
            XlsReportCtrl1.Cell("**初月忌逮夜日").Value = Kanji(dtDay.Day.ToString)
            XlsReportCtrl1.Cell("**初月忌逮夜曜").Value = WeekdayName(Weekday(dtDay), True)
            dtDay = DateAdd(DateInterval.Month, 1, dtDeathDate)
            XlsReportCtrl1.Cell("**初月忌中陰月").Value = Kanji(dtDay.Month.ToString)
            XlsReportCtrl1.Cell("**初月忌中陰日").Value = Kanji(dtDay.Day.ToString)
            XlsReportCtrl1.Cell("**初月忌中陰曜").Value = WeekdayName(Weekday(dtDay), True)
        Catch ex As System.Exception
            Throw
        End Try
    End Sub
#End Region

#Region "EnterKey"
    Private Sub EnterKey_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtCharnelDate.KeyPress, dtSougiDate.KeyPress, txtBDay.KeyPress, txtBMonth.KeyPress, txtBYear.KeyPress, txtSougiDoshi.KeyPress, txtSougiKiroku.KeyPress, txtSougiPlace.KeyPress, txtSougiTeraName.KeyPress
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
