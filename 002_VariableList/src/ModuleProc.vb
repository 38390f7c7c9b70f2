' Shared helpers that read named settings from the Startup section of caltario.ini under
' ModuleInputData.SaraPath, turn digits in addresses and phone numbers into kanji numerals, fetch
' one field from the first row of a query, and derive star names from a zodiac branch or a
' four-digit year. The query helper uses the ini reader to get the Jet database path for the
' chosen database name. The other helpers keep no shared state and can be called in any order.
Option Strict Off
Option Explicit On
Public Class InitialValues

    ''' <summary>
    ''' Each recognised key makes one GetPrivateProfileString call on the Startup section and
    ''' returns the buffer as a String boxed in Object. The third argument is the default Windows
    ''' copies when the key or file is missing, so a missing setting still yields a label such as
    ''' "金額1".
    ''' </summary>
    Public Shared Function IniSara_InitialValues(ByVal IniName As String) As Object
        '機能：caltario.iniファイルを読み込む

        '返り値　：設定値

        '機能説明：caltario.iniに指定した情報を読み込んで、その設定値を返す

        '引数　　：IniName
        '          IniName:iniファイルに設定項目名

        '備考　　：同じ設定項目名は１つです
        '作成日　：2001/10/23
        Dim lResultLen As UInteger 'GetPrivateProfileString戻り値
        Dim IniFileName As Object 'iniファイル名
        Dim strTemp As String = "" '設定値
        ' Capacity 256 is passed as the buffer size, so Windows copies at most 255 characters and
        ' a longer setting comes back truncated.
        Dim strBuffer As New System.Text.StringBuilder(256) 'GetPrivateProfileString戻り値用バッファ

        '入力値チェック
        If IniFileName Is Nothing Then
            ' IniFileName is always Nothing here, so the file read is always caltario.ini under
            ' SaraPath.
            IniFileName = ModuleInputData.SaraPath & "\caltario.ini"
        End If

        Select Case IniName
            Case "AppName"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "AppName", Nothing, strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                Return strTemp
            Case "BelBochikanri"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "BelBochikanri", "墓地管理費", strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                Return strTemp
            Case "BKingaku1"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "BKingaku1", "金額1", strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                Return strTemp
            Case "BKingaku2"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "BKingaku2", "金額2", strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                Return strTemp
            Case "BKingaku3"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "BKingaku3", "墓地金額1", strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                Return strTemp
            Case "BKingaku4"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "BKingaku4", "墓地金額2", strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                Return strTemp
            Case "BKingaku5"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "BKingaku5", "墓地金額3", strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                Return strTemp
            Case "Mou"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "Mou", "寂", strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                Return strTemp
            Case "TanzakuAtena"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "TanzakuAtena", "", strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                Return strTemp
            Case "FilePathReceivingSlip"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "FilePathReceivingSlip", "", strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                Return strTemp
            Case "FilePathDisbursementSlip"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "FilePathDisbursementSlip", "", strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                Return strTemp
            Case "FilePathReceipt"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "FilePathReceipt", "", strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                Return strTemp
            Case "GDankaNo"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "GDankaNo", "檀家番号", strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                Return strTemp

            ' No Return runs on this branch, so an unrecognised key makes the function return
            ' Nothing and reads nothing from the file.
            Case Else
                strBuffer = Nothing
                lResultLen = Nothing
        End Select
    End Function

    ''' <summary>
    ''' Works like IniSara_InitialValues but only for the database path keys. FormInitSelectData
    ''' calls it to build its connection string, so an unknown key here would leave Data Source
    ''' empty.
    ''' </summary>
    Public Shared Function IniMDB_InitialValues(ByVal IniName As String) As Object
        '機能：caltario.iniファイルを読み込む

        '返り値　：設定値

        '機能説明：caltario.iniに指定した情報を読み込んで、その設定値を返す

        '引数　　：IniName
        '          IniName:iniファイルに設定項目名

        '備考　　：同じ設定項目名は１つです
        '作成日　：2001/10/23
        Dim lResultLen As UInteger 'GetPrivateProfileString戻り値
        Dim IniFileName As Object 'iniファイル名
        Dim strTemp As String = "" '設定値
        Dim strBuffer As New System.Text.StringBuilder(256) 'GetPrivateProfileString戻り値用バッファ

        '入力値チェック
        If IniFileName Is Nothing Then
            IniFileName = ModuleInputData.SaraPath & "\caltario.ini"
        End If

        Select Case IniName
            Case "SaraFileName"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "SaraFileName", "c:\caltario\caltario.mdb", strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                'SaraDBファイルパスを返す
                Return strTemp
            Case "MasterYearAnniversary"
                '設定値を取り出す
                lResultLen = GetPrivateProfileString("Startup", "MasterYearAnniversary", "C:\CALTARIO\MasterYearAnniversary.mdb", strBuffer, Convert.ToUInt32(strBuffer.Capacity), CType(IniFileName, String))
                strTemp = strBuffer.ToString()
                Return strTemp
            ' As in IniSara_InitialValues, an unknown key returns Nothing.
            Case Else
                strBuffer = Nothing
                lResultLen = Nothing
        End Select
    End Function

    ''' <summary>
    ''' Widens the whole string first so half-width and full-width digits go through the same test,
    ''' then maps each digit to a kanji numeral and each dash form to "ー". Example: "1-2" widens to
    ''' "１－２" and builds "一ー二". A character that throws is dropped and the loop goes on. Only an
    ''' error outside the loop shows a message box, and the result is then what had been built so
    ''' far.
    ''' </summary>
    Public Shared Function FormatAddressUpKanji(ByVal OriginalAddress1 As String) As String
        '住所１半角を漢字へ変換(200201)
        Dim Len_As_ As Integer
        Dim Address As String
        Dim Harfsei As String
        FormatAddressUpKanji = ""

        Try
            Harfsei = ""
            Address = StrConv(OriginalAddress1, VbStrConv.Wide)
            For Len_As_ = 1 To Len(Address)
                ' This inner Try swallows per-character errors, so one bad character is skipped
                ' and does not abort the conversion.
                Try
                    If IsNumeric(Mid(Address, Len_As_, 1)) Then
                        ' The digit value plus one is the 1-based position in the numeral string.
                        ' For example, "３" gives CInt 3, position 4 and "三", and "０" gives
                        ' position 1 and "〇".
                        Harfsei = Harfsei & Mid("〇一二三四五六七八九", CInt(Mid(Address, Len_As_, 1)) + 1, 1)
                    Else
                        Select Case Mid(Address, Len_As_, 1)
                            ' Hyphen-like forms are folded to the long vowel mark "ー" so that
                            ' every separator looks the same.
                            Case "-", "ｰ", "－", "‐"
                                Harfsei = Harfsei & "ー"
                            Case Else
                                Harfsei = Harfsei & Mid(Address, Len_As_, 1)
                        End Select
                    End If
                Catch ex As Exception

                End Try
            Next Len_As_
        Catch ex As Exception
            MessageBox.Show(ex.Message, "住所漢字変換", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Narrowing turns widened characters that have half-width forms back to half-width. Kanji
        ' have none and stay as they are.
        FormatAddressUpKanji = StrConv(Harfsei, VbStrConv.Narrow)
    End Function

    ''' <summary>
    ''' Does the same conversion as FormatAddressUpKanji and is kept separate for the second address
    ''' line, so a change to one should be checked against the other.
    ''' </summary>
    Public Shared Function FormatAddressLowKanji(ByVal OriginalAddress2 As String) As String
        '(200201)
        Dim Len_As_ As Integer
        Dim Address As String
        Dim Harfsei As String
        FormatAddressLowKanji = ""

        Try
            Harfsei = ""
            Address = StrConv(OriginalAddress2, VbStrConv.Wide)
            For Len_As_ = 1 To Len(Address)
                Try
                    If IsNumeric(Mid(Address, Len_As_, 1)) Then
                        Harfsei = Harfsei & Mid("〇一二三四五六七八九", CInt(Mid(Address, Len_As_, 1)) + 1, 1)
                    Else
                        Select Case Mid(Address, Len_As_, 1)
                            Case "-", "ｰ", "－", "‐"
                                Harfsei = Harfsei & "ー"
                            Case Else
                                Harfsei = Harfsei & Mid(Address, Len_As_, 1)
                        End Select
                    End If
                Catch ex As Exception

                End Try
            Next Len_As_
        Catch ex As Exception
            MessageBox.Show(ex.Message, "住所漢字変換", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        FormatAddressLowKanji = StrConv(Harfsei, VbStrConv.Narrow)
    End Function

    ''' <summary>
    ''' Follows the same digit-to-kanji mapping as the address helpers. Only "-" and "－" become "ー",
    ''' and the result is not narrowed afterwards.
    ''' </summary>
    Public Shared Function FormatTelephoneKanji(ByVal OriginalTelephone As String) As String
        '電話番号上を漢字へ変換(200201)
        Dim Len_As_ As Integer
        Dim Telephone As String
        Dim Harfsei As String
        FormatTelephoneKanji = ""

        Try
            Harfsei = ""
            Telephone = StrConv(OriginalTelephone, VbStrConv.Wide)
            For Len_As_ = 1 To Len(Telephone)
                Try
                    If IsNumeric(Mid(Telephone, Len_As_, 1)) Then
                        Harfsei = Harfsei & Mid("〇一二三四五六七八九", CInt(Mid(Telephone, Len_As_, 1)) + 1, 1)
                    Else
                        If Mid(Telephone, Len_As_, 1) = "-" OrElse Mid(Telephone, Len_As_, 1) = "－" Then
                            Harfsei = Harfsei & "ー"
                        Else
                            Harfsei = Harfsei & Mid(Telephone, Len_As_, 1)
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next Len_As_
        Catch ex As Exception
            MessageBox.Show(ex.Message, "電話番号漢字変換", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Unlike the address helpers, this returns the widened string as it is, so non-digit
        ' characters stay full-width.
        FormatTelephoneKanji = Harfsei
    End Function
End Class

'定期管理ＳＱＬ文関連各値取得用モジュール
Public Class CommandDataSet

    ''' <summary>
    ''' Opens a Jet connection to the database chosen by DatabaseName, fills a DataSet table named
    ''' MasterName with SQLText, and returns FieldName of the first row as text. It returns "" when
    ''' there are no rows. On an error it shows a message box and returns "".
    ''' </summary>
    Public Shared Function FormInitSelectData(ByVal SQLText As String, ByVal MasterName As String, ByVal FieldName As String, ByVal DatabaseName As String) As String
        '指定ＳＱＬ文にて 1レコードのみのカラム情報を返す

        '返り値:　取得した値を文字列で返す

        '機能：ＳＱＬ文にて 1レコードのみの受け取る変数に値を取得する

        '備考：1レコードのみの取得を目的としている
        Dim pda As System.Data.OleDb.OleDbDataAdapter
        Dim pds As DataSet
        Dim Connection As System.Data.OleDb.OleDbConnection

        ' "MasterYearAnniversary" selects that database. Any other name, including an empty one,
        ' falls back to the SaraFileName database.
        Select Case DatabaseName
            Case "MasterYearAnniversary"
                Connection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("MasterYearAnniversary") & ";")
            Case Else
                Connection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SaraFileName") & ";")
        End Select


        Try
            FormInitSelectData = ""

            pda = New System.Data.OleDb.OleDbDataAdapter(SQLText, Connection)
            pds = New DataSet()
            ' Fill opens and closes the connection itself when it finds it closed, so no explicit
            ' Open is needed.
            pda.Fill(pds, MasterName)
            ' A query with no rows leaves the "" set above, so callers cannot tell "no row" apart
            ' from an empty field value.
            If pds.Tables(MasterName).DefaultView.Count <> 0 Then
                FormInitSelectData = pds.Tables(MasterName).DefaultView.Item(0).Item(FieldName).ToString()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Connection Is Nothing Then
                Connection.Close()
                Connection.Dispose()
            End If
            pda.Dispose()
            pds.Dispose()
        End Try
        Return FormInitSelectData
    End Function
End Class

Public Class Search_Hoshi

    ''' <summary>
    ''' Maps an earthly-branch character to one of seven star names. Branches equally far from 子 and
    ''' 午 share a star, for example 丑 and 亥 both give "巨門星". Any other input returns "".
    ''' </summary>
    Public Shared Function InitNanaSei(ByVal Eto As String) As String
        '星を設定する(99.11.18)
        Dim Seiza As String
        Dim Celetial() As String = {"貧狼星", "巨門星", "禄存星", "文曲星", "廉貞星", "武曲星", "破軍星"}

        Select Case Eto
            Case "子"
                Seiza = Celetial(0)
            Case "丑", "亥"
                Seiza = Celetial(1)
            Case "寅", "戌"
                Seiza = Celetial(2)
            Case "卯", "酉"
                Seiza = Celetial(3)
            Case "辰", "申"
                Seiza = Celetial(4)
            Case "巳", "未"
                Seiza = Celetial(5)
            Case "午"
                Seiza = Celetial(6)
            Case Else
                Seiza = ""
        End Select
        InitNanaSei = Seiza
    End Function

    ''' <summary>
    ''' Sums the four digits of the year, reduces a two-digit sum by adding its digits once, and
    ''' indexes the table with 11 minus that result. On a conversion error the Catch swallows it and
    ''' the function returns Nothing.
    ''' </summary>
    Public Shared Function InitKuyoSei(ByVal Seireki As Integer) As String
        '星を設定する(99.11.18)
        Dim Fugou As Integer
        Dim Star_Result As Integer
        Dim Star_Kotae As Integer
        Dim Celetial() As String = {"九紫火星", "一白水星", "二黒土星", "三碧木星", "四緑木星", "五黄土星", "六白金星", "七赤金星", "八白土星", "九紫火星", "一白水星"}

        If Len(Seireki) <> 4 Then Exit Function

        Try
            ' Example: 1985 gives 1+9+8+5 = 23. For 2999 the sum is 29.
            Star_Result = CInt(Mid(CStr(Seireki), 1, 1)) + CInt(Mid(CStr(Seireki), 2, 1)) + CInt(Mid(CStr(Seireki), 3, 1)) + CInt(Mid(CStr(Seireki), 4, 1))

            If Len(CStr(Star_Result)) = 1 Then
                Fugou = CInt(Mid(CStr(Star_Result), 1, 1))
            Else
                ' 23 reduces to 2+3 = 5 and 29 reduces to 11, so Fugou always lies between 1 and
                ' 11.
                Fugou = CInt(Mid(CStr(Star_Result), 1, 1)) + CInt(Mid(CStr(Star_Result), 2, 1))
            End If

            ' 1985 gives 11-5 = 6, "六白金星". Fugou 11 gives index 0, so the index covers 0 to 10,
            ' which matches the eleven entries of Celetial.
            Star_Kotae = 11 - Fugou
            InitKuyoSei = Celetial(Star_Kotae)

            ' For 1900 the sum is 10, Fugou is 1 and the index is 10, "一白水星". Index 1 holds the
            ' same name, so the override keeps that result.
            If Seireki = 1900 Then
                Star_Kotae = 1 '11のときは１白水星に固定
                InitKuyoSei = Celetial(Star_Kotae)
            End If

        Catch ex As Exception
        End Try
    End Function

End Class
