Option Strict Off
Option Explicit On
Imports System.Text
Partial Public Class InitialValues

    '出納帳情報
    Public Shared Function IniKeiri_InitialValues(ByVal IniName As String) As Object
        ' Reads one cash-book setting from the Startup section of caltario.ini under
        ' Module1.SaraPath: KeiriColumnHeaderN (whether column N of the cash book is shown, as
        ' frmDisplayPreferences writes it) returns a Boolean; the original-slip rows
        ' (KaikeiNKamokuIDm, KaikeiNKouzaIDm, KaikeiNItemm), OriginalSlipFile and the slip
        ' templates (FilePathReceivingSlip, FilePathDisbursementSlip, FilePathReceipt) return a
        ' String.
        Dim section As String = "Startup"
        Dim filePath As Object
        Dim buff As StringBuilder
        Dim ret As UInt32

        'INIファイルのパス
        filePath = Module1.SaraPath & "\caltario.ini"
        'バッファーを準備
        buff = New StringBuilder(256)

        If IniName.StartsWith("KeiriColumnHeader") Then
            '表示する列（既定は表示）
            ret = modSystem.GetPrivateProfileString(section, IniName, CStr(True), buff, Convert.ToUInt32(buff.Capacity), filePath)
            IniKeiri_InitialValues = Boolean.Parse(buff.ToString)
        Else
            ret = modSystem.GetPrivateProfileString(section, IniName, "", buff, Convert.ToUInt32(buff.Capacity), filePath)
            IniKeiri_InitialValues = buff.ToString
        End If

    End Function

End Class
