' Prints a per-house family book into spreadsheet report templates, with one path for the
' XlsReportCtrl control and a parallel path for VBReport6's XlsxReportCtrl. Each Setting_Value
' method turns a sort choice into a sort string, loads the believer XML, and asks
' ExcludeDuplicateData for the distinct house numbers in the register XML. For each house it
' filters the believers, advances a running serial number, and calls its InitWrite method. That
' method reloads the register, keeps only that house's members and writes each one into numbered
' cell slots, opening a new page when the slots are full. Every method returns True on failure,
' and callers stop at the first True.
Imports VBReport.XlsReportCtrl
Imports VBReport6

''' <summary>
''' Has only Shared methods, so calls share no state; each method reads its XML files again and
''' releases the data it built.
''' </summary>
Public Class FamilybookManager


#Region " 重複データを除外したデータを返します。 "
    '*************************************************
    '*  機能： 重複データを除外したデータを返します。
    '*  戻値： データテーブル
    '*************************************************
    Public Shared Function ExcludeDuplicateData(ByVal PaperInSort As String) As DataTable

        ' Returns a one-column table of distinct house numbers from the register file's Genzai
        ' table, added in the order PaperInSort gives the rows. Every sort string the callers pass
        ' starts with HouseNo, so houses arrive in HouseNo sort order. An empty HouseNo becomes 0,
        ' so all members without a house collapse into one entry. If the file cannot be read, the
        ' function exits and returns Nothing. If a lookup or insert throws, a message box is shown
        ' and the rows gathered so far are returned.
        Dim dsGenzaiPrint As New DataSet() '印刷クラス用データセット
        Dim dViewGenzaiPrint As New DataView() '印刷クラス用データビュー
        Dim dTableExcludeDuplicate As DataTable '重複データを除外したデータを格納するデータテーブル
        Dim dColumn As DataColumn
        Dim di_HouseNo As String = "" '家番号(検索用）
        Dim dFilePath As String

        Try
            dFilePath = "c:\caltario\bin\reports\GenzaiPrint.xml"
            ' The table named Genzai is read from this DataSet further down.
            dsGenzaiPrint.ReadXml(dFilePath)

        Catch errload As Exception
            dsGenzaiPrint.Dispose()
            Exit Function
        End Try

        dTableExcludeDuplicate = New DataTable

        ' Making the Int32 column the primary key lets Rows.Find below test for an existing house
        ' with a keyed lookup instead of a scan.
        dColumn = dTableExcludeDuplicate.Columns.Add("HouseNo", Type.GetType("System.Int32"))

        With dTableExcludeDuplicate
            .PrimaryKey = New DataColumn() {dColumn}
        End With

        di_HouseNo = ""


        Try
            ' The filter is empty and the state is CurrentRows, so every current Genzai row is
            ' visited, ordered by the caller's sort string.
            dViewGenzaiPrint = New DataView(dsGenzaiPrint.Tables("Genzai"), "", PaperInSort, DataViewRowState.CurrentRows)
            Dim rowView As DataRowView
            Dim dRow_Serch As DataRow
            Dim dRow_Add As DataRow

            For Each rowView In dViewGenzaiPrint

                ' A null HouseNo and an empty one both give "" from ToString, and both map to key
                ' 0; the writer later expands 0 back into an "empty or 0" filter.
                If rowView.Row("HouseNo").ToString = "" Then

                    di_HouseNo = "0"

                Else

                    di_HouseNo = rowView.Row("HouseNo").ToString

                End If

                ' Find converts the string to the Int32 key; rows whose HouseNo reads 3, 3, empty
                ' and 5 leave the keys 3, 0 and 5, each once. A value that cannot convert throws
                ' and is handled by the Catch below.
                dRow_Serch = dTableExcludeDuplicate.Rows.Find(di_HouseNo)

                If dRow_Serch Is Nothing Then
                    '存在しなかった時

                    dRow_Add = dTableExcludeDuplicate.NewRow()

                    dRow_Add("HouseNo") = di_HouseNo
                    dTableExcludeDuplicate.Rows.Add(dRow_Add)


                Else
                    '存在した時(何もしない)

                End If

            Next


        Catch ex As Exception

            ' The error is shown rather than rethrown, so the caller still receives the partly
            ' built table.
            MessageBox.Show(ex.Message, "現在帳エクセル設計ファイルへの差込印刷" _
                                  + "(家番号のみのデータを作成)", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' The loaded DataSet and the view are released here; the returned table is separate,
            ' and the caller disposes it.
            dsGenzaiPrint.Dispose()
            dViewGenzaiPrint.Dispose()
        End Try

        Return dTableExcludeDuplicate

    End Function


#End Region


#Region " 値を設定します。 "
    '********************************************************************************
    '   機能：差し込みデータを取得し、家別エクセル印刷専用テーブルを作成します。
    '   引数：ctrlXlsReportCtrl As XlsReportCtrl ＝ エクセルコントロール
    '         intPaperInSort As Integer = データの並び順
    '   戻値： エラー時 True
    '********************************************************************************
    Public Shared Function Setting_Value_House_Specific_Family_Book_VB_Reports5(ByVal ctrlXlsReportCtrl As XlsReportCtrl,
            ByVal intPaperInSort As Integer,
            ByVal NumberDisplayLines As Integer) As Boolean

        ' The Reports5 driver. It returns False when every house is written. It returns True when
        ' the believer file cannot be read, when a house writer returns True, or on any exception,
        ' which here shows no message. This view holds the current house's believers and is
        ' rebuilt for each house.
        Dim dvExcludeDuplicateData As New DataView() '' ＝ 信者テーブル用ビュー
        Dim dTableExcludeDuplicate As New DataTable '重複家をのぞいたデータテーブル
        Dim dViewGenzaiPrint As New DataView() '印刷クラス用データビュー
        '取得データセット用

        Dim dsBeliever As New DataSet()

        ' Running serial passed to each house's believer block; the rules for advancing it are
        ' below.
        Dim di_Serial_Number As Int64 = 0
        Dim ds_Exec_str As String = ""

        '並び順( ひとまずデータテーブルの順で並べてから処理していくことにする )
        Select Case intPaperInSort
            ' Every sort string starts with HouseNo so members stay grouped by house; the
            ' remaining keys order members within a house. The same string is used twice:
            ' ExcludeDuplicateData uses it to order houses, and the writer uses it to order each
            ' house's members.
            Case 1  '家番号(現行）
                ds_Exec_str = "HouseNo, ID"
            Case 2  '家番号(現行/逆順）
                ds_Exec_str = "HouseNo, ID DESC"
            Case 3  '家番号（生年逆順)
                ds_Exec_str = "HouseNo, BirthNen DESC, BirthTuki, BirthHi"
            Case 4  '家番号（生年順）
                ds_Exec_str = "HouseNo, BirthNen, BirthTuki, BirthHi"
            Case 5  '(家番号)誕生日順
                ds_Exec_str = "HouseNo, BirthDay, BirthTuki, BirthHi"
            Case Else   '家番号(檀家番号）
                ds_Exec_str = "HouseNo, DankaNo"
        End Select


        '印刷クラス用データセットへ格納
        Try
            Dim dFilePath As String
            dFilePath = "c:\caltario\bin\reports\BelieverPrint.xml"
            ' A missing or unreadable believer file ends the print with True before any page is
            ' written.
            dsBeliever.ReadXml(dFilePath)

        Catch errload As Exception
            dsBeliever.Dispose()
            Return True
        End Try

        ' The table's rows are in insertion order and the view below has an empty sort, so houses
        ' are printed in the order ExcludeDuplicateData met them.
        dTableExcludeDuplicate = ExcludeDuplicateData(ds_Exec_str)

        Try
            dViewGenzaiPrint = New DataView(dTableExcludeDuplicate, "", "", DataViewRowState.CurrentRows)
            Dim rowView As DataRowView
            For Each rowView In dViewGenzaiPrint

                ' House 0 groups members without a house; it gets no believer lookup but always
                ' takes a serial number. A real house advances the serial only when it has at
                ' least one believer row. For example, houses 0, 4 (no believers) and 9 (with
                ' believers) get serials 1, 1 and 2.
                If rowView.Row("HouseNo").ToString = "0" Then

                    dvExcludeDuplicateData.Dispose()
                    di_Serial_Number += 1

                Else

                    ' The house number is concatenated straight into the filter expression; the
                    ' keys come from an Int32 column, so they are plain integers.
                    dvExcludeDuplicateData = New DataView( _
                                                           dsBeliever.Tables("Believer"), _
                                                           "HouseNo=" + rowView.Row("HouseNo").ToString + "", _
                                                           "", _
                                                           DataViewRowState.CurrentRows)

                    If Not dvExcludeDuplicateData.Count = 0 Then

                        di_Serial_Number += 1

                    End If

                End If

                ' A True from the writer aborts the whole print at once; the Finally block still
                ' releases everything built here.
                If InitWrite_VB_Reports5_House_Specific_Family_Book(ctrlXlsReportCtrl, dvExcludeDuplicateData, ds_Exec_str, NumberDisplayLines, rowView.Row("HouseNo").ToString, di_Serial_Number) Then
                    Return True
                End If
                ' Each house ends with a page break, so the next house starts on a new sheet.
                ctrlXlsReportCtrl.Page.Next(True)
            Next

            ' Centering is set once, after the last house, and only on the success path.
            ctrlXlsReportCtrl.Page.Attr.Center = VBReport.XlsReportCtrl.xlPageCenter.xlCenter
            Return False
        Catch errException As Exception
            Return True
        Finally
            ' Runs on every exit, including the Return True inside the loop.
            If dTableExcludeDuplicate IsNot Nothing Then dTableExcludeDuplicate.Dispose()
            dViewGenzaiPrint.Dispose()
            dvExcludeDuplicateData.Dispose()
            dsBeliever.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Writes one house's members into the template. It reloads the register XML, filters it to
    ''' Original_HouseNo, and walks the rows in PaperInSort order. Rows fill slots 1 to
    ''' NumberDisplayLines on a page, and each marker name takes the slot number as its suffix, so
    ''' **氏名2 is the second member on the current page. Each new page begins with Page.Start(1) and,
    ''' when the house has believers, a believer block from BelieverManager. Returns True on a load
    ''' failure, a believer-writer failure or any exception; otherwise False, even when the house
    ''' has no rows.
    ''' </summary>
    Public Shared Function InitWrite_VB_Reports5_House_Specific_Family_Book(ByVal ctrlXlsReportCtrl As XlsReportCtrl _
                                                            , ByVal dView_Believer As DataView _
                                                            , ByVal PaperInSort As String _
                                                            , ByVal NumberDisplayLines As Integer _
                                                            , ByVal Original_HouseNo As String _
                                                            , ByVal Serial_Number As Int64) As Boolean

        Dim strSusikiYear As String '更新した納骨の年(九星表示用）
        Dim strKyoreki1 As String '京暦
        Dim strKyoreki2 As String '京暦
        Dim strSeireki1 As String '西暦
        Dim strSeireki2 As String '西暦
        Dim strSeireki3 As String '西暦
        Dim strSeireki4 As String '西暦
        Dim strWareki As String '和暦
        Dim strNenrei As String '年齢
        Dim strNenrei2 As String '年齢2
        Dim strSeizenkaimyoubi1 As String '生前戒名逆修済であればその日付
        Dim strSeizenkaimyoubi2 As String '生前戒名逆修済であればその日付
        Dim strSeizenkaimyoubi3 As String '生前戒名逆修済であればその日付
        Dim strSeizenkaimyoubi4 As String '生前戒名逆修済であればその日付
        Dim strSeizenkaimyoubi5 As String '生前戒名逆修済であればその日付
        Dim dsGenzaiPrint As New DataSet() '印刷クラス用データセット
        Dim datBirthday As DateTime '誕生日
        Dim dViewGenzaiPrint As New DataView() '印刷クラス用データビュー

        ' Counts the pages that received a believer block, starting at 1, and is passed to
        ' BelieverManager each time.
        Dim integecPaperCount As Integer '設定する用紙の件数
        ' MaxRecord is the number of slots per page, intCntPaper is the slot for the next row, and
        ' boolNext means the next row opens a new page.
        Dim MaxRecord As Integer = NumberDisplayLines '設定する件数のMax値
        Dim intCntPaper As Integer = 1 'その用紙で書き込んだ件数
        Dim boolNext As Boolean = True
        integecPaperCount = 1
        Dim dFilePath As String

        Dim vaddress As String = ""
        Dim haddress As String = ""

        With ctrlXlsReportCtrl

            'データセットの生成
            Try
                dFilePath = "c:\caltario\bin\reports\GenzaiPrint.xml"
                ' The file is read again for every house, so a book of N houses reads it N times,
                ' plus once in ExcludeDuplicateData.
                dsGenzaiPrint.ReadXml(dFilePath)

            Catch errload As Exception
                dsGenzaiPrint.Dispose()
                Return True
            End Try



            Dim strHouseFilter As String = "HouseNo=" + Original_HouseNo + ""
            ' Key 0 stands for both an empty and a 0 house number, so this filter accepts either;
            ' ISNULL with CONVERT turns a null HouseNo into "" for the comparison.
            If Original_HouseNo = "0" Then strHouseFilter = "ISNULL(CONVERT(HouseNo, 'System.String'), '') = '' OR HouseNo=0"
            dViewGenzaiPrint = New DataView(dsGenzaiPrint.Tables("Genzai"), strHouseFilter, PaperInSort, DataViewRowState.CurrentRows)

            Dim rowView As DataRowView
            Dim intRowCount As Integer = 0
            Try
                For Each rowView In dViewGenzaiPrint

                    ' A page starts on the first row and after every full page, so the believer
                    ' block repeats at the top of each page of the house.
                    If boolNext Then

                        .Page.Start(1)
                        If Not dView_Believer.Count = 0 Then   '信者台帳
                            If BelieverManager.InitWrite_VB_Reports5(ctrlXlsReportCtrl, dView_Believer, integecPaperCount, Serial_Number) Then
                                Return True
                            End If
                            integecPaperCount += 1
                        End If
                    End If

                    ' For slot 3 the member ID goes to the cell named **通番3; the same suffix rule
                    ' applies to every marker below.
                    .Cell("**通番" & intCntPaper).Value = rowView.Row("ID").ToString() '通番

                    '20120827 工事中 個人名の未登録対応(関連資料　管理番号4889)
                    Dim strFamilyName As String = ""
                    Dim strKanaFamilyName As String = ""
                    ' The full name joins surname and given name with a full-width space, and
                    ' either part is used alone when the other is empty. The kana join further
                    ' down uses a half-width space.
                    If rowView.Row("FamilyName").ToString <> "" Then
                        strFamilyName = rowView.Row("FamilyName").ToString
                    End If
                    If rowView.Row("Name").ToString <> "" Then
                        If strFamilyName = "" Then
                            strFamilyName = rowView.Row("Name").ToString
                        Else
                            strFamilyName += "　" & rowView.Row("Name").ToString
                        End If
                    End If
                    If rowView.Row("FamilyNameKana").ToString <> "" Then
                        strKanaFamilyName = rowView.Row("FamilyNameKana").ToString
                    End If
                    If rowView.Row("NameKana").ToString <> "" Then
                        If strKanaFamilyName = "" Then
                            strKanaFamilyName = rowView.Row("NameKana").ToString
                        Else
                            strKanaFamilyName += " " & rowView.Row("NameKana").ToString
                        End If
                    End If
                    If Trim(strFamilyName) <> "" Then
                        .Cell("**氏名" & intCntPaper).Value = strFamilyName '氏名
                        .Cell("**氏名敬称付き" & intCntPaper).Value = strFamilyName & "様" '氏名敬称付き
                    End If
                    If strKanaFamilyName <> "" Then
                        ' The kana is widened first so half-width kana become full-width, then
                        ' converted to katakana and to hiragana for two separate markers.
                        .Cell("**氏名カナ" & intCntPaper).Value = StrConv(StrConv(strKanaFamilyName, VbStrConv.Wide), VbStrConv.Katakana)
                        .Cell("**氏名かな" & intCntPaper).Value = StrConv(StrConv(strKanaFamilyName, VbStrConv.Wide), VbStrConv.Hiragana)
                    End If
                    '20120827 工事終了 個人名の未登録対応(関連資料　管理番号4889)


                    If Trim(rowView.Row("PostalCode").ToString) <> "" Then .Cell("**郵便番号1-" & intCntPaper).Value = rowView.Row("PostalCode").ToString() '郵便番号

                    ' 20120827 工事中 管理番号No(関連資料管理番号4783)
                    If Trim(rowView.Row("PTelephone").ToString) <> "" Then .Cell("**携帯番号1-" & intCntPaper).Value = rowView.Row("PTelephone").ToString() '携帯番号
                    ' 20120827 工事終了 管理番号No(関連資料管理番号4783)

                    'エクセル縦書き住所設定 2012/06/25
                    vaddress = ""
                    ' Reset for each row so a member without an address does not inherit the
                    ' previous member's vertical text in the combined cell below.
                    haddress = ""

                    '住所(上段)設定
                    If Trim(rowView.Row("Address1").ToString) <> "" Then
                        .Cell("**住所上段1-" & intCntPaper).Value = Trim(rowView.Row("Address1").ToString)

                        ' The vertical form is kept in vaddress for the combined vertical address
                        ' as well as written to its own cell.
                        vaddress = clsTransliteration.FormatAddressUpKanji(Trim(rowView.Row("Address1").ToString))

                        .Cell("**住所上段縦書き1-" & intCntPaper).Value = vaddress
                    End If

                    '住所(下段)設定
                    If Trim(rowView.Row("Address2").ToString) <> "" Then
                        .Cell("**住所下段1-" & intCntPaper).Value = Trim(rowView.Row("Address2").ToString)

                        haddress = clsTransliteration.FormatAddressLowKanji(Trim(rowView.Row("Address2").ToString))

                        .Cell("**住所下段縦書き1-" & intCntPaper).Value = haddress

                    End If

                    If Trim(rowView.Row("Telephone").ToString) <> "" Then
                        .Cell("**電話番号1-" & intCntPaper).Value = Trim(rowView.Row("Telephone").ToString)
                        .Cell("**電話番号縦書き1-" & intCntPaper).Value = clsTransliteration.FormatTelephoneKanji(Trim(rowView.Row("Telephone").ToString))
                    End If

                    '住所(上段＋下段)設定
                    If Trim(rowView.Row("Address1").ToString) & Trim(rowView.Row("Address2").ToString) <> "" Then .Cell("**住所1-" & intCntPaper).Value = Trim(rowView.Row("Address1").ToString) & Trim(rowView.Row("Address2").ToString)

                    ' The combined vertical address is written only when at least one part
                    ' produced text.
                    If vaddress & haddress <> "" Then .Cell("**住所縦書き1-" & intCntPaper).Value = vaddress & haddress

                    ' Removes every full-width space from the relationship text, including spaces
                    ' inside it.
                    If Trim(rowView.Row("Zokugara").ToString) <> "" Then .Cell("**続柄" & intCntPaper).Value = Replace(rowView.Row("Zokugara").ToString, "　", "") '続柄

                    If Trim(rowView.Row("Seibetsu").ToString) <> "" Then .Cell("**性別" & intCntPaper).Value = Trim(rowView.Row("Seibetsu").ToString) '性別


                    ' The birthday parts are reset for every row, so a missing part is left out
                    ' instead of repeating the previous member's value.
                    strKyoreki1 = ""
                    strKyoreki2 = ""
                    strSeireki1 = ""
                    strSeireki2 = ""
                    strSeireki3 = ""
                    strSeireki4 = ""
                    strWareki = ""

                    If Trim(rowView.Row("Wareki").ToString) <> "" Then
                        strWareki = Trim(rowView.Row("Wareki").ToString)
                    End If
                    '京暦
                    If rowView.Row("JapanYear").ToString <> "" AndAlso rowView.Row("JapanYear").ToString <> "0" Then
                        ' A JapanYear of empty or 0 means no year. The kanji form of year 1 is
                        ' replaced by 元年.
                        strKyoreki1 = clsTransliteration.Num2Kanji(rowView.Row("JapanYear").ToString) & "年" '漢数字で設定
                        If strKyoreki1 = "一年" Then strKyoreki1 = "元年"
                        strKyoreki2 = rowView.Row("JapanYear").ToString & "年"
                    End If
                    '誕生月
                    If rowView.Row("BirthTuki").ToString <> "" AndAlso rowView.Row("BirthTuki").ToString <> "0" Then
                        strSeireki1 = clsTransliteration.Num2Kanji(rowView.Row("BirthTuki").ToString) & "月" '漢数字で設定
                        strSeireki2 = rowView.Row("BirthTuki").ToString & "月"
                    End If
                    '誕生日
                    If rowView.Row("BirthHi").ToString <> "" AndAlso rowView.Row("BirthHi").ToString <> "0" Then
                        strSeireki3 = clsTransliteration.Num2Kanji(rowView.Row("BirthHi").ToString) & "日" '漢数字で設定
                        strSeireki4 = rowView.Row("BirthHi").ToString & "日"
                    End If

                    ' BirthDay is printed in the current culture's short date format only when
                    ' IsDate accepts it; otherwise the cell stays empty.
                    If rowView.Row("BirthDay").ToString <> "" Then
                        datBirthday = Nothing
                        If (IsDate(rowView.Row("BirthDay").ToString)) = True Then
                            datBirthday = Date.Parse(rowView.Row("BirthDay").ToString)
                            .Cell("**誕生日" & intCntPaper).Value = datBirthday.ToShortDateString '誕生日
                        End If

                    End If
                    If strWareki & strKyoreki1 & strSeireki1 & strSeireki3 <> "" Then .Cell("**誕生日漢数字" & intCntPaper).Value = strWareki & strKyoreki1 & strSeireki1 & strSeireki3
                    ' With JapanYear 2, BirthTuki 4 and BirthHi 10, this cell holds the era text
                    ' followed by 2年4月10日. A month or day of 0 or empty is left out, not printed
                    ' as 0.
                    If strWareki & strKyoreki2 & strSeireki2 & strSeireki4 <> "" Then .Cell("**誕生日数字" & intCntPaper).Value = strWareki & strKyoreki2 & strSeireki2 & strSeireki4
                    strNenrei = ""
                    strNenrei2 = ""

                    ' An empty age prints nothing. An age of 0 prints 0 and 〇 only when a birthday
                    ' is present; without one, it is treated as unknown. Any other value prints as
                    ' given and in kanji.
                    Select Case rowView.Row("Nenrei").ToString '年齢"

                        Case ""
                        Case "0"
                            If rowView.Row("BirthDay").ToString <> "" Then
                                strNenrei = "0"
                                strNenrei2 = "〇"
                            End If

                        Case Else
                            strNenrei = rowView.Row("Nenrei").ToString
                            strNenrei2 = clsTransliteration.Num2Kanji(rowView.Row("Nenrei").ToString)

                    End Select

                    If strNenrei <> "" Then
                        .Cell("**年齢" & intCntPaper).Value = strNenrei '年齢
                        .Cell("**年齢漢字" & intCntPaper).Value = strNenrei2 '年齢
                    End If

                    If Trim(rowView.Row("Eto").ToString) <> "" Then
                        .Cell("**干支" & intCntPaper).Value = Trim(rowView.Row("Eto").ToString) '干支
                        ' Both cells come from the trimmed Eto value.
                        .Cell("**七星" & intCntPaper).Value = Search_Hoshi.InitNanaSei(Trim(rowView.Row("Eto").ToString)) '七星
                    End If


                    If rowView.Row("BirthNen").ToString <> "" AndAlso rowView.Row("BirthNen").ToString <> "0" Then
                        ' A BirthNen that CInt cannot parse, or a failure in InitKuyoSei, is
                        ' swallowed, so the row still prints, just without the nine-star cell.
                        Try
                            strSusikiYear = Search_Hoshi.InitKuyoSei(CInt(rowView.Row("BirthNen").ToString))
                            .Cell("**九星" & intCntPaper).Value = strSusikiYear '生年月日の九星
                        Catch ex As Exception
                        End Try
                    End If

                    '生前戒名法名
                    If rowView.Row("SeizenKaimyou").ToString <> "" Then
                        .Cell("**生前戒名法名" & intCntPaper).Value = rowView.Row("SeizenKaimyou").ToString
                    End If
                    '生前戒名法名カナ
                    If rowView.Row("SeizenKaimyouKana").ToString <> "" Then
                        .Cell("**生前戒名法名カナ" & intCntPaper).Value = StrConv(StrConv(rowView.Row("SeizenKaimyouKana").ToString, VbStrConv.Wide), VbStrConv.Katakana)
                        .Cell("**生前戒名法名かな" & intCntPaper).Value = StrConv(StrConv(rowView.Row("SeizenKaimyouKana").ToString, VbStrConv.Wide), VbStrConv.Hiragana)

                    End If
                    '生前戒名日
                    If rowView.Row("SeizenKaimyouDate").ToString <> "" Then
                        ' datBirthday is reused here for the lay-name date.
                        datBirthday = Nothing

                        If (IsDate(rowView.Row("SeizenKaimyouDate").ToString)) = True Then
                            '20130225 仮
                            strSeizenkaimyoubi1 = ""
                            strSeizenkaimyoubi2 = ""
                            strSeizenkaimyoubi3 = ""
                            strSeizenkaimyoubi4 = ""
                            strSeizenkaimyoubi5 = ""
                            datBirthday = Date.Parse(rowView.Row("SeizenKaimyouDate").ToString)
                            .Cell("**生前戒名法名受式年月日" & intCntPaper).Value = datBirthday.ToShortDateString '生前戒名日
                            Try
                                ' Looks up the year name for the date's year in MasterYear, then
                                ' Convert_To_NewEra adjusts it for the full date. A failure is
                                ' swallowed, leaving either "" or the raw lookup result, and
                                ' printing goes on.
                                strSeizenkaimyoubi1 = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & CStr(datBirthday.Year) & "", "MasterYear", "Name", "MasterYearAnniversary")
                                strSeizenkaimyoubi1 = clsTransliteration.Convert_To_NewEra(datBirthday, strSeizenkaimyoubi1, True)
                            Catch ex As Exception

                            End Try
                            '旧データ対応
                            strSeizenkaimyoubi2 = Left(strSeizenkaimyoubi1, 2)
                            ' The numeric cell is the first two characters of the year text, then
                            ' VarKanjiConversion of it, then 年 and the plain month and day. The
                            ' kanji cell uses the full year text with kanji month and day.
                            strSeizenkaimyoubi3 = clsTransliteration.VarKanjiConversion(strSeizenkaimyoubi1)
                            strSeizenkaimyoubi4 = clsTransliteration.Num2Kanji(datBirthday.Month.ToString)
                            strSeizenkaimyoubi5 = clsTransliteration.Num2Kanji(datBirthday.Day.ToString)
                            .Cell("**生前戒名法名受式年月日数字" & intCntPaper).Value = strSeizenkaimyoubi2 & strSeizenkaimyoubi3 & "年" & datBirthday.Month & "月" & datBirthday.Day & "日"  '生前戒名日
                            .Cell("**生前戒名法名受式年月日漢字" & intCntPaper).Value = strSeizenkaimyoubi1 & strSeizenkaimyoubi4 & "月" & strSeizenkaimyoubi5 & "日"  '生前戒名日
                        End If

                    End If
                    '2012/02/08　工事中　EXCLE設計ファイル　ID3818
                    '檀家番号
                    If rowView.Row("DankaNo").ToString <> "" Then
                        ' Written as a Long, so leading zeros drop, e.g. "0042" prints as 42;
                        ' non-numeric text throws and ends this house through the Catch.
                        .Cell("**檀家番号" & intCntPaper).Value = Long.Parse(IIf(rowView.Row("DankaNo").ToString = "", "0", rowView.Row("DankaNo").ToString)) '檀家番号
                    End If
                    '2012/02/08　工事終了　EXCLE設計ファイル　ID3818

                    If Trim(rowView.Row("Yakushoku1").ToString) <> "" Then .Cell("**役職1-" & intCntPaper).Value = Trim(rowView.Row("Yakushoku1").ToString) '役職1
                    If Trim(rowView.Row("Yakushoku2").ToString) <> "" Then .Cell("**役職2-" & intCntPaper).Value = Trim(rowView.Row("Yakushoku2").ToString) '役職2
                    If Trim(rowView.Row("Yakushoku3").ToString) <> "" Then .Cell("**役職3-" & intCntPaper).Value = Trim(rowView.Row("Yakushoku3").ToString) '役職3

                    ' CBool accepts "True", "False" and numeric text such as "1" or "0"; other
                    ' text throws into the Catch. A true flag prints ○ in its item cell, and the
                    ' same rule holds for items 2 to 9.
                    If rowView.Row("Koumoku1").ToString <> "" AndAlso CBool(rowView.Row("Koumoku1").ToString) Then
                        .Cell("**項目1-" & intCntPaper).Value = "○" '項目1
                    End If

                    If rowView.Row("Koumoku2").ToString <> "" AndAlso CBool(rowView.Row("Koumoku2").ToString) Then
                        .Cell("**項目2-" & intCntPaper).Value = "○" '項目2
                    End If

                    If rowView.Row("Koumoku3").ToString <> "" AndAlso CBool(rowView.Row("Koumoku3").ToString) Then
                        .Cell("**項目3-" & intCntPaper).Value = "○" '項目3
                    End If

                    If rowView.Row("Koumoku4").ToString <> "" AndAlso CBool(rowView.Row("Koumoku4").ToString) Then
                        .Cell("**項目4-" & intCntPaper).Value = "○" '項目4
                    End If

                    If rowView.Row("Koumoku5").ToString <> "" AndAlso CBool(rowView.Row("Koumoku5").ToString) Then
                        .Cell("**項目5-" & intCntPaper).Value = "○" '項目5
                    End If

                    If rowView.Row("Koumoku6").ToString <> "" AndAlso CBool(rowView.Row("Koumoku6").ToString) Then
                        .Cell("**項目6-" & intCntPaper).Value = "○" '項目6
                    End If

                    If rowView.Row("Koumoku7").ToString <> "" AndAlso CBool(rowView.Row("Koumoku7").ToString) Then
                        .Cell("**項目7-" & intCntPaper).Value = "○" '項目7
                    End If

                    If rowView.Row("Koumoku8").ToString <> "" AndAlso CBool(rowView.Row("Koumoku8").ToString) Then
                        .Cell("**項目8-" & intCntPaper).Value = "○" '項目8
                    End If

                    If rowView.Row("Koumoku9").ToString <> "" AndAlso CBool(rowView.Row("Koumoku9").ToString) Then
                        .Cell("**項目9-" & intCntPaper).Value = "○" '項目9
                    End If

                    If Trim(rowView.Row("Bikou1").ToString) <> "" Then .Cell("**備考1-" & intCntPaper).Value = Trim(rowView.Row("Bikou1").ToString) '備考1
                    If Trim(rowView.Row("Bikou2").ToString) <> "" Then .Cell("**備考2-" & intCntPaper).Value = Trim(rowView.Row("Bikou2").ToString) '備考2

                    '取得されている行の数が指定する件数より少ければ次の行に、多ければ次の用紙の先頭行を設定する
                    intRowCount += 1
                    ' Example with NumberDisplayLines 3 and 7 rows: rows 1-3 fill slots 1-3, a
                    ' page break follows, rows 4-6 fill page two, another break follows, and row 7
                    ' takes slot 1 of page three. A value of 1 or less sends every row to its own
                    ' page.
                    If intCntPaper < MaxRecord Then
                        boolNext = False
                        intCntPaper += 1
                    Else
                        boolNext = True
                        intCntPaper = 1
                        ' No break follows the last row, because the caller breaks after each
                        ' house; with 6 rows and 3 slots this avoids an empty page.
                        If intRowCount < dViewGenzaiPrint.Count Then .Page.Next(True)
                    End If
                Next
                Return False

            Catch ex As Exception
                ' Unlike the driver, this writer shows the exception to the user before returning
                ' True.
                MessageBox.Show(ex.Message, "値の設定_VBReports5(家別現在帳/現在帳情報)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return True
            Finally
                ' Releases this house's data on every exit path.
                dViewGenzaiPrint.Dispose()
                dsGenzaiPrint.Dispose()
            End Try

        End With

    End Function


#End Region


#Region " 値を設定します。(VB_Reports6) "
    '********************************************************************************
    '   機能：差し込みデータを取得し、家別エクセル印刷専用テーブルを作成します。
    '   引数：ctrlXlsxReportCtrl As VBReport6.XlsxReportCtrl = エクセルコントロール
    '         intPaperInSort As Integer = データの並び順
    '   戻値： エラー時 True
    '********************************************************************************
    Public Shared Function Setting_Value_House_Specific_Family_Book_VB_Reports6(ByVal ctrlXlsxReportCtrl As VBReport6.XlsxReportCtrl,
            ByVal intPaperInSort As Integer,
            ByVal NumberDisplayLines As Integer) As Boolean


        ' The Reports6 driver, with the same flow as the Reports5 driver but using the xlsx
        ' control and a three-way sort choice. It sorts by birth year ascending for 1, by BirthDay
        ' for 2, and by birth year descending for any other value, including 0. Month and day
        ' follow in all three cases. It returns True on a believer-file failure, a writer failure
        ' or any exception, and False after the last house.
        Dim dvExcludeDuplicateData As New DataView() '' ＝ 信者テーブル用ビュー
        Dim dTableExcludeDuplicate As New DataTable '重複家をのぞいたデータテーブル
        Dim dViewGenzaiPrint As New DataView() '印刷クラス用データビュー
        '取得データセット用

        Dim dsBeliever As New DataSet()

        ' Advanced per house by the same rule as the Reports5 driver: always for house 0,
        ' otherwise only when believers exist.
        Dim di_Serial_Number As Int64 = 0
        Dim ds_Exec_str As String = ""

        '並び順( ひとまずデータテーブルの順で並べてから処理していくことにする )
        Select Case intPaperInSort
            Case 1  '家番号（生年順）
                ds_Exec_str = "HouseNo, BirthNen, BirthTuki, BirthHi"
            Case 2  '(家番号)誕生日順
                ds_Exec_str = "HouseNo, BirthDay, BirthTuki, BirthHi"
            Case Else   '0:家番号（生年逆順）
                ds_Exec_str = "HouseNo, BirthNen DESC, BirthTuki, BirthHi"
        End Select

        '印刷クラス用データセットへ格納
        Try
            Dim dFilePath As String
            dFilePath = "c:\caltario\bin\reports\BelieverPrint.xml"
            ' An unreadable believer file ends the print with True before any page is written.
            dsBeliever.ReadXml(dFilePath)

        Catch errload As Exception
            dsBeliever.Dispose()
            Return True
        End Try

        ' Houses come back in the order ExcludeDuplicateData met them; the empty-sort view below
        ' keeps that order.
        dTableExcludeDuplicate = ExcludeDuplicateData(ds_Exec_str)

        Try
            dViewGenzaiPrint = New DataView(dTableExcludeDuplicate, "", "", DataViewRowState.CurrentRows)
            Dim rowView As DataRowView
            For Each rowView In dViewGenzaiPrint

                ' House 0 gets no believer lookup; the view is disposed rather than rebuilt and is
                ' passed on as it stands.
                If rowView.Row("HouseNo").ToString = "0" Then

                    dvExcludeDuplicateData.Dispose()
                    di_Serial_Number += 1

                Else

                    ' Keeps only the believers of this house; its Count decides both the serial
                    ' step and whether a believer block is printed.
                    dvExcludeDuplicateData = New DataView( _
                                                           dsBeliever.Tables("Believer"), _
                                                           "HouseNo=" + rowView.Row("HouseNo").ToString + "", _
                                                           "", _
                                                           DataViewRowState.CurrentRows)

                    If Not dvExcludeDuplicateData.Count = 0 Then

                        di_Serial_Number += 1

                    End If

                End If

                ' Any True from the writer stops the print at once.
                If InitWrite_VB_Reports6_House_Specific_Family_Book(ctrlXlsxReportCtrl, dvExcludeDuplicateData, ds_Exec_str, NumberDisplayLines, rowView.Row("HouseNo").ToString, di_Serial_Number) Then
                    Return True
                End If
                ' Every house ends with a page break, so houses never share a sheet.
                ctrlXlsxReportCtrl.Page.Next(True)
            Next

            ' Set once, after the last house, on the success path only.
            ctrlXlsxReportCtrl.Page.Attr.Center = VBReport6.xlPageCenter.xlCenter
            Return False
        Catch errException As Exception
            Return True
        Finally
            ' Runs on every exit, including the early Return True inside the loop.
            If dTableExcludeDuplicate IsNot Nothing Then dTableExcludeDuplicate.Dispose()
            dViewGenzaiPrint.Dispose()
            dvExcludeDuplicateData.Dispose()
            dsBeliever.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Writes one house's members through the xlsx control, using the same slot and page scheme as
    ''' the Reports5 writer. It reloads the register XML, filters to Original_HouseNo, writes each
    ''' row into slot-suffixed markers, and opens a page with Page.Start(1) plus a believer block
    ''' when the house has believers. Returns True on a load failure, a believer-writer failure or
    ''' any exception, and False otherwise.
    ''' </summary>
    Public Shared Function InitWrite_VB_Reports6_House_Specific_Family_Book(ByVal ctrlXlsxReportCtrl As XlsxReportCtrl _
                                                            , ByVal dView_Believer As DataView _
                                                            , ByVal PaperInSort As String _
                                                            , ByVal NumberDisplayLines As Integer _
                                                            , ByVal Original_HouseNo As String _
                                                            , ByVal Serial_Number As Int64) As Boolean

        Dim strSusikiYear As String '更新した納骨の年(九星表示用）
        Dim strKyoreki1 As String '京暦
        Dim strKyoreki2 As String '京暦
        Dim strSeireki1 As String '西暦
        Dim strSeireki2 As String '西暦
        Dim strSeireki3 As String '西暦
        Dim strSeireki4 As String '西暦
        Dim strWareki As String '和暦
        Dim strNenrei As String '年齢
        Dim strNenrei2 As String '年齢2
        Dim strSeizenkaimyoubi1 As String '生前戒名逆修済であればその日付
        Dim strSeizenkaimyoubi2 As String '生前戒名逆修済であればその日付
        Dim strSeizenkaimyoubi3 As String '生前戒名逆修済であればその日付
        Dim strSeizenkaimyoubi4 As String '生前戒名逆修済であればその日付
        Dim strSeizenkaimyoubi5 As String '生前戒名逆修済であればその日付
        Dim dsGenzaiPrint As New DataSet() '印刷クラス用データセット
        Dim datBirthday As DateTime '誕生日
        Dim dViewGenzaiPrint As New DataView() '印刷クラス用データビュー

        Dim integecPaperCount As Integer '設定する用紙の件数
        Dim MaxRecord As Integer = NumberDisplayLines '設定する件数のMax値
        Dim intCntPaper As Integer = 1 'その用紙で書き込んだ件数
        Dim boolNext As Boolean = True
        integecPaperCount = 1
        Dim dFilePath As String

        Dim vaddress As String = ""
        Dim haddress As String = ""

        'データセットの生成
        Try
            dFilePath = "c:\caltario\bin\reports\GenzaiPrint.xml"
            dsGenzaiPrint.ReadXml(dFilePath)

        Catch errload As Exception
            dsGenzaiPrint.Dispose()
            Return True
        End Try


        Dim strHouseFilter As String = "HouseNo=" + Original_HouseNo + ""
        If Original_HouseNo = "0" Then strHouseFilter = "ISNULL(CONVERT(HouseNo, 'System.String'), '') = '' OR HouseNo=0"
        ' Key 0 matches members whose HouseNo is null, empty or 0; other keys match exactly.
        dViewGenzaiPrint = New DataView(dsGenzaiPrint.Tables("Genzai"), strHouseFilter, PaperInSort, DataViewRowState.CurrentRows)

        Dim rowView As DataRowView
        Dim intRowCount As Integer = 0
        Try
            For Each rowView In dViewGenzaiPrint

                ' The first row and each row after a full page open a page, and the believer block
                ' repeats at the top of each one.
                If boolNext Then

                    ctrlXlsxReportCtrl.Page.Start(1)
                    If Not dView_Believer.Count = 0 Then   '信者台帳
                        If BelieverManager.InitWrite_VB_Reports6(ctrlXlsxReportCtrl, dView_Believer, integecPaperCount, Serial_Number) Then
                            Return True
                        End If
                        integecPaperCount += 1
                    End If
                End If

                ' The slot number is appended to each marker name, so slot 2 writes **通番2, **氏名2
                ' and so on.
                ctrlXlsxReportCtrl.Cell("**通番" & intCntPaper).Value = rowView.Row("ID").ToString() '通番


                '20120827 工事中 個人名の未登録対応(関連資料　管理番号4889)
                Dim strFamilyName As String = ""
                Dim strKanaFamilyName As String = ""
                ' The surname and given name are joined with a full-width space, and either part
                ' is used alone when the other is empty.
                If rowView.Row("FamilyName").ToString <> "" Then
                    strFamilyName = rowView.Row("FamilyName").ToString
                End If
                If rowView.Row("Name").ToString <> "" Then
                    If strFamilyName = "" Then
                        strFamilyName = rowView.Row("Name").ToString
                    Else
                        strFamilyName += "　" & rowView.Row("Name").ToString
                    End If
                End If
                If rowView.Row("FamilyNameKana").ToString <> "" Then
                    strKanaFamilyName = rowView.Row("FamilyNameKana").ToString
                End If
                If rowView.Row("NameKana").ToString <> "" Then
                    If strKanaFamilyName = "" Then
                        strKanaFamilyName = rowView.Row("NameKana").ToString
                    Else
                        strKanaFamilyName += " " & rowView.Row("NameKana").ToString
                    End If
                End If
                If Trim(strFamilyName) <> "" Then
                    ctrlXlsxReportCtrl.Cell("**氏名" & intCntPaper).Value = strFamilyName '氏名
                    ctrlXlsxReportCtrl.Cell("**氏名敬称付き" & intCntPaper).Value = strFamilyName & "様" '氏名敬称付き
                End If
                If strKanaFamilyName <> "" Then
                    ' Widening comes before the kana conversion so half-width input also converts.
                    ctrlXlsxReportCtrl.Cell("**氏名カナ" & intCntPaper).Value = StrConv(StrConv(strKanaFamilyName, VbStrConv.Wide), VbStrConv.Katakana)
                    ctrlXlsxReportCtrl.Cell("**氏名かな" & intCntPaper).Value = StrConv(StrConv(strKanaFamilyName, VbStrConv.Wide), VbStrConv.Hiragana)
                End If
                '20120827 工事終了 個人名の未登録対応(関連資料　管理番号4889)


                If Trim(rowView.Row("PostalCode").ToString) <> "" Then ctrlXlsxReportCtrl.Cell("**郵便番号1-" & intCntPaper).Value = rowView.Row("PostalCode").ToString() '郵便番号

                ' 20120827 工事中 管理番号No(関連資料管理番号4783)
                If Trim(rowView.Row("PTelephone").ToString) <> "" Then ctrlXlsxReportCtrl.Cell("**携帯番号1-" & intCntPaper).Value = rowView.Row("PTelephone").ToString() '携帯番号
                ' 20120827 工事終了 管理番号No(関連資料管理番号4783)

                'エクセル縦書き住所設定 2012/06/25
                vaddress = ""
                ' Reset per row so the combined vertical cell never carries over the previous
                ' member's text.
                haddress = ""

                '住所(上段)設定
                If Trim(rowView.Row("Address1").ToString) <> "" Then
                    ctrlXlsxReportCtrl.Cell("**住所上段1-" & intCntPaper).Value = Trim(rowView.Row("Address1").ToString)

                    vaddress = clsTransliteration.FormatAddressUpKanji(Trim(rowView.Row("Address1").ToString))

                    ctrlXlsxReportCtrl.Cell("**住所上段縦書き1-" & intCntPaper).Value = vaddress
                End If

                '住所(下段)設定
                If Trim(rowView.Row("Address2").ToString) <> "" Then
                    ctrlXlsxReportCtrl.Cell("**住所下段1-" & intCntPaper).Value = Trim(rowView.Row("Address2").ToString)

                    haddress = clsTransliteration.FormatAddressLowKanji(Trim(rowView.Row("Address2").ToString))

                    ctrlXlsxReportCtrl.Cell("**住所下段縦書き1-" & intCntPaper).Value = haddress

                End If


                If Trim(rowView.Row("Telephone").ToString) <> "" Then
                    ctrlXlsxReportCtrl.Cell("**電話番号1-" & intCntPaper).Value = Trim(rowView.Row("Telephone").ToString)
                    ctrlXlsxReportCtrl.Cell("**電話番号縦書き1-" & intCntPaper).Value = clsTransliteration.FormatTelephoneKanji(Trim(rowView.Row("Telephone").ToString))
                End If

                '住所(上段＋下段)設定
                If Trim(rowView.Row("Address1").ToString) & Trim(rowView.Row("Address2").ToString) <> "" Then ctrlXlsxReportCtrl.Cell("**住所1-" & intCntPaper).Value = Trim(rowView.Row("Address1").ToString) & Trim(rowView.Row("Address2").ToString)

                ' Written only when the upper or the lower vertical part is non-empty.
                If vaddress & haddress <> "" Then ctrlXlsxReportCtrl.Cell("**住所縦書き1-" & intCntPaper).Value = vaddress & haddress

                ' Full-width spaces are removed throughout the relationship text, not just at its
                ' ends.
                If Trim(rowView.Row("Zokugara").ToString) <> "" Then ctrlXlsxReportCtrl.Cell("**続柄" & intCntPaper).Value = Replace(rowView.Row("Zokugara").ToString, "　", "") '続柄

                If Trim(rowView.Row("Seibetsu").ToString) <> "" Then ctrlXlsxReportCtrl.Cell("**性別" & intCntPaper).Value = Trim(rowView.Row("Seibetsu").ToString) '性別


                strKyoreki1 = ""
                strKyoreki2 = ""
                strSeireki1 = ""
                strSeireki2 = ""
                strSeireki3 = ""
                strSeireki4 = ""
                ' All birthday parts reset per row so a missing part is omitted rather than
                ' carried over.
                strWareki = ""

                If Trim(rowView.Row("Wareki").ToString) <> "" Then
                    strWareki = Trim(rowView.Row("Wareki").ToString)
                End If
                '京暦
                If rowView.Row("JapanYear").ToString <> "" AndAlso rowView.Row("JapanYear").ToString <> "0" Then
                    ' Here JapanYear 1 goes through Num2Kanji like any other year.
                    strKyoreki1 = clsTransliteration.Num2Kanji(rowView.Row("JapanYear").ToString) & "年" '漢数字で設定
                    strKyoreki2 = rowView.Row("JapanYear").ToString & "年"
                End If
                '誕生月
                If rowView.Row("BirthTuki").ToString <> "" AndAlso rowView.Row("BirthTuki").ToString <> "0" Then
                    strSeireki1 = clsTransliteration.Num2Kanji(rowView.Row("BirthTuki").ToString) & "月" '漢数字で設定
                    strSeireki2 = rowView.Row("BirthTuki").ToString & "月"
                End If
                '誕生日
                If rowView.Row("BirthHi").ToString <> "" AndAlso rowView.Row("BirthHi").ToString <> "0" Then
                    strSeireki3 = clsTransliteration.Num2Kanji(rowView.Row("BirthHi").ToString) & "日" '漢数字で設定
                    strSeireki4 = rowView.Row("BirthHi").ToString & "日"
                End If

                If rowView.Row("BirthDay").ToString <> "" Then
                    datBirthday = Nothing
                    If (IsDate(rowView.Row("BirthDay").ToString)) = True Then
                        datBirthday = Date.Parse(rowView.Row("BirthDay").ToString)
                        ctrlXlsxReportCtrl.Cell("**誕生日" & intCntPaper).Value = datBirthday.ToShortDateString '誕生日
                    End If

                End If
                If strWareki & strKyoreki1 & strSeireki1 & strSeireki3 <> "" Then ctrlXlsxReportCtrl.Cell("**誕生日漢数字" & intCntPaper).Value = strWareki & strKyoreki1 & strSeireki1 & strSeireki3
                ' With JapanYear 2, BirthTuki 4 and BirthHi 10, this cell holds the era text
                ' followed by 2年4月10日.
                If strWareki & strKyoreki2 & strSeireki2 & strSeireki4 <> "" Then ctrlXlsxReportCtrl.Cell("**誕生日数字" & intCntPaper).Value = strWareki & strKyoreki2 & strSeireki2 & strSeireki4
                strNenrei = ""
                strNenrei2 = ""

                ' An age of 0 is printed only when a birthday is present; an empty age prints
                ' nothing.
                Select Case rowView.Row("Nenrei").ToString '年齢"

                    Case ""
                    Case "0"
                        If rowView.Row("BirthDay").ToString <> "" Then
                            strNenrei = "0"
                            strNenrei2 = "〇"
                        End If

                    Case Else
                        strNenrei = rowView.Row("Nenrei").ToString
                        strNenrei2 = clsTransliteration.Num2Kanji(rowView.Row("Nenrei").ToString)

                End Select

                If strNenrei <> "" Then
                    ctrlXlsxReportCtrl.Cell("**年齢" & intCntPaper).Value = strNenrei '年齢
                    ctrlXlsxReportCtrl.Cell("**年齢漢字" & intCntPaper).Value = strNenrei2 '年齢
                End If

                If Trim(rowView.Row("Eto").ToString) <> "" Then
                    ctrlXlsxReportCtrl.Cell("**干支" & intCntPaper).Value = Trim(rowView.Row("Eto").ToString) '干支
                    ctrlXlsxReportCtrl.Cell("**七星" & intCntPaper).Value = Search_Hoshi.InitNanaSei(Trim(rowView.Row("Eto").ToString)) '七星
                End If


                If rowView.Row("BirthNen").ToString <> "" AndAlso rowView.Row("BirthNen").ToString <> "0" Then
                    Try
                        ' A parse failure or a failure in InitKuyoSei leaves the nine-star cell
                        ' empty and the row continues.
                        strSusikiYear = Search_Hoshi.InitKuyoSei(CInt(rowView.Row("BirthNen").ToString))
                        ctrlXlsxReportCtrl.Cell("**九星" & intCntPaper).Value = strSusikiYear '生年月日の九星
                    Catch ex As Exception
                    End Try
                End If

                '生前戒名法名
                If rowView.Row("SeizenKaimyou").ToString <> "" Then
                    ctrlXlsxReportCtrl.Cell("**生前戒名法名" & intCntPaper).Value = rowView.Row("SeizenKaimyou").ToString
                End If
                '生前戒名法名カナ
                If rowView.Row("SeizenKaimyouKana").ToString <> "" Then
                    ctrlXlsxReportCtrl.Cell("**生前戒名法名カナ" & intCntPaper).Value = StrConv(StrConv(rowView.Row("SeizenKaimyouKana").ToString, VbStrConv.Wide), VbStrConv.Katakana)
                    ctrlXlsxReportCtrl.Cell("**生前戒名法名かな" & intCntPaper).Value = StrConv(StrConv(rowView.Row("SeizenKaimyouKana").ToString, VbStrConv.Wide), VbStrConv.Hiragana)

                End If
                '生前戒名日
                If rowView.Row("SeizenKaimyouDate").ToString <> "" Then
                    datBirthday = Nothing

                    If (IsDate(rowView.Row("SeizenKaimyouDate").ToString)) = True Then
                        '20130225 仮
                        strSeizenkaimyoubi1 = ""
                        strSeizenkaimyoubi2 = ""
                        strSeizenkaimyoubi3 = ""
                        strSeizenkaimyoubi4 = ""
                        strSeizenkaimyoubi5 = ""
                        datBirthday = Date.Parse(rowView.Row("SeizenKaimyouDate").ToString)
                        ctrlXlsxReportCtrl.Cell("**生前戒名法名受式年月日" & intCntPaper).Value = datBirthday.ToShortDateString '生前戒名日
                        Try
                            ' Any failure in the year lookup or era conversion is swallowed, and
                            ' the date cells are still written with whatever text remains.
                            strSeizenkaimyoubi1 = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & CStr(datBirthday.Year) & "", "MasterYear", "Name", "MasterYearAnniversary")
                            strSeizenkaimyoubi1 = clsTransliteration.Convert_To_NewEra(datBirthday, strSeizenkaimyoubi1, True)
                        Catch ex As Exception

                        End Try
                        '旧データ対応
                        strSeizenkaimyoubi2 = Left(strSeizenkaimyoubi1, 2)
                        ' Builds the numeric and kanji date texts from the same year text, as in
                        ' the Reports5 writer.
                        strSeizenkaimyoubi3 = clsTransliteration.VarKanjiConversion(strSeizenkaimyoubi1)
                        strSeizenkaimyoubi4 = clsTransliteration.Num2Kanji(datBirthday.Month.ToString)
                        strSeizenkaimyoubi5 = clsTransliteration.Num2Kanji(datBirthday.Day.ToString)
                        ctrlXlsxReportCtrl.Cell("**生前戒名法名受式年月日数字" & intCntPaper).Value = strSeizenkaimyoubi2 & strSeizenkaimyoubi3 & "年" & datBirthday.Month & "月" & datBirthday.Day & "日"  '生前戒名日
                        ctrlXlsxReportCtrl.Cell("**生前戒名法名受式年月日漢字" & intCntPaper).Value = strSeizenkaimyoubi1 & strSeizenkaimyoubi4 & "月" & strSeizenkaimyoubi5 & "日"  '生前戒名日
                    End If

                End If
                '2012/02/08　工事中　EXCLE設計ファイル　ID3818
                '檀家番号
                If rowView.Row("DankaNo").ToString <> "" Then
                    ' Parsed as a Long, so leading zeros are dropped; non-numeric text throws into
                    ' the Catch.
                    ctrlXlsxReportCtrl.Cell("**檀家番号" & intCntPaper).Value = Long.Parse(IIf(rowView.Row("DankaNo").ToString = "", "0", rowView.Row("DankaNo").ToString)) '檀家番号
                End If
                '2012/02/08　工事終了　EXCLE設計ファイル　ID3818

                If Trim(rowView.Row("Yakushoku1").ToString) <> "" Then ctrlXlsxReportCtrl.Cell("**役職1-" & intCntPaper).Value = Trim(rowView.Row("Yakushoku1").ToString) '役職1
                If Trim(rowView.Row("Yakushoku2").ToString) <> "" Then ctrlXlsxReportCtrl.Cell("**役職2-" & intCntPaper).Value = Trim(rowView.Row("Yakushoku2").ToString) '役職2
                If Trim(rowView.Row("Yakushoku3").ToString) <> "" Then ctrlXlsxReportCtrl.Cell("**役職3-" & intCntPaper).Value = Trim(rowView.Row("Yakushoku3").ToString) '役職3

                ' Non-boolean text in any item flag throws into the Catch and ends this house with
                ' True.
                If rowView.Row("Koumoku1").ToString <> "" AndAlso CBool(rowView.Row("Koumoku1").ToString) Then
                    ctrlXlsxReportCtrl.Cell("**項目1-" & intCntPaper).Value = "○" '項目1
                End If

                If rowView.Row("Koumoku2").ToString <> "" AndAlso CBool(rowView.Row("Koumoku2").ToString) Then
                    ctrlXlsxReportCtrl.Cell("**項目2-" & intCntPaper).Value = "○" '項目2
                End If

                If rowView.Row("Koumoku3").ToString <> "" AndAlso CBool(rowView.Row("Koumoku3").ToString) Then
                    ctrlXlsxReportCtrl.Cell("**項目3-" & intCntPaper).Value = "○" '項目3
                End If

                If rowView.Row("Koumoku4").ToString <> "" AndAlso CBool(rowView.Row("Koumoku4").ToString) Then
                    ctrlXlsxReportCtrl.Cell("**項目4-" & intCntPaper).Value = "○" '項目4
                End If

                If rowView.Row("Koumoku5").ToString <> "" AndAlso CBool(rowView.Row("Koumoku5").ToString) Then
                    ctrlXlsxReportCtrl.Cell("**項目5-" & intCntPaper).Value = "○" '項目5
                End If

                If rowView.Row("Koumoku6").ToString <> "" AndAlso CBool(rowView.Row("Koumoku6").ToString) Then
                    ctrlXlsxReportCtrl.Cell("**項目6-" & intCntPaper).Value = "○" '項目6
                End If

                If rowView.Row("Koumoku7").ToString <> "" AndAlso CBool(rowView.Row("Koumoku7").ToString) Then
                    ctrlXlsxReportCtrl.Cell("**項目7-" & intCntPaper).Value = "○" '項目7
                End If

                If rowView.Row("Koumoku8").ToString <> "" AndAlso CBool(rowView.Row("Koumoku8").ToString) Then
                    ctrlXlsxReportCtrl.Cell("**項目8-" & intCntPaper).Value = "○" '項目8
                End If

                If rowView.Row("Koumoku9").ToString <> "" AndAlso CBool(rowView.Row("Koumoku9").ToString) Then
                    ctrlXlsxReportCtrl.Cell("**項目9-" & intCntPaper).Value = "○" '項目9
                End If

                If Trim(rowView.Row("Bikou1").ToString) <> "" Then ctrlXlsxReportCtrl.Cell("**備考1-" & intCntPaper).Value = Trim(rowView.Row("Bikou1").ToString) '備考1
                If Trim(rowView.Row("Bikou2").ToString) <> "" Then ctrlXlsxReportCtrl.Cell("**備考2-" & intCntPaper).Value = Trim(rowView.Row("Bikou2").ToString) '備考2

                '取得されている行の数が指定する件数より少ければ次の行に、多ければ次の用紙の先頭行を設定する
                intRowCount += 1
                ' Same slot rule as the Reports5 writer: with 3 slots, rows 4 and 7 each start a
                ' new page.
                If intCntPaper < MaxRecord Then
                    boolNext = False
                    intCntPaper += 1
                Else
                    boolNext = True
                    intCntPaper = 1
                    ' Skipped after the last row so the house does not leave a blank page before
                    ' the caller's own break.
                    If intRowCount < dViewGenzaiPrint.Count Then ctrlXlsxReportCtrl.Page.Next(True)
                End If
            Next
            Return False

        Catch ex As Exception
            ' Shows the exception to the user before returning True, so the driver stops the
            ' print.
            MessageBox.Show(ex.Message, "値の設定_VBReports6(家別現在帳/現在帳情報)", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        End Try


    End Function


#End Region

End Class
