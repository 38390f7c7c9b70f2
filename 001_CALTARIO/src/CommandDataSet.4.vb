' Runs a caller-supplied delete statement against one of several Jet OLE DB database files, after
' first running a caller-supplied select query on the same connection. The single shared function
' picks the file path in two stages. It first checks the running application code in
' Module1.SARASoftName. In most branches it then checks the MDBName argument, and it reads the
' path from the InitialValues lookups. Only the fallback branch also looks at SearchTableName,
' MSummary and KOleDbCon. Once the connection is built, the function opens it, fills a throwaway
' DataSet with the select, executes the delete, and closes and disposes the connection, adapter
' and data set in a Finally block; the Boolean result is inverted, True meaning an error occurred.
Imports System.Data.OleDb

Partial Public Class CommandDataSet

    ''' <summary>
    ''' Returns False when both statements ran and True when an exception was caught, after a
    ''' warning box has been shown, so callers must test for True to detect failure. RegisterText is
    ''' the SQL executed as the delete. SelectText is the query run first through the adapter.
    ''' SearchTableName names the local table the selected rows are loaded into and, in the fallback
    ''' branch, also steers the file choice. MDBName is a key that chooses the database file. Both
    ''' SQL strings are sent as plain command text with no parameters, so the caller must embed any
    ''' values.
    ''' </summary>
    Public Shared Function DeleteSearchCreate(ByVal RegisterText As String, ByVal SelectText As String, ByVal SearchTableName As String, ByVal MDBName As String) As Boolean
        'SearchTableNameに対するデータセット
        Dim ADO As System.Data.OleDb.OleDbDataAdapter

        ' Receives only the select results; nothing reads it after Fill, and it is disposed in the
        ' Finally block.
        Dim DSTable As System.Data.DataSet
        ' The one connection shared by the adapter, the delete command and the explicit Open; its
        ' Data Source is chosen by the Select Case below.
        Dim DBCon As System.Data.OleDb.OleDbConnection
        ' Starts in the error state; the result only becomes False if the Try block reaches its
        ' last step without an exception.
        DeleteSearchCreate = True

        ' The outer switch is on the running application, not on MDBName, so the same MDBName can
        ' open different files under different applications. MDBName only matters inside the
        ' branches that test it.
        Select Case Module1.SARASoftName
            '仮払清算システム
            Case Module1.eSoftCode.Kari
                ' Under the Kari application, each listed MDBName maps to its own settings key.
                ' For example, "Genzai" reads GenzaiFileName and "KeiriC" reads KeiriCFileName.
                Select Case MDBName
                    Case "Genzai"
                        ' Each case builds a Jet 4.0 OLE DB connection string whose Data Source is
                        ' the path stored under the named key, inserted as-is between the provider
                        ' prefix and the closing semicolon.
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("GenzaiFileName") & ";")
                    Case "Atena"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("AtenaFileName") & ";")
                    Case "Mirai"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("MiraiFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case "otoba"
                        ' This is the only case here that reads its path from
                        ' IniSara_InitialValues instead of IniMDB_InitialValues, so its file name
                        ' lives in the other settings lookup.
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniSara_InitialValues("otobaFileName") & ";")
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Keiri"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriFileName") & ";")
                    Case "KeiriA"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriAFileName") & ";")
                    Case "KeiriB"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriBFileName") & ";")
                    Case "FileLink"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("FileLinkFileName") & ";")
                    Case "KeiriC"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriCFileName") & ";")
                    Case "KeiriD"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriDFileName") & ";")
                    Case "KeiriE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriEFileName") & ";")
                    Case "KeiriF"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriFFileName") & ";")
                    Case "KeiriG"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriGFileName") & ";")
                    Case "KeiriH"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriHFileName") & ";")
                    Case "KeiriI"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriIFileName") & ";")
                    Case "CheckItemPosting"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("CheckItemPostingFileName") & ";")
                    Case "KeiriJ"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriJFileName") & ";")
                    Case "KeiriK"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriKFileName") & ";")
                    Case "KeiriL"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriLFileName") & ";")
                    Case "KeiriM"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriMFileName") & ";")
                    Case "KeiriN"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriNFileName") & ";")
                    Case "KeiriO"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriOFileName") & ";")
                    Case "KeiriP"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriPFileName") & ";")
                    Case "KeiriQ"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriQFileName") & ";")
                    Case "KeiriR"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriRFileName") & ";")
                    Case "KeiriS"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriSFileName") & ";")
                    Case Else
                        ' Any MDBName not listed above, such as a misspelled key, opens the
                        ' SaraFileName database rather than raising an error, so a wrong key shows
                        ' up only as a query against the wrong file.
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SaraFileName") & ";")
                End Select
                '経理A
            Case Module1.eSoftCode.KeiriA
                ' Each of KeiriA through KeiriS uses the same three-way pattern: "IE" opens
                ' IEFileName, "Sql" opens SqldataFileName, and every other MDBName opens that
                ' application's own file. For example, with SARASoftName = KeiriA, MDBName
                ' "Genzai" opens KeiriAFileName, not GenzaiFileName as it would under Kari.
                Select Case MDBName
                    Case "IE"
                        ' The spaces in "Data Source = " are trimmed by the connection string
                        ' parser, so this opens the same file as the unspaced form used in the
                        ' other cases.
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ' This default is what makes MDBName mostly irrelevant under KeiriA: only
                        ' "IE" and "Sql" escape the application's own file.
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriAFileName") & ";")
                End Select
                '経理B
            Case Module1.eSoftCode.KeiriB
                ' Same pattern as KeiriA, with KeiriBFileName as the default file.
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriBFileName") & ";")
                End Select
                '財産管理
            Case Module1.eSoftCode.Zaisan
                ' Zaisan ignores MDBName entirely, so even "IE" or "Sql" opens ZaisanFileName.
                DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("ZaisanFileName") & ";")
                'ファイルリンク
            Case Module1.eSoftCode.FileLink
                ' FileLink also ignores MDBName and always opens FileLinkFileName; under Kari, the
                ' same file is reached only through MDBName "FileLink".
                DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("FileLinkFileName") & ";")
                '経理C
            Case Module1.eSoftCode.KeiriC
                ' Same pattern again; with SARASoftName = KeiriC, MDBName "Sql" opens
                ' SqldataFileName and MDBName "Atena" falls through to KeiriCFileName.
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriCFileName") & ";")
                End Select
                '経理D
            Case Module1.eSoftCode.KeiriD
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriDFileName") & ";")
                End Select
                '経理E
            Case Module1.eSoftCode.KeiriE
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriEFileName") & ";")
                End Select
                '経理F
            Case Module1.eSoftCode.KeiriF
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriFFileName") & ";")
                End Select
                '経理G
            Case Module1.eSoftCode.KeiriG
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriGFileName") & ";")
                End Select
                '経理H
            Case Module1.eSoftCode.KeiriH
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriHFileName") & ";")
                End Select
                '経理I
            Case Module1.eSoftCode.KeiriI
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriIFileName") & ";")
                End Select
                '経理J
            Case Module1.eSoftCode.KeiriJ
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriJFileName") & ";")
                End Select
                '経理K
            Case Module1.eSoftCode.KeiriK
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriKFileName") & ";")
                End Select
                '経理L
            Case Module1.eSoftCode.KeiriL
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriLFileName") & ";")
                End Select
                '経理M
            Case Module1.eSoftCode.KeiriM
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriMFileName") & ";")
                End Select
                '経理N
            Case Module1.eSoftCode.KeiriN
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriNFileName") & ";")
                End Select
                '経理
            Case Module1.eSoftCode.KeiriO
                ' KeiriO to KeiriS follow the same pattern, each defaulting to the key carrying
                ' its own letter; for example, KeiriQ defaults to KeiriQFileName.
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriOFileName") & ";")
                End Select
                '経理
            Case Module1.eSoftCode.KeiriP
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriPFileName") & ";")
                End Select
                '経理
            Case Module1.eSoftCode.KeiriQ
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriQFileName") & ";")
                End Select
                '経理
            Case Module1.eSoftCode.KeiriR
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriRFileName") & ";")
                End Select
                '経理
            Case Module1.eSoftCode.KeiriS
                Select Case MDBName
                    Case "IE"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriSFileName") & ";")
                End Select
            ' Any application code not matched above lands here, where the choice depends first on
            ' the MSummary flag and, outside summary mode, on MDBName and then on the table name.
            Case Else
                If MSummary = False Then
                    ' Outside summary mode, MDBName "IE" takes priority over SearchTableName, so
                    ' even a "Company" search opens IEFileName.
                    If MDBName = "IE" Then
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Else
                        ' Otherwise the table name, not MDBName, picks the file. For example,
                        ' SearchTableName "Yakusou" opens KeiriFileName and "SqlList" opens
                        ' SqldataFileName, while a table such as "Orders" uses the path held in
                        ' KOleDbCon.
                        Select Case SearchTableName
                            Case "Company", "Yakusou", "MasterYakusou", "MasterCompany"
                                DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriFileName") & ";")
                            Case "SqlList"
                                DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                            Case Else
                                ' KOleDbCon is placed straight into Data Source, so it must hold a
                                ' file path and not a full connection string.
                                DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & KOleDbCon & ";")
                        End Select
                    End If
                Else
                    ' In summary mode the SaraFileName database is used whatever MDBName or
                    ' SearchTableName say.
                    If MSummary = True Then
                        DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SaraFileName") & ";")
                    Else
                        If MDBName = "IE" Then
                            DBCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                        End If
                    End If
                End If
        End Select

        ' Adapter creation, opening, the select and the delete all share one Try. A failure at any
        ' of these steps, including a missing database file, is therefore reported through the
        ' same message box and True result.
        Try
            'データセットを新規作成
            DSTable = New System.Data.DataSet

            'SearchTableNameに対するアダプタを新規作成
            ADO = New System.Data.OleDb.OleDbDataAdapter(SelectText, DBCon)

            ' The delete is attached as the adapter's DeleteCommand but is executed directly
            ' below, not through an adapter Update. It therefore runs exactly once, however many
            ' rows the select returned.
            ADO.DeleteCommand = New OleDbCommand(RegisterText, DBCon)
            ' CommandType.Text makes the provider treat RegisterText as an SQL statement. The
            ' connection is opened explicitly next because ExecuteNonQuery needs an open
            ' connection, whereas Fill alone would open and close it itself; since it is already
            ' open, Fill leaves it open for the delete.
            ADO.DeleteCommand.CommandType = CommandType.Text

            'ＤＢの接続を開く
            DBCon.Open()

            'SearchTableNameで複写処理を行う
            ADO.Fill(DSTable, SearchTableName)

            ' Runs only after Fill has succeeded, so a failing select stops the delete from ever
            ' executing. The affected-row count is discarded, so a delete that matches zero rows
            ' still returns False (success).
            ADO.DeleteCommand.ExecuteNonQuery()

            'エラー無し処理完了
            DeleteSearchCreate = False
        Catch ex1 As System.Exception
            ' Shows the raw exception text under a title meaning deletion processing. The user
            ' must press OK before the cleanup below runs and True is returned.
            MessageBox.Show(ex1.Message, "削除処理", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'エラー発生処理完了
            DeleteSearchCreate = True
        Finally
            'ＤＢの接続を閉じる
            If DBCon IsNot Nothing Then
                ' Runs on both success and failure, so the connection opened above is closed
                ' before the function returns either result.
                DBCon.Close()
                ' Dispose follows Close so the connection object is released; the next call builds
                ' a fresh connection from the selection above.
                DBCon.Dispose()
            End If

            'アダプタの破棄処理
            ADO.Dispose()
            'データセットの破棄
            DSTable.Dispose()
        End Try
    End Function

End Class
