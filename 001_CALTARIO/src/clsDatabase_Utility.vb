' Compacts the program's Access database files through DAO. indexSet copies 31 file paths from
' InitialValues.IniMDB_InitialValues into the shared MDBFileName array. MDB_Optimisation calls it
' first, so every slot it reads is filled. It then passes a fixed set of those paths, plus a
' number of accounting files chosen by the AccountingNoCount setting, one at a time to
' DatabaseRefresh. DatabaseRefresh compacts each file into one fixed temporary file, copies that
' back over the source and deletes it, so calls must run one after another.
Imports Microsoft.VisualBasic
Imports system.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing

Imports Microsoft.Win32
Imports System.Security.Cryptography


Public Class clsDatabase_Utility
    Inherits System.Windows.Forms.Form
#Region "MDBファイル圧縮から"
    ''' <summary>
    ''' Paths in slots 0 to 30 (31 entries), shared by every caller and refilled on each indexSet
    ''' call; slots 14 to 30 hold the accounting files in the order MDB_Optimisation walks them.
    ''' </summary>
    Private Shared MDBFileName(30) As String
    Private Shared Function indexSet() As Boolean
        MDBFileName(0) = InitialValues.IniMDB_InitialValues("AtenaFileName").ToString()
        MDBFileName(1) = InitialValues.IniMDB_InitialValues("CSVFileName").ToString()
        MDBFileName(2) = InitialValues.IniMDB_InitialValues("FileLinkFileName").ToString()
        MDBFileName(3) = InitialValues.IniMDB_InitialValues("GenzaiFileName").ToString()
        MDBFileName(4) = InitialValues.IniMDB_InitialValues("IEFileName").ToString()
        MDBFileName(5) = InitialValues.IniMDB_InitialValues("KeiriRenumberFileName").ToString()
        MDBFileName(6) = InitialValues.IniMDB_InitialValues("MiraiFileName").ToString()
        MDBFileName(7) = InitialValues.IniMDB_InitialValues("SaraFileName").ToString()
        MDBFileName(8) = InitialValues.IniMDB_InitialValues("UnPaymentFileName").ToString()
        MDBFileName(9) = InitialValues.IniMDB_InitialValues("SqldataFileName").ToString()
        MDBFileName(10) = InitialValues.IniMDB_InitialValues("ZaisanFileName").ToString()
        MDBFileName(11) = InitialValues.IniMDB_InitialValues("KeiriFileName").ToString()
        MDBFileName(12) = InitialValues.IniMDB_InitialValues("KeiriAFileName").ToString()
        MDBFileName(13) = InitialValues.IniMDB_InitialValues("KeiriBFileName").ToString()
        MDBFileName(14) = InitialValues.IniMDB_InitialValues("KeiriCFileName").ToString()
        MDBFileName(15) = InitialValues.IniMDB_InitialValues("KeiriDFileName").ToString()
        MDBFileName(16) = InitialValues.IniMDB_InitialValues("KeiriEFileName").ToString()
        MDBFileName(17) = InitialValues.IniMDB_InitialValues("KeiriFFileName").ToString()
        MDBFileName(18) = InitialValues.IniMDB_InitialValues("KeiriGFileName").ToString()
        MDBFileName(19) = InitialValues.IniMDB_InitialValues("KeiriHFileName").ToString()
        MDBFileName(20) = InitialValues.IniMDB_InitialValues("KeiriIFileName").ToString()
        MDBFileName(21) = InitialValues.IniMDB_InitialValues("KeiriJFileName")
        MDBFileName(22) = InitialValues.IniMDB_InitialValues("KeiriKFileName")
        MDBFileName(23) = InitialValues.IniMDB_InitialValues("KeiriLFileName")
        MDBFileName(24) = InitialValues.IniMDB_InitialValues("KeiriMFileName")
        MDBFileName(25) = InitialValues.IniMDB_InitialValues("KeiriNFileName")
        MDBFileName(26) = InitialValues.IniMDB_InitialValues("KeiriOFileName")
        MDBFileName(27) = InitialValues.IniMDB_InitialValues("KeiriPFileName")
        MDBFileName(28) = InitialValues.IniMDB_InitialValues("KeiriQFileName")
        MDBFileName(29) = InitialValues.IniMDB_InitialValues("KeiriRFileName")
        MDBFileName(30) = InitialValues.IniMDB_InitialValues("KeiriSFileName")
    End Function

    ''' <summary>
    ''' Returns False on success and True when an exception reaches its Catch. A failed compaction
    ''' inside DatabaseRefresh is shown there and does not stop the run. An error reading
    ''' AccountingNoCount, or from the temporary-file deletion before a compaction, ends the run
    ''' with True.
    ''' </summary>
    Public Shared Function MDB_Optimisation() As Boolean
        indexSet()
        Try

            '住所録
            DatabaseRefresh(MDBFileName(0))
            '現在履歴
            DatabaseRefresh(MDBFileName(3))
            'IE
            DatabaseRefresh(MDBFileName(4))
            'SARA
            DatabaseRefresh(MDBFileName(7))
            'SQLDATA
            DatabaseRefresh(MDBFileName(9))
            'ZAISAN
            DatabaseRefresh(MDBFileName(10))
            '連携
            DatabaseRefresh(MDBFileName(11))
            DatabaseRefresh(MDBFileName(12))
            DatabaseRefresh(MDBFileName(13))
            ' Slots 11 to 13 are compacted for every setting; the count decides how many of slots
            ' 14 onward follow. For 4 the loop runs i = 0 only, giving slot 14; for 10 it covers
            ' slots 14 to 20; 20 takes all 17 slots 14 to 30. Any other number adds none, and a
            ' value CInt cannot convert throws, so the method returns True.
            Dim accountingNumber As Integer = CInt(InitialValues.IniMDB_InitialValues("AccountingNoCount"))
            Select Case accountingNumber
                Case 4, 5, 6, 7, 8, 9, 10
                    '個数分個々の会計を圧縮
                    For i As Integer = 0 To (accountingNumber - 4)
                        DatabaseRefresh(MDBFileName(i + 14))
                    Next
                Case 20
                    For i As Integer = 0 To 16
                        DatabaseRefresh(MDBFileName(i + 14))
                    Next
            End Select
            Return False
        Catch ex As Exception
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Compacts one database by writing a compacted copy to c:\caltario\abc.mdb and copying it back
    ''' over the source, so the source keeps its path. DAO's CompactDatabase refuses an existing
    ''' destination, which is why any leftover temporary file is deleted first; the source must not
    ''' be held open elsewhere.
    ''' </summary>
    Public Shared Function DatabaseRefresh(ByVal strSourceFileName As String)
        Dim DbSource As DAO.DBEngine
        DbSource = New DAO.DBEngine
        Dim strDestinationFileName As String
        strDestinationFileName = "c:\caltario\abc.mdb"

        ' Dir returns an empty string when the file is absent. This Kill runs outside the Try, so
        ' a failure here propagates to the caller.
        If Dir(strDestinationFileName) <> "" Then
            Kill((strDestinationFileName))
        End If

        Try
            DbSource.CompactDatabase(strSourceFileName, strDestinationFileName)
            ' The extension is added only for the copy back, after compaction has already used the
            ' name as given, so a configured name without .mdb is written back to that name with
            ' .mdb appended.
            If strSourceFileName.ToLower().EndsWith(".mdb") = False Then
                strSourceFileName = strSourceFileName & ".mdb"
            End If
            ' FileCopy overwrites the source with the compacted copy, and deleting the temporary
            ' file afterwards frees the path for the next call.
            FileCopy(strDestinationFileName, strSourceFileName)
            Kill((strDestinationFileName))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Function
#End Region

End Class
