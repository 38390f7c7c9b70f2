' Fills named cells of an xlsx report control with the month, day and, for some dates, weekday of
' dates counted from a death date, and turns digit strings into kanji numerals.
' OutputBothChuuin_xlsx derives each date with DateAdd, converts its month and day to text, passes
' that through Kanji and stores the result in the cell. FormatKanji maps each digit character to a
' kanji numeral and each hyphen to "の". XlsxReportCtrl1 must already hold a template that has
' every cell name used here.
Option Strict Off
Option Explicit On 
Partial Public Class frmOldEdit
	Inherits System.Windows.Forms.Form

#Region "xlsxÇÕÇ†Ç«ÇοïïãåÉǢÉìÉ^Å[Ç©ÇÁè¡Ç∑"
    ''' <summary>
    ''' Each period gets two dates, a pair of cells and then a pair for the next day. The weekly
    ''' periods step by seven days, so week n uses 7n-2 and 7n-1 days. Only the first week, the
    ''' hundredth-day pair and the first-month pair also get weekday cells.
    ''' </summary>
    Private Function OutputBothChuuin_xlsx(ByVal dtDeathDate As Date)
        ' Any exception stops the remaining cells from being written and is passed on to the
        ' caller, whose Catch shows it instead of the preview.
        Try

            ' Offsets are plain day counts, so they can cross a month end. A death on the 28th of
            ' a 31-day month plus 5 gives the 2nd of the next month, so the month cell differs
            ' from the death month.
            XlsxReportCtrl1.Cell("**初七日逮夜月").Value = Kanji(DateAdd(DateInterval.Day, 5, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**初七日逮夜日").Value = Kanji(DateAdd(DateInterval.Day, 5, dtDeathDate).Day.ToString)
            ' Weekday numbers the day counting from Sunday, and WeekdayName with True gives the
            ' abbreviated form of the name for that number.
            XlsxReportCtrl1.Cell("**初七日逮夜曜").Value = WeekdayName(Weekday(DateAdd(DateInterval.Day, 5, dtDeathDate)), True)
            XlsxReportCtrl1.Cell("**初七日中陰月").Value = Kanji(DateAdd(DateInterval.Day, 6, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**初七日中陰日").Value = Kanji(DateAdd(DateInterval.Day, 6, dtDeathDate).Day.ToString)
            XlsxReportCtrl1.Cell("**初七日中陰曜").Value = WeekdayName(Weekday(DateAdd(DateInterval.Day, 6, dtDeathDate)), True)

            ' Week 2 is 7 days after week 1 (12 and 13). Each later pair through the eighth week
            ' adds another 7, ending at 54 and 55.
            XlsxReportCtrl1.Cell("**二七日逮夜月").Value = Kanji(DateAdd(DateInterval.Day, 12, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**二七日逮夜日").Value = Kanji(DateAdd(DateInterval.Day, 12, dtDeathDate).Day.ToString)
            XlsxReportCtrl1.Cell("**二七日中陰月").Value = Kanji(DateAdd(DateInterval.Day, 13, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**二七日中陰日").Value = Kanji(DateAdd(DateInterval.Day, 13, dtDeathDate).Day.ToString)

            XlsxReportCtrl1.Cell("**三七日逮夜月").Value = Kanji(DateAdd(DateInterval.Day, 19, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**三七日逮夜日").Value = Kanji(DateAdd(DateInterval.Day, 19, dtDeathDate).Day.ToString)
            XlsxReportCtrl1.Cell("**三七日中陰月").Value = Kanji(DateAdd(DateInterval.Day, 20, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**三七日中陰日").Value = Kanji(DateAdd(DateInterval.Day, 20, dtDeathDate).Day.ToString)

            XlsxReportCtrl1.Cell("**四七日逮夜月").Value = Kanji(DateAdd(DateInterval.Day, 26, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**四七日逮夜日").Value = Kanji(DateAdd(DateInterval.Day, 26, dtDeathDate).Day.ToString)
            XlsxReportCtrl1.Cell("**四七日中陰月").Value = Kanji(DateAdd(DateInterval.Day, 27, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**四七日中陰日").Value = Kanji(DateAdd(DateInterval.Day, 27, dtDeathDate).Day.ToString)

            XlsxReportCtrl1.Cell("**五七日逮夜月").Value = Kanji(DateAdd(DateInterval.Day, 33, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**五七日逮夜日").Value = Kanji(DateAdd(DateInterval.Day, 33, dtDeathDate).Day.ToString)
            XlsxReportCtrl1.Cell("**五七日中陰月").Value = Kanji(DateAdd(DateInterval.Day, 34, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**五七日中陰日").Value = Kanji(DateAdd(DateInterval.Day, 34, dtDeathDate).Day.ToString)

            XlsxReportCtrl1.Cell("**六七日逮夜月").Value = Kanji(DateAdd(DateInterval.Day, 40, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**六七日逮夜日").Value = Kanji(DateAdd(DateInterval.Day, 40, dtDeathDate).Day.ToString)
            XlsxReportCtrl1.Cell("**六七日中陰月").Value = Kanji(DateAdd(DateInterval.Day, 41, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**六七日中陰日").Value = Kanji(DateAdd(DateInterval.Day, 41, dtDeathDate).Day.ToString)

            XlsxReportCtrl1.Cell("**七七日逮夜月").Value = Kanji(DateAdd(DateInterval.Day, 47, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**七七日逮夜日").Value = Kanji(DateAdd(DateInterval.Day, 47, dtDeathDate).Day.ToString)
            XlsxReportCtrl1.Cell("**七七日中陰月").Value = Kanji(DateAdd(DateInterval.Day, 48, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**七七日中陰日").Value = Kanji(DateAdd(DateInterval.Day, 48, dtDeathDate).Day.ToString)

            XlsxReportCtrl1.Cell("**八七日逮夜月").Value = Kanji(DateAdd(DateInterval.Day, 54, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**八七日逮夜日").Value = Kanji(DateAdd(DateInterval.Day, 54, dtDeathDate).Day.ToString)
            XlsxReportCtrl1.Cell("**八七日中陰月").Value = Kanji(DateAdd(DateInterval.Day, 55, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**八七日中陰日").Value = Kanji(DateAdd(DateInterval.Day, 55, dtDeathDate).Day.ToString)

            ' This pair breaks the weekly step: 98 is fourteen weeks, and 99 is the day after.
            XlsxReportCtrl1.Cell("**百ケ日逮夜月").Value = Kanji(DateAdd(DateInterval.Day, 98, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**百ケ日逮夜日").Value = Kanji(DateAdd(DateInterval.Day, 98, dtDeathDate).Day.ToString)
            XlsxReportCtrl1.Cell("**百ケ日逮夜曜").Value = WeekdayName(Weekday(DateAdd(DateInterval.Day, 98, dtDeathDate)), True)
            XlsxReportCtrl1.Cell("**百ケ日中陰月").Value = Kanji(DateAdd(DateInterval.Day, 99, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**百ケ日中陰日").Value = Kanji(DateAdd(DateInterval.Day, 99, dtDeathDate).Day.ToString)
            XlsxReportCtrl1.Cell("**百ケ日中陰曜").Value = WeekdayName(Weekday(DateAdd(DateInterval.Day, 99, dtDeathDate)), True)


            ' This pair is month-based. DateAdd by one month clamps to the last valid day, so a
            ' death on the 31st followed by a 30-day month gives the 30th, and this earlier cell
            ' then holds the 29th.
            XlsxReportCtrl1.Cell("**初月忌逮夜月").Value = Kanji(DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, dtDeathDate)).Month.ToString)
            XlsxReportCtrl1.Cell("**初月忌逮夜日").Value = Kanji(DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, dtDeathDate)).Day.ToString)
            XlsxReportCtrl1.Cell("**初月忌逮夜曜").Value = WeekdayName(Weekday(DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, dtDeathDate))), True)
            ' Unlike the weekly pairs, this later date is the one-month date itself, and the
            ' earlier date is derived from it by subtracting a day.
            XlsxReportCtrl1.Cell("**初月忌中陰月").Value = Kanji(DateAdd(DateInterval.Month, 1, dtDeathDate).Month.ToString)
            XlsxReportCtrl1.Cell("**初月忌中陰日").Value = Kanji(DateAdd(DateInterval.Month, 1, dtDeathDate).Day.ToString)
            XlsxReportCtrl1.Cell("**初月忌中陰曜").Value = WeekdayName(Weekday(DateAdd(DateInterval.Month, 1, dtDeathDate)), True)


        Catch ex As System.Exception
            ' A bare Throw rethrows while keeping the original stack trace.
            Throw
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Builds the result one character at a time, so "12-3" gives "一二の三". Characters other than
    ''' digits and hyphens are copied unchanged. An empty input skips the loop and returns Nothing,
    ''' because KanjiVal is never assigned.
    ''' </summary>
    Private Function FormatKanji(ByVal ConvertedValue As String) As String
        Dim intcnt As Long
        Dim KanjiVal As String
        For intcnt = 1 To Len(ConvertedValue)
            ' The Try wraps a single character, so an exception while converting one character
            ' drops only that character and the loop goes on.
            Try
                If IsNumeric(Mid(ConvertedValue, intcnt, 1)) = True Then
                    ' Mid is 1-based, so digit d sits at position d+1 of the numeral string: 0
                    ' maps to 〇 and 9 to 九.
                    KanjiVal = KanjiVal & Mid("〇一二三四五六七八九", CInt(Mid(ConvertedValue, intcnt, 1)) + 1, 1)
                Else
                    If Mid(ConvertedValue, intcnt, 1) = "-" Then
                        KanjiVal = KanjiVal & "の"
                    Else
                        KanjiVal = KanjiVal & Mid(ConvertedValue, intcnt, 1)
                    End If
                End If
            Catch ex As System.Exception
            End Try
        Next intcnt
        FormatKanji = KanjiVal

    End Function

#End Region

End Class
