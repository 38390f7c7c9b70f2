' Fills named cells of report spreadsheet templates from the first row of a DataView that holds
' one household's register data. Two methods fill a single-household past-book sheet: one drives
' an .xls control through VBReport.XlsReportCtrl, and the other drives an .xlsx control through
' VBReport6.XlsxReportCtrl with the same cell names and rules. The two list-and-strip methods fill
' one numbered line of a multi-line sheet by appending the line number to each cell name. Era
' names come from CommandDataSet.FormInitSelectData, and numeral, address and phone conversions
' come from clsTransliteration. Every method returns False when it finishes and True after it
' shows an error MessageBox.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports VBReport
Imports GrapeCity.Win.Input


''' <summary>
''' Holds only Shared functions and no fields, so callers use it without an instance, and no call
''' can see data left by an earlier call.
''' </summary>
Public Class BelieverManager

    '---------------------------------------------------------------------------------
    '  機能       : VBReports5 帳票エラートラップ用（帳票出力：家別過去帳(C2训11_C2训5.xls)）                                             
    '  返り値     : True  --->  エラー
    '               False --->  正常終了
    '  機能説明   : <引数>
    '               ctrlXlsReportCtrl   エクセルコントロール
    '               dView               レコード
    '---------------------------------------------------------------------------------
    Public Shared Function InitWrite_VB_Reports5(ByVal ctrlXlsReportCtrl As VBReport.XlsReportCtrl.XlsReportCtrl, ByVal dView As System.Data.DataView, ByVal i_Plus_Believer As Integer, ByVal Serial_Number As Long) As Boolean
        '------------------------
        '   ローカル変数定義
        '------------------------
        Dim strYear1 As String = ""
        ' Every value written below is read from dView(0), so the view must hold at least one row.
        ' An empty view, or a missing column, throws inside the outer Try. The method then reports
        ' the error and returns True, and any cells already written stay filled.
        Dim strYear2 As String = ""
        Dim strMon As String = ""
        Dim strday As String = ""
        Dim strMemberName As String          '氏名
        Dim strMemberNameKana As String      '氏名のカナバージョン

        Dim strAddress1 As String = ""    '住所の上段
        Dim strAddress2 As String = ""    '住所の下段

        Dim strKaisouHirakaretaNen As String = ""

        Dim dateValue As DateTime

        Dim strMoushikomiYear As String = ""
        Dim strMoushikomiYear2 As String = ""
        Dim strMoushikomiNen As String = ""

        Dim strHakkouYear As String = ""
        Dim strHakkouYear2 As String = ""
        Dim strHakkouNen As String = ""

        Dim strFrontage As String = ""      '間口

        Try
            With ctrlXlsReportCtrl

                '今年が符号何年か調べる
                strYear1 = ""
                strYear2 = ""
                strKaisouHirakaretaNen = ""
                strMon = ""
                strday = ""
                Try
                    ' Looks up the era name for the current calendar year in MasterYear. Any
                    ' failure is swallowed, so strYear1 stays "" and the print-date cells are
                    ' still written, without the era part.
                    strYear1 = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & CStr(Date.Now.Year) & "", "MasterYear", "Name", "MasterYearAnniversary")
                Catch ex As Exception
                End Try
                ' Two print-date forms are built. 印刷日 is the whole era name followed by Num2Kanji
                ' month and day. 印刷日和暦数字 is the first two characters of the era name, then
                ' VarKanjiConversion of the whole name, then Arabic month and day. For 23 February
                ' the numeric form ends in 2月23日.
                strYear2 = Microsoft.VisualBasic.Left(strYear1, 2)
                strKaisouHirakaretaNen = clsTransliteration.VarKanjiConversion(strYear1)
                strMon = clsTransliteration.Num2Kanji(Date.Now.Month.ToString())
                strday = clsTransliteration.Num2Kanji(Date.Now.Day.ToString())

                '印刷日　20060223
                .Cell("**印刷日").Value = strYear1 & strMon & "月" & strday & "日"
                .Cell("**印刷日和暦数字").Value = strYear2 & strKaisouHirakaretaNen & "年" & Date.Now.Month.ToString & "月" & Date.Now.Day.ToString & "日"

                '連番数字 20060223
                .Cell("**連番数字").Value = Serial_Number

                '家ごとのページ番号
                .Cell("**家ごとのページ番号").Value = i_Plus_Believer

                '家番号
                .Cell("**家番号").Value = dView(0).Item("HouseNo").ToString()


                '05/10/8:世帯主名変更時　EXCELのカナと漢字が異なっていたので修正をする
                '世帯主名
                strMemberName = ""
                strMemberNameKana = ""

                If dView(0).Item("FamilyName").ToString <> "" Then
                    strMemberName = dView(0).Item("FamilyName").ToString
                End If
                If dView(0).Item("Name").ToString <> "" Then
                    If strMemberName = "" Then
                        strMemberName = dView(0).Item("Name").ToString
                    Else
                        strMemberName = strMemberName & "　" & dView(0).Item("Name").ToString
                    End If

                End If
                ' Builds the reading the same way, but joined by a half-width space. やまだ and たろう
                ' give やまだ たろう before the width conversion below.
                If dView(0).Item("FamilyNameKana").ToString <> "" Then
                    strMemberNameKana = dView(0).Item("FamilyNameKana").ToString
                End If
                If dView(0).Item("NameKana").ToString <> "" Then
                    If strMemberNameKana = "" Then
                        strMemberNameKana = dView(0).Item("NameKana").ToString
                    Else
                        strMemberNameKana = strMemberNameKana & " " & dView(0).Item("NameKana").ToString
                    End If
                End If

                '世帯主名
                If Trim(strMemberName) = "" Then
                Else
                    '世帯主名
                    .Cell("**世帯主名").Value = strMemberName
                    '世帯主名宛名付き 20060401
                    .Cell("**世帯主名宛名付き").Value = strMemberName & "様"
                End If

                '世帯主名カナ
                If strMemberNameKana = "" Then
                Else
                    .Cell("**世帯主名カナ").Value = StrConv(StrConv(strMemberNameKana, VbStrConv.Wide), VbStrConv.Katakana)
                    .Cell("**世帯主名かな").Value = StrConv(StrConv(strMemberNameKana, VbStrConv.Wide), VbStrConv.Hiragana)
                End If


                '郵便番号１
                If Trim(dView(0).Item("PostalCode").ToString) = "" Then
                Else
                    .Cell("**郵便番号1").Value = Trim(dView(0).Item("PostalCode").ToString)
                End If

                '携帯番号１
                If Trim(dView(0).Item("PTelephone").ToString) = "" Then
                Else
                    .Cell("**携帯番号1").Value = Trim(dView(0).Item("PTelephone").ToString)
                End If
                'Fax１
                If Trim(dView(0).Item("Fax").ToString) = "" Then
                Else
                    .Cell("**FAX1").Value = Trim(dView(0).Item("Fax").ToString)
                End If

                ' Clears the converted-address holders so that the combined vertical address
                ' further down contains only the parts converted for this household.
                strAddress1 = ""
                strAddress2 = ""

                '住所１
                If Trim(dView(0).Item("Address1").ToString) = "" Then
                Else
                    '住所1　住所上段
                    .Cell("**住所上段1").Value = Trim(dView(0).Item("Address1").ToString)
                    '漢数字に変換
                    strAddress1 = clsTransliteration.FormatAddressUpKanji(Trim(dView(0).Item("Address1").ToString))
                    ' The upper address line is written twice: as trimmed text in the horizontal
                    ' cell, and converted by FormatAddressUpKanji for the vertical-writing cell.
                    .Cell("**住所上段縦書き1").Value = strAddress1
                End If

                '住所1　住所下段
                If Trim(dView(0).Item("Address2").ToString) = "" Then
                Else
                    '住所1　住所下段
                    .Cell("**住所下段1").Value = Trim(dView(0).Item("Address2").ToString)

                    '漢数字に変換
                    strAddress2 = clsTransliteration.FormatAddressLowKanji(Trim(dView(0).Item("Address2").ToString))
                    .Cell("**住所下段縦書き1").Value = strAddress2
                End If


                '電話番号１
                If Trim(dView(0).Item("Telephone").ToString) = "" Then
                Else
                    .Cell("**電話番号1").Value = Trim(dView(0).Item("Telephone").ToString)
                    ' A telephone number fills both a plain cell and a vertical cell converted by
                    ' FormatTelephoneKanji. Both are skipped when the trimmed value is empty.
                    .Cell("**電話番号縦書き1").Value = clsTransliteration.FormatTelephoneKanji(Trim(dView(0).Item("Telephone").ToString))
                End If

                '住所1　上段＋下段（数字付き）
                If Trim(dView(0).Item("Address1").ToString) & Trim(dView(0).Item("Address2").ToString) = "" Then
                Else
                    ' The horizontal full address joins both trimmed lines with no separator. 東京都
                    ' and 1-2-3 give 東京都1-2-3. The cell is left untouched only when both lines are
                    ' blank.
                    .Cell("**住所1").Value = Trim(dView(0).Item("Address1").ToString) & Trim(dView(0).Item("Address2").ToString)
                End If
                ' The vertical full address reuses the converted strings from the two blocks
                ' above. It is set when at least one of them produced non-empty text.
                If strAddress1 & strAddress2 = "" Then
                Else
                    .Cell("**住所縦書き1").Value = strAddress1 & strAddress2
                End If

                '郵便番号２
                If Trim(dView(0).Item("CompanyPostalCode").ToString) = "" Then
                Else
                    ' The second contact block reads the Company* columns into the cells suffixed
                    ' 2, and follows the same blank-skip rule as the household block.
                    .Cell("**郵便番号2").Value = Trim(dView(0).Item("CompanyPostalCode").ToString)
                End If

                'Fax２
                If Trim(dView(0).Item("CompanyFax").ToString) = "" Then
                Else
                    .Cell("**FAX2").Value = Trim(dView(0).Item("CompanyFax").ToString)
                End If

                ' The holders are cleared again so that household address text cannot flow into
                ' 住所縦書き2 when the company address is blank. The upper and lower company cells are
                ' written from the untrimmed column value, although emptiness is tested after
                ' Trim.
                strAddress1 = ""
                strAddress2 = ""

                '住所２
                If Trim(dView(0).Item("CompanyAddress1").ToString) = "" Then
                Else
                    '住所2　住所上段
                    .Cell("**住所上段2").Value = dView(0).Item("CompanyAddress1").ToString

                    '漢数字に変換
                    strAddress1 = clsTransliteration.FormatAddressUpKanji(Trim(dView(0).Item("CompanyAddress1").ToString))
                    .Cell("**住所上段縦書き2").Value = strAddress1
                End If

                '住所2　住所下段
                If Trim(dView(0).Item("CompanyAddress2").ToString) = "" Then
                Else
                    '住所2　住所下段
                    .Cell("**住所下段2").Value = dView(0).Item("CompanyAddress2").ToString

                    '漢数字に変換
                    strAddress2 = clsTransliteration.FormatAddressLowKanji(Trim(dView(0).Item("CompanyAddress2").ToString))
                    .Cell("**住所下段縦書き2").Value = strAddress2
                End If

                '電話番号２
                If Trim(dView(0).Item("CompanyTelephone").ToString) = "" Then
                Else
                    .Cell("**電話番号2").Value = dView(0).Item("CompanyTelephone").ToString
                    .Cell("**電話番号縦書き2").Value = clsTransliteration.FormatTelephoneKanji(Trim(dView(0).Item("CompanyTelephone").ToString))
                End If

                '住所2　上段＋下段（数字付き）
                If Trim(dView(0).Item("CompanyAddress1").ToString) & Trim(dView(0).Item("CompanyAddress2").ToString) = "" Then
                Else
                    .Cell("**住所2").Value = Trim(dView(0).Item("CompanyAddress1").ToString) & Trim(dView(0).Item("CompanyAddress2").ToString)
                End If
                If strAddress1 & strAddress2 = "" Then
                Else
                    .Cell("**住所縦書き2").Value = strAddress1 & strAddress2
                End If

                '屋号
                If Trim(dView(0).Item("Yagou").ToString) = "" Then
                Else
                    .Cell("**屋号").Value = Trim(dView(0).Item("Yagou").ToString)
                End If

                '区・郡・市名
                If Trim(dView(0).Item("SectionName").ToString) = "" Then
                Else
                    .Cell("**地区名").Value = Trim(dView(0).Item("SectionName").ToString)
                End If

                '家を回る順番
                If dView(0).Item("Jyunban1").ToString = "" Then
                    ' An empty Jyunban1 writes 0, so the order cell always holds a number. Any
                    ' other text goes through Long.Parse, so a non-numeric value throws, ends the
                    ' fill and makes the method return True.
                    .Cell("**回る順番").Value = Long.Parse("0")
                Else
                    .Cell("**回る順番").Value = Long.Parse(dView(0).Item("Jyunban1").ToString)
                End If

                '世帯主の役職
                If Trim(dView(0).Item("Yakushoku1").ToString) = "" Then
                Else
                    .Cell("**役職1").Value = Trim(dView(0).Item("Yakushoku1").ToString)
                End If
                If Trim(dView(0).Item("Yakushoku2").ToString) = "" Then
                Else
                    .Cell("**役職2").Value = Trim(dView(0).Item("Yakushoku2").ToString)
                End If
                If Trim(dView(0).Item("Yakushoku3").ToString) = "" Then
                Else
                    .Cell("**役職3").Value = Trim(dView(0).Item("Yakushoku3").ToString)
                End If

                '世帯主誕生日
                If dView(0).Item("BirthDay").ToString <> "" Then

                    '-----------------------------------
                    '世帯主誕生日をセルへ設定する新規ルーチン 04/01/21
                    '誕生年月日を表す型宣言（空値で初期化）
                    Dim dtmBirthDayInfo As Date = Nothing

                    ' A birthday that is not blank but fails IsDate is skipped silently, and none
                    ' of the four birthday cells is written.
                    If Microsoft.VisualBasic.IsDate(dView(0).Item("BirthDay").ToString) = True Then

                        Dim dtmBirthDayInfoNen As String = ""
                        Dim dtmBirthDayInfoNen_Left2 As String = ""
                        Dim dtmBirthDayInfoNen_Num As String = ""

                        Dim dtmBirthDayInfoMonth As String = ""
                        Dim dtmBirthDayInfoDay As String = ""

                        ' The text is parsed with the current culture, and ToShortDateString
                        ' formats it with the same culture, so the plain birthday cell follows the
                        ' machine's date settings.
                        dtmBirthDayInfo = DateTime.Parse(dView(0).Item("BirthDay").ToString)
                        .Cell("**世帯主誕生日").Value = dtmBirthDayInfo.ToShortDateString

                        '年号を取得
                        Try
                            Try
                                ' Looks up the era name for the birth year, then passes the full
                                ' date with that name to Convert_To_NewEra. If either step throws,
                                ' the name stays "" and the date cells below are still written.
                                dtmBirthDayInfoNen = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & CStr(dtmBirthDayInfo.Year) & "", "MasterYear", "Name", "MasterYearAnniversary")

                                dtmBirthDayInfoNen = clsTransliteration.Convert_To_NewEra(dtmBirthDayInfo, dtmBirthDayInfoNen, True)
                                '----------------------------------------------------------------------------------------------------


                            Catch ex As Exception
                            End Try
                        Catch ex As Exception
                        End Try

                        ' The birthday date strings are built with the same pattern as the print
                        ' date: the first two characters of the era string plus its
                        ' VarKanjiConversion form for the numeric cell, and Num2Kanji month and
                        ' day for the kanji cell.
                        dtmBirthDayInfoNen_Left2 = Microsoft.VisualBasic.Left(dtmBirthDayInfoNen, 2)
                        dtmBirthDayInfoNen_Num = clsTransliteration.VarKanjiConversion(dtmBirthDayInfoNen)
                        dtmBirthDayInfoMonth = clsTransliteration.Num2Kanji(dtmBirthDayInfo.Month.ToString)
                        dtmBirthDayInfoDay = clsTransliteration.Num2Kanji(dtmBirthDayInfo.Day.ToString)

                        '置き換え文字新設
                        .Cell("**世帯主誕生日数字").Value = dtmBirthDayInfoNen_Left2 & dtmBirthDayInfoNen_Num & "年" & dtmBirthDayInfo.Month & "月" & dtmBirthDayInfo.Day & "日"
                        ' Unlike the numeric cell, the kanji cell uses the whole era string,
                        ' followed by kanji month and day.
                        .Cell("**世帯主誕生日漢数字").Value = dtmBirthDayInfoNen & dtmBirthDayInfoMonth & "月" & dtmBirthDayInfoDay & "日"

                    End If

                End If

                '世帯主　性別
                '男 or 女
                If Trim(dView(0).Item("Sex").ToString) = "" Then
                Else
                    .Cell("**世帯主性別").Value = Trim(dView(0).Item("Sex").ToString)
                End If

                '墓地情報

                '寺種別
                If Trim(dView(0).Item("TeraShubetu").ToString) = "" Then
                Else
                    .Cell("**寺種別").Value = Trim(dView(0).Item("TeraShubetu").ToString)
                End If

                '種別
                If Trim(dView(0).Item("Assortment").ToString) = "" Then
                Else
                    .Cell("**種別名").Value = Trim(dView(0).Item("Assortment").ToString)
                End If

                '墓地名
                If Trim(dView(0).Item("AcreName").ToString) = "" Then
                Else
                    .Cell("**墓地名").Value = Trim(dView(0).Item("AcreName").ToString)
                End If

                '許可番号
                If Trim(dView(0).Item("LicenseNo").ToString) = "" Then
                Else
                    .Cell("**墓地許可番号").Value = Trim(dView(0).Item("LicenseNo").ToString)
                End If

                '墓地区
                If Trim(dView(0).Item("Plat").ToString) = "" Then
                Else
                    .Cell("**墓地区").Value = Trim(dView(0).Item("Plat").ToString)
                End If

                '墓地列
                If Trim(dView(0).Item("AcreLine").ToString) = "" Then
                Else
                    .Cell("**墓地列").Value = Trim(dView(0).Item("AcreLine").ToString)
                End If

                '墓地番号
                If Trim(dView(0).Item("AcreNo").ToString) = "" Then
                Else
                    .Cell("**墓地番号").Value = Trim(dView(0).Item("AcreNo").ToString)
                End If

                '墓地聖地
                If Trim(dView(0).Item("SacredGround").ToString) = "" Then
                Else
                    .Cell("**墓地聖地").Value = Trim(dView(0).Item("SacredGround").ToString)
                End If

                '墓地間口等
                strFrontage = ""
                ' Joins the two frontage measures with the letter X when both are present. 3 and 5
                ' give 3X5, 5 alone gives 5, and two blanks leave the cell untouched.
                If Trim(dView(0).Item("Frontage1").ToString) = "" Then
                Else
                    strFrontage = Trim(dView(0).Item("Frontage1").ToString)
                End If

                If Trim(dView(0).Item("Frontage2").ToString) = "" Then
                Else
                    If strFrontage = "" Then
                        strFrontage = Trim(dView(0).Item("Frontage2").ToString)
                    Else
                        strFrontage = strFrontage & "X" & Trim(dView(0).Item("Frontage2").ToString)
                    End If
                End If

                If strFrontage = "" Then
                Else
                    .Cell("**墓地間口等").Value = strFrontage
                End If

                '墓地　申込日和暦月日(04/1/12)
                dateValue = Nothing
                strMoushikomiYear = ""
                strMoushikomiYear2 = ""
                strMoushikomiNen = ""

                ' The application date goes through IsDate, a culture-dependent parse, a
                ' short-date cell, an era lookup with conversion, and a numeric era cell. A value
                ' that is not a date skips all of these.
                If Microsoft.VisualBasic.IsDate(dView(0).Item("ApplicationDate").ToString) = True Then

                    dateValue = DateTime.Parse(dView(0).Item("ApplicationDate").ToString)
                    .Cell("**墓地申込日").Value = dateValue.ToShortDateString

                    Try
                        strMoushikomiYear = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & CStr(dateValue.Year) & "", "MasterYear", "Name", "MasterYearAnniversary")

                        '-------------------------------------------------------------------------------------------------------
                        '年号の外国語変換（徳川・明治など）を行う
                        strMoushikomiYear = clsTransliteration.Convert_To_NewEra(dateValue, strMoushikomiYear, True)
                        '----------------------------------------------------------------------

                    Catch ex As Exception
                    End Try
                    ' When the lookup or conversion failed, the era string is "" here, and the
                    ' numeric cell holds only the output of VarKanjiConversion("") and the Arabic
                    ' month and day.
                    strMoushikomiYear2 = Microsoft.VisualBasic.Left(strMoushikomiYear, 2)
                    strMoushikomiNen = clsTransliteration.VarKanjiConversion(strMoushikomiYear)

                    .Cell("**墓地申込日和暦数字").Value = strMoushikomiYear2 & strMoushikomiNen & "年" & dateValue.Month & "月" & dateValue.Day & "日"

                End If

                '墓地　発行日和暦月日(04/1/12)
                dateValue = Nothing
                strHakkouYear = ""
                strHakkouYear2 = ""
                strHakkouNen = ""

                ' The issue date repeats the application-date steps. dateValue and the three
                ' strings were reset just above, so values from the application date cannot carry
                ' over.
                If Microsoft.VisualBasic.IsDate(dView(0).Item("IssueDate").ToString) = True Then

                    dateValue = DateTime.Parse(dView(0).Item("IssueDate").ToString)
                    .Cell("**墓地発行日").Value = dateValue.ToShortDateString

                    Try
                        strHakkouYear = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & CStr(dateValue.Year) & "", "MasterYear", "Name", "MasterYearAnniversary")

                        '-------------------------------------------------------------------------------------------------------
                        '年号の外国語変換（徳川・明治など）を行う
                        strHakkouYear = clsTransliteration.Convert_To_NewEra(dateValue, strHakkouYear, True)
                        '----------------------------------------------------------------------

                    Catch ex As Exception
                    End Try
                    strHakkouYear2 = Microsoft.VisualBasic.Left(strHakkouYear, 2)
                    strHakkouNen = clsTransliteration.VarKanjiConversion(strHakkouYear)

                    .Cell("**墓地発行日和暦数字").Value = strHakkouYear2 & strHakkouNen & "年" & dateValue.Month & "月" & dateValue.Day & "日"

                End If

                '墓地　備考１
                If Trim(dView(0).Item("AcreBikou1").ToString) = "" Then
                Else
                    .Cell("**墓地備考1").Value = Trim(dView(0).Item("AcreBikou1").ToString)
                End If
                '墓地　備考２
                If Trim(dView(0).Item("AcreBikou2").ToString) = "" Then
                Else
                    .Cell("**墓地備考2").Value = Trim(dView(0).Item("AcreBikou2").ToString)
                End If
                '墓地　備考３
                If Trim(dView(0).Item("AcreBikou3").ToString) = "" Then
                Else
                    .Cell("**墓地備考3").Value = Trim(dView(0).Item("AcreBikou3").ToString)
                End If

                '護持会費
                If dView(0).Item("TeraFee").ToString <> "" Then
                    ' The outer test guarantees a non-empty string, so Long.Parse receives the raw
                    ' column text. Text with separators or decimals, such as 1,000 or 500.0,
                    ' throws and ends the fill through the outer Catch.
                    .Cell("**護持会費").Value = Long.Parse(IIf(dView(0).Item("TeraFee").ToString = "", "0", dView(0).Item("TeraFee").ToString).ToString)
                End If

                '墓地管理費
                If dView(0).Item("AcreFee").ToString <> "" Then
                    .Cell("**墓地管理費").Value = Long.Parse(IIf(dView(0).Item("AcreFee").ToString = "", "0", dView(0).Item("AcreFee").ToString).ToString)
                End If

                '金額
                If dView(0).Item("Kingaku1").ToString <> "" Then
                    .Cell("**金額1").Value = Long.Parse(IIf(dView(0).Item("Kingaku1").ToString = "", "0", dView(0).Item("Kingaku1").ToString).ToString)
                End If

                If dView(0).Item("Kingaku2").ToString <> "" Then
                    .Cell("**金額2").Value = Long.Parse(IIf(dView(0).Item("Kingaku2").ToString = "", "0", dView(0).Item("Kingaku2").ToString).ToString)
                End If

                If dView(0).Item("AcreFee2").ToString <> "" Then
                    .Cell("**金額3").Value = Long.Parse(IIf(dView(0).Item("AcreFee2").ToString = "", "0", dView(0).Item("AcreFee2").ToString).ToString)
                End If

                If dView(0).Item("AcreFee3").ToString <> "" Then
                    .Cell("**金額4").Value = Long.Parse(IIf(dView(0).Item("AcreFee3").ToString = "", "0", dView(0).Item("AcreFee3").ToString).ToString)
                End If

                If dView(0).Item("AcreFee4").ToString <> "" Then
                    .Cell("**金額5").Value = Long.Parse(IIf(dView(0).Item("AcreFee4").ToString = "", "0", dView(0).Item("AcreFee4").ToString).ToString)
                End If

                '金額項目名　項目別タイトル設定
                .Cell("**金額項目名1").Value = "護持会費"
                ' Seven captions label the seven amount cells in order: a fixed caption for
                ' TeraFee, then the InitialValues entries for AcreFee, Kingaku1, Kingaku2,
                ' AcreFee2, AcreFee3 and AcreFee4. The captions are written even when the amounts
                ' are blank.
                .Cell("**金額項目名2").Value = InitialValues.IniSara_InitialValues("BelBochikanri").ToString
                .Cell("**金額項目名3").Value = InitialValues.IniSara_InitialValues("BKingaku1").ToString
                .Cell("**金額項目名4").Value = InitialValues.IniSara_InitialValues("BKingaku2").ToString
                .Cell("**金額項目名5").Value = InitialValues.IniSara_InitialValues("BKingaku3").ToString
                .Cell("**金額項目名6").Value = InitialValues.IniSara_InitialValues("BKingaku4").ToString
                .Cell("**金額項目名7").Value = InitialValues.IniSara_InitialValues("BKingaku5").ToString

                '案内不要
                If dView(0).Item("PostFG").ToString = "" OrElse dView(0).Item("PostFG").ToString.ToLower = "false" Then
                Else
                    ' A flag counts as set unless it reads "" or "false" in any letter case. True,
                    ' 1 or yes all print ○, and DBNull prints nothing.
                    .Cell("**案内不要").Value = "○"
                End If


                '項目１
                If dView(0).Item("Koumoku1").ToString = "" OrElse dView(0).Item("Koumoku1").ToString.ToLower = "false" Then
                Else
                    ' The fifteen item flags below use the same set-unless-empty-or-false rule,
                    ' and each writes ○ to the cell with the matching number.
                    .Cell("**項目1").Value = "○"
                End If

                '項目２
                If dView(0).Item("Koumoku2").ToString = "" OrElse dView(0).Item("Koumoku2").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目2").Value = "○"
                End If

                '項目３
                If dView(0).Item("Koumoku3").ToString = "" OrElse dView(0).Item("Koumoku3").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目3").Value = "○"
                End If

                '項目４
                If dView(0).Item("Koumoku4").ToString = "" OrElse dView(0).Item("Koumoku4").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目4").Value = "○"
                End If

                '項目５
                If dView(0).Item("Koumoku5").ToString = "" OrElse dView(0).Item("Koumoku5").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目5").Value = "○"
                End If
                '項目６
                If dView(0).Item("Koumoku6").ToString = "" OrElse dView(0).Item("Koumoku6").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目6").Value = "○"
                End If
                '項目７
                If dView(0).Item("Koumoku7").ToString = "" OrElse dView(0).Item("Koumoku7").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目7").Value = "○"
                End If
                '項目８
                If dView(0).Item("Koumoku8").ToString = "" OrElse dView(0).Item("Koumoku8").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目8").Value = "○"
                End If
                '項目９
                If dView(0).Item("Koumoku9").ToString = "" OrElse dView(0).Item("Koumoku9").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目9").Value = "○"
                End If
                '項目１０
                If dView(0).Item("Koumoku10").ToString = "" OrElse dView(0).Item("Koumoku10").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目10").Value = "○"
                End If
                '項目１１
                If dView(0).Item("Koumoku11").ToString = "" OrElse dView(0).Item("Koumoku11").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目11").Value = "○"
                End If
                '項目１２
                If dView(0).Item("Koumoku12").ToString = "" OrElse dView(0).Item("Koumoku12").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目12").Value = "○"
                End If
                '項目１３
                If dView(0).Item("Koumoku13").ToString = "" OrElse dView(0).Item("Koumoku13").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目13").Value = "○"
                End If
                '項目１４
                If dView(0).Item("Koumoku14").ToString = "" OrElse dView(0).Item("Koumoku14").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目14").Value = "○"
                End If
                '項目１５
                If dView(0).Item("Koumoku15").ToString = "" OrElse dView(0).Item("Koumoku15").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目15").Value = "○"
                End If

                '05/08/30：備考の追加
                '備考１
                If dView(0).Item("Bikou1").ToString <> "" Then
                    ' The remarks are tested before trimming, so a value of only spaces passes the
                    ' test and writes an empty string to the cell.
                    .Cell("**備考1").Value = Trim(dView(0).Item("Bikou1").ToString)
                End If
                '備考２
                If dView(0).Item("Bikou2").ToString <> "" Then
                    .Cell("**備考2").Value = Trim(dView(0).Item("Bikou2").ToString)
                End If
                '備考３
                If dView(0).Item("Bikou3").ToString <> "" Then
                    .Cell("**備考3").Value = Trim(dView(0).Item("Bikou3").ToString)
                End If

                '備考４
                If dView(0).Item("Bikou4").ToString <> "" Then
                    .Cell("**備考4").Value = Trim(dView(0).Item("Bikou4").ToString)
                End If
                '備考５
                If dView(0).Item("Bikou5").ToString <> "" Then
                    .Cell("**備考5").Value = Trim(dView(0).Item("Bikou5").ToString)
                End If

                '文字４（廃止）
                If dView(0).Item("Renmei4").ToString <> "" Then
                    .Cell("**文字4").Value = Trim(dView(0).Item("Renmei4").ToString)
                End If

                '追加資料
                If dView(0).Item("Memo1").ToString <> "" Then
                    ' The three memo columns follow the same test-then-trim pattern as the
                    ' remarks.
                    .Cell("**メモ1").Value = Trim(dView(0).Item("Memo1").ToString)
                End If

                If dView(0).Item("Memo2").ToString <> "" Then
                    .Cell("**メモ2").Value = Trim(dView(0).Item("Memo2").ToString)
                End If

                If dView(0).Item("Memo3").ToString <> "" Then
                    .Cell("**メモ3").Value = Trim(dView(0).Item("Memo3").ToString)
                End If

            End With
            ' False means the template was filled. Callers treat True as the error signal.
            InitWrite_VB_Reports5 = False
        Catch oExcept As Exception
            ' The exception text is shown in a modal stop box. Cells filled before the failure
            ' stay written in the control, because nothing here clears them.
            MessageBox.Show(oExcept.Message, "値の設定_VBReports5(家別過去帳)", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            InitWrite_VB_Reports5 = True
        End Try
        ' The function's own name works as the result variable, so it returns whichever flag the
        ' Try or the Catch assigned.
        Return InitWrite_VB_Reports5
    End Function


    '---------------------------------------------------------------------------------
    '  機能       : VBReports6 帳票エラートラップ用（帳票出力：家別過去帳(C2训11_C2训5.xls)）                                             
    '  返り値     : True  --->  エラー
    '               False --->  正常終了
    '  機能説明   : <引数>
    '               ctrlXlsxReportCtrl  エクセルコントロール
    '               dView               レコード
    '---------------------------------------------------------------------------------
    Public Shared Function InitWrite_VB_Reports6(ByVal ctrlXlsxReportCtrl As VBReport6.XlsxReportCtrl, ByVal dView As System.Data.DataView, ByVal i_Plus_Believer As Integer, ByVal Serial_Number As Long) As Boolean
        '------------------------
        '   ローカル変数定義
        '------------------------
        Dim strYear1 As String = ""
        ' Does the same fill as the .xls method above through a VBReport6.XlsxReportCtrl, with the
        ' same cell names and the same False-or-True result. The company postal code and fax cells
        ' differ: this method writes them untrimmed.
        Dim strYear2 As String = ""
        Dim strMon As String = ""
        Dim strday As String = ""
        Dim strMemberName As String          '氏名
        Dim strMemberNameKana As String      '氏名のカナバージョン

        Dim strAddress1 As String = ""    '住所の上段
        Dim strAddress2 As String = ""    '住所の下段

        Dim strKaisouHirakaretaNen As String = ""

        Dim dateValue As DateTime

        Dim strMoushikomiYear As String = ""
        Dim strMoushikomiYear2 As String = ""
        Dim strMoushikomiNen As String = ""

        Dim strHakkouYear As String = ""
        Dim strHakkouYear2 As String = ""
        Dim strHakkouNen As String = ""

        Dim strFrontage As String = ""      '間口

        Try
            With ctrlXlsxReportCtrl

                '今年が符号何年か調べる
                strYear1 = ""
                strYear2 = ""
                strKaisouHirakaretaNen = ""
                strMon = ""
                strday = ""
                Try
                    ' Current-year era lookup. A failure leaves strYear1 as "", and the date cells
                    ' are written without the era part.
                    strYear1 = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & CStr(Date.Now.Year) & "", "MasterYear", "Name", "MasterYearAnniversary")
                Catch ex As Exception
                End Try
                strYear2 = Microsoft.VisualBasic.Left(strYear1, 2)
                strKaisouHirakaretaNen = clsTransliteration.VarKanjiConversion(strYear1)
                strMon = clsTransliteration.Num2Kanji(Date.Now.Month.ToString())
                strday = clsTransliteration.Num2Kanji(Date.Now.Day.ToString())

                '印刷日　20060223
                .Cell("**印刷日").Value = strYear1 & strMon & "月" & strday & "日"
                ' Numeric print date: the first two characters of the era name, its
                ' VarKanjiConversion form, then Date.Now month and day in Arabic digits.
                .Cell("**印刷日和暦数字").Value = strYear2 & strKaisouHirakaretaNen & "年" & Date.Now.Month.ToString & "月" & Date.Now.Day.ToString & "日"

                '連番数字 20060223
                .Cell("**連番数字").Value = Serial_Number

                '家ごとのページ番号
                .Cell("**家ごとのページ番号").Value = i_Plus_Believer

                '家番号
                .Cell("**家番号").Value = dView(0).Item("HouseNo").ToString()


                '05/10/8:世帯主名変更時　EXCELのカナと漢字が異なっていたので修正をする
                '世帯主名
                strMemberName = ""
                strMemberNameKana = ""

                ' Family and given names are joined with a full-width space only when both are
                ' non-empty, so a single part is written without a leading or trailing space.
                If dView(0).Item("FamilyName").ToString <> "" Then
                    strMemberName = dView(0).Item("FamilyName").ToString
                End If
                If dView(0).Item("Name").ToString <> "" Then
                    If strMemberName = "" Then
                        strMemberName = dView(0).Item("Name").ToString
                    Else
                        strMemberName = strMemberName & "　" & dView(0).Item("Name").ToString
                    End If

                End If
                If dView(0).Item("FamilyNameKana").ToString <> "" Then
                    strMemberNameKana = dView(0).Item("FamilyNameKana").ToString
                End If
                If dView(0).Item("NameKana").ToString <> "" Then
                    If strMemberNameKana = "" Then
                        strMemberNameKana = dView(0).Item("NameKana").ToString
                    Else
                        strMemberNameKana = strMemberNameKana & " " & dView(0).Item("NameKana").ToString
                    End If
                End If

                '世帯主名
                If Trim(strMemberName) = "" Then
                Else
                    '世帯主名
                    .Cell("**世帯主名").Value = strMemberName
                    '世帯主名宛名付き 20060401
                    .Cell("**世帯主名宛名付き").Value = strMemberName & "様"
                End If

                '世帯主名カナ
                If strMemberNameKana = "" Then
                Else
                    ' The Wide pass before the kana conversion also turns the half-width separator
                    ' from the reading assembly into a full-width space in both outputs.
                    .Cell("**世帯主名カナ").Value = StrConv(StrConv(strMemberNameKana, VbStrConv.Wide), VbStrConv.Katakana)
                    .Cell("**世帯主名かな").Value = StrConv(StrConv(strMemberNameKana, VbStrConv.Wide), VbStrConv.Hiragana)
                End If


                '郵便番号１
                If Trim(dView(0).Item("PostalCode").ToString) = "" Then
                Else
                    .Cell("**郵便番号1").Value = Trim(dView(0).Item("PostalCode").ToString)
                End If

                '携帯番号１
                If Trim(dView(0).Item("PTelephone").ToString) = "" Then
                Else
                    .Cell("**携帯番号1").Value = Trim(dView(0).Item("PTelephone").ToString)
                End If
                'Fax１
                If Trim(dView(0).Item("Fax").ToString) = "" Then
                Else
                    .Cell("**FAX1").Value = Trim(dView(0).Item("Fax").ToString)
                End If

                ' The household converted addresses start empty, so 住所縦書き1 is built only from this
                ' row's converted lines.
                strAddress1 = ""
                strAddress2 = ""

                '住所１
                If Trim(dView(0).Item("Address1").ToString) = "" Then
                Else
                    '住所1　住所上段
                    .Cell("**住所上段1").Value = Trim(dView(0).Item("Address1").ToString)
                    '漢数字に変換
                    strAddress1 = clsTransliteration.FormatAddressUpKanji(Trim(dView(0).Item("Address1").ToString))
                    .Cell("**住所上段縦書き1").Value = strAddress1
                End If

                '住所1　住所下段
                If Trim(dView(0).Item("Address2").ToString) = "" Then
                Else
                    '住所1　住所下段
                    .Cell("**住所下段1").Value = Trim(dView(0).Item("Address2").ToString)

                    '漢数字に変換
                    strAddress2 = clsTransliteration.FormatAddressLowKanji(Trim(dView(0).Item("Address2").ToString))
                    .Cell("**住所下段縦書き1").Value = strAddress2
                End If


                '電話番号１
                If Trim(dView(0).Item("Telephone").ToString) = "" Then
                Else
                    .Cell("**電話番号1").Value = Trim(dView(0).Item("Telephone").ToString)
                    .Cell("**電話番号縦書き1").Value = clsTransliteration.FormatTelephoneKanji(Trim(dView(0).Item("Telephone").ToString))
                End If

                '住所1　上段＋下段（数字付き）
                If Trim(dView(0).Item("Address1").ToString) & Trim(dView(0).Item("Address2").ToString) = "" Then
                Else
                    ' The horizontal address is both trimmed lines joined with nothing between
                    ' them. If only one line is present, the cell holds that line alone.
                    .Cell("**住所1").Value = Trim(dView(0).Item("Address1").ToString) & Trim(dView(0).Item("Address2").ToString)
                End If
                If strAddress1 & strAddress2 = "" Then
                Else
                    .Cell("**住所縦書き1").Value = strAddress1 & strAddress2
                End If

                '郵便番号２
                If Trim(dView(0).Item("CompanyPostalCode").ToString) = "" Then
                Else
                    ' Emptiness is tested on the trimmed value, but the cell receives the raw
                    ' column text, so any surrounding spaces stay in the sheet.
                    .Cell("**郵便番号2").Value = dView(0).Item("CompanyPostalCode").ToString
                End If

                'Fax２
                If Trim(dView(0).Item("CompanyFax").ToString) = "" Then
                Else
                    .Cell("**FAX2").Value = dView(0).Item("CompanyFax").ToString
                End If

                ' Cleared before the company block, so 住所縦書き2 depends only on the CompanyAddress1
                ' and CompanyAddress2 conversions.
                strAddress1 = ""
                strAddress2 = ""

                '住所２
                If Trim(dView(0).Item("CompanyAddress1").ToString) = "" Then
                Else
                    '住所2　住所上段
                    .Cell("**住所上段2").Value = dView(0).Item("CompanyAddress1").ToString

                    '漢数字に変換
                    strAddress1 = clsTransliteration.FormatAddressUpKanji(Trim(dView(0).Item("CompanyAddress1").ToString))
                    .Cell("**住所上段縦書き2").Value = strAddress1
                End If

                '住所2　住所下段
                If Trim(dView(0).Item("CompanyAddress2").ToString) = "" Then
                Else
                    '住所2　住所下段
                    .Cell("**住所下段2").Value = dView(0).Item("CompanyAddress2").ToString

                    '漢数字に変換
                    strAddress2 = clsTransliteration.FormatAddressLowKanji(Trim(dView(0).Item("CompanyAddress2").ToString))
                    .Cell("**住所下段縦書き2").Value = strAddress2
                End If

                '電話番号２
                If Trim(dView(0).Item("CompanyTelephone").ToString) = "" Then
                Else
                    .Cell("**電話番号2").Value = dView(0).Item("CompanyTelephone").ToString
                    .Cell("**電話番号縦書き2").Value = clsTransliteration.FormatTelephoneKanji(Trim(dView(0).Item("CompanyTelephone").ToString))
                End If

                '住所2　上段＋下段（数字付き）
                If Trim(dView(0).Item("CompanyAddress1").ToString) & Trim(dView(0).Item("CompanyAddress2").ToString) = "" Then
                Else
                    .Cell("**住所2").Value = Trim(dView(0).Item("CompanyAddress1").ToString) & Trim(dView(0).Item("CompanyAddress2").ToString)
                End If
                If strAddress1 & strAddress2 = "" Then
                Else
                    .Cell("**住所縦書き2").Value = strAddress1 & strAddress2
                End If

                '屋号
                If Trim(dView(0).Item("Yagou").ToString) = "" Then
                Else
                    .Cell("**屋号").Value = Trim(dView(0).Item("Yagou").ToString)
                End If

                '区・郡・市名
                If Trim(dView(0).Item("SectionName").ToString) = "" Then
                Else
                    .Cell("**地区名").Value = Trim(dView(0).Item("SectionName").ToString)
                End If

                '家を回る順番
                If dView(0).Item("Jyunban1").ToString = "" Then
                    ' A blank Jyunban1 gives 0. A value that is not numeric makes Long.Parse
                    ' throw, and the method returns True after the message box.
                    .Cell("**回る順番").Value = Long.Parse("0")
                Else
                    .Cell("**回る順番").Value = Long.Parse(dView(0).Item("Jyunban1").ToString)
                End If

                '世帯主の役職
                If Trim(dView(0).Item("Yakushoku1").ToString) = "" Then
                Else
                    .Cell("**役職1").Value = Trim(dView(0).Item("Yakushoku1").ToString)
                End If
                If Trim(dView(0).Item("Yakushoku2").ToString) = "" Then
                Else
                    .Cell("**役職2").Value = Trim(dView(0).Item("Yakushoku2").ToString)
                End If
                If Trim(dView(0).Item("Yakushoku3").ToString) = "" Then
                Else
                    .Cell("**役職3").Value = Trim(dView(0).Item("Yakushoku3").ToString)
                End If

                '世帯主誕生日
                If dView(0).Item("BirthDay").ToString <> "" Then

                    '-----------------------------------
                    '世帯主誕生日をセルへ設定する新規ルーチン 04/01/21
                    '誕生年月日を表す型宣言（空値で初期化）
                    Dim dtmBirthDayInfo As Date = Nothing

                    ' Only birthdays that IsDate accepts are parsed. Other non-blank text leaves
                    ' every birthday cell untouched.
                    If Microsoft.VisualBasic.IsDate(dView(0).Item("BirthDay").ToString) = True Then

                        Dim dtmBirthDayInfoNen As String = ""
                        Dim dtmBirthDayInfoNen_Left2 As String = ""
                        Dim dtmBirthDayInfoNen_Num As String = ""

                        Dim dtmBirthDayInfoMonth As String = ""
                        Dim dtmBirthDayInfoDay As String = ""

                        dtmBirthDayInfo = DateTime.Parse(dView(0).Item("BirthDay").ToString)
                        .Cell("**世帯主誕生日").Value = dtmBirthDayInfo.ToShortDateString

                        '年号を取得
                        Try
                            Try
                                ' Era name for the birth year, then adjusted by Convert_To_NewEra
                                ' with the full birth date. Both nested Catch blocks discard
                                ' errors, so the code below always runs.
                                dtmBirthDayInfoNen = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & CStr(dtmBirthDayInfo.Year) & "", "MasterYear", "Name", "MasterYearAnniversary")

                                dtmBirthDayInfoNen = clsTransliteration.Convert_To_NewEra(dtmBirthDayInfo, dtmBirthDayInfoNen, True)
                                '----------------------------------------------------------------------------------------------------


                            Catch ex As Exception
                            End Try
                        Catch ex As Exception
                        End Try

                        ' Builds the numeric and kanji birthday strings from the era text, even
                        ' when it is "".
                        dtmBirthDayInfoNen_Left2 = Microsoft.VisualBasic.Left(dtmBirthDayInfoNen, 2)
                        dtmBirthDayInfoNen_Num = clsTransliteration.VarKanjiConversion(dtmBirthDayInfoNen)
                        dtmBirthDayInfoMonth = clsTransliteration.Num2Kanji(dtmBirthDayInfo.Month.ToString)
                        dtmBirthDayInfoDay = clsTransliteration.Num2Kanji(dtmBirthDayInfo.Day.ToString)

                        '置き換え文字新設
                        .Cell("**世帯主誕生日数字").Value = dtmBirthDayInfoNen_Left2 & dtmBirthDayInfoNen_Num & "年" & dtmBirthDayInfo.Month & "月" & dtmBirthDayInfo.Day & "日"
                        ' The kanji birthday form uses the whole era string followed by the
                        ' Num2Kanji month and day, for example a month 12 passed through
                        ' Num2Kanji.
                        .Cell("**世帯主誕生日漢数字").Value = dtmBirthDayInfoNen & dtmBirthDayInfoMonth & "月" & dtmBirthDayInfoDay & "日"

                    End If

                End If

                '世帯主　性別
                '男 or 女
                If Trim(dView(0).Item("Sex").ToString) = "" Then
                Else
                    .Cell("**世帯主性別").Value = Trim(dView(0).Item("Sex").ToString)
                End If

                '墓地情報

                '寺種別
                If Trim(dView(0).Item("TeraShubetu").ToString) = "" Then
                Else
                    .Cell("**寺種別").Value = Trim(dView(0).Item("TeraShubetu").ToString)
                End If

                '種別
                If Trim(dView(0).Item("Assortment").ToString) = "" Then
                Else
                    .Cell("**種別名").Value = Trim(dView(0).Item("Assortment").ToString)
                End If

                '墓地名
                If Trim(dView(0).Item("AcreName").ToString) = "" Then
                Else
                    .Cell("**墓地名").Value = Trim(dView(0).Item("AcreName").ToString)
                End If

                '許可番号
                If Trim(dView(0).Item("LicenseNo").ToString) = "" Then
                Else
                    .Cell("**墓地許可番号").Value = Trim(dView(0).Item("LicenseNo").ToString)
                End If

                '墓地区
                If Trim(dView(0).Item("Plat").ToString) = "" Then
                Else
                    .Cell("**墓地区").Value = Trim(dView(0).Item("Plat").ToString)
                End If

                '墓地列
                If Trim(dView(0).Item("AcreLine").ToString) = "" Then
                Else
                    .Cell("**墓地列").Value = Trim(dView(0).Item("AcreLine").ToString)
                End If

                '墓地番号
                If Trim(dView(0).Item("AcreNo").ToString) = "" Then
                Else
                    .Cell("**墓地番号").Value = Trim(dView(0).Item("AcreNo").ToString)
                End If

                '墓地聖地
                If Trim(dView(0).Item("SacredGround").ToString) = "" Then
                Else
                    .Cell("**墓地聖地").Value = Trim(dView(0).Item("SacredGround").ToString)
                End If

                '墓地間口等
                strFrontage = ""
                ' The frontage value is Frontage1 and Frontage2 joined by X when both are present.
                ' 2 and 4 give 2X4, and a single side is written alone.
                If Trim(dView(0).Item("Frontage1").ToString) = "" Then
                Else
                    strFrontage = Trim(dView(0).Item("Frontage1").ToString)
                End If

                If Trim(dView(0).Item("Frontage2").ToString) = "" Then
                Else
                    If strFrontage = "" Then
                        strFrontage = Trim(dView(0).Item("Frontage2").ToString)
                    Else
                        strFrontage = strFrontage & "X" & Trim(dView(0).Item("Frontage2").ToString)
                    End If
                End If

                If strFrontage = "" Then
                Else
                    .Cell("**墓地間口等").Value = strFrontage
                End If

                '墓地　申込日和暦月日(04/1/12)
                dateValue = Nothing
                strMoushikomiYear = ""
                strMoushikomiYear2 = ""
                strMoushikomiNen = ""

                ' Application date: parsed with the current culture, written in short-date form,
                ' then written again with the era prefix once the lookup and conversion have run.
                If Microsoft.VisualBasic.IsDate(dView(0).Item("ApplicationDate").ToString) = True Then

                    dateValue = DateTime.Parse(dView(0).Item("ApplicationDate").ToString)
                    .Cell("**墓地申込日").Value = dateValue.ToShortDateString

                    Try
                        strMoushikomiYear = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & CStr(dateValue.Year) & "", "MasterYear", "Name", "MasterYearAnniversary")

                        '-------------------------------------------------------------------------------------------------------
                        '年号の外国語変換（徳川・明治など）を行う
                        strMoushikomiYear = clsTransliteration.Convert_To_NewEra(dateValue, strMoushikomiYear, True)
                        '----------------------------------------------------------------------

                    Catch ex As Exception
                    End Try
                    ' If the lookup or conversion threw, strMoushikomiYear is still "", so the
                    ' numeric cell holds only the VarKanjiConversion output and the Arabic month
                    ' and day.
                    strMoushikomiYear2 = Microsoft.VisualBasic.Left(strMoushikomiYear, 2)
                    strMoushikomiNen = clsTransliteration.VarKanjiConversion(strMoushikomiYear)

                    .Cell("**墓地申込日和暦数字").Value = strMoushikomiYear2 & strMoushikomiNen & "年" & dateValue.Month & "月" & dateValue.Day & "日"

                End If

                '墓地　発行日和暦月日(04/1/12)
                dateValue = Nothing
                strHakkouYear = ""
                strHakkouYear2 = ""
                strHakkouNen = ""

                If Microsoft.VisualBasic.IsDate(dView(0).Item("IssueDate").ToString) = True Then

                    dateValue = DateTime.Parse(dView(0).Item("IssueDate").ToString)
                    .Cell("**墓地発行日").Value = dateValue.ToShortDateString

                    Try
                        ' The issue-date era lookup uses the issue year. dateValue was reset just
                        ' above, so it cannot reuse the application date.
                        strHakkouYear = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & CStr(dateValue.Year) & "", "MasterYear", "Name", "MasterYearAnniversary")

                        '-------------------------------------------------------------------------------------------------------
                        '年号の外国語変換（徳川・明治など）を行う
                        strHakkouYear = clsTransliteration.Convert_To_NewEra(dateValue, strHakkouYear, True)
                        '----------------------------------------------------------------------

                    Catch ex As Exception
                    End Try
                    strHakkouYear2 = Microsoft.VisualBasic.Left(strHakkouYear, 2)
                    strHakkouNen = clsTransliteration.VarKanjiConversion(strHakkouYear)

                    ' Numeric issue date from the first two era characters, the VarKanjiConversion
                    ' form, then dateValue month and day. Issue 2 April gives 4月2日 after the year.
                    .Cell("**墓地発行日和暦数字").Value = strHakkouYear2 & strHakkouNen & "年" & dateValue.Month & "月" & dateValue.Day & "日"

                End If

                '墓地　備考１
                If Trim(dView(0).Item("AcreBikou1").ToString) = "" Then
                Else
                    .Cell("**墓地備考1").Value = Trim(dView(0).Item("AcreBikou1").ToString)
                End If
                '墓地　備考２
                If Trim(dView(0).Item("AcreBikou2").ToString) = "" Then
                Else
                    .Cell("**墓地備考2").Value = Trim(dView(0).Item("AcreBikou2").ToString)
                End If
                '墓地　備考３
                If Trim(dView(0).Item("AcreBikou3").ToString) = "" Then
                Else
                    .Cell("**墓地備考3").Value = Trim(dView(0).Item("AcreBikou3").ToString)
                End If

                '護持会費
                If dView(0).Item("TeraFee").ToString <> "" Then
                    ' The guard makes the IIf always pass the raw text, so Long.Parse must see
                    ' plain digits. 3000 parses, and 3,000 throws and ends the fill.
                    .Cell("**護持会費").Value = Long.Parse(IIf(dView(0).Item("TeraFee").ToString = "", "0", dView(0).Item("TeraFee").ToString).ToString)
                End If

                '墓地管理費
                If dView(0).Item("AcreFee").ToString <> "" Then
                    .Cell("**墓地管理費").Value = Long.Parse(IIf(dView(0).Item("AcreFee").ToString = "", "0", dView(0).Item("AcreFee").ToString).ToString)
                End If

                '金額
                If dView(0).Item("Kingaku1").ToString <> "" Then
                    .Cell("**金額1").Value = Long.Parse(IIf(dView(0).Item("Kingaku1").ToString = "", "0", dView(0).Item("Kingaku1").ToString).ToString)
                End If

                If dView(0).Item("Kingaku2").ToString <> "" Then
                    .Cell("**金額2").Value = Long.Parse(IIf(dView(0).Item("Kingaku2").ToString = "", "0", dView(0).Item("Kingaku2").ToString).ToString)
                End If

                If dView(0).Item("AcreFee2").ToString <> "" Then
                    .Cell("**金額3").Value = Long.Parse(IIf(dView(0).Item("AcreFee2").ToString = "", "0", dView(0).Item("AcreFee2").ToString).ToString)
                End If

                If dView(0).Item("AcreFee3").ToString <> "" Then
                    .Cell("**金額4").Value = Long.Parse(IIf(dView(0).Item("AcreFee3").ToString = "", "0", dView(0).Item("AcreFee3").ToString).ToString)
                End If

                If dView(0).Item("AcreFee4").ToString <> "" Then
                    .Cell("**金額5").Value = Long.Parse(IIf(dView(0).Item("AcreFee4").ToString = "", "0", dView(0).Item("AcreFee4").ToString).ToString)
                End If

                '金額項目名　項目別タイトル設定
                .Cell("**金額項目名1").Value = "護持会費"
                ' The caption cells are always written, with the fixed caption in slot 1 and the
                ' InitialValues captions in slots 2 to 7, matching the amount cells TeraFee,
                ' AcreFee, then 金額1 to 金額5.
                .Cell("**金額項目名2").Value = InitialValues.IniSara_InitialValues("BelBochikanri").ToString
                .Cell("**金額項目名3").Value = InitialValues.IniSara_InitialValues("BKingaku1").ToString
                .Cell("**金額項目名4").Value = InitialValues.IniSara_InitialValues("BKingaku2").ToString
                .Cell("**金額項目名5").Value = InitialValues.IniSara_InitialValues("BKingaku3").ToString
                .Cell("**金額項目名6").Value = InitialValues.IniSara_InitialValues("BKingaku4").ToString
                .Cell("**金額項目名7").Value = InitialValues.IniSara_InitialValues("BKingaku5").ToString

                '案内不要
                If dView(0).Item("PostFG").ToString = "" OrElse dView(0).Item("PostFG").ToString.ToLower = "false" Then
                Else
                    ' ○ is written unless PostFG is empty or a case-insensitive "false". Boolean
                    ' columns read as True or False through ToString, so True marks the cell.
                    .Cell("**案内不要").Value = "○"
                End If


                '項目１
                If dView(0).Item("Koumoku1").ToString = "" OrElse dView(0).Item("Koumoku1").ToString.ToLower = "false" Then
                Else
                    ' Item flags 1 to 15 each follow the empty-or-false test and mark their own
                    ' numbered cell.
                    .Cell("**項目1").Value = "○"
                End If

                '項目２
                If dView(0).Item("Koumoku2").ToString = "" OrElse dView(0).Item("Koumoku2").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目2").Value = "○"
                End If

                '項目３
                If dView(0).Item("Koumoku3").ToString = "" OrElse dView(0).Item("Koumoku3").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目3").Value = "○"
                End If

                '項目４
                If dView(0).Item("Koumoku4").ToString = "" OrElse dView(0).Item("Koumoku4").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目4").Value = "○"
                End If

                '項目５
                If dView(0).Item("Koumoku5").ToString = "" OrElse dView(0).Item("Koumoku5").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目5").Value = "○"
                End If
                '項目６
                If dView(0).Item("Koumoku6").ToString = "" OrElse dView(0).Item("Koumoku6").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目6").Value = "○"
                End If
                '項目７
                If dView(0).Item("Koumoku7").ToString = "" OrElse dView(0).Item("Koumoku7").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目7").Value = "○"
                End If
                '項目８
                If dView(0).Item("Koumoku8").ToString = "" OrElse dView(0).Item("Koumoku8").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目8").Value = "○"
                End If
                '項目９
                If dView(0).Item("Koumoku9").ToString = "" OrElse dView(0).Item("Koumoku9").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目9").Value = "○"
                End If
                '項目１０
                If dView(0).Item("Koumoku10").ToString = "" OrElse dView(0).Item("Koumoku10").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目10").Value = "○"
                End If
                '項目１１
                If dView(0).Item("Koumoku11").ToString = "" OrElse dView(0).Item("Koumoku11").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目11").Value = "○"
                End If
                '項目１２
                If dView(0).Item("Koumoku12").ToString = "" OrElse dView(0).Item("Koumoku12").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目12").Value = "○"
                End If
                '項目１３
                If dView(0).Item("Koumoku13").ToString = "" OrElse dView(0).Item("Koumoku13").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目13").Value = "○"
                End If
                '項目１４
                If dView(0).Item("Koumoku14").ToString = "" OrElse dView(0).Item("Koumoku14").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目14").Value = "○"
                End If
                '項目１５
                If dView(0).Item("Koumoku15").ToString = "" OrElse dView(0).Item("Koumoku15").ToString.ToLower = "false" Then
                Else
                    .Cell("**項目15").Value = "○"
                End If

                '05/08/30：備考の追加
                '備考１
                If dView(0).Item("Bikou1").ToString <> "" Then
                    ' Remarks are checked before Trim, so text of only spaces still writes an
                    ' empty value to its cell.
                    .Cell("**備考1").Value = Trim(dView(0).Item("Bikou1").ToString)
                End If
                '備考２
                If dView(0).Item("Bikou2").ToString <> "" Then
                    .Cell("**備考2").Value = Trim(dView(0).Item("Bikou2").ToString)
                End If
                '備考３
                If dView(0).Item("Bikou3").ToString <> "" Then
                    .Cell("**備考3").Value = Trim(dView(0).Item("Bikou3").ToString)
                End If

                '備考４
                If dView(0).Item("Bikou4").ToString <> "" Then
                    .Cell("**備考4").Value = Trim(dView(0).Item("Bikou4").ToString)
                End If
                '備考５
                If dView(0).Item("Bikou5").ToString <> "" Then
                    .Cell("**備考5").Value = Trim(dView(0).Item("Bikou5").ToString)
                End If

                '文字４（廃止）
                If dView(0).Item("Renmei4").ToString <> "" Then
                    ' Renmei4 is copied to the 文字4 cell under the same non-empty-then-trim rule as
                    ' the remarks.
                    .Cell("**文字4").Value = Trim(dView(0).Item("Renmei4").ToString)
                End If

                '追加資料
                If dView(0).Item("Memo1").ToString <> "" Then
                    ' The three memo columns are written trimmed, each only when its raw text is
                    ' not empty.
                    .Cell("**メモ1").Value = Trim(dView(0).Item("Memo1").ToString)
                End If

                If dView(0).Item("Memo2").ToString <> "" Then
                    .Cell("**メモ2").Value = Trim(dView(0).Item("Memo2").ToString)
                End If

                If dView(0).Item("Memo3").ToString <> "" Then
                    .Cell("**メモ3").Value = Trim(dView(0).Item("Memo3").ToString)
                End If

            End With
            ' Reached only when every cell write and parse above succeeded, so False marks a
            ' complete fill.
            InitWrite_VB_Reports6 = False
        Catch oExcept As Exception
            ' Shows the exception message and then returns True. Cells already written stay
            ' written.
            MessageBox.Show(oExcept.Message, "値の設定_VBReports6(家別過去帳)", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            InitWrite_VB_Reports6 = True
        End Try
        ' Returns the flag held in the function-name variable.
        Return InitWrite_VB_Reports6
    End Function


    '---------------------------------------------------------------------------------
    '  機能       : VBReports5 帳票エラートラップ用（帳票出力：名簿情報/一覧・短冊）                                             
    '  返り値     : True  --->  エラー
    '               False --->  正常終了
    '  機能説明   : <引数>
    '               ctrlXlsReportCtrl   エクセルコントロール
    '               dView               レコード
    '---------------------------------------------------------------------------------
    Public Shared Function InitWrite_Believer_PastBook_List_And_Strip_VB_Reports5(ByVal ctrlXlsReportCtrl As VBReport.XlsReportCtrl.XlsReportCtrl, ByVal dView As System.Data.DataView, ByVal Original_HouseNo As String, ByVal Number_Of_Lines As Long) As Boolean
        '------------------------
        '   ローカル変数定義
        '------------------------
        Dim strMemberName As String          '氏名
        ' Fills one line of a list or strip sheet from dView(0). Number_Of_Lines is appended to
        ' each line-specific cell name, so with Number_Of_Lines = 3 the house number goes to
        ' **家番号3 and the name to **世帯主名3. Only contact and address data are written, and there are
        ' no dates or fees.
        Dim strMemberNameKana As String      '氏名のカナバージョン
        Dim strAddress1 As String = ""    '住所の上段
        Dim strAddress2 As String = ""    '住所の下段


        Try
            With ctrlXlsReportCtrl

                '家番号
                'それぞれのセル名には行番号を加える
                .Cell("**家番号" & Number_Of_Lines).Value = dView(0).Item("HouseNo").ToString()

                '世帯主名
                strMemberName = ""
                strMemberNameKana = ""

                ' Same name assembly as the past-book fill: family and given name joined by a
                ' full-width space only when both are present.
                If dView(0).Item("FamilyName").ToString <> "" Then
                    strMemberName = dView(0).Item("FamilyName").ToString
                End If
                If dView(0).Item("Name").ToString <> "" Then
                    If strMemberName = "" Then
                        strMemberName = dView(0).Item("Name").ToString
                    Else
                        strMemberName = strMemberName & "　" & dView(0).Item("Name").ToString
                    End If
                End If

                If dView(0).Item("FamilyNameKana").ToString <> "" Then
                    strMemberNameKana = dView(0).Item("FamilyNameKana").ToString
                End If
                If dView(0).Item("NameKana").ToString <> "" Then
                    If strMemberNameKana = "" Then
                        strMemberNameKana = dView(0).Item("NameKana").ToString
                    Else
                        strMemberNameKana = strMemberNameKana & " " & dView(0).Item("NameKana").ToString
                    End If
                End If

                '世帯主名
                If Trim(strMemberName) = "" Then
                Else
                    ' The name is written plain into the 世帯主名 cell and with 様 appended into the 家名
                    ' cell of the same line number.
                    .Cell("**世帯主名" & Number_Of_Lines).Value = strMemberName
                    .Cell("**家名" & Number_Of_Lines).Value = strMemberName & "様"
                End If

                '世帯主名カナ
                If strMemberNameKana = "" Then
                Else
                    ' This list fill writes only the katakana reading. There is no hiragana cell
                    ' here.
                    .Cell("**世帯主名カナ" & Number_Of_Lines).Value = StrConv(StrConv(strMemberNameKana, VbStrConv.Wide), VbStrConv.Katakana)
                End If


                '郵便番号１
                If Trim(dView(0).Item("PostalCode").ToString) = "" Then
                Else
                    ' The Long line number turns into text through &, so a value of 12 addresses
                    ' **郵便番号12.
                    .Cell("**郵便番号" & Number_Of_Lines).Value = Trim(dView(0).Item("PostalCode").ToString)
                End If

                '携帯番号１
                If Trim(dView(0).Item("PTelephone").ToString) = "" Then
                Else
                    .Cell("**携帯番号" & Number_Of_Lines).Value = Trim(dView(0).Item("PTelephone").ToString)
                End If
                'Fax１
                If Trim(dView(0).Item("Fax").ToString) = "" Then
                Else
                    .Cell("**FAX" & Number_Of_Lines).Value = Trim(dView(0).Item("Fax").ToString)
                End If

                ' Clears the converted-address holders before this row's address lines are
                ' converted, so 住所縦書き holds only this row's parts.
                strAddress1 = ""
                strAddress2 = ""

                '住所１
                If Trim(dView(0).Item("Address1").ToString) = "" Then
                Else
                    '住所1　住所上段
                    .Cell("**住所上段" & Number_Of_Lines).Value = Trim(dView(0).Item("Address1").ToString)

                    '漢数字に変換
                    strAddress1 = clsTransliteration.FormatAddressUpKanji(Trim(dView(0).Item("Address1").ToString))
                    ' The upper address line goes to the plain and vertical cells of the same line
                    ' number, and the vertical one is converted by FormatAddressUpKanji.
                    .Cell("**住所上段縦書き" & Number_Of_Lines).Value = strAddress1
                End If

                '住所1　住所下段
                If Trim(dView(0).Item("Address2").ToString) = "" Then
                Else
                    '住所1　住所下段
                    .Cell("**住所下段" & Number_Of_Lines).Value = Trim(dView(0).Item("Address2").ToString)

                    '漢数字に変換
                    strAddress2 = clsTransliteration.FormatAddressLowKanji(Trim(dView(0).Item("Address2").ToString))
                    .Cell("**住所下段縦書き" & Number_Of_Lines).Value = strAddress2
                End If

                '電話番号１
                If Trim(dView(0).Item("Telephone").ToString) = "" Then
                Else
                    .Cell("**電話番号" & Number_Of_Lines).Value = Trim(dView(0).Item("Telephone").ToString)
                    .Cell("**電話番号縦書き" & Number_Of_Lines).Value = clsTransliteration.FormatTelephoneKanji(Trim(dView(0).Item("Telephone").ToString))
                End If

                '住所1　上段＋下段（数字付き）
                If Trim(dView(0).Item("Address1").ToString) & Trim(dView(0).Item("Address2").ToString) = "" Then
                Else
                    ' The plain full address is both trimmed lines concatenated without a
                    ' separator. The cell stays untouched only when both are blank.
                    .Cell("**住所" & Number_Of_Lines).Value = Trim(dView(0).Item("Address1").ToString) & Trim(dView(0).Item("Address2").ToString)
                End If
                '住所1　上段＋下段（縦書き）
                If strAddress1 & strAddress2 = "" Then
                Else
                    ' The vertical full address concatenates the two converted parts. It is set
                    ' when either conversion produced text.
                    .Cell("**住所縦書き" & Number_Of_Lines).Value = strAddress1 & strAddress2
                End If

                '屋号
                If Trim(dView(0).Item("Yagou").ToString) = "" Then
                Else
                    .Cell("**屋号").Value = Trim(dView(0).Item("Yagou").ToString)
                End If

            End With
            ' There is no explicit Return, so the function yields the value last assigned to its
            ' name: False here, or True from the Catch.
            InitWrite_Believer_PastBook_List_And_Strip_VB_Reports5 = False
        Catch oExcept As Exception
            ' A failure on any line shows the exception text and makes the function return True,
            ' and cells already written for that line remain.
            MessageBox.Show(oExcept.Message, "値の設定_VBReports5(名簿情報/一覧・短冊)", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            InitWrite_Believer_PastBook_List_And_Strip_VB_Reports5 = True
        End Try
    End Function


    '---------------------------------------------------------------------------------
    '  機能       : VBReports6 帳票エラートラップ用（帳票出力：名簿情報/一覧・短冊）                                             
    '  返り値     : True  --->  エラー
    '               False --->  正常終了
    '  機能説明   : <引数>
    '               ctrlXlsxReportCtrl  エクセルコントロール
    '               dView               レコード
    '---------------------------------------------------------------------------------
    Public Shared Function InitWrite_Believer_PastBook_List_And_Strip_VB_Reports6(ByVal ctrlXlsxReportCtrl As VBReport6.XlsxReportCtrl, ByVal dView As System.Data.DataView, ByVal Original_HouseNo As String, ByVal Number_Of_Lines As Long) As Boolean
        '------------------------
        '   ローカル変数定義
        '------------------------
        Dim strMemberName As String          '氏名
        ' Fills one numbered line of the .xlsx list or strip sheet through
        ' VBReport6.XlsxReportCtrl, with the same cell names and the same line-number suffix rule
        ' as the .xls list fill.
        Dim strMemberNameKana As String      '氏名のカナバージョン
        Dim strAddress1 As String = ""    '住所の上段
        Dim strAddress2 As String = ""    '住所の下段

        Try
            With ctrlXlsxReportCtrl

                '家番号
                'それぞれのセル名には行番号を加える
                .Cell("**家番号" & Number_Of_Lines).Value = dView(0).Item("HouseNo").ToString()

                '世帯主名
                strMemberName = ""
                strMemberNameKana = ""

                ' Name parts are joined with a full-width space only when both are present. Kana
                ' parts are joined with a half-width space, which the Wide conversion later
                ' widens.
                If dView(0).Item("FamilyName").ToString <> "" Then
                    strMemberName = dView(0).Item("FamilyName").ToString
                End If
                If dView(0).Item("Name").ToString <> "" Then
                    If strMemberName = "" Then
                        strMemberName = dView(0).Item("Name").ToString
                    Else
                        strMemberName = strMemberName & "　" & dView(0).Item("Name").ToString
                    End If
                End If

                If dView(0).Item("FamilyNameKana").ToString <> "" Then
                    strMemberNameKana = dView(0).Item("FamilyNameKana").ToString
                End If
                If dView(0).Item("NameKana").ToString <> "" Then
                    If strMemberNameKana = "" Then
                        strMemberNameKana = dView(0).Item("NameKana").ToString
                    Else
                        strMemberNameKana = strMemberNameKana & " " & dView(0).Item("NameKana").ToString
                    End If
                End If

                '世帯主名
                If Trim(strMemberName) = "" Then
                Else
                    ' The name cells carry the line suffix. Number_Of_Lines = 1 writes **世帯主名1 and
                    ' **家名1, and the latter gets 様 appended.
                    .Cell("**世帯主名" & Number_Of_Lines).Value = strMemberName
                    .Cell("**家名" & Number_Of_Lines).Value = strMemberName & "様"
                End If

                '世帯主名カナ
                If strMemberNameKana = "" Then
                Else
                    ' The reading is widened and converted to katakana only. ﾀﾛｳ-style half-width
                    ' input comes out as full-width katakana.
                    .Cell("**世帯主名カナ" & Number_Of_Lines).Value = StrConv(StrConv(strMemberNameKana, VbStrConv.Wide), VbStrConv.Katakana)
                End If


                '郵便番号１
                If Trim(dView(0).Item("PostalCode").ToString) = "" Then
                Else
                    ' The postal code, mobile number and fax are trimmed and written to the cells
                    ' for this line, each only when not blank.
                    .Cell("**郵便番号" & Number_Of_Lines).Value = Trim(dView(0).Item("PostalCode").ToString)
                End If

                '携帯番号１
                If Trim(dView(0).Item("PTelephone").ToString) = "" Then
                Else
                    .Cell("**携帯番号" & Number_Of_Lines).Value = Trim(dView(0).Item("PTelephone").ToString)
                End If
                'Fax１
                If Trim(dView(0).Item("Fax").ToString) = "" Then
                Else
                    .Cell("**FAX" & Number_Of_Lines).Value = Trim(dView(0).Item("Fax").ToString)
                End If

                ' The converted-address holders are reset so that the combined vertical address
                ' depends only on the lines converted below.
                strAddress1 = ""
                strAddress2 = ""

                '住所１
                If Trim(dView(0).Item("Address1").ToString) = "" Then
                Else
                    '住所1　住所上段
                    .Cell("**住所上段" & Number_Of_Lines).Value = Trim(dView(0).Item("Address1").ToString)

                    '漢数字に変換
                    strAddress1 = clsTransliteration.FormatAddressUpKanji(Trim(dView(0).Item("Address1").ToString))
                    ' The converted upper line fills the vertical cell for this line. The lower
                    ' line is handled the same way with FormatAddressLowKanji.
                    .Cell("**住所上段縦書き" & Number_Of_Lines).Value = strAddress1
                End If

                '住所1　住所下段
                If Trim(dView(0).Item("Address2").ToString) = "" Then
                Else
                    '住所1　住所下段
                    .Cell("**住所下段" & Number_Of_Lines).Value = Trim(dView(0).Item("Address2").ToString)

                    '漢数字に変換
                    strAddress2 = clsTransliteration.FormatAddressLowKanji(Trim(dView(0).Item("Address2").ToString))
                    .Cell("**住所下段縦書き" & Number_Of_Lines).Value = strAddress2
                End If

                '電話番号１
                If Trim(dView(0).Item("Telephone").ToString) = "" Then
                Else
                    .Cell("**電話番号" & Number_Of_Lines).Value = Trim(dView(0).Item("Telephone").ToString)
                    .Cell("**電話番号縦書き" & Number_Of_Lines).Value = clsTransliteration.FormatTelephoneKanji(Trim(dView(0).Item("Telephone").ToString))
                End If

                '住所1　上段＋下段（数字付き）
                If Trim(dView(0).Item("Address1").ToString) & Trim(dView(0).Item("Address2").ToString) = "" Then
                Else
                    ' The horizontal full address joins the trimmed upper and lower lines
                    ' directly, with no space between them.
                    .Cell("**住所" & Number_Of_Lines).Value = Trim(dView(0).Item("Address1").ToString) & Trim(dView(0).Item("Address2").ToString)
                End If
                '住所1　上段＋下段（縦書き）
                If strAddress1 & strAddress2 = "" Then
                Else
                    ' The vertical full address is written when at least one converted line is
                    ' non-empty.
                    .Cell("**住所縦書き" & Number_Of_Lines).Value = strAddress1 & strAddress2
                End If

                '屋号
                If Trim(dView(0).Item("Yagou").ToString) = "" Then
                Else
                    .Cell("**屋号").Value = Trim(dView(0).Item("Yagou").ToString)
                End If

            End With
            ' Reached only after all writes succeed. The function-name variable holds False, and
            ' that value is returned.
            InitWrite_Believer_PastBook_List_And_Strip_VB_Reports6 = False
        Catch oExcept As Exception
            MessageBox.Show(oExcept.Message, "値の設定_VBReports5(名簿情報/一覧・短冊)", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ' Marks the failure after the message box, and the function returns True through its
            ' name variable.
            InitWrite_Believer_PastBook_List_And_Strip_VB_Reports6 = True
        End Try
    End Function
End Class
