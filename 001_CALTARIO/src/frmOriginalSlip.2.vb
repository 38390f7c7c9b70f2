' Fills an Excel report template through XlsReportCtrl1 from the form's controls: the slip date
' with its Japanese-era year, the section name, the householder, the summary text, seven item rows
' of label, memo and amount, and a grand total. Each amount is written once as a whole string and
' once split one character per cell, right-aligned into place-value cells from ones up to
' millions. The digit cells are blanked first because the split writes only as many cells as the
' amount has characters. While the year is looked up in MasterYear, SARASoftName is held at 0 and
' then restored. Failures come back as a True return value instead of an exception.
Option Strict Off
Option Explicit On
Imports VBReport.XlsReportCtrl
Partial Public Class frmOriginalSlip
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Item captions for the seven slip rows, read as lblItem(0) to lblItem(6), so it must hold at
    ''' least seven labels before the report is filled; being Shared, it is the same array for every
    ''' instance of the form.
    ''' </summary>
    Private Shared lblItem() As System.Windows.Forms.Label
    Friend WithEvents txtSectionName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The grand total. Its value becomes a string and is spread over the goukei digit cells in the
    ''' same way as each row amount.
    ''' </summary>
    Friend WithEvents numTotalKingaku As GrapeCity.Win.Input.Number

#Region "エクセル帳票関連処理(XlsReportCtrl)"

    ''' <summary>
    ''' Excelデータ設定処理
    ''' </summary>
    ''' <returns>True:エラー有り False:エラー無し</returns>
    Private Function SetData_xls() As Boolean

        ' year is assigned only when the era lookup succeeds, so after a failed lookup the year
        ' cell gets Nothing.
        Dim goukei, year, month, day As String
        Dim ret As Boolean = False

        Try

            ' The total digit cells are cleared first because the split below writes only the
            ' low-order cells. A three-character total fills goukei100, goukei10 and goukei1 and
            ' leaves the higher cells blank instead of showing an earlier total.
            Me.XlsReportCtrl1.Cell("**goukei1000000").Value = ""
            Me.XlsReportCtrl1.Cell("**goukei100000").Value = ""
            Me.XlsReportCtrl1.Cell("**goukei10000").Value = ""
            Me.XlsReportCtrl1.Cell("**goukei1000").Value = ""
            Me.XlsReportCtrl1.Cell("**goukei100").Value = ""
            Me.XlsReportCtrl1.Cell("**goukei10").Value = ""
            Me.XlsReportCtrl1.Cell("**goukei1").Value = ""

            '各金額の取得
            i = 0
            ' Rows are numbered 1 to 7 in the cell names (k1 to k7), so i + 1 maps the zero-based
            ' loop index to the row. Every row's seven digit cells are blanked for the same reason
            ' as the total cells.
            For i = 0 To 6
                Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1000000").Value = ""
                Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-100000").Value = ""
                Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-10000").Value = ""
                Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1000").Value = ""
                Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-100").Value = ""
                Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-10").Value = ""
                Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1").Value = ""
            Next

            ' With an empty date box, all four date cells are skipped. Text that DateTime.Parse
            ' cannot read throws and reaches the outer Catch, so the rest of the report is not
            ' filled and True is returned.
            If txtMeisaiDate.Text <> "" Then
                Dim MeisaiDate As DateTime = DateTime.Parse(Me.txtMeisaiDate.Text())
                Dim targetYear As String = ""
                Dim sararec As Long
                ' The year lookup runs with SARASoftName at 0. The inner Catch records lookup
                ' errors without rethrowing, so the saved value is put back whether or not the query fails.
                sararec = SARASoftName
                SARASoftName = 0

                '和暦対応
                Try
                    ' The Name is looked up by the Gregorian year as Code. If nothing is found or
                    ' the query throws, year is not set and the function reports failure.
                    targetYear = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & MeisaiDate.Year & ";", "MasterYear", "Name").ToString()
                    If targetYear <> "" Then
                        '和暦元年に対応
                        year = clsConversionJapaneseCalendar.Get_The_Correct_Year(MeisaiDate, targetYear, False)
                    Else
                        ret = True
                    End If

                Catch ex As Exception
                    ret = True
                End Try

                SARASoftName = sararec

                ' These are written even when the era lookup failed. Month and day go in as plain
                ' integers with no zero padding.
                Me.XlsReportCtrl1.Cell("**meisaidate").Value = MeisaiDate.ToShortDateString
                Me.XlsReportCtrl1.Cell("**year").Value = year
                Me.XlsReportCtrl1.Cell("**month").Value = MeisaiDate.Month
                Me.XlsReportCtrl1.Cell("**day").Value = MeisaiDate.Day
            End If
            ' The header text fields are filled whether or not a date was entered.
            Me.XlsReportCtrl1.Cell("**sectionname").Value = Me.txtSectionName.Text
            Me.XlsReportCtrl1.Cell("**setainushi").Value = Me.txtSetainushi.Text
            Me.XlsReportCtrl1.Cell("**tekiyou").Value = Me.txtTekiyou.Text

            '摘要、金額の取得
            Dim Kingaku As String
            Dim cnt As Integer

            i = 0

            For i = 0 To 6
                Me.XlsReportCtrl1.Cell("**item" & i + 1).Value = lblItem(i).Text
                Me.XlsReportCtrl1.Cell("**memo" & i + 1).Value = txtMemo(i).Text
                ' Every character of this string takes one digit cell, so whatever the control's
                ' value turns into is copied as it stands, one character at a time.
                Kingaku = CStr(numKingaku(i).Value)
                Me.XlsReportCtrl1.Cell("**kingaku" & i + 1).Value = Kingaku

                cnt = 0
                ' Each pass rewrites the cells for the current length, so the last pass, where cnt
                ' equals the length, sets the final values. For "12345", Case 5 writes 1 to
                ' -10000, 2 to -1000, 3 to -100, 4 to -10 and 5 to -1. A string longer than seven
                ' characters matches no Case after 7, so the cells keep what Case 7 wrote, which
                ' is its first seven characters.
                For cnt = 1 To Len(Kingaku)

                    Select Case cnt
                        Case 1
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1").Value = Mid(Kingaku, 1, 1)
                        Case 2
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-10").Value = Mid(Kingaku, 1, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1").Value = Mid(Kingaku, 2, 1)
                        Case 3
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-100").Value = Mid(Kingaku, 1, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-10").Value = Mid(Kingaku, 2, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1").Value = Mid(Kingaku, 3, 1)
                        Case 4
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1000").Value = Mid(Kingaku, 1, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-100").Value = Mid(Kingaku, 2, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-10").Value = Mid(Kingaku, 3, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1").Value = Mid(Kingaku, 4, 1)
                        Case 5
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-10000").Value = Mid(Kingaku, 1, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1000").Value = Mid(Kingaku, 2, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-100").Value = Mid(Kingaku, 3, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-10").Value = Mid(Kingaku, 4, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1").Value = Mid(Kingaku, 5, 1)
                        Case 6
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-100000").Value = Mid(Kingaku, 1, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-10000").Value = Mid(Kingaku, 2, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1000").Value = Mid(Kingaku, 3, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-100").Value = Mid(Kingaku, 4, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-10").Value = Mid(Kingaku, 5, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1").Value = Mid(Kingaku, 6, 1)
                        Case 7
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1000000").Value = Mid(Kingaku, 1, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-100000").Value = Mid(Kingaku, 2, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-10000").Value = Mid(Kingaku, 3, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1000").Value = Mid(Kingaku, 4, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-100").Value = Mid(Kingaku, 5, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-10").Value = Mid(Kingaku, 6, 1)
                            Me.XlsReportCtrl1.Cell("**k" & i + 1 & "-1").Value = Mid(Kingaku, 7, 1)
                    End Select

                Next

            Next

            ' The total uses the same right-aligned split as the rows and reuses i as the position
            ' counter. For "980", goukei100 gets 9, goukei10 gets 8 and goukei1 gets 0.
            goukei = CStr(numTotalKingaku.Value)
            Me.XlsReportCtrl1.Cell("**goukei").Value = goukei

            i = 0
            For i = 1 To Len(goukei)
                Select Case i
                    Case 1
                        Me.XlsReportCtrl1.Cell("**goukei1").Value = Mid(goukei, 1, 1)
                    Case 2
                        Me.XlsReportCtrl1.Cell("**goukei10").Value = Mid(goukei, 1, 1)
                        Me.XlsReportCtrl1.Cell("**goukei1").Value = Mid(goukei, 2, 1)
                    Case 3
                        Me.XlsReportCtrl1.Cell("**goukei100").Value = Mid(goukei, 1, 1)
                        Me.XlsReportCtrl1.Cell("**goukei10").Value = Mid(goukei, 2, 1)
                        Me.XlsReportCtrl1.Cell("**goukei1").Value = Mid(goukei, 3, 1)
                    Case 4
                        Me.XlsReportCtrl1.Cell("**goukei1000").Value = Mid(goukei, 1, 1)
                        Me.XlsReportCtrl1.Cell("**goukei100").Value = Mid(goukei, 2, 1)
                        Me.XlsReportCtrl1.Cell("**goukei10").Value = Mid(goukei, 3, 1)
                        Me.XlsReportCtrl1.Cell("**goukei1").Value = Mid(goukei, 4, 1)
                    Case 5
                        Me.XlsReportCtrl1.Cell("**goukei10000").Value = Mid(goukei, 1, 1)
                        Me.XlsReportCtrl1.Cell("**goukei1000").Value = Mid(goukei, 2, 1)
                        Me.XlsReportCtrl1.Cell("**goukei100").Value = Mid(goukei, 3, 1)
                        Me.XlsReportCtrl1.Cell("**goukei10").Value = Mid(goukei, 4, 1)
                        Me.XlsReportCtrl1.Cell("**goukei1").Value = Mid(goukei, 5, 1)
                    Case 6
                        Me.XlsReportCtrl1.Cell("**goukei100000").Value = Mid(goukei, 1, 1)
                        Me.XlsReportCtrl1.Cell("**goukei10000").Value = Mid(goukei, 2, 1)
                        Me.XlsReportCtrl1.Cell("**goukei1000").Value = Mid(goukei, 3, 1)
                        Me.XlsReportCtrl1.Cell("**goukei100").Value = Mid(goukei, 4, 1)
                        Me.XlsReportCtrl1.Cell("**goukei10").Value = Mid(goukei, 5, 1)
                        Me.XlsReportCtrl1.Cell("**goukei1").Value = Mid(goukei, 6, 1)
                    Case 7
                        Me.XlsReportCtrl1.Cell("**goukei1000000").Value = Mid(goukei, 1, 1)
                        Me.XlsReportCtrl1.Cell("**goukei100000").Value = Mid(goukei, 2, 1)
                        Me.XlsReportCtrl1.Cell("**goukei10000").Value = Mid(goukei, 3, 1)
                        Me.XlsReportCtrl1.Cell("**goukei1000").Value = Mid(goukei, 4, 1)
                        Me.XlsReportCtrl1.Cell("**goukei100").Value = Mid(goukei, 5, 1)
                        Me.XlsReportCtrl1.Cell("**goukei10").Value = Mid(goukei, 6, 1)
                        Me.XlsReportCtrl1.Cell("**goukei1").Value = Mid(goukei, 7, 1)
                End Select
            Next

            ' Horizontal page centring is set once, after all the cells have been written.
            Me.XlsReportCtrl1.Page.Attr.Center = VBReport.XlsReportCtrl.xlPageCenter.CenterHorz


        Catch ex As Exception
            ' Any exception during the fill returns True. Cells written before the failure keep
            ' their new values.
            ret = True
        End Try

        ' True can come back even when every cell was written, because a failed year lookup only
        ' sets the flag and the fill then carries on.
        Return ret

    End Function


#End Region
End Class
