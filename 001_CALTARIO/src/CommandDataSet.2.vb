' Inserts one record into a Jet database by running a caller-supplied SQL statement, after
' choosing which .mdb file to connect to. The file is chosen in nested Select Case blocks: first
' by SARASoftName, then by MDBName, and for unlisted SARASoftName values by MSummary and
' SearchTableName. Each branch builds a Jet 4.0 OLE DB connection string around a path from
' IniMDB_InitialValues, IniSara_InitialValues or KOleDbCon. The connection is then opened,
' SelectText is filled into a local DataSet, and RegisterText is executed on the same open
' connection. The Boolean result is an error flag, so False means the insert succeeded.
Option Strict Off
Option Explicit On 
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Partial Public Class CommandDataSet

#Region "新規登録：2005/06/29 modifying '"
    '新規レコードを登録する
    Public Shared Function RegisterSearchCreate( _
                            ByVal RegisterText As String, _
                            ByVal SelectText As String, _
                            ByVal SearchTableName As String, _
                            ByVal MDBName As String) As Boolean

        ' Carries both the select command (SelectText) and the insert command (RegisterText) on
        ' one connection.
        Dim dataadapter As OleDbDataAdapter

        Dim dataset As DataSet
        ' Declared without a value; only the Select Case branches below assign it, and one path
        ' leaves it as Nothing.
        Dim connection As OleDbConnection

        ' Caption of the message box shown when any step in the Try block throws.
        Const Msg As String = "新規登録"

        ' Starts as True so that a failure anywhere before it is cleared is reported as an error;
        ' the fallback branch below also compares MSummary against it while it still holds True.
        Dim ErrFlag As Boolean = True

        ' SARASoftName selects a group of database files; numbers with no case of their own (1, 4,
        ' 7, 15, or anything above 25) drop into Case Else at the end.
        Select Case SARASoftName
            Case 0

                ' Within group 0, MDBName names the file directly, and any name not listed here
                ' falls to the SaraFileName file.
                Select Case MDBName
                    Case "Genzai"
                        ' The Data Source is the path IniMDB_InitialValues returns for the given
                        ' key; every connection in this method uses the same Jet 4.0 provider.
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("GenzaiFileName") & ";")
                    Case "Atena"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("AtenaFileName") & ";")
                    Case "Mirai"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("MiraiFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case "otoba"
                        ' Unlike its siblings, "otoba" reads its path from IniSara_InitialValues
                        ' rather than IniMDB_InitialValues.
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniSara_InitialValues("otobaFileName") & ";")
                    Case "csv"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("CSVFileName") & ";")
                    Case "CheckItemPosting"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("CheckItemPostingFileName") & ";")
                    Case Else '税用
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SaraFileName") & ";")

                End Select

            ' Groups 2, 3 and 8 through 25 (except 15) share one pattern: "IE" and "Sql" go to the
            ' common IEFileName and SqldataFileName files, and every other MDBName goes to the
            ' group's own file, here KeiriAFileName.
            Case 2
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriAFileName") & ";")
                End Select

            Case 3
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriBFileName") & ";")
                End Select

            ' Groups 5 and 6 ignore MDBName, so every call in group 5 uses ZaisanFileName whatever
            ' name is passed.
            Case 5
                connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("ZaisanFileName") & ";")

            ' Every call in group 6 goes to IEFileName, even when MDBName is "Sql".
            Case 6
                connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("IEFileName") & ";")

            ' For example, SARASoftName 8 with MDBName "Sql" opens SqldataFileName, while MDBName
            ' "Genzai" is not special here and opens KeiriCFileName.
            Case 8

                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriCFileName") & ";")
                End Select

            Case 9
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriDFileName") & ";")
                End Select

            Case 10
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriEFileName") & ";")
                End Select

            Case 11
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriFFileName") & ";")
                End Select

            Case 12
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriGFileName") & ";")
                End Select

            Case 13
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriHFileName") & ";")
                End Select

            Case 14
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriIFileName") & ";")
                End Select

            ' There is no Case 15, so SARASoftName 15 falls through to Case Else; 16 uses
            ' KeiriJFileName.
            Case 16
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriJFileName") & ";")
                End Select

            Case 17
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriKFileName") & ";")
                End Select

            Case 18
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriLFileName") & ";")
                End Select

            Case 19
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriMFileName") & ";")
                End Select

            Case 20
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriNFileName") & ";")
                End Select

            Case 21
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriOFileName") & ";")
                End Select

            Case 22
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriPFileName") & ";")
                End Select

            Case 23
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriQFileName") & ";")
                End Select

            Case 24
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriRFileName") & ";")
                End Select

            Case 25
                Select Case MDBName
                    Case "IE"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriSFileName") & ";")
                End Select
            ' Fallback for every SARASoftName value not listed above. The outer Select Case on
            ' MDBName has only a Case Else, so the choice here is made by MSummary, MDBName and
            ' SearchTableName.
            Case Else

                '★最後に、
                Select Case MDBName
                    Case Else
                        ' ErrFlag still holds True at this point, so Case ErrFlag matches when
                        ' MSummary equals True.
                        Select Case MSummary
                            ' When MSummary is False, "IE" still goes to IEFileName; for any other
                            ' MDBName the name is ignored and the table name decides.
                            Case False
                                If MDBName = "IE" Then
                                    connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("IEFileName") & ";")
                                Else
                                    Select Case SearchTableName
                                        ' These four tables are read from the KeiriFileName file.
                                        ' For example, SearchTableName "MasterCompany" opens
                                        ' KeiriFileName whatever MDBName is, as long as it is not
                                        ' "IE".
                                        Case "Company", "Yakusou", "MasterYakusou", "MasterCompany"
                                            connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("KeiriFileName") & ";")
                                        Case "SqlList"
                                            connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SqldataFileName") & ";")
                                        Case Else
                                            ' Any other table uses KOleDbCon directly as the data
                                            ' source path, without a lookup.
                                            connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & KOleDbCon & ";")
                                    End Select
                                End If
                            Case ErrFlag
                                ' With MSummary True every call goes to SaraFileName, including
                                ' MDBName "IE".
                                connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IniMDB_InitialValues("SaraFileName") & ";")
                            ' In this branch only "IE" gets a connection. Any other MDBName leaves
                            ' connection as Nothing, so connection.Open below throws, the message
                            ' box appears, and the method returns True.
                            Case Else
                                If MDBName = "IE" Then
                                    connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & IniMDB_InitialValues("IEFileName") & ";")
                                End If
                        End Select

                End Select

        End Select

        Try
            dataset = New DataSet
            ' SelectText becomes the adapter's select command and RegisterText a separate insert
            ' command. Both share the one connection, so opening it once covers both.
            dataadapter = New OleDbDataAdapter(SelectText, connection)

            dataadapter.InsertCommand = _
                New OleDbCommand(RegisterText, connection)
            ' Text means RegisterText is sent as a literal SQL statement, not as a table or stored
            ' procedure name.
            dataadapter.InsertCommand.CommandType = CommandType.Text

            ' データベースをオープンする。
            connection.Open()

            ' Fill runs before the insert. Because the connection is already open, Fill leaves it
            ' open for ExecuteNonQuery. If SelectText fails, the exception skips the insert
            ' entirely. The rows go into a table named SearchTableName but are not read again
            ' before the DataSet is disposed.
            dataadapter.Fill(dataset, SearchTableName)

            ' 新規レコードを登録する。
            dataadapter.InsertCommand.ExecuteNonQuery()

            ' Cleared only after ExecuteNonQuery returns, so False comes back only when both the
            ' select and the insert ran without throwing. An insert that affects zero rows still
            ' counts as success.
            ErrFlag = False
        Catch e As Exception
            ' Every exception, such as an unreachable database file or malformed SQL, is shown to
            ' the user here and not rethrown. The caller sees only the True return value.
            MessageBox.Show(e.Message, Msg, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ErrFlag = True
        Finally
            ' The Nothing check covers the path where no branch above assigned a connection; Close
            ' and Dispose run on both the success and the failure paths.
            If Not connection Is Nothing Then
                ' データベースのクローズ

                connection.Close()

                'アンロードする.
                connection.Dispose()
            End If

            ' The adapter and dataset are created at the top of the Try block and released here
            ' whether or not the insert succeeded.
            dataadapter.Dispose()
            dataset.Dispose()

        End Try

        ' True means failure and False means success. Callers must test for True to detect an
        ' error; for example, a successful insert returns False.
        Return ErrFlag

    End Function
#End Region
End Class
