' Reads settings from INI files through the Windows profile calls and returns each value as
' Object. The Tana, MailAddress and URL readers accept only a fixed set of key names from the
' Startup section of caltario.ini under Module1.SaraPath. The general reader takes a type tag and
' returns text, a Boolean or an Integer from caltario.ini under Module1.GetAppPath(). The Rokuyo
' reader passes any key through to one fixed file. IniSaraConfig_InitialValues assigns no result
' and instead fills shared App variables from a file named after AppSoftID; the other readers
' build their own path and 256-character buffer on each call and keep nothing between calls.
Option Strict Off
Option Explicit On

Partial Public Class InitialValues
    '表示設定をシステム設定ファイルから取り込む
    Public Shared Function IniTana_InitialValues(ByVal IniName As String) As Object
        Dim RtnCode As Integer
        Dim Ret As UInt32
        Dim IniSettingFilex As Object
        ' A new local is always Nothing here, so every call reads caltario.ini in the folder given
        ' by Module1.SaraPath.
        If IniSettingFilex Is Nothing Then IniSettingFilex = Module1.SaraPath & "\caltario.ini"
        Dim KeyStr As String = ""
        ' The buffer holds 256 characters, so the profile call returns at most 255 characters of a
        ' value and cuts off longer ones.
        Dim aBuffer As New System.Text.StringBuilder(256)
        ' Each accepted name is read from the key of the same name, and all Tana keys default to
        ' an empty string when missing.
        Select Case IniName
            Case "HCalculationM"
                ' HCalculationM is the one key here with the default text 0, so a missing entry
                ' returns "0" rather than an empty string.
                Ret = GetPrivateProfileString("Startup", "HCalculationM", "0", aBuffer, aBuffer.Capacity, IniSettingFilex)
                KeyStr = aBuffer.ToString()
                IniTana_InitialValues = KeyStr
            Case "Tana7EndD"
                Ret = GetPrivateProfileString("Startup", "Tana7EndD", "", aBuffer, aBuffer.Capacity, IniSettingFilex)
                KeyStr = aBuffer.ToString()
                IniTana_InitialValues = KeyStr
            Case "Tana7EndM"
                Ret = GetPrivateProfileString("Startup", "Tana7EndM", "", aBuffer, aBuffer.Capacity, IniSettingFilex)
                KeyStr = aBuffer.ToString()
                IniTana_InitialValues = KeyStr
            Case "Tana7StartD"
                Ret = GetPrivateProfileString("Startup", "Tana7StartD", "", aBuffer, aBuffer.Capacity, IniSettingFilex)
                KeyStr = aBuffer.ToString()
                IniTana_InitialValues = KeyStr
            Case "Tana7StartM"
                Ret = GetPrivateProfileString("Startup", "Tana7StartM", "", aBuffer, aBuffer.Capacity, IniSettingFilex)
                KeyStr = aBuffer.ToString()
                IniTana_InitialValues = KeyStr
            Case "Tana8EndD"
                Ret = GetPrivateProfileString("Startup", "Tana8EndD", "", aBuffer, aBuffer.Capacity, IniSettingFilex)
                KeyStr = aBuffer.ToString()
                IniTana_InitialValues = KeyStr
            Case "Tana8EndM"
                Ret = GetPrivateProfileString("Startup", "Tana8EndM", "", aBuffer, aBuffer.Capacity, IniSettingFilex)
                KeyStr = aBuffer.ToString()
                IniTana_InitialValues = KeyStr
            Case "Tana8StartD"
                Ret = GetPrivateProfileString("Startup", "Tana8StartD", "", aBuffer, aBuffer.Capacity, IniSettingFilex)
                KeyStr = aBuffer.ToString()
                IniTana_InitialValues = KeyStr
            Case "Tana8StartM"
                Ret = GetPrivateProfileString("Startup", "Tana8StartM", "", aBuffer, aBuffer.Capacity, IniSettingFilex)
                KeyStr = aBuffer.ToString()
                IniTana_InitialValues = KeyStr
            ' Any other name leaves the function result unassigned, so the caller receives Nothing
            ' rather than an empty string.
            Case Else
                aBuffer = Nothing
                Ret = Nothing
        End Select
    End Function
    '***************************
    '表示設定をシステム設定ファイルから取り込む
    Public Shared Function IniMasterUser_InitialValues(ByVal IniName As String) As Object
        Dim RtnCode As Integer
        Dim Ret As UInt32
        Dim IniSettingFilex As Object
        If IniSettingFilex Is Nothing Then IniSettingFilex = Module1.SaraPath & "\caltario.ini"
        Dim KeyStr As String = ""
        Dim aBuffer As New System.Text.StringBuilder(256)
        ' Only MailAddress and URL are read, both defaulting to an empty string when the key is
        ' missing; any other name returns Nothing.
        Select Case IniName
            Case "MailAddress"
                Ret = GetPrivateProfileString("Startup", "MailAddress", "", aBuffer, aBuffer.Capacity, IniSettingFilex)
                KeyStr = aBuffer.ToString()
                IniMasterUser_InitialValues = KeyStr
            Case "URL"
                Ret = GetPrivateProfileString("Startup", "URL", "", aBuffer, aBuffer.Capacity, IniSettingFilex)
                KeyStr = aBuffer.ToString()
                IniMasterUser_InitialValues = KeyStr
            Case Else
                aBuffer = Nothing
                Ret = Nothing
        End Select
    End Function
    '***************************
    'Rokuyo設定をシステム設定ファイルから取り込む
    Public Shared Function IniRokuyo_InitialValues(ByVal IniName As String) As Object
        Dim RtnCode As Integer
        Dim Ret As UInt32
        Dim IniSettingFilex As Object
        ' The local starts as Nothing, so every call reads this one fixed file rather than a
        ' caltario.ini.
        If IniSettingFilex Is Nothing Then IniSettingFilex = "C:\CALTARIO\hol\20170203.ini"
        Dim KeyStr As String = ""
        Dim aBuffer As New System.Text.StringBuilder(256)
        ' IniName is used directly as the key with no check, so any Startup key in that file can
        ' be read; a missing key or a missing file gives an empty string.
        Ret = GetPrivateProfileString("Startup", IniName, "", aBuffer, aBuffer.Capacity, IniSettingFilex)
        KeyStr = aBuffer.ToString()
        IniRokuyo_InitialValues = KeyStr
    End Function
    '***************************
    '表示設定をシステム設定ファイルから取り込む
    Public Shared Function IniSettingFile_InitialValues(ByVal FieldFormat As String, ByVal ItemName As String, ByVal InitialValue As String) As Object
        Dim RtnCode As Integer
        Dim Ret As UInt32
        Dim IniSettingFilex As Object
        ' This reader takes caltario.ini from Module1.GetAppPath(), not from Module1.SaraPath like
        ' the Tana and MailAddress/URL readers, so the two can be different files.
        If IniSettingFilex Is Nothing Then IniSettingFilex = Module1.GetAppPath() & "\caltario.ini"
        Dim KeyStr As String = ""
        Dim KeyStr2 As Boolean = False
        Dim KeyStr3 As Integer = 0
        Dim aBuffer As New System.Text.StringBuilder(256)
        ' FieldFormat picks both the reading call and the type of the result, and InitialValue is
        ' the default for a missing key in each branch; any tag other than String, Boolean or
        ' Integer returns Nothing.
        Select Case FieldFormat
            Case "String"
                Ret = GetPrivateProfileString("Startup", ItemName, InitialValue, aBuffer, aBuffer.Capacity, IniSettingFilex)
                KeyStr = aBuffer.ToString()
                IniSettingFile_InitialValues = KeyStr
            Case "Boolean"
                ' A missing key yields InitialValue as text, and InitialValue must itself be True
                ' or False text, because Boolean.Parse below raises FormatException for anything
                ' else once the stored value fails to parse.
                Ret = GetPrivateProfileString("Startup", ItemName, InitialValue, aBuffer, aBuffer.Capacity, IniSettingFilex)
                ' Boolean.TryParse accepts only True or False, in any case and with surrounding
                ' spaces. Any other text, such as 1 or an empty entry, falls back to InitialValue.
                If Not Boolean.TryParse(aBuffer.ToString, KeyStr2) Then KeyStr2 = Boolean.Parse(InitialValue)
                IniSettingFile_InitialValues = KeyStr2
            Case "Integer"
                ' CInt(InitialValue) runs before the call, so a non-numeric InitialValue raises
                ' InvalidCastException even when the key exists; with InitialValue "5" and no
                ' entry, the result is 5.
                RtnCode = GetPrivateProfileInt("Startup", ItemName, CInt(InitialValue), CStr(IniSettingFilex))
                ' Converting the integer to text and back gives the same value.
                KeyStr3 = CInt(RtnCode.ToString)
                IniSettingFile_InitialValues = KeyStr3
            Case Else
                aBuffer = Nothing
                Ret = Nothing
        End Select
    End Function
    '***************************
    'ini項目をシステム設定ファイルから取り込む
    Public Shared Function IniSaraConfig_InitialValues() As Object

        Dim Ret As UInt32
        Dim CfgFile As String
        ' No separator is inserted between SaraConfig and AppSoftID, so SaraConfig must already
        ' end with a folder separator for the file to sit inside that folder.
        CfgFile = SaraConfig & AppSoftID & ".ini"

        Dim aBuffer As New System.Text.StringBuilder(256)
        ' One buffer is reused for every key, and each call overwrites its contents before
        ' ToString reads them.
        Ret = GetPrivateProfileString("Startup", "AppName", "", aBuffer, aBuffer.Capacity, CfgFile)
        AppSoftName = aBuffer.ToString()
        ' Each flag defaults to the text False, so a missing key gives False. CBool accepts True
        ' or False text and numbers, with 0 as False and any other number as True, so hoshi=1 sets
        ' AppHoshi to True; an empty value or other text raises InvalidCastException.
        Ret = GetPrivateProfileString("Startup", "hoshi", CStr(False), aBuffer, aBuffer.Capacity, CfgFile)
        AppHoshi = CBool(aBuffer.ToString())
        Ret = GetPrivateProfileString("Startup", "eidai", CStr(False), aBuffer, aBuffer.Capacity, CfgFile)
        AppEidai = CBool(aBuffer.ToString())
        Ret = GetPrivateProfileString("Startup", "jiten", CStr(False), aBuffer, aBuffer.Capacity, CfgFile)
        AppJiten = CBool(aBuffer.ToString())
        Ret = GetPrivateProfileString("Startup", "bonji", CStr(False), aBuffer, aBuffer.Capacity, CfgFile)
        AppBonji = CBool(aBuffer.ToString())
        Ret = GetPrivateProfileString("Startup", "rokuyo", CStr(False), aBuffer, aBuffer.Capacity, CfgFile)
        AppRokuyo = CBool(aBuffer.ToString())
        Ret = GetPrivateProfileString("Startup", "ihai", CStr(False), aBuffer, aBuffer.Capacity, CfgFile)
        AppIhai = CBool(aBuffer.ToString())
        Ret = GetPrivateProfileString("Startup", "echo", CStr(False), aBuffer, aBuffer.Capacity, CfgFile)
        AppEcho = CBool(aBuffer.ToString())
        Ret = GetPrivateProfileString("Startup", "xmlConvert", CStr(False), aBuffer, aBuffer.Capacity, CfgFile)
        AppXmlConvert = CBool(aBuffer.ToString())
        ' This one setting is read through IniNow_InitialValues rather than from CfgFile, and it
        ' is stored as text.
        HoshiSexCompute = IniNow_InitialValues("SexCompute").ToString()
        Ret = GetPrivateProfileString("Startup", "filelink", CStr(False), aBuffer, aBuffer.Capacity, CfgFile)
        Appfilelink = CBool(aBuffer.ToString())
        Ret = GetPrivateProfileString("Startup", "tanagyo", CStr(False), aBuffer, aBuffer.Capacity, CfgFile)
        AppTanagyo = CBool(aBuffer.ToString())
        ' No return value is assigned, so the function yields Nothing; callers get the settings
        ' through AppSoftName and the App flag variables set above.
        aBuffer = Nothing
        Ret = Nothing

    End Function


End Class
