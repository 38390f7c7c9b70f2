''' <summary>
''' Fills a certificate report with one page per row of the Genzai table, read from an XML file. Two
''' near-identical Shared functions do this, one for a VBReport XlsReportCtrl and one for a
''' VBReport6 XlsxReportCtrl. Each loads a DataSet and walks its rows through a DataView, opening a
''' page, writing trimmed fields and derived text into cells named by ** tags, then moving to the
''' next page. Era names come from MasterYear queries through CommandDataSet.FormInitSelectData, the
''' household head's kana name comes from a Believer query, and kanji or vertical forms come from
''' clsTransliteration helpers. Both return False when every row was written and True on failure,
''' and they dispose the DataSet before each return.
''' </summary>
Public Class GenzaiManager
  ''' <summary>
  ''' Returns False after every Genzai row has been written as its own page. Returns True if the XML
  ''' file cannot be read, with no message, or if any later step throws, with the exception text in
  ''' a message box. Cells whose source field is blank are not assigned. The exceptions are the
  ''' print-date, house number, ID, birth-date part and Koumoku cells, which are assigned on every
  ''' page.
  ''' </summary>
  Public Shared Function Setting_Value_Award_Certificate_Printing_VB_Reports5(ByVal ctrlXlsReportCtrl As VBReport.XlsReportCtrl.XlsReportCtrl) As Boolean
    ' Created up front so the Dispose in the Finally block always has an object, even if building
    ' the real view throws.
    Dim vwData As New DataView
    Dim dstData As New DataSet
    '==========================================================================
    Dim strReqEraName As String = ""
    Dim strReqEraNameOneNum As String = ""
    Dim strReqEraNameTwoNum As String = ""
    Dim strMonth As String = ""
    Dim strDay As String = ""
    '==========================================================================
    Dim strDataFullFileName As String
    '==========================================================================
    Dim strSetainushiKana As String = ""
    ' Holds the parsed HouseNo. It is set only when TryParse succeeds, and it is used in the
    ' Believer query only then.
    Dim lngHouseNo As Long
    '==========================================================================
    Dim strAddressUpKanji As String = ""                                                         'V0.0.4
    Dim strAddressLowKanji As String = ""                                                        'V0.0.4
    '==========================================================================
    Dim strWareki As String = ""           '[V0.0.2]
    Dim strJapanYear As String = ""        '[V0.0.2]
    Dim strJapanYearKan As String = ""     '[V0.0.2]
    Dim strBirthTuki As String = ""        '[V0.0.2]
    Dim strBirthTukiKan As String = ""     '[V0.0.2]
    Dim strBirthHi As String = ""          '[V0.0.2]
    Dim strBirthHiKan As String = ""       '[V0.0.2]
    '==========================================================================
    Dim dtmChangeDate As System.DateTime
    '==========================================================================
    Dim strWarekiSeizenKaimyouDetaOrg As String = ""
    Dim strWarekiSeizenKaimyouDetaOneNum As String = ""
    Dim strWarekiSeizenKaimyouDetaTwoNum As String = ""
    Dim strWarekiSeizenKaimyouDetaMonth As String = ""
    Dim strWarekiSeizenKaimyouDetaDay As String = ""
    ' Loads the report data from a fixed XML path. A missing or malformed file ends the method
    ' here with True, before any page is started and without telling the user.
    Try
      '###01 -DEBUG
      strDataFullFileName = "c:\caltario\bin\reports\GenzaiPrint.xml"
      '###01 -DEBUG
      dstData.ReadXml(strDataFullFileName)
    Catch exExecption As Exception
      ' The DataSet is disposed here because this early return happens before the second Try, so
      ' its Finally block never runs.
      dstData.Dispose()
      Return True
    End Try
    Try
      ' Empty filter and sort strings together with CurrentRows keep every non-deleted row in the
      ' table's own order.
      vwData = New DataView(dstData.Tables("Genzai"), _
      "", "", DataViewRowState.CurrentRows)
      ' Each row becomes one page. The loop body pairs .Page.Start(1) at the top with
      ' .Page.Next(True) at the bottom, so any code added in between must not skip the Next call.
      For Each drowTarget As System.Data.DataRowView In vwData
        With ctrlXlsReportCtrl
          '==========================================================================
          '作成処理部
          .Page.Start(1) '１ページ目
          '==========================================================================
          strReqEraName = ""
          strReqEraNameOneNum = ""
          strReqEraNameTwoNum = ""
          strMonth = ""
          strDay = ""
          Try
            ' Looks up the era name for today by using the Gregorian year number as the MasterYear
            ' Code. The query runs again for every row.
            strReqEraName = CommandDataSet.FormInitSelectData( _
             "SELECT Name FROM MasterYear WHERE Code=" & System.DateTime.Now.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
          Catch ex As Exception
          End Try

          ' The numeric year is built from the first two characters of the era text plus the
          ' VarKanjiConversion result. Left returns shorter text whole and returns an empty string
          ' for empty text.
          strReqEraNameOneNum = Left(strReqEraName, 2)
          strReqEraNameTwoNum = clsTransliteration.VarKanjiConversion(strReqEraName)                                  'V0.0.5

          ' Today's month and day go through Num2Kanji for the kanji print date. The numeric cell
          ' below uses Now.Month and Now.Day directly.
          strMonth = clsTransliteration.Num2Kanji(System.DateTime.Now.Month.ToString)
          strDay = clsTransliteration.Num2Kanji(System.DateTime.Now.Day.ToString)                                      'V0.0.5
          ' The kanji print date adds no 年 after the era text, so any year wording in this cell
          ' comes from the MasterYear Name itself. The numeric cell adds 年 explicitly.
          .Cell("**印刷日").Value = strReqEraName & strMonth & "月" & strDay & "日"
          .Cell("**印刷日和暦数字").Value = strReqEraNameOneNum & strReqEraNameTwoNum & "年" & _
                  System.DateTime.Now.Month.ToString & "月" & System.DateTime.Now.Day.ToString & "日"        '[V0.0.7]
          '==========================================================================
          .Cell("**家番号").Value = drowTarget.Row("HouseNo").ToString
          strSetainushiKana = ""
          Try
            ' Only a value that parses as a whole number reaches the Believer query, and the
            ' parsed number, not the raw text, goes into the SQL. An empty or non-numeric HouseNo
            ' leaves the head-of-household kana empty. A query exception is swallowed with the
            ' same result.
            If Long.TryParse(drowTarget.Row("HouseNo").ToString, lngHouseNo) Then
              strSetainushiKana = CommandDataSet.FormInitSelectData( _
              "SELECT FamilyNameKana+' '+NameKana AS SetainushiKana FROM Believer WHERE HouseNo=" & _
               lngHouseNo.ToString & "", "Believer", "SetainushiKana", "Believer")
            End If
          Catch ex As Exception

          End Try
          '世帯主
          If Trim(drowTarget.Row("Setainushi").ToString) <> "" Then
            ' The plain name and the honorific form are set only when Setainushi has non-space
            ' text. The honorific form appends 様 to the trimmed name.
            .Cell("**世帯主名").Value = Trim(drowTarget.Row("Setainushi").ToString)
            .Cell("**世帯主名敬称付き").Value = Trim(drowTarget.Row("Setainushi").ToString) & "様"               '[V0.0.7]
          End If
          '世帯主かな
          If Trim(strSetainushiKana) <> "" Then
            ' StrConv Wide first turns half-width characters, including the half-width space
            ' joined in by the query, into full-width ones. Katakana or Hiragana then converts the
            ' kana, with 0 passed as the locale ID.
            .Cell("**世帯主名カナ").Value = StrConv(StrConv(Trim(strSetainushiKana), VbStrConv.Wide, 0), VbStrConv.Katakana, 0)      'V당해크레임20080812
            .Cell("**世帯主名かな").Value = StrConv(StrConv(Trim(strSetainushiKana), VbStrConv.Wide, 0), VbStrConv.Hiragana, 0)    'V당해크레임20080812
          End If
          '郵便番号
          If Trim(drowTarget.Row("PostalCode").ToString) <> "" Then
            ' The postal code is tested after trimming but written untrimmed.
            .Cell("**郵便番号").Value = drowTarget.Row("PostalCode").ToString
          End If
          '住所の上下連結処理部 [V0.0.2]-->                                                                               'V0.0.4
          strAddressUpKanji = "" : strAddressLowKanji = ""
          ' For the upper address line, the trimmed text goes to the horizontal cell and the
          ' FormatAddressUpKanji result goes to the vertical cell. A blank Address1 leaves both
          ' cells unassigned.
          If Trim(drowTarget.Row("Address1").ToString) <> "" Then
            strAddressUpKanji = clsTransliteration.FormatAddressUpKanji(Trim(drowTarget.Row("Address1").ToString))  '[V0.0.3]
            '住所上段
            .Cell("**住所上段").Value = Trim(drowTarget.Row("Address1").ToString)                                                       'V0.0.4
            .Cell("**住所上段縦書き").Value = strAddressUpKanji                                                                     'V0.0.2
          End If
          ' The lower line follows the same rule with Address2 and FormatAddressLowKanji. Its
          ' kanji text is kept for the combined vertical address below.
          If Trim(drowTarget.Row("Address2").ToString) <> "" Then
            strAddressLowKanji = clsTransliteration.FormatAddressLowKanji(Trim(drowTarget.Row("Address2").ToString))  '[V0.0.3]
            '住所下段
            .Cell("**住所下段").Value = Trim(drowTarget.Row("Address2").ToString)                                                       'V0.0.4
            .Cell("**住所下段縦書き").Value = strAddressLowKanji                                                              'V0.0.2
          End If
          '電話番号
          If Trim(drowTarget.Row("Telephone").ToString) <> "" Then
            .Cell("**電話番号").Value = Trim(drowTarget.Row("Telephone").ToString)
            ' The trimmed telephone number goes both to a horizontal cell and, through
            ' FormatTelephoneKanji, to a vertical one.
            .Cell("**電話番号縦書き").Value = clsTransliteration.FormatTelephoneKanji(Trim(drowTarget.Row("Telephone").ToString))           '[V0.0.7]
          End If
          '住所
          If Trim(drowTarget.Row("Address1").ToString) & Trim(drowTarget.Row("Address2").ToString) <> "" Then    'V0.0.4
            ' The combined address is written when either part has text. The vertical form joins
            ' the two kanji strings built above, so if Address1 is filled and Address2 is blank,
            ' it is just the upper line's vertical form.
            .Cell("**住所").Value = Trim(drowTarget.Row("Address1").ToString) & Trim(drowTarget.Row("Address2").ToString)                'V0.0.4
            .Cell("**住所縦書き").Value = strAddressUpKanji & strAddressLowKanji                                                        'V0.0.2  [V0.0.7]
          End If
          '携帯番号
          If Trim(drowTarget.Row("PTelephone").ToString) <> "" Then
            ' The mobile number is written untrimmed once its trimmed form is non-empty.
            .Cell("**携帯番号").Value = drowTarget.Row("PTelephone").ToString
          End If
          '地区名                                          'V0.0.9 ADD 2009/10/12
          If Trim(drowTarget.Row("SectionName").ToString) <> "" Then
            .Cell("**地区名").Value = Trim(drowTarget.Row("SectionName").ToString)
          End If                                          'V0.0.9 ADD 2009/10/12
          '役職１
          If Trim(drowTarget.Row("Yakushoku1").ToString) <> "" Then                 'V0.0.8
            ' Each of the three position fields maps to its own numbered cell independently. A
            ' blank field leaves only its own cell unassigned.
            .Cell("**役職1").Value = Trim(drowTarget.Row("Yakushoku1").ToString)    'V0.0.8
          End If                                                                    'V0.0.8
          '役職２
          If Trim(drowTarget.Row("Yakushoku2").ToString) <> "" Then                 'V0.0.8
            .Cell("**役職2").Value = Trim(drowTarget.Row("Yakushoku2").ToString)    'V0.0.8
          End If                                                                    'V0.0.8
          '役職３
          If Trim(drowTarget.Row("Yakushoku3").ToString) <> "" Then                 'V0.0.8
            .Cell("**役職3").Value = Trim(drowTarget.Row("Yakushoku3").ToString)    'V0.0.8
          End If                                                                    'V0.0.8
          '通番
          .Cell("**通番").Value = drowTarget.Row("ID").ToString
          '氏名
          If Trim(drowTarget.Row("FamilyName").ToString & _
            drowTarget.Row("Name").ToString) <> "" Then
            ' The test trims the joined family and given names, but the cells use the untrimmed
            ' parts with a full-width space between them. So an empty FamilyName with Name X gives
            ' a leading full-width space before X.
            .Cell("**氏名").Value = drowTarget.Row("FamilyName").ToString & "　" & drowTarget.Row("Name").ToString
            .Cell("**氏名敬称付き").Value = drowTarget.Row("FamilyName").ToString & "　" & drowTarget.Row("Name").ToString & "様"       '[V0.0.7]
          End If
          '氏名かな
          If Trim(drowTarget.Row("FamilyNameKana").ToString & _
           drowTarget.Row("NameKana").ToString) <> "" Then
          ' The kana name joins the untrimmed parts with a half-width space, which the Wide
          ' conversion makes full-width before the kana conversion. When both parts are blank,
          ' neither kana cell is assigned.
          .Cell("**氏名カナ").Value = StrConv( _
                                       StrConv(drowTarget.Row("FamilyNameKana").ToString & " " & _
                                       drowTarget.Row("NameKana").ToString, VbStrConv.Wide, 0), VbStrConv.Katakana, 0) 'V당해クレーム20080812
          .Cell("**氏名かな").Value = StrConv( _
                                       StrConv(drowTarget.Row("FamilyNameKana").ToString & " " & _
                                       drowTarget.Row("NameKana").ToString, VbStrConv.Wide, 0), VbStrConv.Hiragana, 0) 'V당해クレーム20080812
          End If
          '続柄
          If Trim(drowTarget.Row("Zokugara").ToString) <> "" Then
            ' Full-width spaces inside the relationship text are removed after the trim, so the
            ' written value contains none.
            .Cell("**続柄").Value = Replace(Trim(drowTarget.Row("Zokugara").ToString), "　", "")
          End If
          '性別
          If Trim(drowTarget.Row("Seibetsu").ToString) <> "" Then                      'V0.0.8
            .Cell("**性別").Value = Trim(drowTarget.Row("Seibetsu").ToString)                  'V0.0.8
          End If
          '#####誕生日和暦に変換（STRAT)   [V0.0.2]-->
          strJapanYearKan = "" : strBirthTukiKan = "" : strBirthHiKan = ""
          ' All birth-date parts are cleared before each row, so values from the previous row
          ' cannot carry over when a field here is 0 or empty.
          strWareki = "" : strJapanYear = "" : strBirthTuki = "" : strBirthHi = ""
          strWareki = Trim(drowTarget.Row("Wareki").ToString)       '[V0.0.2]
          ' A JapanYear of empty text or 0 counts as no year: both the number and the kanji year
          ' stay empty. Any other text is kept raw and also passed through Num2Kanji.
          If drowTarget.Row("JapanYear").ToString <> "" AndAlso drowTarget.Row("JapanYear").ToString <> "0" Then
            strJapanYear = drowTarget.Row("JapanYear").ToString       '[V0.0.2]
            strJapanYearKan = clsTransliteration.Num2Kanji(strJapanYear)        '[V0.0.2]
            ' When the kanji year comes back as 一, it is replaced by 元, so the first year of an
            ' era prints as 元年. The Reports6 function below has no such replacement.
            If strJapanYearKan = "一" Then
              strJapanYearKan = "元"
            End If
          End If
          ' Month and day follow the same rule as the year. Empty text or 0 leaves both forms
          ' empty; otherwise the raw text and its Num2Kanji form are kept.
          If drowTarget.Row("BirthTuki").ToString <> "" AndAlso drowTarget.Row("BirthTuki").ToString <> "0" Then
            strBirthTuki = drowTarget.Row("BirthTuki").ToString          '[V0.0.2]
            strBirthTukiKan = clsTransliteration.Num2Kanji(strBirthTuki)        '[V0.0.2]
          End If
          If drowTarget.Row("BirthHi").ToString <> "" AndAlso drowTarget.Row("BirthHi").ToString <> "0" Then
            strBirthHi = drowTarget.Row("BirthHi").ToString         '[V0.0.2]
            strBirthHiKan = clsTransliteration.Num2Kanji(strBirthHi)        '[V0.0.2]
          End If
          '<--
          '誕生日（漢字）
          If IsDate(drowTarget.Row("BirthDay").ToString) Then
            ' IsDate guards the Parse, so a malformed BirthDay leaves the cell unassigned instead
            ' of throwing. The short date pattern comes from the current culture.
            dtmChangeDate = System.DateTime.Parse(drowTarget.Row("BirthDay").ToString)
            .Cell("**誕生日").Value = dtmChangeDate.ToShortDateString
          End If
          '年月日
          .Cell("**誕生日漢数字").Value = strWareki & strJapanYearKan & "年" & strBirthTukiKan & "月" & strBirthHiKan & "日"          '[V0.0.2]
          ' The combined birth-date cells are written on every page, even with empty parts. For
          ' example, Wareki blank, JapanYear 12, BirthTuki 0 and BirthHi 7 gives 12年月7日 here, and
          ' the kanji cell above gets the Num2Kanji forms in the same slots.
          .Cell("**誕生日数字").Value = strWareki & strJapanYear & "年" & strBirthTuki & "月" & strBirthHi & "日"                      'V0.0.7
          ' The year-only cells carry the era prefix and 年 but no month or day. With no era and no
          ' year they hold just 年.
          .Cell("**誕生日和暦年漢字").Value = strWareki & strJapanYearKan & "年"     '[V0.0.2]
          .Cell("**誕生日和暦年数字").Value = strWareki & strJapanYear & "年"     '[V0.0.2]
          '誕生日（数字）[V0.0.2]-->
          .Cell("**誕生日西暦年").Value = IIf(drowTarget.Row("BirthNen").ToString = "0", "", drowTarget.Row("BirthNen").ToString & "年")  'V0.0.9
          ' The month and day cells get their unit suffix even when the part is empty, so a month
          ' of 0 prints as just 月. The Gregorian year cell above becomes empty only for BirthNen
          ' 0; an empty BirthNen still gives 年.
          .Cell("**誕生日月").Value = strBirthTuki & "月"
          .Cell("**誕生日日").Value = strBirthHi & "日"
          .Cell("**誕生日月数字").Value = strBirthTuki
          .Cell("**誕生日日数字").Value = strBirthHi
          .Cell("**誕生日月漢字").Value = strBirthTukiKan & "月"
          .Cell("**誕生日日漢字").Value = strBirthHiKan & "日"
          ' The bare kanji cells carry no suffix and are empty strings when the part is 0 or
          ' empty.
          .Cell("**誕生日月漢数字").Value = strBirthTukiKan
          .Cell("**誕生日日漢数字").Value = strBirthHiKan
          '<--
          '年齢  [V0.0.2]-->
          If Trim(drowTarget.Row("Nenrei").ToString) <> "" Then
            ' The age is written raw and through Num2Kanji, but only when its trimmed text is
            ' non-empty.
            .Cell("**年齢").Value = drowTarget.Row("Nenrei").ToString
            .Cell("**年齢漢字").Value = clsTransliteration.Num2Kanji(drowTarget.Row("Nenrei").ToString)
          End If
          '<--
          '干支
          If Trim(drowTarget.Row("Eto").ToString) <> "" Then                  'V0.0.8
            .Cell("**干支").Value = Trim(drowTarget.Row("Eto").ToString)          'V0.0.8
          End If
          '生前戒名法名                                                                            'V0.0.1  2008/08/11
          If Trim(drowTarget.Row("SeizenKaimyou").ToString) <> "" Then                           'V0.0.1  2008/08/11
            ' The SeizenKaimyou text is written trimmed, and only when non-blank.
            .Cell("**生前戒名法名").Value = Trim(drowTarget.Row("SeizenKaimyou").ToString)       'V0.0.1  2008/08/11
          End If                                                                                 'V0.0.1  2008/08/11
          If Trim(drowTarget.Row("SeizenKaimyouKana").ToString) <> "" Then                       'V0.0.1  2008/08/11
            ' The SeizenKaimyouKana field is trimmed, widened, and then converted to katakana and
            ' to hiragana, the same way as the household head's kana.
            .Cell("**生前戒名法名カナ").Value = StrConv( _
                                             StrConv(Trim(drowTarget.Row("SeizenKaimyouKana").ToString), VbStrConv.Wide, 0), VbStrConv.Katakana, 0)  'V0.0.1  2008/08/11 'V당해クレーム20080812
            .Cell("**生前戒名法名かな").Value = StrConv( _
                                             StrConv(Trim(drowTarget.Row("SeizenKaimyouKana").ToString), VbStrConv.Wide, 0), VbStrConv.Hiragana, 0)  'V0.0.1  2008/08/11 'V당해クレーム20080812
          End If                                                                                 'V0.0.1  2008/08/11
          '生前戒名法名受式年月日[V0.0.6]-->
          '年月日（漢字）
          dtmChangeDate = Nothing
          ' Clears the SeizenKaimyouDate pieces for every row. Setting dtmChangeDate to Nothing
          ' makes it DateTime.MinValue, but it is only read after a successful Parse below.
          strWarekiSeizenKaimyouDetaOrg = "" : strWarekiSeizenKaimyouDetaOneNum = ""
          strWarekiSeizenKaimyouDetaTwoNum = "" : strWarekiSeizenKaimyouDetaMonth = "" : strWarekiSeizenKaimyouDetaDay = ""
          ' Every SeizenKaimyouDate cell is written inside this block. A value that is not a date
          ' leaves all of them unassigned on this page.
          If IsDate(drowTarget.Row("SeizenKaimyouDate").ToString) Then
            dtmChangeDate = System.DateTime.Parse(drowTarget.Row("SeizenKaimyouDate").ToString)
            .Cell("**生前戒名法名受式年月日").Value = dtmChangeDate.ToShortDateString
            '************************************************'V0.0.8
            'V0.0.2 年月日（漢字)の([年]が両方とも翻訳されるように変更）                    'V0.0.2
            '	  [年月日（漢字）]の(月日が [日]→[月]　∧　[日])                            'V0.0.2
            '[年月日（数字）]の(月日が [数]→[月])                                     'V0.0.2
            Try
              ' Looks up the era text by the date's Gregorian year, then passes it with the full
              ' date to Convert_To_NewEra. If the query throws, the conversion is skipped and the
              ' era stays empty. If the conversion throws, the queried text is kept.
              strWarekiSeizenKaimyouDetaOrg = CommandDataSet.FormInitSelectData( _
               "SELECT Name FROM MasterYear WHERE Code=" & dtmChangeDate.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
              strWarekiSeizenKaimyouDetaOrg = clsTransliteration.Convert_To_NewEra(dtmChangeDate, strWarekiSeizenKaimyouDetaOrg, True)      'V0.0.3  2012/05/15
            Catch ex As Exception
            End Try
            ' Uses the same split as the print date: the first two characters of the era text plus
            ' the VarKanjiConversion result make up the numeric year.
            strWarekiSeizenKaimyouDetaOneNum = Left(strWarekiSeizenKaimyouDetaOrg, 2)
            strWarekiSeizenKaimyouDetaTwoNum = clsTransliteration.VarKanjiConversion(strWarekiSeizenKaimyouDetaOrg)                'V0.0.5
            strWarekiSeizenKaimyouDetaMonth = clsTransliteration.Num2Kanji(dtmChangeDate.Month.ToString)
            strWarekiSeizenKaimyouDetaDay = clsTransliteration.Num2Kanji(dtmChangeDate.Day.ToString)                              'V0.0.5

            ' The kanji form adds no 年 after the era text, like the print-date cell. The numeric
            ' form adds 年 and uses Arabic month and day, so month 11 and day 3 end in 年11月3日.
            .Cell("**生前戒名法名受式年月日漢字").Value = _
              strWarekiSeizenKaimyouDetaOrg & strWarekiSeizenKaimyouDetaMonth & "月" & strWarekiSeizenKaimyouDetaDay & "日"
            .Cell("**生前戒名法名受式年月日数字").Value = _
              strWarekiSeizenKaimyouDetaOneNum & strWarekiSeizenKaimyouDetaTwoNum & "年" & dtmChangeDate.Month & "月" & _
              dtmChangeDate.Day & "日"

            ' For the year-only forms, the kanji cell is the era text exactly, and the numeric
            ' cell is the two pieces plus 年.
            .Cell("**生前戒名法名受式年月日和暦年漢字").Value = strWarekiSeizenKaimyouDetaOrg
            .Cell("**生前戒名法名受式年月日和暦年数字").Value = strWarekiSeizenKaimyouDetaOneNum & _
                                                         strWarekiSeizenKaimyouDetaTwoNum & "年"
            '年月日（数字）
            .Cell("**生前戒名法名受式年月日西暦年").Value = dtmChangeDate.Year.ToString & "年"            'V0.0.1  2008/08/11
            ' The Gregorian numeric parts come straight from the parsed date, so they are filled
            ' even when the era lookup failed.
            .Cell("**生前戒名法名受式年月日月").Value = dtmChangeDate.Month.ToString & "月"            'V0.0.1  2008/08/11
            .Cell("**生前戒名法名受式年月日日").Value = dtmChangeDate.Day.ToString & "日"              'V0.0.1  2008/08/11
            .Cell("**生前戒名法名受式年月日月数字").Value = dtmChangeDate.Month.ToString                          'V0.0.6
            .Cell("**生前戒名法名受式年月日日数字").Value = dtmChangeDate.Day.ToString                            'V0.0.6

            ' The kanji month and day reuse the Num2Kanji results computed above, with and without
            ' the unit suffix.
            .Cell("**生前戒名法名受式年月日月漢字").Value = strWarekiSeizenKaimyouDetaMonth & "月"         'V0.0.6
            .Cell("**生前戒名法名受式年月日日漢字").Value = strWarekiSeizenKaimyouDetaDay & "日"         'V0.0.6
            .Cell("**生前戒名法名受式年月日月漢数字").Value = strWarekiSeizenKaimyouDetaMonth            'V0.0.6
            .Cell("**生前戒名法名受式年月日日漢数字").Value = strWarekiSeizenKaimyouDetaDay           'V0.0.6
          End If
          '生前戒名法名受式年月日[V0.0.6]<--
          '檀家番号                  'V0.0.3  2008/08/04
          If Trim(drowTarget.Row("DankaNo").ToString) <> "" Then                    'V0.0.3  2008/08/04
            ' The DankaNo is written trimmed, and only when non-blank.
            .Cell("**檀家番号").Value = Trim(drowTarget.Row("DankaNo").ToString)        'V0.0.3  2008/08/04
          End If
          '項目１～９  V0.0.8　＊最後${}で出力項目に当該データが【無い場合】、その}前が半角スペースとなる（ＴａｇＣｈｅｃｋ）
          .Cell("**項目1").Value = IIf(drowTarget.Row("Koumoku1").ToString.ToLower = "true", "○", "")
          ' Like Koumoku1 above, each flag prints ○ only when its text, lowercased, is exactly
          ' true. So True or TRUE count, but 1, yes or an empty value give an empty string.
          .Cell("**項目2").Value = IIf(drowTarget.Row("Koumoku2").ToString.ToLower = "true", "○", "")
          .Cell("**項目3").Value = IIf(drowTarget.Row("Koumoku3").ToString.ToLower = "true", "○", "")
          .Cell("**項目4").Value = IIf(drowTarget.Row("Koumoku4").ToString.ToLower = "true", "○", "")
          .Cell("**項目5").Value = IIf(drowTarget.Row("Koumoku5").ToString.ToLower = "true", "○", "")
          .Cell("**項目6").Value = IIf(drowTarget.Row("Koumoku6").ToString.ToLower = "true", "○", "")
          .Cell("**項目7").Value = IIf(drowTarget.Row("Koumoku7").ToString.ToLower = "true", "○", "")
          .Cell("**項目8").Value = IIf(drowTarget.Row("Koumoku8").ToString.ToLower = "true", "○", "")
          .Cell("**項目9").Value = IIf(drowTarget.Row("Koumoku9").ToString.ToLower = "true", "○", "")

          '備考１、２  V0.0.10
          If Trim(drowTarget.Row("Bikou1").ToString) <> "" Then                    'V0.0.10
            ' The two remark fields are written trimmed, each only when non-blank.
            .Cell("**備考1").Value = Trim(drowTarget.Row("Bikou1").ToString)        'V0.0.10
          End If
          If Trim(drowTarget.Row("Bikou2").ToString) <> "" Then                    'V0.0.10
            .Cell("**備考2").Value = Trim(drowTarget.Row("Bikou2").ToString)        'V0.0.10
          End If
          ' Ends this row's page. It must stay the last call in the With block so that every cell
          ' above belongs to this row's page.
          .Page.Next(True)
        End With
      Next
      '縦書帳票時は、開始ページを右に表示
      ctrlXlsReportCtrl.Page.Attr.Center = VBReport.XlsReportCtrl.xlPageCenter.xlCenterRight
      ' Reached only after every row has been written; False tells the caller the fill succeeded.
      Return False
    Catch ex As Exception
      ' Any exception thrown inside the loop is shown with a title that names the VBReports5
      ' certificate print, and True is returned.
      MessageBox.Show(ex.Message, "値の設定_VBReports5(授与証印刷)", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Return True
    Finally
      ' Runs on both the success return and the error return, releasing the DataView and the
      ' DataSet.
      vwData.Dispose()
      dstData.Dispose()
    End Try
  End Function


  ''' <summary>
  ''' Performs the same page-per-row fill as the Reports5 function, but drives a VBReport6
  ''' XlsxReportCtrl, with the same return convention: False on success, True on a read failure or
  ''' exception. Two details differ: the PostalCode test is not trimmed, and a kanji birth year of 一
  ''' is not replaced.
  ''' </summary>
  Public Shared Function Setting_Value_Award_Certificate_Printing_VB_Reports6(ByVal ctrlXlsxReportCtrl As VBReport6.XlsxReportCtrl) As Boolean
    ' Created up front so the Dispose in the Finally block always has an object, even if building
    ' the real view throws.
    Dim vwData As New DataView
    Dim dstData As New DataSet
    '==========================================================================
    Dim strReqEraName As String = ""
    Dim strReqEraNameOneNum As String = ""
    Dim strReqEraNameTwoNum As String = ""
    Dim strMonth As String = ""
    Dim strDay As String = ""
    '==========================================================================
    Dim strDataFullFileName As String
    '==========================================================================
    Dim strSetainushiKana As String = ""
    Dim lngHouseNo As Long
    '==========================================================================
    Dim strAddressUpKanji As String = ""                                                         'V0.0.4
    Dim strAddressLowKanji As String = ""                                                        'V0.0.4
    '==========================================================================
    Dim strWareki As String = ""           '[V0.0.2]
    Dim strJapanYear As String = ""        '[V0.0.2]
    Dim strJapanYearKan As String = ""     '[V0.0.2]
    Dim strBirthTuki As String = ""        '[V0.0.2]
    Dim strBirthTukiKan As String = ""     '[V0.0.2]
    Dim strBirthHi As String = ""          '[V0.0.2]
    Dim strBirthHiKan As String = ""       '[V0.0.2]
    '==========================================================================
    Dim dtmChangeDate As System.DateTime
    '==========================================================================
    Dim strWarekiSeizenKaimyouDetaOrg As String = ""
    Dim strWarekiSeizenKaimyouDetaOneNum As String = ""
    Dim strWarekiSeizenKaimyouDetaTwoNum As String = ""
    Dim strWarekiSeizenKaimyouDetaMonth As String = ""
    Dim strWarekiSeizenKaimyouDetaDay As String = ""
    ' Reads the fixed-path XML. On failure it returns True without a message, after disposing the
    ' DataSet, because the later Finally block is not reached.
    Try
      '###01 -DEBUG
      strDataFullFileName = "c:\caltario\bin\reports\GenzaiPrint.xml"
      '###01 -DEBUG
      dstData.ReadXml(strDataFullFileName)
    Catch exExecption As Exception
      ' Explicit disposal is needed because this return comes before the second Try.
      dstData.Dispose()
      Return True
    End Try
    Try
      ' Empty filter and sort strings with CurrentRows keep every non-deleted row in table order.
      vwData = New DataView(dstData.Tables("Genzai"), _
      "", "", DataViewRowState.CurrentRows)
      ' One page per row, opened by .Page.Start(1) and advanced by .Page.Next(True) at the end of
      ' the body.
      For Each drowTarget As System.Data.DataRowView In vwData
        With ctrlXlsxReportCtrl

          '==========================================================================
          '作成処理部
          .Page.Start(1) '１ページ目
          '==========================================================================
          strReqEraName = ""
          strReqEraNameOneNum = ""
          strReqEraNameTwoNum = ""
          strMonth = ""
          strDay = ""
          Try
            ' The era for today is looked up with the Gregorian year as the MasterYear Code.
            ' Exceptions are swallowed, leaving the era empty.
            strReqEraName = CommandDataSet.FormInitSelectData( _
             "SELECT Name FROM MasterYear WHERE Code=" & System.DateTime.Now.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
          Catch ex As Exception
          End Try

          ' The first two characters of the era text, or all of it if shorter, start the numeric
          ' year, followed by the VarKanjiConversion result.
          strReqEraNameOneNum = Left(strReqEraName, 2)
          strReqEraNameTwoNum = clsTransliteration.VarKanjiConversion(strReqEraName)                                  'V0.0.5

          strMonth = clsTransliteration.Num2Kanji(System.DateTime.Now.Month.ToString)
          strDay = clsTransliteration.Num2Kanji(System.DateTime.Now.Day.ToString)                                      'V0.0.5
          ' Only the numeric print date adds 年 explicitly. The kanji form relies on the era text
          ' as returned.
          .Cell("**印刷日").Value = strReqEraName & strMonth & "月" & strDay & "日"
          .Cell("**印刷日和暦数字").Value = strReqEraNameOneNum & strReqEraNameTwoNum & "年" & _
                  System.DateTime.Now.Month.ToString & "月" & System.DateTime.Now.Day.ToString & "日"        '[V0.0.7]
          '==========================================================================
          .Cell("**家番号").Value = drowTarget.Row("HouseNo").ToString
          strSetainushiKana = ""
          Try
            ' Only a value that parses as a Long reaches the Believer query. Otherwise, or if the
            ' query throws, the kana stays empty and the kana cells are skipped.
            If Long.TryParse(drowTarget.Row("HouseNo").ToString, lngHouseNo) Then
              strSetainushiKana = CommandDataSet.FormInitSelectData( _
              "SELECT FamilyNameKana+' '+NameKana AS SetainushiKana FROM Believer WHERE HouseNo=" & _
               lngHouseNo.ToString & "", "Believer", "SetainushiKana", "Believer")
            End If
          Catch ex As Exception

          End Try
          '世帯主
          If Trim(drowTarget.Row("Setainushi").ToString) <> "" Then
            ' Set only for a non-blank Setainushi. The honorific form appends 様.
            .Cell("**世帯主名").Value = Trim(drowTarget.Row("Setainushi").ToString)
            .Cell("**世帯主名敬称付き").Value = Trim(drowTarget.Row("Setainushi").ToString) & "様"               '[V0.0.7]
          End If
          '世帯主かな
          If Trim(strSetainushiKana) <> "" Then
            ' Wide conversion first, then the kana conversion, so the half-width space from the
            ' query becomes full-width.
            .Cell("**世帯主名カナ").Value = StrConv(StrConv(Trim(strSetainushiKana), VbStrConv.Wide, 0), VbStrConv.Katakana, 0)      'V당해크레임20080812
            .Cell("**世帯主名かな").Value = StrConv(StrConv(Trim(strSetainushiKana), VbStrConv.Wide, 0), VbStrConv.Hiragana, 0)    'V당해크레임20080812
          End If
          '郵便番号
          If drowTarget.Row("PostalCode").ToString <> "" Then
            ' Here the postal code test uses the untrimmed text, so a value of only spaces is
            ' still written to the cell.
            .Cell("**郵便番号").Value = drowTarget.Row("PostalCode").ToString
          End If
          '住所の上下連結処理部 [V0.0.2]-->                                                                               'V0.0.4
          strAddressUpKanji = "" : strAddressLowKanji = ""
          ' For the upper address line, the trimmed text goes to one cell and its
          ' FormatAddressUpKanji form to the vertical cell.
          If Trim(drowTarget.Row("Address1").ToString) <> "" Then
            strAddressUpKanji = clsTransliteration.FormatAddressUpKanji(Trim(drowTarget.Row("Address1").ToString))  '[V0.0.3]
            '住所上段
            .Cell("**住所上段").Value = Trim(drowTarget.Row("Address1").ToString)                                                       'V0.0.4
            .Cell("**住所上段縦書き").Value = strAddressUpKanji                                                                     'V0.0.2
          End If
          ' For the lower address line, the trimmed text goes to one cell and its
          ' FormatAddressLowKanji form to the vertical cell.
          If Trim(drowTarget.Row("Address2").ToString) <> "" Then
            strAddressLowKanji = clsTransliteration.FormatAddressLowKanji(Trim(drowTarget.Row("Address2").ToString))  '[V0.0.3]
            '住所下段
            .Cell("**住所下段").Value = Trim(drowTarget.Row("Address2").ToString)                                                       'V0.0.4
            .Cell("**住所下段縦書き").Value = strAddressLowKanji                                                              'V0.0.2
          End If
          '電話番号
          If Trim(drowTarget.Row("Telephone").ToString) <> "" Then
            ' The telephone number is written trimmed and in its FormatTelephoneKanji vertical
            ' form.
            .Cell("**電話番号").Value = Trim(drowTarget.Row("Telephone").ToString)
            .Cell("**電話番号縦書き").Value = clsTransliteration.FormatTelephoneKanji(Trim(drowTarget.Row("Telephone").ToString))           '[V0.0.7]
          End If
          '住所
          If Trim(drowTarget.Row("Address1").ToString) & Trim(drowTarget.Row("Address2").ToString) <> "" Then    'V0.0.4
            ' The combined address needs only one non-blank part. Its vertical form joins the two
            ' kanji strings, which are empty for a blank part.
            .Cell("**住所").Value = Trim(drowTarget.Row("Address1").ToString) & Trim(drowTarget.Row("Address2").ToString)                'V0.0.4
            .Cell("**住所縦書き").Value = strAddressUpKanji & strAddressLowKanji                                                        'V0.0.2  [V0.0.7]
          End If
          '携帯番号
          If Trim(drowTarget.Row("PTelephone").ToString) <> "" Then
            ' Written untrimmed once the trimmed mobile number is non-empty.
            .Cell("**携帯番号").Value = drowTarget.Row("PTelephone").ToString
          End If
          '地区名                                          'V0.0.9 ADD 2009/10/12
          If Trim(drowTarget.Row("SectionName").ToString) <> "" Then
            .Cell("**地区名").Value = Trim(drowTarget.Row("SectionName").ToString)
          End If                                          'V0.0.9 ADD 2009/10/12
          '役職１
          If Trim(drowTarget.Row("Yakushoku1").ToString) <> "" Then                 'V0.0.8
            ' The three position fields are handled independently, each into its own numbered
            ' cell.
            .Cell("**役職1").Value = Trim(drowTarget.Row("Yakushoku1").ToString)    'V0.0.8
          End If                                                                    'V0.0.8
          '役職２
          If Trim(drowTarget.Row("Yakushoku2").ToString) <> "" Then                 'V0.0.8
            .Cell("**役職2").Value = Trim(drowTarget.Row("Yakushoku2").ToString)    'V0.0.8
          End If                                                                    'V0.0.8
          '役職３
          If Trim(drowTarget.Row("Yakushoku3").ToString) <> "" Then                 'V0.0.8
            .Cell("**役職3").Value = Trim(drowTarget.Row("Yakushoku3").ToString)    'V0.0.8
          End If                                                                    'V0.0.8
          '通番
          .Cell("**通番").Value = drowTarget.Row("ID").ToString
          '氏名
          If Trim(drowTarget.Row("FamilyName").ToString & _
            drowTarget.Row("Name").ToString) <> "" Then
            ' The untrimmed family and given names are joined with a full-width space, with 様
            ' added for the honorific form.
            .Cell("**氏名").Value = drowTarget.Row("FamilyName").ToString & "　" & drowTarget.Row("Name").ToString
            .Cell("**氏名敬称付き").Value = drowTarget.Row("FamilyName").ToString & "　" & drowTarget.Row("Name").ToString & "様"       '[V0.0.7]
          End If
          '氏名かな
          If Trim(drowTarget.Row("FamilyNameKana").ToString & _
           drowTarget.Row("NameKana").ToString) <> "" Then
          ' The kana parts are joined with a half-width space, then widened and converted to
          ' katakana and to hiragana.
          .Cell("**氏名カナ").Value = StrConv( _
                                       StrConv(drowTarget.Row("FamilyNameKana").ToString & " " & _
                                       drowTarget.Row("NameKana").ToString, VbStrConv.Wide, 0), VbStrConv.Katakana, 0) 'V당해クレーム20080812
          .Cell("**氏名かな").Value = StrConv( _
                                       StrConv(drowTarget.Row("FamilyNameKana").ToString & " " & _
                                       drowTarget.Row("NameKana").ToString, VbStrConv.Wide, 0), VbStrConv.Hiragana, 0) 'V당해クレーム20080812
          End If
          '続柄
          If Trim(drowTarget.Row("Zokugara").ToString) <> "" Then
            ' Full-width spaces are stripped from the trimmed relationship text.
            .Cell("**続柄").Value = Replace(Trim(drowTarget.Row("Zokugara").ToString), "　", "")
          End If
          '性別
          If Trim(drowTarget.Row("Seibetsu").ToString) <> "" Then                      'V0.0.8
            .Cell("**性別").Value = Trim(drowTarget.Row("Seibetsu").ToString)                  'V0.0.8
          End If
          '#####誕生日和暦に変換（STRAT)   [V0.0.2]-->
          strJapanYearKan = "" : strBirthTukiKan = "" : strBirthHiKan = ""
          ' All birth-date parts are cleared for every row before being refilled.
          strWareki = "" : strJapanYear = "" : strBirthTuki = "" : strBirthHi = ""
          strWareki = Trim(drowTarget.Row("Wareki").ToString)       '[V0.0.2]
          ' Empty text or 0 leaves the year empty. There is no 一 to 元 replacement here, so year 1
          ' stays as the Num2Kanji result.
          If drowTarget.Row("JapanYear").ToString <> "" AndAlso drowTarget.Row("JapanYear").ToString <> "0" Then
            strJapanYear = drowTarget.Row("JapanYear").ToString       '[V0.0.2]
            strJapanYearKan = clsTransliteration.Num2Kanji(strJapanYear)        '[V0.0.2]

          End If
          ' Month and day keep their raw and Num2Kanji forms unless they are empty text or 0.
          If drowTarget.Row("BirthTuki").ToString <> "" AndAlso drowTarget.Row("BirthTuki").ToString <> "0" Then
            strBirthTuki = drowTarget.Row("BirthTuki").ToString          '[V0.0.2]
            strBirthTukiKan = clsTransliteration.Num2Kanji(strBirthTuki)        '[V0.0.2]
          End If
          If drowTarget.Row("BirthHi").ToString <> "" AndAlso drowTarget.Row("BirthHi").ToString <> "0" Then
            strBirthHi = drowTarget.Row("BirthHi").ToString         '[V0.0.2]
            strBirthHiKan = clsTransliteration.Num2Kanji(strBirthHi)        '[V0.0.2]
          End If
          '<--
          '誕生日（漢字）
          If IsDate(drowTarget.Row("BirthDay").ToString) Then
            ' IsDate guards Parse, so a malformed BirthDay simply leaves the cell unassigned. The
            ' format follows the current culture's short date.
            dtmChangeDate = System.DateTime.Parse(drowTarget.Row("BirthDay").ToString)
            .Cell("**誕生日").Value = dtmChangeDate.ToShortDateString
          End If
          '年月日
          .Cell("**誕生日漢数字").Value = strWareki & strJapanYearKan & "年" & strBirthTukiKan & "月" & strBirthHiKan & "日"          '[V0.0.2]
          ' Written on every page, so missing parts leave bare units, for example 12年月7日 when the
          ' month is 0.
          .Cell("**誕生日数字").Value = strWareki & strJapanYear & "年" & strBirthTuki & "月" & strBirthHi & "日"                      'V0.0.7
          .Cell("**誕生日和暦年漢字").Value = strWareki & strJapanYearKan & "年"     '[V0.0.2]
          .Cell("**誕生日和暦年数字").Value = strWareki & strJapanYear & "年"     '[V0.0.2]
          '誕生日（数字）[V0.0.2]-->
          .Cell("**誕生日西暦年").Value = IIf(drowTarget.Row("BirthNen").ToString = "0", "", drowTarget.Row("BirthNen").ToString & "年")  'V0.0.9
          ' The suffix is added even for an empty part. The BirthNen cell above is empty only for
          ' 0.
          .Cell("**誕生日月").Value = strBirthTuki & "月"
          .Cell("**誕生日日").Value = strBirthHi & "日"
          .Cell("**誕生日月数字").Value = strBirthTuki
          .Cell("**誕生日日数字").Value = strBirthHi
          .Cell("**誕生日月漢字").Value = strBirthTukiKan & "月"
          .Cell("**誕生日日漢字").Value = strBirthHiKan & "日"
          ' The bare kanji month and day have no suffix and are empty when the part is 0 or empty.
          .Cell("**誕生日月漢数字").Value = strBirthTukiKan
          .Cell("**誕生日日漢数字").Value = strBirthHiKan
          '<--
          '年齢  [V0.0.2]-->
          If Trim(drowTarget.Row("Nenrei").ToString) <> "" Then
            ' The age is written raw and through Num2Kanji, only when non-blank.
            .Cell("**年齢").Value = drowTarget.Row("Nenrei").ToString
            .Cell("**年齢漢字").Value = clsTransliteration.Num2Kanji(drowTarget.Row("Nenrei").ToString)
          End If
          '<--
          '干支
          If Trim(drowTarget.Row("Eto").ToString) <> "" Then                  'V0.0.8
            .Cell("**干支").Value = Trim(drowTarget.Row("Eto").ToString)          'V0.0.8
          End If
          '生前戒名法名                                                                            'V0.0.1  2008/08/11
          If Trim(drowTarget.Row("SeizenKaimyou").ToString) <> "" Then                           'V0.0.1  2008/08/11
            .Cell("**生前戒名法名").Value = Trim(drowTarget.Row("SeizenKaimyou").ToString)       'V0.0.1  2008/08/11
          End If                                                                                 'V0.0.1  2008/08/11
          ' The SeizenKaimyouKana field is trimmed, widened, then converted to katakana and to
          ' hiragana.
          If Trim(drowTarget.Row("SeizenKaimyouKana").ToString) <> "" Then                       'V0.0.1  2008/08/11
            .Cell("**生前戒名法名カナ").Value = StrConv( _
                                             StrConv(Trim(drowTarget.Row("SeizenKaimyouKana").ToString), VbStrConv.Wide, 0), VbStrConv.Katakana, 0)  'V0.0.1  2008/08/11 'V당해クレーム20080812
            .Cell("**生前戒名法名かな").Value = StrConv( _
                                             StrConv(Trim(drowTarget.Row("SeizenKaimyouKana").ToString), VbStrConv.Wide, 0), VbStrConv.Hiragana, 0)  'V0.0.1  2008/08/11 'V당해クレーム20080812
          End If                                                                                 'V0.0.1  2008/08/11
          '生前戒名法名受式年月日[V0.0.6]-->
          '年月日（漢字）
          dtmChangeDate = Nothing
          ' Clears the SeizenKaimyouDate pieces so nothing from the previous row remains.
          strWarekiSeizenKaimyouDetaOrg = "" : strWarekiSeizenKaimyouDetaOneNum = ""
          strWarekiSeizenKaimyouDetaTwoNum = "" : strWarekiSeizenKaimyouDetaMonth = "" : strWarekiSeizenKaimyouDetaDay = ""
          ' All SeizenKaimyouDate cells depend on this parse succeeding.
          If IsDate(drowTarget.Row("SeizenKaimyouDate").ToString) Then
            dtmChangeDate = System.DateTime.Parse(drowTarget.Row("SeizenKaimyouDate").ToString)
            .Cell("**生前戒名法名受式年月日").Value = dtmChangeDate.ToShortDateString
            '************************************************'V0.0.8
            'V0.0.2 年月日（漢字)の([年]が両方とも翻訳されるように変更）                    'V0.0.2
            '	  [年月日（漢字）]の(月日が [日]→[月]　∧　[日])                            'V0.0.2
            '	  [年月日（数字）]の(月日が [数]→[月])                                    'V0.0.2
            Try
              ' A failed query leaves the era empty and skips Convert_To_NewEra, while a failed
              ' conversion keeps the queried era text.
              strWarekiSeizenKaimyouDetaOrg = CommandDataSet.FormInitSelectData( _
               "SELECT Name FROM MasterYear WHERE Code=" & dtmChangeDate.Year & "", "MasterYear", "Name", "MasterYearAnniversary")
              strWarekiSeizenKaimyouDetaOrg = clsTransliteration.Convert_To_NewEra(dtmChangeDate, strWarekiSeizenKaimyouDetaOrg, True)      'V0.0.3  2012/05/17
            Catch ex As Exception
            End Try
            ' Builds the numeric era year the same way as the print date.
            strWarekiSeizenKaimyouDetaOneNum = Left(strWarekiSeizenKaimyouDetaOrg, 2)
            strWarekiSeizenKaimyouDetaTwoNum = clsTransliteration.VarKanjiConversion(strWarekiSeizenKaimyouDetaOrg)                'V0.0.5
            strWarekiSeizenKaimyouDetaMonth = clsTransliteration.Num2Kanji(dtmChangeDate.Month.ToString)
            strWarekiSeizenKaimyouDetaDay = clsTransliteration.Num2Kanji(dtmChangeDate.Day.ToString)                              'V0.0.5

            ' The kanji form is the era text followed by the kanji month and day with units.
            .Cell("**生前戒名法名受式年月日漢字").Value = _
              strWarekiSeizenKaimyouDetaOrg & strWarekiSeizenKaimyouDetaMonth & "月" & strWarekiSeizenKaimyouDetaDay & "日"
            ' The numeric form adds 年 and uses the date's Arabic month and day.
            .Cell("**生前戒名法名受式年月日数字").Value = _
              strWarekiSeizenKaimyouDetaOneNum & strWarekiSeizenKaimyouDetaTwoNum & "年" & dtmChangeDate.Month & "月" & _
              dtmChangeDate.Day & "日"

            ' The year-only kanji cell is the era text itself; the numeric one is the pieces plus
            ' 年.
            .Cell("**生前戒名法名受式年月日和暦年漢字").Value = strWarekiSeizenKaimyouDetaOrg
            .Cell("**生前戒名法名受式年月日和暦年数字").Value = strWarekiSeizenKaimyouDetaOneNum & _
                                                         strWarekiSeizenKaimyouDetaTwoNum & "年"
            '年月日（数字）
            .Cell("**生前戒名法名受式年月日西暦年").Value = dtmChangeDate.Year.ToString & "年"            'V0.0.1  2008/08/11
            ' These Gregorian parts come from the parsed date regardless of the era lookup.
            .Cell("**生前戒名法名受式年月日月").Value = dtmChangeDate.Month.ToString & "月"            'V0.0.1  2008/08/11
            .Cell("**生前戒名法名受式年月日日").Value = dtmChangeDate.Day.ToString & "日"              'V0.0.1  2008/08/11
            .Cell("**生前戒名法名受式年月日月数字").Value = dtmChangeDate.Month.ToString                          'V0.0.6
            .Cell("**生前戒名法名受式年月日日数字").Value = dtmChangeDate.Day.ToString                            'V0.0.6

            ' Reuses the Num2Kanji month and day, with and without units.
            .Cell("**生前戒名法名受式年月日月漢字").Value = strWarekiSeizenKaimyouDetaMonth & "月"         'V0.0.6
            .Cell("**生前戒名法名受式年月日日漢字").Value = strWarekiSeizenKaimyouDetaDay & "日"         'V0.0.6
            .Cell("**生前戒名法名受式年月日月漢数字").Value = strWarekiSeizenKaimyouDetaMonth            'V0.0.6
            .Cell("**生前戒名法名受式年月日日漢数字").Value = strWarekiSeizenKaimyouDetaDay           'V0.0.6
          End If
          '生前戒名法名受式年月日[V0.0.6]<--
          '檀家番号                  'V0.0.3  2008/08/04
          If Trim(drowTarget.Row("DankaNo").ToString) <> "" Then                    'V0.0.3  2008/08/04
            .Cell("**檀家番号").Value = Trim(drowTarget.Row("DankaNo").ToString)        'V0.0.3  2008/08/04
          End If
          '項目１～９  V0.0.8　＊最後${}で出力項目に当該データが【無い場合】、その}前が半角スペースとなる（ＴａｇＣｈｅｃｋ）
          .Cell("**項目1").Value = IIf(drowTarget.Row("Koumoku1").ToString.ToLower = "true", "○", "")
          ' Like Koumoku1, each flag prints ○ only for a case-insensitive true and is an empty
          ' string otherwise.
          .Cell("**項目2").Value = IIf(drowTarget.Row("Koumoku2").ToString.ToLower = "true", "○", "")
          .Cell("**項目3").Value = IIf(drowTarget.Row("Koumoku3").ToString.ToLower = "true", "○", "")
          .Cell("**項目4").Value = IIf(drowTarget.Row("Koumoku4").ToString.ToLower = "true", "○", "")
          .Cell("**項目5").Value = IIf(drowTarget.Row("Koumoku5").ToString.ToLower = "true", "○", "")
          .Cell("**項目6").Value = IIf(drowTarget.Row("Koumoku6").ToString.ToLower = "true", "○", "")
          .Cell("**項目7").Value = IIf(drowTarget.Row("Koumoku7").ToString.ToLower = "true", "○", "")
          .Cell("**項目8").Value = IIf(drowTarget.Row("Koumoku8").ToString.ToLower = "true", "○", "")
          .Cell("**項目9").Value = IIf(drowTarget.Row("Koumoku9").ToString.ToLower = "true", "○", "")
          '備考１、２  V0.0.10
          If Trim(drowTarget.Row("Bikou1").ToString) <> "" Then                    'V0.0.10
            ' The remark fields are written trimmed, only when non-blank.
            .Cell("**備考1").Value = Trim(drowTarget.Row("Bikou1").ToString)        'V0.0.10
          End If
          If Trim(drowTarget.Row("Bikou2").ToString) <> "" Then                    'V0.0.10
            .Cell("**備考2").Value = Trim(drowTarget.Row("Bikou2").ToString)        'V0.0.10
          End If
          ' Ends this row's page, so it must remain the last call in the loop body.
          .Page.Next(True)
        End With
      Next
      '縦書帳票時は、開始ページを右に表示
      ctrlXlsxReportCtrl.Page.Attr.Center = VBReport6.xlPageCenter.xlCenterRight
      ' Reached only when every row has been written; False means success.
      Return False
    Catch ex As Exception
      ' Shows any loop exception under a VBReports6 certificate-print title and returns True.
      MessageBox.Show(ex.Message, "値の設定_VBReports6(授与証印刷)", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Return True
    Finally
      ' Releases the DataView and the DataSet on both return paths.
      vwData.Dispose()
      dstData.Dispose()
    End Try
  End Function

  ''' <summary>
  ''' Empty instance constructor. Both functions are Shared, so callers do not need an instance.
  ''' </summary>
  Public Sub New()

  End Sub
End Class
