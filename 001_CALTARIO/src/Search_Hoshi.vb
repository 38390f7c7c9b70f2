''' <summary>
''' Maps each of the twelve branch characters to one of the seven names in NanaSei. Pairs of
''' branches share a name, while 子 and 午 each have their own. For example, 亥 gives index 1 (巨門星),
''' and any other input gives an empty string.
''' </summary>
Class Search_Hoshi

    Public Shared Function InitNanaSei(ByVal Eto As String) As String

        Dim NanaSei() As String = {"貧狼星", "巨門星", "禄存星", "文曲星", "廉貞星", "武曲星", "破軍星"}
        Dim Seiza As String

        Select Case Eto
            Case "子"
                Seiza = NanaSei(0)
            Case "丑", "亥"
                Seiza = NanaSei(1)
            Case "寅", "戌"
                Seiza = NanaSei(2)
            Case "卯", "酉"
                Seiza = NanaSei(3)
            Case "辰", "申"
                Seiza = NanaSei(4)
            Case "巳", "未"
                Seiza = NanaSei(5)
            Case "午"
                Seiza = NanaSei(6)
            Case Else
                Seiza = ""
        End Select

        Return Seiza
    End Function

End Class
