Partial Module Module1

    '■年忌
    '年忌の欄（Old.Nenki1～Nenki100）の年数
    Private ReadOnly NenkiYears() As Integer = {1, 3, 7, 13, 17, 21, 23, 25, 27, 31, 33, 37, 40, 43, 47, 49, 50, 55, 60, 61, 66, 70, 75, 80, 90, 100}

    '年忌の名前（一周忌、三回忌…を年忌表記の設定に合わせて）
    Public Function NenkiMark(ByVal Index As Integer) As String
        Dim Mei As String
        ' Index 0 is year 1, the only one named 一周忌. Later indexes build the name from kanji of
        ' the year, e.g. index 1 gives kanji("3") & "回忌". An index past 25 throws
        ' IndexOutOfRangeException.
        If NenkiYears(Index) = 1 Then
            Mei = "一周忌"
        Else
            Mei = kanji(NenkiYears(Index).ToString) & "回忌"
        End If
        Return NenkiDesignationConversion.VarNenkiDesignationConversionDigits(Mei).ToString
    End Function

    '年忌の欄を使うかどうか（caltario.ini の YearNboolean）
    Public Function UseNenki(ByVal Index As Integer) As Boolean
        ' The key is built from the year, not the index: index 2 reads Year7boolean.
        Return CBool(InitialValues.IniNenki_InitialValues("Year" & NenkiYears(Index) & "boolean"))
    End Function

    '中陰の月（漢数字＋月）
    Public Function kanjiMonthChuuin(ByVal K As String) As String
        Return kanji(K) & "月"
    End Function

    '中陰の日（漢数字）
    Public Function kanjiChuuin(ByVal K As String) As String
        Return kanji(K)
    End Function

End Module
