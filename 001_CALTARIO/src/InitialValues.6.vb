' Reads one memorial-year or early-Bon setting from an INI file and returns it, falling back to a
' built-in default, as a single shared function in the partial InitialValues class. The caller
' passes a key name, and the Select Case sets that key's default.
' modSystem.GetPrivateProfileString then fills a StringBuilder from the Startup section, and the
' text is either parsed to a Boolean or returned unchanged. Nothing is cached: the path, buffer
' and default are rebuilt on every call, so each call reads the file again. Option Strict Off lets
' the Object-typed default and path go to the lookup, and the Object result be returned, without
' explicit casts.
Option Strict Off
Option Explicit On
Imports System.Text
Partial Public Class InitialValues

    '年忌情報
    Public Shared Function IniNenki_InitialValues(ByVal IniName As String) As Object
        ' Reads one setting from the Startup section of caltario.ini under Module1.SaraPath.
        ' IniName picks the key. YearN keys return a Boolean, and NenkiDesignation and the two
        ' EarlyBasin keys return a String. Any other name returns Nothing, so callers must convert
        ' the Object result to the type that matches the key they asked for.
        Dim section As String = "Startup"
        ' Declared as Object so that a Boolean or String default can share one variable. Under
        ' Option Strict Off it is converted when passed to the lookup, so if that parameter is a
        ' String, a default of True arrives as "True", which Boolean.Parse accepts later.
        Dim defVal As Object
        ' Holds the String produced by the & concatenation even though it is declared Object.
        ' SaraPath should not already end in a backslash, because one is put in front of the file
        ' name.
        Dim filePath As Object
        ' A fresh buffer is built on each call. Its Capacity is passed as the size the lookup may
        ' fill, so raising the 256 below is the way to allow longer stored values.
        Dim buff As StringBuilder
        Dim val As String = ""
        Dim nsize As Integer = 0
        ' Starts as False, but every Boolean branch overwrites it with the parsed value before
        ' returning it, so this initial value never reaches a caller.
        Dim def As Boolean = False
        Dim ret As UInt32

        'INIファイルのパス
        filePath = Module1.SaraPath & "\caltario.ini"
        'バッファーを準備
        buff = New StringBuilder(256)

        ' Each Case matches one exact key name. A name that differs in spelling matches no branch
        ' and falls through to Case Else.
        Select Case IniName
            ' Every YearN branch takes the same three steps: set the default, read the key, parse
            ' with Boolean.Parse. Boolean.Parse accepts only "True" or "False", in any letter case
            ' and with surrounding spaces ignored. A hand-edited value such as 1 or yes therefore
            ' throws FormatException out of this function instead of falling back to the default.
            ' Example: Year1boolean=false in the file yields False. With the standard profile API,
            ' a missing key yields the default, True.
            Case "Year1boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year1boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                ' The buffer was created empty for this call, so ToString returns only what the
                ' lookup just wrote. No text from another key can be mixed in.
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year3boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year3boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year7boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year7boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year13boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year13boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year17boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year17boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year23boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year23boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            ' Year25 defaults to False, unlike the True defaults on either side of it, so that
            ' year stays off until the INI turns it on.
            Case "Year25boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year25boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year27boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year27boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year33boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year33boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year37boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year37boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year43boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year43boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year47boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year47boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year50boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year50boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year100boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year100boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year150boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year150boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year200boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year200boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year250boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year250boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year300boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year300boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year350boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year350boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year400boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year400boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year450boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year450boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year500boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year500boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year550boolean"
                defVal = True
                ret = modSystem.GetPrivateProfileString(section, "Year550boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            ' From Year600 down to the last Boolean branch, every default is False. Among the
            ' entries above this one, all default to True except Year25.
            Case "Year600boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year600boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year650boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year650boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year700boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year700boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            ' The order of the branches does not change any result, since each Case matches a
            ' single name. Year70 through Year55 sit after Year700 but are read and parsed the
            ' same way.
            Case "Year70boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year70boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year60boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year60boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year80boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year80boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year90boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year90boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year31boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year31boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year61boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year61boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year40boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year40boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year66boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year66boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year75boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year75boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year170boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year170boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year230boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year230boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year130boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year130boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            ' Like the other keys with a False default, Year49 reads as off both when the key is
            ' missing and when it is set to False. A caller cannot tell these two cases apart from
            ' the result.
            Case "Year49boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year49boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year21boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year21boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def
            Case "Year55boolean"
                defVal = False
                ret = modSystem.GetPrivateProfileString(section, "Year55boolean", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                def = Boolean.Parse(buff.ToString)
                IniNenki_InitialValues = def

                '年忌設定
            Case "NenkiDesignation"
                ' The designation text is returned without trimming or validation. With the
                ' standard profile API, a key that is present but empty comes back as an empty
                ' String rather than this default.
                defVal = "回忌"
                ret = modSystem.GetPrivateProfileString(section, "NenkiDesignation", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                val = buff.ToString
                IniNenki_InitialValues = val

                '早盆会期 開始日付
            Case "EarlyBasinStartDate"
                ' Both early-Bon dates are returned as raw month/day text, without a year, and are
                ' not parsed here. A malformed value such as 8-1 only fails in a caller that
                ' converts it to a date.
                defVal = "8/1"
                ret = modSystem.GetPrivateProfileString(section, "EarlyBasinStartDate", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                val = buff.ToString
                IniNenki_InitialValues = val

                '早盆会期 終了日付
            Case "EarlyBasinEndDate"
                ' The end date is read on its own, and no relation to the start date is enforced
                ' here. A caller that treats the two as a range must compare them itself.
                defVal = "7/31"
                ret = modSystem.GetPrivateProfileString(section, "EarlyBasinEndDate", defVal, buff, Convert.ToUInt32(buff.Capacity), filePath)
                val = buff.ToString
                IniNenki_InitialValues = val
            ' For any unknown name, no branch assigns the function's return value, so it returns
            ' Nothing. A caller that applies CBool to that result gets False, so a misspelled
            ' Boolean key reads as off rather than raising an error.
            Case Else
                buff = Nothing
                ret = Nothing
        End Select

    End Function

End Class
