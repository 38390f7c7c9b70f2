' Part of a Windows Forms form that keeps shared integer fields and an error code common to all
' its instances, and declares a native call that checks the internet connection state.
Imports BelieverIns
Imports System.Data.oledb
Imports System.text.RegularExpressions
Imports GrapeCity.Win.Input
Imports System.Runtime.InteropServices

'信者登録画面
Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form
#Region " Windows フォーム デザイナで生成されたコード "

    Private components As System.ComponentModel.IContainer

#End Region

    '↓0506

    'フォーム中で使われている変数

    Private Shared SelectText As String
    ''' <summary>
    ''' These are Shared, so every open instance of this form reads and writes the same values.
    ''' </summary>
    Private Shared Day7int As Integer
    Private Shared Day27int As Integer
    Private Shared Day37int As Integer
    Private Shared Day47int As Integer
    Private Shared Day57int As Integer
    Private Shared Day67int As Integer
    Private Shared Day77int As Integer
    Private Shared Day87int As Integer
    Private Shared Day100int As Integer
    Private Shared ErrCode As ERRORMSG

    ''' <summary>
    ''' Windows API call that returns True when a connection is reported and sets lpdwFlags to
    ''' connection-type bits; dwReserved must be 0.
    ''' </summary>
    <DllImport("wininet.dll", EntryPoint:="InternetGetConnectedState")>
    Public Shared Function InternetGetConnectedState(ByRef lpdwFlags As Integer, ByVal dwReserved As Integer) As Boolean
    End Function
End Class
