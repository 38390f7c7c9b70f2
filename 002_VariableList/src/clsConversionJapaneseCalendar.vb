''' <summary>
''' Turns a date and a kanji era-year label such as 昭和二年 into a display string such as 昭和2年.
''' Convert_To_NewEra swaps in a fixed label for dates in the calendar years when an era changed.
''' Otherwise it returns the caller's label unchanged. Get_The_Correct_Year keeps the label's first
''' two characters as the era name and turns its kanji number into digits through
''' clsKanjiConversion. It then writes year 1 as 元 and can pad one-digit years with a space.
''' </summary>
Public Class clsConversionJapaneseCalendar
    Public Shared Function Convert_To_NewEra(ByVal ConversionDate As Date, ByVal AcquisitionYear As String, ByVal NewYearFg As Boolean) As String
        Select Case ConversionDate
            Case "1912/01/01" To "1912/07/29"       '明治四十五年
                Return "明治四十五年"
            Case "1926/01/01" To "1926/12/24"       '大正十五年
                Return "大正十五年"
            Case "1989/01/01" To "1989/01/07"       '昭和六十四年
                Return "昭和六十四年"
            Case "2019/01/01" To "2019/04/30"
                '2019/01/01~2019/04/30は平成31年
                Return "平成三十一年"
            ' Get_The_Correct_Year passes False, so it gets 令和一年 and turns the 一 into 元 itself.
            Case "2019/05/01" To "2019/12/31"
                '2019/05/01~2019/12/31は元号の設立により、区切り文字を変更
                If NewYearFg = True Then        '令和元年
                    Return "令和元年"
                Else                            '令和一年（新年号設立前の処理）
                    Return "令和一年"
                End If
            ' The caller's label must begin with a two-character era name, because only the first
            ' two characters are kept.
            Case Else
                Return AcquisitionYear          '引数で受け取った年号をそのまま返す
        End Select
    End Function

    ''' <summary>
    ''' 和暦に変換する
    ''' </summary>
    ''' <param name="ConversionDate">和暦変換する日付</param>
    ''' <param name="AcquisitionYear">取得した年号</param>
    ''' <param name="SpaceAvailableFg">年号の間の半角スペースの処理(true:あり　false:なし)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Get_The_Correct_Year(ByVal ConversionDate As Date, ByVal AcquisitionYear As String, ByVal SpaceAvailableFg As Boolean) As String
        Try
            '年号を変換
            Dim clsConversionTJapaneseCalendar As String = clsConversionJapaneseCalendar.Convert_To_NewEra(ConversionDate, AcquisitionYear, False)

            Dim First2String As String = Mid(clsConversionTJapaneseCalendar, 1, 2)      '年号 明治  大正  昭和  平成  から えらぶ
            Dim conversionKanji As String = clsKanjiConversion.VarKanjiConversion(clsConversionTJapaneseCalendar)      '漢数字を算用数字に変換する
            ' A result of "0" is read as an unparseable label, so the caller's label is returned
            ' unchanged.
            If conversionKanji = "0" Then               '算用数字の"0"を返してきた場合
                Return (AcquisitionYear)                '間違った日付が入っているので、そのまま出力する
            Else
                Dim ConversionYear As String
                If SpaceAvailableFg Then                        '年号(例:大正 14)GCセル、請求書などで使用する際に使用する
                    ' Worked cases: 昭和二年 becomes 昭和 2年, 令和一年 becomes 令和 元年, and 大正十四年 stays
                    ' unpadded as 大正14年.
                    ConversionYear = IIf(Len(conversionKanji) = 1, " " & IIf(conversionKanji = "1", "元", conversionKanji), conversionKanji) & "年"
                Else                                            '年号(例:大正14)GCセル 以外で使用する際に使用する
                    ConversionYear = IIf(conversionKanji = "1", "元", conversionKanji) & "年"
                End If
                Return First2String & ConversionYear
            End If
            '例外発生時は空文字を返す
        Catch ex As Exception
            ' Any exception gives an empty string, so callers must handle "".
            Return ""
        End Try
    End Function

End Class
