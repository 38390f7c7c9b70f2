'File name : OutPutObject.vb
'*******************************************************************************
'* (業)年賀状　　(プログラムロジック定義)
'*    機能 : 年賀状プログラム出力処理
'*
'*  Ver 1.0.0    :   05/01　登録
'*******************************************************************************

Imports System.IO
Imports System.Xml

''' <summary>
''' Exports address rows to a contact XML file named sara.xml in a fixed folder on drive C, then
''' starts an executable found at one of many fixed install paths. The five export methods follow
''' one path: make sure the folder exists, open an XmlTextWriter on the same file, write the
''' ContactXML root, write one ContactXMLItem per selected row, close the writer in Finally, then
''' ask FudemameFileAddress for a program to start. Two exports walk the current-row cursor of a
''' grid with MoveFirst and MoveNext. The other three fill a DataSet from caller-supplied SQL
''' through the shared objOleDbconnection and close that connection afterwards. Each run replaces
''' the previous sara.xml, and failures inside the write and launch steps are shown in message
''' boxes, not thrown to the caller.
''' </summary>
Friend Class OutPutObject

    ''' <summary>
    ''' 筆まめソフトへのデータ移行（ラベル印刷）
    ''' </summary>
    Public Shared Function OutPutFudemame1(ByVal outputReferenceText As String) As Boolean

        ' Builds the label export from a query. outputReferenceText runs as SQL through the shared
        ' connection, and every returned row becomes one ContactXMLItem with no filtering. The
        ' folder check comes first because the XmlTextWriter constructor below opens a file stream
        ' on the path and throws DirectoryNotFoundException when the folder is missing. That
        ' constructor sits outside the Try, so an error while opening the file goes straight to
        ' the caller.
        If System.IO.Directory.Exists("C:\年賀状データ") = False Then
            'フォルダが存在しないときは、新しく作成する
            FileSystem.MkDir("C:\年賀状データ")
        End If

        'StringWriterオブジェクトを作成する
        Dim sw As New System.IO.StringWriter

        'XmlTextWriterの作成
        Dim writer As New XmlTextWriter("C:\年賀状データ" & "\sara.xml", System.Text.Encoding.UTF8)

        ' i indexes DefaultView rows. With no sort or filter set on the view, these are the table
        ' rows in the order the query returned them.
        Dim i As Integer = 0
        ' fullname and postal are only scratch strings for the start and end time text built near
        ' the end of each row. They never hold a name or a postal code.
        Dim fullname As String
        Dim postal As String
        ' tanaDate holds the TanaDate text of the current row. It is read twice per row, once for
        ' Memo and once for X-Note1.
        Dim tanaDate As String

        ' Everything up to Flush runs inside one Try, so a failure on any row stops the rest of
        ' the export. The Catch only shows the message, so execution continues to the launch step
        ' below even when the file holds just part of the data.
        Try

            '筆まめXMLファイル作成
            '(1)XML宣言とDOCTYPE宣言を書く
            writer.WriteStartDocument()

            'インデントを付ける
            writer.Formatting = Formatting.Indented

            ' The DOCTYPE text is written as an XML comment, not as a real DOCTYPE declaration, so
            ' no DTD is referenced or validated when the file is read back.
            writer.WriteComment("DOCTYPE ContactXML SYSTEM ContactXML_01_01_20020615.dtd")

            '(2)最初のタグを書く
            writer.WriteStartElement("ContactXML")

            'XMLネームスペースの属性を追加
            writer.WriteAttributeString("xmlns", Nothing, Nothing, "http://www.xmlns.org/2002/ContactXML")

            '属性を書く
            writer.WriteStartAttribute("version", "")
            ' This version attribute belongs to the ContactXML root element. It is separate from
            ' the version in the XML declaration that WriteStartDocument wrote above.
            writer.WriteString("1.1")
            writer.WriteEndAttribute()

            '(3)SQLデータ(テーブルTanaMeisai)接続
            Dim objDataAdapter As New OleDb.OleDbDataAdapter(outputReferenceText, objOleDbconnection)
            Dim ds As New DataSet()
            ' Fill runs the caller's SQL text unchanged and stores the result in a table keyed
            ' TanaMeisai inside this DataSet. The columns read below are HouseName, PostalCode,
            ' Address1, Address2, Telephone, TanaDate, StartTimeH, StartTimeM, EndTimeH and
            ' EndTimeM. Any of them missing from the result makes the DataRowView lookup throw
            ' into the Catch. With zero rows, the loop body never runs and the file holds only the
            ' root element.
            objDataAdapter.Fill(ds, "TanaMeisai")

            '(4)データを書いていく
            For i = 0 To ds.Tables("TanaMeisai").DefaultView.Count - 1
                '新しい要素を作成
                writer.WriteStartElement("ContactXMLItem")

                ' Each row writes its PersonName, Address, Phone and Extension blocks in that
                ' fixed order inside one ContactXMLItem. Every WriteStartElement is matched by a
                ' WriteEndElement before the row ends. An element added without its own close
                ' would make the later closes shut the wrong elements and nest the next row inside
                ' this one.
                writer.WriteStartElement("PersonName")
                writer.WriteStartElement("PersonNameItem")

                ' Attributes must be written right after their element is started and before any
                ' text content, because XmlWriter rejects an attribute once the element has
                ' content. That is why each xml:lang and type attribute comes before the
                ' WriteString of the value.
                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteStartElement("FullName")

                ' pronunciation is written as an empty attribute here. The exports that read the
                ' Old table fill it from FamilyNameKana and NameKana instead.
                writer.WriteStartAttribute("pronunciation", "")
                writer.WriteString("")
                writer.WriteEndAttribute()

                ' HouseName alone fills FullName. ToString turns a DBNull value into an empty
                ' string, so a null name gives an empty FullName element rather than an error.
                writer.WriteString(ds.Tables("TanaMeisai").DefaultView(i)("HouseName").ToString)

                '要素を閉じる</FullName>
                writer.WriteEndElement()

                '要素を閉じる</PersonNameItem>
                writer.WriteEndElement()

                '要素を閉じる</PersonName>
                writer.WriteEndElement()
                'Addressタグ
                writer.WriteStartElement("Address")

                '新しい要素を作成
                writer.WriteStartElement("AddressItem")

                ' The address is written twice with identical values, first in an AddressItem
                ' whose locationType is Home and then in one whose locationType is Others.
                writer.WriteStartAttribute("locationType", "")
                writer.WriteString("Home")
                writer.WriteEndAttribute()

                '新しい要素を作成
                writer.WriteStartElement("AddressCode")

                ' The postal code is written exactly as stored. Nothing here strips hyphens or
                ' checks for seven digits, even though codeDomain says ZIP7.
                writer.WriteStartAttribute("codeDomain", "")
                writer.WriteString("ZIP7")
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("TanaMeisai").DefaultView(i)("PostalCode").ToString)

                '要素を閉じる</AddressCode>
                writer.WriteEndElement()

                '新しい要素を作成
                writer.WriteStartElement("AddressLine")

                ' Address1 goes into the AddressLine of type Town, and Address2 into the
                ' AddressLine of type Building below. Both are taken from the row unchanged.
                writer.WriteStartAttribute("addressLineType", "")
                writer.WriteString("Town")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("TanaMeisai").DefaultView(i)("Address1").ToString)

                '要素を閉じる</AddressLine>
                writer.WriteEndElement()


                '新しい要素を作成
                writer.WriteStartElement("AddressLine")

                writer.WriteStartAttribute("addressLineType", "")
                writer.WriteString("Building")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' Address2 may be empty for addresses without a building. ToString still yields an
                ' empty string, so the Building line is written with no text rather than left out.
                writer.WriteString(ds.Tables("TanaMeisai").DefaultView(i)("Address2").ToString)

                '要素を閉じる</AddressLine>
                writer.WriteEndElement()

                writer.WriteStartElement("FullAddress")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' FullAddress joins Address1 and Address2 with no separator. For example, "1-2"
                ' and "3F" become "1-23F".
                writer.WriteString(ds.Tables("TanaMeisai").DefaultView(i)("Address1").ToString & ds.Tables("TanaMeisai").DefaultView(i)("Address2").ToString)

                '要素を閉じる</FullAddress>
                writer.WriteEndElement()

                '要素を閉じる</AddressItem>
                writer.WriteEndElement()
                '---------------------------------------------------
                '新しい要素を作成
                writer.WriteStartElement("AddressItem")

                ' This second AddressItem repeats the Home values field for field. Any change to
                ' how an address field is written has to be made in both blocks to keep them
                ' equal.
                writer.WriteStartAttribute("locationType", "")
                writer.WriteString("Others")
                writer.WriteEndAttribute()

                '新しい要素を作成
                writer.WriteStartElement("AddressCode")

                writer.WriteStartAttribute("codeDomain", "")
                writer.WriteString("ZIP7")
                writer.WriteEndAttribute()

                ' The Others block reads the same PostalCode, Address1 and Address2 columns again
                ' rather than copying the text written above. Both blocks therefore always reflect
                ' the current row.
                writer.WriteString(ds.Tables("TanaMeisai").DefaultView(i)("PostalCode").ToString)

                '要素を閉じる</AddressCode>
                writer.WriteEndElement()

                '新しい要素を作成
                writer.WriteStartElement("AddressLine")

                writer.WriteStartAttribute("addressLineType", "")
                writer.WriteString("Town")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("TanaMeisai").DefaultView(i)("Address1").ToString)

                '要素を閉じる</AddressLine>
                writer.WriteEndElement()

                '新しい要素を作成
                writer.WriteStartElement("AddressLine")

                writer.WriteStartAttribute("addressLineType", "")
                writer.WriteString("Building")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("TanaMeisai").DefaultView(i)("Address2").ToString)

                '要素を閉じる</AddressLine>
                writer.WriteEndElement()

                writer.WriteStartElement("FullAddress")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("TanaMeisai").DefaultView(i)("Address1").ToString & ds.Tables("TanaMeisai").DefaultView(i)("Address2").ToString)

                '要素を閉じる</FullAddress>
                writer.WriteEndElement()

                '要素を閉じる</AddressItem>
                writer.WriteEndElement()

                '要素を閉じる</Address>
                writer.WriteEndElement()


                'Contactタグ

                writer.WriteStartElement("Phone")
                '新しい要素を作成
                writer.WriteStartElement("PhoneItem")

                ' Telephone is written as stored under a phone entry with phoneDevice Phone and
                ' usage Private. An empty or null number still produces an empty PhoneItem.
                writer.WriteStartAttribute("phoneDevice", "")
                writer.WriteString("Phone")
                writer.WriteEndAttribute()
                writer.WriteStartAttribute("usage", "")
                writer.WriteString("Private")
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("TanaMeisai").DefaultView(i)("Telephone").ToString)

                '要素を閉じる</PhoneItem>
                writer.WriteEndElement()

                '要素を閉じる</Phone>
                writer.WriteEndElement()

                'Extensionタグ

                writer.WriteStartElement("Extension")
                ' Each ExtensionItem carries extensionType, name and xml:lang attributes. The name
                ' attribute (Suffix, Memo or one of the X- entries) is what tells the items apart.
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Common")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("Suffix")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' The honorific 様 is a constant for every row and is not read from the data.
                writer.WriteString("様")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()
                'メモ１
                writer.WriteStartElement("ExtensionItem")

                ' Memo is a Common extension item whose text is derived from TanaDate rather than
                ' copied.
                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Common")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("Memo")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' TanaDate is reduced to month and day only. If IsDate rejects the text, including
                ' the empty string that ToString makes from a null, Memo is empty. Month 12 and
                ' day 5 give 12月5日, with no zero padding and no year.
                tanaDate = ds.Tables("TanaMeisai").DefaultView(i)("TanaDate").ToString

                If Not IsDate(tanaDate) Then
                    writer.WriteString("")
                Else
                    writer.WriteString(Date.Parse(tanaDate).Month & "月" & Date.Parse(tanaDate).Day & "日")
                End If
                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()
                '( Name / X-IsPrefPrint ) :	個人宛印刷／NO
                writer.WriteStartElement("ExtensionItem")

                ' From here on the items use extensionType Extended. Their values are either
                ' copied from the row or fixed constants.
                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-IsPrefPrint")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' X-IsPrefPrint is filled with the HouseName text, the same value already written
                ' to FullName.
                writer.WriteString(ds.Tables("TanaMeisai").DefaultView(i)("HouseName").ToString)

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-IsFullNamePrint ) :	個人名フルネーム印刷／YES
                writer.WriteStartElement("ExtensionItem")

                ' X-IsFullNamePrint is the constant 1 and X-IsAddrPrint below is the constant 2
                ' for every row of this export.
                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-IsFullNamePrint")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()


                writer.WriteString("1")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-IsAddrPrint ) :	アドレス印刷　装飾フルネーム印刷／YES
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-IsAddrPrint")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString("2")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()


                '( Name / X-Note1 ) :	宛名印刷備考１
                writer.WriteStartElement("ExtensionItem")

                ' X-Note1 gets the same month and day text as Memo, recomputed from TanaDate by
                ' the same IsDate check.
                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Note1")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                tanaDate = ds.Tables("TanaMeisai").DefaultView(i)("TanaDate").ToString

                If Not IsDate(tanaDate) Then
                    writer.WriteString("")
                Else
                    writer.WriteString(Date.Parse(tanaDate).Month & "月" & Date.Parse(tanaDate).Day & "日")
                End If

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Note2 ) :	宛名印刷備考２
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Note2")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' Today's short date is put in front of StartTimeH and StartTimeM so that IsDate
                ' can check the result as a full date and time. For hour 9 and minute 30 the
                ' string is today's date plus " 9:30", and the note becomes that time in the
                ' current culture's short time format. An empty hour or minute leaves " :" at the
                ' end, which fails IsDate and gives an empty note.
                fullname = DateTime.Now.ToShortDateString & " " & ds.Tables("TanaMeisai").DefaultView(i)("StartTimeH").ToString & ":" & ds.Tables("TanaMeisai").DefaultView(i)("StartTimeM").ToString

                If Not IsDate(fullname) Then
                    writer.WriteString("")
                Else
                    writer.WriteString(DateTime.Parse(fullname).ToShortTimeString)
                End If

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Note3 ) :	宛名印刷備考３
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Note3")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' The end time follows the same rule with EndTimeH and EndTimeM. Only the time of
                ' day is written, so today's date never reaches the file.
                postal = DateTime.Now.ToShortDateString & " " & ds.Tables("TanaMeisai").DefaultView(i)("EndTimeH").ToString & ":" & ds.Tables("TanaMeisai").DefaultView(i)("EndTimeM").ToString
                If Not IsDate(postal) Then
                    writer.WriteString("")
                Else
                    writer.WriteString(DateTime.Parse(postal).ToShortTimeString)
                End If
                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '要素を閉じる</Extension>
                writer.WriteEndElement()

                '要素を閉じる</ContactXMLItem>
                writer.WriteEndElement()

                'インデントを付ける
                writer.Formatting = Formatting.Indented

            Next i

            '全ての開いた要素を閉じ、XMLドキュメントを作成する
            writer.WriteEndDocument()
            'XMLファイルに保存して閉じる
            writer.Flush()

        Catch ex As Exception
            ' After the message the method carries on: the Finally closes the file and the launch
            ' step below still runs.
            MessageBox.Show(ex.Message, "筆まめデータ作成", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            'ファイルを閉じる
            If Not writer Is Nothing Then
                ' Closing the writer flushes the remaining output and releases sara.xml before the
                ' launch step hands the file to another process.
                writer.Close()
            End If

            'データベースを閉じる場合
            If Not objOleDbconnection Is Nothing Then
                ' The shared connection is closed after every run, including after a failure. Code
                ' that expects it to stay open after calling this export will find it closed.
                objOleDbconnection.Close()
            End If
        End Try

        '筆まめ起動
        Try
            Dim strLoad As String
            ' FudemameFileAddress returns the first executable path it finds, or an empty string.
            ' An empty string means no program was found, and the user is told to open the file
            ' from the fixed folder by hand.
            strLoad = FudemameFileAddress().ToString

            If strLoad = "" Then
                MessageBox.Show("年賀状ソフトを起動して、[他データ形式の読込]で[C:\年賀状データ]フォルダの『sara.xml』を開いてください。", "筆まめへデータ書出し", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' InStr gives 0 when the path does not contain Mame. Among the probed paths, only
                ' the Fgw.exe ones lack it, so those are started with no argument. Every Mamew
                ' executable is started with the sara.xml path as its argument.
                If InStr(strLoad, "Mame") = 0 Then
                    Process.Start(strLoad)
                Else
                    Process.Start(strLoad, "C:\年賀状データ" & "\sara.xml")
                End If
            End If

        Catch ex As Exception
            ' A failure to start the program gets its own caption, so it can be told apart from a
            ' failure while writing the file.
            MessageBox.Show(ex.Message, "筆まめ起動", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            'データベースを閉じる場合
            If Not objOleDbconnection Is Nothing Then
                ' The connection is closed a second time here. Calling Close on an OleDbConnection
                ' that is already closed has no effect.
                objOleDbconnection.Close()
            End If
        End Try

    End Function


    ''' <summary>
    ''' 筆まめソフトへのデータ移行（ハガキ印刷）
    ''' </summary>
    Public Shared Function OutPutFudemame2(ByVal tdbGrid1 As C1.Win.C1TrueDBGrid.C1TrueDBGrid) As Boolean

        ' Exports every row of the grid's first split by walking its current-row cursor. MoveFirst
        ' goes to the first row, each pass reads Columns(name).Value of the current row, and
        ' MoveNext advances, so the loop count and the cursor stay in step. No database access
        ' happens here: the values are those the grid holds, and the grid's current row is moved
        ' by this export and not restored.
        If System.IO.Directory.Exists("C:\年賀状データ") = False Then
            'フォルダが存在しないときは、新しく作成する
            FileSystem.MkDir("C:\年賀状データ")
        End If

        'StringWriterオブジェクトを作成する
        Dim sw As New System.IO.StringWriter

        'XmlTextWriterの作成
        Dim writer As New XmlTextWriter("C:\年賀状データ" & "\sara.xml", System.Text.Encoding.UTF8)
        ' j only counts passes, because the row data comes from the grid's current row and not
        ' from row j.
        Dim j As Long
        Dim fullname As String
        Dim postal As String
        Dim tanaDate As String

        j = 0

        ' MoveFirst is outside the Try. A grid exception here goes to the caller instead of the
        ' message box below, after the writer has already created sara.xml.
        tdbGrid1.MoveFirst()


        ' The XML header written here matches the query export exactly, so files from either
        ' source have the same root element and attributes.
        Try
            '筆まめXMLファイル作成
            '(1)XML宣言とDOCTYPE宣言を書く
            writer.WriteStartDocument()

            'インデントを付ける
            writer.Formatting = Formatting.Indented

            writer.WriteComment("DOCTYPE ContactXML SYSTEM ContactXML_01_01_20020615.dtd")

            '(2)最初のタグを書く
            writer.WriteStartElement("ContactXML")

            'XMLネームスペースの属性を追加
            writer.WriteAttributeString("xmlns", Nothing, Nothing, "http://www.xmlns.org/2002/ContactXML")

            '属性を書く
            writer.WriteStartAttribute("version", "")
            writer.WriteString("1.1")
            writer.WriteEndAttribute()

            '(3)データを書いていく
            For j = 0 To tdbGrid1.Splits(0).Rows.Count - 1

                '新しい要素を作成
                writer.WriteStartElement("ContactXMLItem")

                writer.WriteStartElement("PersonName")
                writer.WriteStartElement("PersonNameItem")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteStartElement("FullName")

                writer.WriteStartAttribute("pronunciation", "")
                writer.WriteString("")
                writer.WriteEndAttribute()

                ' The grid must expose columns named HouseName, PostalCode, Address1, Address2,
                ' Telephone, TanaDate, StartTimeH, StartTimeM, EndTimeH and EndTimeM. These are
                ' the same names the query export reads from its table.
                writer.WriteString(tdbGrid1.Columns("HouseName").Value.ToString)

                '要素を閉じる</FullName>
                writer.WriteEndElement()

                '要素を閉じる</PersonNameItem>
                writer.WriteEndElement()

                '要素を閉じる</PersonName>
                writer.WriteEndElement()
                'Addressタグ
                writer.WriteStartElement("Address")

                '新しい要素を作成
                writer.WriteStartElement("AddressItem")

                writer.WriteStartAttribute("locationType", "")
                writer.WriteString("Home")
                writer.WriteEndAttribute()

                '新しい要素を作成
                writer.WriteStartElement("AddressCode")

                writer.WriteStartAttribute("codeDomain", "")
                writer.WriteString("ZIP7")
                writer.WriteEndAttribute()

                ' The postal code comes from the current grid cell as displayed data, with no
                ' reformatting.
                writer.WriteString(tdbGrid1.Columns("PostalCode").Value.ToString)

                '要素を閉じる</AddressCode>
                writer.WriteEndElement()

                '新しい要素を作成
                writer.WriteStartElement("AddressLine")

                writer.WriteStartAttribute("addressLineType", "")
                writer.WriteString("Town")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(tdbGrid1.Columns("Address1").Value.ToString)

                '要素を閉じる</AddressLine>
                writer.WriteEndElement()


                '新しい要素を作成
                writer.WriteStartElement("AddressLine")

                writer.WriteStartAttribute("addressLineType", "")
                writer.WriteString("Building")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(tdbGrid1.Columns("Address2").Value.ToString)

                '要素を閉じる</AddressLine>
                writer.WriteEndElement()

                writer.WriteStartElement("FullAddress")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' FullAddress joins the two grid cells with no separator, just as the query export
                ' does.
                writer.WriteString(tdbGrid1.Columns("Address1").Value.ToString & tdbGrid1.Columns("Address2").Value.ToString)

                '要素を閉じる</FullAddress>
                writer.WriteEndElement()

                '要素を閉じる</AddressItem>
                writer.WriteEndElement()
                '---------------------------------------------------
                '新しい要素を作成
                writer.WriteStartElement("AddressItem")

                ' The Others block reads the grid cells again for the same row, so it always
                ' matches the Home block written just above.
                writer.WriteStartAttribute("locationType", "")
                writer.WriteString("Others")
                writer.WriteEndAttribute()

                '新しい要素を作成
                writer.WriteStartElement("AddressCode")

                writer.WriteStartAttribute("codeDomain", "")
                writer.WriteString("ZIP7")
                writer.WriteEndAttribute()

                writer.WriteString(tdbGrid1.Columns("PostalCode").Value.ToString)

                '要素を閉じる</AddressCode>
                writer.WriteEndElement()

                '新しい要素を作成
                writer.WriteStartElement("AddressLine")

                writer.WriteStartAttribute("addressLineType", "")
                writer.WriteString("Town")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(tdbGrid1.Columns("Address1").Value.ToString)

                '要素を閉じる</AddressLine>
                writer.WriteEndElement()

                '新しい要素を作成
                writer.WriteStartElement("AddressLine")

                writer.WriteStartAttribute("addressLineType", "")
                writer.WriteString("Building")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(tdbGrid1.Columns("Address2").Value.ToString)

                '要素を閉じる</AddressLine>
                writer.WriteEndElement()

                writer.WriteStartElement("FullAddress")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(tdbGrid1.Columns("Address1").Value.ToString & tdbGrid1.Columns("Address2").Value.ToString)

                '要素を閉じる</FullAddress>
                writer.WriteEndElement()

                '要素を閉じる</AddressItem>
                writer.WriteEndElement()

                '要素を閉じる</Address>
                writer.WriteEndElement()


                'Contactタグ

                writer.WriteStartElement("Phone")
                '新しい要素を作成
                writer.WriteStartElement("PhoneItem")

                writer.WriteStartAttribute("phoneDevice", "")
                writer.WriteString("Phone")
                writer.WriteEndAttribute()
                writer.WriteStartAttribute("usage", "")
                writer.WriteString("Private")
                writer.WriteEndAttribute()

                ' The telephone value comes from the current row's Telephone cell and may be
                ' empty.
                writer.WriteString(tdbGrid1.Columns("Telephone").Value.ToString)

                '要素を閉じる</PhoneItem>
                writer.WriteEndElement()

                '要素を閉じる</Phone>
                writer.WriteEndElement()

                'Extensionタグ

                writer.WriteStartElement("Extension")
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Common")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("Suffix")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' The suffix is the same constant 様 written by the query export.
                writer.WriteString("様")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()
                'メモ１
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Common")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("Memo")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' The grid cell's value is turned into text by ToString and parsed back by IsDate
                ' and Date.Parse. The month and day come out right only when the current culture
                ' can read the text that ToString produced.
                tanaDate = tdbGrid1.Columns("TanaDate").Value.ToString

                If Not IsDate(tanaDate) Then
                    writer.WriteString("")
                Else
                    writer.WriteString(Date.Parse(tanaDate).Month & "月" & Date.Parse(tanaDate).Day & "日")
                End If
                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()
                '( Name / X-IsPrefPrint ) :	個人宛印刷／NO
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-IsPrefPrint")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' X-IsPrefPrint repeats the HouseName cell, as in the query export.
                writer.WriteString(tdbGrid1.Columns("HouseName").Value.ToString)

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-IsFullNamePrint ) :	個人名フルネーム印刷／YES
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-IsFullNamePrint")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()


                ' The constant flags 1 and 2 are the same as in the query export.
                writer.WriteString("1")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-IsAddrPrint ) :	アドレス印刷　装飾フルネーム印刷／YES
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-IsAddrPrint")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString("2")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Note1 ) :	宛名印刷備考１
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Note1")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' X-Note1 recomputes the month and day from the TanaDate cell, so it always equals
                ' Memo.
                tanaDate = tdbGrid1.Columns("TanaDate").Value.ToString

                If Not IsDate(tanaDate) Then
                    writer.WriteString("")
                Else
                    writer.WriteString(Date.Parse(tanaDate).Month & "月" & Date.Parse(tanaDate).Day & "日")
                End If

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Note2 ) :	宛名印刷備考２
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Note2")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' Start and end times from the grid get today's date in front, exactly as in the
                ' query export, before being checked with IsDate.
                fullname = DateTime.Now.ToShortDateString & " " & tdbGrid1.Columns("StartTimeH").Value.ToString & ":" & tdbGrid1.Columns("StartTimeM").Value.ToString

                If Not IsDate(fullname) Then
                    writer.WriteString("")
                Else
                    writer.WriteString(DateTime.Parse(fullname).ToShortTimeString)
                End If

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Note3 ) :	宛名印刷備考３
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Note3")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                postal = DateTime.Now.ToShortDateString & " " & tdbGrid1.Columns("EndTimeH").Value.ToString & ":" & tdbGrid1.Columns("EndTimeM").Value.ToString
                If Not IsDate(postal) Then
                    writer.WriteString("")
                Else
                    writer.WriteString(DateTime.Parse(postal).ToShortTimeString)
                End If
                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '要素を閉じる</Extension>
                writer.WriteEndElement()

                '要素を閉じる</ContactXMLItem>
                writer.WriteEndElement()

                'インデントを付ける
                writer.Formatting = Formatting.Indented

                ' MoveNext is the last step of each pass. Without it, the first row would be
                ' written Rows.Count times.
                tdbGrid1.MoveNext()
            Next j

            '全ての開いた要素を閉じ、XMLドキュメントを作成する
            writer.WriteEndDocument()
            'XMLファイルに保存して閉じる
            writer.Flush()

        Catch ex As Exception
            ' Data errors are reported under the same caption as in the other exports.
            MessageBox.Show(ex.Message, "筆まめデータ作成", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            'ファイルを閉じる
            If Not writer Is Nothing Then
                ' This export uses no database connection, so only the writer is closed here.
                writer.Close()
            End If

        End Try

        '筆まめ起動
        Try
            Dim strLoad As String
            ' Launching works the same way as in the label export: Fgw paths start with no
            ' argument and Mamew paths receive the file path.
            strLoad = FudemameFileAddress().ToString

            If strLoad = "" Then
                MessageBox.Show("年賀状ソフトを起動して、[他データ形式の読込]で[C:\年賀状データ]フォルダの『sara.xml』を開いてください。", "筆まめへデータ書出し", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If InStr(strLoad, "Mame") = 0 Then
                    Process.Start(strLoad)
                Else
                    Process.Start(strLoad, "C:\年賀状データ" & "\sara.xml")
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "筆まめ起動", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function

    ''' <summary>
    ''' 筆まめソフトへのデータ移行（ハガキ印刷　発送区分指定）
    ''' </summary>
    Public Shared Function OutPutFudemame3(ByVal tdbGrid1 As C1.Win.C1TrueDBGrid.C1TrueDBGrid, ByVal strHatubonKB As String) As Boolean

        ' Works like OutPutFudemame2 but writes only the rows whose HatubonKB cell text equals
        ' strHatubonKB. Rows that don't match are skipped, but the cursor still advances past
        ' them. With five grid rows of which two match, the loop runs five times and the file gets
        ' two ContactXMLItem elements. When none match, the file holds only the empty ContactXML
        ' root.
        If System.IO.Directory.Exists("C:\年賀状データ") = False Then
            'フォルダが存在しないときは、新しく作成する
            FileSystem.MkDir("C:\年賀状データ")
        End If

        'StringWriterオブジェクトを作成する
        Dim sw As New System.IO.StringWriter

        'XmlTextWriterの作成
        Dim writer As New XmlTextWriter("C:\年賀状データ" & "\sara.xml", System.Text.Encoding.UTF8)
        Dim j As Long
        Dim fullname As String
        Dim postal As String
        Dim tanaDate As String

        ' j again only counts passes, because the current grid row supplies the data.
        j = 0

        Try

            ' Here MoveFirst is inside the Try, so a grid error is shown in the message box,
            ' unlike in OutPutFudemame2.
            tdbGrid1.MoveFirst()

            '筆まめXMLファイル作成
            '(1)XML宣言とDOCTYPE宣言を書く
            writer.WriteStartDocument()

            'インデントを付ける
            writer.Formatting = Formatting.Indented

            writer.WriteComment("DOCTYPE ContactXML SYSTEM ContactXML_01_01_20020615.dtd")

            '(2)最初のタグを書く
            writer.WriteStartElement("ContactXML")

            'XMLネームスペースの属性を追加
            writer.WriteAttributeString("xmlns", Nothing, Nothing, "http://www.xmlns.org/2002/ContactXML")

            '属性を書く
            writer.WriteStartAttribute("version", "")
            writer.WriteString("1.1")
            writer.WriteEndAttribute()

            '(3)データを書いていく
            For j = 0 To tdbGrid1.Splits(0).Rows.Count - 1

                ' The test compares the ToString text of the cell. A numeric code stored as 1
                ' matches strHatubonKB "1" but not "01", and an empty strHatubonKB matches cells
                ' whose text is empty.
                If tdbGrid1.Columns("HatubonKB").Value.ToString = strHatubonKB Then

                    '新しい要素を作成
                    writer.WriteStartElement("ContactXMLItem")

                    writer.WriteStartElement("PersonName")
                    writer.WriteStartElement("PersonNameItem")

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()

                    writer.WriteStartElement("FullName")

                    writer.WriteStartAttribute("pronunciation", "")
                    writer.WriteString("")
                    writer.WriteEndAttribute()

                    ' Once a row passes the filter, its element layout is the same as in
                    ' OutPutFudemame2.
                    writer.WriteString(tdbGrid1.Columns("HouseName").Value.ToString)

                    '要素を閉じる</FullName>
                    writer.WriteEndElement()

                    '要素を閉じる</PersonNameItem>
                    writer.WriteEndElement()

                    '要素を閉じる</PersonName>
                    writer.WriteEndElement()
                    'Addressタグ
                    writer.WriteStartElement("Address")

                    '新しい要素を作成
                    writer.WriteStartElement("AddressItem")

                    writer.WriteStartAttribute("locationType", "")
                    writer.WriteString("Home")
                    writer.WriteEndAttribute()

                    '新しい要素を作成
                    writer.WriteStartElement("AddressCode")

                    writer.WriteStartAttribute("codeDomain", "")
                    writer.WriteString("ZIP7")
                    writer.WriteEndAttribute()

                    ' Postal code, address lines and phone are read from the current grid row only
                    ' after the HatubonKB test has passed.
                    writer.WriteString(tdbGrid1.Columns("PostalCode").Value.ToString)

                    '要素を閉じる</AddressCode>
                    writer.WriteEndElement()

                    '新しい要素を作成
                    writer.WriteStartElement("AddressLine")

                    writer.WriteStartAttribute("addressLineType", "")
                    writer.WriteString("Town")

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()

                    writer.WriteString(tdbGrid1.Columns("Address1").Value.ToString)

                    '要素を閉じる</AddressLine>
                    writer.WriteEndElement()


                    '新しい要素を作成
                    writer.WriteStartElement("AddressLine")

                    writer.WriteStartAttribute("addressLineType", "")
                    writer.WriteString("Building")

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()

                    writer.WriteString(tdbGrid1.Columns("Address2").Value.ToString)

                    '要素を閉じる</AddressLine>
                    writer.WriteEndElement()

                    writer.WriteStartElement("FullAddress")

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()

                    ' FullAddress joins Address1 and Address2 directly, as in the other grid
                    ' export.
                    writer.WriteString(tdbGrid1.Columns("Address1").Value.ToString & tdbGrid1.Columns("Address2").Value.ToString)

                    '要素を閉じる</FullAddress>
                    writer.WriteEndElement()

                    '要素を閉じる</AddressItem>
                    writer.WriteEndElement()
                    '---------------------------------------------------
                    '新しい要素を作成
                    writer.WriteStartElement("AddressItem")

                    writer.WriteStartAttribute("locationType", "")
                    writer.WriteString("Others")
                    writer.WriteEndAttribute()

                    '新しい要素を作成
                    writer.WriteStartElement("AddressCode")

                    writer.WriteStartAttribute("codeDomain", "")
                    writer.WriteString("ZIP7")
                    writer.WriteEndAttribute()

                    writer.WriteString(tdbGrid1.Columns("PostalCode").Value.ToString)

                    '要素を閉じる</AddressCode>
                    writer.WriteEndElement()

                    '新しい要素を作成
                    writer.WriteStartElement("AddressLine")

                    writer.WriteStartAttribute("addressLineType", "")
                    writer.WriteString("Town")

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()

                    writer.WriteString(tdbGrid1.Columns("Address1").Value.ToString)

                    '要素を閉じる</AddressLine>
                    writer.WriteEndElement()

                    '新しい要素を作成
                    writer.WriteStartElement("AddressLine")

                    writer.WriteStartAttribute("addressLineType", "")
                    writer.WriteString("Building")

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()

                    writer.WriteString(tdbGrid1.Columns("Address2").Value.ToString)

                    '要素を閉じる</AddressLine>
                    writer.WriteEndElement()

                    writer.WriteStartElement("FullAddress")

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()

                    writer.WriteString(tdbGrid1.Columns("Address1").Value.ToString & tdbGrid1.Columns("Address2").Value.ToString)

                    '要素を閉じる</FullAddress>
                    writer.WriteEndElement()

                    '要素を閉じる</AddressItem>
                    writer.WriteEndElement()

                    '要素を閉じる</Address>
                    writer.WriteEndElement()


                    'Contactタグ

                    writer.WriteStartElement("Phone")
                    '新しい要素を作成
                    writer.WriteStartElement("PhoneItem")

                    writer.WriteStartAttribute("phoneDevice", "")
                    writer.WriteString("Phone")
                    writer.WriteEndAttribute()
                    writer.WriteStartAttribute("usage", "")
                    writer.WriteString("Private")
                    writer.WriteEndAttribute()

                    writer.WriteString(tdbGrid1.Columns("Telephone").Value.ToString)

                    '要素を閉じる</PhoneItem>
                    writer.WriteEndElement()

                    '要素を閉じる</Phone>
                    writer.WriteEndElement()

                    'Extensionタグ

                    writer.WriteStartElement("Extension")
                    writer.WriteStartElement("ExtensionItem")

                    writer.WriteStartAttribute("extensionType", "")
                    writer.WriteString("Common")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("name", "")
                    writer.WriteString("Suffix")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()

                    ' The constant suffix and the Common Memo item follow the same rules as the
                    ' other grid export.
                    writer.WriteString("様")

                    '要素を閉じる</ExtensionItem>
                    writer.WriteEndElement()
                    'メモ１
                    writer.WriteStartElement("ExtensionItem")

                    writer.WriteStartAttribute("extensionType", "")
                    writer.WriteString("Common")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("name", "")
                    writer.WriteString("Memo")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()

                    ' The Memo month and day come from the TanaDate cell and are left empty when
                    ' IsDate rejects the text.
                    tanaDate = tdbGrid1.Columns("TanaDate").Value.ToString

                    If Not IsDate(tanaDate) Then
                        writer.WriteString("")
                    Else
                        writer.WriteString(Date.Parse(tanaDate).Month & "月" & Date.Parse(tanaDate).Day & "日")
                    End If
                    '要素を閉じる</ExtensionItem>
                    writer.WriteEndElement()
                    '( Name / X-IsPrefPrint ) :	個人宛印刷／NO
                    writer.WriteStartElement("ExtensionItem")

                    writer.WriteStartAttribute("extensionType", "")
                    writer.WriteString("Extended")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("name", "")
                    writer.WriteString("X-IsPrefPrint")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()

                    ' X-IsPrefPrint receives the HouseName text for matching rows.
                    writer.WriteString(tdbGrid1.Columns("HouseName").Value.ToString)

                    '要素を閉じる</ExtensionItem>
                    writer.WriteEndElement()

                    '( Name / X-IsFullNamePrint ) :	個人名フルネーム印刷／YES
                    writer.WriteStartElement("ExtensionItem")

                    writer.WriteStartAttribute("extensionType", "")
                    writer.WriteString("Extended")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("name", "")
                    writer.WriteString("X-IsFullNamePrint")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()


                    writer.WriteString("1")

                    '要素を閉じる</ExtensionItem>
                    writer.WriteEndElement()

                    '( Name / X-IsAddrPrint ) :	アドレス印刷　装飾フルネーム印刷／YES
                    writer.WriteStartElement("ExtensionItem")

                    writer.WriteStartAttribute("extensionType", "")
                    writer.WriteString("Extended")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("name", "")
                    writer.WriteString("X-IsAddrPrint")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()

                    writer.WriteString("2")

                    '要素を閉じる</ExtensionItem>
                    writer.WriteEndElement()

                    '( Name / X-Note1 ) :	宛名印刷備考１
                    writer.WriteStartElement("ExtensionItem")

                    writer.WriteStartAttribute("extensionType", "")
                    writer.WriteString("Extended")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("name", "")
                    writer.WriteString("X-Note1")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()

                    ' X-Note1 repeats the Memo month and day for the same row.
                    tanaDate = tdbGrid1.Columns("TanaDate").Value.ToString

                    If Not IsDate(tanaDate) Then
                        writer.WriteString("")
                    Else
                        writer.WriteString(Date.Parse(tanaDate).Month & "月" & Date.Parse(tanaDate).Day & "日")
                    End If

                    '要素を閉じる</ExtensionItem>
                    writer.WriteEndElement()

                    '( Name / X-Note2 ) :	宛名印刷備考２
                    writer.WriteStartElement("ExtensionItem")

                    writer.WriteStartAttribute("extensionType", "")
                    writer.WriteString("Extended")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("name", "")
                    writer.WriteString("X-Note2")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()

                    ' The start and end times are validated by prefixing today's date, as in the
                    ' other exports. An empty hour or minute gives an empty note.
                    fullname = DateTime.Now.ToShortDateString & " " & tdbGrid1.Columns("StartTimeH").Value.ToString & ":" & tdbGrid1.Columns("StartTimeM").Value.ToString

                    If Not IsDate(fullname) Then
                        writer.WriteString("")
                    Else
                        writer.WriteString(DateTime.Parse(fullname).ToShortTimeString)
                    End If

                    '要素を閉じる</ExtensionItem>
                    writer.WriteEndElement()

                    '( Name / X-Note3 ) :	宛名印刷備考３
                    writer.WriteStartElement("ExtensionItem")

                    writer.WriteStartAttribute("extensionType", "")
                    writer.WriteString("Extended")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("name", "")
                    writer.WriteString("X-Note3")
                    writer.WriteEndAttribute()

                    writer.WriteStartAttribute("xml:lang", "")
                    writer.WriteString("ja-JP")
                    writer.WriteEndAttribute()

                    postal = DateTime.Now.ToShortDateString & " " & tdbGrid1.Columns("EndTimeH").Value.ToString & ":" & tdbGrid1.Columns("EndTimeM").Value.ToString

                    If Not IsDate(postal) Then
                        writer.WriteString("")
                    Else
                        writer.WriteString(DateTime.Parse(postal).ToShortTimeString)
                    End If
                    '要素を閉じる</ExtensionItem>
                    writer.WriteEndElement()

                    '要素を閉じる</Extension>
                    writer.WriteEndElement()

                    '要素を閉じる</ContactXMLItem>
                    writer.WriteEndElement()

                    'インデントを付ける
                    writer.Formatting = Formatting.Indented

                End If

                ' MoveNext sits outside the If, so rows that fail the test still move the cursor.
                ' If it were moved inside, the first non-matching row would be re-read and skipped
                ' on every remaining pass.
                tdbGrid1.MoveNext()

            Next j

            '全ての開いた要素を閉じ、XMLドキュメントを作成する
            writer.WriteEndDocument()
            'XMLファイルに保存して閉じる
            writer.Flush()

        Catch ex As Exception
            ' If an exception occurs partway through, the file is closed by the Finally with only
            ' the items written so far.
            MessageBox.Show(ex.Message, "筆まめデータ作成", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            'ファイルを閉じる
            If Not writer Is Nothing Then
                writer.Close()
            End If

        End Try

        '筆まめ起動
        Try
            Dim strLoad As String
            ' The program lookup and the argument rule are the same as in the other exports.
            strLoad = FudemameFileAddress().ToString

            If strLoad = "" Then
                MessageBox.Show("年賀状ソフトを起動して、[他データ形式の読込]で[C:\年賀状データ]フォルダの『sara.xml』を開いてください。", "筆まめへデータ書出し", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If InStr(strLoad, "Mame") = 0 Then
                    Process.Start(strLoad)
                Else
                    Process.Start(strLoad, "C:\年賀状データ" & "\sara.xml")
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "筆まめ起動", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function


    ''' <summary>
    ''' 筆まめソフトへのデータ移行（連名印刷）
    ''' </summary>
    Public Shared Function OutPutFudemame4(ByVal outputReferenceText As String) As Boolean

        ' Produces one ContactXMLItem per household rather than per row. The caller's SQL fills
        ' table Old, rows whose PostFG text is not false are skipped, and a row is written only
        ' when its HouseNo differs from the last one written. The query must therefore return each
        ' household's rows next to each other, with the row to print first. For HouseNo values 7,
        ' 7, 8, 7 (all with PostFG false), the output has three items: 7, 8 and 7 again.
        If System.IO.Directory.Exists("C:\年賀状データ") = False Then
            'フォルダが存在しないときは、新しく作成する
            FileSystem.MkDir("C:\年賀状データ")
        End If

        'StringWriterオブジェクトを作成する
        Dim sw As New System.IO.StringWriter

        'XmlTextWriterの作成
        Dim writer As New XmlTextWriter("C:\年賀状データ" & "\sara.xml", System.Text.Encoding.UTF8)

        Dim i As Integer = 0
        ' HouseNo holds the last written household and starts empty. So until something has been
        ' written, a row whose HouseNo is also empty is skipped.
        Dim HouseNo As String = ""

        Try

            '筆まめXMLファイル作成
            '(1)XML宣言とDOCTYPE宣言を書く
            writer.WriteStartDocument()

            'インデントを付ける
            writer.Formatting = Formatting.Indented

            ' The header and root element are the same as in the other exports, so only the item
            ' contents differ.
            writer.WriteComment("DOCTYPE ContactXML SYSTEM ContactXML_01_01_20020615.dtd")

            '(2)最初のタグを書く
            writer.WriteStartElement("ContactXML")

            'XMLネームスペースの属性を追加
            writer.WriteAttributeString("xmlns", Nothing, Nothing, "http://www.xmlns.org/2002/ContactXML")

            '属性を書く
            writer.WriteStartAttribute("version", "")
            writer.WriteString("1.1")
            writer.WriteEndAttribute()

            '(3)SQLデータ(テーブルTanaMeisai)接続
            Dim objDataAdapter As New OleDb.OleDbDataAdapter(outputReferenceText, objOleDbconnection)
            Dim ds As New DataSet()
            ' Old is just the table key inside this DataSet. Every lookup below uses it, so the
            ' key and the lookups must change together.
            objDataAdapter.Fill(ds, "Old")

            '(4)データを書いていく
            For i = 0 To ds.Tables("Old").DefaultView.Count - 1

                ' PostFG's text is lowercased and compared with "false". A Boolean False passes,
                ' True is skipped, and a null is skipped because its text is empty.
                If LCase(ds.Tables("Old").DefaultView(i)("PostFG").ToString) = "false" Then

                    ' Only the previous written HouseNo is compared, not every one seen so far.
                    ' Duplicates are caught only when a household's rows are adjacent in the query
                    ' result.
                    If HouseNo <> ds.Tables("Old").DefaultView(i)("HouseNo").ToString Then
                        '新しい要素を作成
                        writer.WriteStartElement("ContactXMLItem")

                        writer.WriteStartElement("PersonName")
                        writer.WriteStartElement("PersonNameItem")

                        writer.WriteStartAttribute("xml:lang", "")
                        writer.WriteString("ja-JP")
                        writer.WriteEndAttribute()

                        writer.WriteStartElement("FullName")

                        writer.WriteStartAttribute("pronunciation", "")
                        ' pronunciation joins FamilyNameKana and NameKana with a half-width space.
                        ' The displayed name below joins BFamilyName and Name with a full-width
                        ' space.
                        writer.WriteString(ds.Tables("Old").DefaultView(i)("FamilyNameKana").ToString & " " & ds.Tables("Old").DefaultView(i)("NameKana").ToString)
                        writer.WriteEndAttribute()

                        writer.WriteString(ds.Tables("Old").DefaultView(i)("BFamilyName").ToString & "　" & ds.Tables("Old").DefaultView(i)("Name").ToString)

                        '要素を閉じる</FullName>
                        writer.WriteEndElement()

                        '要素を閉じる</PersonNameItem>
                        writer.WriteEndElement()

                        '要素を閉じる</PersonName>
                        writer.WriteEndElement()
                        'Addressタグ
                        writer.WriteStartElement("Address")

                        '新しい要素を作成
                        writer.WriteStartElement("AddressItem")

                        ' The address and phone blocks follow the same layout as the label export,
                        ' filled from the first written row of each household.
                        writer.WriteStartAttribute("locationType", "")
                        writer.WriteString("Home")
                        writer.WriteEndAttribute()

                        '新しい要素を作成
                        writer.WriteStartElement("AddressCode")

                        writer.WriteStartAttribute("codeDomain", "")
                        writer.WriteString("ZIP7")
                        writer.WriteEndAttribute()

                        writer.WriteString(ds.Tables("Old").DefaultView(i)("PostalCode").ToString)

                        '要素を閉じる</AddressCode>
                        writer.WriteEndElement()

                        '新しい要素を作成
                        writer.WriteStartElement("AddressLine")

                        writer.WriteStartAttribute("addressLineType", "")
                        writer.WriteString("Town")

                        writer.WriteStartAttribute("xml:lang", "")
                        writer.WriteString("ja-JP")
                        writer.WriteEndAttribute()

                        writer.WriteString(ds.Tables("Old").DefaultView(i)("Address1").ToString)

                        '要素を閉じる</AddressLine>
                        writer.WriteEndElement()


                        '新しい要素を作成
                        writer.WriteStartElement("AddressLine")

                        writer.WriteStartAttribute("addressLineType", "")
                        writer.WriteString("Building")

                        writer.WriteStartAttribute("xml:lang", "")
                        writer.WriteString("ja-JP")
                        writer.WriteEndAttribute()

                        writer.WriteString(ds.Tables("Old").DefaultView(i)("Address2").ToString)

                        '要素を閉じる</AddressLine>
                        writer.WriteEndElement()

                        writer.WriteStartElement("FullAddress")

                        writer.WriteStartAttribute("xml:lang", "")
                        writer.WriteString("ja-JP")
                        writer.WriteEndAttribute()

                        writer.WriteString(ds.Tables("Old").DefaultView(i)("Address1").ToString & ds.Tables("Old").DefaultView(i)("Address2").ToString)

                        '要素を閉じる</FullAddress>
                        writer.WriteEndElement()

                        '要素を閉じる</AddressItem>
                        writer.WriteEndElement()
                        '---------------------------------------------------
                        '新しい要素を作成
                        writer.WriteStartElement("AddressItem")

                        writer.WriteStartAttribute("locationType", "")
                        writer.WriteString("Others")
                        writer.WriteEndAttribute()

                        '新しい要素を作成
                        writer.WriteStartElement("AddressCode")

                        writer.WriteStartAttribute("codeDomain", "")
                        writer.WriteString("ZIP7")
                        writer.WriteEndAttribute()

                        writer.WriteString(ds.Tables("Old").DefaultView(i)("PostalCode").ToString)

                        '要素を閉じる</AddressCode>
                        writer.WriteEndElement()

                        '新しい要素を作成
                        writer.WriteStartElement("AddressLine")

                        writer.WriteStartAttribute("addressLineType", "")
                        writer.WriteString("Town")

                        writer.WriteStartAttribute("xml:lang", "")
                        writer.WriteString("ja-JP")
                        writer.WriteEndAttribute()

                        writer.WriteString(ds.Tables("Old").DefaultView(i)("Address1").ToString)

                        '要素を閉じる</AddressLine>
                        writer.WriteEndElement()

                        '新しい要素を作成
                        writer.WriteStartElement("AddressLine")

                        writer.WriteStartAttribute("addressLineType", "")
                        writer.WriteString("Building")

                        writer.WriteStartAttribute("xml:lang", "")
                        writer.WriteString("ja-JP")
                        writer.WriteEndAttribute()

                        writer.WriteString(ds.Tables("Old").DefaultView(i)("Address2").ToString)

                        '要素を閉じる</AddressLine>
                        writer.WriteEndElement()

                        writer.WriteStartElement("FullAddress")

                        writer.WriteStartAttribute("xml:lang", "")
                        writer.WriteString("ja-JP")
                        writer.WriteEndAttribute()

                        writer.WriteString(ds.Tables("Old").DefaultView(i)("Address1").ToString & ds.Tables("Old").DefaultView(i)("Address2").ToString)

                        '要素を閉じる</FullAddress>
                        writer.WriteEndElement()

                        '要素を閉じる</AddressItem>
                        writer.WriteEndElement()

                        '要素を閉じる</Address>
                        writer.WriteEndElement()


                        'Contactタグ

                        writer.WriteStartElement("Phone")
                        '新しい要素を作成
                        writer.WriteStartElement("PhoneItem")

                        writer.WriteStartAttribute("phoneDevice", "")
                        writer.WriteString("Phone")
                        writer.WriteEndAttribute()
                        writer.WriteStartAttribute("usage", "")
                        writer.WriteString("Private")
                        writer.WriteEndAttribute()

                        writer.WriteString(ds.Tables("Old").DefaultView(i)("Telephone").ToString)

                        '要素を閉じる</PhoneItem>
                        writer.WriteEndElement()

                        '要素を閉じる</Phone>
                        writer.WriteEndElement()

                        'Extensionタグ

                        writer.WriteStartElement("Extension")
                        writer.WriteStartElement("ExtensionItem")

                        writer.WriteStartAttribute("extensionType", "")
                        writer.WriteString("Common")
                        writer.WriteEndAttribute()

                        writer.WriteStartAttribute("name", "")
                        writer.WriteString("Suffix")
                        writer.WriteEndAttribute()

                        writer.WriteStartAttribute("xml:lang", "")
                        writer.WriteString("ja-JP")
                        writer.WriteEndAttribute()

                        ' This export writes only four extension items: Suffix, X-IsPrefPrint,
                        ' X-IsFullNamePrint and X-IsAddrPrint. It has no Memo or note items.
                        writer.WriteString("様")

                        '要素を閉じる</ExtensionItem>
                        writer.WriteEndElement()

                        '( Name / X-IsPrefPrint ) :	個人宛印刷／YES
                        writer.WriteStartElement("ExtensionItem")

                        writer.WriteStartAttribute("extensionType", "")
                        writer.WriteString("Extended")
                        writer.WriteEndAttribute()

                        writer.WriteStartAttribute("name", "")
                        writer.WriteString("X-IsPrefPrint")
                        writer.WriteEndAttribute()

                        writer.WriteStartAttribute("xml:lang", "")
                        writer.WriteString("ja-JP")
                        writer.WriteEndAttribute()

                        ' X-IsPrefPrint gets the family name and given name joined by a full-width
                        ' space, the same text as FullName.
                        writer.WriteString(ds.Tables("Old").DefaultView(i)("BFamilyName").ToString & "　" & ds.Tables("Old").DefaultView(i)("Name").ToString)

                        '要素を閉じる</ExtensionItem>
                        writer.WriteEndElement()

                        '( Name / X-IsFullNamePrint ) :	個人名フルネーム印刷／YES
                        writer.WriteStartElement("ExtensionItem")

                        writer.WriteStartAttribute("extensionType", "")
                        writer.WriteString("Extended")
                        writer.WriteEndAttribute()

                        writer.WriteStartAttribute("name", "")
                        writer.WriteString("X-IsFullNamePrint")
                        writer.WriteEndAttribute()

                        writer.WriteStartAttribute("xml:lang", "")
                        writer.WriteString("ja-JP")
                        writer.WriteEndAttribute()

                        ' The flag values 1 and 2 are constants, as in the label export.
                        writer.WriteString("1")

                        '要素を閉じる</ExtensionItem>
                        writer.WriteEndElement()

                        '( Name / X-IsAddrPrint ) :	アドレス印刷　装飾フルネーム印刷／YES
                        writer.WriteStartElement("ExtensionItem")

                        writer.WriteStartAttribute("extensionType", "")
                        writer.WriteString("Extended")
                        writer.WriteEndAttribute()

                        writer.WriteStartAttribute("name", "")
                        writer.WriteString("X-IsAddrPrint")
                        writer.WriteEndAttribute()

                        writer.WriteStartAttribute("xml:lang", "")
                        writer.WriteString("ja-JP")
                        writer.WriteEndAttribute()

                        writer.WriteString("2")

                        '要素を閉じる</ExtensionItem>
                        writer.WriteEndElement()

                        '要素を閉じる</Extension>
                        writer.WriteEndElement()

                        '要素を閉じる</ContactXMLItem>
                        writer.WriteEndElement()

                        'インデントを付ける
                        writer.Formatting = Formatting.Indented

                        ' HouseNo is updated only after an item has been written. Rows skipped for
                        ' PostFG never change it, so a skipped row between two rows of the same
                        ' household doesn't break the grouping.
                        HouseNo = ds.Tables("Old").DefaultView(i)("HouseNo").ToString
                    End If

                End If

            Next i

            '全ての開いた要素を閉じ、XMLドキュメントを作成する
            writer.WriteEndDocument()
            'XMLファイルに保存して閉じる
            writer.Flush()

        Catch ex As Exception
            ' A failure while reading or writing leaves the file with only the households written
            ' so far.
            MessageBox.Show(ex.Message, "筆まめデータ作成", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            'ファイルを閉じる
            If Not writer Is Nothing Then
                writer.Close()
            End If

            'データベースを閉じる場合
            If Not objOleDbconnection Is Nothing Then
                ' The shared connection is closed here whether or not the export succeeded.
                objOleDbconnection.Close()
            End If
        End Try

        '筆まめ起動
        Try
            Dim strLoad As String
            ' The launch rule is the same as in the other exports.
            strLoad = FudemameFileAddress().ToString

            If strLoad = "" Then
                MessageBox.Show("年賀状ソフトを起動して、[他データ形式の読込]で[C:\年賀状データ]フォルダの『sara.xml』を開いてください。", "筆まめへデータ書出し", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If InStr(strLoad, "Mame") = 0 Then
                    Process.Start(strLoad)
                Else
                    Process.Start(strLoad, "C:\年賀状データ" & "\sara.xml")
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "筆まめ起動", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            'データベースを閉じる場合
            If Not objOleDbconnection Is Nothing Then
                objOleDbconnection.Close()
            End If
        End Try

    End Function


    ''' <summary>
    ''' 筆まめソフトへのデータ移行（除籍・受取人印刷）
    ''' </summary>
    Public Shared Function OutPutFudemame_Stripbook_Pastbook(ByVal outputReferenceText As String) As Boolean

        ' Writes one ContactXMLItem for every row of the caller's query, with no filtering or
        ' grouping, and in more detail than the other exports. It adds separate FirstName and
        ' LastName elements, a block of constant print flags, five X-FullName/X-Suffix pairs and
        ' five X-Note items, all from table Old. Several columns feed two items each: BuddhistName
        ' goes into Memo and X-Note1, and BelieverName into X-FullName1 and X-Note3. Changing one
        ' mapping usually means changing its twin.
        If System.IO.Directory.Exists("C:\年賀状データ") = False Then
            'フォルダが存在しないときは、新しく作成する
            FileSystem.MkDir("C:\年賀状データ")
        End If

        'StringWriterオブジェクトを作成する
        Dim sw As New System.IO.StringWriter

        'XmlTextWriterの作成
        Dim writer As New XmlTextWriter("C:\年賀状データ" & "\sara.xml", System.Text.Encoding.UTF8)

        ' i indexes the rows of the Old view in query order.
        Dim i As Integer = 0

        Try

            '筆まめXMLファイル作成
            '(1)XML宣言とDOCTYPE宣言を書く
            writer.WriteStartDocument()

            'インデントを付ける
            writer.Formatting = Formatting.Indented

            writer.WriteComment("DOCTYPE ContactXML SYSTEM ContactXML_01_01_20020615.dtd")

            '(2)最初のタグを書く
            writer.WriteStartElement("ContactXML")

            'XMLネームスペースの属性を追加
            writer.WriteAttributeString("xmlns", Nothing, Nothing, "http://www.xmlns.org/2002/ContactXML")

            '属性を書く
            writer.WriteStartAttribute("version", "")
            writer.WriteString("1.1")
            writer.WriteEndAttribute()

            '(3)SQLデータ(テーブルTanaMeisai)接続
            Dim objDataAdapter As New OleDb.OleDbDataAdapter(outputReferenceText, objOleDbconnection)
            Dim ds As New DataSet()
            ' The Old table must provide the name, kana, address, phone, BuddhistName,
            ' BelieverName, DeathAge, HouseNo, JapanYear, Tuki, Hi, SectionName and Zokugara
            ' columns read below. A missing column throws into the Catch on the first row.
            objDataAdapter.Fill(ds, "Old")

            ' These scratch variables hold the date parts shared by X-FullName4 and X-Note2.
            ' strMonth is later reused to hold the DeathAge text.
            Dim strMonth As String
            Dim strDay As String
            Dim strDate As String
            Dim intMonth As Integer
            Dim intDay As Integer

            '(4)データを書いていく
            For i = 0 To ds.Tables("Old").DefaultView.Count - 1

                '新しい要素を作成
                writer.WriteStartElement("ContactXMLItem")

                writer.WriteStartElement("PersonName")
                writer.WriteStartElement("PersonNameItem")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteStartElement("FullName")

                writer.WriteStartAttribute("pronunciation", "")
                ' The reading is the two kana columns joined by a half-width space, and the
                ' displayed name uses a full-width space, as in the household export.
                writer.WriteString(ds.Tables("Old").DefaultView(i)("FamilyNameKana").ToString & " " & ds.Tables("Old").DefaultView(i)("NameKana").ToString)
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("Old").DefaultView(i)("BFamilyName").ToString & "　" & ds.Tables("Old").DefaultView(i)("Name").ToString)

                '要素を閉じる</FullName>
                writer.WriteEndElement()

                ' FirstName takes Name and NameKana, and LastName takes BFamilyName and
                ' FamilyNameKana, so the parts match the two halves of FullName above.
                writer.WriteStartElement("FirstName")

                writer.WriteStartAttribute("pronunciation", "")
                writer.WriteString(ds.Tables("Old").DefaultView(i)("NameKana").ToString)
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("Old").DefaultView(i)("Name").ToString)

                '要素を閉じる</FirstName>
                writer.WriteEndElement()

                writer.WriteStartElement("LastName")

                writer.WriteStartAttribute("pronunciation", "")
                writer.WriteString(ds.Tables("Old").DefaultView(i)("FamilyNameKana").ToString)
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("Old").DefaultView(i)("BFamilyName").ToString)

                '要素を閉じる</LastName>
                writer.WriteEndElement()

                '要素を閉じる</PersonNameItem>
                writer.WriteEndElement()

                '要素を閉じる</PersonName>
                writer.WriteEndElement()
                'Addressタグ
                writer.WriteStartElement("Address")

                '新しい要素を作成
                writer.WriteStartElement("AddressItem")

                ' The address blocks repeat the same values under Home and Others, as in the other
                ' exports.
                writer.WriteStartAttribute("locationType", "")
                writer.WriteString("Home")
                writer.WriteEndAttribute()

                '新しい要素を作成
                writer.WriteStartElement("AddressCode")

                writer.WriteStartAttribute("codeDomain", "")
                writer.WriteString("ZIP7")
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("Old").DefaultView(i)("PostalCode").ToString)

                '要素を閉じる</AddressCode>
                writer.WriteEndElement()

                '新しい要素を作成
                writer.WriteStartElement("AddressLine")

                writer.WriteStartAttribute("addressLineType", "")
                writer.WriteString("Town")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("Old").DefaultView(i)("Address1").ToString)

                '要素を閉じる</AddressLine>
                writer.WriteEndElement()


                '新しい要素を作成
                writer.WriteStartElement("AddressLine")

                writer.WriteStartAttribute("addressLineType", "")
                writer.WriteString("Building")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("Old").DefaultView(i)("Address2").ToString)

                '要素を閉じる</AddressLine>
                writer.WriteEndElement()

                writer.WriteStartElement("FullAddress")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("Old").DefaultView(i)("Address1").ToString & ds.Tables("Old").DefaultView(i)("Address2").ToString)

                '要素を閉じる</FullAddress>
                writer.WriteEndElement()

                '要素を閉じる</AddressItem>
                writer.WriteEndElement()
                '---------------------------------------------------
                '新しい要素を作成
                writer.WriteStartElement("AddressItem")

                writer.WriteStartAttribute("locationType", "")
                writer.WriteString("Others")
                writer.WriteEndAttribute()

                '新しい要素を作成
                writer.WriteStartElement("AddressCode")

                writer.WriteStartAttribute("codeDomain", "")
                writer.WriteString("ZIP7")
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("Old").DefaultView(i)("PostalCode").ToString)

                '要素を閉じる</AddressCode>
                writer.WriteEndElement()

                '新しい要素を作成
                writer.WriteStartElement("AddressLine")

                writer.WriteStartAttribute("addressLineType", "")
                writer.WriteString("Town")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("Old").DefaultView(i)("Address1").ToString)

                '要素を閉じる</AddressLine>
                writer.WriteEndElement()

                '新しい要素を作成
                writer.WriteStartElement("AddressLine")

                writer.WriteStartAttribute("addressLineType", "")
                writer.WriteString("Building")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("Old").DefaultView(i)("Address2").ToString)

                '要素を閉じる</AddressLine>
                writer.WriteEndElement()

                writer.WriteStartElement("FullAddress")

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString(ds.Tables("Old").DefaultView(i)("Address1").ToString & ds.Tables("Old").DefaultView(i)("Address2").ToString)

                '要素を閉じる</FullAddress>
                writer.WriteEndElement()

                '要素を閉じる</AddressItem>
                writer.WriteEndElement()

                '要素を閉じる</Address>
                writer.WriteEndElement()


                'Contactタグ

                writer.WriteStartElement("Phone")
                '新しい要素を作成
                writer.WriteStartElement("PhoneItem")

                writer.WriteStartAttribute("phoneDevice", "")
                writer.WriteString("Phone")
                writer.WriteEndAttribute()
                writer.WriteStartAttribute("usage", "")
                writer.WriteString("Private")
                writer.WriteEndAttribute()

                ' Telephone is written as stored, under the same private phone entry as elsewhere.
                writer.WriteString(ds.Tables("Old").DefaultView(i)("Telephone").ToString)

                '要素を閉じる</PhoneItem>
                writer.WriteEndElement()

                '要素を閉じる</Phone>
                writer.WriteEndElement()

                'Extensionタグ

                writer.WriteStartElement("Extension")
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Common")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("Suffix")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' The suffix is the constant 様 for every row.
                writer.WriteString("様")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                'メモ１
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Common")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("Memo")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' Trim strips leading and trailing spaces from BuddhistName before it is written,
                ' while the name fields above are written untrimmed.
                writer.WriteString(ds.Tables("Old").DefaultView(i)("BuddhistName").ToString.Trim)

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-IsPrefPrint ) :	個人宛印刷／NO
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-IsPrefPrint")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' X-IsPrefPrint gets the full display name built the same way as FullName.
                writer.WriteString(ds.Tables("Old").DefaultView(i)("BFamilyName").ToString & "　" & ds.Tables("Old").DefaultView(i)("Name").ToString)

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-IsFullNamePrint ) :	個人名フルネーム印刷／YES
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-IsFullNamePrint")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' X-IsFullNamePrint and X-IsFullNamePrint1 through 5 are all the constant 1 for
                ' every row.
                writer.WriteString("1")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-IsFullNamePrint ) :	個人名第１頭書
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-IsFullNamePrint1")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString("1")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-IsFullNamePrint ) :	個人名第２頭書
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-IsFullNamePrint2")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString("1")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-IsFullNamePrint ) :	個人名第３頭書
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-IsFullNamePrint3")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString("1")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-IsFullNamePrint ) :	個人名第４頭書
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-IsFullNamePrint4")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString("1")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-IsFullNamePrint ) :	個人名第５頭書
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-IsFullNamePrint5")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString("1")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-IsAddrPrint ) :	アドレス印刷　装飾フルネーム印刷／YES
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-IsAddrPrint")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' X-IsAddrPrint is 1 here, while the other exports write 2.
                writer.WriteString("1")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-HomeZipFixed ) :	自宅郵便番号固定
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-HomeZipFixed")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' X-HomeZipFixed is the constant 1 and X-WorkZipFixed below is the constant 0.
                writer.WriteString("1")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-WorkZipFixed ) : 勤務地郵便番号固定
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-WorkZipFixed")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString("0")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-FullName1 ) :	挨拶１
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-FullName1")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' X-FullName1 is the trimmed BelieverName, the same text later written to X-Note3.
                writer.WriteString(ds.Tables("Old").DefaultView(i)("BelieverName").ToString.Trim)

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Suffix1 ) :	挨拶１敬称
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Suffix1")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' Every X-Suffix item except X-Suffix2 is the constant 【なし】.
                writer.WriteString("【なし】")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-FullName2 ) :	挨拶２
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-FullName2")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' DeathAge text -1 gives 不明, -2 gives 当歳 and -3 gives an empty string. Any other
                ' text, including the empty text from a null, is passed to
                ' VariableList.Module1.kanji and its result is written.
                Select Case ds.Tables("Old").DefaultView(i)("DeathAge").ToString
                    Case "-1"
                        writer.WriteString("不明")
                    Case "-2"
                        writer.WriteString("当歳")
                    Case "-3"
                        writer.WriteString("")
                    Case Else
                        writer.WriteString(VariableList.Module1.kanji(ds.Tables("Old").DefaultView(i)("DeathAge").ToString))
                End Select

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Suffix2 ) :	挨拶２敬称
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Suffix2")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' X-Suffix2 carries HouseNo, with an empty value replaced by 0, so "" becomes "0"
                ' and " 12 " becomes "12". IIf evaluates both branches and returns Object, which
                ' is why ToString comes before Trim.
                writer.WriteString(IIf(ds.Tables("Old").DefaultView(i)("HouseNo").ToString = "", "0", ds.Tables("Old").DefaultView(i)("HouseNo").ToString).ToString.Trim)

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-FullName3 ) :	挨拶３
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-FullName3")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' X-FullName3 is the trimmed JapanYear. The same trimmed text also starts X-Note2.
                writer.WriteString(ds.Tables("Old").DefaultView(i)("JapanYear").ToString.Trim)

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Suffix3 ) :	挨拶３敬称
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Suffix3")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString("【なし】")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-FullName4 ) :	挨拶４
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-FullName4")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' Empty Tuki or Hi text becomes "0" before Integer.Parse. Text that isn't a whole
                ' number, such as "3.0" or a letter, throws a FormatException that ends the whole
                ' export in the Catch.
                intMonth = Integer.Parse(IIf(ds.Tables("Old").DefaultView(i)("Tuki").ToString = "", "0", ds.Tables("Old").DefaultView(i)("Tuki").ToString))
                intDay = Integer.Parse(IIf(ds.Tables("Old").DefaultView(i)("Hi").ToString = "", "0", ds.Tables("Old").DefaultView(i)("Hi").ToString))

                strDay = ""

                ' strDay is reset on every row so a day from the previous row can't carry over. A
                ' zero day leaves it empty.
                If intDay <> 0 Then
                    strDay = VariableList.Module1.kanji(CStr(intDay)) & "日"
                End If

                ' Month 3 with day 0 gives kanji's result for 3 followed by 月. Month 0 with day 7
                ' gives kanji's result for 7 followed by 日. Both zero give an empty string.
                If intMonth = 0 Then
                    strDate = strDay
                Else
                    strDate = VariableList.Module1.kanji(CStr(intMonth)) & "月" & strDay
                End If
                writer.WriteString(strDate)

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Suffix4 ) :	挨拶４敬称
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Suffix4")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString("【なし】")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-FullName5 ) :	挨拶５
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-FullName5")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                ' X-FullName5 is the trimmed SectionName.
                writer.WriteString(ds.Tables("Old").DefaultView(i)("SectionName").ToString.Trim)

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Suffix5 ) :	挨拶５敬称
                writer.WriteStartElement("ExtensionItem")

                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Suffix5")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                writer.WriteString("【なし】")

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Note1 ) :	宛名印刷備考１
                writer.WriteStartElement("ExtensionItem")

                ' X-Note1 repeats the trimmed BuddhistName already written to Memo.
                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Note1")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                'DB備考１ 
                writer.WriteString(ds.Tables("Old").DefaultView(i)("BuddhistName").ToString.Trim)

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Note2 ) :	宛名印刷備考２
                writer.WriteStartElement("ExtensionItem")

                ' X-Note2 is the trimmed JapanYear followed directly by strDate from X-FullName4.
                ' It must stay after that computation, or it would pick up the previous row's
                ' date.
                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Note2")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                'DB備考２ 
                writer.WriteString(ds.Tables("Old").DefaultView(i)("JapanYear").ToString.Trim & strDate)

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Note3 ) :	宛名印刷備考３
                writer.WriteStartElement("ExtensionItem")

                ' X-Note3 repeats the trimmed BelieverName written to X-FullName1.
                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Note3")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                'DB備考３ 
                writer.WriteString(ds.Tables("Old").DefaultView(i)("BelieverName").ToString.Trim)

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Note4 ) :	宛名印刷備考４
                writer.WriteStartElement("ExtensionItem")

                ' X-Note4 maps -1, -2 and -3 the same way as X-FullName2. Any other DeathAge value
                ' is written as raw text, not passed through kanji.
                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Note4")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                'DB追加
                strMonth = ds.Tables("Old").DefaultView(i)("DeathAge").ToString

                Select Case strMonth
                    Case "-1"
                        writer.WriteString("不明")
                    Case "-2"
                        writer.WriteString("当歳")
                    Case "-3"
                        writer.WriteString("")
                    Case Else
                        writer.WriteString(ds.Tables("Old").DefaultView(i)("DeathAge").ToString)
                End Select

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '( Name / X-Note5 ) :	宛名印刷備考５
                writer.WriteStartElement("ExtensionItem")

                ' X-Note5 is the trimmed Zokugara, the last item before the Extension and
                ' ContactXMLItem closes.
                writer.WriteStartAttribute("extensionType", "")
                writer.WriteString("Extended")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("name", "")
                writer.WriteString("X-Note5")
                writer.WriteEndAttribute()

                writer.WriteStartAttribute("xml:lang", "")
                writer.WriteString("ja-JP")
                writer.WriteEndAttribute()

                'DB追加
                writer.WriteString(ds.Tables("Old").DefaultView(i)("Zokugara").ToString.Trim)

                '要素を閉じる</ExtensionItem>
                writer.WriteEndElement()

                '要素を閉じる</Extension>
                writer.WriteEndElement()

                '要素を閉じる</ContactXMLItem>
                writer.WriteEndElement()

                'インデントを付ける
                writer.Formatting = Formatting.Indented

            Next i

            '全ての開いた要素を閉じ、XMLドキュメントを作成する
            writer.WriteEndDocument()
            'XMLファイルに保存して閉じる
            writer.Flush()

        Catch ex As Exception
            ' Any exception, including a parse failure on Tuki or Hi, stops the loop at that row
            ' and is only shown as a message.
            MessageBox.Show(ex.Message, "筆まめデータ作成", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            'ファイルを閉じる
            If Not writer Is Nothing Then
                writer.Close()
            End If

            'データベースを閉じる場合
            If Not objOleDbconnection Is Nothing Then
                ' The shared connection is closed after this export as well, whatever the outcome.
                objOleDbconnection.Close()
            End If
        End Try

        '筆まめ起動
        Try
            Dim strLoad As String
            ' The same lookup and argument rule as in the other exports decides how the program is
            ' started.
            strLoad = FudemameFileAddress().ToString

            If strLoad = "" Then
                MessageBox.Show("年賀状ソフトを起動して、[他データ形式の読込]で[C:\年賀状データ]フォルダの『sara.xml』を開いてください。", "筆まめへデータ書出し", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If InStr(strLoad, "Mame") = 0 Then
                    Process.Start(strLoad)
                Else
                    Process.Start(strLoad, "C:\年賀状データ" & "\sara.xml")
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "筆まめ起動", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            'データベースを閉じる場合
            If Not objOleDbconnection Is Nothing Then
                objOleDbconnection.Close()
            End If
        End Try

    End Function


#Region " 筆まめにデータ書き出し起動ファイルプログラムアドレス "

    ''' <summary>
    ''' Probes a fixed list of executable paths in order and returns the first that exists, or an
    ''' empty string when none does; the empty Else leaves the initial value as the not-found
    ''' result. The probe order sets precedence across groups, not version numbers. For example,
    ''' Mamew13.exe in a Program Files group wins over Mamew35.exe in the matching Program Files
    ''' (x86) group because it is checked first. Callers use the presence of Mame in the returned
    ''' path to decide whether to pass sara.xml as an argument.
    ''' </summary>
    Public Shared Function FudemameFileAddress() As String

        Dim strAddress As String = ""

        '筆まめファイルの存在確認
        '筆まめVer13
        If IO.File.Exists("C:\Program Files\SOURCENEXT\Fudemame\Mamew35.exe") = True Then
            ' The first group is one shared folder holding Mamew35, Mamew34 and Mamew33, checked
            ' highest number first.
            strAddress = "C:\Program Files\SOURCENEXT\Fudemame\Mamew35.exe"

        ElseIf IO.File.Exists("C:\Program Files\SOURCENEXT\Fudemame\Mamew34.exe") = True Then
            strAddress = "C:\Program Files\SOURCENEXT\Fudemame\Mamew34.exe"

        ElseIf IO.File.Exists("C:\Program Files\SOURCENEXT\Fudemame\Mamew33.exe") = True Then
            strAddress = "C:\Program Files\SOURCENEXT\Fudemame\Mamew33.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SOURCENEXT\Fudemame\Mamew35.exe") = True Then
            ' The same three executables under Program Files (x86) come next, still ahead of every
            ' per-version folder in Program Files.
            strAddress = "C:\Program Files (x86)\SOURCENEXT\Fudemame\Mamew35.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SOURCENEXT\Fudemame\Mamew34.exe") = True Then
            strAddress = "C:\Program Files (x86)\SOURCENEXT\Fudemame\Mamew34.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SOURCENEXT\Fudemame\Mamew33.exe") = True Then
            strAddress = "C:\Program Files (x86)\SOURCENEXT\Fudemame\Mamew33.exe"
            '筆まめVer8-12
        ElseIf IO.File.Exists("C:\Program Files\SOURCENEXT\Mamew35\Mamew35.exe") = True Then
            ' In this group, each version has its own folder, and the folder and executable share
            ' the name MamewNN; versions 35 down to 31 under the first parent folder.
            strAddress = "C:\Program Files\SOURCENEXT\Mamew35\Mamew35.exe"

        ElseIf IO.File.Exists("C:\Program Files\SOURCENEXT\Mamew34\Mamew34.exe") = True Then
            strAddress = "C:\Program Files\SOURCENEXT\Mamew34\Mamew34.exe"

        ElseIf IO.File.Exists("C:\Program Files\SOURCENEXT\Mamew33\Mamew33.exe") = True Then
            strAddress = "C:\Program Files\SOURCENEXT\Mamew33\Mamew33.exe"

        ElseIf IO.File.Exists("C:\Program Files\SOURCENEXT\Mamew32\Mamew32.exe") = True Then
            strAddress = "C:\Program Files\SOURCENEXT\Mamew32\Mamew32.exe"

        ElseIf IO.File.Exists("C:\Program Files\SOURCENEXT\Mamew31\Mamew31.exe") = True Then
            strAddress = "C:\Program Files\SOURCENEXT\Mamew31\Mamew31.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew35\Mamew35.exe") = True Then
            ' A second parent folder in Program Files holds versions 35 down to 13, also checked
            ' highest first.
            strAddress = "C:\Program Files\Creoapp\Mamew35\Mamew35.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew34\Mamew34.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew34\Mamew34.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew33\Mamew33.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew33\Mamew33.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew32\Mamew32.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew32\Mamew32.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew31\Mamew31.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew31\Mamew31.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew30\Mamew30.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew30\Mamew30.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew29\Mamew29.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew29\Mamew29.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew28\Mamew28.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew28\Mamew28.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew27\Mamew27.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew27\Mamew27.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew26\Mamew26.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew26\Mamew26.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew25\Mamew25.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew25\Mamew25.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew24\Mamew24.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew24\Mamew24.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew23\Mamew23.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew23\Mamew23.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew22\Mamew22.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew22\Mamew22.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew21\Mamew21.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew21\Mamew21.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew20\Mamew20.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew20\Mamew20.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew19\Mamew19.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew19\Mamew19.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew18\Mamew18.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew18\Mamew18.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew17\Mamew17.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew17\Mamew17.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew16\Mamew16.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew16\Mamew16.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew15\Mamew15.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew15\Mamew15.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew14\Mamew14.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew14\Mamew14.exe"

        ElseIf IO.File.Exists("C:\Program Files\Creoapp\Mamew13\Mamew13.exe") = True Then
            strAddress = "C:\Program Files\Creoapp\Mamew13\Mamew13.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SOURCENEXT\Mamew35\Mamew35.exe") = True Then
            ' The same two per-version parent folders are then probed under Program Files (x86),
            ' in the same descending order.
            strAddress = "C:\Program Files (x86)\SOURCENEXT\Mamew35\Mamew35.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SOURCENEXT\Mamew34\Mamew34.exe") = True Then
            strAddress = "C:\Program Files (x86)\SOURCENEXT\Mamew34\Mamew34.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SOURCENEXT\Mamew33\Mamew33.exe") = True Then
            strAddress = "C:\Program Files (x86)\SOURCENEXT\Mamew33\Mamew33.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SOURCENEXT\Mamew32\Mamew32.exe") = True Then
            strAddress = "C:\Program Files (x86)\SOURCENEXT\Mamew32\Mamew32.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SOURCENEXT\Mamew31\Mamew31.exe") = True Then
            strAddress = "C:\Program Files (x86)\SOURCENEXT\Mamew31\Mamew31.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew35\Mamew35.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew35\Mamew35.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew34\Mamew34.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew34\Mamew34.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew33\Mamew33.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew33\Mamew33.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew32\Mamew32.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew32\Mamew32.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew31\Mamew31.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew31\Mamew31.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew30\Mamew30.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew30\Mamew30.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew29\Mamew29.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew29\Mamew29.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew28\Mamew28.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew28\Mamew28.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew27\Mamew27.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew27\Mamew27.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew26\Mamew26.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew26\Mamew26.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew25\Mamew25.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew25\Mamew25.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew24\Mamew24.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew24\Mamew24.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew23\Mamew23.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew23\Mamew23.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew22\Mamew22.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew22\Mamew22.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew21\Mamew21.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew21\Mamew21.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew20\Mamew20.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew20\Mamew20.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew19\Mamew19.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew19\Mamew19.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew18\Mamew18.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew18\Mamew18.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew17\Mamew17.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew17\Mamew17.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew16\Mamew16.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew16\Mamew16.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew15\Mamew15.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew15\Mamew15.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew14\Mamew14.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew14\Mamew14.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Creoapp\Mamew13\Mamew13.exe") = True Then
            strAddress = "C:\Program Files (x86)\Creoapp\Mamew13\Mamew13.exe"

        ElseIf IO.File.Exists("C:\Program Files\SBS\Mamew24\Mamew24.exe") = True Then
            ' A third parent folder covers versions 24 down to 18, first in Program Files and then
            ' in Program Files (x86).
            strAddress = "C:\Program Files\SBS\Mamew24\Mamew24.exe"

        ElseIf IO.File.Exists("C:\Program Files\SBS\Mamew23\Mamew23.exe") = True Then
            strAddress = "C:\Program Files\SBS\Mamew23\Mamew23.exe"

        ElseIf IO.File.Exists("C:\Program Files\SBS\Mamew22\Mamew22.exe") = True Then
            strAddress = "C:\Program Files\SBS\Mamew22\Mamew22.exe"

        ElseIf IO.File.Exists("C:\Program Files\SBS\Mamew21\Mamew21.exe") = True Then
            strAddress = "C:\Program Files\SBS\Mamew21\Mamew21.exe"

        ElseIf IO.File.Exists("C:\Program Files\SBS\Mamew20\Mamew20.exe") = True Then
            strAddress = "C:\Program Files\SBS\Mamew20\Mamew20.exe"

        ElseIf IO.File.Exists("C:\Program Files\SBS\Mamew19\Mamew19.exe") = True Then
            strAddress = "C:\Program Files\SBS\Mamew19\Mamew19.exe"

        ElseIf IO.File.Exists("C:\Program Files\SBS\Mamew18\Mamew18.exe") = True Then
            strAddress = "C:\Program Files\SBS\Mamew18\Mamew18.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SBS\Mamew24\Mamew24.exe") = True Then
            strAddress = "C:\Program Files (x86)\SBS\Mamew24\Mamew24.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SBS\Mamew23\Mamew23.exe") = True Then
            strAddress = "C:\Program Files (x86)\SBS\Mamew23\Mamew23.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SBS\Mamew22\Mamew22.exe") = True Then
            strAddress = "C:\Program Files (x86)\SBS\Mamew22\Mamew22.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SBS\Mamew21\Mamew21.exe") = True Then
            strAddress = "C:\Program Files (x86)\SBS\Mamew21\Mamew21.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SBS\Mamew20\Mamew20.exe") = True Then
            strAddress = "C:\Program Files (x86)\SBS\Mamew20\Mamew20.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SBS\Mamew19\Mamew19.exe") = True Then
            strAddress = "C:\Program Files (x86)\SBS\Mamew19\Mamew19.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\SBS\Mamew18\Mamew18.exe") = True Then
            strAddress = "C:\Program Files (x86)\SBS\Mamew18\Mamew18.exe"

            '筆王Ver13
        ElseIf IO.File.Exists("C:\Program Files\Fgw35\Fgw.exe") = True Then
            ' Fgw.exe keeps one file name across versions, so only the folder number changes. None
            ' of these paths contains Mame, so callers start them without the XML path.
            strAddress = "C:\Program Files\Fgw35\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw34\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw34\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw33\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw33\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw32\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw32\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw31\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw31\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw30\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw30\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw29\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw29\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw28\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw28\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw27\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw27\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw26\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw26\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw25\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw25\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw24\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw24\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw23\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw23\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw22\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw22\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw21\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw21\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw20\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw20\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw19\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw19\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw18\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw18\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw17\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw17\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw16\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw16\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw15\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw15\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw14\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw14\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files\Fgw13\Fgw.exe") = True Then
            strAddress = "C:\Program Files\Fgw13\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw35\Fgw.exe") = True Then
            ' The Program Files (x86) Fgw folders are checked last of all, from 35 down to 13.
            strAddress = "C:\Program Files (x86)\Fgw35\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw34\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw34\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw33\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw33\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw32\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw32\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw31\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw31\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw30\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw30\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw29\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw29\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw28\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw28\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw27\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw27\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw26\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw26\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw25\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw25\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw24\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw24\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw23\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw23\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw22\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw22\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw21\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw21\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw20\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw20\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw19\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw19\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw18\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw18\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw17\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw17\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw16\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw16\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw15\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw15\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw14\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw14\Fgw.exe"

        ElseIf IO.File.Exists("C:\Program Files (x86)\Fgw13\Fgw.exe") = True Then
            strAddress = "C:\Program Files (x86)\Fgw13\Fgw.exe"

        Else

        End If

        ' Returns the chosen path, or the empty string if every probe failed. File.Exists also
        ' returns False for a path it cannot access, so such a path counts as not found.
        Return strAddress

    End Function

#End Region

End Class
