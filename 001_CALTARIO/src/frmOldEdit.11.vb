' Event handlers and helpers of frmOldEdit that turn the date of death entered on the form into
' printouts, schedule entries and an age at death. The print buttons pass report settings read
' from IniSara_InitialValues to PrintChuuinSetUp, or call PrintNenki. btnTanzaku saves the record
' with RegisterOldEdit and copies form values into shared variables before opening frmPrintSelect.
' btnSchedule rebuilds each anniversary date from the year labels and the death month and day,
' then passes every checked row to RegisterSchedualList. The age buttons run txtBDay_TextChanged,
' which gets an era base year from GetFirstYear and lets GetMonthDifference write txtDeathAge.
Imports Microsoft.VisualBasic.Strings
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports GrapeCity.Win.Input

Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form

    '中陰表（案内表）の印刷
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintChuuin1.Click

        ' Uses the ReportIDChuuin and ReportAddressChuuin settings and passes 1; the
        ' btnPrintChuuin2 handler below differs only in its two keys and in passing 2.
        PrintChuuinSetUp(IniSara_InitialValues("ReportIDChuuin").ToString, IniSara_InitialValues("ReportAddressChuuin").ToString, 1)

    End Sub

    '中陰表（案内表）の印刷
    Private Sub btnPrintChuuin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintChuuin2.Click

        PrintChuuinSetUp(IniSara_InitialValues("ReportIDChuuin2").ToString, IniSara_InitialValues("ReportAddressChuuin2").ToString, 2)

    End Sub

    '早見表の印刷
    Private Sub btnPrintNenki_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintNenki.Click

        PrintNenki()

        ' EditLineFlg is set only after PrintNenki returns, so an exception thrown there leaves
        ' the flag unchanged.
        EditLineFlg = True

    End Sub

    Private Sub btnTanzaku_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTanzaku.Click
        ' The date of death is checked through its era-year, month and day boxes; only when all
        ' three are filled is the record saved and printing offered.
        If txtJapanYear.Text = "" Or txtMonth.Text = "" Or txtDay.Text = "" Then
            MessageBox.Show("中陰表印刷には命日の入力が必要です。", "未入力です。", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' RegisterOldEdit runs before any print values are gathered and before frmPrintSelect
            ' opens.
            RegisterOldEdit()
            EditLineFlg = True

            ' The calling form named in FormName2 decides which change flag is raised: the three
            ' listed forms use UpdateKB and any other uses KB. KB is also forced to True after the
            ' dialog closes in every case.
            Select Case FormName2
                Case "frmBelcho2", "frmGenzai", "frmBelcho2Genzai"
                    If UpdateKB = False Then
                        UpdateKB = True
                    End If

                Case Else

                    If KB = False Then
                        KB = True
                    End If

            End Select

            Kaimyou = txtBuddhistName.Text.ToString '戒名


            ' Month and day go through CInt first, so an entry such as "03" reaches kanji as "3";
            ' a non-numeric entry throws here.
            ChuuinGappi = kanji(CInt(txtMonth.Text).ToString) & "月 " & kanji(CInt(txtDay.Text).ToString) & "日"
            ChuuinWareki = txtJapanYear.Text.ToString
            Meinichi = (txtJapanYear.Text.ToString) & " " & ChuuinGappi

            Try
                ' The Western year box is joined with the month and day; if CDate cannot parse the
                ' result, the exception is swallowed and MeinichiDate keeps whatever value it
                ' already had.
                MeinichiDate = CDate((txtSeireki.Text) & "/" & (txtMonth.Text) & "/" & (txtDay.Text))
            Catch ex As Exception

            End Try

            ' Converting to full width first lets half-width katakana reach the hiragana step, so
            ' "ｶﾞ" becomes "ガ" and then "が".
            KaimyouKana = (StrConv(StrConv(txtBuddhistNameKana.Text.ToString, VbStrConv.Wide, 0), VbStrConv.Hiragana, 0))

            Zokumyou = txtBelieverName.Text.ToString

            Zokugara = txtZokugara.Text.ToString
            ' Unknown or empty ages, and the value -3, leave Kyounen empty. Non-numeric text keeps
            ' its own wording with 歳 appended, while a number such as 82 is passed through kanji
            ' before 歳 is added.
            Select Case txtDeathAge.Text

                Case "不明", "", "-3" 'エラー対応
                    Kyounen = ""
                Case Else
                    If IsNumeric(txtDeathAge.Text) = False Then
                        Kyounen = txtDeathAge.Text & "歳"
                    Else
                        Kyounen = kanji(txtDeathAge.Text) & "歳"
                    End If

            End Select


            ' Boolean.Parse accepts only True or False, in any case and with surrounding spaces
            ' trimmed; any other setting value throws, and this handler catches nothing.
            PrintfromKana = Boolean.Parse(IniOld_InitialValues("PrintfromKana").ToString)
            PrintfromFormName = "TanzakuIkai"
            PrintfromFG = "TanzakuIkai"
            ' The dialog is modal and disposed as soon as it closes; the shared values assigned
            ' above are all set before it opens.
            Dim frm As New frmPrintSelect
            frm.ShowDialog(Me)
            frm.Dispose()
            KB = True
        End If

    End Sub

    Private Sub btnSchedule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSchedule.Click
        ' SchDay holds 27 dates, index 0 to 26, matching lblNenkiYear(0) to lblNenkiYear(26) and
        ' the chk1 to chk130 rows registered below in the same order.
        Dim SchDay(26) As String, intLastDay As Integer
        Dim dtToday As Date
        Dim Syokan As Integer, Month As Integer, Seireki As Integer

        Try
            ' This check uses the Western year box; an empty field stops the handler before the
            ' cursor changes, so there is nothing to restore.
            If txtSeireki.Text = "" Or txtMonth.Text = "" Or txtDay.Text = "" Then
                MessageBox.Show(Label25.Text & "が正しくないため、スケジュールデータが作成出来ません。", "スケジュールへ転記", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            End If
            Me.Cursor = Cursors.WaitCursor

            ' The ten rows of the first table, indices 0 to 9, are registered first, each with its
            ' own day text and label and independent of the anniversary dates computed next.
            For Syokan = 0 To 9
                If ckScheduleKB(Syokan).Checked = True Then
                    RegisterSchedualList(txtScheduleDay(Syokan).Text, lblChuuinName(Syokan).Text)
                End If
            Next

            Try
                For i As Integer = 0 To 26  ' for文
                    ' A blank year label leaves SchDay(i) as Nothing. Each filled label supplies
                    ' only the year, and the death month and day are reused for every year.
                    If lblNenkiYear(i).Text <> "" Then
                        Seireki = Integer.Parse(lblNenkiYear(i).Text)

                        Month = Integer.Parse(txtMonth.Text)

                        ' A death on February 29 keeps that day in leap years; otherwise the last
                        ' day of February is used, e.g. year 2023 gives DaysInMonth 28 and the
                        ' date 2023/02/28.
                        If Month = 2 And txtDay.Text = "29" Then '閏年と閏年でない場合の年忌の日を計算する
                            If DateTime.IsLeapYear(Seireki) Then 'うるう年処理（2月29日）
                                SchDay(i) = DateSerial(Seireki, Month, Integer.Parse(txtDay.Text)).ToShortDateString
                            Else   'うるう年でない時の処理　2月29日⇒2月28日にする
                                intLastDay = DateTime.DaysInMonth(Seireki, Month)  '2013/02/28
                                'Date.IsDate()　日付かどうか判断する
                                Dim s As String = Seireki.ToString & "/" & Month.ToString & "/" & intLastDay.ToString
                                If IsDate(s) = True Then
                                    SchDay(i) = DateSerial(Seireki, Month, intLastDay).ToShortDateString
                                End If
                            End If
                        Else
                            SchDay(i) = DateSerial(Seireki, Month, Integer.Parse(txtDay.Text)).ToShortDateString
                        End If
                    End If
                Next
            Catch ex As Exception
                ' Any parse or date error in the loop aborts the transfer before any anniversary
                ' row is registered, although the first-table rows above have already been passed
                ' to RegisterSchedualList.
                MessageBox.Show(ex.Message, "スケジュールへ転記", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            If chk1.Checked = True Then
                ' Each checkbox is tied to a fixed SchDay index and label; the schedule text is
                ' the Buddhist name, a full-width space, and the anniversary label.
                RegisterSchedualList(SchDay(0), txtBuddhistName.Text & "　" & lblNName1.Text)
            End If
            If chk3.Checked = True Then
                RegisterSchedualList(SchDay(1), txtBuddhistName.Text & "　" & lblNName3.Text)
            End If
            If chk7.Checked = True Then
                RegisterSchedualList(SchDay(2), txtBuddhistName.Text & "　" & lblNName7.Text)
            End If
            If chk13.Checked = True Then
                RegisterSchedualList(SchDay(3), txtBuddhistName.Text & "　" & lblNName13.Text)
            End If
            If chk17.Checked = True Then
                RegisterSchedualList(SchDay(4), txtBuddhistName.Text & "　" & lblNName17.Text)
            End If
            If chk21.Checked = True Then
                RegisterSchedualList(SchDay(5), txtBuddhistName.Text & "　" & lblNName21.Text)
            End If
            If chk23.Checked = True Then
                RegisterSchedualList(SchDay(6), txtBuddhistName.Text & "　" & lblNName23.Text)
            End If
            If chk25.Checked = True Then
                RegisterSchedualList(SchDay(7), txtBuddhistName.Text & "　" & lblNName25.Text)
            End If
            If chk27.Checked = True Then
                RegisterSchedualList(SchDay(8), txtBuddhistName.Text & "　" & lblNName27.Text)
            End If
            If chk31.Checked = True Then
                RegisterSchedualList(SchDay(9), txtBuddhistName.Text & "　" & lblNName31.Text)
            End If
            If chk33.Checked = True Then
                RegisterSchedualList(SchDay(10), txtBuddhistName.Text & "　" & lblNName33.Text)
            End If
            If chk37.Checked = True Then
                RegisterSchedualList(SchDay(11), txtBuddhistName.Text & "　" & lblNName37.Text)
            End If
            If chk40.Checked = True Then
                RegisterSchedualList(SchDay(12), txtBuddhistName.Text & "　" & lblNName40.Text)
            End If
            If chk43.Checked = True Then
                RegisterSchedualList(SchDay(13), txtBuddhistName.Text & "　" & lblNName43.Text)
            End If
            If chk47.Checked = True Then
                RegisterSchedualList(SchDay(14), txtBuddhistName.Text & "　" & lblNName47.Text)
            End If
            If chk49.Checked = True Then
                RegisterSchedualList(SchDay(15), txtBuddhistName.Text & "　" & lblNName49.Text)
            End If
            If chk50.Checked = True Then
                RegisterSchedualList(SchDay(16), txtBuddhistName.Text & "　" & lblNName50.Text)
            End If
            If chk55.Checked = True Then
                RegisterSchedualList(SchDay(17), txtBuddhistName.Text & "　" & lblNName55.Text)
            End If
            If chk60.Checked = True Then
                RegisterSchedualList(SchDay(18), txtBuddhistName.Text & "　" & lblNName60.Text)
            End If

            If chk61.Checked = True Then
                RegisterSchedualList(SchDay(19), txtBuddhistName.Text & "　" & lblNName61.Text)
            End If

            If chk66.Checked = True Then
                RegisterSchedualList(SchDay(20), txtBuddhistName.Text & "　" & lblNName66.Text)
            End If

            If chk70.Checked = True Then
                RegisterSchedualList(SchDay(21), txtBuddhistName.Text & "　" & lblNName70.Text)
            End If
            If chk75.Checked = True Then
                RegisterSchedualList(SchDay(22), txtBuddhistName.Text & "　" & lblNName75.Text)
            End If
            If chk80.Checked = True Then
                RegisterSchedualList(SchDay(23), txtBuddhistName.Text & "　" & lblNName80.Text)
            End If
            If chk90.Checked = True Then
                RegisterSchedualList(SchDay(24), txtBuddhistName.Text & "　" & lblNName90.Text)
            End If
            If chk100.Checked = True Then
                RegisterSchedualList(SchDay(25), txtBuddhistName.Text & "　" & lblNName100.Text)
            End If
            If chk130.Checked = True Then
                RegisterSchedualList(SchDay(26), txtBuddhistName.Text & "　" & lblNName130.Text)
            End If
            If txtSeireki.Text <> "" And txtMonth.Text <> "" And txtDay.Text <> "" Then '2001/03/09 追加


                '首忌
                If CB10.Checked = True Then
                    ' When CB10 is checked, the date of death itself is registered under
                    ' lblShoutuki's text, built from the same Western year, month and day as the
                    ' anniversaries.
                    dtToday = CDate((txtSeireki.Text) & "/" & (txtMonth.Text) & "/" & (txtDay.Text))
                    RegisterSchedualList(dtToday.ToString, lblShoutuki.Text)
                End If
            Else
                MessageBox.Show(ERRORMSG.InitErrorMsg(13), "スケジュールへ転記", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Cursor = Cursors.Default
                Exit Sub



            End If

            Me.Cursor = Cursors.Default
            MessageBox.Show("スケジュールへ転記しました。", "スケジュールへ転記", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' The outer handler catches everything else, including failures thrown from
            ' RegisterSchedualList, and restores the default cursor.
            MessageBox.Show(ex.Message, "スケジュールへ転記", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when DeleteSearchCreate reports success. A non-numeric ID returns False
    ''' with nothing run, and an empty ID becomes 0, so ID "15" gives "... WHERE Genzai.ID=15;".
    ''' </summary>
    Private Function InitDeleteGenzaiData() As Boolean


        Dim tempsql As String
        Dim delsql As String
        InitDeleteGenzaiData = False

        If lblGenzaiID.Text <> "" And IsNumeric(lblGenzaiID.Text) = False Then
            Exit Function
        End If

        tempsql = "SELECT * FROM Genzai"

        delsql = "DELETE Genzai.* FROM Genzai WHERE Genzai.ID=" & IIf(lblGenzaiID.Text = "", 0, lblGenzaiID.Text).ToString & ";"
        If DeleteSearchCreate(delsql, tempsql, "Genzai", "Genzai") = True Then

            InitDeleteGenzaiData = True


        End If

    End Function

    ''' <summary>
    ''' Clears BirthDay for every Believer row sharing the house number, not just one person. As
    ''' with the delete above, a non-numeric number returns False, an empty one becomes 0, and "12"
    ''' gives "WHERE (((Believer.HouseNo)=12))".
    ''' </summary>
    Private Function Delete_Household_Birthday_Information() As Boolean

        Dim tempsql As String
        Delete_Household_Birthday_Information = False

        If txtHouseNo.Text <> "" And IsNumeric(txtHouseNo.Text) = False Then
            Exit Function
        End If

        tempsql = "UPDATE Believer SET Believer.BirthDay=Null WHERE (((Believer.HouseNo)=" & IIf(txtHouseNo.Text = "", 0, txtHouseNo.Text).ToString & "));"
        If UpdateSearchCreate(tempsql, "SELECT * FROM Believer", "Believer", "") = True Then

            Delete_Household_Birthday_Information = True


        End If

    End Function
    ''' <summary>
    ''' btnKazoe passes 0, which GetMonthDifference treats as counting age; btnMan passes 1 for full
    ''' age.
    ''' </summary>
    Private Sub btnKazoe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKazoe.Click
        txtBDay_TextChanged(0)
    End Sub
    Private Sub btnMan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMan.Click
        txtBDay_TextChanged(1)
    End Sub
    '生年月日が入力されたら表示する
    Private Sub txtBDay_TextChanged(ByVal intAgeCompute As Integer)

        Dim strBirthYear As String
        Dim SearchYear As Integer
        Dim BirthDay As Date
        Dim SetSeirekiBirthDay As Date
        Dim intYear As Integer = 0
        Dim intBirthMonth As Integer
        Dim intBirthDay As Integer
        strBirthYear = String.Empty
        Dim intAge As Integer = 0
        intYear = 0
        intBirthDay = 0
        intBirthMonth = 0
        txtDeathAge.Text = ""

        SetSeirekiBirthDay = Nothing

        Dim dt As Date
        Dim strDate As String = (txtSeireki.Text) & "/" & (txtMonth.Text) & "/" & (txtDay.Text)
        If IsDate(strDate) = True Then

            ' The date is parsed again with DateSerial only after IsDate has accepted the joined
            ' string, so the reference date is never built from an invalid day.
            dt = DateSerial(Integer.Parse(txtSeireki.Text), Integer.Parse(txtMonth.Text), Integer.Parse(txtDay.Text))
            BirthDay = CDate(dt.ToShortDateString())   '被相続人の誕生日をユーザーより入力
            SearchYear = BirthDay.Year

            ' GetFirstYear shows its own message and returns "" when the era is missing or the
            ' year is bad or out of range, so the age stays blank.
            strBirthYear = GetFirstYear(txtBYear.Text)
            If strBirthYear = "" Then
                Exit Sub
            End If
            '年齢の計算
            intAge = BirthDay.Year - Integer.Parse(strBirthYear)

            ' E.g. 昭和 50 gives 1925 + 50 = 1975 as the Western birth year.
            intYear = Integer.Parse(strBirthYear) + Integer.Parse(txtBYear.Text)

            ' An empty month or day becomes 0, which makes the date string below invalid.
            If txtBMonth.Text = "" Then
                intBirthMonth = 0
            Else
                intBirthMonth = Integer.Parse(txtBMonth.Text)
            End If
            If txtBDay.Text = "" Then
                intBirthDay = 0
            Else
                intBirthDay = Integer.Parse(txtBDay.Text)
            End If
            If intYear = 0 Then
                txtDeathAge.Text = "0"
            Else
                Dim s As String = intYear & "/" & intBirthMonth & "/" & intBirthDay
                ' When the birth date is not a real date, such as February 29 in a non-leap year
                ' or a zero month, SetSeirekiBirthDay stays Nothing. Full age is then skipped,
                ' while counting age is still written.
                If IsDate(s) = True Then '誕生日がまだの場合
                    dt = DateSerial(intYear, intBirthMonth, intBirthDay)
                    SetSeirekiBirthDay = CDate(dt.ToShortDateString())
                    GetMonthDifference(SetSeirekiBirthDay, SearchYear, intYear, intAgeCompute, BirthDay)
                Else  'もしくは　2月29日の場合
                    If intYear <> 0 Then
                        GetMonthDifference(SetSeirekiBirthDay, SearchYear, intYear, intAgeCompute, BirthDay)
                    End If
                End If


            End If
        End If
    End Sub
    ''' <summary>
    ''' Maps the selected era to the Western year before its year 1 and returns it as a string; e.g.
    ''' 平成 gives "1988", so 平成 7 becomes 1995 in the caller. Empty input clears txtDeathAge and
    ''' returns "". No era selected, non-numeric input, or a year outside the era's range shows a
    ''' message, focuses the offending control and also returns "".
    ''' </summary>
    Private Function GetFirstYear(ByVal strYear As String) As String
        Dim strEraYear As String
        Dim strReturn As String
        Dim strStartEra As String
        Dim strStartWareki As String
        Dim strNenkan As String
        Dim strEra As String

        GetFirstYear = ""

        strReturn = ""

        If strYear = "" Then
            txtDeathAge.Text = ""
            strReturn = ""
        ElseIf strYear <> "" And cmbJapanYear.SelectedItem = Nothing Then
            MessageBox.Show("和暦を選択して下さい。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cmbJapanYear.Focus()
        ElseIf strYear <> "" And cmbJapanYear.SelectedItem <> Nothing Then
            If IsNumeric(strYear) = False Then
                MessageBox.Show(ERRORMSG.InitErrorMsg(2), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtBYear.Focus()
                Exit Function
            End If
            strEra = cmbJapanYear.SelectedItem.ToString
            ' Allowed ranges are 明治 1–45, 大正 1–15, 昭和 1–64 and 平成 1–31. An era not listed leaves
            ' the result "".
            Select Case strEra
                Case "明治"
                    If CLng(strYear) > 45 Or CLng(strYear) < 1 Then
                        MessageBox.Show(ERRORMSG.InitErrorMsg(10), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtBYear.Focus()
                    Else
                        strReturn = "1867"
                    End If
                Case "大正"
                    If CLng(strYear) > 15 Or CLng(strYear) < 1 Then
                        MessageBox.Show(ERRORMSG.InitErrorMsg(10), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtBYear.Focus()
                    Else
                        strReturn = "1911"
                    End If
                Case "昭和"
                    If CLng(strYear) > 64 Or CLng(strYear) < 1 Then
                        MessageBox.Show(ERRORMSG.InitErrorMsg(10), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtBYear.Focus()
                    Else
                        strReturn = "1925"
                    End If
                Case "平成"
                    If CLng(strYear) > 31 Or CLng(strYear) < 1 Then
                        MessageBox.Show(ERRORMSG.InitErrorMsg(10), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtBYear.Focus()
                    Else
                        strReturn = "1988"
                    End If
                Case "令和"
                    Try

                        strStartWareki = ("SELECT Name FROM MasterYear WHERE Code=" & CStr(DateTime.Now.Year) & ";")


                        strStartEra = FormInitSelectData(strStartWareki, "MasterYear", "Name").ToString

                        If strStartEra <> "" Then
                            strNenkan = clsConversionJapaneseCalendar.Get_The_Correct_Year(Date.Now, strStartEra, False)
                        End If
                    Catch ex As Exception

                    End Try
                    If InStr(strNenkan, "年") > 2 Then strEraYear = Mid(strNenkan, 3, InStr(strNenkan, "年") - 3)
                    If strEraYear = "元" Then
                        strEraYear = "1"
                    End If

                    ' 令和 checks only the lower bound and accepts any year from 1 up with base
                    ' "2018", so 令和 5 becomes 2023.
                    If CLng(strYear) < 1 Then
                        MessageBox.Show(ERRORMSG.InitErrorMsg(10), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtBYear.Focus()
                    Else
                        strReturn = "2018"
                    End If

            End Select
        End If
        GetFirstYear = strReturn
    End Function
    ''' <summary>
    ''' The result goes straight into txtDeathAge. Mode 1 is full age: both dates are read as
    ''' yyyyMMdd numbers, subtracted and divided by 10000. For example, 20200314 − 19500315 = 699999
    ''' floors to 69, because the birthday had not yet come. Any other mode is counting age,
    ''' SearchYear − intYear + 1, so 2020 and 1950 give 71.
    ''' </summary>
    Private Function GetMonthDifference(ByVal SetSeirekiBirthDay As Date, ByVal SearchYear As Integer, ByVal intYear As Integer, ByVal intAgeCompute As Integer, ByVal SetDethDate As Date) As Integer
        Try
            Select Case intAgeCompute
                Case 1  '満無選択

                    ' The unset Date left by Nothing marks a birth date that could not be built,
                    ' and the box then stays blank.
                    If SetSeirekiBirthDay.ToShortDateString = "0001/01/01" Then
                        Exit Function
                    Else
                        txtDeathAge.Text = CStr(Math.Floor((Double.Parse(SetDethDate.ToString("yyyyMMdd")) - Double.Parse(SetSeirekiBirthDay.ToString("yyyyMMdd"))) / 10000))
                    End If
                Case Else  '数え選択
                    txtDeathAge.Text = CStr(SearchYear - intYear + 1)
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "年齢計算", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    ''' <summary>
    ''' Matches the first three characters of the selected tab's text and moves focus to that tab's
    ''' first control; tabs whose text starts otherwise keep the current focus.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        Select Case VB.Left(TabControl1.SelectedTab.Text, 3)
            Case "中陰表"
                btnTaiya.Focus()
            Case "年忌表"
                btnAllsche2.Focus()
            Case "墓地そ"
                txtAcreName.Focus()
            Case "葬儀情"
                dtSougiDate.Focus()
        End Select
    End Sub

End Class
