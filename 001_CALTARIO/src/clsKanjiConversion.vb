'   処理名:      SARA: clsKanjiConversion(漢字変換)
'   ファイル名:  clsKanjiConversion.vb
'   概要:        06年度仕様
'   覚書:        1.VB6  to VB.net Code Jolt  2006.04.17
Public Class clsKanjiConversion

    ''' <summary>
    ''' Reads a kanji numeral and returns its value as text. H1 holds the pending digit, H10 the sum
    ''' inside the current 万 block, and tmp the finished blocks; characters outside the lookup
    ''' string are skipped. For 三千二百五万: 千 makes H10 3000, 百 makes it 3200, 五 sets H1 to 5, and 万
    ''' adds (3200+5)×10000, giving 32050000.
    ''' </summary>
    Public Shared Function VarKanjiConversion(ByVal VarSuji As Object) As String
        Dim H10 As Long
        Dim H1 As Long
        Dim i As Long
        Dim K As Long
        Dim tmp As Double
        ' Only a string that is exactly one 〇 or 零 matches, and the result is 0.
        If CStr(VarSuji) Like "[〇零]" Then
            tmp = 0
            Return tmp.ToString
        End If
        tmp = 0
        H1 = 0
        For i = 1 To Len(CStr(VarSuji))                                'Len関数で，VarSujiの長さを求める。
            ' Positions 1–9 are digits, 10–12 small units and 13–15 large units; 16–24 repeat
            ' these in formal forms, and 25 is 元, read as 1. The second 億 and 兆 are never matched
            ' because InStr returns the first hit.
            K = InStr(1, "一二三四五六七八九十百千万億兆壱弐参拾佰阡萬億兆元", Mid$(VarSuji, i, 1), CompareMethod.Binary)
            Select Case K
                Case 1 To 25
                    Select Case K
                        Case 1 To 9
                            H1 = K
                        Case 10 To 12
                            If H1 = 0 Then
                                H1 = 1
                            End If
                            ' A unit with no digit before it counts as one, so 十五 gives 15.
                            ' 10^(K-9) maps 十, 百 and 千 to 10, 100 and 1000.
                            H10 = H10 + H1 * CDbl(10 ^ (K - 9))
                            H1 = 0
                        Case 13 To 15
                            ' 10000^(K-12) scales the block by 10^4, 10^8 or 10^12 for 万, 億 or 兆.
                            tmp = tmp + (H10 + H1) * 10000 ^ (K - 12)
                            H10 = 0
                            H1 = 0
                        Case 16 To 18
                            H1 = K - 15
                        Case 19 To 21
                            If H1 = 0 Then
                                H1 = 1
                            End If
                            H10 = H10 + H1 * CDbl(10 ^ (K - 18))
                            H1 = 0
                        Case 22 To 24
                            tmp = tmp + (H10 + H1) * 10000 ^ (K - 21)
                            H10 = 0
                            H1 = 0
                        Case 25
                            H1 = 1
                    End Select
                Case Else
            End Select                                             'H1は必ず０になるので，H10，tmpに足す
        Next i
        ' Adds whatever is left after the last large unit.
        H10 = H10 + H1
        tmp = tmp + H10
        Dim logical As String
        logical = tmp.ToString
        Return logical
    End Function

    ''' <summary>
    ''' Converts a digit string to kanji in blocks of four digits. The string is reversed, so each
    ''' slice starts from the low end; the block at position i takes the suffix at i\4+1 in " 万億兆",
    ''' blank for the lowest block. 12345 splits into 5432 and 1, giving 二千三百四十五 and 一万, joined as
    ''' 一万二千三百四十五.
    ''' </summary>
    Public Shared Function Num2Kanji(ByVal aNum As String) As String
        Dim i As Long
        Dim tmp As String
        Dim ret As String
        Dim bigdigit As String

        ret = ""
        If Not IsNumeric(aNum) Then Return ret
        ' The comparison is numeric, so 000 also returns 〇; non-numeric text returns an empty
        ' string.
        If aNum = 0 Then
            ret = "〇"
            Return ret
        End If

        bigdigit = StrReverse(aNum)
        For i = 1 To Len(bigdigit) Step 4
            tmp = Mid(bigdigit, i, 4)
            If CDbl(tmp) > 0 Then  'i桁上の値が 0ではなく
                ' All-zero blocks are skipped with their suffix, so 100000000 gives 一億.
                ret = Num2Kanji4(tmp) & LTrim(Mid(" 万億兆", i \ 4 + 1, 1)) & ret
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' The block arrives reversed, so position j is the ones, tens, hundreds or thousands place. A
    ''' 1 above the ones place is written without 一, so 1010 (received as 0101) gives 千十.
    ''' </summary>
    Private Shared Function Num2Kanji4(ByVal num4 As String) As String
        Dim i As Long
        Dim j As Long
        Dim tmp As String
        Dim ret As String
        ret = ""
        For j = 1 To Len(num4)
            i = Mid(num4, j, 1)
            If i <> 0 Then
                '十、百、千の位が１から始まる場合の省略
                If i = 1 And j >= 2 Then tmp = "" Else tmp = Mid("一二三四五六七八九", i, 1)
                ret = tmp & LTrim(Mid(" 十百千", j, 1)) & ret
            End If
        Next
        Num2Kanji4 = ret
    End Function

    ''' <summary>
    ''' Keeps, in order, only the characters found in VarKanjiConversion's lookup string and drops
    ''' the rest. A lone 〇 or 零 becomes 〇, while a 〇 inside a longer string is dropped.
    ''' </summary>
    Public Shared Function Extraction_Only_Chinese_Numeral(ByVal VarSuji As Object) As String
        '最終値を作成
        Dim k As Long
        Dim logical As String = ""
        If CStr(VarSuji) Like "[〇零]" Then
            logical = "〇"
        Else
            For i As Long = 1 To Len(CStr(VarSuji))
                k = InStr(1, "一二三四五六七八九十百千万億兆壱弐参拾佰阡萬億兆元", Mid$(VarSuji, i, 1), CompareMethod.Binary)
                If k <> 0 Then
                    logical = logical + Mid$(VarSuji, i, 1)
                End If
            Next
        End If
        Return logical
    End Function
End Class
