' Fills an income and expenditure report template through either a VBReport XlsReportCtrl or an
' XlsxReportCtrl, using two shared functions that do the same steps and differ only in control
' type and error caption. Each reads a fixed XML settings file into a DataSet and uses its
' MasterKoumoku table. It writes header cells (print date, title, the shared accounting name,
' period dates in Gregorian and era form), then a block of cells for each used income or expense
' item, then section totals computed over the table. Cells are addressed as "**" plus an optional
' section prefix, a field label and a per-section row number. Both return True when loading or
' filling fails and False on success, and dispose the view and DataSet in Finally.
Imports System
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports VariableList.clsTransliteration


''' <summary>
''' 収入支出計算書帳票　各種処理
''' </summary>
Public Class IncomeStatementManager


    ''' <summary>
    ''' 帳票への値の設定　収入支出計算書　VBReports5
    ''' </summary>
    ''' <param name="ctrlXlsReportCtrl">追加帳票コントロール</param>
    ''' <param name="FormTitle">帳票タイトル</param>
    ''' <param name="PrintDate">印刷日</param>
    ''' <returns>True:エラーあり,False:エラーなし</returns>
    ''' <remarks></remarks>
    Public Shared Function Setting_Value_IncomeStatement_VB_Reports5(ByVal ctrlXlsReportCtrl As VBReport.XlsReportCtrl.XlsReportCtrl, ByVal FormTitle As String, ByVal PrintDate As String) As Boolean

        ' Each year name is looked up by the calendar year of its period end. If a lookup throws,
        ' that name keeps its empty default, and the era text below is still built from it.
        Dim strYear_Start As String 'その年の名称（年名称)
        Dim strYear_End As String   'その年の名称（年名称)

        Dim strKanaNendo_Start As String
        Dim strKanaNendo_End As String

        Dim strKangoNendo_Start As String
        Dim strKangoNendo_End As String

        ' ds is created before the load so the catch that follows can dispose it when ReadXml
        ' fails.
        Dim ds As New DataSet()
        Dim dt As New DataTable()

        Dim Dview As New DataView()
        Dim strFilePath As String
        ' i is the row suffix appended to each item cell name. It is reassigned from In_Number or
        ' Out_Number on every row, so income and expense rows are numbered independently, each
        ' starting at 1.
        Dim i As Integer = 1 '行用
        ' Per-section counters that only increase, by one for each row of that section.
        Dim In_Number As Integer = 0
        Dim Out_Number As Integer = 0
        ' Section prefix, 収入 or 支出, chosen per row from ShuushiKB and placed between "**" and the
        ' field label.
        Dim MatsuGyoStr As String
        strYear_Start = ""
        strKanaNendo_Start = ""
        strKangoNendo_Start = ""

        strYear_End = ""
        strKanaNendo_End = ""
        strKangoNendo_End = ""

        MatsuGyoStr = ""

        Try
            ' A missing or unreadable file ends the method here with True and no message. Failures
            ' inside the fill block show a dialog instead.
            strFilePath = "c:\caltario\bin\reports\PrintKamokuSetting.xml"
            ds.ReadXml(strFilePath)
        Catch ex As Exception
            ds.Dispose()
            Return True
        End Try

        ''Dviewで「収支区分が3以外で使用がTrue」のものを表示順・並び順で抽出
        Dview = New DataView(ds.Tables("MasterKoumoku"), "ShuushiKB<>3 AND ShiyouFg=True", "Hyoujijun, Narabi", DataViewRowState.CurrentRows)

        ' The totals below call Compute on the whole table with filters matching the view's row
        ' filter, so they cover the same income and expense rows that are printed, regardless of
        ' the view's sort.
        dt = ds.Tables("MasterKoumoku")

        Try
            'VBReports5
            With ctrlXlsReportCtrl
                'そのほかの帳票タイトル
                'そのほかの帳票の帳票タイトルをメイン帳票に設定する。
                .Cell("**印刷日").Value = PrintDate
                .Cell("**帳票タイトル").Value = FormTitle

                '会計名
                .Cell("**会計名").Value = AccountingName

                '会計期間開始日、終了日
                .Cell("**会計期間開始日").Value = AccountingPeriodStartDate.ToShortDateString
                ' ToShortDateString uses the current culture's short date pattern.
                .Cell("**会計期間終了日").Value = AccountingPeriodEndDate.ToShortDateString


                ' Only the year-name lookups are guarded here. Whichever lookup has not completed
                ' keeps its empty default, and filling continues.
                Try
                    '和暦開始日・終了日の取得（年の名称を取得する）
                    strYear_Start = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & AccountingPeriodStartDate.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
                    strYear_End = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & AccountingPeriodEndDate.Year & "", "MasterYear", "Name", "MasterYearAnniversary")


                Catch ex As Exception
                    '年の名称を取得できない場合は何もしない

                End Try

                ' The era label is the first two characters of the looked-up name. The year part
                ' comes from clsTransliteration.VarKanjiConversion applied to the full name, and
                ' both are joined in front of 年.
                strKanaNendo_Start = Left(strYear_Start, 2) '年の名称の先頭２文字（元号）を取得する。
                strKangoNendo_Start = clsTransliteration.VarKanjiConversion(strYear_Start)
                strKanaNendo_End = Left(strYear_End, 2) '年の名称の先頭２文字（元号）を取得する。
                strKangoNendo_End = clsTransliteration.VarKanjiConversion(strYear_End)

                '和暦名称に数字を連結して文字列を作成し設定する。
                .Cell("**会計期間開始日和暦").Value = strKanaNendo_Start & strKangoNendo_Start & "年" & CStr(AccountingPeriodStartDate.Month) & "月" & CStr(AccountingPeriodStartDate.Day) & "日"
                ' Month and day are written without zero padding, for example 3月31日 rather than
                ' 03月31日.
                .Cell("**会計期間終了日和暦").Value = strKanaNendo_End & strKangoNendo_End & "年" & CStr(AccountingPeriodEndDate.Month) & "月" & CStr(AccountingPeriodEndDate.Day) & "日"

                ' Rows come sorted by Hyoujijun, then Narabi, with ShuushiKB 3 and unused items
                ' filtered out. For rows in view order with ShuushiKB 1, 1, 2, 1, the cells filled
                ' are 収入…1, 収入…2, 支出…1 and 収入…3.
                For Each drv As DataRowView In Dview
                    Select Case drv.Row("ShuushiKB").ToString
                        ' Only ShuushiKB values 1 and 2 change the prefix and the row index.
                        Case "1"
                            MatsuGyoStr = "収入"
                            In_Number += 1
                            i = In_Number
                        Case "2"
                            MatsuGyoStr = "支出"
                            Out_Number += 1
                            i = Out_Number
                    End Select

                    '大科目番号
                    If Not IsNumeric(drv.Row("DkamokuNo").ToString) Then
                        ' Non-numeric or empty numbers are written as 0. A value that IsNumeric
                        ' accepts but Long.Parse rejects, such as one with a decimal point, throws
                        ' and ends in the error dialog with True.
                        .Cell("**" & MatsuGyoStr & "大科目番号" & i).Value = 0
                    Else
                        .Cell("**" & MatsuGyoStr & "大科目番号" & i).Value = Long.Parse(drv.Row("DkamokuNo").ToString)
                    End If

                    '中科目番号
                    If Not IsNumeric(drv.Row("CkamokuNo").ToString) Then
                        .Cell("**" & MatsuGyoStr & "中科目番号" & i).Value = 0
                    Else
                        .Cell("**" & MatsuGyoStr & "中科目番号" & i).Value = Long.Parse(drv.Row("CkamokuNo").ToString)
                    End If


                    '小科目番号
                    If Not IsNumeric(drv.Row("SkamokuNo").ToString) Then
                        .Cell("**" & MatsuGyoStr & "小科目番号" & i).Value = 0
                    Else
                        .Cell("**" & MatsuGyoStr & "小科目番号" & i).Value = Long.Parse(drv.Row("SkamokuNo").ToString)
                    End If


                    '大科目名称
                    'テンプレートのセルに設定。

                    .Cell("**" & MatsuGyoStr & "大科目名" & i).Value = Trim(drv.Row("DkamokuName").ToString)
                    '中科目名称
                    'テンプレートのセルに設定。
                    .Cell("**" & MatsuGyoStr & "中科目名" & i).Value = Trim(drv.Row("CkamokuName").ToString)
                    '小科目名称
                    'テンプレートのセルに設定。
                    .Cell("**" & MatsuGyoStr & "小科目名" & i).Value = Trim(drv.Row("SkamokuName").ToString)

                    '当該月予算額
                    If Not IsNumeric(drv.Row("Yosan").ToString) Then
                        ' Budget, settlement and balance use the same 0 fallback. The balance cell
                        ' takes the row's own Zan value, while the section totals below derive
                        ' balance from Yosan minus Kessan.
                        .Cell("**" & MatsuGyoStr & "予算額" & i).Value = 0
                    Else
                        .Cell("**" & MatsuGyoStr & "予算額" & i).Value = Long.Parse(drv.Row("Yosan").ToString)
                    End If


                    '当該月決算額
                    If Not IsNumeric(drv.Row("Kessan").ToString) Then
                        .Cell("**" & MatsuGyoStr & "決算額" & i).Value = 0
                    Else
                        .Cell("**" & MatsuGyoStr & "決算額" & i).Value = Long.Parse(drv.Row("Kessan").ToString)
                    End If

                    '残高
                    If Not IsNumeric(drv.Row("Zan").ToString) Then
                        .Cell("**" & MatsuGyoStr & "残高" & i).Value = 0
                    Else
                        .Cell("**" & MatsuGyoStr & "残高" & i).Value = Long.Parse(drv.Row("Zan").ToString)
                    End If

                    '達成率
                    If Not IsNumeric(drv.Row("TasseiRitu").ToString) Then
                        .Cell("**" & MatsuGyoStr & "達成率" & i).Value = 0
                    Else
                        ' The achievement rate is parsed as Double, so fractional values such as
                        ' 87.5 are kept, unlike the Long fields above.
                        .Cell("**" & MatsuGyoStr & "達成率" & i).Value = Double.Parse(drv.Row("TasseiRitu").ToString)
                    End If
                Next

                '収入予算額合計
                Dim Syunyu_Yosan As Object
                Dim Syunyu_Kessan As Object
                ' Holds Sum(Yosan) minus Sum(Kessan) for the income section rather than a sum of
                ' Zan. For example, budgets 1000 and 500 with settlements 800 and 300 give 1500 −
                ' 1100 = 400.
                Dim Syunyu_Zan As Object

                Dim Shishutsu_Yosan As Object
                ' The income and expense settlement totals also feed the final difference cell,
                ' where DBNull is replaced by 0 before subtracting. For example, income 1100 and
                ' expense 900 give 200, and income 1100 with no expense rows gives 1100.
                Dim Shishutsu_Kessan As Object
                Dim Shishutsu_Zan As Object


                ' Compute returns DBNull when no rows match the filter, so a section with no used
                ' items leaves its total cells holding DBNull.
                Syunyu_Yosan = dt.Compute("Sum(Yosan)", "ShuushiKB=1 AND ShiyouFg=True")

                '収入決算額合計
                Syunyu_Kessan = dt.Compute("Sum(Kessan)", "ShuushiKB=1 AND ShiyouFg=True")

                '収入残高合計
                Syunyu_Zan = dt.Compute("Sum(Yosan)-Sum(Kessan)", "ShuushiKB=1 AND ShiyouFg=True")

                '支出予算額合計
                Shishutsu_Yosan = dt.Compute("Sum(Yosan)", "ShuushiKB=2 AND ShiyouFg=True")

                '支出決算額合計
                Shishutsu_Kessan = dt.Compute("Sum(Kessan)", "ShuushiKB=2 AND ShiyouFg=True")

                '支出残高合計
                Shishutsu_Zan = dt.Compute("Sum(Yosan)-Sum(Kessan)", "ShuushiKB=2 AND ShiyouFg=True")

                '収入予算額合計
                .Cell("**収入予算額合計").Value = Syunyu_Yosan
                '収入決算額合計
                .Cell("**収入決算額合計").Value = Syunyu_Kessan
                '収入残高合計
                .Cell("**収入残高合計").Value = Syunyu_Zan

                '支出予算額合計
                .Cell("**支出予算額合計").Value = Shishutsu_Yosan
                '支出決算額合計
                .Cell("**支出決算額合計").Value = Shishutsu_Kessan
                '支出残高合計
                .Cell("**支出残高合計").Value = Shishutsu_Zan

                '収入計-支出計
                .Cell("**収入計マイナス支出計").Value = If(IsDBNull(Syunyu_Kessan), 0, Syunyu_Kessan) - If(IsDBNull(Shishutsu_Kessan), 0, Shishutsu_Kessan)
            End With
            ' Reached only when every cell write in the block succeeded. False tells the caller
            ' there was no error.
            Return False
        Catch ex As Exception
            ' The caption is the only text that differs from the Reports6 method's handler.
            MessageBox.Show(ex.Message, "値の設定_VBReports5(収支計算書)", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        Finally
            ' dt refers to the same table that ds holds, so these calls release the view, the
            ' DataSet and that table however the Try ends.
            Dview.Dispose()
            ds.Dispose()
            dt.Dispose()
        End Try

    End Function


    ''' <summary>
    ''' 帳票への値の設定　収入支出計算書　VBReports6
    ''' </summary>
    ''' <param name="ctrlXlsxReportCtrl">追加帳票コントロール</param>
    ''' <param name="FormTitle">帳票タイトル</param>
    ''' <param name="PrintDate">印刷日</param>
    ''' <returns>True:エラーあり,False:エラーなし</returns>
    ''' <remarks></remarks>
    Public Shared Function Setting_Value_IncomeStatement_VB_Reports6(ByVal ctrlXlsxReportCtrl As VBReport6.XlsxReportCtrl, ByVal FormTitle As String, ByVal PrintDate As String) As Boolean

        ' Follows the Reports5 method step for step; only the control type and the error caption
        ' differ. A change to cell names, filters or totals has to be made in both for the two
        ' outputs to stay alike.
        Dim strYear_Start As String 'その年の名称（年名称)
        Dim strYear_End As String   'その年の名称（年名称)

        Dim strKanaNendo_Start As String
        Dim strKanaNendo_End As String

        Dim strKangoNendo_Start As String
        Dim strKangoNendo_End As String

        Dim ds As New DataSet()
        Dim dt As New DataTable()

        Dim Dview As New DataView()
        Dim strFilePath As String
        ' Row suffix shared by both sections, set from the separate income or expense counter on
        ' each row.
        Dim i As Integer = 1 '行用
        Dim In_Number As Integer = 0
        Dim Out_Number As Integer = 0
        Dim MatsuGyoStr As String
        strYear_Start = ""
        strKanaNendo_Start = ""
        strKangoNendo_Start = ""

        strYear_End = ""
        strKanaNendo_End = ""
        strKangoNendo_End = ""

        MatsuGyoStr = ""

        Try
            ' Same fixed settings file as the Reports5 method. A read failure returns True without
            ' a dialog.
            strFilePath = "c:\caltario\bin\reports\PrintKamokuSetting.xml"
            ds.ReadXml(strFilePath)
        Catch ex As Exception
            ds.Dispose()
            Return True
        End Try

        ''Dviewで「収支区分が3以外で使用がTrue」のものを表示順・並び順で抽出
        Dview = New DataView(ds.Tables("MasterKoumoku"), "ShuushiKB<>3 AND ShiyouFg=True", "Hyoujijun, Narabi", DataViewRowState.CurrentRows)

        ' Totals use this table directly, with the same ShuushiKB and ShiyouFg conditions as the
        ' view.
        dt = ds.Tables("MasterKoumoku")

        Try
            'VBReports6
            With ctrlXlsxReportCtrl
                'そのほかの帳票タイトル
                'そのほかの帳票の帳票タイトルをメイン帳票に設定する。
                .Cell("**印刷日").Value = PrintDate
                .Cell("**帳票タイトル").Value = FormTitle

                '会計名
                .Cell("**会計名").Value = AccountingName

                '会計期間開始日、終了日
                .Cell("**会計期間開始日").Value = AccountingPeriodStartDate.ToShortDateString
                .Cell("**会計期間終了日").Value = AccountingPeriodEndDate.ToShortDateString


                ' Lookup failures are swallowed so the report still fills. Any name that was not
                ' retrieved stays empty in the era cells.
                Try
                    '和暦開始日・終了日の取得（年の名称を取得する）
                    strYear_Start = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & AccountingPeriodStartDate.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
                    strYear_End = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & AccountingPeriodEndDate.Year & "", "MasterYear", "Name", "MasterYearAnniversary")


                Catch ex As Exception
                    '年の名称を取得できない場合は何もしない

                End Try

                strKanaNendo_Start = Left(strYear_Start, 2) '年の名称の先頭２文字（元号）を取得する。
                strKangoNendo_Start = clsTransliteration.VarKanjiConversion(strYear_Start)
                strKanaNendo_End = Left(strYear_End, 2) '年の名称の先頭２文字（元号）を取得する。
                strKangoNendo_End = clsTransliteration.VarKanjiConversion(strYear_End)

                '和暦名称に数字を連結して文字列を作成し設定する。
                .Cell("**会計期間開始日和暦").Value = strKanaNendo_Start & strKangoNendo_Start & "年" & CStr(AccountingPeriodStartDate.Month) & "月" & CStr(AccountingPeriodStartDate.Day) & "日"
                .Cell("**会計期間終了日和暦").Value = strKanaNendo_End & strKangoNendo_End & "年" & CStr(AccountingPeriodEndDate.Month) & "月" & CStr(AccountingPeriodEndDate.Day) & "日"

                ' Income rows (ShuushiKB 1) and expense rows (ShuushiKB 2) each get their own
                ' 1-based numbering in view order.
                For Each drv As DataRowView In Dview
                    Select Case drv.Row("ShuushiKB").ToString
                        Case "1"
                            MatsuGyoStr = "収入"
                            In_Number += 1
                            i = In_Number
                        Case "2"
                            MatsuGyoStr = "支出"
                            Out_Number += 1
                            i = Out_Number
                    End Select

                    '大科目番号
                    If Not IsNumeric(drv.Row("DkamokuNo").ToString) Then
                        .Cell("**" & MatsuGyoStr & "大科目番号" & i).Value = 0
                    Else
                        ' Long.Parse throws on values that IsNumeric accepts with a decimal point
                        ' or digit grouping, which sends control to the error dialog below.
                        .Cell("**" & MatsuGyoStr & "大科目番号" & i).Value = Long.Parse(drv.Row("DkamokuNo").ToString)
                    End If

                    '中科目番号
                    If Not IsNumeric(drv.Row("CkamokuNo").ToString) Then
                        .Cell("**" & MatsuGyoStr & "中科目番号" & i).Value = 0
                    Else
                        .Cell("**" & MatsuGyoStr & "中科目番号" & i).Value = Long.Parse(drv.Row("CkamokuNo").ToString)
                    End If


                    '小科目番号
                    If Not IsNumeric(drv.Row("SkamokuNo").ToString) Then
                        .Cell("**" & MatsuGyoStr & "小科目番号" & i).Value = 0
                    Else
                        .Cell("**" & MatsuGyoStr & "小科目番号" & i).Value = Long.Parse(drv.Row("SkamokuNo").ToString)
                    End If


                    '大科目名称
                    'テンプレートのセルに設定。

                    .Cell("**" & MatsuGyoStr & "大科目名" & i).Value = Trim(drv.Row("DkamokuName").ToString)
                    '中科目名称
                    'テンプレートのセルに設定。
                    .Cell("**" & MatsuGyoStr & "中科目名" & i).Value = Trim(drv.Row("CkamokuName").ToString)
                    '小科目名称
                    'テンプレートのセルに設定。
                    .Cell("**" & MatsuGyoStr & "小科目名" & i).Value = Trim(drv.Row("SkamokuName").ToString)

                    '当該月予算額
                    If Not IsNumeric(drv.Row("Yosan").ToString) Then
                        .Cell("**" & MatsuGyoStr & "予算額" & i).Value = 0
                    Else
                        ' Budget, settlement and balance cells take 0 when the column text is
                        ' empty or not numeric.
                        .Cell("**" & MatsuGyoStr & "予算額" & i).Value = Long.Parse(drv.Row("Yosan").ToString)
                    End If


                    '当該月決算額
                    If Not IsNumeric(drv.Row("Kessan").ToString) Then
                        .Cell("**" & MatsuGyoStr & "決算額" & i).Value = 0
                    Else
                        .Cell("**" & MatsuGyoStr & "決算額" & i).Value = Long.Parse(drv.Row("Kessan").ToString)
                    End If

                    '残高
                    If Not IsNumeric(drv.Row("Zan").ToString) Then
                        .Cell("**" & MatsuGyoStr & "残高" & i).Value = 0
                    Else
                        .Cell("**" & MatsuGyoStr & "残高" & i).Value = Long.Parse(drv.Row("Zan").ToString)
                    End If

                    '達成率
                    If Not IsNumeric(drv.Row("TasseiRitu").ToString) Then
                        .Cell("**" & MatsuGyoStr & "達成率" & i).Value = 0
                    Else
                        ' Double keeps fractional achievement rates.
                        .Cell("**" & MatsuGyoStr & "達成率" & i).Value = Double.Parse(drv.Row("TasseiRitu").ToString)
                    End If
                Next

                '収入予算額合計
                Dim Syunyu_Yosan As Object
                Dim Syunyu_Kessan As Object
                ' Balance total is Sum(Yosan) minus Sum(Kessan). For example, budgets 2000 and 0
                ' with settlements 1500 and 200 give 2000 − 1700 = 300.
                Dim Syunyu_Zan As Object

                Dim Shishutsu_Yosan As Object
                ' The expense settlement total is also subtracted from the income one for the
                ' final cell, with DBNull counted as 0.
                Dim Shishutsu_Kessan As Object
                Dim Shishutsu_Zan As Object


                ' When a section has no matching rows, Compute gives DBNull, and the total cell
                ' receives that value unchanged.
                Syunyu_Yosan = dt.Compute("Sum(Yosan)", "ShuushiKB=1 AND ShiyouFg=True")

                '収入決算額合計
                Syunyu_Kessan = dt.Compute("Sum(Kessan)", "ShuushiKB=1 AND ShiyouFg=True")

                '収入残高合計
                Syunyu_Zan = dt.Compute("Sum(Yosan)-Sum(Kessan)", "ShuushiKB=1 AND ShiyouFg=True")

                '支出予算額合計
                Shishutsu_Yosan = dt.Compute("Sum(Yosan)", "ShuushiKB=2 AND ShiyouFg=True")

                '支出決算額合計
                Shishutsu_Kessan = dt.Compute("Sum(Kessan)", "ShuushiKB=2 AND ShiyouFg=True")

                '支出残高合計
                Shishutsu_Zan = dt.Compute("Sum(Yosan)-Sum(Kessan)", "ShuushiKB=2 AND ShiyouFg=True")

                '収入予算額合計
                .Cell("**収入予算額合計").Value = Syunyu_Yosan
                '収入決算額合計
                .Cell("**収入決算額合計").Value = Syunyu_Kessan
                '収入残高合計
                .Cell("**収入残高合計").Value = Syunyu_Zan

                '支出予算額合計
                .Cell("**支出予算額合計").Value = Shishutsu_Yosan
                '支出決算額合計
                .Cell("**支出決算額合計").Value = Shishutsu_Kessan
                '支出残高合計
                .Cell("**支出残高合計").Value = Shishutsu_Zan

                '収入計-支出計
                .Cell("**収入計マイナス支出計").Value = If(IsDBNull(Syunyu_Kessan), 0, Syunyu_Kessan) - If(IsDBNull(Shishutsu_Kessan), 0, Shishutsu_Kessan)
            End With
            ' False signals success to the caller.
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "値の設定_VBReports6(収支計算書)", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        Finally
            ' Runs on success, on error and on the early Return, releasing the view, the DataSet
            ' and its table.
            Dview.Dispose()
            ds.Dispose()
            dt.Dispose()
        End Try

    End Function

End Class
