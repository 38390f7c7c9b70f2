' Converts between kanji numerals and Arabic digits. Parsing walks a lookup string of numeral
' characters and builds the part below 10000 in one accumulator, which is scaled and moved into
' the running total at each 万, 億 or 兆. Spelling reverses the digit string and renders it four
' digits at a time through a private helper, adding a myriad unit after each group. Two smaller
' functions filter a string down to numeral characters or replace each digit with its kanji.
Imports System
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class clsKanjiConversion

    ''' <summary>
    ''' For example, 三万二千: 三 sets asuji to 3, and 万 adds 3×10000 to atempdbl. Then 二 sets asuji to
    ''' 2, 千 adds 2×1000 to atempLng, and the final sums give 32000. Characters not in the table
    ''' match no Case and are skipped.
    ''' </summary>
    Public Shared Function VarKanjiConversion(ByVal VarSuji) As String

        Dim asuji As Long
        Dim ainitem As Long
        Dim atempdbl As Double
        Dim atempLng As Long
        '////////////////////////////////////////////////////////////////////
        '関数名　　　　　：VarKanjiConversion
        'パラメータ　引数: ByVal VarSuji
        '              :    異なる型の変数が渡ってきてもok
        'パラメータ　戻値:  変換結果の数値を文字列で返す。
        '機能　          :  変数VarSujiに代入されている漢数字を
        '               :  数値に変換して、その結果を返す。
        '////////////////////////////////////////////////////////////////////

        '〇・零の場合は0を返す
        If CStr(VarSuji) Like "[〇零]" Then
            atempdbl = 0
            Return atempdbl.ToString
        End If
        atempdbl = 0
        asuji = 0

        Dim i As Long


        For i = 1 To Len(CStr(VarSuji))
            '１文字づつ取り出してループさせ、漢数字変換テーブルから
            '目的の漢数字の位置を取り出す。
            ainitem = InStr(1, "一二三四五六七八九十百千万億兆壱弐参拾佰阡萬億兆元", Mid(VarSuji, i, 1))
            Select Case ainitem
                Case 1 To 9
                    '漢数字の場合は、相対するキーの位置を戻す。

                    asuji = ainitem
                ' 十, 百 and 千 are positions 10 to 12, so 10^(ainitem−9) gives 10, 100 and 1000. A
                ' unit with no digit before it counts once. For example, 二百三十 gives 200 + 30 =
                ' 230.
                Case 10 To 12
                    If asuji = 0 Then
                        asuji = 1
                    End If
                    atempLng = atempLng + asuji * (10 ^ (ainitem - 9))
                    asuji = 0
                ' 万, 億 and 兆 close the current part below 10000 and scale it by 10000, 10000² or
                ' 10000³.
                Case 13 To 15
                    atempdbl = atempdbl + _
                                        (atempLng + asuji) * (10000 ^ (ainitem - 12))
                    atempLng = 0
                    asuji = 0
                Case 16 To 18
                    asuji = ainitem - 15
                Case 19 To 21
                    If asuji = 0 Then
                        asuji = 1
                    End If
                    atempLng = atempLng + asuji * (10 ^ (ainitem - 18))
                    asuji = 0
                ' InStr returns the first match, so 億 and 兆 always land in 13 To 15, and only 萬
                ' reaches this case.
                Case 22 To 24
                    atempdbl = atempdbl + _
                                        (atempLng + asuji) * (10000 ^ (ainitem - 21))
                    atempLng = 0
                    asuji = 0
                ' 元 counts as 1.
                Case 25
                    asuji = 1
            End Select
        Next

        ' Adds any trailing digit that has no unit after it, such as the 5 in 十五.
        atempLng = atempLng + asuji
        atempdbl = atempdbl + atempLng
        Return atempdbl.ToString

    End Function

    Public Shared Function Num2Kanji(ByVal aNum As String) As String '数値表記を漢数字表記に変換
        Dim i As Long, aStr As String, aKanji As String
        Num2Kanji = ""
        If Not IsNumeric(aNum) Then Exit Function
        If CDbl(aNum) = 0 Then
            Num2Kanji = "〇"
            Exit Function
        End If
        ' Reversing lets groups be taken four digits at a time from the ones end. For example,
        ' 12345 splits into groups 5432 and 1, which render as 二千三百四十五 and 一万 and join as
        ' 一万二千三百四十五.
        aStr = StrReverse(aNum)
        For i = 1 To Len(aStr) Step 4
            aKanji = Mid(aStr, i, 4)
            If CDbl(aKanji) > 0 Then
                Num2Kanji = Num2Kanji4(aKanji) & LTrim(Mid(" 万億兆", i \ 4 + 1, 1)) & Num2Kanji
            End If
        Next
    End Function

    Private Shared Function Num2Kanji4(ByVal num4 As String) As String '４文字を変換するサブルーチン
        Dim aNum As Long, aStr As String
        Dim i As Long, aKanji As String

        Num2Kanji4 = ""

        For i = 1 To Len(num4)
            aNum = CLng(Mid(num4, i, 1))
            If aNum <> 0 Then
                ' The digit 1 is dropped before 十, 百 and 千, so 10 becomes 十, not 一十.
                If aNum = 1 And i >= 2 Then
                    aKanji = ""
                Else
                    aKanji = Mid("一二三四五六七八九", aNum, 1)
                End If
                Num2Kanji4 = aKanji & LTrim(Mid(" 十百千", i, 1)) & Num2Kanji4
            End If
        Next
    End Function
    Public Shared Function Extraction_Only_Chinese_Numeral(ByVal VarSuji) As String
        '漢数字以外を,除去
        Dim asuji As Long, i As Long, st As String
        Extraction_Only_Chinese_Numeral = ""

        If CStr(VarSuji) Like "[〇零]" Then
            Extraction_Only_Chinese_Numeral = "〇"
        Else
            For i = 1 To Len(CStr(VarSuji))
                ' Keeps only characters found in the lookup string; for example, 第二十回 becomes 二十.
                asuji = InStr(1, "一二三四五六七八九十百千万億兆壱弐参拾佰阡萬億兆元", Mid(VarSuji, i, 1))
                If asuji <> 0 Then
                    Extraction_Only_Chinese_Numeral = Extraction_Only_Chinese_Numeral & Mid(VarSuji, i, 1)
                End If
            Next
        End If
    End Function
    Public Shared Function Convert_Numbers_To_Kanji(ByVal VarSuji) As String
        Dim i As Integer, st As String
        Convert_Numbers_To_Kanji = ""
        For i = 1 To Len(CStr(VarSuji))
            Try
                If IsNumeric(Mid(VarSuji, i, 1)) Then
                    ' The index is offset by 1 because 〇 comes first; for example, 305 becomes
                    ' 三〇五. A character that throws is dropped.
                    Convert_Numbers_To_Kanji = Convert_Numbers_To_Kanji + Mid("〇一二三四五六七八九", CInt(Mid(VarSuji, i, 1)) + 1, 1)
                Else
                    Convert_Numbers_To_Kanji = Convert_Numbers_To_Kanji + Mid(VarSuji, i, 1)
                End If
            Catch ex As Exception
            End Try
        Next
    End Function
End Class
