''' <summary>
''' Holds the program's shared folder paths and declares the Windows API call that reads values from
''' INI-style profile files.
''' </summary>
Public Module ModuleInputData
    ''' <summary>
    ''' Root folder with no trailing backslash, because xlsFilePath appends its own, giving
    ''' "C:\CALTARIO\xls_user".
    ''' </summary>
    Public SaraPath As String = "C:\CALTARIO"

    ''' <summary>
    ''' Built once from SaraPath's initial value; later changes to SaraPath do not update it.
    ''' </summary>
    Public xlsFilePath As String = SaraPath & "\xls_user"


    ''' <summary>
    ''' Auto charset with LPTStr strings binds the Unicode entry point on current Windows; the
    ''' caller's StringBuilder needs at least nSize capacity, and the return is the count of
    ''' characters copied.
    ''' </summary>
    Declare Auto Function GetPrivateProfileString Lib "kernel32" Alias _
    "GetPrivateProfileString" (<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpApplicationName As String, _
     <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpKeyName As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpDefault As String, _
     ByVal lpReturnedString As System.Text.StringBuilder, _
     ByVal nSize As UInt32, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal lpFileName As String) As UInt32

End Module
