' Looks up one named start-up setting and returns it as an Object whose runtime type depends on
' the key. Every key except two fixed paths is read from the Startup section of caltario.ini in
' the folder returned by Module1.SaraPath, through the profile helpers in modSystem. Text keys
' come back as String, flag keys as Boolean, and report IDs and the window state as Integer, so
' callers must convert the result to the type their key yields. Option Strict Off lets the Boolean
' literals True and False stand in the default argument that the other string reads fill with
' text.
Option Strict Off
Option Explicit On

Partial Public Class InitialValues

    '初期値
    Public Shared Function IniSara_InitialValues(ByVal IniName As String) As Object
        ' Stays Nothing unless a Case arm assigns it, and Nothing is what the caller receives for
        ' an unknown key.
        Dim Value As Object

        Dim RetCode As Integer
        Dim rtn As UInt32
        ' Every key is read from the Startup section of caltario.ini in the SaraPath folder.
        Dim myFolderString As Object = Module1.SaraPath() & "\caltario.ini"

        Dim sb As System.Text.StringBuilder
        Dim rtnb As Boolean
        Dim rtni As Integer
        Dim retStr As String = ""
        rtni = 0
        rtnb = False
        ' One 256-character buffer serves whichever arm runs. Its Capacity is converted to UInt32
        ' and passed as the size limit, so a stored value is read only up to that length.
        sb = New System.Text.StringBuilder(256)

        Select Case IniName
            Case "AppName"
                ' Text keys all follow this pattern: read the key with an empty default, so an
                ' absent key yields an empty string rather than Nothing.
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "AppName", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "TeraName"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "TeraName", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "MailAddress"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "MailAddress", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "URL"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "URL", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "RDate"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "RDate", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "RKingaku1"
                rtn = modSystem.GetPrivateProfileString( _
                         "Startup", "RKingaku1", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "RKingaku2"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "RKingaku2", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "RName"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "RName", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "RUchiwake1"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "RUchiwake1", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "RUchiwake2"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "RUchiwake2", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "RUchiwake3"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "RUchiwake3", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "RUchiwake4"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "RUchiwake4", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "RUchiwake5"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "RUchiwake5", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "RUchiwake6"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "RUchiwake6", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "RYakushoku"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "RYakushoku", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "RChiku"
                ' Flag keys pass a Boolean default that is converted to its text form, so a
                ' missing RChiku reads as True. The text then goes to Boolean.Parse, which accepts
                ' only true or false in any letter case. Any other stored text throws
                ' FormatException out of this function instead of falling back to the default.
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "RChiku", True, sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                rtnb = Boolean.Parse(sb.ToString)
                Value = rtnb
            Case "ReportIDChuuin"
                ' Integer keys use the integer reader with 0 as the default, so a missing
                ' ReportIDChuuin gives 0.
                RetCode = modSystem.GetPrivateProfileInt( _
                                "Startup", "ReportIDChuuin", 0, myFolderString)
                rtni = RetCode
                Value = rtni
            Case "ReportAddressChuuin"
                ' When the key is absent, the default is a report file under the folder from
                ' Module1.ReportsFilePath, so the caller still gets a full path. A stored value
                ' replaces that path entirely.
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "ReportAddressChuuin", Module1.ReportsFilePath() & "\中陰表\オーソドックス.rpt", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "ReportIDChuuin2"
                RetCode = modSystem.GetPrivateProfileInt( _
                                "Startup", "ReportIDChuuin2", 0, myFolderString)
                rtni = RetCode
                Value = rtni
            Case "ReportAddressChuuin2"
                ' Uses the same default file as ReportAddressChuuin, so both report slots resolve
                ' to one layout until the ini sets this key separately.
                rtn = modSystem.GetPrivateProfileString("Startup", "ReportAddressChuuin2", Module1.ReportsFilePath() & "\中陰表\オーソドックス.rpt", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "ReportIDTacBeliever"
                RetCode = modSystem.GetPrivateProfileInt( _
                                "Startup", "ReportIDTacBeliever", 0, myFolderString)
                rtni = RetCode
                Value = rtni
            Case "ReportAddressTacBeliever"
                ' The address-label report defaults come from a different subfolder of the reports
                ' path than the two Chuuin reports.
                rtn = modSystem.GetPrivateProfileString("Startup", "ReportAddressTacBeliever", Module1.ReportsFilePath() & "\宛名\b2tac.rpt", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "ReportIDTacGenzai"
                RetCode = modSystem.GetPrivateProfileInt( _
                                "Startup", "ReportIDTacGenzai", 0, myFolderString)
                rtni = RetCode
                Value = rtni
            Case "ReportAddressTacGenzai"
                rtn = modSystem.GetPrivateProfileString("Startup", "ReportAddressTacGenzai", Module1.ReportsFilePath() & "\宛名\現在b2tac.rpt", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "BochiMainFileName"
                ' The default is built from Module1.ImagesFilePath rather than the reports path.
                rtn = modSystem.GetPrivateProfileString("Startup", "BochiMainFileName", Module1.ImagesFilePath() & "\BochiZentaiFit.jpg", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "otobaFileName"
                ' These two keys are not read from the ini at all. They return fixed paths, so
                ' editing caltario.ini has no effect on them.
                retStr = "C:\Program Files\otoba3\otoba.mdb"
                Value = retStr
            Case "otobaReName"
                retStr = "C:\Program Files\otoba3\otoba3.exe"
                Value = retStr
            Case "TukiFG"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "TukiFG", False, sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                rtnb = Boolean.Parse(sb.ToString)
                Value = rtnb
            Case "RSSAddress"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "RSSAddress", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "RSSFg"
                ' Same Boolean handling with a False default; stored text other than true or false
                ' makes the Parse call below throw.
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "RSSFg", False, sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                rtnb = Boolean.Parse(sb.ToString)
                Value = rtnb
            Case "HPTitle"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "HPTitle", "グーグル", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "HPAddress"
                rtn = modSystem.GetPrivateProfileString( _
                        "Startup", "HPAddress", "", sb, System.Convert.ToUInt32(sb.Capacity), myFolderString)
                retStr = sb.ToString
                Value = retStr
            Case "WindowState"
                ' Read as an integer with default 0. Only the raw number is returned, with no
                ' check against any range of window states.
                RetCode = modSystem.GetPrivateProfileInt( _
                                "Startup", "WindowState", 0, myFolderString)
                rtni = RetCode
                Value = rtni
            Case Else
                ' Unknown names fall here. Clearing these locals leaves Value unassigned, so the
                ' function returns Nothing.
                sb = Nothing
                rtn = Nothing
        End Select

        ' Returns a String, Boolean, Integer or Nothing, depending on the arm taken. The boxed
        ' result must be converted by the caller.
        Return Value
    End Function

End Class
