Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
''' <summary>
''' Startup and support routines: Main runs the trial-period check, the single-instance check, the
''' password prompt, the data-file restore, the loading of settings into globals and then the first
''' form. Around that it has helpers that read and write the per-user and machine-wide registry
''' keys, and a list/combo search helper that calls the Win32 API.
''' </summary>
Module modSystem
	
	'System declarations
	'INIファイルから設定内容を読み込み時に必要となる宣言
	Public Declare Auto Function GetPrivateProfileString Lib "kernel32" (<MarshalAs(UnmanagedType.LPTStr)> ByVal lpApplicationName As String, <MarshalAs(UnmanagedType.LPTStr)> ByVal lpKeyName As String, <MarshalAs(UnmanagedType.LPTStr)> ByVal lpDefault As String, <MarshalAs(UnmanagedType.LPTStr)> ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As UInteger, <MarshalAs(UnmanagedType.LPTStr)> ByVal lpFileName As String) As UInteger

	' GetPrivateProfileIntA -- ある項目の値を数値で返す
	Public Declare Function GetPrivateProfileInt Lib "kernel32" Alias "GetPrivateProfileIntA" (<MarshalAs(UnmanagedType.LPStr)> ByVal IpApplicationName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal IpKeyName As String, ByVal IpDefault As Integer, <MarshalAs(UnmanagedType.LPStr)> ByVal IpFileName As String) As Integer
	
	'
	'■タイトル文字
	Public strAppTitle As String
	'
	'■バージョン
	Public strAppVer As String
	
	''' <summary>
	''' Window message IDs for LookupItem. The FIND variants match an item that begins with the
	''' text, the EXACT variants match the whole item text, and the system compares both without
	''' regard to case.
	''' </summary>
	Public Const LB_FINDSTRING As Short = &H18F
	Public Const LB_FINDSTRINGEXACT As Short = &H1A2
	Public Const CB_FINDSTRING As Short = &H14C
	Public Const CB_FINDSTRINGEXACT As Short = &H158
	
	''' <summary>
	''' The ANSI SendMessage is declared with lParam as a String, so the search text is marshaled as
	''' a pointer to an ANSI string. The window handle is passed as a 32-bit Integer.
	''' </summary>
	Declare Function SendMessagebyString Lib "user32"  Alias "SendMessageA"(ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As String) As Integer
	
	''' <summary>
	''' The field order and types here form the native layout handed to SHFileOperation by
	''' reference, so reordering or retyping a field would change what the shell reads.
	''' </summary>
	Public Structure SHFILEOPSTRUCT
		Dim hwnd As Integer
		Dim wFunc As Integer
		Dim pFrom As String
		Dim pTo As String
		Dim fFlags As Short
		Dim fAnyOperationsAborted As Integer
		Dim hNameMappings As Integer
		Dim lpszProgressTitle As String
	End Structure
	
	''' <summary>
	''' The structure is passed ByRef so the shell can write its results, such as
	''' fAnyOperationsAborted, back into the caller's copy.
	''' </summary>
	Public Declare Function SHFileOperation Lib "shell32"  Alias "SHFileOperationA"(ByRef lpFileOp As SHFILEOPSTRUCT) As Integer
	
    ''' <summary>
    ''' Each data file under C:\CALTARIO that is missing is restored from the SaraBackUpData folder.
    ''' Files that already exist are kept, except Atena.mdb, which is also replaced when it is
    ''' empty. Any failed copy shows a message and ends the whole process with End, so the checks
    ''' after it never run. Main calls this before any database is opened.
    ''' </summary>
    Public Sub MDBcheck()
        'データベースファイルの存在確認
        If System.IO.File.Exists("C:\CALTARIO\Atena.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\Atena.mdb", "C:\CALTARIO\Atena.mdb", True)
            Catch exc As Exception
                ' The message is the file name followed by entry 14 of ERRORMSG.InitErrorMsg.
                ' Other files below use entry 15 instead, so the text differs by file. End stops
                ' the application at once without unwinding.
                MessageBox.Show("Atena.mdb" & ERRORMSG.InitErrorMsg(14).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        Else
            ' A file of 0 bytes is treated as unusable. Any larger size, even a single byte, is
            ' kept as it is.
            Dim fi As System.IO.FileInfo = New System.IO.FileInfo("C:\CALTARIO\Atena.mdb")
            Dim Len As Long = fi.Length
            If Len = 0 Then
                Try
                    ' The empty file is deleted first. If Kill throws, the copy is skipped and the
                    ' same Catch reports the error.
                    Kill("C:\CALTARIO\Atena.mdb")
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\Atena.mdb", "C:\CALTARIO\Atena.mdb", True)
                Catch exp As Exception
                    ' Unlike the other blocks, this message includes the exception text, so the
                    ' user sees why the delete or copy failed.
                    MessageBox.Show("Atena.mdbのコピーに失敗しました。" & vbCr & exp.Message, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If
        End If

        ' From here on each block follows one pattern: copy from the backup folder only when the
        ' target is absent, and end the program if the copy throws.
        If System.IO.File.Exists("C:\CALTARIO\Genzai2004.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\Genzai2004.mdb", "C:\CALTARIO\Genzai2004.mdb", True)
            Catch exc As Exception
                MessageBox.Show("Genzai2004.mdb" & ERRORMSG.InitErrorMsg(14).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\houdic2004.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\houdic2004.mdb", "C:\CALTARIO\houdic2004.mdb", True)
            Catch exc As Exception
                MessageBox.Show("houdic2004.mdb" & ERRORMSG.InitErrorMsg(14).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\houdicss.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\houdicss.mdb", "C:\CALTARIO\houdicss.mdb", True)
            Catch exc As Exception
                MessageBox.Show("houdicss.mdb" & ERRORMSG.InitErrorMsg(14).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        ' IE.mdb reports with entry 15, whereas the Atena, Genzai2004, houdic, Mirai, CALTARIO and
        ' Sqldata blocks use entry 14.
        If System.IO.File.Exists("C:\CALTARIO\IE.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\IE.mdb", "C:\CALTARIO\IE.mdb", True)
            Catch exc As Exception
                MessageBox.Show("IE.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\Mirai.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\Mirai.mdb", "C:\CALTARIO\Mirai.mdb", True)
            Catch exc As Exception
                MessageBox.Show("Mirai.mdb" & ERRORMSG.InitErrorMsg(14).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\CALTARIO.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\CALTARIO.mdb", "C:\CALTARIO\CALTARIO.mdb", True)
            Catch exc As Exception
                MessageBox.Show("CALTARIO.mdb" & ERRORMSG.InitErrorMsg(14).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\SARAKEIRI.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SARAKEIRI.mdb", "C:\CALTARIO\SARAKEIRI.mdb", True)
            Catch exc As Exception
                MessageBox.Show("SARAKEIRI.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\SaraKeiriA.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriA.mdb", "C:\CALTARIO\SaraKeiriA.mdb", True)
            Catch exc As Exception
                MessageBox.Show("SaraKeiriA.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\SaraKeiriB.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriB.mdb", "C:\CALTARIO\SaraKeiriB.mdb", True)
            Catch exc As Exception
                MessageBox.Show("SaraKeiriB.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\Sqldata.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\Sqldata.mdb", "C:\CALTARIO\Sqldata.mdb", True)
            Catch exc As Exception
                MessageBox.Show("Sqldata.mdb" & ERRORMSG.InitErrorMsg(14).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\Zaisan.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\Zaisan.mdb", "C:\CALTARIO\Zaisan.mdb", True)
            Catch exc As Exception
                MessageBox.Show("Zaisan.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\sara.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\sara.mdb", "C:\CALTARIO\sara.mdb", True)
            Catch exc As Exception
                MessageBox.Show("sara.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\csv.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\csv.mdb", "C:\CALTARIO\csv.mdb", True)
            Catch exc As Exception
                MessageBox.Show("csv.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\wareki.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\wareki.mdb", "C:\CALTARIO\wareki.mdb", True)
            Catch exc As Exception
                MessageBox.Show("wareki.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\KeiriRenumber.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\KeiriRenumber.mdb", "C:\CALTARIO\KeiriRenumber.mdb", True)
            Catch exc As Exception
                MessageBox.Show("KeiriRenumber.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If


        ' bank.mdb, filelink.mdb, the postal-code dictionary and MasterYearAnniversary.mdb are
        ' restored unconditionally, like the files above.
        If System.IO.File.Exists("C:\CALTARIO\bank.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\bank.mdb", "C:\CALTARIO\bank.mdb", True)
            Catch exc As Exception
                MessageBox.Show("bank.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\filelink.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\filelink.mdb", "C:\CALTARIO\filelink.mdb", True)
            Catch exc As Exception
                MessageBox.Show("filelink.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\PostalcodeDictionary.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\PostalcodeDictionary.mdb", "C:\CALTARIO\PostalcodeDictionary.mdb", True)
            Catch exc As Exception
                MessageBox.Show("PostalcodeDictionary.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

        If System.IO.File.Exists("C:\CALTARIO\MasterYearAnniversary.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\MasterYearAnniversary.mdb", "C:\CALTARIO\MasterYearAnniversary.mdb", True)
            Catch exc As Exception
                MessageBox.Show("MasterYearAnniversary.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If
        '前後のデータファイル有り無し
        Dim obj As Object
        ' The AccountingNoCount setting decides how many extra SaraKeiri files beyond A and B are
        ' required. With Option Strict Off, the Object is compared late-bound against the integers
        ' below. Any value other than 4, 10 or 20 restores none of them.
        obj = InitialValues.IniMDB_InitialValues("AccountingNoCount")
        '前後なし
        If obj = 4 Then
            ' With a value of 4, only SaraKeiriC.mdb is added.
            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriC.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriC.mdb", "C:\CALTARIO\SaraKeiriC.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriC.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If
        ElseIf obj = 10 Then
            ' With a value of 10, SaraKeiriC through SaraKeiriI are ensured, which is seven files.
            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriC.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriC.mdb", "C:\CALTARIO\SaraKeiriC.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriC.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriD.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriD.mdb", "C:\CALTARIO\SaraKeiriD.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriD.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriE.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriE.mdb", "C:\CALTARIO\SaraKeiriE.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriE.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriF.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriF.mdb", "C:\CALTARIO\SaraKeiriF.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriF.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriG.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriG.mdb", "C:\CALTARIO\SaraKeiriG.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriG.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriH.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriH.mdb", "C:\CALTARIO\SaraKeiriH.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriH.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriI.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriI.mdb", "C:\CALTARIO\SaraKeiriI.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriI.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If
        ElseIf obj = 20 Then
            ' With a value of 20, SaraKeiriC through SaraKeiriS are ensured, which is seventeen
            ' files. This is a superset of the files for a value of 10.
            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriC.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriC.mdb", "C:\CALTARIO\SaraKeiriC.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriC.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriD.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriD.mdb", "C:\CALTARIO\SaraKeiriD.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriD.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriE.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriE.mdb", "C:\CALTARIO\SaraKeiriE.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriE.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriF.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriF.mdb", "C:\CALTARIO\SaraKeiriF.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriF.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriG.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriG.mdb", "C:\CALTARIO\SaraKeiriG.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriG.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriH.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriH.mdb", "C:\CALTARIO\SaraKeiriH.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriH.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriI.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriI.mdb", "C:\CALTARIO\SaraKeiriI.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriI.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriJ.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriJ.mdb", "C:\CALTARIO\SaraKeiriJ.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriJ.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriK.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriK.mdb", "C:\CALTARIO\SaraKeiriK.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriK.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If
            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriL.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriL.mdb", "C:\CALTARIO\SaraKeiriL.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriL.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If
            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriM.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriM.mdb", "C:\CALTARIO\SaraKeiriM.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriM.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriN.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriN.mdb", "C:\CALTARIO\SaraKeiriN.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriN.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriO.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriO.mdb", "C:\CALTARIO\SaraKeiriO.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriO.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriP.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriP.mdb", "C:\CALTARIO\SaraKeiriP.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriP.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriQ.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriQ.mdb", "C:\CALTARIO\SaraKeiriQ.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriQ.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriR.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriR.mdb", "C:\CALTARIO\SaraKeiriR.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriR.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If

            If System.IO.File.Exists("C:\CALTARIO\SaraKeiriS.mdb") = False Then
                Try
                    System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\SaraKeiriS.mdb", "C:\CALTARIO\SaraKeiriS.mdb", True)
                Catch exc As Exception
                    MessageBox.Show("SaraKeiriS.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
            End If
        End If

        ' CheckItemPosting.mdb and sarajiinlist.xml are required whatever AccountingNoCount is.
        If System.IO.File.Exists("C:\CALTARIO\CheckItemPosting.mdb") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\CheckItemPosting.mdb", "C:\CALTARIO\CheckItemPosting.mdb", True)
            Catch exc As Exception
                MessageBox.Show("CheckItemPosting.mdb" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If
        ' The restore also covers this XML file, not only databases; a missing copy is still
        ' fatal.
        If System.IO.File.Exists("C:\CALTARIO\sarajiinlist.xml") = False Then
            Try
                System.IO.File.Copy("C:\CALTARIO\SaraBackUpData\sarajiinlist.xml", "C:\CALTARIO\sarajiinlist.xml", True)
            Catch exc As Exception
                MessageBox.Show("sarajiinlist.xml" & ERRORMSG.InitErrorMsg(15).ToString, "データインストール", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If
    End Sub
    ''' <summary>
    ''' WinForms needs a single-threaded apartment for dialogs and OLE-based controls. The steps run
    ''' in this order: trial check, duplicate-instance check, password prompt, splash with data-file
    ''' restore, registry defaults, settings load, XML creation, and finally the message loop for
    ''' the chosen form.
    ''' </summary>
    <STAThread()> _
    Sub Main()

        Dim strFirstDt As String

        Const gc_MsgBoxTitle As String = "機能限定版"

        ' Only the text "1" marks the limited edition. A missing value is returned as Nothing,
        ' which never equals "1", so the trial check is skipped.
        Dim strLimVer As String = CheckRegist_Limited("LimVer")
        ' A missing LimDt value comes back as Nothing, and in VB string comparison Nothing equals
        ' "", so the next test treats it as a first run.
        strFirstDt = CheckRegist_Limited("LimDt") 'レジストリに記録されている日付を読み込む

        If strLimVer = "1" Then

            ' On the first run the stored value is today plus one calendar month, written as a
            ' culture-formatted short date. DateTime.Parse below reads it back with the same
            ' culture.
            If strFirstDt = "" Then '初起動の場合、1ヶ月分プラスした時点を書き込む
                strFirstDt = DateAdd(DateInterval.Month, 1, Date.Now).ToShortDateString
                SetRegist_Limited("LimDt", strFirstDt)
            End If

            ' DateDiff in days counts the day boundaries from now to the stored date. For example,
            ' a stored date five days ahead gives 5. A stored date of today gives 0, and one in
            ' the past gives a negative number.
            Dim tr_Cnt As Long = DateDiff(DateInterval.Day, Date.Now, DateTime.Parse(strFirstDt))

            Select Case tr_Cnt

                ' From 1 to 7 days left, a warning is shown and startup continues whatever the
                ' answer. With 8 or more days left, nothing is shown.
                Case 1 To 7
                    If MessageBox.Show("機能限定版の使用期限は残り" & tr_Cnt & "日です。" & vbCr & vbCr & _
                                        "「沙羅製品版」をご購入される場合は「はい」をクリックして購入申込ページより申込頂くか、" & vbCr & _
                                        "「000-000-0000」までご連絡下さい。", gc_MsgBoxTitle, _
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        ' Process.Start on a non-executable target hands it to the shell's default
                        ' handler.
                        Call System.Diagnostics.Process.Start(SaraOrderAddress)
                    End If

                ' On the expiry day itself (0) or later, the expiry message is shown, the order
                ' page is optionally opened, and End then quits in every case.
                Case Is <= 0
                    If MessageBox.Show("機能限定版の使用期限は終了しました。" & vbCr & vbCr & _
                                    "「沙羅製品版」をご購入される場合は「はい」をクリックして購入申込ページより申込頂くか、" & vbCr & _
                                    "「000-000-0000」までご連絡下さい。", "「沙羅」申込", MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Question) = DialogResult.Yes Then
                        Call System.Diagnostics.Process.Start(SaraOrderAddress)
                    End If
                    End
            End Select
        End If

        '二重起動のチェック
        Dim objProces As Process
        ' Processes are counted by name only, so any other running process with the same
        ' executable name also makes this new instance exit silently. Exceptions from the lookup
        ' are ignored so that startup goes on.
        Try
            objProces = Process.GetCurrentProcess
            With objProces
                If Process.GetProcessesByName(.ProcessName).Length > 1 Then
                    End
                End If
            End With
        Catch ex As Exception
        End Try

        '
        '//アクセスキー・レジストリ関連
        CheckRegist(0)

        'スプラッシュ画面表示
        Dim splash As New frmSplash
        ' No message loop is running until Application.Run at the end of Main, so the explicit
        ' Refresh calls are what repaint the splash between steps.
        splash.Show()
        splash.Refresh()
        splash.ProgressMsg = "環境設定ファイルをロードしています……"
        splash.Refresh()
        splash.ProgressMsg = "ファイルを調べています……"
        ' The data files must be restored before INIFileRead opens a database below.
        MDBcheck()
        splash.Refresh()
        splash.ProgressMsg = "カレンダーデータをロードしています……"

        ' This writes a default form style only when no FORMSTYLE key exists yet.
        CheckRegistForm()       'レジストリ画面種類

        ' AppSoftID takes the SN value from the program's base registry key.
        AppSoftID = CheckRegistSN()

        Call InitialValues.IniSaraConfig_InitialValues() 'お客様情報の設定をXMLファイルへ

        splash.Refresh()
        splash.ProgressMsg = "メニューを起動しています……"

        ' INIFileRead loads the customer record into globals and writes the report XML files.
        ' CreateAIniFile_XML runs after it, which is the order its own comment requires.
        Call INIFileRead()  '｟保留｠INIFileRead で読み込んでいる（お客様情報を保存する）
		'環境設定ファイル～	DRO, DB Plus ,LIFEPOST,FTP ,通信方法, PowerPointファイルオープン

        Call CreatingXML.CreateAIniFile_XML() 'INIFileReadで環境設定ファイルcaltario.iniをロードした後CreateAIniFile_XMLを実行する
        ' The splash is closed before the first form starts its message loop.
        splash.Close()

		Dim Cmd() As String
		' Element 0 of the array is the executable path, so normally only the arguments after it
		' can be numeric.
		Cmd = System.Environment.GetCommandLineArgs()
        Dim ret As String = ""
        ' The last numeric argument wins. For example, the arguments "5 x 9" give "9". IsNumeric
        ' also accepts text such as "1.5", and the conversion to Long rounds it.
        For Each str As String In Cmd
            If IsNumeric(str) Then ret = str
        Next

		' With no numeric argument the main menu opens. Otherwise the number is stored in the
		' global ID and frmBelcho2 opens instead.
		If ret = "" Then
            Application.Run(New mainmenu)
        Else
            ID = CType(ret, Long)
            Application.Run(New frmBelcho2)
        End If
	End Sub

    ''' <summary>
    ''' Despite its name, this reads the customer record from the database, not from an INI file. It
    ''' fills the address, phone and fax globals, exports seven MasterAnnai rows as XML for reports,
    ''' creates the user configuration XML, and resets the session flags. Database errors are
    ''' reported with a message box and startup continues. As a Function without a return statement,
    ''' it returns Nothing.
    ''' </summary>
    Public Function INIFileRead()

        Dim dsAnna As DataSet
        Dim daAnna As OleDbDataAdapter

        '		'INIファイルから設定内容を読み込む
        Dim Result As Integer
        Try
            'レポート　ファイル保存場所 存在確認とコピー
            If System.IO.Directory.Exists("C:\CALTARIO\bin\Reports\") = False Then
                MkDir("C:\CALTARIO\bin\Reports\")
            End If

            ' The connection is kept in the module-level objOleDbconnection. Both Try blocks reuse
            ' it, and the Finally closes it. Fill opens and closes a closed connection by itself.
            objOleDbconnection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("SaraFileName") & ";")

            dsAnna = New DataSet                                              '
            daAnna = New OleDbDataAdapter("SELECT * FROM MasterUserEntry", objOleDbconnection)
            daAnna.Fill(dsAnna, "MasterUserEntry")

            ' Only the first row of MasterUserEntry is used. If the table is empty, indexing row 0
            ' throws, the Catch shows the message, and none of the globals below are set.
            Dim wTel1 As String = Trim(dsAnna.Tables("MasterUserEntry").DefaultView(0)("Tel1").ToString)
            Dim wTel2 As String = Trim(dsAnna.Tables("MasterUserEntry").DefaultView(0)("Tel2").ToString)
            Dim wTel3 As String = Trim(dsAnna.Tables("MasterUserEntry").DefaultView(0)("Tel3").ToString)
            Dim wFax1 As String = Trim(dsAnna.Tables("MasterUserEntry").DefaultView(0)("Fax1").ToString)
            Dim wFax2 As String = Trim(dsAnna.Tables("MasterUserEntry").DefaultView(0)("Fax2").ToString)
            Dim wFax3 As String = Trim(dsAnna.Tables("MasterUserEntry").DefaultView(0)("Fax3").ToString)

            TeraPost = dsAnna.Tables("MasterUserEntry").DefaultView(0)("PostalCode").ToString
            ' StrConv with Wide turns half-width characters into full-width ones, so "1-2" becomes
            ' "１－２".
            TeraAddress = StrConv(dsAnna.Tables("MasterUserEntry").DefaultView(0)("Address1").ToString, VbStrConv.Wide)
            Sangou = dsAnna.Tables("MasterUserEntry").DefaultView(0)("MountainTitle").ToString
            CultShuuha = dsAnna.Tables("MasterUserEntry").DefaultView(0)("Sect").ToString
            ' The phone number is kept in three forms. For parts "012", "345" and "678", TeraTel
            ' joins the full-width parts with "│", TeraTel2 is "012-345-678", and TeraTel3 is
            ' "(012)345-678".
            TeraTel = StrConv(wTel1, VbStrConv.Wide) & "│" & StrConv(wTel2, VbStrConv.Wide) & "│" & StrConv(wTel3, VbStrConv.Wide)
            TeraTel2 = wTel1 & "-" & wTel2 & "-" & wTel3
            TeraTel3 = "(" & wTel1 & ")" & wTel2 & "-" & wTel3
            TeraFax = StrConv(wFax1, VbStrConv.Wide) & "│" & StrConv(wFax2, VbStrConv.Wide) & "│" & StrConv(wFax3, VbStrConv.Wide)
            SakuJyuushoku = dsAnna.Tables("MasterUserEntry").DefaultView(0)("BuddhistTemple").ToString

            Dim i As Integer
            Dim JPTel As String = ""
            Dim JPFax As String = ""

            ' Each digit d selects the (d+1)th character of the numeral string, so "0" gives 〇 and
            ' "5" gives 五, and "012" becomes "〇一二". A non-digit character such as "-" makes CType
            ' throw, which jumps to the Catch before JPTeraTel is assigned.
            For i = 1 To Len(wTel1)
                JPTel = JPTel + Mid("〇一二三四五六七八九", CType(Mid(wTel1, i, 1), Integer) + 1, 1)
            Next i
            JPTel = JPTel & "│"
            For i = 1 To Len(wTel2)
                JPTel = JPTel + Mid("〇一二三四五六七八九", CType(Mid(wTel2, i, 1), Integer) + 1, 1)
            Next i
            JPTel = JPTel & "│"
            For i = 1 To Len(wTel3)
                JPTel = JPTel + Mid("〇一二三四五六七八九", CType(Mid(wTel3, i, 1), Integer) + 1, 1)
            Next i
            ' The three converted segments are joined with "│", the same separator TeraTel uses.
            JPTeraTel = JPTel

            For i = 1 To Len(wFax1)
                JPFax = JPFax + Mid("〇一二三四五六七八九", CType(Mid(wFax1, i, 1), Integer) + 1, 1)
            Next i
            JPFax = JPFax & "│"
            For i = 1 To Len(wFax2)
                JPFax = JPFax + Mid("〇一二三四五六七八九", CType(Mid(wFax2, i, 1), Integer) + 1, 1)
            Next i
            JPFax = JPFax & "│"
            For i = 1 To Len(wFax3)
                JPFax = JPFax + Mid("〇一二三四五六七八九", CType(Mid(wFax3, i, 1), Integer) + 1, 1)
            Next i
            JPTeraFax = JPFax

        Catch ex As Exception
            MsgBox("データベースが異常です。caltario.INIファイルを確認してください")
        End Try

        '帯封・宛名・窓あきシール用設定保存
        '２００８年１月２２日
        Try
            ' IDs 1 to 7 are queried one at a time, and each result is written to its own XML file
            ' in ReportsxmlFilePath. A missing ID still writes a file, with an empty table.
            For Result = 1 To 7
                '新バージョンを起動する場合－＞新バージョンの場所が既定位置へ
                dsAnna = New DataSet
                ' The ID is a loop integer, so building the SQL by concatenation only ever inserts
                ' the numbers 1 to 7.
                daAnna = New OleDbDataAdapter("SELECT MasterAnnai.* FROM MasterAnnai WHERE ID=" & Result & "", objOleDbconnection)
                daAnna.Fill(dsAnna, "MasterAnnai")

                ' The counter is compared as a string, so every case label is a quoted digit.
                Select Case Result.ToString
                    Case "1"
                        dsAnna.WriteXml(ReportsxmlFilePath & "\A4MadoAnnai" & ".xml")
                    Case "2"
                        dsAnna.WriteXml(ReportsxmlFilePath & "\A4TateAnnai" & ".xml")
                    Case "3"
                        dsAnna.WriteXml(ReportsxmlFilePath & "\B5Annai" & ".xml")
                    Case "4"
                        dsAnna.WriteXml(ReportsxmlFilePath & "\HagakiAnnai" & ".xml")
                    Case "5"
                        dsAnna.WriteXml(ReportsxmlFilePath & "\ChuuinNenki" & ".xml")
                    Case "6"
                        dsAnna.WriteXml(ReportsxmlFilePath & "\EidaiAnnai" & ".xml")
                    Case "7"
                        dsAnna.WriteXml(ReportsxmlFilePath & "\BelieverAnnai" & ".xml")
                End Select
            Next
        Catch ex As Exception
            MsgBox("データベースが異常です。caltario.INIファイルを確認してください")
        Finally
            ' This closes the shared connection whichever Try succeeded. The adapter and dataset
            ' disposed next are those from the last successful step.
            If Not objOleDbconnection Is Nothing Then objOleDbconnection.Close()
            daAnna.Dispose()
            dsAnna.Dispose()
        End Try

        ' Must run after the customer data above is loaded, as its comment notes.
        Call CreatingXML.CreateAUserConfiguration_XML() 'INIFileReadで環境設定ファイルcaltario.iniをロードした後CreateAUserConfiguration_XMLを実行する

        ' These session globals are reset on every start, so each screen behaves as on a first
        ' load.
        SARASoftName = 0 '毎回起動の場合、０にする
        MSummary = False    '集計画面ロードは各画面の第一起動とする
        KaikeiHouseNo = ""   'システムの起動の場合、first起動とする
        KaikeiSetainushi = ""   'システムの起動の場合、first起動とする

	End Function
    ''' <summary>
    ''' Returns the index that the native control reports for sItem, or -1 when nothing matches,
    ''' which is the not-found value the message returns. It also returns -1 when ctl is neither a
    ''' ComboBox nor a ListBox. The search is case-insensitive. It matches by prefix unless lFlag is
    ''' True, in which case the whole text must match.
    ''' </summary>
    Public Function LookupItem(ByRef ctl As Object, ByRef sItem As String, Optional ByRef lFlag As Boolean = False) As Integer
        '関数名       :LookupItem
        '機能         :一致する文字列を検索する
        '返り値       :インデックス番号
        '機能説明      :Lookupではリストが昇順でないと検索できないが
        '             :SendMessagebyString関数を用いると指定した文字列と
        '             :先頭が一致する項目を返す,昇順じゃなくてもOK
        '             :
        '             :
        '作成日付     :9/3/2000
        '備考         :第3引数がFalseの時は最初に一致した項目を返す
        '             :True の時は完全に一致する項目のみ返す.
        '             :項目が見つからない時は-1を返す
        Dim lMsg As Integer
        If IsNothing(lFlag) = True Then
            lFlag = False
        End If
        ' This is the default result for controls that neither case below handles.
        LookupItem = -1

        ' TypeName gives the exact runtime class name, so a control derived from ComboBox or
        ' ListBox under another name falls through and returns -1.
        Select Case TypeName(ctl)
            Case "ComboBox"     'コンボボックスの時
                If lFlag = True Then
                    lMsg = CB_FINDSTRINGEXACT
                Else
                    lMsg = CB_FINDSTRING
                End If
                ' Handle is resolved late-bound and narrowed to Int32. A wParam of -1 searches the
                ' whole list from its first item.
                LookupItem = SendMessagebyString(ctl.Handle.ToInt32(), lMsg, -1, sItem)
            Case "ListBox"      'リストボックスの時
                If lFlag = True Then
                    lMsg = LB_FINDSTRINGEXACT
                Else
                    lMsg = LB_FINDSTRING
                End If
                LookupItem = SendMessagebyString(ctl.Handle.ToInt32(), lMsg, -1, sItem)
        End Select

    End Function
    ''' <summary>
    ''' Reads the PWD key, preferring the current user's hive over the machine hive. When neither
    ''' exists, no prompt is shown. Type 1 reads the wachtwoord value and every other type reads the
    ''' string value. Main passes 0, so startup uses the string value.
    ''' </summary>
    Public Sub CheckRegist(ByVal PasswordType As Integer)
        Dim MyKey As Microsoft.Win32.RegistryKey
        Dim buf As String
        Dim PwForm As InputPwd
        MyKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Rhizome\Sara\PWD", False)
        If MyKey Is Nothing Then
            MyKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Rhizome\Sara\PWD", False)
        End If
        If MyKey Is Nothing Then
            Exit Sub
        End If


        Select Case PasswordType
            Case 1
                buf = CStr(MyKey.GetValue("wachtwoord"))

            Case Else
                buf = CStr(MyKey.GetValue("string"))
        End Select
        ' A missing value becomes Nothing, which VB treats as equal to "", so only a stored
        ' non-empty password opens the dialog.
        If buf <> "" Then
            PwForm = New InputPwd
            With PwForm
                .lblPasswordType.Text = PasswordType.ToString
                ' ShowDialog blocks startup until the InputPwd form closes. What happens to a
                ' wrong entry is decided inside that form.
                .ShowDialog()
                .Dispose()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Returns the wachtwoord value from the first PWD key found, or "" when neither hive has the
    ''' key. A key without that value yields Nothing.
    ''' </summary>
    Public Function Get_Password_Value_From_Registry() As String
        Dim MyKey As RegistryKey
        Dim buf As String
        MyKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Rhizome\Sara\PWD", False)
        If MyKey Is Nothing Then
            MyKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Rhizome\Sara\PWD", False)
        End If
        If MyKey Is Nothing Then
            Return ""
        End If
        buf = MyKey.GetValue("wachtwoord")

        Return buf
    End Function
    ''' <summary>
    ''' The same type-to-value mapping as CheckRegist is written to the current user's key, which
    ''' CreateSubKey creates if it is absent, and then to the machine key. The confirmation appears
    ''' even if the machine write failed.
    ''' </summary>
    Public Sub SetPasswd(ByVal Password As String, ByVal PasswordType As Integer)
        Dim MyKey As RegistryKey

        MyKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Rhizome\Sara\PWD")
        Select Case PasswordType
            Case 1
                MyKey.SetValue("wachtwoord", Password)
            Case Else
                MyKey.SetValue("string", Password)
        End Select
        MyKey = Nothing
        ' A user without administrator rights cannot write the machine-wide key; the user's key
        ' above, which CheckRegist and CheckPasswd read first, then holds the password alone.
        Try
            MyKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Rhizome\Sara\PWD")
            Select Case PasswordType
                Case 1
                    MyKey.SetValue("wachtwoord", Password)
                Case Else
                    MyKey.SetValue("string", Password)

            End Select
            MyKey.Close()
        Catch exc As Exception
        End Try

        MsgBox("パスワードを設定しました。", 0, "沙羅.NET 起動パスワードの設定")
    End Sub

    ''' <summary>
    ''' Compares with plain VB string equality against the value chosen by type. A stored value that
    ''' is missing reads as Nothing, which equals "", so an empty Password then matches. With no
    ''' declared type, the Boolean is returned boxed as Object.
    ''' </summary>
    Public Function CheckPasswd(ByVal Password As String, ByVal PasswordType As Integer)
        Dim MyKey As RegistryKey
        Dim buf As String
        MyKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Rhizome\Sara\PWD", False)
        If MyKey Is Nothing Then
            MyKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Rhizome\Sara\PWD", False)
        End If

        Select Case PasswordType
            Case 1
                buf = CStr(MyKey.GetValue("wachtwoord"))
            Case Else
                buf = CStr(MyKey.GetValue("string"))
        End Select
        If buf = Password Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Only when the FORMSTYLE key is absent from both hives is the default style 0 written. An
    ''' existing value is never touched.
    ''' </summary>
    Public Sub CheckRegistForm()
        Dim MyKey As RegistryKey
        MyKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Rhizome\Sara\FORMSTYLE", False)
        If MyKey Is Nothing Then
            MyKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Rhizome\Sara\FORMSTYLE", False)
        End If
        If MyKey Is Nothing Then
            FORMSTYLE(0)
        End If
    End Sub

    ''' <summary>
    ''' Number is a String, so the 0 passed from CheckRegistForm arrives as "0" and is stored as a
    ''' string value. The machine hive is used only if creating the user key returns Nothing.
    ''' </summary>
    Public Sub FORMSTYLE(ByVal Number As String)
        Dim MyKey As RegistryKey
        MyKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Rhizome\Sara\FORMSTYLE")
        If MyKey Is Nothing Then
            MyKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Rhizome\Sara\FORMSTYLE")
        End If
        MyKey.SetValue("string", Number)
    End Sub
    ''' <summary>
    ''' Returns the InstallPath value from the saraYBN key, looked up in the current user's hive
    ''' first and then in the machine hive.
    ''' </summary>
    Public Function CheckRegistYBN()
        'SetupFilePathYBNからの入手方法を変更
        '２００８年２月１３日

        Dim MyKey As RegistryKey
        MyKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Rhizome\Sara\saraYBN", False)

        If MyKey Is Nothing Then
            MyKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Rhizome\Sara\saraYBN", False)
        End If

        Return CStr(MyKey.GetValue("InstallPath"))

    End Function
	''' <summary>
	''' Returns the SN value from the program's base key, with the current user's hive taking
	''' precedence.
	''' </summary>
	Public Function CheckRegistSN()
		Dim MyKey As RegistryKey
		MyKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Rhizome\Sara", False)
		If MyKey Is Nothing Then
			MyKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Rhizome\Sara", False)
		End If
		Return CStr(MyKey.GetValue("SN"))
	End Function
    ''' <summary>
    ''' For WebSaveFG, a missing value is created as 0 in both hives and 0 is returned; otherwise
    ''' the stored value is returned as an Integer. Any other name is returned as text. Every
    ''' exception, including the case where the DRO key exists in neither hive, is swallowed, and
    ''' the function then returns Nothing.
    ''' </summary>
    Public Function CheckRegistFTP(ByVal ValueName As String)
        Dim MyKey As RegistryKey
        Try
            MyKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Rhizome\Sara\DRO", False)
            If MyKey Is Nothing Then
                MyKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Rhizome\Sara\DRO", False)
            End If
            Select Case ValueName
                Case "WebSaveFG"
                    ' CStr of a missing value gives Nothing rather than "", so the Is Nothing test
                    ' detects an absent value. An empty string would take the Else branch.
                    If CStr(MyKey.GetValue(ValueName)) Is Nothing Then
                        Try
                            MyKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Rhizome\Sara\DRO")
                            ' Setting an Integer stores a numeric DWORD value, whereas
                            ' SetRegistFTP stores its values as strings. If the machine write
                            ' throws, the user value is already set and 0 is still returned.
                            MyKey.SetValue("WebSaveFG", 0)
                            MyKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Rhizome\Sara\DRO")
                            MyKey.SetValue("WebSaveFG", 0)
                        Catch exc As Exception
                        End Try
                        Return 0
                    Else
                        Return CInt(MyKey.GetValue(ValueName))
                    End If
                Case Else
                    Return CStr(MyKey.GetValue(ValueName))
            End Select
        Catch exc As Exception
        End Try
    End Function
    ''' <summary>
    ''' Writes to the current user's key first, then to the machine key. If the machine write
    ''' throws, the error is swallowed and the user value stays written. Finally closes whichever
    ''' key was opened last.
    ''' </summary>
    Public Sub SetRegistFTP(ByVal ValueName As String, ByVal FTPKey As String)
        Dim MyKey As RegistryKey
        Try
            MyKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Rhizome\Sara\DRO")
            MyKey.SetValue(ValueName, FTPKey)
            MyKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Rhizome\Sara\DRO")
            MyKey.SetValue(ValueName, FTPKey)
        Catch exc As Exception
        Finally
            MyKey.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Both branches read the value the same way. A missing value comes back as Nothing, which Main
    ''' compares as equal to "".
    ''' </summary>
    Public Function CheckRegist_Limited(ByVal ValueName As String)
        Dim MyKey As Microsoft.Win32.RegistryKey

        MyKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Rhizome\Sara", False)
        If MyKey Is Nothing Then
            MyKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Rhizome\Sara", False)
        End If

        Select Case ValueName
            Case "LimVer"
                Return CStr(MyKey.GetValue(ValueName))
            Case Else
                Return CStr(MyKey.GetValue(ValueName))
        End Select
    End Function
    ''' <summary>
    ''' Follows the same two-hive write order and failure behavior as SetRegistFTP, applied to the
    ''' program's base key. Main uses it to store the trial expiry date.
    ''' </summary>
    Public Sub SetRegist_Limited(ByVal ValueName As String, ByVal FTPKey As String)
        Dim MyKey As RegistryKey
        Try
            MyKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Rhizome\Sara")
            MyKey.SetValue(ValueName, FTPKey)
            MyKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Rhizome\Sara")
            MyKey.SetValue(ValueName, FTPKey)
        Catch exc As Exception
        Finally
            MyKey.Close()
        End Try
    End Sub
End Module
