' The conversions that the registers use to print era years and kanji numerals.
Public Class ConversionTests

    <Fact>
    Public Sub EraYearAtTheReiwaChangeIsWrittenInKanji()
        Assert.Equal("令和元年", CALTARIO.clsConversionJapaneseCalendar.Convert_To_NewEra(#5/1/2019#, "x", True))
        Assert.Equal("令和一年", CALTARIO.clsConversionJapaneseCalendar.Convert_To_NewEra(#5/1/2019#, "x", False))
        Assert.Equal("平成三十一年", CALTARIO.clsConversionJapaneseCalendar.Convert_To_NewEra(#4/30/2019#, "x", True))
        Assert.Equal("平成十年", CALTARIO.clsConversionJapaneseCalendar.Convert_To_NewEra(#6/1/1998#, "平成十年", True))
    End Sub

    <Fact>
    Public Sub CorrectYearPutsGannenForTheFirstYear()
        Assert.Equal("令和元年", CALTARIO.clsConversionJapaneseCalendar.Get_The_Correct_Year(#6/1/2019#, "x", False))
        Assert.Equal("平成 9年", CALTARIO.clsConversionJapaneseCalendar.Get_The_Correct_Year(#6/1/1997#, "平成九年", True))
        Assert.Equal("平成31年", CALTARIO.clsConversionJapaneseCalendar.Get_The_Correct_Year(#1/5/2019#, "x", True))
    End Sub

    <Fact>
    Public Sub AddressDigitsBecomeKanjiNumerals()
        Assert.Equal("東町一ー二三", CALTARIO.KanjiConversion.FormatAddressUpKanji("東町1-23"))
        Assert.Equal("四〇五", CALTARIO.KanjiConversion.FormatAddressUpKanji("４０５"))
    End Sub

End Class
