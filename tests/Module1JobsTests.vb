' The numeral conversions of the shared Module1 that the registers print and read back: a death age or
' a date in kanji, and an anniversary's kanji name back to its year count.
Public Class Module1JobsTests

    <Fact>
    Public Sub AgesAndDatesAreWrittenInKanji()
        Assert.Equal("八十八", VariableList.Module1.kanji("88"))
        Assert.Equal("十二", VariableList.Module1.kanji("12"))
        Assert.Equal("", VariableList.Module1.kanji("131"))
    End Sub

    <Fact>
    Public Sub KanjiNumeralsAndAnniversaryNamesAreReadBack()
        Assert.Equal("33", VariableList.Module1.GetNenkiMei("三十三"))
        Assert.Null(VariableList.Module1.GetNenkiMei("二"))
        Assert.Equal("1", VariableList.Module1.ChineseNumeralConversion("元"))
        Assert.Equal("祥月", VariableList.Module1.ChineseNumeralConversion("祥月"))
    End Sub

End Class
