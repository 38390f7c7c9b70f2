' The conversions that the registers, the slips and VariableList's print forms use to print era years, kanji
' numerals and addresses.
Public Class ConversionTests

    <Fact>
    Public Sub EraYearAtTheReiwaChangeIsWrittenInKanji()
        ' 1 May 2019 is Reiwa's first day: True writes 元年 and False writes 一年, and the day before
        ' is still Heisei 31.
        Assert.Equal("令和元年", CALTARIO.clsConversionJapaneseCalendar.Convert_To_NewEra(#5/1/2019#, "x", True))
        Assert.Equal("令和一年", CALTARIO.clsConversionJapaneseCalendar.Convert_To_NewEra(#5/1/2019#, "x", False))
        Assert.Equal("平成三十一年", CALTARIO.clsConversionJapaneseCalendar.Convert_To_NewEra(#4/30/2019#, "x", True))
        Assert.Equal("平成十年", CALTARIO.clsConversionJapaneseCalendar.Convert_To_NewEra(#6/1/1998#, "平成十年", True))
    End Sub

    <Fact>
    Public Sub CorrectYearPutsGannenForTheFirstYear()
        Assert.Equal("令和元年", CALTARIO.clsConversionJapaneseCalendar.Get_The_Correct_Year(#6/1/2019#, "x", False))
        ' A one-digit year is padded with a space to two places.
        Assert.Equal("平成 9年", CALTARIO.clsConversionJapaneseCalendar.Get_The_Correct_Year(#6/1/1997#, "平成九年", True))
        Assert.Equal("平成31年", CALTARIO.clsConversionJapaneseCalendar.Get_The_Correct_Year(#1/5/2019#, "x", True))
    End Sub

    <Fact>
    Public Sub AddressDigitsBecomeKanjiNumerals()
        ' The ASCII hyphen becomes ー, and digits convert one by one, so 23 becomes 二三, not 二十三.
        Assert.Equal("東町一ー二三", CALTARIO.KanjiConversion.FormatAddressUpKanji("東町1-23"))
        ' Full-width digits convert too, with 0 becoming 〇.
        Assert.Equal("四〇五", CALTARIO.KanjiConversion.FormatAddressUpKanji("４０５"))
    End Sub

    <Fact>
    Public Sub AmountsInKanjiKeepTheOneBeforeManOrOkuAndDropAnEmptyOku()
        ' VarKanjiConversion is non-public and static, so it is found through reflection on
        ' whichever type is named.
        Dim amount = Function(form As String, n As Decimal) GetType(CALTARIO.KanjiConversion).Assembly.GetType("CALTARIO." & form).GetMethod("VarKanjiConversion", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {n})
        Assert.Equal("拾壱万", amount("ChineseNumeralConversion", 110000D))
        Assert.Equal("拾壱億", amount("ChineseNumeralConversion", 1100000000D))
        ' 1000012345678 splits into 1兆, an all-zero 億 group that is dropped, 1234万 and 5678.
        Assert.Equal("壱兆壱千弐百参拾四万五千六百七拾八", amount("ChineseNumeralConversion", 1000012345678D))
        Assert.Equal("壹兆壹阡弍佰参拾肆萬伍阡陸佰七拾捌", amount("ChineseNumeralConversionOldCharacterForm", 1000012345678D))
    End Sub

    <Fact>
    Public Sub LibraryAddressKanjiKeepsTheLongMarkAndKatakanaFullWidth()
        ' Unlike the CALTARIO converter, this one keeps the long mark and leaves katakana
        ' full-width.
        Assert.Equal("東町ー北", VariableList.clsTransliteration.FormatAddressUpKanji("東町-北"))
        Assert.Equal("サンハイツ", VariableList.clsTransliteration.FormatAddressLowKanji("サンハイツ"))
    End Sub

End Class
