' Fills spreadsheet report templates with the records of deceased people, read from XML data sets,
' in two layouts: a household book and a continuous list with strips. For the household book,
' ExcludeDuplicateData reduces the deceased table to one row per house number. The
' Setting_Value_House_Specific_Past_Book methods walk those houses and call the matching InitWrite
' method, which pages one house's records and has BelieverManager write a household header on each
' page it opens. The List_And_Strip methods instead walk every deceased row in stored order,
' paging by a fixed line count and attaching believer data row by row. Each path exists once for
' the VBReport XlsReportCtrl and once for the VBReport6 XlsxReportCtrl, and every Setting_Value
' and InitWrite method returns True to signal failure.
Imports VBReport6
''' <summary>
''' Holds only Shared functions and no fields, so nothing carries over between calls except the page
''' state kept inside the report control passed in; every function reads its XML files afresh and
''' disposes what it created before it returns.
''' </summary>
Public Class OldManager
    '============================================================
    '   クラス名    :OldManager                                
    '   機能        :新版過去帳情報を処理する                 
    '============================================================
    Public Shared Function ExcludeDuplicateData(ByVal PaperInSort As String) As Data.DataTable
        '関数名     :ExcludeDuplicateData
        '機能       :家別過去帳のデータを取得する（重複データは排除する)
        '返り値     :DataTable  家別過去帳の作業用メモリテーブル
        '機能説明   :家別過去帳のデータを取得する（重複データは排除する)


        Dim dTableHouse As DataTable
        Dim dSetPopulation As New DataSet
        Dim dViewPopulation As New DataView

        ' Holds the current row's house number as text; it is overwritten on every row, so no
        ' value leaks from one row to the next.
        Dim OldHouseNo As String = ""
        Dim OptionColumn As DataColumn

        '設計書ファイルの読み込みを行う
        Dim strXMLFile As String
        Try
            '設計書ファイルの読み込みを行う
            strXMLFile = "c:\caltario\bin\reports\OLDPrint.xml"
            ' The file is read on every call, so the house list always reflects the file's current
            ' contents rather than any earlier read.
            dSetPopulation.ReadXml(strXMLFile)
        Catch ex As Exception
            ' A read failure disposes the half-filled data set and leaves the function through
            ' Exit Function, so the caller receives Nothing instead of a table.
            dSetPopulation.Dispose()
            Exit Function
        End Try

        'dTableHouseにテーブルを造る
        dTableHouse = New DataTable

        '家番号のカラムを定義する
        OptionColumn = dTableHouse.Columns.Add("HouseNo", GetType(Int32))
        ' Making HouseNo the primary key is what allows Rows.Find below to detect a house that was
        ' already seen; because the column is Int32, a house number that is not an integer fails
        ' on Find or on assignment and ends up in the Catch.
        dTableHouse.PrimaryKey = New DataColumn() {OptionColumn}

        Try
            ' An empty filter keeps every current row of the Old table, so only the sort string
            ' decides the order in which houses are first met and recorded.
            dViewPopulation = New DataView(dSetPopulation.Tables("Old"), "", PaperInSort, DataViewRowState.CurrentRows)
            For Each drv As DataRowView In dViewPopulation
                ' A blank house number is folded into house 0, so rows with no house and rows
                ' numbered 0 form a single group; InitWrite later selects that same group with its
                ' ISNULL filter.
                If drv.Row("HouseNo").ToString = "" Then
                    OldHouseNo = "0"
                Else
                    OldHouseNo = drv.Row("HouseNo").ToString
                End If
                ' Find converts the text to the Int32 key; a match means this house is already in
                ' the table, so further rows of the same house add nothing.
                Dim findRow As DataRow = dTableHouse.Rows.Find(OldHouseNo)
                If findRow Is Nothing Then
                    '検索家番号がデータテーブルに存在しない場合にだけ
                    'データテーブルにレコードを追加する。
                    Dim row As DataRow = dTableHouse.NewRow()
                    ' Assigning the text to the Int32 column converts it, so "07" and "7" end up
                    ' as the same key.
                    row("HouseNo") = OldHouseNo
                    dTableHouse.Rows.Add(row)
                End If
            Next
        Catch exp As Exception
            ' The message is shown, and the function then still returns the partly filled
            ' dTableHouse, because only the data set and the view are disposed in Finally.
            MessageBox.Show(exp.Message, "過去帳エクセル設計ファイルへの差込印刷(家番号のみのデータを作成)", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Only the source data set and its view are released here; the returned table is a
            ' separate object, and the caller disposes it.
            dSetPopulation.Dispose()
            dViewPopulation.Dispose()
        End Try
        Return dTableHouse
    End Function

    ''' <summary>
    ''' Builds the household book on an XlsReportCtrl. It picks a sort order from intPaperInSort,
    ''' gets the distinct houses from ExcludeDuplicateData, writes each house's records through
    ''' InitWrite_VB_Reports5_House_Specific_Past_Book, and then closes that house's page.
    ''' NumberDisplayLines is the number of record slots on one page. Any failure, including one
    ''' from a single house, stops the run at once and returns True.
    ''' </summary>
    Public Shared Function Setting_Value_House_Specific_Past_Book_VB_Reports5(ByVal ctrlXlsReportCtrl As VBReport.XlsReportCtrl.XlsReportCtrl, ByVal intPaperInSort As Integer, ByVal NumberDisplayLines As Integer) As Boolean
        '関数名     :Setting_Value_House_Specific_Past_Book
        '機能       :過去帳に値をセットする
        '返り値     :True=失敗、False=成功
        '機能説明   :検索設定に該当する過去帳を取得し、エクセルファイルとして保存する
        Dim dTableHouse As New Data.DataTable
        Dim dViewHouse As New DataView
        Dim dsHouseQuestion As New DataSet
        Dim dViewHouseQuestion As New DataView

        ' Counts houses in a running sequence and is handed to each InitWrite call, and through it
        ' to BelieverManager, so the header of every page of a house carries that house's serial.
        Dim Serial_Number As Long = 0
        Dim PaperInSort As String = ""

        ' Value 1 orders a house's records by Western year ascending, value 2 by FirstDate, and
        ' any other value by Western year descending; in every case the order then falls to month
        ' and day. Every choice starts with HouseNo.
        Select Case intPaperInSort
            Case 1
                PaperInSort = "HouseNo, Seireki, Tuki, Hi"
            Case 2
                PaperInSort = "HouseNo, FirstDate, Tuki, Hi"
            Case Else
                PaperInSort = "HouseNo, Seireki DESC, Tuki, Hi"
        End Select
        '設計書ファイルの読み込みを行う
        Dim strXMLFile As String
        Try
            strXMLFile = "c:\caltario\bin\reports\BelieverPrint.xml"
            ' The believer data is loaded once here and reused for every house below; if it cannot
            ' be read, the run ends with True before any page is written.
            dsHouseQuestion.ReadXml(strXMLFile)
        Catch
            dsHouseQuestion.Dispose()
            Return True
        End Try
        ' The same sort string goes into ExcludeDuplicateData, so houses come out in the same
        ' order their records are printed in. If the deceased file could not be read, dTableHouse
        ' is Nothing at this point.
        dTableHouse = OldManager.ExcludeDuplicateData(PaperInSort)
        Try
            ' The sort is empty, so the view keeps the table's insertion order, which is the
            ' first-seen order ExcludeDuplicateData produced.
            dViewHouseQuestion = New DataView(dTableHouse, "", "", DataViewRowState.CurrentRows)

            For Each drv As DataRowView In dViewHouseQuestion
                ' House 0 skips the believer lookup and always advances the serial, whether or not
                ' any believer exists for it.
                If drv.Row("HouseNo").ToString = "0" Then
                    dViewHouse.Dispose()
                    Serial_Number += 1
                Else
                    ' Any other house gets its believers through an unquoted numeric filter, and
                    ' the serial advances only when at least one believer row matches. For
                    ' example, houses 0, 4 (with believers) and 7 (without) receive the serials 1,
                    ' 2 and 2.
                    dViewHouse = New DataView(dsHouseQuestion.Tables("Believer"), "HouseNo=" & drv.Row("HouseNo").ToString & "", "", DataViewRowState.CurrentRows)
                    If dViewHouse.Count <> 0 Then
                        Serial_Number += 1
                    End If
                End If
                ' A True from InitWrite aborts the whole run; the pages already written remain in
                ' the control, and no later house is processed.
                If InitWrite_VB_Reports5_House_Specific_Past_Book(ctrlXlsReportCtrl, dViewHouse, PaperInSort, NumberDisplayLines, drv.Row("HouseNo").ToString, Serial_Number) Then
                    Return True
                End If
                ' InitWrite leaves each house's last page open, so this call closes it, and the
                ' next house therefore begins on a fresh page. This call happens even for a house
                ' whose InitWrite wrote no record and opened no page.
                ctrlXlsReportCtrl.Page.Next(True)
            Next
            ' Applied once, after the last house, by setting the page centering attribute to value
            ' 1 of the control's xlPageCenter enumeration.
            ctrlXlsReportCtrl.Page.Attr.Center = CType(1, VBReport.XlsReportCtrl.xlPageCenter)
            Return False
        Catch exp As Exception
            ' Reached only by exceptions that nothing inside caught, for example one raised while
            ' building a believer view; no message is shown, and the caller learns of the failure
            ' only from the True result.
            Return True
        Finally
            ' dTableHouse can be Nothing when ExcludeDuplicateData could not read its file, which
            ' is why it alone is checked. Every view and data set disposed here was created with
            ' New, so none of them is Nothing.
            If dTableHouse IsNot Nothing Then dTableHouse.Dispose()
            dViewHouseQuestion.Dispose()
            dViewHouse.Dispose()
            dsHouseQuestion.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Writes one house's deceased records into the report with NumberDisplayLines records per
    ''' page. Before the first record of each page it calls Page.Start(1), and when dView_Believer
    ''' has rows it lets BelieverManager write the house header onto that page. A cell name is a
    ''' template marker followed by the slot number, so the record in slot 2 fills "**法名2". Returns
    ''' True when the data file cannot be read, when BelieverManager reports failure, or when a cell
    ''' write throws (after showing a message). Otherwise it returns False and leaves the last page
    ''' open for the caller to close.
    ''' </summary>
    Public Shared Function InitWrite_VB_Reports5_House_Specific_Past_Book(ByVal ctrlXlsReportCtrl As VBReport.XlsReportCtrl.XlsReportCtrl, ByVal dView_Believer As DataView, ByVal PaperInSort As String, ByVal NumberDisplayLines As Integer, ByVal Original_HouseNo As String, ByVal Serial_Number As Long) As Boolean
        Dim dViewPopulation As New DataView
        Dim dsQuestion As New DataSet
        Dim dtFrom As DateTime

        Dim strCharnelDateNewEra As String '納骨日（新版元号）
        Dim strCharnelDateEra As String    '納骨日（元号）
        Dim strCharnelDateKanji As String  '納骨日（漢字に変換）
        Dim iCharnelDateTuki As String     '納骨日　月
        Dim iCharnelDateHi As String       '納骨日　日

        Dim strSougiBiNewEra As String     '葬儀日（新版元号）
        Dim strSougiBiEra As String        '葬儀日（元号）
        Dim strSougiBiKanji As String      '葬儀日（漢字に変換）
        Dim iSougiBiTuki As String         '葬儀日　月
        Dim iSougiBiHi As String           '葬儀日　日

        Dim Original_Display_Lines As Integer
        Dim Original_Page_Number As Integer
        Dim Original_Believer_Number As Integer
        ' Original_Page_Number is really the slot on the current page, running from 1 to
        ' Original_Display_Lines. Original_Page_State is True when the next record has to open a
        ' page. Original_Believer_Number counts the header calls made for this house.
        Dim Original_Page_State As Boolean

        ' A NumberDisplayLines of 0 or less behaves like 1, because slot 1 is never below the
        ' limit, so every record then ends its page.
        Original_Display_Lines = NumberDisplayLines
        Original_Page_Number = 1
        Original_Page_State = True
        Original_Believer_Number = 1
        strCharnelDateNewEra = ""
        strCharnelDateEra = ""
        strCharnelDateKanji = ""
        iCharnelDateTuki = ""
        iCharnelDateHi = ""
        strSougiBiNewEra = ""
        strSougiBiEra = ""
        strSougiBiKanji = ""
        iSougiBiTuki = ""
        iSougiBiHi = ""
        '設計書ファイルの読み込みを行う
        Dim strXMLFile As String
        Try
            strXMLFile = "c:\caltario\bin\reports\OLDPrint.xml"
            ' The deceased file is read again for every house, so a run over N houses reads it N +
            ' 1 times, counting the one read in ExcludeDuplicateData.
            dsQuestion.ReadXml(strXMLFile)
        Catch
            dsQuestion.Dispose()
            Return True
        End Try
        ' Only this household's deceased are taken, in the caller's sort order. The house number
        ' is concatenated unquoted, so it must be numeric.
        ' House 0 is the group of rows whose house number is blank or 0.
        If Original_HouseNo = "0" Then
            ' CONVERT turns HouseNo into text, and ISNULL maps a null value to "", so a null, a
            ' blank and "0" all match. This is the same grouping that ExcludeDuplicateData used
            ' when it created house 0.
            dViewPopulation = New DataView(dsQuestion.Tables("Old"), "ISNULL(CONVERT(HouseNo, 'System.String'), '') IN ('', '0')", PaperInSort, DataViewRowState.CurrentRows)
        Else
            ' The caller's sort string is applied here too, so the records within the house are
            ' printed in the order intPaperInSort chose.
            dViewPopulation = New DataView(dsQuestion.Tables("Old"), "HouseNo=" & Original_HouseNo & "", PaperInSort, DataViewRowState.CurrentRows)
        End If
        Try
            ' Used in the paging branch to tell the last record apart, so that a full final page
            ' is not followed by an empty page.
            Dim Original_Row_Count As Integer = 0
            For Each drv As DataRowView In dViewPopulation
                With ctrlXlsReportCtrl
                    Original_Row_Count += 1
                    If Original_Page_State Then
                        ' Each page of the house opens here, before any of its cells is written. A
                        ' house with no matching records never reaches this line and so opens no
                        ' page.
                        .Page.Start(1)
                        If dView_Believer.Count <> 0 Then
                            ' The header is written once per page and receives the running page
                            ' ordinal. For example, 7 records with 3 lines per page call
                            ' BelieverManager with 1, 2 and 3, all with the same Serial_Number.
                            If BelieverManager.InitWrite_VB_Reports5(ctrlXlsReportCtrl, dView_Believer, Original_Believer_Number, Serial_Number) Then
                                Return True
                            End If
                            Original_Believer_Number += 1
                        End If
                    End If
                    ' Shows how the slot suffix works: with 3 lines per page, the fourth record of
                    ' a house goes into "**通番1" on the house's second page.
                    .Cell("**通番" & Original_Page_Number).Value = drv.Row("ID").ToString
                    .Cell("**法名" & Original_Page_Number).Value = Trim(drv.Row("BuddhistName").ToString)
                    ' Widening comes first so that half-width kana become full-width before the
                    ' Katakana or Hiragana conversion; the same reading fills both the カナ cell and
                    ' the かな cell.
                    .Cell("**法名カナ" & Original_Page_Number).Value = StrConv(StrConv(Trim(drv.Row("BuddhistNameKana").ToString), VbStrConv.Wide), VbStrConv.Katakana)
                    .Cell("**法名かな" & Original_Page_Number).Value = StrConv(StrConv(Trim(drv.Row("BuddhistNameKana").ToString), VbStrConv.Wide), VbStrConv.Hiragana)
                    .Cell("**施主名" & Original_Page_Number).Value = Trim(drv.Row("DonorName").ToString)
                    .Cell("**俗名" & Original_Page_Number).Value = Trim(drv.Row("BelieverName").ToString)
                    .Cell("**俗名カナ" & Original_Page_Number).Value = StrConv(StrConv(Trim(drv.Row("BelieverNameKana").ToString), VbStrConv.Wide), VbStrConv.Katakana)
                    .Cell("**俗名かな" & Original_Page_Number).Value = StrConv(StrConv(Trim(drv.Row("BelieverNameKana").ToString), VbStrConv.Wide), VbStrConv.Hiragana)
                    If Trim(drv.Row("BelieverName").ToString) <> "" Then
                        ' The honorific cell is written only when the name is not blank, so an
                        ' empty name produces no lone "様"; in that case the cell keeps its
                        ' template content.
                        .Cell("**俗名敬称" & Original_Page_Number).Value = Trim(drv.Row("BelieverName").ToString) & "様"
                    End If
                    ' Trim strips only half-width spaces at the ends, and Replace then removes
                    ' every full-width space, including those inside the text.
                    .Cell("**続柄" & Original_Page_Number).Value = Replace(Trim(drv.Row("Zokugara").ToString), "　", "")

                    Dim stName As String = ""
                    Dim stKanjiName As String = ""
                    Dim iMonth As String = ""
                    Dim iKanjiMonth As String = ""
                    Dim iDay As String = ""
                    Dim iKanjiDay As String = ""
                    ' stName takes the first two characters of the stored Japanese-year text as
                    ' the era prefix, and stKanjiName is that whole text passed through
                    ' VarKanjiConversion. The two joined with "年" build the numeric-year cells
                    ' below.
                    stName = Left(Trim(drv.Row("JapanYear").ToString), 2)
                    stKanjiName = clsTransliteration.VarKanjiConversion(Trim(drv.Row("JapanYear").ToString))
                    ' A month of "0" or blank means no month: iMonth and iKanjiMonth stay "", so
                    ' "**命日月" becomes just "月" and "**命日tuki" stays empty.
                    If drv.Row("Tuki").ToString = "" OrElse drv.Row("Tuki").ToString = "0" Then
                    Else
                        iMonth = drv.Row("Tuki").ToString
                        iKanjiMonth = clsTransliteration.Num2Kanji(iMonth)
                    End If
                    ' The day is treated the same way: "0" or blank leaves both day strings empty,
                    ' so "**命日日" becomes "日".
                    If drv.Row("Hi").ToString = "" OrElse drv.Row("Hi").ToString = "0" Then
                    Else
                        iDay = drv.Row("Hi").ToString
                        iKanjiDay = clsTransliteration.Num2Kanji(iDay)
                    End If
                    ' "**命日" appends the kanji month and day to the stored year text, whereas
                    ' "**命日数字" rebuilds the year from prefix plus converted year and uses Arabic
                    ' month and day.
                    .Cell("**命日" & Original_Page_Number).Value = Trim(drv.Row("JapanYear").ToString) & iKanjiMonth & "月" & iKanjiDay & "日"
                    .Cell("**命日数字" & Original_Page_Number).Value = stName & stKanjiName & "年" & iMonth & "月" & iDay & "日"
                    .Cell("**命日和暦" & Original_Page_Number).Value = Trim(drv.Row("JapanYear").ToString)
                    ' Removes every "年" from the stored year text, not only a trailing one.
                    .Cell("**命日和暦年なし" & Original_Page_Number).Value = Replace(Trim(drv.Row("JapanYear").ToString), "年", "")
                    .Cell("**命日和暦数字年" & Original_Page_Number).Value = stName & stKanjiName & "年"
                    ' Only "0" blanks the Western year. Any other text is printed with "年"
                    ' appended, so 1990 becomes "1990年" and a blank value becomes "年".
                    .Cell("**命日西暦年" & Original_Page_Number).Value = IIf(drv.Row("Seireki").ToString = "0", "", drv.Row("Seireki").ToString & "年")
                    .Cell("**命日月" & Original_Page_Number).Value = iMonth & "月"
                    .Cell("**命日日" & Original_Page_Number).Value = iDay & "日"
                    .Cell("**命日tuki" & Original_Page_Number).Value = iMonth
                    .Cell("**命日hi" & Original_Page_Number).Value = iDay
                    .Cell("**命日月漢字" & Original_Page_Number).Value = iKanjiMonth & "月"
                    .Cell("**命日日漢字" & Original_Page_Number).Value = iKanjiDay & "日"
                    .Cell("**命日月漢数字" & Original_Page_Number).Value = iKanjiMonth
                    .Cell("**命日日漢数字" & Original_Page_Number).Value = iKanjiDay
                    '享年
                    Select Case drv.Row("DeathAge").ToString
                        Case "", "-3" '-3は入力なし
                            .Cell("**享年" & Original_Page_Number).Value = ""
                            .Cell("**享年漢字" & Original_Page_Number).Value = ""
                        Case "-1"
                            .Cell("**享年" & Original_Page_Number).Value = "不明"
                            .Cell("**享年漢字" & Original_Page_Number).Value = "不明"
                        Case "-2" '-2は当歳
                            .Cell("**享年" & Original_Page_Number).Value = "当歳"
                            .Cell("**享年漢字" & Original_Page_Number).Value = "当"
                        Case Else
                            .Cell("**享年" & Original_Page_Number).Value = drv.Row("DeathAge").ToString
                            .Cell("**享年漢字" & Original_Page_Number).Value = clsTransliteration.Num2Kanji(drv.Row("DeathAge").ToString)
                    End Select
                    .Cell("**過去帳記載地区名" & Original_Page_Number).Value = Trim(drv.Row("SectionNameOld").ToString)
                    .Cell("**納骨場所" & Original_Page_Number).Value = Trim(drv.Row("CharnelSpace").ToString)
                    .Cell("**永代供養" & Original_Page_Number).Value = Trim(drv.Row("Ever").ToString)
                    ' dtFrom and the era strings are reset for every record, so a record whose
                    ' date is missing or does not parse cannot reuse the previous record's values;
                    ' its date cells are simply not written.
                    dtFrom = CDate(Nothing)
                    strCharnelDateNewEra = ""
                    strCharnelDateEra = ""
                    strCharnelDateKanji = ""
                    iCharnelDateTuki = ""
                    iCharnelDateHi = ""
                    ' IsDate guards Date.Parse, and both follow the current culture, so only text
                    ' that parses reaches the era conversion; any other text leaves all three
                    ' charnel-date cells untouched.
                    If IsDate(drv.Row("CharnelDate").ToString) Then
                        dtFrom = Date.Parse(drv.Row("CharnelDate").ToString)
                        .Cell("**納骨日" & Original_Page_Number).Value = dtFrom.ToShortDateString
                        Try
                            ' The era name is looked up in MasterYear by the Gregorian year and
                            ' then handed, together with the full date, to Convert_To_NewEra. If
                            ' either step throws, the empty Catch keeps whatever value was last
                            ' assigned, and the cells below are still written.
                            strCharnelDateNewEra = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & dtFrom.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
                            strCharnelDateNewEra = clsTransliteration.Convert_To_NewEra(dtFrom, strCharnelDateNewEra, True)
                        Catch
                        End Try
                        ' Left of an empty string is empty, so a failed era lookup drops the
                        ' prefix from the numeric cell instead of throwing.
                        strCharnelDateEra = Left(strCharnelDateNewEra, 2)
                        strCharnelDateKanji = clsTransliteration.VarKanjiConversion(strCharnelDateNewEra)
                        iCharnelDateTuki = clsTransliteration.Num2Kanji(dtFrom.Month.ToString)
                        iCharnelDateHi = clsTransliteration.Num2Kanji(dtFrom.Day.ToString)
                        ' The numeric cell uses the Arabic month and day of dtFrom, and the kanji
                        ' cell on the next line uses Num2Kanji for both. For 5 March, the first
                        ' ends in "3月5日" and the second in Num2Kanji("3") & "月" & Num2Kanji("5") &
                        ' "日".
                        .Cell("**納骨日和暦数字" & Original_Page_Number).Value = strCharnelDateEra & strCharnelDateKanji & "年" & CStr(dtFrom.Month) & "月" & CStr(dtFrom.Day) & "日"
                        .Cell("**納骨日和暦漢字" & Original_Page_Number).Value = strCharnelDateNewEra & iCharnelDateTuki & "月" & iCharnelDateHi & "日"
                    End If
                    ' The funeral date goes through the same reset, parse and era conversion as
                    ' the charnel date, writing its own three cells.
                    dtFrom = CDate(Nothing)
                    strSougiBiNewEra = ""
                    strSougiBiEra = ""
                    strSougiBiKanji = ""
                    iSougiBiTuki = ""
                    iSougiBiHi = ""
                    If IsDate(drv.Row("SougiDate").ToString) Then
                        dtFrom = Date.Parse(drv.Row("SougiDate").ToString)
                        .Cell("**葬儀日" & Original_Page_Number).Value = dtFrom.ToShortDateString
                        Try
                            ' This is a separate MasterYear lookup for each record that has a
                            ' valid funeral date, so a page with N dated records makes up to 2N
                            ' lookups counting the charnel dates.
                            strSougiBiNewEra = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & dtFrom.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
                            strSougiBiNewEra = clsTransliteration.Convert_To_NewEra(dtFrom, strSougiBiNewEra, True)
                        Catch
                        End Try
                        strSougiBiEra = Left(strSougiBiNewEra, 2)
                        strSougiBiKanji = clsTransliteration.VarKanjiConversion(strSougiBiNewEra)
                        iSougiBiTuki = clsTransliteration.Num2Kanji(dtFrom.Month.ToString)
                        iSougiBiHi = clsTransliteration.Num2Kanji(dtFrom.Day.ToString)
                        .Cell("**葬儀日数字" & Original_Page_Number).Value = strSougiBiEra & strSougiBiKanji & "年" & CStr(dtFrom.Month) & "月" & CStr(dtFrom.Day) & "日"
                        .Cell("**葬儀日和暦漢字" & Original_Page_Number).Value = strSougiBiNewEra & iSougiBiTuki & "月" & iSougiBiHi & "日"
                    End If
                    ' From here on the free-text fields are written on every record even when
                    ' blank, so a template placeholder for an empty field is overwritten with "".
                    .Cell("**葬儀場所" & Original_Page_Number).Value = Trim(drv.Row("SougiPlace").ToString)
                    .Cell("**葬儀寺名" & Original_Page_Number).Value = Trim(drv.Row("SougiTeraName").ToString)
                    .Cell("**葬儀導師" & Original_Page_Number).Value = Trim(drv.Row("SougiDoshi").ToString)
                    .Cell("**葬儀記録" & Original_Page_Number).Value = Trim(drv.Row("SougiKiroku").ToString)
                    .Cell("**葬儀メモ" & Original_Page_Number).Value = Trim(drv.Row("SougiMemo").ToString)
                    .Cell("**文字1-" & Original_Page_Number).Value = Trim(drv.Row("Moji1").ToString)
                    .Cell("**文字2-" & Original_Page_Number).Value = Trim(drv.Row("Moji2").ToString)
                    .Cell("**文字3-" & Original_Page_Number).Value = Trim(drv.Row("Moji3").ToString)
                    ' A blank value counts as 0, and any other value must parse as Long. Text that
                    ' is not an integer throws, which ends the house with the message box and a
                    ' True result.
                    .Cell("**数値1-" & Original_Page_Number).Value = Long.Parse(CStr(IIf(drv.Row("Suu1").ToString = "", "0", drv.Row("Suu1").ToString)))
                    .Cell("**数値2-" & Original_Page_Number).Value = Long.Parse(CStr(IIf(drv.Row("Suu2").ToString = "", "0", drv.Row("Suu2").ToString)))
                    .Cell("**数値3-" & Original_Page_Number).Value = Long.Parse(CStr(IIf(drv.Row("Suu3").ToString = "", "0", drv.Row("Suu3").ToString)))
                    ' Prints ○ only when the text equals "true" in any letter case; every other
                    ' value, blank included, writes "".
                    .Cell("**区分1-" & Original_Page_Number).Value = IIf(drv.Row("Kubun1").ToString.ToLower = "true", "○", "")
                    .Cell("**区分2-" & Original_Page_Number).Value = IIf(drv.Row("Kubun2").ToString.ToLower = "true", "○", "")
                    .Cell("**区分3-" & Original_Page_Number).Value = IIf(drv.Row("Kubun3").ToString.ToLower = "true", "○", "")
                    .Cell("**区分4-" & Original_Page_Number).Value = IIf(drv.Row("Kubun4").ToString.ToLower = "true", "○", "")
                    .Cell("**備考1-" & Original_Page_Number).Value = Trim(drv.Row("Memo1").ToString)
                    .Cell("**備考2-" & Original_Page_Number).Value = Trim(drv.Row("Memo2").ToString)
                    .Cell("**備考3-" & Original_Page_Number).Value = Trim(drv.Row("Memo3").ToString)
                    ' Below the limit, the next record stays on this page. At the limit the slot
                    ' resets, and the page flag makes the next record open a page with a new
                    ' header. With 3 lines and 6 records, Page.Next follows record 3 but not
                    ' record 6, since 6 is not below the count of 6.
                    If Original_Page_Number < Original_Display_Lines Then
                        Original_Page_State = False
                        Original_Page_Number += 1
                    Else
                        Original_Page_State = True
                        Original_Page_Number = 1
                        ' The last page is left open; the caller ends it.
                        If Original_Row_Count < dViewPopulation.Count Then .Page.Next(True)
                    End If
                End With
            Next
            Return False
        Catch exp As Exception
            ' The title names this XlsReportCtrl household writer, which tells the message apart
            ' from the xlsx one; the view and the data set are disposed in Finally on every path.
            MessageBox.Show(exp.Message, "値の設定_VBReports5(家別過去帳/過去帳情報)", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        Finally
            dViewPopulation.Dispose()
            dsQuestion.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Runs the same house-by-house steps as Setting_Value_House_Specific_Past_Book_VB_Reports5,
    ''' but drives a VBReport6 XlsxReportCtrl and calls
    ''' InitWrite_VB_Reports6_House_Specific_Past_Book. The sort choice, serial counting, page
    ''' closing after each house and True-on-failure result are the same in both, so a change made
    ''' to one normally has to be made to the other as well.
    ''' </summary>
    Public Shared Function Setting_Value_House_Specific_Past_Book_VB_Reports6(ByVal ctrlXlsxReportCtrl As XlsxReportCtrl, ByVal intPaperInSort As Integer, ByVal NumberDisplayLines As Integer) As Boolean
        '関数名     :Setting_Value_House_Specific_Past_Book
        '機能       :過去帳に値をセットする
        '返り値     :True=失敗、False=成功
        '機能説明   :検索設定に該当する過去帳を取得し、エクセルファイルとして保存する
        Dim dTableHouse As New Data.DataTable
        Dim dViewHouse As New DataView
        Dim dsHouseQuestion As New DataSet
        Dim dViewHouseQuestion As New DataView

        ' Starts at 0 and rises per house as in the XlsReportCtrl path: always for house 0, and
        ' for any other house only when a believer row matches.
        Dim Serial_Number As Long = 0
        Dim PaperInSort As String = ""

        Select Case intPaperInSort
            Case 1
                PaperInSort = "HouseNo, Seireki, Tuki, Hi"
            Case 2
                PaperInSort = "HouseNo, FirstDate, Tuki, Hi"
            Case Else
                ' Any intPaperInSort other than 1 or 2, including 0 or a negative value, selects
                ' Western year descending.
                PaperInSort = "HouseNo, Seireki DESC, Tuki, Hi"
        End Select
        '設計書ファイルの読み込みを行う
        Dim strXMLFile As String
        Try
            strXMLFile = "c:\caltario\bin\reports\BelieverPrint.xml"
            ' The believer data is read once for the whole run; a read failure returns True before
            ' any house is touched.
            dsHouseQuestion.ReadXml(strXMLFile)
        Catch
            dsHouseQuestion.Dispose()
            Return True
        End Try
        ' The house list follows the same sort string that InitWrite applies to the records
        ' themselves.
        dTableHouse = OldManager.ExcludeDuplicateData(PaperInSort)
        Try
            ' The sort is empty, so houses are visited in the order ExcludeDuplicateData added
            ' them.
            dViewHouseQuestion = New DataView(dTableHouse, "", "", DataViewRowState.CurrentRows)

            For Each drv As DataRowView In dViewHouseQuestion
                If drv.Row("HouseNo").ToString = "0" Then
                    dViewHouse.Dispose()
                    Serial_Number += 1
                Else
                    ' The filter concatenates the house number without quotes, which works because
                    ' the key column of dTableHouse is Int32.
                    dViewHouse = New DataView(dsHouseQuestion.Tables("Believer"), "HouseNo=" & drv.Row("HouseNo").ToString & "", "", DataViewRowState.CurrentRows)
                    If dViewHouse.Count <> 0 Then
                        Serial_Number += 1
                    End If
                End If
                ' The serial handed over here is the house's value after any increment above, so
                ' every page header of this house shows the same number.
                If InitWrite_VB_Reports6_House_Specific_Past_Book(ctrlXlsxReportCtrl, dViewHouse, PaperInSort, NumberDisplayLines, drv.Row("HouseNo").ToString, Serial_Number) Then
                    Return True
                End If
                ' Closes the page InitWrite left open, so each house starts on a page of its own.
                ctrlXlsxReportCtrl.Page.Next(True)
            Next
            ' Uses the VBReport6 xlPageCenter enumeration; the value 1 is the same as in the
            ' XlsReportCtrl path.
            ctrlXlsxReportCtrl.Page.Attr.Center = CType(1, VBReport6.xlPageCenter)
            Return False
        Catch exp As Exception
            ' No message is shown on this path; the True result is the only signal to the caller.
            Return True
        Finally
            ' The Nothing check covers the case where ExcludeDuplicateData returned no table
            ' because its file could not be read.
            If dTableHouse IsNot Nothing Then dTableHouse.Dispose()
            dViewHouseQuestion.Dispose()
            dViewHouse.Dispose()
            dsHouseQuestion.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Writes one house's records onto an XlsxReportCtrl, with the same paging, slot naming and
    ''' header calls as InitWrite_VB_Reports5_House_Specific_Past_Book; the house header comes from
    ''' BelieverManager.InitWrite_VB_Reports6. It returns True on a read failure, on a header
    ''' failure or when a write throws (after a message), and otherwise returns False with the last
    ''' page left open.
    ''' </summary>
    Public Shared Function InitWrite_VB_Reports6_House_Specific_Past_Book(ByVal ctrlXlsxReportCtrl As XlsxReportCtrl, ByVal dView_Believer As DataView, ByVal PaperInSort As String, ByVal NumberDisplayLines As Integer, ByVal Original_HouseNo As String, ByVal Serial_Number As Long) As Boolean
        Dim dViewPopulation As New DataView
        Dim dsQuestion As New DataSet
        Dim dtFrom As DateTime

        Dim strCharnelDateNewEra As String '納骨日（新版元号）
        Dim strCharnelDateEra As String    '納骨日（元号）
        Dim strCharnelDateKanji As String  '納骨日（漢字に変換）
        Dim iCharnelDateTuki As String     '納骨日　月
        Dim iCharnelDateHi As String       '納骨日　日

        Dim strSougiBiNewEra As String     '葬儀日（新版元号）
        Dim strSougiBiEra As String        '葬儀日（元号）
        Dim strSougiBiKanji As String      '葬儀日（漢字に変換）
        Dim iSougiBiTuki As String         '葬儀日　月
        Dim iSougiBiHi As String           '葬儀日　日

        Dim Original_Display_Lines As Integer
        Dim Original_Page_Number As Integer
        Dim Original_Believer_Number As Integer
        Dim Original_Page_State As Boolean

        ' The limit is read only through the comparison in the paging step, so a value below 1
        ' gives one record per page.
        Original_Display_Lines = NumberDisplayLines
        Original_Page_Number = 1
        Original_Page_State = True
        Original_Believer_Number = 1
        strCharnelDateNewEra = ""
        strCharnelDateEra = ""
        strCharnelDateKanji = ""
        iCharnelDateTuki = ""
        iCharnelDateHi = ""
        strSougiBiNewEra = ""
        strSougiBiEra = ""
        strSougiBiKanji = ""
        iSougiBiTuki = ""
        iSougiBiHi = ""
        '設計書ファイルの読み込みを行う
        Dim strXMLFile As String
        Try
            strXMLFile = "c:\caltario\bin\reports\OLDPrint.xml"
            ' The file is read again for each house, independently of the copy
            ' ExcludeDuplicateData read.
            dsQuestion.ReadXml(strXMLFile)
        Catch
            dsQuestion.Dispose()
            Return True
        End Try
        ' Only this household's deceased are taken, in the caller's sort order. The house number
        ' is concatenated unquoted, so it must be numeric.
        ' House 0 is the group of rows whose house number is blank or 0.
        If Original_HouseNo = "0" Then
            ' A null HouseNo becomes "" through ISNULL after the conversion to text, so null,
            ' blank and "0" rows all belong to house 0.
            dViewPopulation = New DataView(dsQuestion.Tables("Old"), "ISNULL(CONVERT(HouseNo, 'System.String'), '') IN ('', '0')", PaperInSort, DataViewRowState.CurrentRows)
        Else
            dViewPopulation = New DataView(dsQuestion.Tables("Old"), "HouseNo=" & Original_HouseNo & "", PaperInSort, DataViewRowState.CurrentRows)
        End If
        Try
            ' Compared with dViewPopulation.Count in the paging step, so that no page is opened
            ' after the final record.
            Dim Original_Row_Count As Integer = 0
            For Each drv As DataRowView In dViewPopulation
                With ctrlXlsxReportCtrl
                    Original_Row_Count += 1
                    If Original_Page_State Then
                        ' Opens a page only for the first record and after each full page; a house
                        ' with no records writes nothing and leaves the closing to the caller.
                        .Page.Start(1)
                        If dView_Believer.Count <> 0 Then
                            ' Receives the page ordinal for this house and the caller's serial; a
                            ' True result stops the house immediately and is passed up.
                            If BelieverManager.InitWrite_VB_Reports6(ctrlXlsxReportCtrl, dView_Believer, Original_Believer_Number, Serial_Number) Then
                                Return True
                            End If
                            Original_Believer_Number += 1
                        End If
                    End If
                    ' The suffix is the slot on the page, for example "**通番3" for the third record
                    ' of any page.
                    .Cell("**通番" & Original_Page_Number).Value = drv.Row("ID").ToString
                    .Cell("**法名" & Original_Page_Number).Value = Trim(drv.Row("BuddhistName").ToString)
                    ' Widening first makes half-width kana full-width so that the kana conversion
                    ' applies to them.
                    .Cell("**法名カナ" & Original_Page_Number).Value = StrConv(StrConv(Trim(drv.Row("BuddhistNameKana").ToString), VbStrConv.Wide), VbStrConv.Katakana)
                    .Cell("**法名かな" & Original_Page_Number).Value = StrConv(StrConv(Trim(drv.Row("BuddhistNameKana").ToString), VbStrConv.Wide), VbStrConv.Hiragana)
                    .Cell("**施主名" & Original_Page_Number).Value = Trim(drv.Row("DonorName").ToString)
                    .Cell("**俗名" & Original_Page_Number).Value = Trim(drv.Row("BelieverName").ToString)
                    .Cell("**俗名カナ" & Original_Page_Number).Value = StrConv(StrConv(Trim(drv.Row("BelieverNameKana").ToString), VbStrConv.Wide), VbStrConv.Katakana)
                    .Cell("**俗名かな" & Original_Page_Number).Value = StrConv(StrConv(Trim(drv.Row("BelieverNameKana").ToString), VbStrConv.Wide), VbStrConv.Hiragana)
                    If Trim(drv.Row("BelieverName").ToString) <> "" Then
                        .Cell("**俗名敬称" & Original_Page_Number).Value = Trim(drv.Row("BelieverName").ToString) & "様"
                    End If
                    ' Full-width spaces are removed everywhere in the relationship text, while
                    ' half-width spaces are trimmed only at the ends.
                    .Cell("**続柄" & Original_Page_Number).Value = Replace(Trim(drv.Row("Zokugara").ToString), "　", "")

                    Dim stName As String = ""
                    Dim stKanjiName As String = ""
                    Dim iMonth As String = ""
                    Dim iKanjiMonth As String = ""
                    Dim iDay As String = ""
                    Dim iKanjiDay As String = ""
                    ' The first two characters of the Japanese-year text serve as the era prefix
                    ' in the numeric-year cells.
                    stName = Left(Trim(drv.Row("JapanYear").ToString), 2)
                    stKanjiName = clsTransliteration.VarKanjiConversion(Trim(drv.Row("JapanYear").ToString))
                    ' A blank or "0" month leaves both month strings empty, so the month cells
                    ' print only their suffix character.
                    If drv.Row("Tuki").ToString = "" OrElse drv.Row("Tuki").ToString = "0" Then
                    Else
                        iMonth = drv.Row("Tuki").ToString
                        iKanjiMonth = clsTransliteration.Num2Kanji(iMonth)
                    End If
                    If drv.Row("Hi").ToString = "" OrElse drv.Row("Hi").ToString = "0" Then
                    Else
                        iDay = drv.Row("Hi").ToString
                        iKanjiDay = clsTransliteration.Num2Kanji(iDay)
                    End If
                    ' Both forms end in "月" and "日" even when month or day is unknown, so a record
                    ' with only a year prints that year followed by "月日".
                    .Cell("**命日" & Original_Page_Number).Value = Trim(drv.Row("JapanYear").ToString) & iKanjiMonth & "月" & iKanjiDay & "日"
                    .Cell("**命日数字" & Original_Page_Number).Value = stName & stKanjiName & "年" & iMonth & "月" & iDay & "日"
                    .Cell("**命日和暦" & Original_Page_Number).Value = Trim(drv.Row("JapanYear").ToString)
                    .Cell("**命日和暦年なし" & Original_Page_Number).Value = Replace(Trim(drv.Row("JapanYear").ToString), "年", "")
                    .Cell("**命日和暦数字年" & Original_Page_Number).Value = stName & stKanjiName & "年"
                    ' A Western year of "0" prints nothing, while a blank one prints "年", because
                    ' only "0" is tested.
                    .Cell("**命日西暦年" & Original_Page_Number).Value = IIf(drv.Row("Seireki").ToString = "0", "", drv.Row("Seireki").ToString & "年")
                    .Cell("**命日月" & Original_Page_Number).Value = iMonth & "月"
                    .Cell("**命日日" & Original_Page_Number).Value = iDay & "日"
                    .Cell("**命日tuki" & Original_Page_Number).Value = iMonth
                    .Cell("**命日hi" & Original_Page_Number).Value = iDay
                    .Cell("**命日月漢字" & Original_Page_Number).Value = iKanjiMonth & "月"
                    .Cell("**命日日漢字" & Original_Page_Number).Value = iKanjiDay & "日"
                    .Cell("**命日月漢数字" & Original_Page_Number).Value = iKanjiMonth
                    .Cell("**命日日漢数字" & Original_Page_Number).Value = iKanjiDay
                    '享年
                    Select Case drv.Row("DeathAge").ToString
                        Case "", "-3" '-3は入力なし
                            .Cell("**享年" & Original_Page_Number).Value = ""
                            .Cell("**享年漢字" & Original_Page_Number).Value = ""
                        Case "-1"
                            .Cell("**享年" & Original_Page_Number).Value = "不明"
                            .Cell("**享年漢字" & Original_Page_Number).Value = "不明"
                        Case "-2" '-2は当歳
                            .Cell("**享年" & Original_Page_Number).Value = "当歳"
                            .Cell("**享年漢字" & Original_Page_Number).Value = "当"
                        Case Else
                            .Cell("**享年" & Original_Page_Number).Value = drv.Row("DeathAge").ToString
                            .Cell("**享年漢字" & Original_Page_Number).Value = clsTransliteration.Num2Kanji(drv.Row("DeathAge").ToString)
                    End Select
                    .Cell("**過去帳記載地区名" & Original_Page_Number).Value = Trim(drv.Row("SectionNameOld").ToString)
                    .Cell("**納骨場所" & Original_Page_Number).Value = Trim(drv.Row("CharnelSpace").ToString)
                    .Cell("**永代供養" & Original_Page_Number).Value = Trim(drv.Row("Ever").ToString)
                    ' The reset keeps a bad or missing charnel date from showing the previous
                    ' record's date.
                    dtFrom = CDate(Nothing)
                    strCharnelDateNewEra = ""
                    strCharnelDateEra = ""
                    strCharnelDateKanji = ""
                    iCharnelDateTuki = ""
                    iCharnelDateHi = ""
                    ' Only text that IsDate accepts is parsed, so Date.Parse cannot throw here for
                    ' a value that fails IsDate.
                    If IsDate(drv.Row("CharnelDate").ToString) Then
                        dtFrom = Date.Parse(drv.Row("CharnelDate").ToString)
                        .Cell("**納骨日" & Original_Page_Number).Value = dtFrom.ToShortDateString
                        Try
                            ' The empty Catch means a failed lookup or conversion leaves the era
                            ' text empty or partly computed, yet the date cells are still written.
                            strCharnelDateNewEra = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & dtFrom.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
                            strCharnelDateNewEra = clsTransliteration.Convert_To_NewEra(dtFrom, strCharnelDateNewEra, True)
                        Catch
                        End Try
                        ' The era prefix is the first two characters of whatever era text
                        ' resulted, empty if the lookup failed.
                        strCharnelDateEra = Left(strCharnelDateNewEra, 2)
                        strCharnelDateKanji = clsTransliteration.VarKanjiConversion(strCharnelDateNewEra)
                        iCharnelDateTuki = clsTransliteration.Num2Kanji(dtFrom.Month.ToString)
                        iCharnelDateHi = clsTransliteration.Num2Kanji(dtFrom.Day.ToString)
                        .Cell("**納骨日和暦数字" & Original_Page_Number).Value = strCharnelDateEra & strCharnelDateKanji & "年" & CStr(dtFrom.Month) & "月" & CStr(dtFrom.Day) & "日"
                        .Cell("**納骨日和暦漢字" & Original_Page_Number).Value = strCharnelDateNewEra & iCharnelDateTuki & "月" & iCharnelDateHi & "日"
                    End If
                    dtFrom = CDate(Nothing)
                    strSougiBiNewEra = ""
                    strSougiBiEra = ""
                    strSougiBiKanji = ""
                    iSougiBiTuki = ""
                    iSougiBiHi = ""
                    ' Same sequence for the funeral date, with its own cells.
                    If IsDate(drv.Row("SougiDate").ToString) Then
                        dtFrom = Date.Parse(drv.Row("SougiDate").ToString)
                        .Cell("**葬儀日" & Original_Page_Number).Value = dtFrom.ToShortDateString
                        Try
                            strSougiBiNewEra = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & dtFrom.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
                            strSougiBiNewEra = clsTransliteration.Convert_To_NewEra(dtFrom, strSougiBiNewEra, True)
                        Catch
                        End Try
                        strSougiBiEra = Left(strSougiBiNewEra, 2)
                        strSougiBiKanji = clsTransliteration.VarKanjiConversion(strSougiBiNewEra)
                        iSougiBiTuki = clsTransliteration.Num2Kanji(dtFrom.Month.ToString)
                        iSougiBiHi = clsTransliteration.Num2Kanji(dtFrom.Day.ToString)
                        .Cell("**葬儀日数字" & Original_Page_Number).Value = strSougiBiEra & strSougiBiKanji & "年" & CStr(dtFrom.Month) & "月" & CStr(dtFrom.Day) & "日"
                        .Cell("**葬儀日和暦漢字" & Original_Page_Number).Value = strSougiBiNewEra & iSougiBiTuki & "月" & iSougiBiHi & "日"
                    End If
                    ' These fields are written unconditionally, so a blank value clears the
                    ' template cell.
                    .Cell("**葬儀場所" & Original_Page_Number).Value = Trim(drv.Row("SougiPlace").ToString)
                    .Cell("**葬儀寺名" & Original_Page_Number).Value = Trim(drv.Row("SougiTeraName").ToString)
                    .Cell("**葬儀導師" & Original_Page_Number).Value = Trim(drv.Row("SougiDoshi").ToString)
                    .Cell("**葬儀記録" & Original_Page_Number).Value = Trim(drv.Row("SougiKiroku").ToString)
                    .Cell("**葬儀メモ" & Original_Page_Number).Value = Trim(drv.Row("SougiMemo").ToString)
                    .Cell("**文字1-" & Original_Page_Number).Value = Trim(drv.Row("Moji1").ToString)
                    .Cell("**文字2-" & Original_Page_Number).Value = Trim(drv.Row("Moji2").ToString)
                    .Cell("**文字3-" & Original_Page_Number).Value = Trim(drv.Row("Moji3").ToString)
                    ' A blank Suu value becomes 0, and non-integer text throws into the Catch
                    ' below, which shows a message and returns True.
                    .Cell("**数値1-" & Original_Page_Number).Value = Long.Parse(CStr(IIf(drv.Row("Suu1").ToString = "", "0", drv.Row("Suu1").ToString)))
                    .Cell("**数値2-" & Original_Page_Number).Value = Long.Parse(CStr(IIf(drv.Row("Suu2").ToString = "", "0", drv.Row("Suu2").ToString)))
                    .Cell("**数値3-" & Original_Page_Number).Value = Long.Parse(CStr(IIf(drv.Row("Suu3").ToString = "", "0", drv.Row("Suu3").ToString)))
                    ' Only "true" in any letter case yields ○.
                    .Cell("**区分1-" & Original_Page_Number).Value = IIf(drv.Row("Kubun1").ToString.ToLower = "true", "○", "")
                    .Cell("**区分2-" & Original_Page_Number).Value = IIf(drv.Row("Kubun2").ToString.ToLower = "true", "○", "")
                    .Cell("**区分3-" & Original_Page_Number).Value = IIf(drv.Row("Kubun3").ToString.ToLower = "true", "○", "")
                    .Cell("**区分4-" & Original_Page_Number).Value = IIf(drv.Row("Kubun4").ToString.ToLower = "true", "○", "")
                    .Cell("**備考1-" & Original_Page_Number).Value = Trim(drv.Row("Memo1").ToString)
                    .Cell("**備考2-" & Original_Page_Number).Value = Trim(drv.Row("Memo2").ToString)
                    .Cell("**備考3-" & Original_Page_Number).Value = Trim(drv.Row("Memo3").ToString)
                    ' With 4 lines and 10 records, Page.Next follows records 4 and 8, and the page
                    ' holding records 9 and 10 stays open for the caller.
                    If Original_Page_Number < Original_Display_Lines Then
                        Original_Page_State = False
                        Original_Page_Number += 1
                    Else
                        Original_Page_State = True
                        Original_Page_Number = 1
                        ' The last page is left open; the caller ends it.
                        If Original_Row_Count < dViewPopulation.Count Then .Page.Next(True)
                    End If
                End With
            Next
            Return False
        Catch exp As Exception
            ' The message title names the VBReports6 household writer; Finally still disposes the
            ' view and the data set.
            MessageBox.Show(exp.Message, "値の設定_VBReports6(家別過去帳/過去帳情報)", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        Finally
            dViewPopulation.Dispose()
            dsQuestion.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Writes every deceased row, in the Old table's stored order and with no filter, as one
    ''' continuous list of NumberDisplayLines rows per page. At the top of each page it writes the
    ''' print date in era form and the page number. Each row gets its record fields, a serial that
    ''' runs across the whole list, and, when its house has believers, a believer block from
    ''' BelieverManager in the same slot. Returns True without a message if either file fails to
    ''' load or any step throws, and False once all rows are written.
    ''' </summary>
    Public Shared Function Setting_Value_Past_Book_List_And_Strip_VB_Reports5(ByVal ctrlXlsReportCtrl As VBReport.XlsReportCtrl.XlsReportCtrl, ByVal NumberDisplayLines As Integer) As Boolean
        '関数名     :Setting_Value_Past_Book_List_And_Strip_VB_Reports5
        '機能       :過去帳の一覧表と連票を作成する
        '返り値     :True=失敗、False=成功
        Dim dSPast As New DataView
        Dim dSet As New DataSet
        Dim dSBelieverSand As New DataView
        Dim dSetBelieverSand As New DataSet
        Dim dtFrom As DateTime
        ' intStripLines is the number of rows per page and intDetailcount the slot of the current
        ' row. bInitWrite marks that the next row opens a page, intPno is the page number written
        ' into the header, and STripPageCount is the running row serial. A limit of 0 or less
        ' gives one row per page.
        Dim intStripLines As Integer = NumberDisplayLines
        Dim intDetailcount As Integer = 1
        Dim bInitWrite As Boolean
        Dim intPno As Long
        Dim STripPageCount As Long = 0
        Dim Old_Nengou_Kanji, Old_Tuki, Old_Tuki_Kanji, Old_Hi, Old_Hi_Kanji, Old_SmallEra As String
        Dim Today_Nengou, Today_Nengou_Kanji, Today_Nen, Today_Tuki, Today_Hi, Today_SmallEra As String

        Dim strCharnelDateNewEra As String '納骨日（新版元号）
        Dim strCharnelDateEra As String    '納骨日（元号）
        Dim strCharnelDateKanji As String  '納骨日（漢字に変換）
        Dim iCharnelDateTuki As String     '納骨日　月
        Dim iCharnelDateHi As String       '納骨日　日

        Dim strSougiBiNewEra As String     '葬儀日（新版元号）
        Dim strSougiBiEra As String        '葬儀日（元号）
        Dim strSougiBiKanji As String      '葬儀日（漢字に変換）
        Dim iSougiBiTuki As String         '葬儀日　月
        Dim iSougiBiHi As String           '葬儀日　日

        intPno = 1
        bInitWrite = True
        Today_Nengou = ""
        Today_Tuki = ""
        Today_Hi = ""
        Today_SmallEra = ""
        Today_Nengou_Kanji = ""
        Today_Nen = ""
        Old_SmallEra = ""
        Old_Nengou_Kanji = ""
        Old_Tuki_Kanji = ""
        Old_Tuki = ""
        Old_Hi_Kanji = ""
        Old_Hi = ""
        strCharnelDateNewEra = ""
        strCharnelDateEra = ""
        strCharnelDateKanji = ""
        iCharnelDateTuki = ""
        iCharnelDateHi = ""
        strSougiBiNewEra = ""
        strSougiBiEra = ""
        strSougiBiKanji = ""
        iSougiBiTuki = ""
        iSougiBiHi = ""

        '設計書ファイルの読み込みを行う
        Dim strXMLFile As String
        Try
            '信者情報の結合
            strXMLFile = "c:\caltario\bin\reports\BelieverPrint.xml"
            ' The believer file is read before the deceased file, so if it fails the deceased data
            ' is never loaded.
            dSetBelieverSand.ReadXml(strXMLFile)
        Catch ex As Exception
            dSetBelieverSand.Dispose()
            Return True
        End Try

        Try
            strXMLFile = "c:\caltario\bin\reports\OLDPrint.xml"
            ' This failure path disposes only dSet; dSetBelieverSand was filled just before and is
            ' not released on this return.
            dSet.ReadXml(strXMLFile)
        Catch ex As Exception
            dSet.Dispose()
            Return True
        End Try

        Try
            ' There is no filter and no sort, so rows come in stored order, unlike the household
            ' book, which groups them by house.
            dSPast = New DataView(dSet.Tables("Old"), "", "", DataViewRowState.CurrentRows)
            For Each drv As DataRowView In dSPast
                With ctrlXlsReportCtrl
                    ' True for the first row and again after each full page, so the page header is
                    ' written once per page before the first slot is filled.
                    If bInitWrite = True Then
                        'インデックスページの登録
                        .Page.Start(1)
                        Today_Nengou = ""
                        Today_SmallEra = ""
                        Today_Nengou_Kanji = ""
                        Today_Tuki = ""
                        Today_Hi = ""
                        Try
                            ' Today's era comes from MasterYear by the current year and, unlike
                            ' the record dates, is not passed through Convert_To_NewEra. If the
                            ' lookup fails, it stays empty and the page continues.
                            Today_Nengou = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & System.DateTime.Now.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
                        Catch
                        End Try
                        Today_SmallEra = Left(Today_Nengou, 2)
                        Today_Nengou_Kanji = clsTransliteration.VarKanjiConversion(Today_Nengou)
                        Today_Tuki = clsTransliteration.Num2Kanji(System.DateTime.Now.Month.ToString)
                        Today_Hi = clsTransliteration.Num2Kanji(System.DateTime.Now.Day.ToString)

                        ' "**印刷日" joins the era text with the kanji month and day, and the next
                        ' line builds the numeric form from the two-character prefix, the
                        ' converted year and the Arabic month and day.
                        .Cell("**印刷日").Value = Today_Nengou & Today_Tuki & "月" & Today_Hi & "日"
                        .Cell("**印刷日和暦数字").Value = Today_SmallEra & Today_Nengou_Kanji & "年" & System.DateTime.Now.Month.ToString & "月" & System.DateTime.Now.Day.ToString & "日"
                        ' intPno starts at 1 and rises by one with every full page.
                        .Cell("**ページ番号").Value = intPno
                    End If
                    '新版過去帳 連票&一覧表の設定『開始』
                    .Cell("**通番" & intDetailcount).Value = drv.Row("ID").ToString
                    ' Unlike the household writer, each optional field here is written only when
                    ' it is not blank, so an empty value leaves the template cell as it was.
                    If Trim(drv.Row("BuddhistName").ToString) <> "" Then
                        .Cell("**法名" & intDetailcount).Value = Trim(drv.Row("BuddhistName").ToString)
                    End If
                    If Trim(drv.Row("BuddhistNameKana").ToString) <> "" Then
                        ' Only the katakana reading is written in this layout; there is no
                        ' hiragana cell here.
                        .Cell("**法名カナ" & intDetailcount).Value = StrConv(StrConv(Trim(drv.Row("BuddhistNameKana").ToString), VbStrConv.Wide), VbStrConv.Katakana)
                    End If
                    If Trim(drv.Row("DonorName").ToString) <> "" Then
                        .Cell("**施主名" & intDetailcount).Value = Trim(drv.Row("DonorName").ToString)
                    End If
                    If Trim(drv.Row("BelieverName").ToString) <> "" Then
                        .Cell("**俗名" & intDetailcount).Value = Trim(drv.Row("BelieverName").ToString)
                        ' The honorific cell is written in the same branch as the name, so both
                        ' are skipped together for a blank name.
                        .Cell("**俗名敬称" & intDetailcount).Value = Trim(drv.Row("BelieverName").ToString) & "様"
                    End If
                    If Trim(drv.Row("BelieverNameKana").ToString) <> "" Then
                        .Cell("**俗名カナ" & intDetailcount).Value = StrConv(StrConv(Trim(drv.Row("BelieverNameKana").ToString), VbStrConv.Wide), VbStrConv.Katakana)
                    End If
                    If Trim(drv.Row("Zokugara").ToString) <> "" Then
                        ' Full-width spaces are removed everywhere in the text, not just at its
                        ' ends.
                        .Cell("**続柄" & intDetailcount).Value = Replace(Trim(drv.Row("Zokugara").ToString), "　", "")
                    End If

                    Old_SmallEra = ""
                    Old_Nengou_Kanji = ""
                    Old_Tuki = ""
                    Old_Tuki_Kanji = ""
                    Old_Hi = ""
                    Old_Hi_Kanji = ""
                    ' The six year, month and day strings are cleared just above, so a record with
                    ' no month or day never shows the previous row's values.
                    Old_SmallEra = Left(Trim(drv.Row("JapanYear").ToString), 2)
                    Old_Nengou_Kanji = clsTransliteration.VarKanjiConversion(Trim(drv.Row("JapanYear").ToString))
                    ' A month of "0" or blank is treated as unknown, and Num2Kanji is called only
                    ' for a real month value.
                    If drv.Row("Tuki").ToString <> "" AndAlso drv.Row("Tuki").ToString <> "0" Then
                        Old_Tuki = drv.Row("Tuki").ToString
                        Old_Tuki_Kanji = clsTransliteration.Num2Kanji(Old_Tuki)
                    End If
                    If drv.Row("Hi").ToString <> "" AndAlso drv.Row("Hi").ToString <> "0" Then
                        Old_Hi = drv.Row("Hi").ToString
                        Old_Hi_Kanji = clsTransliteration.Num2Kanji(Old_Hi)
                    End If

                    ' With a blank month and day, the kanji cell becomes the year text followed by
                    ' "月日".
                    .Cell("**命日" & intDetailcount).Value = Trim(drv.Row("JapanYear").ToString) & Old_Tuki_Kanji & "月" & Old_Hi_Kanji & "日"
                    .Cell("**命日数字" & intDetailcount).Value = Old_SmallEra & Old_Nengou_Kanji & "年" & Old_Tuki & "月" & Old_Hi & "日"
                    .Cell("**命日和暦" & intDetailcount).Value = Trim(drv.Row("JapanYear").ToString)
                    .Cell("**命日和暦年なし" & intDetailcount).Value = Replace(Trim(drv.Row("JapanYear").ToString), "年", "")
                    .Cell("**命日和暦数字年" & intDetailcount).Value = Old_SmallEra & Old_Nengou_Kanji & "年"
                    ' "0" blanks the Western year, and any other text, blank included, gets "年"
                    ' appended.
                    .Cell("**命日西暦年" & intDetailcount).Value = IIf(drv.Row("Seireki").ToString = "0", "", drv.Row("Seireki").ToString & "年")

                    .Cell("**命日月" & intDetailcount).Value = Old_Tuki & "月"
                    .Cell("**命日日" & intDetailcount).Value = Old_Hi & "日"

                    .Cell("**命日tuki" & intDetailcount).Value = Old_Tuki
                    .Cell("**命日hi" & intDetailcount).Value = Old_Hi

                    .Cell("**命日月漢字" & intDetailcount).Value = Old_Tuki_Kanji & "月"
                    .Cell("**命日日漢字" & intDetailcount).Value = Old_Hi_Kanji & "日"
                    .Cell("**命日月漢数字" & intDetailcount).Value = Old_Tuki_Kanji
                    .Cell("**命日日漢数字" & intDetailcount).Value = Old_Hi_Kanji

                    ' The same text codes as the household writer: "" and -3 give empty cells, -1
                    ' gives 不明, -2 gives 当歳 and 当.
                    Select Case drv.Row("DeathAge").ToString
                        Case "", "-3" '-3は入力なし
                            .Cell("**享年" & intDetailcount).Value = ""
                            .Cell("**享年漢字" & intDetailcount).Value = ""
                        Case "-1"
                            .Cell("**享年" & intDetailcount).Value = "不明"
                            .Cell("**享年漢字" & intDetailcount).Value = "不明"
                        Case "-2" '-2は当歳
                            .Cell("**享年" & intDetailcount).Value = "当歳"
                            .Cell("**享年漢字" & intDetailcount).Value = "当"
                        Case Else
                            .Cell("**享年" & intDetailcount).Value = drv.Row("DeathAge").ToString
                            .Cell("**享年漢字" & intDetailcount).Value = clsTransliteration.Num2Kanji(drv.Row("DeathAge").ToString)
                    End Select
                    ' "**地区名" from SectionName is filled only in this list layout; the household
                    ' book writes only the stored section name.
                    If Trim(drv.Row("SectionName").ToString) <> "" Then
                        .Cell("**地区名" & intDetailcount).Value = Trim(drv.Row("SectionName").ToString)
                    End If
                    If Trim(drv.Row("SectionNameOld").ToString) <> "" Then
                        .Cell("**過去帳記載地区名" & intDetailcount).Value = Trim(drv.Row("SectionNameOld").ToString)
                    End If
                    If Trim(drv.Row("CharnelSpace").ToString) <> "" Then
                        .Cell("**納骨場所" & intDetailcount).Value = Trim(drv.Row("CharnelSpace").ToString)
                    End If
                    If Trim(drv.Row("Ever").ToString) <> "" Then
                        .Cell("**永代供養" & intDetailcount).Value = Trim(drv.Row("Ever").ToString)
                    End If

                    ' Resetting here stops a bad date in this row from reusing the last row's era
                    ' text.
                    dtFrom = CDate(Nothing)
                    strCharnelDateNewEra = ""
                    strCharnelDateEra = ""
                    strCharnelDateKanji = ""
                    iCharnelDateTuki = ""
                    iCharnelDateHi = ""
                    ' IsDate and Date.Parse both follow the current culture, so a value that
                    ' IsDate accepts parses the same way here.
                    If IsDate(drv.Row("CharnelDate").ToString) Then
                        dtFrom = Date.Parse(drv.Row("CharnelDate").ToString)
                        .Cell("**納骨日" & intDetailcount).Value = dtFrom.ToShortDateString
                        Try
                            ' A failure of the lookup or of the conversion is swallowed by the
                            ' empty Catch, and the date cells are still written with whatever era
                            ' text exists.
                            strCharnelDateNewEra = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & dtFrom.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
                            strCharnelDateNewEra = clsTransliteration.Convert_To_NewEra(dtFrom, strCharnelDateNewEra, True)
                        Catch
                        End Try
                        strCharnelDateEra = Left(strCharnelDateNewEra, 2)
                        strCharnelDateKanji = clsTransliteration.VarKanjiConversion(strCharnelDateNewEra)
                        iCharnelDateTuki = clsTransliteration.Num2Kanji(dtFrom.Month.ToString)
                        iCharnelDateHi = clsTransliteration.Num2Kanji(dtFrom.Day.ToString)

                        ' With 5 March, this cell ends in "3月5日", while the next one uses
                        ' Num2Kanji for month and day.
                        .Cell("**納骨日和暦数字" & intDetailcount).Value = strCharnelDateEra & strCharnelDateKanji & "年" & CStr(dtFrom.Month) & "月" & CStr(dtFrom.Day) & "日"
                        .Cell("**納骨日和暦漢字" & intDetailcount).Value = strCharnelDateNewEra & iCharnelDateTuki & "月" & iCharnelDateHi & "日"
                    End If

                    ' The funeral date uses the same reset-then-convert steps, filling only its
                    ' own cells.
                    dtFrom = CDate(Nothing)
                    strSougiBiNewEra = ""
                    strSougiBiEra = ""
                    strSougiBiKanji = ""
                    iSougiBiTuki = ""
                    iSougiBiHi = ""
                    If IsDate(drv.Row("SougiDate").ToString) Then
                        dtFrom = Date.Parse(drv.Row("SougiDate").ToString)
                        .Cell("**葬儀日" & intDetailcount).Value = dtFrom.ToShortDateString
                        Try
                            strSougiBiNewEra = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & dtFrom.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
                            strSougiBiNewEra = clsTransliteration.Convert_To_NewEra(dtFrom, strSougiBiNewEra, True)
                        Catch
                        End Try
                        strSougiBiEra = Left(strSougiBiNewEra, 2)
                        strSougiBiKanji = clsTransliteration.VarKanjiConversion(strSougiBiNewEra)
                        iSougiBiTuki = clsTransliteration.Num2Kanji(dtFrom.Month.ToString)
                        iSougiBiHi = clsTransliteration.Num2Kanji(dtFrom.Day.ToString)

                        .Cell("**葬儀日数字" & intDetailcount).Value = strSougiBiEra & strSougiBiKanji & "年" & CStr(dtFrom.Month) & "月" & CStr(dtFrom.Day) & "日"
                        .Cell("**葬儀日和暦漢字" & intDetailcount).Value = strSougiBiNewEra & iSougiBiTuki & "月" & iSougiBiHi & "日"
                    End If
                    ' Funeral and custom text fields follow the same rule: blank values are
                    ' skipped, so the template's own content remains.
                    If Trim(drv.Row("SougiPlace").ToString) <> "" Then
                        .Cell("**葬儀場所" & intDetailcount).Value = Trim(drv.Row("SougiPlace").ToString)
                    End If
                    If Trim(drv.Row("SougiTeraName").ToString) <> "" Then
                        .Cell("**葬儀寺名" & intDetailcount).Value = Trim(drv.Row("SougiTeraName").ToString)
                    End If
                    If Trim(drv.Row("SougiDoshi").ToString) <> "" Then
                        .Cell("**葬儀導師" & intDetailcount).Value = Trim(drv.Row("SougiDoshi").ToString)
                    End If
                    If Trim(drv.Row("SougiKiroku").ToString) <> "" Then
                        .Cell("**葬儀記録" & intDetailcount).Value = Trim(drv.Row("SougiKiroku").ToString)
                    End If
                    If Trim(drv.Row("SougiMemo").ToString) <> "" Then
                        .Cell("**葬儀メモ" & intDetailcount).Value = Trim(drv.Row("SougiMemo").ToString)
                    End If
                    If Trim(drv.Row("Moji1").ToString) <> "" Then
                        .Cell("**文字1-" & intDetailcount).Value = Trim(drv.Row("Moji1").ToString)
                    End If
                    If Trim(drv.Row("Moji2").ToString) <> "" Then
                        .Cell("**文字2-" & intDetailcount).Value = Trim(drv.Row("Moji2").ToString)
                    End If
                    If Trim(drv.Row("Moji3").ToString) <> "" Then
                        .Cell("**文字3-" & intDetailcount).Value = Trim(drv.Row("Moji3").ToString)
                    End If
                    If drv.Row("Suu1").ToString <> "" Then
                        ' A blank Suu skips the write, so the cell keeps its template content
                        ' instead of showing 0; text that is not an integer throws and ends the
                        ' run with True.
                        .Cell("**数値1-" & intDetailcount).Value = Long.Parse(CStr(IIf(drv.Row("Suu1").ToString = "", "0", drv.Row("Suu1").ToString)))
                    End If
                    If drv.Row("Suu2").ToString <> "" Then
                        .Cell("**数値2-" & intDetailcount).Value = Long.Parse(CStr(IIf(drv.Row("Suu2").ToString = "", "0", drv.Row("Suu2").ToString)))
                    End If
                    If drv.Row("Suu3").ToString <> "" Then
                        .Cell("**数値3-" & intDetailcount).Value = Long.Parse(CStr(IIf(drv.Row("Suu3").ToString = "", "0", drv.Row("Suu3").ToString)))
                    End If
                    ' Blank or "false" leaves the cell alone, "true" in any case writes ○, and any
                    ' other text writes "".
                    If drv.Row("Kubun1").ToString = "" OrElse drv.Row("Kubun1").ToString.ToLower = "false" Then
                    Else
                        .Cell("**区分1-" & intDetailcount).Value = IIf(drv.Row("Kubun1").ToString.ToLower = "true", "○", "")
                    End If
                    If drv.Row("Kubun2").ToString = "" OrElse drv.Row("Kubun2").ToString.ToLower = "false" Then
                    Else
                        .Cell("**区分2-" & intDetailcount).Value = IIf(drv.Row("Kubun2").ToString.ToLower = "true", "○", "")
                    End If
                    If drv.Row("Kubun3").ToString = "" OrElse drv.Row("Kubun3").ToString.ToLower = "false" Then
                    Else
                        .Cell("**区分3-" & intDetailcount).Value = IIf(drv.Row("Kubun3").ToString.ToLower = "true", "○", "")
                    End If
                    If drv.Row("Kubun4").ToString = "" OrElse drv.Row("Kubun4").ToString.ToLower = "false" Then
                    Else
                        .Cell("**区分4-" & intDetailcount).Value = IIf(drv.Row("Kubun4").ToString.ToLower = "true", "○", "")
                    End If
                    If Trim(drv.Row("Memo1").ToString) <> "" Then
                        .Cell("**備考1-" & intDetailcount).Value = Trim(drv.Row("Memo1").ToString)
                    End If
                    If Trim(drv.Row("Memo2").ToString) <> "" Then
                        .Cell("**備考2-" & intDetailcount).Value = Trim(drv.Row("Memo2").ToString)
                    End If
                    If Trim(drv.Row("Memo3").ToString) <> "" Then
                        .Cell("**備考3-" & intDetailcount).Value = Trim(drv.Row("Memo3").ToString)
                    End If
                    '新版過去帳 連票&一覧表の設定『終了』
                    STripPageCount += 1
                    ' STripPageCount counts rows over the whole run rather than per page, so the
                    ' seventh row is numbered 7 whatever page it lands on.
                    .Cell("**連番数字" & intDetailcount).Value = STripPageCount

                    '連票の書き込み
                    If drv.Row("HouseNo").ToString <> "" Then
                        ' A row with a blank HouseNo gets no believer block. Otherwise the
                        ' believers are found with an unquoted numeric filter and written into the
                        ' same slot number as the row.
                        dSBelieverSand = New DataView(dSetBelieverSand.Tables("Believer"), "HouseNo=" & drv.Row("HouseNo").ToString & "", "", DataViewRowState.CurrentRows)
                        If dSBelieverSand.Count <> 0 Then
                            ' A True from BelieverManager ends the run at once; rows already
                            ' written stay in the control.
                            If BelieverManager.InitWrite_Believer_PastBook_List_And_Strip_VB_Reports5(ctrlXlsReportCtrl, dSBelieverSand, drv.Row("HouseNo").ToString, intDetailcount) Then
                                Return True
                            End If
                        End If
                    End If
                    '連票の書き込み『終了』

                    If intDetailcount < intStripLines Then
                        ' Below the limit, the next row takes the next slot on the same page. At
                        ' the limit the slot resets, the page number rises, and Page.Next is
                        ' called, including after the final row. With 4 lines and 8 rows,
                        ' Page.Next follows rows 4 and 8, and intPno ends at 3.
                        bInitWrite = False
                        intDetailcount = intDetailcount + 1
                    Else
                        bInitWrite = True

                        intDetailcount = 1
                        intPno = intPno + 1
                        .Page.Next(True)
                    End If
                End With
            Next
            ' Sets the centering attribute on the control's current page once every row is
            ' written.
            ctrlXlsReportCtrl.Page.Attr.Center = CType(1, VBReport.XlsReportCtrl.xlPageCenter)
            Return False
        Catch exp As Exception
            ' There is no message on this path; the caller only sees True.
            Return True
        Finally
            ' The believer views are reassigned per row, so the one disposed here is the last view
            ' assigned; both data sets and the deceased view are released too.
            dSPast.Dispose()
            dSet.Dispose()
            dSBelieverSand.Dispose()
            dSetBelieverSand.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Writes the same continuous list as Setting_Value_Past_Book_List_And_Strip_VB_Reports5 onto a
    ''' VBReport6 XlsxReportCtrl, calling
    ''' BelieverManager.InitWrite_Believer_PastBook_List_And_Strip_VB_Reports6 for the believer
    ''' blocks. Paging, the running serial, the skip-if-blank field rule and the True-on-failure
    ''' result are identical in both, so a change in one usually has to be repeated in the other.
    ''' </summary>
    Public Shared Function Setting_Value_Past_Book_List_And_Strip_VB_Reports6(ByVal ctrlXlsxReportCtrl As XlsxReportCtrl, ByVal NumberDisplayLines As Integer) As Boolean
        '関数名     :Setting_Value_Past_Book_List_And_Strip_VB_Reports6
        '機能       :過去帳の一覧表と連票を作成する
        '返り値     :True=失敗、False=成功
        Dim dSPast As New DataView
        Dim dSet As New DataSet
        Dim dSBelieverSand As New DataView
        Dim dSetBelieverSand As New DataSet
        Dim dtFrom As DateTime
        ' The limit is compared with the slot after each row; a value below 1 puts every row on
        ' its own page.
        Dim intStripLines As Integer = NumberDisplayLines
        Dim intDetailcount As Integer = 1
        Dim bInitWrite As Boolean
        Dim intPno As Long
        ' The row serial is never reset by a page change, so it numbers the whole list.
        Dim STripPageCount As Long = 0
        Dim Old_Nengou_Kanji, Old_Tuki, Old_Tuki_Kanji, Old_Hi, Old_Hi_Kanji, Old_SmallEra As String
        Dim Today_Nengou, Today_Nengou_Kanji, Today_Nen, Today_Tuki, Today_Hi, Today_SmallEra As String

        Dim strCharnelDateNewEra As String '納骨日（新版元号）
        Dim strCharnelDateEra As String    '納骨日（元号）
        Dim strCharnelDateKanji As String  '納骨日（漢字に変換）
        Dim iCharnelDateTuki As String     '納骨日　月
        Dim iCharnelDateHi As String       '納骨日　日

        Dim strSougiBiNewEra As String     '葬儀日（新版元号）
        Dim strSougiBiEra As String        '葬儀日（元号）
        Dim strSougiBiKanji As String      '葬儀日（漢字に変換）
        Dim iSougiBiTuki As String         '葬儀日　月
        Dim iSougiBiHi As String           '葬儀日　日

        intPno = 1
        bInitWrite = True
        Today_Nengou = ""
        Today_Tuki = ""
        Today_Hi = ""
        Today_SmallEra = ""
        Today_Nengou_Kanji = ""
        Today_Nen = ""
        Old_SmallEra = ""
        Old_Nengou_Kanji = ""
        Old_Tuki_Kanji = ""
        Old_Tuki = ""
        Old_Hi_Kanji = ""
        Old_Hi = ""
        strCharnelDateNewEra = ""
        strCharnelDateEra = ""
        strCharnelDateKanji = ""
        iCharnelDateTuki = ""
        iCharnelDateHi = ""
        strSougiBiNewEra = ""
        strSougiBiEra = ""
        strSougiBiKanji = ""
        iSougiBiTuki = ""
        iSougiBiHi = ""

        '設計書ファイルの読み込みを行う
        Dim strXMLFile As String
        Try
            '信者情報の結合
            strXMLFile = "c:\caltario\bin\reports\BelieverPrint.xml"
            ' The believer file loads first; a failure returns True before the deceased file is
            ' opened.
            dSetBelieverSand.ReadXml(strXMLFile)
        Catch ex As Exception
            dSetBelieverSand.Dispose()
            Return True
        End Try

        Try
            strXMLFile = "c:\caltario\bin\reports\OLDPrint.xml"
            ' Only dSet is disposed on this failure path before the early return.
            dSet.ReadXml(strXMLFile)
        Catch ex As Exception
            dSet.Dispose()
            Return True
        End Try

        Try
            ' No filter and no sort are applied, so the list follows the stored row order of the
            ' Old table.
            dSPast = New DataView(dSet.Tables("Old"), "", "", DataViewRowState.CurrentRows)
            For Each drv As DataRowView In dSPast
                With ctrlXlsxReportCtrl
                    ' The header block runs only when a page is being opened, which is on the
                    ' first row and after every full page.
                    If bInitWrite = True Then
                        'インデックスページの登録
                        .Page.Start(1)
                        Today_Nengou = ""
                        Today_SmallEra = ""
                        Today_Nengou_Kanji = ""
                        Today_Tuki = ""
                        Today_Hi = ""
                        Try
                            ' Looks up the era name for the current year and swallows any error,
                            ' which leaves the era text empty.
                            Today_Nengou = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & System.DateTime.Now.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
                        Catch
                        End Try
                        Today_SmallEra = Left(Today_Nengou, 2)
                        Today_Nengou_Kanji = clsTransliteration.VarKanjiConversion(Today_Nengou)
                        Today_Tuki = clsTransliteration.Num2Kanji(System.DateTime.Now.Month.ToString)
                        Today_Hi = clsTransliteration.Num2Kanji(System.DateTime.Now.Day.ToString)

                        ' Both print-date cells are rebuilt on every new page, each time reading
                        ' the clock again.
                        .Cell("**印刷日").Value = Today_Nengou & Today_Tuki & "月" & Today_Hi & "日"
                        .Cell("**印刷日和暦数字").Value = Today_SmallEra & Today_Nengou_Kanji & "年" & System.DateTime.Now.Month.ToString & "月" & System.DateTime.Now.Day.ToString & "日"
                        ' Written as a number, starting at 1 on the first page.
                        .Cell("**ページ番号").Value = intPno
                    End If
                    '新版過去帳 連票&一覧表の設定『開始』
                    .Cell("**通番" & intDetailcount).Value = drv.Row("ID").ToString
                    ' Optional fields are skipped when blank, unlike the household writer, which
                    ' always overwrites them.
                    If Trim(drv.Row("BuddhistName").ToString) <> "" Then
                        .Cell("**法名" & intDetailcount).Value = Trim(drv.Row("BuddhistName").ToString)
                    End If
                    If Trim(drv.Row("BuddhistNameKana").ToString) <> "" Then
                        .Cell("**法名カナ" & intDetailcount).Value = StrConv(StrConv(Trim(drv.Row("BuddhistNameKana").ToString), VbStrConv.Wide), VbStrConv.Katakana)
                    End If
                    If Trim(drv.Row("DonorName").ToString) <> "" Then
                        .Cell("**施主名" & intDetailcount).Value = Trim(drv.Row("DonorName").ToString)
                    End If
                    If Trim(drv.Row("BelieverName").ToString) <> "" Then
                        .Cell("**俗名" & intDetailcount).Value = Trim(drv.Row("BelieverName").ToString)
                        .Cell("**俗名敬称" & intDetailcount).Value = Trim(drv.Row("BelieverName").ToString) & "様"
                    End If
                    If Trim(drv.Row("BelieverNameKana").ToString) <> "" Then
                        ' The reading is widened first so that half-width kana also become
                        ' full-width katakana.
                        .Cell("**俗名カナ" & intDetailcount).Value = StrConv(StrConv(Trim(drv.Row("BelieverNameKana").ToString), VbStrConv.Wide), VbStrConv.Katakana)
                    End If
                    If Trim(drv.Row("Zokugara").ToString) <> "" Then
                        ' Removes every full-width space from the relationship text after trimming
                        ' half-width spaces at the ends.
                        .Cell("**続柄" & intDetailcount).Value = Replace(Trim(drv.Row("Zokugara").ToString), "　", "")
                    End If

                    Old_SmallEra = ""
                    Old_Nengou_Kanji = ""
                    Old_Tuki = ""
                    Old_Tuki_Kanji = ""
                    Old_Hi = ""
                    Old_Hi_Kanji = ""
                    ' The era prefix is the first two characters of the stored Japanese-year text,
                    ' and the converted year follows it in the numeric cells.
                    Old_SmallEra = Left(Trim(drv.Row("JapanYear").ToString), 2)
                    Old_Nengou_Kanji = clsTransliteration.VarKanjiConversion(Trim(drv.Row("JapanYear").ToString))
                    ' Month "0" or blank keeps both month strings empty; the day check below
                    ' follows the same rule.
                    If drv.Row("Tuki").ToString <> "" AndAlso drv.Row("Tuki").ToString <> "0" Then
                        Old_Tuki = drv.Row("Tuki").ToString
                        Old_Tuki_Kanji = clsTransliteration.Num2Kanji(Old_Tuki)
                    End If
                    If drv.Row("Hi").ToString <> "" AndAlso drv.Row("Hi").ToString <> "0" Then
                        Old_Hi = drv.Row("Hi").ToString
                        Old_Hi_Kanji = clsTransliteration.Num2Kanji(Old_Hi)
                    End If

                    .Cell("**命日" & intDetailcount).Value = Trim(drv.Row("JapanYear").ToString) & Old_Tuki_Kanji & "月" & Old_Hi_Kanji & "日"
                    .Cell("**命日数字" & intDetailcount).Value = Old_SmallEra & Old_Nengou_Kanji & "年" & Old_Tuki & "月" & Old_Hi & "日"
                    .Cell("**命日和暦" & intDetailcount).Value = Trim(drv.Row("JapanYear").ToString)
                    .Cell("**命日和暦年なし" & intDetailcount).Value = Replace(Trim(drv.Row("JapanYear").ToString), "年", "")
                    .Cell("**命日和暦数字年" & intDetailcount).Value = Old_SmallEra & Old_Nengou_Kanji & "年"
                    ' Only "0" suppresses the Western year; a blank value still prints "年".
                    .Cell("**命日西暦年" & intDetailcount).Value = IIf(drv.Row("Seireki").ToString = "0", "", drv.Row("Seireki").ToString & "年")

                    .Cell("**命日月" & intDetailcount).Value = Old_Tuki & "月"
                    .Cell("**命日日" & intDetailcount).Value = Old_Hi & "日"

                    .Cell("**命日tuki" & intDetailcount).Value = Old_Tuki
                    .Cell("**命日hi" & intDetailcount).Value = Old_Hi

                    .Cell("**命日月漢字" & intDetailcount).Value = Old_Tuki_Kanji & "月"
                    .Cell("**命日日漢字" & intDetailcount).Value = Old_Hi_Kanji & "日"
                    .Cell("**命日月漢数字" & intDetailcount).Value = Old_Tuki_Kanji
                    .Cell("**命日日漢数字" & intDetailcount).Value = Old_Hi_Kanji

                    ' Age codes are matched as exact text: "" and -3 give empty cells, -1 gives
                    ' 不明, -2 gives 当歳 and 当, and anything else is printed and converted by
                    ' Num2Kanji.
                    Select Case drv.Row("DeathAge").ToString
                        Case "", "-3" '-3は入力なし
                            .Cell("**享年" & intDetailcount).Value = ""
                            .Cell("**享年漢字" & intDetailcount).Value = ""
                        Case "-1"
                            .Cell("**享年" & intDetailcount).Value = "不明"
                            .Cell("**享年漢字" & intDetailcount).Value = "不明"
                        Case "-2" '-2は当歳
                            .Cell("**享年" & intDetailcount).Value = "当歳"
                            .Cell("**享年漢字" & intDetailcount).Value = "当"
                        Case Else
                            .Cell("**享年" & intDetailcount).Value = drv.Row("DeathAge").ToString
                            .Cell("**享年漢字" & intDetailcount).Value = clsTransliteration.Num2Kanji(drv.Row("DeathAge").ToString)
                    End Select
                    ' The current section name appears only in this list layout.
                    If Trim(drv.Row("SectionName").ToString) <> "" Then
                        .Cell("**地区名" & intDetailcount).Value = Trim(drv.Row("SectionName").ToString)
                    End If
                    If Trim(drv.Row("SectionNameOld").ToString) <> "" Then
                        .Cell("**過去帳記載地区名" & intDetailcount).Value = Trim(drv.Row("SectionNameOld").ToString)
                    End If
                    If Trim(drv.Row("CharnelSpace").ToString) <> "" Then
                        .Cell("**納骨場所" & intDetailcount).Value = Trim(drv.Row("CharnelSpace").ToString)
                    End If
                    If Trim(drv.Row("Ever").ToString) <> "" Then
                        .Cell("**永代供養" & intDetailcount).Value = Trim(drv.Row("Ever").ToString)
                    End If

                    ' The date strings are cleared per row, so a row without a valid charnel date
                    ' never shows the previous row's.
                    dtFrom = CDate(Nothing)
                    strCharnelDateNewEra = ""
                    strCharnelDateEra = ""
                    strCharnelDateKanji = ""
                    iCharnelDateTuki = ""
                    iCharnelDateHi = ""
                    ' Only a value that IsDate accepts is parsed, and a rejected value leaves the
                    ' three charnel-date cells untouched.
                    If IsDate(drv.Row("CharnelDate").ToString) Then
                        dtFrom = Date.Parse(drv.Row("CharnelDate").ToString)
                        .Cell("**納骨日" & intDetailcount).Value = dtFrom.ToShortDateString
                        Try
                            ' Errors in the era lookup or in the conversion are swallowed, and the
                            ' cells below are written with whatever era text remains.
                            strCharnelDateNewEra = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & dtFrom.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
                            strCharnelDateNewEra = clsTransliteration.Convert_To_NewEra(dtFrom, strCharnelDateNewEra, True)
                        Catch
                        End Try
                        strCharnelDateEra = Left(strCharnelDateNewEra, 2)
                        strCharnelDateKanji = clsTransliteration.VarKanjiConversion(strCharnelDateNewEra)
                        iCharnelDateTuki = clsTransliteration.Num2Kanji(dtFrom.Month.ToString)
                        iCharnelDateHi = clsTransliteration.Num2Kanji(dtFrom.Day.ToString)

                        .Cell("**納骨日和暦数字" & intDetailcount).Value = strCharnelDateEra & strCharnelDateKanji & "年" & CStr(dtFrom.Month) & "月" & CStr(dtFrom.Day) & "日"
                        .Cell("**納骨日和暦漢字" & intDetailcount).Value = strCharnelDateNewEra & iCharnelDateTuki & "月" & iCharnelDateHi & "日"
                    End If

                    ' The funeral date repeats the charnel-date steps and fills its own cells.
                    dtFrom = CDate(Nothing)
                    strSougiBiNewEra = ""
                    strSougiBiEra = ""
                    strSougiBiKanji = ""
                    iSougiBiTuki = ""
                    iSougiBiHi = ""
                    If IsDate(drv.Row("SougiDate").ToString) Then
                        dtFrom = Date.Parse(drv.Row("SougiDate").ToString)
                        .Cell("**葬儀日" & intDetailcount).Value = dtFrom.ToShortDateString
                        Try
                            strSougiBiNewEra = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & dtFrom.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
                            strSougiBiNewEra = clsTransliteration.Convert_To_NewEra(dtFrom, strSougiBiNewEra, True)
                        Catch
                        End Try
                        strSougiBiEra = Left(strSougiBiNewEra, 2)
                        strSougiBiKanji = clsTransliteration.VarKanjiConversion(strSougiBiNewEra)
                        iSougiBiTuki = clsTransliteration.Num2Kanji(dtFrom.Month.ToString)
                        iSougiBiHi = clsTransliteration.Num2Kanji(dtFrom.Day.ToString)

                        .Cell("**葬儀日数字" & intDetailcount).Value = strSougiBiEra & strSougiBiKanji & "年" & CStr(dtFrom.Month) & "月" & CStr(dtFrom.Day) & "日"
                        .Cell("**葬儀日和暦漢字" & intDetailcount).Value = strSougiBiNewEra & iSougiBiTuki & "月" & iSougiBiHi & "日"
                    End If
                    ' Each of these free-text fields is written only when non-blank, leaving
                    ' template content in place otherwise.
                    If Trim(drv.Row("SougiPlace").ToString) <> "" Then
                        .Cell("**葬儀場所" & intDetailcount).Value = Trim(drv.Row("SougiPlace").ToString)
                    End If
                    If Trim(drv.Row("SougiTeraName").ToString) <> "" Then
                        .Cell("**葬儀寺名" & intDetailcount).Value = Trim(drv.Row("SougiTeraName").ToString)
                    End If
                    If Trim(drv.Row("SougiDoshi").ToString) <> "" Then
                        .Cell("**葬儀導師" & intDetailcount).Value = Trim(drv.Row("SougiDoshi").ToString)
                    End If
                    If Trim(drv.Row("SougiKiroku").ToString) <> "" Then
                        .Cell("**葬儀記録" & intDetailcount).Value = Trim(drv.Row("SougiKiroku").ToString)
                    End If
                    If Trim(drv.Row("SougiMemo").ToString) <> "" Then
                        .Cell("**葬儀メモ" & intDetailcount).Value = Trim(drv.Row("SougiMemo").ToString)
                    End If
                    If Trim(drv.Row("Moji1").ToString) <> "" Then
                        .Cell("**文字1-" & intDetailcount).Value = Trim(drv.Row("Moji1").ToString)
                    End If
                    If Trim(drv.Row("Moji2").ToString) <> "" Then
                        .Cell("**文字2-" & intDetailcount).Value = Trim(drv.Row("Moji2").ToString)
                    End If
                    If Trim(drv.Row("Moji3").ToString) <> "" Then
                        .Cell("**文字3-" & intDetailcount).Value = Trim(drv.Row("Moji3").ToString)
                    End If
                    ' A blank Suu leaves the cell unchanged, and non-integer text throws, ending
                    ' the run with True and no message.
                    If drv.Row("Suu1").ToString <> "" Then
                        .Cell("**数値1-" & intDetailcount).Value = Long.Parse(CStr(IIf(drv.Row("Suu1").ToString = "", "0", drv.Row("Suu1").ToString)))
                    End If
                    If drv.Row("Suu2").ToString <> "" Then
                        .Cell("**数値2-" & intDetailcount).Value = Long.Parse(CStr(IIf(drv.Row("Suu2").ToString = "", "0", drv.Row("Suu2").ToString)))
                    End If
                    If drv.Row("Suu3").ToString <> "" Then
                        .Cell("**数値3-" & intDetailcount).Value = Long.Parse(CStr(IIf(drv.Row("Suu3").ToString = "", "0", drv.Row("Suu3").ToString)))
                    End If
                    ' Writes ○ only for "true" in any case; blank or "false" skips the cell, and
                    ' any other text writes "".
                    If drv.Row("Kubun1").ToString = "" OrElse drv.Row("Kubun1").ToString.ToLower = "false" Then
                    Else
                        .Cell("**区分1-" & intDetailcount).Value = IIf(drv.Row("Kubun1").ToString.ToLower = "true", "○", "")
                    End If
                    If drv.Row("Kubun2").ToString = "" OrElse drv.Row("Kubun2").ToString.ToLower = "false" Then
                    Else
                        .Cell("**区分2-" & intDetailcount).Value = IIf(drv.Row("Kubun2").ToString.ToLower = "true", "○", "")
                    End If
                    If drv.Row("Kubun3").ToString = "" OrElse drv.Row("Kubun3").ToString.ToLower = "false" Then
                    Else
                        .Cell("**区分3-" & intDetailcount).Value = IIf(drv.Row("Kubun3").ToString.ToLower = "true", "○", "")
                    End If
                    If drv.Row("Kubun4").ToString = "" OrElse drv.Row("Kubun4").ToString.ToLower = "false" Then
                    Else
                        .Cell("**区分4-" & intDetailcount).Value = IIf(drv.Row("Kubun4").ToString.ToLower = "true", "○", "")
                    End If
                    If Trim(drv.Row("Memo1").ToString) <> "" Then
                        .Cell("**備考1-" & intDetailcount).Value = Trim(drv.Row("Memo1").ToString)
                    End If
                    If Trim(drv.Row("Memo2").ToString) <> "" Then
                        .Cell("**備考2-" & intDetailcount).Value = Trim(drv.Row("Memo2").ToString)
                    End If
                    If Trim(drv.Row("Memo3").ToString) <> "" Then
                        .Cell("**備考3-" & intDetailcount).Value = Trim(drv.Row("Memo3").ToString)
                    End If
                    '新版過去帳 連票&一覧表の設定『終了』
                    STripPageCount += 1
                    ' The running serial is written into the slot of the current row.
                    .Cell("**連番数字" & intDetailcount).Value = STripPageCount

                    '連票の書き込み
                    If drv.Row("HouseNo").ToString <> "" Then
                        ' Rows with a blank house number get no believer lookup; the others filter
                        ' the believer table by their number, unquoted.
                        dSBelieverSand = New DataView(dSetBelieverSand.Tables("Believer"), "HouseNo=" & drv.Row("HouseNo").ToString & "", "", DataViewRowState.CurrentRows)
                        If dSBelieverSand.Count <> 0 Then
                            If BelieverManager.InitWrite_Believer_PastBook_List_And_Strip_VB_Reports6(ctrlXlsxReportCtrl, dSBelieverSand, drv.Row("HouseNo").ToString, intDetailcount) Then
                                Return True
                            End If
                        End If
                    End If
                    '連票の書き込み『終了』

                    If intDetailcount < intStripLines Then
                        ' Until the page is full, the slot advances and no page header is written
                        ' for the next row.
                        bInitWrite = False
                        intDetailcount = intDetailcount + 1
                    Else
                        bInitWrite = True

                        intDetailcount = 1
                        intPno = intPno + 1
                        ' Called after every full page, including when the final row fills the
                        ' last page exactly.
                        .Page.Next(True)
                    End If
                End With
            Next
            ' Uses the VBReport6 xlPageCenter enumeration with value 1, set once after the loop.
            ctrlXlsxReportCtrl.Page.Attr.Center = CType(1, VBReport6.xlPageCenter)
            Return False
        Catch exp As Exception
            ' Any exception that reaches here, including a non-integer Suu or a failed filter, is
            ' reported only by the True result.
            Return True
        Finally
            ' Releases the deceased view and data set, the last believer view assigned and the
            ' believer data set on every exit from the Try.
            dSPast.Dispose()
            dSet.Dispose()
            dSBelieverSand.Dispose()
            dSetBelieverSand.Dispose()
        End Try
    End Function

End Class
