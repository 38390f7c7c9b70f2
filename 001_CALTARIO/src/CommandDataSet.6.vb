' Several separate helpers live here. FormInitSelectData picks a Jet OLE DB database file, chosen
' from settings by SARASoftName and MasterName, runs the given query into a DataSet table named
' MasterName, and returns one field of the first row as text. ERRORMSG turns message numbers into
' Japanese prompts. OldFetchCellStyle colours a grid cell from the leading words of a year label.
' WriteXMLCode writes an inline DataSet schema and then data through one XmlTextWriter, and its
' calls must follow a set order: header, one header line per field, footer, then data lines, which
' land inside the NewDataSet root that the footer leaves open.
Partial Public Class CommandDataSet


#Region "SQLSELECTフォームロード用データ取得 Function FormInitSelectData(ByVal SQLText As String, ByVal MasterName As String, ByVal FieldName As String)"
    ''' <summary>
    ''' Returns the FieldName value of the first row that SQLText yields, or an empty string when
    ''' there are no rows or an error occurs. MasterName both selects the database file and names
    ''' the DataSet table, so the table lookups below depend on it matching the Fill call.
    ''' </summary>
    Public Shared Function FormInitSelectData(ByVal SQLText As String, ByVal MasterName As String, ByVal FieldName As String) As String

        Dim OleDbCon As System.Data.OleDb.OleDbConnection      'データベース接続
        Dim OleDbCom As System.Data.OleDb.OleDbDataAdapter     'データアダプタ
        Dim OleDbDs As System.Data.DataSet                     'データセット

        ' Stays empty unless the query returns at least one row and the field read succeeds.
        Dim strReturn As String

        'データベースに接続
        Select Case SARASoftName
            ' SARASoftName picks the database file. Only value 0 also looks at MasterName, and any
            ' unrecognised MasterName there falls back to the SaraFileName setting.
            Case 0
                Select Case MasterName
                    Case "Genzai"
                        OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("GenzaiFileName") & ";")
                    Case "Atena"
                        OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("AtenaFileName") & ";")
                    Case "Mirai"
                        OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("MiraiFileName") & ";")
                    Case "Sql"
                        OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                    Case "FileLink"
                        OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("FileLinkFileName") & ";")
                    Case "MasterYear"
                        OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("MasterYearAnniversary") & ";")
                    Case Else
                        OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SaraFileName") & ";")
                End Select
            Case 1
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriFileName") & ";")
            Case 2
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriAFileName") & ";")
            Case 3
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriBFileName") & ";")
            Case 5
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("ZaisanFileName") & ";")
            Case 6
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("IEFileName") & ";")
            Case 7
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("FileLinkFileName") & ";")
            Case 8
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriCFileName") & ";")
            Case 9
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriDFileName") & ";")
            Case 10
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriEFileName") & ";")
            Case 11
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriFFileName") & ";")
            Case 12
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriGFileName") & ";")
            Case 13
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriHFileName") & ";")
            Case 14
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriIFileName") & ";")
            Case 16
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriJFileName") & ";")
            Case 17
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriKFileName") & ";")
            Case 18
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriLFileName") & ";")
            Case 19
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriMFileName") & ";")
            Case 20
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriNFileName") & ";")
            Case 21
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriOFileName") & ";")
            Case 22
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriPFileName") & ";")
            Case 23
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriQFileName") & ";")
            Case 24
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriRFileName") & ";")
            Case 25
                OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriSFileName") & ";")
            ' Reached for every SARASoftName value with no case of its own, such as 4, 15 or
            ' anything above 25.
            Case Else
                'サマリーDBが存在する場合の処理を考慮
                If MSummary = True Then
                    OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                                        "Data Source=" & InitialValues.IniMDB_InitialValues("SaraFileName") & ";")
                Else
                    Select Case MasterName
                        Case "Company", "Yakusou", "MasterYakusou"
                            OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                                                "Data Source=" & InitialValues.IniMDB_InitialValues("KeiriFileName") & ";")
                        Case "MasterCompany"
                            OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                                                               "Data Source=" & InitialValues.IniMDB_InitialValues("KeiriFileName") & ";")
                        Case "SqlList"
                            OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                                                    "Data Source=" & InitialValues.IniMDB_InitialValues("SqldataFileName") & ";")
                        ' Other master names use KOleDbCon as the Data Source path rather than a
                        ' settings entry.
                        Case Else
                            OleDbCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                                                "Data Source=" & KOleDbCon & ";")

                    End Select
                End If
        End Select

        Try
            strReturn = ""

            ' The connection is never opened explicitly, so the data adapter opens it for Fill and
            ' closes it again afterwards.
            OleDbCom = New OleDb.OleDbDataAdapter(SQLText, OleDbCon)

            OleDbDs = New DataSet()

            'データセットに抽出データを格納
            OleDbCom.Fill(OleDbDs, MasterName)

            'データアダプタに一致するデータが無い場合、スルー
            If OleDbDs.Tables(MasterName).DefaultView.Count <> 0 Then
                ' Only row 0 is read, and any further rows are ignored. A DBNull value converts to
                ' an empty string. A FieldName not present in the result raises an exception,
                ' which the handler below catches.
                strReturn = OleDbDs.Tables(MasterName).DefaultView.Item(0)(FieldName).ToString
            End If

        Catch ex As Exception

            ' The error is only displayed and not rethrown, so callers cannot tell a failure from
            ' an empty result apart from the message box.
            System.Windows.Forms.MessageBox.Show(ex.Message, "DataSet", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)

        Finally

            ' Runs on success and on error, so the connection is released either way.
            If Not OleDbCon Is Nothing Then
                '最後に忘れずにデータベースの接続をクローズする
                OleDbCon.Close()
                OleDbCon.Dispose()
            End If

            OleDbCom.Dispose()
            OleDbDs.Dispose()


        End Try

        Return strReturn

    End Function
#End Region

End Class

''' <summary>
''' Holds fixed user-facing messages looked up by number.
''' </summary>
Class ERRORMSG


    ''' <summary>
    ''' Any number without a case, such as 7 or 0, leaves the function result unset, so the caller
    ''' receives Nothing. Messages 14 to 16 start mid-sentence, so the caller is expected to put a
    ''' subject in front of them.
    ''' </summary>
    Public Shared Function InitErrorMsg(ByVal ERMsg As Long) As String

        Select Case ERMsg
            Case 1
                InitErrorMsg = "『 yyyy/MM/dd 』形式で入力して下さい。"
            Case 2
                InitErrorMsg = "数値で入力して下さい。"
            Case 3
                InitErrorMsg = "入力内容が不正です。"
            Case 4
                InitErrorMsg = "255文字以内で入力して下さい。"
            Case 5
                InitErrorMsg = "『 9999.99 』形式で入力して下さい。"
            Case 6
                InitErrorMsg = "氏名には半角の( ) ? + - / などは使えませんのでご訂正ください。"
            Case 8
                InitErrorMsg = "金額が入力されていません。"
            Case 9
                InitErrorMsg = "必須選択項目です。"
            Case 10
                InitErrorMsg = "年号を確認して下さい。"
            Case 11
                InitErrorMsg = "必須入力項目です。"
            Case 12
                InitErrorMsg = "表示設定を初期化します。よろしいですか？"
            Case 13
                ' Message 13 reads the MeinichiName setting each time it is requested, so it
                ' follows the current setting.
                InitErrorMsg = InitialValues.IniMDB_InitialValues("MeinichiName") & "を選択して下さい。"
            Case 14
                InitErrorMsg = "がインストールされていません。"
            Case 15
                InitErrorMsg = "がインストールされていません。"
            Case 16
                InitErrorMsg = "を削除しますか？"
        End Select

    End Function

End Class

''' <summary>
''' Holds colouring for ledger grid cells based on a year label.
''' </summary>
Class OldFetchCellStyle


    ''' <summary>
    ''' Maps the label to style 1, 2 or 3 and applies it to the cell in e. The two exact labels are
    ''' tested first, but each would get the same style from its two-character prefix anyway.
    ''' Example: "再来年3回忌" has prefix "再来", so it gets style 3 (PeachPuff on black). A label with no
    ''' known prefix leaves the cell style unchanged. The function returns no value.
    ''' </summary>
    Public Shared Function OldFetchDataSet(ByVal Keinen As String, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs)

        '金銭台帳古い年月表示用
        If Keinen = "来年1周忌・再来年3回忌" Then

            SetNendoCellStyle(2, e)

        ElseIf Keinen = "今年1周忌・来年3回忌" Then

            SetNendoCellStyle(1, e)
            Exit Function

        Else
            If Left(Keinen, 2) = "今年" Then
                SetNendoCellStyle(1, e)
                Exit Function

            ElseIf Left(Keinen, 2) = "来年" Then

                SetNendoCellStyle(2, e)

            ElseIf Left(Keinen, 2) = "再来" Then
                SetNendoCellStyle(3, e)
            End If

        End If

    End Function

    ''' <summary>
    ''' Changes e.CellStyle in place: 1 gives PaleTurquoise with black text, 2 gives ForestGreen
    ''' with yellow text, 3 gives PeachPuff with black text. Any other flag leaves the style as it
    ''' is.
    ''' </summary>
    Private Shared Function SetNendoCellStyle(ByVal NendoFg As Long, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) As String

        Select Case NendoFg
            Case 1
                e.CellStyle.BackColor = System.Drawing.Color.PaleTurquoise
                e.CellStyle.ForeColor = System.Drawing.Color.Black
            Case 2
                e.CellStyle.BackColor = System.Drawing.Color.ForestGreen
                e.CellStyle.ForeColor = System.Drawing.Color.Yellow
            Case 3
                e.CellStyle.BackColor = System.Drawing.Color.PeachPuff
                e.CellStyle.ForeColor = System.Drawing.Color.Black

        End Select

    End Function
End Class

''' <summary>
''' Writes XML in the layout that DataSet.WriteXml uses with an inline schema, so the file can be
''' read back with its column definitions.
''' </summary>
Class WriteXMLCode

    ''' <summary>
    ''' Opens eight nested elements and leaves them all open. It ends inside xs:sequence, where
    ''' InitWriteXmlHeaderLine adds the column declarations.
    ''' </summary>
    Public Shared Function InitWriteXmlHeader(ByVal XmlWriter As System.Xml.XmlTextWriter, ByVal TableName As String)

        XmlWriter.WriteStartDocument()
        XmlWriter.Formatting = System.Xml.Formatting.Indented

        ' NewDataSet is the document root, and InitWriteXmlHeaderFooter leaves it open so data
        ' elements can follow the schema inside it.
        XmlWriter.WriteStartElement("NewDataSet")

        XmlWriter.WriteStartElement("xs:schema")

        XmlWriter.WriteStartAttribute("id", "")
        XmlWriter.WriteString("NewDataSet")
        XmlWriter.WriteEndAttribute()

        ' Declares the xs and msdata prefixes that the element and attribute names below use.
        XmlWriter.WriteAttributeString("xmlns:xs", "", "http://www.w3.org/2001/XMLSchema")
        XmlWriter.WriteStartAttribute("xmlns:msdata", "")
        XmlWriter.WriteString("urn:schemas-microsoft-com:xml-msdata")
        XmlWriter.WriteEndAttribute()

        XmlWriter.WriteStartElement("xs:element")
        XmlWriter.WriteStartAttribute("name", "")
        XmlWriter.WriteString("NewDataSet")
        XmlWriter.WriteEndAttribute()
        ' IsDataSet marks the outer element as the DataSet itself rather than a table, and Locale
        ' fixes the culture recorded for the data.
        XmlWriter.WriteStartAttribute("msdata:IsDataSet", "")
        XmlWriter.WriteString("true")
        XmlWriter.WriteEndAttribute()
        XmlWriter.WriteStartAttribute("msdata:Locale", "")
        XmlWriter.WriteString("ja-JP")
        XmlWriter.WriteEndAttribute()

        XmlWriter.WriteStartElement("xs:complexType")

        ' An unbounded choice lets any number of row elements appear.
        XmlWriter.WriteStartElement("xs:choice")
        XmlWriter.WriteStartAttribute("maxOccurs", "")
        XmlWriter.WriteString("unbounded")
        XmlWriter.WriteEndAttribute()

        ' This element declares the row element, so each data row should be wrapped in an element
        ' named TableName.
        XmlWriter.WriteStartElement("xs:element")
        XmlWriter.WriteStartAttribute("name", "")
        XmlWriter.WriteString(TableName)
        XmlWriter.WriteEndAttribute()

        XmlWriter.WriteStartElement("xs:complexType")

        XmlWriter.WriteStartElement("xs:sequence")

    End Function

    ''' <summary>
    ''' Adds one column declaration inside the open xs:sequence and closes it again, so it can be
    ''' called repeatedly and the column order follows the call order.
    ''' </summary>
    Public Shared Function InitWriteXmlHeaderLine(ByVal XmlWriter As System.Xml.XmlTextWriter, ByVal FieldName As String, ByVal FieldType As String)

        XmlWriter.WriteStartElement("xs:element")
        XmlWriter.WriteStartAttribute("name", "")
        XmlWriter.WriteString("" & FieldName & "")
        XmlWriter.WriteEndAttribute()
        XmlWriter.WriteStartAttribute("type", "")
        ' FieldType is written as given, so it must be a type name valid in the schema, for
        ' example one with the xs prefix.
        XmlWriter.WriteString("" & FieldType & "")
        XmlWriter.WriteEndAttribute()
        ' minOccurs 0 lets a row leave out this field. The attribute is closed by the
        ' WriteEndElement call that follows.
        XmlWriter.WriteStartAttribute("minOccurs", "")
        XmlWriter.WriteString("0")
        XmlWriter.WriteEndElement()

    End Function

    ''' <summary>
    ''' Closes seven of the eight elements opened by the header: xs:sequence, xs:complexType, the
    ''' table's xs:element, xs:choice, xs:complexType, the NewDataSet xs:element and xs:schema. The
    ''' NewDataSet root stays open for data.
    ''' </summary>
    Public Shared Function InitWriteXmlHeaderFooter(ByVal XmlWriter As System.Xml.XmlTextWriter)

        XmlWriter.WriteEndElement()
        XmlWriter.WriteEndElement()
        XmlWriter.WriteEndElement()
        XmlWriter.WriteEndElement()
        XmlWriter.WriteEndElement()
        XmlWriter.WriteEndElement()
        XmlWriter.WriteEndElement()
    End Function

    ''' <summary>
    ''' Writes one field value as an element named after the field. WriteString escapes characters
    ''' such as &amp; and &lt;, so the data needs no escaping beforehand.
    ''' </summary>
    Public Shared Function InitWriteXmlLine(ByVal XmlWriter As System.Xml.XmlTextWriter, ByVal FieldName As String, ByVal FieldData As String)

        XmlWriter.WriteStartElement("" & FieldName & "")
        XmlWriter.WriteString("" & FieldData & "")
        XmlWriter.WriteEndElement()

    End Function
End Class
