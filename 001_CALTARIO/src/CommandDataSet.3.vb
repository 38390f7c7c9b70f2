Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class CommandDataSet

    '更新関数
	Public Shared Function UpdateSearchCreate(ByVal RegisterText As String, ByVal SelectText As String, ByVal SearchTableName As String, ByVal MDBName As String) As Boolean
		
		'コマンドオブジェクトの宣言
		Dim odbAdapter As OleDb.OleDbDataAdapter
		' Declared outside the Try so the Finally block can dispose them.
		Dim odtData As DataSet
		' ocnCon is given a value by exactly one path through the nested Select below, and is only
		' constructed there, not opened; the Try block opens it later. Each path builds a Jet 4.0
		' OLE DB connection string whose Data Source is the value
		' InitialValues.IniMDB_InitialValues returns for one key name, so that key decides which
		' database file both SQL statements run against. The connection is built before the Try,
		' so an exception thrown while building it goes straight to the caller, with no message
		' box and no Boolean result.
		Dim ocnCon As OleDb.OleDbConnection
		
		'実行の成否を格納する変数
		Dim blnErr As Boolean = True
		
		' Receives the exception in the Catch below.
		Dim er As Exception
		
        ' The variant is read from Module1.SARASoftName on every call, so the chosen file follows
        ' that value at the moment of the call.
        Select Case Module1.SARASoftName
            ' In this branch only MDBName matters; MSummary and SearchTableName are never read,
            ' unlike in the final Case Else. Worked example: MDBName "KeiriC" opens KeiriCFileName
            ' here. Under Kanden the same name also reaches KeiriCFileName, but only through that
            ' branch's Case Else. Under OverHaul it opens KeiriDFileName, because the variant
            ' branches test no name except "IE" and "Sql".
            Case Module1.SystemType.Keiri

                ' Select Case True followed by Case True always matches, so it adds no condition
                ' and the inner Select on MDBName runs on every Keiri call.
                Select Case True
                    Case True
                        ' The Keiri variant can open every listed file by exact name, including
                        ' the KeiriA to KeiriS files that the other variants use as their
                        ' defaults.
                        Select Case MDBName
                            ' Case labels compare the whole string, so a name with extra
                            ' characters, such as "Genzai1" or "Keiri" with a trailing space,
                            ' matches no label and drops to the SaraFileName default at the end.
                            Case "Genzai"
                                ' Genzai uses the same GenzaiFileName key here as in the final
                                ' Case Else branch, so a Genzai update reaches the same file under
                                ' Keiri and under any unlisted variant.
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("GenzaiFileName") & ";")
                            Case "Atena"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("AtenaFileName") & ";")
                            Case "Mirai"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("MiraiFileName") & ";")
                            ' "Sql" opens SqldataFileName, the same key that every variant except
                            ' Zaisan uses for this name. The final Case Else reaches that key only
                            ' through the SqlList table name.
                            Case "Sql"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                            Case "FileLink"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("FileLinkFileName") & ";")
                            ' This entry writes "Data Source = " with spaces around the equals
                            ' sign, unlike most entries. The OLE DB connection string parser trims
                            ' whitespace around keys and values, so it still names the IEFileName
                            ' file.
                            Case "IE"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                            ' "Keiri" with no letter opens KeiriFileName, a different key from
                            ' KeiriA through KeiriS. In the final Case Else branch, this key is
                            ' reached only through the four Company and Yakusou table names.
                            Case "Keiri"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriFileName") & ";")
                            ' KeiriA through KeiriS below are nineteen lettered keys. Each one
                            ' here is the same key that one variant branch uses as its default;
                            ' for example, KeiriA here and the E_Sire default both name
                            ' KeiriAFileName.
                            Case "KeiriA"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriAFileName") & ";")
                            Case "KeiriB"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriBFileName") & ";")
                            Case "KeiriC"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriCFileName") & ";")
                            Case "KeiriD"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriDFileName") & ";")
                            Case "KeiriE"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriEFileName") & ";")
                            Case "KeiriF"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriFFileName") & ";")
                            Case "KeiriG"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriGFileName") & ";")
                            Case "KeiriH"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriHFileName") & ";")
                            Case "KeiriI"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriIFileName") & ";")
                            Case "KeiriJ"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriJFileName") & ";")
                            Case "KeiriK"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriKFileName") & ";")
                            Case "KeiriL"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriLFileName") & ";")
                            Case "KeiriM"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriMFileName") & ";")
                            Case "KeiriN"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriNFileName") & ";")
                            Case "KeiriO"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriOFileName") & ";")
                            Case "KeiriP"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriPFileName") & ";")
                            Case "KeiriQ"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriQFileName") & ";")
                            Case "KeiriR"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriRFileName") & ";")
                            ' KeiriS is the last lettered key, and it is the one SHFD falls back
                            ' to.
                            Case "KeiriS"
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriSFileName") & ";")
                            ' A name matching no case, including Nothing or an empty string, opens
                            ' SaraFileName instead of raising an error.
                            Case Else
                                ' This is the same SaraFileName key the final Case Else opens when
                                ' Module1.MSummary is True, but here it is reached without reading
                                ' that flag.
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SaraFileName") & ";")
                        End Select
                End Select
            ' From here on each variant follows one pattern. "IE" and "Sql" open the shared
            ' IEFileName and SqldataFileName, and every other name opens one KeiriXFileName per
            ' variant, with the letters A through S each assigned to a single variant.
            Case Module1.SystemType.E_Sire
                'HACCPシステム
                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    ' Under E_Sire, names such as "Genzai", "Keiri" or "KeiriB" are not recognized
                    ' and open KeiriAFileName, so "IE" and "Sql" are the only names that leave
                    ' this variant's own file.
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriAFileName") & ";")
                End Select

            ' Paperwork defaults to KeiriBFileName, so here an MDBName of "Sara" or an empty
            ' string lands on KeiriB, not on SaraFileName as it would under Keiri.
            Case Module1.SystemType.Paperwork
                'ペーパーレス
                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriBFileName") & ";")
                End Select
            ' Zaisan ignores MDBName, so even "IE" or "Sql" open ZaisanFileName.
            Case Module1.SystemType.Zaisan
                '財産管理
                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("ZaisanFileName") & ";")
            ' Kanden defaults to KeiriCFileName, third in the letter sequence after E_Sire's A and
            ' Paperwork's B; Zaisan takes no letter.
            Case Module1.SystemType.Kanden

                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriCFileName") & ";")
                End Select
            ' OverHaul defaults to KeiriDFileName; as in the other lettered branches, passing its
            ' own name "KeiriD" and passing any unknown name give the same file.
            Case Module1.SystemType.OverHaul
                'Overhaulシステム

                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriDFileName") & ";")
                End Select
            ' MoldCal defaults to KeiriEFileName. KKCL further down has the same heading comment
            ' but falls back to KeiriMFileName, so the two variants never share a default file.
            Case Module1.SystemType.MoldCal

                'ーーーーーーーーーー金型管理ーーーーーーーーーーーーーーーーーーーーーーーーーーーーー

                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriEFileName") & ";")
                End Select
            ' META defaults to KeiriFFileName; only the exact strings "IE" and "Sql" send it
            ' elsewhere.
            Case Module1.SystemType.META

                'ーーーーーーーーーー給食管理システムーーーーーーーーーーーーーーーーーーーーーーーーーーーーー
                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriFFileName") & ";")
                End Select

            ' Gpal defaults to KeiriGFileName.
            Case Module1.SystemType.Gpal
                'ーーーーーーーーーー鉄道事業所システムーーーーーーーーーーーーーーーーーーーーーーーーーーーーー
                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriGFileName") & ";")
                End Select
            ' TRC has no heading comment; its default is KeiriHFileName.
            Case Module1.SystemType.TRC

                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriHFileName") & ";")
                End Select
            ' UnCollecter defaults to KeiriIFileName.
            Case Module1.SystemType.UnCollecter

                'ーーーーーーーーーー未収金管理システムーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーー
                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriIFileName") & ";")
                End Select

            ' BlueMoon defaults to KeiriJFileName.
            Case Module1.SystemType.BlueMoon
                'ーーーーーーーーーーBlueMoon給与ーーーーーーーーーーーーーーーーーーーーー
                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriJFileName") & ";")
                End Select
            ' Karihensai defaults to KeiriKFileName.
            Case Module1.SystemType.Karihensai
                'ーーーーーーーーーー仮返済管理システムーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーー
                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriKFileName") & ";")
                End Select
            ' YTC defaults to KeiriLFileName.
            Case Module1.SystemType.YTC
                'ーーーーーーーーーー保有機械管理システムーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーー
                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriLFileName") & ";")
                End Select
            ' KKCL defaults to KeiriMFileName, not to the KeiriE file that MoldCal uses.
            Case Module1.SystemType.KKCL
                'ーーーーーーーーーー金型管理ーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーー
                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriMFileName") & ";")
                End Select

            ' KNFS has no heading comment; its default is KeiriNFileName.
            Case Module1.SystemType.KNFS

                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriNFileName") & ";")
                End Select

            ' KKN defaults to KeiriOFileName.
            Case Module1.SystemType.KKN
                'ーーーーーーーーーー景観設備管理システムーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーー
                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriOFileName") & ";")
                End Select
            ' HOPE defaults to KeiriPFileName.
            Case Module1.SystemType.HOPE
                'ーーーーーーーーーー給与管理ーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーー
                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriPFileName") & ";")
                End Select
            ' SQK defaults to KeiriQFileName.
            Case Module1.SystemType.SQK
                'ーーーーーーーーーー請求管理システムーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーー
                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriQFileName") & ";")
                End Select
            ' KFB defaults to KeiriRFileName.
            Case Module1.SystemType.KFB
                'ーーーーーーーーーー老齢厚生年金調査用ーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーー
                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriRFileName") & ";")
                End Select
            ' SHFD defaults to KeiriSFileName, the last of the nineteen letters.
            Case Module1.SystemType.SHFD
                'ーーーーーーーーーー参加管理ーーーーーーーーーーーーーーーーーーーーーーーーーーーーーーー
                Select Case MDBName
                    Case "IE"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                    Case "Sql"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case Else
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriSFileName") & ";")
                End Select
            ' Every product variant not listed above lands here. The file is chosen by MDBName,
            ' then the MSummary flag, then the table name, in that order.
            Case Else
                '画面の情報によってマスター・外部ファイルを更新するよう変更
                Select Case MDBName
                    ' "Genzai" is matched ahead of the MSummary test, so in this branch it always
                    ' opens GenzaiFileName whatever that flag holds.
                    Case "Genzai"
                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("GenzaiFileName") & ";")
                    ' Every other MDBName comes here, including "Sql", "Keiri" and Nothing. Unlike
                    ' the variant branches, this branch gives "Sql" no label of its own.
                    Case Else
                        'サーバ情報取込
                        If Module1.MSummary = True Then
                            ' When MSummary is True, every name except "Genzai" opens
                            ' SaraFileName, including "IE". In this branch the IE file can
                            ' therefore be reached only with the flag False, and SearchTableName
                            ' is not consulted.
                            ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SaraFileName") & ";")
                        Else
                            ' Reached only with MSummary False. Worked example: MDBName "Sql" with
                            ' table "Company" fails this test and opens KeiriFileName, while
                            ' MDBName "Sql" with table "Orders" opens the path held in
                            ' Module1.KOleDbCon. The name "Sql" reaches SqldataFileName only when
                            ' the table is SqlList.
                            If MDBName = "IE" Then
                                ' This IE string has no spaces around the equals sign, unlike the
                                ' variant branches, but it reads the same IEFileName key.
                                ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
                            Else
                                ' With MSummary False and a name other than "IE", the table name
                                ' picks the file instead of MDBName. The four listed tables go to
                                ' KeiriFileName, SqlList goes to SqldataFileName, and any other
                                ' table goes to Module1.KOleDbCon.
                                Select Case SearchTableName
                                    ' A comma list in a Case label matches when SearchTableName
                                    ' equals any one of its entries, so Company, Yakusou and their
                                    ' Master tables all share the KeiriFileName file.
                                    Case "Company", "Yakusou", "MasterYakusou", "MasterCompany"
                                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriFileName") & ";")
                                    ' SqlList reaches SqldataFileName whatever MDBName holds, as
                                    ' long as MDBName is neither "Genzai" nor "IE".
                                    Case "SqlList"
                                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                                    ' Any table name outside the five listed, including Nothing or
                                    ' an empty string, comes here.
                                    Case Else
                                        ' Module1.KOleDbCon is placed inside Data Source here, so
                                        ' it has to hold a file path and not a full connection
                                        ' string.
                                        ocnCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Module1.KOleDbCon & ";")
                                End Select
                            End If
                        End If
                End Select
        End Select

        ' オブジェクトのインスタンス化
        Try
            ' The DataSet lives only for this call and is disposed in Finally.
            odtData = New DataSet
            ' SelectText is run first, through Fill, into a table named SearchTableName. If it
            ' throws, control jumps to the Catch and RegisterText is never executed.
            odbAdapter = New OleDb.OleDbDataAdapter(SelectText, ocnCon)
			' The update command shares ocnCon with the adapter. Because the connection is opened
			' explicitly below, Fill leaves it open for ExecuteNonQuery. RegisterText runs
			' directly rather than through the adapter's Update, so rows in the filled DataSet are
			' not written back.
			odbAdapter.UpdateCommand = New OleDb.OleDbCommand(RegisterText, ocnCon)

            '更新コマンド　作成
            odbAdapter.UpdateCommand.CommandType = CommandType.Text
            '接続を開く
            ocnCon.Open()
            'データの取り出し
            odbAdapter.Fill(odtData, SearchTableName)
            '更新コマンド　実行
            odbAdapter.UpdateCommand.ExecuteNonQuery()

            ' Reached only when both statements returned without an exception. An update that
            ' matched zero rows still counts as success, because the row count from
            ' ExecuteNonQuery is not checked.
            blnErr = False

        Catch er
            ' Any exception from opening, selecting or updating is shown as a modal warning with
            ' its message, and the call does not return until the user dismisses it.
            MessageBox.Show(er.Message, "更新処理", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Keeps the flag set so the caller receives True.
            blnErr = True

        Finally
            ' Closing and disposing in Finally releases the connection whether the update
            ' succeeded or not.
            If ocnCon Is Nothing = False Then
                ' Close runs first and does no harm when Open never succeeded, because closing a
                ' connection that is not open raises no error. Dispose then releases the object.
                ocnCon.Close()
                ocnCon.Dispose()
            End If
            ' Objects are disposed in the order connection, adapter, DataSet. None of them is
            ' returned, so nothing the select loaded outlives the call.
            odbAdapter.Dispose()
            ' An empty result from SelectText is not an error: Fill creates an empty table, the
            ' update still runs, and the DataSet is discarded here in every case. Only the Boolean
            ' flag leaves the function.
            odtData.Dispose()
        End Try

        ' Returns a failure flag rather than a success flag: True when opening, the select or the
        ' update threw, False when both statements ran. Callers test for False to detect success.
        Return blnErr

    End Function

End Class
