' Works out the next sequence number for a form by running a caller-supplied count or maximum
' query against one of several Jet (.mdb) databases and returning the result plus one. The single
' shared function first picks the database file. It uses the global SARASoftName mode and the
' MDBName key, and in the fallback mode also the MSummary flag and MasterName; file paths come
' from the IniMDB_InitialValues lookup or from KOleDbCon. It then fills a DataSet table named
' after MasterName and reads the TotalCount column of its first row. Before returning, it closes
' and disposes the connection, adapter and DataSet. The caller's query must expose a column
' aliased TotalCount, otherwise the result falls back to 1.
Option Strict Off
Option Explicit On 
Imports System.Data.OleDb

Partial Public Class CommandDataSet

    ''' <summary>
    ''' Returns TotalCount + 1 from the first row of SQLText's result, or 1 when there are no rows,
    ''' the value is empty, the column is absent or the value does not parse as a Long. SQLText must
    ''' already be complete SQL for the chosen database, since it is passed through unchanged.
    ''' MasterName serves as the DataSet table name and, in the fallback mode, also steers the
    ''' database choice. If the query itself fails, an error box is shown and the function returns
    ''' the Long default of 0, which callers can tell apart from the 1 fallback.
    ''' </summary>
    Public Shared Function FormInitRMaxID(ByVal SQLText As String, ByVal MasterName As String, ByVal MDBName As String) As Long

        Dim dataAdapter As OleDbDataAdapter
        Dim dataSet As DataSet
        ' Exactly one branch below assigns this connection, and it is never opened explicitly
        ' here, because the data adapter's Fill opens a closed connection and closes it again
        ' afterwards.
        Dim KOleDB As OleDbConnection

        ' The database choice has two levels: the outer case is the global mode in SARASoftName,
        ' and the inner case is the MDBName string. Every Keiri variant has the same shape: "IE"
        ' and "Sql" go to shared files, and anything else, including an empty MDBName, goes to
        ' that variant's own file.
        Select Case SARASoftName
            Case SARASoft.Soumu
                Select Case MDBName
                    Case "Genzai"
                        ' In Soumu mode each recognised MDBName maps to its own INI key; for
                        ' example, MDBName "Atena" builds the Data Source from
                        ' IniMDB_InitialValues("AtenaFileName").
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("GenzaiFileName") & ";")
                    Case "Atena"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("AtenaFileName") & ";")
                    Case "Mirai"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("MiraiFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case "FileLink"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("FileLinkFileName") & ";")
                    ' In Soumu mode an unrecognised or empty MDBName falls back to the
                    ' SaraFileName database rather than raising an error.
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SaraFileName") & ";")
                End Select

            Case SARASoft.Keiri
                Select Case MDBName
                    Case "IE"
                        ' An "IE" request from any Keiri variant opens the same IEFileName
                        ' database, so the data there is common to every variant.
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ' Plain Keiri uses the KeiriAFileName key as its default, so Keiri and
                        ' Keiri_B through Keiri_S each default to a distinct lettered file.
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriAFileName") & ";")
                End Select

            Case SARASoft.Keiri_B
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriBFileName") & ";")
                End Select

            ' Zaisan, Kyousai and KOBE ignore both MDBName and MasterName: Zaisan reads the
            ' ZaisanFileName database, Kyousai the IEFileName database and KOBE the
            ' FileLinkFileName database.
            Case SARASoft.Zaisan
                KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("ZaisanFileName") & ";")
            Case SARASoft.Kyousai
                KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
            Case SARASoft.KOBE
                KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("FileLinkFileName") & ";")

            Case SARASoft.Keiri_C
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriCFileName") & ";")
                End Select

            Case SARASoft.Keiri_D
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriDFileName") & ";")
                End Select

            Case SARASoft.Keiri_E
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriEFileName") & ";")
                End Select

            Case SARASoft.Keiri_F
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriFFileName") & ";")
                End Select

            Case SARASoft.Keiri_G
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriGFileName") & ";")
                End Select

            Case SARASoft.Keiri_H
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriHFileName") & ";")
                End Select

            Case SARASoft.Keiri_I
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriIFileName") & ";")
                End Select

            Case SARASoft.Keiri_J
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriJFileName") & ";")
                End Select

            Case SARASoft.Keiri_K
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriKFileName") & ";")
                End Select

            Case SARASoft.Keiri_L
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriLFileName") & ";")
                End Select

            Case SARASoft.Keiri_M
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriMFileName") & ";")
                End Select

            Case SARASoft.Keiri_N
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriNFileName") & ";")
                End Select

            Case SARASoft.Keiri_O
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriOFileName") & ";")
                End Select

            Case SARASoft.Keiri_P
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriPFileName") & ";")
                End Select

            Case SARASoft.Keiri_Q
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriQFileName") & ";")
                End Select

            Case SARASoft.Keiri_R
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriRFileName") & ";")
                End Select

            Case SARASoft.Keiri_S
                Select Case MDBName
                    Case "IE"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriSFileName") & ";")
                End Select

            ' Any mode not listed above lands here. Only MDBName "Genzai" is recognised, and every
            ' other value is resolved first by the MSummary flag and then by MasterName.
            Case Else
                Select Case MDBName
                    Case "Genzai"
                        KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("GenzaiFileName") & ";")
                    Case Else
                        ' When MSummary is set, MasterName plays no part and the SaraFileName
                        ' database is always used.
                        If MSummary = True Then
                            KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SaraFileName") & ";") '現在の会社はなし
                        Else
                            ' These four master names read from the KeiriFileName database and
                            ' "SqlList" from the SqldataFileName database; a master name must
                            ' match one of these strings as given to be routed this way.
                            Select Case MasterName
                                Case "Company", "Yakusou", "MasterYakusou", "MasterCompany"
                                    KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriFileName") & ";")
                                Case "SqlList"
                                    KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                                Case Else
                                    ' Any other master name uses KOleDbCon directly as the file
                                    ' path, so it must already hold a full data source path when
                                    ' this branch is reached.
                                    KOleDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & KOleDbCon & ";")
                            End Select
                        End If
                End Select
        End Select

        Try
            ' Fill runs inside this Try, so a missing database file, a locked file or a syntax
            ' error in SQLText is caught by the outer handler below instead of escaping to the
            ' caller.
            dataAdapter = New OleDbDataAdapter(SQLText, KOleDB)
            dataSet = New DataSet

            ' Naming the table MasterName is what lets the following lines find it through
            ' dataSet.Tables(MasterName); with a different name here that lookup would return
            ' Nothing.
            dataAdapter.Fill(dataSet, MasterName)

            ' The DefaultView has no filter, so its Count equals the number of rows returned. An
            ' empty result is treated as nothing numbered yet, and the first number, 1, is
            ' returned.
            If dataSet.Tables(MasterName).DefaultView.Count = 0 Then
                FormInitRMaxID = 1
            Else
                Try
                    ' ToString turns a database Null into an empty string. So an aggregate such as
                    ' Max over an empty table, which yields one row holding Null, also gives 1.
                    If dataSet.Tables(MasterName).DefaultView(0).Item("TotalCount").ToString() = "" Then
                        FormInitRMaxID = 1
                    Else
                        ' Worked example: a TotalCount of "41" parses to 41 and the function
                        ' returns 42. The value must be an integer string, so "41.5" fails
                        ' Long.Parse and drops to the inner Catch.
                        FormInitRMaxID = Long.Parse(dataSet.Tables(MasterName).DefaultView(0).Item("TotalCount").ToString()) + 1
                    End If
                Catch ex As Exception
                    ' This inner Catch covers a missing TotalCount column, a non-numeric value and
                    ' a value beyond the Long range. All of these yield 1 rather than showing the
                    ' outer error box.
                    FormInitRMaxID = 1
                End Try
            End If

        Catch exp As Exception
            ' Only failures outside the TotalCount read reach this handler, chiefly from Fill. The
            ' user sees the message, but the function result stays unassigned, so the caller
            ' receives 0.
            MessageBox.Show(exp.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Cleanup runs on every path after the return value is set, so the caller never gets
            ' back an open connection; closing a connection that Fill has already closed is
            ' harmless.
            If Not KOleDB Is Nothing Then
                KOleDB.Close()
                KOleDB.Dispose()
            End If
            ' The adapter and DataSet are needed only for this one read, so they are disposed here
            ' together with the connection.
            dataAdapter.Dispose()
            dataSet.Dispose()
        End Try

    End Function

End Class
