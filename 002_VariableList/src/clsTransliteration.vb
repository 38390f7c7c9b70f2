' Converts kanji numerals to Arabic values and back, and rewrites address, telephone and date text
' into kanji form, using shared functions with no shared state. VarKanjiConversion parses a kanji
' numeral by accumulating digits under unit characters, and Extraction_Only_Chinese_Numeral
' filters text down to the characters in the same lookup table. Num2Kanji goes the other way: it
' splits the digits into four-digit groups from the low end and hands each group, still reversed,
' to Num2Kanji4. The three Format functions widen their input and replace each digit with a kanji
' digit one character at a time. Convert_To_NewEra returns a fixed era-year string for dates
' inside its ranges and otherwise passes the caller's year string through.
Option Strict Off
Option Explicit On

Public Class clsTransliteration
    '''=============================================================================
    ''' <summary>
    ''' 秀丸の数式評価を流用 
    ''' 補足1：秀丸には「億」「兆」がない。
    ''' 補足2：位取りとして使う「つ」「の」はMid文字列に含まれていないので無効
    ''' </summary>
    ''' <param name="VarSuji">変換前文字列</param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks></remarks>
    '''=============================================================================
    Public Shared Function VarKanjiConversion(ByVal VarSuji) As String

        ' W_flg holds the pending digit multiplier, W_SuteKeta the sum below the next 万-class
        ' unit, and W_Wa the total of the groups already closed.
        Dim W_flg As Long
        Dim W_SuteKeta As Long
        Dim W_Wa As Double
        Dim W_Kazu As Long
        Dim keta As Long

        ' Only a string that is exactly one 〇 or 零 takes this branch, and it yields "0" from the
        ' untouched W_Wa. A 〇 inside a longer string has no table position and is skipped.
        If VarSuji Like "[〇零]" Then
            VarKanjiConversion = CStr(W_Wa)
        Else

            W_Wa = 0
            W_flg = 0
            W_SuteKeta = 0

            For keta = 1 To Len(VarSuji)
                ' The position in the table decides the role: 1–9 are digits, 10–12 are 十百千, 13–15
                ' are 万億兆, 16–24 are the formal forms and 25 is 元. A character that is not found
                ' gives 0, falls through both Selects and is ignored.
                W_Kazu = InStr(1, "一二三四五六七八九十百千万億兆壱弐参拾佰阡萬億兆元", Mid(VarSuji, keta, 1))
                Select Case W_Kazu
                    Case 1 To 25
                        Select Case W_Kazu
                            Case 1 To 9          '一二三四五六七八九
                                W_flg = W_Kazu

                            Case 10 To 12        ' "十""百""千"
                                ' A bare 十, 百 or 千 counts as one of it, so 百 alone adds 100 rather
                                ' than 0.
                                If W_flg = 0 Then W_flg = 1
                                ' The exponent W_Kazu - 9 maps 十 to 1, 百 to 2 and 千 to 3. For
                                ' example, 三千 adds 3 × 10^3 = 3000.
                                W_SuteKeta = W_SuteKeta + W_flg * 10 ^ (W_Kazu - 9)
                                W_flg = 0

                            Case 13 To 15        ' "万""億""兆"
                                ' This closes a group: the pending sum plus any trailing digit is
                                ' scaled by 10000, 10000^2 or 10000^3. After 三千五百, 万 adds 3500 ×
                                ' 10000 = 35,000,000. A unit with nothing before it adds 0.
                                W_Wa = W_Wa + (W_SuteKeta + W_flg) * 10000 ^ (W_Kazu - 12)
                                W_SuteKeta = 0
                                W_flg = 0

                            Case 16 To 18        ' "壱""弐""参"
                                ' 壱, 弐 and 参 map to the digits 1–3.
                                W_flg = W_Kazu - 15

                            Case 19 To 21        ' "拾""佰""阡"
                                If W_flg = 0 Then W_flg = 1
                                W_SuteKeta = W_SuteKeta + W_flg * 10 ^ (W_Kazu - 18)
                                W_flg = 0

                            Case 22 To 24        ' "萬""億""兆"
                                W_Wa = W_Wa + (W_SuteKeta + W_flg) * 10000 ^ (W_Kazu - 21)
                                W_SuteKeta = 0
                                W_flg = 0

                            Case 25              '"元"
                                ' 元 counts as the digit one, so 元 alone yields 1.
                                W_flg = 1

                        End Select
                End Select
            Next keta
            ' Digits left after the last unit are flushed here. Finishing 三千五百万二十一 adds 21 to
            ' 35,000,000, giving 35000021.
            W_SuteKeta = W_SuteKeta + W_flg
            W_Wa = W_Wa + W_SuteKeta
            VarKanjiConversion = CStr(W_Wa)

        End If
    End Function

    '''=============================================================================
    ''' <summary>
    ''' アラビア数字漢数字変換
    ''' </summary>
    ''' <param name="aNum">変換前文字列</param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks></remarks>
    '''=============================================================================
    Public Shared Function Num2Kanji(ByVal aNum As String) As String
        '
        Dim i As Long
        ' Kanji stays empty when aNum is not numeric, so that case returns an empty string.
        Dim Kanji As String = ""
        '
        If Not IsNumeric(aNum) Then
        ElseIf CDbl(aNum) = 0 Then
            Kanji = "〇"
        Else
            '
            Dim Num4 As String
            ' Reversing the string lets Mid take four-digit groups from the low end. Each group
            ' stays reversed, which is the order Num2Kanji4 reads.
            Dim r As String = StrReverse(aNum) 'パース用に反転 
            For i = 1 To Len(r) Step 4
                Num4 = Mid(r, i, 4)
                '
                If CDbl(Num4) > 0 Then
                    ' i \ 4 + 1 picks the unit: i=1 gives the blank that LTrim removes, i=5 gives
                    ' 万, i=9 gives 億 and i=13 gives 兆. Prepending keeps the higher groups on the
                    ' left, so 120034 yields groups 4300 and 21, then 三十四 and 十二万, for 十二万三十四.
                    Kanji = Num2Kanji4(Num4) & _
                        LTrim(Mid(" 万億兆", i \ 4 + 1, 1)) & _
                        Kanji
                End If
            Next i
        End If
        Num2Kanji = Kanji
    End Function

    '''=============================================================================
    ''' <summary>
    ''' 変換１
    ''' </summary>
    ''' <param name="num4">変換前文字列</param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks></remarks>
    '''=============================================================================
    Private Shared Function Num2Kanji4(ByVal num4 As String) As String
        '
        Dim d As Long
        Dim i As Long
        Dim daiji As String
        Dim Kanji As String = ""
        '
        For i = 1 To Len(num4)
            ' num4 arrives reversed, so position i is the ones, tens, hundreds and then thousands
            ' digit. CLng needs each character to be a digit.
            d = CLng(Mid(num4, i, 1))
            '
            If d <> 0 Then
                ' A 1 in the tens, hundreds or thousands place is written as the unit alone (十,
                ' not 一十), while a 1 in the ones place keeps 一.
                If d = 1 And i >= 2 Then
                    daiji = ""
                Else
                    daiji = Mid("一二三四五六七八九", d, 1)
                End If
                ' Prepending each place restores normal reading order. The reversed group 21 gives
                ' 二 and then 十二.
                Kanji = daiji & LTrim(Mid(" 十百千", i, 1)) & Kanji
            End If
        Next i
        '
        Num2Kanji4 = Kanji

    End Function

    '''=============================================================================
    ''' <summary>
    ''' デフォルト部最上段数字漢字変換(年号的視点から最適化した場合)
    ''' </summary>
    ''' <param name="VarSuji">変換前文字列</param>
    ''' <returns>変換文字列</returns>
    ''' <remarks></remarks>
    '''=============================================================================
    Public Shared Function Extraction_Only_Chinese_Numeral(ByVal VarSuji) As String

        Dim W_Kazu As Long
        Dim keta As Long

        ' Every character found in the table used by VarKanjiConversion is kept and the rest are
        ' dropped, so 令和元年 gives 元.
        Extraction_Only_Chinese_Numeral = ""

        ' A lone 〇 or 零 returns 〇. Inside a longer string these characters are not in the table
        ' and are dropped.
        If VarSuji Like "[〇零]" Then
            Extraction_Only_Chinese_Numeral = "〇"
        Else
            For keta = 1 To Len(VarSuji)
                W_Kazu = InStr(1, "一二三四五六七八九十百千万億兆壱弐参拾佰阡萬億兆元", Mid(VarSuji, keta, 1))
                ' InStr returns 0 for a character outside the table, and If treats 0 as False.
                If W_Kazu Then Extraction_Only_Chinese_Numeral = Extraction_Only_Chinese_Numeral + Mid(VarSuji, keta, 1)
            Next keta
        End If

    End Function

    '''=============================================================================
    ''' <summary>
    ''' 住所上段漢字変換
    ''' </summary>
    ''' <param name="OriginalAddress1">変換前文字列</param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks></remarks>
    '''=============================================================================
    Public Shared Function FormatAddressUpKanji(ByVal OriginalAddress1 As String) As String

        Dim NewAddress1 As String = ""
        Dim AddressP As String = ""
        Dim HW As String
        Dim i As Integer

        Try
            ' vbWide turns half-width characters into full-width ones before the per-character
            ' scan.
            HW = StrConv(OriginalAddress1, vbWide)
            For i = 1 To Len(HW)
                ' The inner Try swallows a failure on one character, so that character is left out
                ' of the result and the scan continues with the next.
                Try
                    If IsNumeric(Mid$(HW, i, 1)) = True Then
                        ' A character that IsNumeric accepts is used as a value + 1 index into
                        ' 〇一二三四五六七八九, so 3 picks 三. Digits are replaced one by one, so 12 becomes
                        ' 一二 rather than 十二.
                        AddressP = AddressP & Mid$("〇一二三四五六七八九", CInt(Mid$(HW, i, 1)) + 1, 1)
                    Else
                        Select Case Mid$(HW, i, 1)
                            ' All of these hyphen and dash variants become the long mark ー.
                            Case "-", "ｰ", "－", "‐"
                                AddressP = AddressP & "ー"
                            Case Else
                                AddressP = AddressP & Mid$(HW, i, 1)
                        End Select
                    End If
                Catch ex As Exception

                End Try
            Next i
        Catch ex As Exception
            ' When an outer failure occurs, the error is shown and the GoTo skips the assignment,
            ' so the function returns an empty string.
            MessageBox.Show(ex.Message, "住所上段漢字変換", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo FormatAddressUpKanji_Exit
        End Try

        ' The widened characters are kept full-width, so the long mark and katakana stay as
        ' converted.
        NewAddress1 = AddressP

FormatAddressUpKanji_Exit:

        FormatAddressUpKanji = NewAddress1

    End Function


    '''=============================================================================
    ''' <summary>
    ''' 住所下段漢字変換
    ''' </summary>
    ''' <param name="OriginalAddress2">変換前文字列</param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks></remarks>
    '''=============================================================================
    Public Shared Function FormatAddressLowKanji(ByVal OriginalAddress2 As String) As String

        Dim NewAddress2 As String = ""
        Dim AddressP As String = ""
        Dim HW As String
        Dim i As Integer

        Try
            HW = StrConv(OriginalAddress2, vbWide)
            For i = 1 To Len(HW)
                Try
                    ' The character rules match FormatAddressUpKanji, so both address lines come
                    ' out in the same form.
                    If IsNumeric(Mid$(HW, i, 1)) = True Then
                        AddressP = AddressP & Mid$("〇一二三四五六七八九", CInt(Mid$(HW, i, 1)) + 1, 1)
                    Else
                        Select Case Mid$(HW, i, 1)
                            Case "-", "ｰ", "－", "‐"
                                AddressP = AddressP & "ー"
                            Case Else
                                AddressP = AddressP & Mid$(HW, i, 1)
                        End Select

                    End If
                Catch ex As Exception

                End Try
            Next i
        Catch ex As Exception
            ' As in the upper-line function, an outer failure shows the error and returns an empty
            ' string.
            MessageBox.Show(ex.Message, "住所下段漢字変換", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo FormatAddressLowKanji_Exit
        End Try

        NewAddress2 = AddressP

FormatAddressLowKanji_Exit:

        FormatAddressLowKanji = NewAddress2

    End Function

    '''=============================================================================
    ''' <summary>
    ''' 電話番号漢字変換
    ''' </summary>
    ''' <param name="OriginalTelephone">変換前文字列</param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks></remarks>
    '''=============================================================================
    Public Shared Function FormatTelephoneKanji(ByVal OriginalTelephone As String) As String

        Dim NewTelephone As String = ""
        Dim TelephoneP As String = ""
        Dim TelephoneW As String
        Dim i As Integer

        Try
            ' As in the address functions, the result is not narrowed back, so non-digit
            ' characters stay full-width.
            TelephoneW = StrConv(OriginalTelephone, vbWide)
            For i = 1 To Len(TelephoneW)
                Try
                    If IsNumeric(Mid$(TelephoneW, i, 1)) = True Then
                        TelephoneP = TelephoneP & Mid$("〇一二三四五六七八九", CInt(Mid$(TelephoneW, i, 1)) + 1, 1)
                    Else
                        ' Only the ASCII hyphen and the full-width hyphen become ー here. This is a
                        ' smaller set than the address functions accept, so other dash characters
                        ' are kept as they are.
                        If Mid$(TelephoneW, i, 1) = "-" OrElse Mid$(TelephoneW, i, 1) = "－" Then
                            TelephoneP = TelephoneP & "ー"
                        Else
                            TelephoneP = TelephoneP & Mid$(TelephoneW, i, 1)
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next i

        Catch ex As Exception
            ' An outer failure shows the error and returns an empty string.
            MessageBox.Show(ex.Message, "電話番号漢字変換", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo FormatTelephoneKanji_Exit
        End Try
        NewTelephone = TelephoneP

FormatTelephoneKanji_Exit:

        FormatTelephoneKanji = NewTelephone

    End Function


    '''=============================================================================
    ''' <summary>
    ''' 新元号変換
    ''' </summary>
    ''' <param name="ConversionDate">変換日付</param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks></remarks>
    '''=============================================================================
    Public Overloads Shared Function Convert_To_NewEra(ByVal ConversionDate As Date, ByVal AcquisitionYear As String, ByVal NewYearFg As Boolean) As String

        ' Select Case with To compares inclusively at both ends against bounds set at midnight,
        ' and the first matching range wins.
        Select Case ConversionDate

            ' Each of these ranges covers the early part of a calendar year and returns a fixed
            ' era-year string for it.
            Case CDate("1912/01/01") To CDate("1912/07/29")
                Return "明治四十五年"

            Case CDate("1926/01/01") To CDate("1926/12/24")
                Return "大正十五年"

            Case CDate("1989/01/01") To CDate("1989/01/07")
                Return "昭和六十四年"

            Case CDate("2019/01/01") To CDate("2019/04/30")
                Return "平成三十一年"

            Case CDate("2019/05/01") To CDate("2019/12/31")
                ' NewYearFg chooses whether the first year is written as 元年 or as 一年.
                If NewYearFg = True Then
                    Return "令和元年"
                Else
                    Return "令和一年"
                End If

            Case Else
                ' Dates outside every range return the caller's AcquisitionYear unchanged. This
                ' includes the later part of the years whose earlier part is matched above.
                Return AcquisitionYear

        End Select

    End Function

End Class
