' Reads configurable labels and values for the program from the Startup section of caltario.ini,
' found in the folder held by SaraPath. A caller passes a key name, and IniBeliever_InitialValues
' looks it up through the Windows GetPrivateProfileString function. Each recognised key has its
' own fallback text, returned when the key or the whole file is absent, so most labels have a
' usable value before the ini file is edited. No state is kept in this class between calls. A key
' name not listed in the Select Case yields Nothing.
Imports System.Text

Partial Public Class InitialValues

#Region "便りん初期値取得"

    '-----------------------------------------------------------------------------
    '　機能：便りん初期値取得
    '　引数：IniName = 初期値名
    '　戻値：初期値情報
    '-----------------------------------------------------------------------------
    Public Shared Function IniBeliever_InitialValues(ByVal IniName As String) As Object

        Dim intRtn As Integer
        ' Receives the count of characters GetPrivateProfileString copied, not counting the
        ' terminating null. With the 256-character buffer it can reach at most 255, which marks a
        ' value that was cut short.
        Dim SectionRet As UInt32
        ' The ini file is always caltario.ini directly inside the SaraPath folder. The parts are
        ' joined with a literal backslash, so a SaraPath that already ends in a backslash gives a
        ' doubled separator.
        Dim FullPath As Object = SaraPath + "\caltario.ini"
        Dim res As StringBuilder
        Dim bRtn As Boolean
        ' Holds the text read for the chosen key; each matched branch overwrites it before
        ' returning it.
        Dim DefKey As String = ""

        bRtn = False
        ' The buffer's capacity of 256 is passed as its size. A value of 256 characters or more
        ' therefore comes back truncated to 255, because the last slot holds the terminating null.
        res = New StringBuilder(256)

        ' Key names are matched as whole strings. Under VB's default Option Compare Binary the
        ' match is case-sensitive, so "koumoku1" falls through to Case Else.
        Select Case IniName
            Case "CultType"
                ' CultType has an empty default, so a missing key or a missing file returns an
                ' empty string. A line written as CultType= with nothing after it gives the same
                ' result.
                SectionRet = GetPrivateProfileString("Startup", "CultType", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                ' Returning res.ToString directly gives the same string that the other branches
                ' return through DefKey.
                Return res.ToString

            Case "Koumoku1"
                ' Worked case: with no Koumoku1 line, the API copies the default 項目1 into res and
                ' returns 3, so the caller gets 項目1. With Koumoku1=Gardens in the file it returns
                ' 7 and the caller gets Gardens. A key present with an empty value returns an
                ' empty string, because the default is used only when the key is not found.
                SectionRet = GetPrivateProfileString("Startup", "Koumoku1", "項目1", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Koumoku2"
                ' Koumoku2 through Koumoku6 follow the same pattern, each falling back to 項目
                ' followed by its own number.
                SectionRet = GetPrivateProfileString("Startup", "Koumoku2", "項目2", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Koumoku3"
                SectionRet = GetPrivateProfileString("Startup", "Koumoku3", "項目3", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Koumoku4"
                SectionRet = GetPrivateProfileString("Startup", "Koumoku4", "項目4", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Koumoku5"
                SectionRet = GetPrivateProfileString("Startup", "Koumoku5", "項目5", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Koumoku6"
                SectionRet = GetPrivateProfileString("Startup", "Koumoku6", "項目6", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Bikou1"
                ' Bikou1 to Bikou3 fall back to 備考 with the matching number. Later Bikou keys use
                ' unrelated defaults, so a key's number cannot be used to build its default.
                SectionRet = GetPrivateProfileString("Startup", "Bikou1", "備考1", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Bikou2"
                SectionRet = GetPrivateProfileString("Startup", "Bikou2", "備考2", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Bikou3"
                SectionRet = GetPrivateProfileString("Startup", "Bikou3", "備考3", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Koumoku7"
                ' Koumoku7 to Koumoku11 sit after the Bikou keys. The order of the cases has no
                ' effect, since each names a distinct string.
                SectionRet = GetPrivateProfileString("Startup", "Koumoku7", "項目7", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Koumoku8"
                SectionRet = GetPrivateProfileString("Startup", "Koumoku8", "項目8", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Koumoku9"
                SectionRet = GetPrivateProfileString("Startup", "Koumoku9", "項目9", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Koumoku10"
                SectionRet = GetPrivateProfileString("Startup", "Koumoku10", "項目10", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Koumoku11"
                SectionRet = GetPrivateProfileString("Startup", "Koumoku11", "項目11", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "BelBochi"
                ' BelBochi, BelBochikanri, BelChiku and BelSuu1 fall back to fixed, unnumbered
                ' labels.
                SectionRet = GetPrivateProfileString("Startup", "BelBochi", "墓地名", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "BelBochikanri"
                SectionRet = GetPrivateProfileString("Startup", "BelBochikanri", "墓地管理費", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "BelChiku"
                SectionRet = GetPrivateProfileString("Startup", "BelChiku", "地区名", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "BelSuu1"
                SectionRet = GetPrivateProfileString("Startup", "BelSuu1", "回る順番", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "BKingaku1"
                ' BKingaku1 and BKingaku2 fall back to 金額 with their number. BKingaku3 to
                ' BKingaku5 restart the count at 1 under the 墓地金額 label.
                SectionRet = GetPrivateProfileString("Startup", "BKingaku1", "金額1", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "BKingaku2"
                SectionRet = GetPrivateProfileString("Startup", "BKingaku2", "金額2", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Bikou4"
                ' Bikou4 falls back to メモ rather than a numbered 備考 label. Bikou5 and Bikou6 fall
                ' back to 摘要1 and 摘要2, so their defaults do not follow the key numbers.
                SectionRet = GetPrivateProfileString("Startup", "Bikou4", "メモ", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Bikou5"
                SectionRet = GetPrivateProfileString("Startup", "Bikou5", "摘要1", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Bikou6"
                SectionRet = GetPrivateProfileString("Startup", "Bikou6", "摘要2", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "BKingaku3"
                SectionRet = GetPrivateProfileString("Startup", "BKingaku3", "墓地金額1", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "BKingaku4"
                SectionRet = GetPrivateProfileString("Startup", "BKingaku4", "墓地金額2", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "BKingaku5"
                SectionRet = GetPrivateProfileString("Startup", "BKingaku5", "墓地金額3", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "AcreBikou1"
                ' AcreBikou1 to AcreBikou3 fall back to 墓地備考 numbered 1 to 3.
                SectionRet = GetPrivateProfileString("Startup", "AcreBikou1", "墓地備考1", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "AcreBikou2"
                SectionRet = GetPrivateProfileString("Startup", "AcreBikou2", "墓地備考2", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "AcreBikou3"
                SectionRet = GetPrivateProfileString("Startup", "AcreBikou3", "墓地備考3", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "BelAtena"
                ' BelAtena falls back to the one-character string 様.
                SectionRet = GetPrivateProfileString("Startup", "BelAtena", "様", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyName1"
                ' The FamilyName keys default to an empty string, so unlike the label keys above
                ' they give no text until the ini file supplies one. A caller cannot tell a
                ' missing key from one set to nothing.
                SectionRet = GetPrivateProfileString("Startup", "FamilyName1", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyName2"
                SectionRet = GetPrivateProfileString("Startup", "FamilyName2", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyName3"
                SectionRet = GetPrivateProfileString("Startup", "FamilyName3", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyName4"
                SectionRet = GetPrivateProfileString("Startup", "FamilyName4", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyName5"
                SectionRet = GetPrivateProfileString("Startup", "FamilyName5", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyNameKana1"
                ' FamilyNameKana1 to FamilyNameKana5 likewise default to empty and pair by number
                ' with FamilyName1 to FamilyName5.
                SectionRet = GetPrivateProfileString("Startup", "FamilyNameKana1", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyNameKana2"
                SectionRet = GetPrivateProfileString("Startup", "FamilyNameKana2", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyNameKana3"
                SectionRet = GetPrivateProfileString("Startup", "FamilyNameKana3", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyNameKana4"
                SectionRet = GetPrivateProfileString("Startup", "FamilyNameKana4", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyNameKana5"
                SectionRet = GetPrivateProfileString("Startup", "FamilyNameKana5", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyName6"
                ' FamilyName6 to FamilyName10 and FamilyNameKana6 to FamilyNameKana10 extend both
                ' series with the same empty default. Each key has its own Case, so an eleventh
                ' entry needs a new Case.
                SectionRet = GetPrivateProfileString("Startup", "FamilyName6", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyName7"
                SectionRet = GetPrivateProfileString("Startup", "FamilyName7", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyName8"
                SectionRet = GetPrivateProfileString("Startup", "FamilyName8", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyName9"
                SectionRet = GetPrivateProfileString("Startup", "FamilyName9", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyName10"
                SectionRet = GetPrivateProfileString("Startup", "FamilyName10", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyNameKana6"
                SectionRet = GetPrivateProfileString("Startup", "FamilyNameKana6", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyNameKana7"
                SectionRet = GetPrivateProfileString("Startup", "FamilyNameKana7", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyNameKana8"
                SectionRet = GetPrivateProfileString("Startup", "FamilyNameKana8", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyNameKana9"
                SectionRet = GetPrivateProfileString("Startup", "FamilyNameKana9", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "FamilyNameKana10"
                SectionRet = GetPrivateProfileString("Startup", "FamilyNameKana10", "", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Bikou7"
                ' Bikou7 and Bikou8 fall back to 備考10 and 備考11, numbers that differ from the key
                ' names.
                SectionRet = GetPrivateProfileString("Startup", "Bikou7", "備考10", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Bikou8"
                SectionRet = GetPrivateProfileString("Startup", "Bikou8", "備考11", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Koumoku12"
                ' Koumoku12 to Koumoku15 resume the 項目 series with matching numbers.
                SectionRet = GetPrivateProfileString("Startup", "Koumoku12", "項目12", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Koumoku13"
                SectionRet = GetPrivateProfileString("Startup", "Koumoku13", "項目13", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Koumoku14"
                SectionRet = GetPrivateProfileString("Startup", "Koumoku14", "項目14", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Koumoku15"
                SectionRet = GetPrivateProfileString("Startup", "Koumoku15", "項目15", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Bikou9"
                ' Bikou9 falls back to 文字4 and Bikou10 to 屋号等, again unrelated to the key number.
                SectionRet = GetPrivateProfileString("Startup", "Bikou9", "文字4", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            Case "Bikou10"
                SectionRet = GetPrivateProfileString("Startup", "Bikou10", "屋号等", res, Convert.ToUInt32(res.Capacity), FullPath)
                DefKey = res.ToString
                Return DefKey

            ' Any name not listed above lands here, and no ini read takes place.
            Case Else
                res = Nothing
                ' After these assignments control reaches End Function without a Return, so this
                ' Object function yields Nothing. Callers must check for Nothing before using the
                ' result as a string.
                SectionRet = Nothing

        End Select

    End Function
#End Region


End Class
