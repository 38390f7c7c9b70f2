' Creates and tears down the shared Jet OLE DB connections by a database key. ConnectionText
' builds a new connection object into the variable for that key, taking the file path from the
' InitialValues settings. ConnectionClose closes and disposes the same variable. An unknown key
' falls to the Sara connection in both methods, so a create and a close with the same key always
' touch the same variable.
Imports System.Data.OleDb

Public Class SetOleDbconnection

    ''' <summary>
    ''' Only builds the connection object and does not open it, so opening is left to the caller.
    ''' Whatever object the variable held before is replaced without being closed here.
    ''' </summary>
    Public Shared Function ConnectionText(ByVal MDBName As String)

        '内部処理
        'OK 実行後 OK
        Select Case MDBName
            Case "Genzai"
                GOleDbconnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("GenzaiFileName") & ";")
            Case "Atena"
                AtenaOleDbconnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("AtenaFileName") & ";")
            Case "Mirai"
                MiraiOleDbconnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("MiraiFileName") & ";")
            Case "Zaisan"
                ZOleDbconnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("ZaisanFileName") & ";")
            Case "Houdic"
                HOleDbconnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("HoudicFileName") & ";")
            Case "Keiri"
                ' Keiri takes its path from KOleDbCon instead of the settings table, so that
                ' variable has to hold the database file name before this case runs.
                KOleDbconnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & KOleDbCon & ";")
            Case "FileLink"
                FOleDbconnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("FileLinkFileName") & ";")
            Case Else
                objOleDbconnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SaraFileName") & ";")
        End Select


    End Function

    Public Shared Function ConnectionClose(ByVal MDBName As String)

        '内部処理
        'OK 実行後 OK
        Select Case MDBName
            Case "Genzai"
                ' Close comes before Dispose for every key. Afterwards the variable still refers
                ' to the disposed object, so ConnectionText has to be called again before the
                ' connection is reused.
                GOleDbconnection.Close()
                GOleDbconnection.Dispose()
            Case "Atena"
                AtenaOleDbconnection.Close()
                AtenaOleDbconnection.Dispose()
            Case "Mirai"
                MiraiOleDbconnection.Close()
                MiraiOleDbconnection.Dispose()
            Case "Zaisan"
                ZOleDbconnection.Close()
                ZOleDbconnection.Dispose()
            Case "Houdic"
                HOleDbconnection.Close()
                HOleDbconnection.Dispose()
            Case "Keiri"
                KOleDbconnection.Close()
                KOleDbconnection.Dispose()
            Case "FileLink"
                FOleDbconnection.Close()
                FOleDbconnection.Dispose()
            Case Else
                objOleDbconnection.Close()
                objOleDbconnection.Dispose()
        End Select


    End Function

End Class
