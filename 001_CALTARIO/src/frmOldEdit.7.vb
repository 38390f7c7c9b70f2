' Computes a set of dates derived from a date of death and shows them in several forms in this
' form's arrays of text boxes and labels. Both routines fill the shared array dtSetMeiniti. Slots
' 0 to 8 hold the death date plus a day offset, and slot 9 is reached by month arithmetic. For
' each slot they write a kanji month-day text, the plain date string, a year label looked up in
' the MasterYear table of an Access database, and a weekday name. MeinitiKeisan reads its offsets
' and month mode from shared values and settings, while MeinitiKeisan2 takes them as arguments.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Control arrays indexed 0 to 9, in step with dtSetMeiniti, so each index displays the same
    ''' derived date; they need at least ten elements before either routine runs.
    ''' </summary>
    Private Shared txtUseDay() As System.Windows.Forms.TextBox
    Private Shared txtUseWeek() As System.Windows.Forms.TextBox
    Private Shared lblChuuinYear() As System.Windows.Forms.Label
    Private Shared txtScheduleDay() As System.Windows.Forms.TextBox
    Private Shared ckScheduleKB() As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Set True by MeinitiKeisan only after it finishes without reaching its outer error handler;
    ''' MeinitiKeisan2 leaves it unchanged.
    ''' </summary>
    Private Shared dethdateloadfg As Boolean

    '命日計算
    Private Sub MeinitiKeisan(ByVal DeadDate As Date)
        Dim i As Integer
        Dim nichiji As Date
        Dim stYoson As String '予定和暦年号
        Try
            'Initialize Anniversary information array
            For i = 0 To 9
                ' Resets all ten slots to the default Date before any are recomputed, so a failure
                ' partway through leaves no dates from an earlier call.
                dtSetMeiniti(i) = Nothing
            Next
            ' Each offset is added as whole days: a death date of 2021-05-10 with an offset of 6
            ' gives 2021-05-16.
            dtSetMeiniti(0) = DateAdd(DateInterval.Day, Day7int, DeadDate)
            dtSetMeiniti(1) = DateAdd(DateInterval.Day, Day27int, DeadDate)
            dtSetMeiniti(2) = DateAdd(DateInterval.Day, Day37int, DeadDate)
            dtSetMeiniti(3) = DateAdd(DateInterval.Day, Day47int, DeadDate)
            dtSetMeiniti(4) = DateAdd(DateInterval.Day, Day57int, DeadDate)
            dtSetMeiniti(5) = DateAdd(DateInterval.Day, Day67int, DeadDate)
            dtSetMeiniti(6) = DateAdd(DateInterval.Day, Day77int, DeadDate)
            dtSetMeiniti(7) = DateAdd(DateInterval.Day, Day87int, DeadDate)
            dtSetMeiniti(8) = DateAdd(DateInterval.Day, Day100int, DeadDate)

            For i = 0 To 8
                ' Joins the kanji forms of month and day from the two helper lookups and appends
                ' 日; the schedule box gets the full date string instead.
                txtUseDay(i).Text = kanjiMonthChuuin(dtSetMeiniti(i).Month.ToString) & kanjiChuuin(dtSetMeiniti(i).Day.ToString) & "日"
                txtScheduleDay(i).Text = dtSetMeiniti(i).ToString
            Next
            Dim adpYear As OleDb.OleDbDataAdapter
            Dim dstYear As DataSet

            Try
                ' The database path comes from the MasterYearAnniversary setting. Fill opens and
                ' closes the connection itself, and the Finally block closes it as well.
                conYear.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" _
                      & InitialValues.IniMDB_InitialValues("MasterYearAnniversary").ToString _
                      & ";Persist Security Info=False"

                adpYear = New OleDb.OleDbDataAdapter("SELECT * FROM MasterYear", conYear)
                dstYear = New DataSet()
                adpYear.Fill(dstYear, "MasterYear")

                For i = 0 To 8
                    ' Filters the loaded table to the row whose Code equals the date's Western
                    ' year, e.g. Code=2021; the filter is replaced on each pass, so no earlier
                    ' year carries over.
                    dstYear.Tables("MasterYear").DefaultView.RowFilter = "Code=" & dtSetMeiniti(i).Year & ""
                    'If a record is not found, write a year of record.
                    If dstYear.Tables("MasterYear").DefaultView.Count = 0 Then
                        ' Without a matching row the label falls back to the Western year with 年,
                        ' such as 2021年.
                        lblChuuinYear(i).Text = dtSetMeiniti(i).Year.ToString & "年"
                    Else
                        lblChuuinYear(i).Text = clsConversionJapaneseCalendar.Convert_To_NewEra(dtSetMeiniti(i), dstYear.Tables("MasterYear").DefaultView(0).Item("Name").ToString, True)
                    End If
                Next
            Catch ex As Exception
            Finally
                If Not conYear Is Nothing Then conYear.Close()
                If Not adpYear Is Nothing Then adpYear.Dispose()
                If Not dstYear Is Nothing Then dstYear.Dispose()
            End Try

            ' The year-name query for slot 9 is built in two steps, because its WHERE clause needs
            ' the month-based date computed below.
            stYoson = "SELECT Name FROM MasterYear"
            '１－７日または２－８日をチェック
            Select Case InitialValues.IniChuuin_InitialValues("DayHGFG").ToString
                ' With DayHGFG "1" the date is one month later minus a day, with "2" two months
                ' later, otherwise one month later. For 2021-05-10 these give 2021-06-09,
                ' 2021-07-10 and 2021-06-10; DateAdd clamps to the month end, so 2020-01-31 plus
                ' one month is 2020-02-29.
                Case "1"

                    '月-日を計算
                    nichiji = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, DeadDate))
                Case "2"

                    '月-日を計算
                    nichiji = DateAdd(DateInterval.Month, 2, DeadDate)
                Case Else


                    '月-日を計算
                    nichiji = DateAdd(DateInterval.Month, 1, DeadDate)
            End Select

            txtUseDay(9).Text = kanjiMonthChuuin(nichiji.Month.ToString) & kanjiChuuin(nichiji.Day.ToString) & "日"

            txtScheduleDay(9).Text = nichiji.ToString

            '和暦年号を格納
            stYoson = stYoson & " WHERE Code=" & nichiji.Year & ""
            dtSetMeiniti(9) = nichiji
            Try
                ' Unlike slots 0 to 8, this label shows the queried Name directly with no
                ' Western-year fallback, and any error leaves the label text unchanged.
                lblChuuinYear(9).Text = CommandDataSet.FormInitSelectData(stYoson, "MasterYear", "Name").ToString
            Catch ex As Exception
            End Try

            For i = 0 To 8
                ' Each weekday name is built from VB.Weekday's number for the date; txtWeek0 shows
                ' the weekday of the death date itself.
                txtUseWeek(i).Text = VB.WeekdayName(VB.Weekday(dtSetMeiniti(i)), False, FirstDayOfWeek.System)
            Next
            txtWeek0.Text = VB.WeekdayName(VB.Weekday(DeadDate), False, FirstDayOfWeek.System)
            txtUseWeek(9).Text = VB.WeekdayName(VB.Weekday(nichiji), False, FirstDayOfWeek.System)

            dethdateloadfg = True
        Catch ex As Exception
            ' Any failure outside the inner handlers is reported with this title, and the routine
            ' stops there without setting dethdateloadfg.
            MessageBox.Show(ex.Message, "命日計算", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    '命日計算
    Private Sub MeinitiKeisan2(ByVal DeadDate As Date,
                               ByVal Day7 As Integer,
                               ByVal Day27 As Integer,
                               ByVal Day37 As Integer,
                               ByVal Day47 As Integer,
                               ByVal Day57 As Integer,
                               ByVal Day67 As Integer,
                               ByVal Day77 As Integer,
                               ByVal Day87 As Integer,
                               ByVal Day100 As Integer,
                               ByVal HGFg As Long)
        Dim i As Integer
        Dim nichiji As Date
        Dim stYoson As String '予定和暦年号
        Try
            i = 0
            'Initialize Anniversary information array
            For i = 0 To 9
                dtSetMeiniti(i) = Nothing
            Next
            ' Same offsets as MeinitiKeisan but supplied by the caller, so other day counts can be
            ' applied without touching shared values; a negative count moves the date earlier.
            dtSetMeiniti(0) = DateAdd(DateInterval.Day, Day7, DeadDate)
            dtSetMeiniti(1) = DateAdd(DateInterval.Day, Day27, DeadDate)
            dtSetMeiniti(2) = DateAdd(DateInterval.Day, Day37, DeadDate)
            dtSetMeiniti(3) = DateAdd(DateInterval.Day, Day47, DeadDate)
            dtSetMeiniti(4) = DateAdd(DateInterval.Day, Day57, DeadDate)
            dtSetMeiniti(5) = DateAdd(DateInterval.Day, Day67, DeadDate)
            dtSetMeiniti(6) = DateAdd(DateInterval.Day, Day77, DeadDate)
            dtSetMeiniti(7) = DateAdd(DateInterval.Day, Day87, DeadDate)
            dtSetMeiniti(8) = DateAdd(DateInterval.Day, Day100, DeadDate)

            For i = 0 To 8
                txtUseDay(i).Text = kanjiMonthChuuin(dtSetMeiniti(i).Month.ToString) & kanjiChuuin(dtSetMeiniti(i).Day.ToString) & "日"
                txtScheduleDay(i).Text = dtSetMeiniti(i).ToString
            Next
            Dim adpYear As OleDb.OleDbDataAdapter
            Dim dstYear As DataSet

            Try
                conYear.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" _
                      & InitialValues.IniMDB_InitialValues("MasterYearAnniversary").ToString _
                      & ";Persist Security Info=False"

                adpYear = New OleDb.OleDbDataAdapter("SELECT * FROM MasterYear", conYear)
                dstYear = New DataSet()
                adpYear.Fill(dstYear, "MasterYear")

                For i = 0 To 8
                    ' Same per-year lookup as in MeinitiKeisan, reusing one loaded table for all
                    ' nine dates.
                    dstYear.Tables("MasterYear").DefaultView.RowFilter = "Code=" & dtSetMeiniti(i).Year & ""
                    'If a record is not found, write a year of record.
                    If dstYear.Tables("MasterYear").DefaultView.Count = 0 Then
                        lblChuuinYear(i).Text = dtSetMeiniti(i).Year.ToString & "年"
                    Else
                        lblChuuinYear(i).Text = clsConversionJapaneseCalendar.Convert_To_NewEra(dtSetMeiniti(i), dstYear.Tables("MasterYear").DefaultView(0).Item("Name").ToString, True)
                    End If
                Next
            Catch ex As Exception
            Finally
                If Not conYear Is Nothing Then conYear.Close()
                If Not adpYear Is Nothing Then adpYear.Dispose()
                If Not dstYear Is Nothing Then dstYear.Dispose()
            End Try

            stYoson = "SELECT Name FROM MasterYear"
            '１－７日または２－８日をチェック
            Select Case HGFg
                ' HGFg is compared as a number here, whereas MeinitiKeisan compares the setting as
                ' the strings "1" and "2"; each mode yields the same dates in both routines.
                Case 1

                    '月-日を計算
                    nichiji = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, DeadDate))
                Case 2

                    '月-日を計算
                    nichiji = DateAdd(DateInterval.Month, 2, DeadDate)
                Case Else


                    '月-日を計算
                    nichiji = DateAdd(DateInterval.Month, 1, DeadDate)
            End Select


            txtUseDay(9).Text = kanjiMonthChuuin(nichiji.Month.ToString) & kanjiChuuin(nichiji.Day.ToString) & "日"

            txtScheduleDay(9).Text = nichiji.ToString

            '和暦年号を格納
            stYoson = stYoson & " WHERE Code=" & nichiji.Year & ""
            dtSetMeiniti(9) = nichiji
            Try
                ' As in MeinitiKeisan, a failed or empty lookup leaves the slot 9 year label as it
                ' was.
                lblChuuinYear(9).Text = CommandDataSet.FormInitSelectData(stYoson, "MasterYear", "Name").ToString
            Catch ex As Exception
            End Try

            For i = 0 To 8
                txtUseWeek(i).Text = VB.WeekdayName(VB.Weekday(dtSetMeiniti(i)), False, FirstDayOfWeek.System)
            Next
            txtWeek0.Text = VB.WeekdayName(VB.Weekday(DeadDate), False, FirstDayOfWeek.System)
            txtUseWeek(9).Text = VB.WeekdayName(VB.Weekday(nichiji), False, FirstDayOfWeek.System)

        Catch ex As Exception
            ' The error title differs from MeinitiKeisan's, which tells the two routines apart
            ' when a message appears.
            MessageBox.Show(ex.Message, "命日和暦DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
