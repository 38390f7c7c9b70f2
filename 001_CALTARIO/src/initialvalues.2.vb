' Reads configuration values from the [Startup] section of caltario.ini, a file in the directory
' held by Module1.SaraPath. IniMDB_InitialValues maps a key name to a database file or directory
' path, plus one integer setting. IniSort_InitialValues maps a key name to a sort-order string.
' Each call builds the INI path again, reads exactly one key through the Windows private-profile
' API and falls back to a fixed default written into the matching Select Case branch. Neither
' function stores anything between calls, and a key name that matches no case yields Nothing.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class InitialValues

#Region "MDB等ファイル名"
    ''' <summary>
    ''' Returns the database path stored under the given key in the [Startup] section of
    ''' caltario.ini. For "AccountingNoCount" it returns a count instead. Every case reads this same
    ''' section, and the key passed to the API is always the same text as the matched IniName.
    ''' </summary>
    Public Shared Function IniMDB_InitialValues(ByVal IniName As String) As Object

        'タイダンDB
        Dim lpAppName As String
        ' lpAppName, lpKeyName, nDefault and lpFileName are filled only in the AccountingNoCount
        ' branch, where they are passed to GetPrivateProfileInt as the section, the key, the
        ' fallback number and the INI path.
        Dim lpKeyName As String
        Dim nDefault As Integer
        Dim lpFileName As String

        Dim lpDefault As Object
        ' Receives the text that GetPrivateProfileString writes. Its capacity of 256 is passed as
        ' the buffer size, and the API keeps one slot for the terminating null. A stored value
        ' longer than 255 characters therefore comes back truncated.
        Dim lpString As System.Text.StringBuilder
        ' Holds the integer from GetPrivateProfileInt in the AccountingNoCount branch. It is reset
        ' to 0 below before any branch runs.
        Dim lRet As Integer
        Dim sRet As String

        ' GetPrivateProfileString returns the number of characters it copied, not counting the
        ' null. The string each branch returns is taken from lpString, not from this count.
        Dim nRet As UInteger

        ' lpDefault is declared just above and never assigned, so this branch always runs. Despite
        ' its name, it holds the INI file path (Module1.SaraPath plus "\caltario.ini"), not a
        ' default value.
        If lpDefault Is Nothing Then
            ' For example, if SaraPath is "C:\CALTARIO" this gives "C:\CALTARIO\caltario.ini". If
            ' SaraPath ended with a backslash, the joined path would contain a doubled separator.
            lpDefault = Module1.SaraPath & "\caltario.ini"
        End If

        sRet = ""
        lRet = 0

        ' The buffer is created fresh on each call, and each branch makes only one API call. No
        ' earlier value can therefore carry over into the result.
        lpString = New System.Text.StringBuilder(256)

        '2004/02/12対応 データベースファイル名の設定方法の変更
        Select Case IniName
            ' Every string branch follows the same pattern. When the INI file or the key is
            ' missing, the API copies the third argument into the buffer, so the caller still gets
            ' a path. For example, with no SaraFileName line the result is
            ' "c:\caltario\caltario.mdb".
            Case "SaraFileName"
                nRet = GetPrivateProfileString("Startup", "SaraFileName", _
                        "c:\caltario\caltario.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                ' Assigning to the function name sets the return value without leaving the
                ' function. Execution then drops out of the Select Case to End Function.
                IniMDB_InitialValues = sRet

            Case "HoudicFileName"
                nRet = GetPrivateProfileString("Startup", "HoudicFileName", _
                        "c:\caltario\houdic2004.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "HoudicssFileName"
                nRet = GetPrivateProfileString("Startup", "HoudicssFileName", _
                        "c:\caltario\houdicss.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "GenzaiFileName"
                nRet = GetPrivateProfileString("Startup", "GenzaiFileName", _
                        "c:\caltario\Genzai2004.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            ' The Keiri A through S branches differ only in the key and in the letter inside the
            ' default file name. For example, KeiriCFileName falls back to
            ' "c:\caltario\SaraKeiriC.mdb". A new letter needs its own Case here, because an
            ' unmatched name goes to Case Else and returns Nothing.
            Case "KeiriAFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriAFileName", _
                        "c:\caltario\SaraKeiriA.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "KeiriBFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriBFileName", _
                        "c:\caltario\SaraKeiriB.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "KeiriCFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriCFileName", _
                        "c:\caltario\SaraKeiriC.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "KeiriDFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriDFileName", _
                        "c:\caltario\SaraKeiriD.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "KeiriEFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriEFileName", _
                        "c:\caltario\SaraKeiriE.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "KeiriFFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriFFileName", _
                        "c:\caltario\SaraKeiriF.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "KeiriGFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriGFileName", _
                        "c:\caltario\SaraKeiriG.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "KeiriHFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriHFileName", _
                        "c:\caltario\SaraKeiriH.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "KeiriIFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriIFileName", _
                        "c:\caltario\SaraKeiriI.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "KeiriJFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriJFileName", _
                        "c:\caltario\SaraKeiriJ.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "KeiriKFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriKFileName", _
                        "c:\caltario\SaraKeiriK.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "KeiriLFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriLFileName", _
                        "c:\caltario\SaraKeiriL.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "KeiriMFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriMFileName", _
                        "c:\caltario\SaraKeiriM.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "KeiriNFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriNFileName", _
                        "c:\caltario\SaraKeiriN.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet
            Case "KeiriOFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriOFileName", _
                        "c:\caltario\SaraKeiriO.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet
            Case "KeiriPFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriPFileName", _
                        "c:\caltario\SaraKeiriP.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet
            Case "KeiriQFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriQFileName", _
                        "c:\caltario\SaraKeiriQ.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet
            Case "KeiriRFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriRFileName", _
                        "c:\caltario\SaraKeiriR.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet
            Case "KeiriSFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriSFileName", _
                        "c:\caltario\SaraKeiriS.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            ' KeiriFileName has no letter and defaults to "c:\caltario\SaraKeiri.mdb". Select Case
            ' compares whole strings, so this key never matches a lettered key such as
            ' KeiriAFileName.
            Case "KeiriFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriFileName", _
                        "c:\caltario\SaraKeiri.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet


            Case "IEFileName"
                nRet = GetPrivateProfileString("Startup", "IEFileName", _
                        "c:\caltario\IE.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "ZaisanFileName"
                nRet = GetPrivateProfileString("Startup", "ZaisanFileName", _
                        "c:\caltario\Zaisan.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "KaihiFileName"
                nRet = GetPrivateProfileString("Startup", "KaihiFileName", _
                                            "c:\caltario\Kaihi.mdb", lpString, _
                                            Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "AtenaFileName"
                nRet = GetPrivateProfileString("Startup", "AtenaFileName", _
                                            "c:\caltario\Atena.mdb", lpString, _
                                            Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

                '未来超会報送付住所基礎データベース名
            Case "MiraiFileName"
                nRet = GetPrivateProfileString("Startup", "MiraiFileName", _
                                            "c:\caltario\Mirai.mdb", lpString, _
                                            Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet


            Case "SqldataFileName"
                nRet = GetPrivateProfileString("Startup", "SqldataFileName", _
                     "c:\caltario\Sqldata.mdb", lpString, _
                     Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            Case "CSVFileName"
                nRet = GetPrivateProfileString("Startup", "CSVFileName", _
                "c:\caltario\csv.mdb", lpString, _
                Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            ' UnPaymentFileName falls back to "c:\caltario\sara.mdb", a name that no other branch
            ' in this function uses as a default.
            Case "UnPaymentFileName"
                nRet = GetPrivateProfileString("Startup", "UnPaymentFileName", _
                        "c:\caltario\sara.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            ' DataDir returns a directory, not a file. Its default "C:\CALTARIO" has no trailing
            ' backslash, so code that joins a file name to it has to add the separator itself.
            Case "DataDir"
                nRet = GetPrivateProfileString("Startup", "DataDir", _
                        "C:\CALTARIO", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            ' From here on the defaults are written as "C:\CALTARIO". Windows paths are not
            ' case-sensitive, so these point at the same folder as the lower-case defaults above.
            Case "FileLinkFileName"
                nRet = GetPrivateProfileString("Startup", "FileLinkFileName", _
                        "C:\CALTARIO\filelink.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

                '管理計表示番号順次振りファイル名
            Case "KeiriRenumberFileName"
                nRet = GetPrivateProfileString("Startup", "KeiriRenumberFileName", _
                        "C:\CALTARIO\KeiriRenumber.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            ' This is the only branch that returns a number instead of a path. It uses
            ' GetPrivateProfileInt rather than the string buffer.
            Case "AccountingNoCount"

                lpAppName = "Startup"
                lpKeyName = "AccountingNoCount"
                nDefault = 3
                lpFileName = CStr(lpDefault)

                ' GetPrivateProfileInt returns nDefault, here 3, when the file or key is missing.
                ' If [Startup] holds "AccountingNoCount=5", the result is 5. A value that does not
                ' begin with digits gives 0. The Integer is boxed into the Object result, so
                ' callers convert it back to a number.
                lRet = GetPrivateProfileInt(lpAppName, lpKeyName, _
                                        nDefault, lpFileName)
                IniMDB_InitialValues = lRet

            ' The MasterYearAnniversary key has no "FileName" suffix, but it is read as a path
            ' like the others. It defaults to "C:\CALTARIO\MasterYearAnniversary.mdb".
            Case "MasterYearAnniversary"
                nRet = GetPrivateProfileString("Startup", "MasterYearAnniversary", _
                        "C:\CALTARIO\MasterYearAnniversary.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

                'チェック項目ポスティングファイル名
            Case "CheckItemPostingFileName"
                ' Read the same way as the other path keys, falling back to
                ' "C:\CALTARIO\CheckItemPosting.mdb".
                nRet = GetPrivateProfileString("Startup", "CheckItemPostingFileName", _
                        "C:\CALTARIO\CheckItemPosting.mdb", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniMDB_InitialValues = sRet

            ' Unknown names arrive here. The return value is never assigned on this path, so the
            ' function gives Nothing to the caller. The two lines below only clear locals and do
            ' not change the result.
            Case Else
                lpString = Nothing
                nRet = Nothing
        End Select
    End Function
#End Region

#Region "整列順INIから情報を検索"
    '旧 該当するINI情報を提供する関数 GetIniMDB
    'PrivateProfileの検索モジュールに従い、INI情報を提供する
    Public Shared Function IniSort_InitialValues(ByVal IniName As String) As Object

        ' Sets up the INI path the same way as IniMDB_InitialValues. This Object starts as
        ' Nothing, so the test below always builds the path from Module1.SaraPath.
        Dim lpDefault As Object
        Dim lpString As System.Text.StringBuilder
        Dim sRet As String
        Dim i As Integer
        Dim nRet As UInteger

        If lpDefault Is Nothing Then
            lpDefault = Module1.SaraPath & "\caltario.ini"
        End If

        ' sRet starts empty but is overwritten by whichever branch matches. On the Case Else path
        ' it is never returned.
        sRet = ""

        ' Same 256-character buffer as above. A sort string longer than 255 characters in the INI
        ' is cut off.
        lpString = New System.Text.StringBuilder(256)

        '2004/02/12対応 データベースファイル名の設定方法の変更
        Select Case IniName

            ' Each value is a comma-separated column list in the form of an SQL ORDER BY list. The
            ' text is returned exactly as read, without parsing or checking. Most defaults repeat
            ' one column three times; for example, SortSaveBel falls back to "HouseNo, HouseNo,
            ' HouseNo".
            Case "SortSaveBel"
                nRet = GetPrivateProfileString("Startup", "SortSaveBel", _
                        "HouseNo, HouseNo, HouseNo", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniSort_InitialValues = sRet

            ' The SortSaveOld default qualifies the column with a table name, giving "OLD.ID,
            ' OLD.ID, OLD.ID".
            Case "SortSaveOld"
                nRet = GetPrivateProfileString("Startup", "SortSaveOld", _
                        "OLD.ID, OLD.ID, OLD.ID", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniSort_InitialValues = sRet

            Case "SortSaveGenzai"
                ' The SortSaveGenzai default "ID, ID, ID" uses a bare column name with no table
                ' prefix.
                nRet = GetPrivateProfileString("Startup", "SortSaveGenzai", _
                        "ID, ID, ID", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniSort_InitialValues = sRet


            ' SortSaveNenki is the only default here with DESC. Rows sort by OldPrint.Seireki,
            ' highest first, then by Tuki and Hi in ascending order.
            Case "SortSaveNenki"
                nRet = GetPrivateProfileString("Startup", "SortSaveNenki", _
                        "OldPrint.Seireki DESC, OldPrint.Tuki, OldPrint.Hi", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniSort_InitialValues = sRet

            ' SortSaveKeiri, SortSaveKeiriA and SortSaveKeiriB share the default "Meisaidate,
            ' Hyouzijun, ID". They are separate keys, so each can be changed in the INI on its
            ' own. Other letters, such as SortSaveKeiriC, fall to Case Else and return Nothing.
            Case "SortSaveKeiri"
                nRet = GetPrivateProfileString("Startup", "SortSaveKeiri", _
                        "Meisaidate, Hyouzijun, ID", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniSort_InitialValues = sRet

            Case "SortSaveKeiriA"
                nRet = GetPrivateProfileString("Startup", "SortSaveKeiriA", _
                        "Meisaidate, Hyouzijun, ID", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniSort_InitialValues = sRet

            Case "SortSaveKeiriB"
                nRet = GetPrivateProfileString("Startup", "SortSaveKeiriB", _
                        "Meisaidate, Hyouzijun, ID", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniSort_InitialValues = sRet


            ' The SortSaveSchedule default orders by ScheDate alone, written three times.
            Case "SortSaveSchedule"
                nRet = GetPrivateProfileString("Startup", "SortSaveSchedule", _
                        "ScheDate, ScheDate, ScheDate", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniSort_InitialValues = sRet

            ' The defaults for SortSaveBiboroku, SortSaveGakki and SortSaveHoshi each repeat a
            ' single table-qualified ID column three times.
            Case "SortSaveBiboroku"
                nRet = GetPrivateProfileString("Startup", "SortSaveBiboroku", _
                        "Biboroku.ID, Biboroku.ID, Biboroku.ID", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniSort_InitialValues = sRet

            Case "SortSaveGakki"
                nRet = GetPrivateProfileString("Startup", "SortSaveGakki", _
                        "GakkiMeisai.ID, GakkiMeisai.ID, GakkiMeisai.ID", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniSort_InitialValues = sRet

            Case "SortSaveHoshi"
                nRet = GetPrivateProfileString("Startup", "SortSaveHoshi", _
                        "GenzaiPrint.ID, GenzaiPrint.ID, GenzaiPrint.ID", lpString, _
                        Convert.ToUInt32(lpString.Capacity), CStr(lpDefault))
                sRet = lpString.ToString
                IniSort_InitialValues = sRet

            ' As in IniMDB_InitialValues, an unmatched name leaves the return value unassigned, so
            ' the caller receives Nothing. The assignments below affect only local variables.
            Case Else
                lpString = Nothing
                nRet = Nothing
        End Select

    End Function
#End Region

End Class
