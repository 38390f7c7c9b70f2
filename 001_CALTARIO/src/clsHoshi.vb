'   SARAメニュー
' 履歴:09年09月2日  新規作成

Imports System.Data.OleDb
Public Class clsHoshi

    Private Shared ErrCode As ERRORMSG

    ''' <summary>
    ''' Validates the birth year for the selected era and returns the Western year just before that
    ''' era's first year, so adding the era year gives the Western birth year. When the input is
    ''' empty or rejected it returns an empty string; a rejection also shows a message and focuses
    ''' the offending control.
    ''' </summary>
    Public Shared Function ComputeFirstYear(ByVal strYear As String, ByVal txtNenrei As System.Windows.Forms.TextBox, ByVal txtEto As System.Windows.Forms.TextBox, ByVal txtKyuuSei As System.Windows.Forms.TextBox, ByVal txtKuyou1 As System.Windows.Forms.TextBox, ByVal txtKuyou2 As System.Windows.Forms.TextBox, ByVal txtShichiSei As System.Windows.Forms.TextBox, ByVal txtTounenSei As System.Windows.Forms.TextBox, ByVal txtBYear As System.Windows.Forms.TextBox, ByVal cmbJapanYear As System.Windows.Forms.ComboBox) As String
        Dim lngsoftKF As Long
        Dim wadate As String
        Dim rtrnYear As String = ""

        ' An empty year clears the derived boxes and returns an empty string without any message.
        If strYear = "" Then
            txtNenrei.Text = ""
            txtEto.Text = ""
            txtKyuuSei.Text = ""
            txtKuyou1.Text = ""
            txtKuyou2.Text = ""
            txtShichiSei.Text = ""
            txtTounenSei.Text = ""
            rtrnYear = ""
        Else
            ' Checks run in order: an era must be selected, then the year must be numeric. Only
            ' then are the CLng range checks below reached, so they never see non-numeric text.
            If strYear <> "" And cmbJapanYear.SelectedItem = Nothing Then
                MessageBox.Show("和暦を選択して下さい。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cmbJapanYear.Focus()
                Return rtrnYear
            ElseIf strYear <> "" And cmbJapanYear.SelectedItem <> Nothing Then
                If IsNumeric(strYear) = False Then
                    MessageBox.Show(ERRORMSG.InitErrorMsg(2), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtBYear.Focus()
                    Return rtrnYear
                End If
            End If
            ' Each era limits the year to its span and sets its base. For 昭和 with year 50 the
            ' check (1 to 64) passes, and the base 1925 later gives 1925 + 50 = 1975. Text
            ' matching none of the five eras leaves the result empty.
            Dim str As String = cmbJapanYear.SelectedItem.ToString
            If str = "明治" Then
                If CLng(strYear) > 45 Or CLng(strYear) < 1 Then
                    MessageBox.Show(ERRORMSG.InitErrorMsg(10), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtBYear.Focus()
                    Return rtrnYear
                End If
                rtrnYear = "1867"
            ElseIf str = "大正" Then
                If CLng(strYear) > 15 Or CLng(strYear) < 1 Then
                    MessageBox.Show(ERRORMSG.InitErrorMsg(10), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtBYear.Focus()
                    Return rtrnYear
                End If
                rtrnYear = "1911"
            ElseIf str = "昭和" Then
                If CLng(strYear) > 64 Or CLng(strYear) < 1 Then
                    MessageBox.Show(ERRORMSG.InitErrorMsg(10), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtBYear.Focus()
                    Return rtrnYear
                End If
                rtrnYear = "1925"
            ElseIf str = "平成" Then
                If CLng(strYear) > 31 Or CLng(strYear) < 1 Then
                    MessageBox.Show(ERRORMSG.InitErrorMsg(10), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtBYear.Focus()
                    Return rtrnYear
                End If
                rtrnYear = "1988"
            ElseIf str = "令和" Then
                ' SARASoftName is set to 0 for the MasterYear lookup and restored afterwards. The
                ' Try sits between the save and the restore, so a failing query still reaches the
                ' restore. If the lookup gives nothing, wadate stays unset and InStr below finds
                ' no 年.
                lngsoftKF = SARASoftName
                SARASoftName = 0
                Try
                    Dim strLastYear As String = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & DateTime.Now.Year & ";", "MasterYear", "Name").ToString
                    If strLastYear <> "" Then
                        wadate = clsConversionJapaneseCalendar.Get_The_Correct_Year(DateTime.Now, strLastYear, False)
                    End If
                Catch ex As Exception

                End Try
                Dim wYear As String = ""
                ' Takes the characters between the two-character era prefix and 年, turning 元 into
                ' 1.
                If InStr(wadate, "年") >= 3 Then wYear = Mid(wadate, 3, InStr(wadate, "年") - 3)
                If wYear = "元" Then
                    wYear = "1"
                End If
                SARASoftName = lngsoftKF
                If CLng(strYear) < 1 Then
                    MessageBox.Show(ERRORMSG.InitErrorMsg(10), "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtBYear.Focus()
                    Return rtrnYear
                End If
                ' 令和 is checked only against a lower bound; with base 2018, year 3 gives 2021.
                rtrnYear = "2018"
            End If
        End If
        Return rtrnYear
    End Function
    ''' <summary>
    ''' Writes the age into txtNenrei using one of two rules chosen by the AgeCompute setting. Any
    ''' exception is shown in a message box rather than passed on.
    ''' </summary>
    Public Shared Function ComputeMonthDifference(ByVal SetSeirekiBirthDay As DateTime, ByVal SearchYear As Integer, ByVal intYear As Integer, ByVal txtNenrei As System.Windows.Forms.TextBox) As Integer
        '誕生日から年齢を求める(yyyymmddだと 20080901-19770215=200251086といった感じで
        Try
            ' With setting 1 the age is exact: today and the birthday are turned into yyyyMMdd
            ' numbers, subtracted, divided by 10000 and floored, which drops the month-and-day
            ' part. When this year's birthday is still ahead, the subtraction borrows from the
            ' year digits, so a difference of 299999 gives 29, not 30. A birthday left at
            ' DateTime.MinValue is skipped, and the box keeps its text.
            If InitialValues.IniNow_InitialValues("AgeCompute").ToString = "1" Then
                If SetSeirekiBirthDay.ToShortDateString <> "0001/01/01" Then
                    txtNenrei.Text = Math.Floor(((Double.Parse(DateTime.Now.ToString("yyyyMMdd")) - Double.Parse(SetSeirekiBirthDay.ToString("yyyyMMdd"))) / 10000))
                End If
            Else
                ' Otherwise the birth year itself counts as 1, so a search year 30 after the birth
                ' year gives 31.
                txtNenrei.Text = SearchYear - intYear + 1
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "年齢計算", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function
    ''' <summary>
    ''' From the birth date (era, year, month, day) fills the age, the branch of the birth year (干支),
    ''' its nine-star (九星) and its seven-star (七星). An empty or rejected year leaves the boxes as
    ''' ComputeFirstYear leaves them.
    ''' </summary>
    Public Shared Sub ComputeHoshiData(ByVal txtNenrei As System.Windows.Forms.TextBox, ByVal txtEto As System.Windows.Forms.TextBox, ByVal txtKyuuSei As System.Windows.Forms.TextBox, ByVal txtKuyou1 As System.Windows.Forms.TextBox, ByVal txtKuyou2 As System.Windows.Forms.TextBox, ByVal txtTounenSei As System.Windows.Forms.TextBox, ByVal txtShichiSei As System.Windows.Forms.TextBox, ByVal txtBYear As System.Windows.Forms.TextBox, ByVal txtBMonth As System.Windows.Forms.TextBox, ByVal txtBDay As System.Windows.Forms.TextBox, ByVal cmbJapanYear As System.Windows.Forms.ComboBox, ByVal chklstSex As System.Windows.Forms.CheckedListBox)
        Dim strFirstYear As String = ComputeFirstYear(txtBYear.Text, txtNenrei, txtEto, txtKyuuSei, txtKuyou1, txtKuyou2, txtShichiSei, txtTounenSei, txtBYear, cmbJapanYear)
        ' CInt on txtBYear.Text below is reached only after ComputeFirstYear has confirmed the
        ' text is numeric.
        If strFirstYear = "" Then Exit Sub

        '西暦の生年
        Dim intYear As Integer = CInt(strFirstYear) + CInt(txtBYear.Text)
        ' MinValue marks a missing or invalid birth date, which the exact-age rule in
        ' ComputeMonthDifference skips.
        Dim SetSeirekiBirthDay As DateTime = DateTime.MinValue
        If IsNumeric(txtBMonth.Text) And IsNumeric(txtBDay.Text) Then
            Dim intMonth As Integer = CInt(txtBMonth.Text)
            Dim intDay As Integer = CInt(txtBDay.Text)
            If intMonth >= 1 And intMonth <= 12 Then
                ' DaysInMonth uses the computed Western year, so day 29 of month 2 passes only in
                ' a leap year. A month or day out of range leaves the birthday at MinValue, so the
                ' DateTime constructor never throws.
                If intDay >= 1 And intDay <= DateTime.DaysInMonth(intYear, intMonth) Then
                    SetSeirekiBirthDay = New DateTime(intYear, intMonth, intDay)
                End If
            End If
        End If

        '年齢
        ComputeMonthDifference(SetSeirekiBirthDay, DateTime.Now.Year, intYear, txtNenrei)
        '干支（子年は西暦を12で割って4余る年）
        txtEto.Text = Mid("子丑寅卯辰巳午未申酉戌亥", ((intYear - 4) Mod 12) + 1, 1)
        '九星
        txtKyuuSei.Text = VariableList.Search_Hoshi.InitKuyoSei(intYear)
        '七星
        txtShichiSei.Text = Search_Hoshi.InitNanaSei(txtEto.Text)
    End Sub
End Class
