''' <summary>
''' Shared export routines that each write one XML file under Module1.ReportsxmlFilePath. Each file
''' holds an inline schema first, then a single data element with one record. The report layer reads
''' these files, so the element names and types here are what it depends on.
''' </summary>
Public Class CreatingXML

    ''' <summary>
    ''' Writes UserList.xml from the first row of MasterUserEntry, together with the mail address
    ''' and URL held in the settings.
    ''' </summary>
    Public Shared Function CreateAUserConfiguration_XML() As Boolean
        ' The export runs in two guarded phases that share one writer. The first Try writes the
        ' inline schema and the second reads MasterUserEntry and writes the single record. Each
        ' phase has its own message caption, so the caption shown tells which phase failed. The
        ' second phase starts only after the first has finished without an exception.
        Dim strw As New System.IO.StringWriter
        ' The writer is created outside the Try blocks. A missing folder or a locked file
        ' therefore makes the constructor throw straight to the caller, without the message box.
        ' Opening the file replaces any existing UserList.xml at once, before the database is
        ' read.
        Dim myxmlWriter As New System.Xml.XmlTextWriter(Module1.ReportsxmlFilePath & "\UserList.xml", System.Text.Encoding.UTF8)

        ' The header calls depend on their order: InitWriteXmlHeader first, then one
        ' InitWriteXmlHeaderLine per element, then InitWriteXmlHeaderFooter. XmlTextWriter only
        ' writes forward, so a declaration placed after the footer call would land after whatever
        ' the footer writes, not among the other declarations.
        Try
            'XmlTextWriter initialize
            WriteXMLCode.InitWriteXmlHeader(myxmlWriter, "MasterUserEntry")

            '****************
            'header
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "ID", "xs:int")
            ' The names and xs types declared from here on form the schema that the report layer
            ' reads with this file. Each name written in the data block below needs a declaration
            ' here with the same spelling. ID is the only column that is not declared as a string.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Sect", "xs:string")
            ' The declarations run in the same order as the values written in the data block
            ' below: Sect through DebitBranchNameKana, then MailAddress and URL. Keeping the order
            ' lets a maintainer find a missing or misspelled pair by reading the two lists side by
            ' side.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "MountainTitle", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "TempleName", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "BuddhistTemple", "xs:string")
            ' PostalCode is declared as text, so the value from the column is carried over exactly
            ' as stored, including any hyphen or leading zero, rather than being reduced to a
            ' number.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "PostalCode", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Address1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Address2", "xs:string")
            ' Tel1 to Tel4 and Fax1 to Fax3 are seven separate string declarations. A report that
            ' expects a fifth telephone element needs both a new declaration here and a new value
            ' line below.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Tel1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Tel2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Tel3", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Tel4", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Fax1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Fax2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Fax3", "xs:string")

            ' The blank line before this declaration mirrors the one in the data block. Both lists
            ' continue here with TempleCrestFileName and then K1 to K13 in the same order.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "TempleCrestFileName", "xs:string")
            ' K1 to K13 are thirteen independent declarations with no shared definition. Adding a
            ' K14 takes a declaration here, a matching InitWriteXmlLine below and a K14 column in
            ' MasterUserEntry. Without the column, the row lookup by name raises an error and the
            ' data phase stops at that line.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "K1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "K2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "K3", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "K4", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "K5", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "K6", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "K7", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "K8", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "K9", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "K10", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "K11", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "K12", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "K13", "xs:string")
            ' Every declaration from AccountName to DebitBranchNameKana is xs:string, so values
            ' such as KouzaNo or DebitBankNo keep any leading zeros. If one were declared xs:int,
            ' a schema-aware reader would turn a stored 0123 into the number 123.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "AccountName", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GinkouMei", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GinkouShurui", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Shiten", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KouzaShurui", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KouzaNo", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KouzaMeigi", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KenmuSangou", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KenmuTeraName", "xs:string")
            ' ClientCode and ClientNameKana are declared as text like their neighbours. The schema
            ' type only describes the exported text and does not depend on how the database column
            ' is typed.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "ClientCode", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "ClientNameKana", "xs:string")
            ' DebitDate is declared xs:string and not xs:date, so whatever text the column
            ' produces is accepted as it is. No date format is imposed on the value written below.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DebitDate", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DebitBankNo", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DebitBankNameKana", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DebitBranchNo", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DebitBranchNameKana", "xs:string")
            ' MailAddress and URL are declared last because they are written last, after all the
            ' table columns, from the settings instead of from the row.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "MailAddress", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "URL", "xs:string")

            'xmlWriter end
            WriteXMLCode.InitWriteXmlHeaderFooter(myxmlWriter)

        Catch ex As Exception
            ' Only ex.Message is shown. The exception type and stack trace are neither displayed
            ' nor logged, and the schema caption separates this failure from one in the data
            ' phase.
            System.Windows.Forms.MessageBox.Show(ex.Message, "ユーザー設定XmlHeader作成", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            ' A failure while writing the schema shows its message and leaves before the database
            ' is touched, so no data element follows the schema.
            Exit Function
        End Try

        '*********************
        'Selecting 
        Dim objDataSet As New DataSet
        ' The adapter is created inside the Try, together with its SELECT text and the shared
        ' connection, and it is disposed in the Finally once all values have been written.
        Dim objOleDbAdapter As System.Data.OleDb.OleDbDataAdapter


        ' This Try covers the query and every data write. A failure in Fill, a missing column, an
        ' empty table or an error from the writer all reach the same Catch and are shown under the
        ' data caption.
        Try
            ' Fill opens the shared connection itself when it is closed and then returns it to
            ' that state. The Finally block below closes it in every case, so a caller that had it
            ' open must open it again afterwards.
            objOleDbAdapter = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM MasterUserEntry", Module1.objOleDbconnection)
            ' The table name passed to Fill is the key that every Tables("MasterUserEntry") lookup
            ' below uses. Renaming it in only one place makes Tables return Nothing, and the first
            ' lookup then fails. SELECT * has no ORDER BY, so the database decides which stored
            ' row is loaded first.
            objOleDbAdapter.Fill(objDataSet, "MasterUserEntry")

            ' Only the first row of the view is exported, so the temple's own record is expected
            ' in row 0 of MasterUserEntry. The element name matches the one given to
            ' InitWriteXmlHeader, which ties this row to the schema declared above.
            myxmlWriter.WriteStartElement("MasterUserEntry")

            '*********************************
            '1人 個人情報
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "ID", objDataSet.Tables("MasterUserEntry").DefaultView(0)("ID").ToString)
            ' The ToString of a DBNull value is an empty string, so a null column is written as an
            ' empty element instead of raising an error. Trim strips surrounding spaces from every
            ' text field; ID above is written as it stands.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Sect", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("Sect").ToString))
            ' DefaultView has no sort or filter set here, so DefaultView(0) is simply the first
            ' row that Fill loaded. If the table has no rows, the index is out of range on the ID
            ' call above, nothing further is written and the Catch below reports it.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "MountainTitle", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("MountainTitle").ToString))
            ' Each call looks up the table by name and takes row 0 of its view again. The DataSet
            ' does not change between calls, so every value comes from that same row.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "TempleName", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("TempleName").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "BuddhistTemple", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("BuddhistTemple").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "PostalCode", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("PostalCode").ToString))
            ' Address1 and Address2 are written as two separate elements. A report that wants one
            ' address line must join them itself, because this export does not concatenate them.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Address1", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("Address1").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Address2", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("Address2").ToString))
            ' Trim removes spaces at both ends of the text, so a stored value of "  abc  " is
            ' written as "abc". Spaces inside the value are kept.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Tel1", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("Tel1").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Tel2", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("Tel2").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Tel3", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("Tel3").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Tel4", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("Tel4").ToString))
            ' The Fax columns follow the same pattern as the Tel columns: ToString, then Trim,
            ' then one element per column under the same name as the column.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Fax1", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("Fax1").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Fax2", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("Fax2").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Fax3", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("Fax3").ToString))

            ' Because Trim also removes leading spaces, a stored value that starts with a space
            ' loses it in the export. Only ID above is exempt from this.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "TempleCrestFileName", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("TempleCrestFileName").ToString))
            ' Each K column is read and written on its own. A NULL in one of them produces an
            ' empty K element while the others keep their values.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "K1", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("K1").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "K2", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("K2").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "K3", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("K3").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "K4", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("K4").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "K5", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("K5").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "K6", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("K6").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "K7", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("K7").ToString))
            ' The element name and the column name are the same string on each of these lines.
            ' Renaming a column in the database means changing the second lookup, but the element
            ' name must stay as declared in the schema.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "K8", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("K8").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "K9", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("K9").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "K10", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("K10").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "K11", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("K11").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "K12", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("K12").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "K13", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("K13").ToString))
            ' The block from AccountName to DebitBranchNameKana uses the same lookup pattern as
            ' the temple fields above. Any of these columns may be NULL and is then written as an
            ' empty element.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "AccountName", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("AccountName").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GinkouMei", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("GinkouMei").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GinkouShurui", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("GinkouShurui").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Shiten", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("Shiten").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KouzaShurui", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("KouzaShurui").ToString))
            ' KouzaNo is read as text through ToString, so a value stored as text keeps its
            ' leading zeros. A value stored as a number has none to keep.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KouzaNo", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("KouzaNo").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KouzaMeigi", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("KouzaMeigi").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KenmuSangou", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("KenmuSangou").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KenmuTeraName", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("KenmuTeraName").ToString))
            ' ClientCode is trimmed like the other text. Padding spaces that a fixed-width column
            ' adds to a short code are therefore removed before the value reaches the file.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "ClientCode", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("ClientCode").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "ClientNameKana", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("ClientNameKana").ToString))
            ' If DebitDate is stored as a date column, ToString formats it with the current
            ' culture's date and time pattern. The text in the file then depends on the machine's
            ' regional settings.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DebitDate", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("DebitDate").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DebitBankNo", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("DebitBankNo").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DebitBankNameKana", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("DebitBankNameKana").ToString))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DebitBranchNo", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("DebitBranchNo").ToString))
            ' DebitBranchNameKana is the last value taken from the table row. Everything after it
            ' comes from the settings, so a table without rows fails before reaching this point.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DebitBranchNameKana", Trim(objDataSet.Tables("MasterUserEntry").DefaultView(0)("DebitBranchNameKana").ToString))

            ' MailAddress and URL are declared in this schema but are read from the settings
            ' through InitialValues, not from the table row. A change to the table's columns does
            ' not affect these two elements.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "MailAddress", Trim(InitialValues.IniMasterUser_InitialValues("MailAddress").ToString))
            ' URL comes through the same IniMasterUser_InitialValues accessor as MailAddress.
            ' IniFileList.xml also carries MailAddress and URL but reads them through
            ' IniSettingFile_InitialValues, so the two files can hold different values if the two
            ' accessors differ.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "URL", Trim(InitialValues.IniMasterUser_InitialValues("URL").ToString))

            ' The first WriteEndElement closes the row element opened above. The second closes the
            ' enclosing element that the header helpers leave open.
            myxmlWriter.WriteEndElement()

            ' This second end tag must be the last structural write. Anything written after it
            ' would sit outside the enclosing element that the header helpers opened.
            myxmlWriter.WriteEndElement()

            ' Flush writes out buffered output before Close. The Finally block closes the writer
            ' again so that it is also released when the data block fails.
            myxmlWriter.Flush()
            myxmlWriter.Close()
        Catch ex As Exception
            ' The exception is not rethrown, so the caller carries on after the message box. The
            ' file keeps the schema and whatever elements were written before the failure, because
            ' the Finally closes the writer, which writes out its buffered output.
            System.Windows.Forms.MessageBox.Show(ex.Message, "ユーザー設定Xml作成", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)

        Finally

            'ファイルのクローズ
            If Not myxmlWriter Is Nothing Then
                ' This runs on success and on failure of the data phase. On the success path the
                ' writer has already been closed once above.
                myxmlWriter.Close()
            End If

            'connectionを閉じる
            If Not Module1.objOleDbconnection Is Nothing Then
                ' The shared connection is closed after every export, whether the export succeeded
                ' or not.
                Module1.objOleDbconnection.Close()
            End If

            ' The adapter is disposed only after the connection has been closed above. The DataSet
            ' is not read again after this point.
            objOleDbAdapter.Dispose()
            ' All values were copied into the writer before this line, so releasing the DataSet
            ' here does not affect the file already written.
            objDataSet.Dispose()

        End Try
    End Function

    ''' <summary>
    ''' Writes IniFileList.xml with the MasterIniFile schema and one element built only from
    ''' settings values read through InitialValues.IniSettingFile_InitialValues. No database query
    ''' is made.
    ''' </summary>
    Public Shared Function CreateAIniFile_XML() As Boolean

        ' This method has the same two-phase shape as the user export: the schema goes first in
        ' one Try and the values second in another. Its values come only from the settings, so no
        ' DataSet or adapter is created.
        Dim strw As New System.IO.StringWriter
        ' Opening the writer replaces any existing IniFileList.xml at once. A failure to open the
        ' file propagates to the caller because the constructor sits outside the Try blocks.
        Dim myxmlWriter As New System.Xml.XmlTextWriter(Module1.ReportsxmlFilePath & "\IniFileList.xml", System.Text.Encoding.UTF8)

        ' The declarations follow the same header, lines and footer sequence as UserList.xml, but
        ' under the element name MasterIniFile, which the data block below must repeat exactly.
        Try
            'XmlTextWriter initialize
            WriteXMLCode.InitWriteXmlHeader(myxmlWriter, "MasterIniFile")

            '****************
            'header
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "CultType", "xs:string")
            ' The values below are written in a different order from these declarations. Keep the
            ' element names and their kinds in step, not their positions, so that a new setting
            ' gets both a declaration here and a value below under the same spelling.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "CultName", "xs:string")
            ' CultType, CultName, TeraName and Yobina are declared as text. Their values below
            ' default to an empty string, so an absent setting still produces an empty element of
            ' the declared type.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "TeraName", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Yobina", "xs:string")
            ' Day7int to Day100int are declared xs:int. The values written for them below use the
            ' "Integer" kind, and their defaults are plain digit strings such as "6", which fit
            ' the integer type.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day7int", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day27int", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day37int", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day47int", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day57int", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day67int", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day77int", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day100int", "xs:int")
            ' DayHGFG is declared xs:int, not xs:boolean, even though it sits among flag-like
            ' names. Its value is therefore written as digits, default "1", and it is not passed
            ' through LCase.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DayHGFG", "xs:int")
            ' The xs:boolean declarations for the Year flags begin here. Flags declared further
            ' down, such as Year21boolean and Year55boolean, are written in numeric order in the
            ' Boolean block below, so their positions in the schema and in the data differ.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year1boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year3boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year7boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year13boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year17boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year23boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year25boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year27boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year33boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year37boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year43boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year47boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year50boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year100boolean", "xs:boolean")
            ' Year150boolean and the entries up to Year700boolean are declared here in ascending
            ' order. Years added further down, such as Year130boolean and Year170boolean, fall
            ' outside this run.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year150boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year200boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year250boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year300boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year350boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year400boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year450boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year500boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year550boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year600boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year650boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year700boolean", "xs:boolean")
            ' Koumoku1 to Koumoku6 are declared here, Koumoku7 to Koumoku11 in the next group and
            ' Koumoku12 to Koumoku15 near the end. The data block writes all fifteen together.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku3", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku4", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku5", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku6", "xs:string")
            ' HGName is text, while the related DayHGFG, HGboolean, DNameHG, DNameKanaHG and
            ' DNameKanabooleanHG are declared elsewhere with their own types. Each name is matched
            ' on its own.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "HGName", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Bikou1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Bikou2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Bikou3", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "ChuuinTitle", "xs:string")
            ' MailAddress and URL are declared in this schema too. Here they are filled from
            ' IniSettingFile_InitialValues, with an empty string as the default.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "MailAddress", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "URL", "xs:string")
            ' GKoumoku1 to GKoumoku9 and GBikou1 to GBikou2 form one contiguous group here. The
            ' data block writes them in the same sequence.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GKoumoku1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GKoumoku2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GKoumoku3", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GKoumoku4", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GKoumoku5", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GKoumoku6", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GKoumoku7", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GKoumoku8", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GKoumoku9", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GBikou1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GBikou2", "xs:string")
            '<解布>
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day7Name", "xs:string")
            ' The Day names are declared from 7 to 100 without 87. Day87Name is declared much
            ' later, although its value is written between Day77Name and Day100Name below.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day27Name", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day37Name", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day47Name", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day57Name", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day67Name", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day77Name", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day100Name", "xs:string")
            ' Day7boolean to Day100boolean and HGboolean are xs:boolean. Their values below go
            ' through LCase like every other Boolean setting.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day7boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day27boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day37boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day47boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day57boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day67boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day77boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day100boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "HGboolean", "xs:boolean")
            '</解布>
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Mou", "xs:string")
            ' PrintImgboolean is a single boolean declared between the Mou text element and the
            ' receipt group. Its value is written in the Boolean block with a default of true.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "PrintImgboolean", "xs:boolean")
            '<領収書>
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "RDate", "xs:string")
            ' The receipt group from RDate to RYakushoku is declared as text, and all of them
            ' default to empty below. RChiku, declared at the end of the group, is a boolean and
            ' is written much later.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "RKingaku1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "RKingaku2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "RName", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "RUchiwake1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "RUchiwake2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "RUchiwake3", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "RUchiwake4", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "RUchiwake5", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "RUchiwake6", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "RYakushoku", "xs:string")
            ' RChiku is the only boolean inside the receipt group. Its value appears in the
            ' Boolean block below, under the receipt marker there.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "RChiku", "xs:boolean")
            '</領収書>
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName1", "xs:string")
            ' KaikeiName1 to KaikeiName3 are declared here, KaikeiName4 to KaikeiName10 and
            ' KaikeiName11 to KaikeiName20 further down. The data block writes 1 to 10 together
            ' and 11 to 20 at the very end.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName3", "xs:string")
            '<短冊>
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "TanzakuAtena", "xs:string")
            '</短冊>
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year70boolean", "xs:boolean")
            '<過去帳>
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku7", "xs:string")
            ' Koumoku7 to Koumoku11 are declared in this group although Koumoku1 to Koumoku6 are
            ' declared far above. Only the names and types have to agree with the values below,
            ' not their positions.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku8", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku9", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku10", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku11", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KyounenName", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "ChuuinNenkiTitle", "xs:string")
            ' The DName entries list DNameHG between DName47 and DName57. The data block keeps the
            ' same relative order, so HG sits between the fourth and fifth entries in both places.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DName7", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DName27", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DName37", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DName47", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameHG", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DName57", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DName67", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DName77", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DName100", "xs:string")
            ' The DNameKana declarations follow the same order as DName, with HG after 47.
            ' DNameKana87 is declared separately near the end.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKana7", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKana27", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKana37", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKana47", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKanaHG", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKana57", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKana67", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKana77", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKana100", "xs:string")
            ' The DNameKanaboolean flags mirror the DNameKana order. Each is xs:boolean, and the
            ' values below are lowercased before they are written.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKanaboolean7", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKanaboolean27", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKanaboolean37", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKanaboolean47", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKanabooleanHG", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKanaboolean57", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKanaboolean67", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKanaboolean77", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKanaboolean100", "xs:boolean")
            ' Year60boolean, Year80boolean and Year90boolean are declared here, away from the
            ' other Year flags. All three default to false below.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year60boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year80boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year90boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "MeinichiName", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KakoBochi", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KakoNoukotu", "xs:string")
            '</過去帳>
            '<墓地>
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "BelBochi", "xs:string")
            ' The cemetery group from BelBochi to PrintBonji mixes text and one boolean,
            ' PrintfromKana. The values are written in two places, the text in the String block
            ' and PrintfromKana in the Boolean block.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "BelBochikanri", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KakoEidai", "xs:string")
            ' PrintfromKana is xs:boolean, and its value below defaults to true. PrintfromKana2,
            ' declared later, follows the same pattern.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "PrintfromKana", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "BelChiku", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "BelSuu1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "PrintBonji", "xs:string")
            '</墓地>
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KakoKubun1", "xs:string")
            ' KakoKubun1 to KakoKubun3 are declared here and KakoKubun4 further down. All four are
            ' written as text from the String block.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KakoKubun2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KakoKubun3", "xs:string")
            ' KakoSuu1 to KakoSuu3 are declared xs:string. Their defaults below are text labels
            ' rather than numbers, so a numeric type would not fit them.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KakoSuu1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KakoSuu2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KakoSuu3", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KakoMoji1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KakoMoji2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KakoMoji3", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "BKingaku1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "BKingaku2", "xs:string")
            ' Year31boolean, Year61boolean, Year40boolean and Year66boolean are declared in this
            ' order. In the data they are written in ascending order among the other Year flags.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year31boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year61boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year40boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year66boolean", "xs:boolean")
            ' NoukotuDate is declared as text, so the label or value stored for it is written
            ' without any date format rules.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "NoukotuDate", "xs:string")
            ' TukiFG is declared xs:boolean despite the FG suffix it shares with DayHGFG, which is
            ' xs:int. Each declaration has to be checked on its own when its value kind is chosen
            ' below.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "TukiFG", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Bikou4", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Bikou5", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Bikou6", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "BKingaku3", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "BKingaku4", "xs:string")
            '<集合住宅>
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "AcreBikou1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "AcreBikou2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "AcreBikou3", "xs:string")
            '</集合住宅>
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "BelAtena", "xs:string")
            ' HoshiTargeted, TargetedMonth and TargetedDay are integers. Their defaults are "0",
            ' which is a valid xs:int, so an absent setting still fits the schema.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "HoshiTargeted", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "TargetedMonth", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "TargetedDay", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "SeizenKaimyou", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Reii", "xs:string")
            ' SexCompute and AgeCompute are integers with default "0". They are read with the
            ' "Integer" kind in the data block.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "SexCompute", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "AgeCompute", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year75boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "PrintfromKana2", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year170boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year230boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year130boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "BKingaku5", "xs:string")
            ' Kaikei1 entries come in seven triples, each with KamokuID n, KouzaID n and Item n.
            ' Both IDs are xs:int and the item is text. Adding an eighth triple takes three
            ' declarations here and three value lines below.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1KamokuID1", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1KouzaID1", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1Item1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1KamokuID2", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1KouzaID2", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1Item2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1KamokuID3", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1KouzaID3", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1Item3", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1KamokuID4", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1KouzaID4", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1Item4", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1KamokuID5", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1KouzaID5", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1Item5", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1KamokuID6", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1KouzaID6", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1Item6", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1KamokuID7", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1KouzaID7", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Kaikei1Item7", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year49boolean", "xs:boolean")
            ' HCalculationM is an integer, and it is written in the Integer block below with
            ' default "0".
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "HCalculationM", "xs:int")
            '<棚>
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Tana7EndM", "xs:int")
            ' The Tana7 and Tana8 start and end values are declared as eight integers, with month
            ' and day kept separate. All of them default to "0" below.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Tana7EndD", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Tana7StartD", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Tana7StartM", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Tana8EndD", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Tana8EndM", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Tana8StartD", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Tana8StartM", "xs:int")
            ' GakkiBikou1 and GakkiBikou2 are text inside the same marked group as the Tana
            ' integers. Their values are written in the String block.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GakkiBikou1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GakkiBikou2", "xs:string")
            '</棚>
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KakoKubun4", "xs:string")
            ' Bikou7 and Bikou8 are declared here, and Bikou9 and Bikou10 further down. All of
            ' them are text read with the "String" kind.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Bikou7", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Bikou8", "xs:string")
            ' KaikeiName4 to KaikeiName10 continue the KaikeiName1 to KaikeiName3 run declared
            ' above.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName4", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName5", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName6", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName7", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName8", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName9", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName10", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku12", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku13", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku14", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Koumoku15", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Bikou9", "xs:string")
            ' Year21boolean is declared here, near the end, while its value is written between
            ' Year17boolean and Year23boolean below.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year21boolean", "xs:boolean")
            ' The eighth-week group declares Day87int as xs:int, Day87Name and DName87 and
            ' DNameKana87 as text, and Day87boolean and DNameKanaboolean87 as booleans. Each value
            ' is written in the block that matches its type.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day87int", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day87Name", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Day87boolean", "xs:boolean")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DName87", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKana87", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "DNameKanaboolean87", "xs:boolean")
            ' NenkiDesignation is text. AccountingNoCount, declared next, is an integer with
            ' default "3".
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "NenkiDesignation", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "AccountingNoCount", "xs:int")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "GDankaNo", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Year55boolean", "xs:boolean")
            ' PrintButtonName1 and PrintButtonName2 are text settings. Their defaults below are
            ' full Japanese labels.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "PrintButtonName1", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "PrintButtonName2", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "ChiefMourner", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "SeizenKaimyouDate", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "Bikou10", "xs:string")
            ' KaikeiName11 to KaikeiName20 are declared here and written as the last values of the
            ' record, after the Boolean block.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName11", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName12", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName13", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName14", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName15", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName16", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName17", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName18", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName19", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "KaikeiName20", "xs:string")
            ' HPTitle and HPAddress are text with empty defaults. They are separate from
            ' MailAddress and URL, which are declared earlier.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "HPTitle", "xs:string")
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "HPAddress", "xs:string")
            ' WindowState is the last declaration and an integer with default "0". Any new
            ' declaration has to go above the footer call below.
            WriteXMLCode.InitWriteXmlHeaderLine(myxmlWriter, "WindowState", "xs:int")

            ' The footer finishes the schema. After this call the writer is ready for the
            ' MasterIniFile data element.
            WriteXMLCode.InitWriteXmlHeaderFooter(myxmlWriter)

        Catch ex As Exception
            ' As with UserList.xml, only ex.Message is shown, under a caption that names this
            ' schema phase.
            System.Windows.Forms.MessageBox.Show(ex.Message, "INIファイルXmlHeader作成", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            ' A failure while writing the schema shows its message and leaves before any setting
            ' is read.
            Exit Function
        End Try
        '******************************************************
        Try
            ' The element name matches the one given to InitWriteXmlHeader above, which ties the
            ' values below to the declared schema.
            myxmlWriter.WriteStartElement("MasterIniFile")

            ' The first argument selects the kind of value that is read. It must agree with the xs
            ' type declared for the same element in the schema above: "String" for xs:string,
            ' "Integer" for xs:int and "Boolean" for xs:boolean.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "CultType", InitialValues.IniSettingFile_InitialValues("String", "CultType", ""))
            ' Each call reads one setting and writes it at once, so the element order in the file
            ' follows these calls, not the declarations. Unlike UserList.xml, the text returned
            ' here is not passed through Trim, so spaces around a stored setting are written as
            ' they are.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "CultName", InitialValues.IniSettingFile_InitialValues("String", "CultName", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "TeraName", InitialValues.IniSettingFile_InitialValues("String", "TeraName", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Yobina", InitialValues.IniSettingFile_InitialValues("String", "Yobina", ""))
            '<ユーザー設定>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku1", InitialValues.IniSettingFile_InitialValues("String", "Koumoku1", "項目1"))
            ' Koumoku1 to Koumoku15 default to the label 項目 followed by the key's number. For
            ' example, Koumoku3 falls back to 項目3.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku2", InitialValues.IniSettingFile_InitialValues("String", "Koumoku2", "項目2"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku3", InitialValues.IniSettingFile_InitialValues("String", "Koumoku3", "項目3"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku4", InitialValues.IniSettingFile_InitialValues("String", "Koumoku4", "項目4"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku5", InitialValues.IniSettingFile_InitialValues("String", "Koumoku5", "項目5"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku6", InitialValues.IniSettingFile_InitialValues("String", "Koumoku6", "項目6"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku7", InitialValues.IniSettingFile_InitialValues("String", "Koumoku7", "項目7"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku8", InitialValues.IniSettingFile_InitialValues("String", "Koumoku8", "項目8"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku9", InitialValues.IniSettingFile_InitialValues("String", "Koumoku9", "項目9"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku10", InitialValues.IniSettingFile_InitialValues("String", "Koumoku10", "項目10"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku11", InitialValues.IniSettingFile_InitialValues("String", "Koumoku11", "項目11"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku12", InitialValues.IniSettingFile_InitialValues("String", "Koumoku12", "項目12"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku13", InitialValues.IniSettingFile_InitialValues("String", "Koumoku13", "項目13"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku14", InitialValues.IniSettingFile_InitialValues("String", "Koumoku14", "項目14"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Koumoku15", InitialValues.IniSettingFile_InitialValues("String", "Koumoku15", "項目15"))
            ' HGName is the only HG setting in this String run. DNameHG and DNameKanaHG come
            ' later, and DayHGFG and HGboolean are read with other kinds.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "HGName", InitialValues.IniSettingFile_InitialValues("String", "HGName", "初月忌"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Bikou1", InitialValues.IniSettingFile_InitialValues("String", "Bikou1", "備考1"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Bikou2", InitialValues.IniSettingFile_InitialValues("String", "Bikou2", "備考2"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Bikou3", InitialValues.IniSettingFile_InitialValues("String", "Bikou3", "備考3"))
            ' ChuuinTitle, MailAddress and URL default to an empty string. An absent setting
            ' therefore yields an empty element, not a missing one.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "ChuuinTitle", InitialValues.IniSettingFile_InitialValues("String", "ChuuinTitle", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "MailAddress", InitialValues.IniSettingFile_InitialValues("String", "MailAddress", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "URL", InitialValues.IniSettingFile_InitialValues("String", "URL", ""))
            ' GKoumoku1 to GKoumoku9 default to 区分 followed by the key's number, so GKoumoku9
            ' falls back to 区分9.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GKoumoku1", InitialValues.IniSettingFile_InitialValues("String", "GKoumoku1", "区分1"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GKoumoku2", InitialValues.IniSettingFile_InitialValues("String", "GKoumoku2", "区分2"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GKoumoku3", InitialValues.IniSettingFile_InitialValues("String", "GKoumoku3", "区分3"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GKoumoku4", InitialValues.IniSettingFile_InitialValues("String", "GKoumoku4", "区分4"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GKoumoku5", InitialValues.IniSettingFile_InitialValues("String", "GKoumoku5", "区分5"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GKoumoku6", InitialValues.IniSettingFile_InitialValues("String", "GKoumoku6", "区分6"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GKoumoku7", InitialValues.IniSettingFile_InitialValues("String", "GKoumoku7", "区分7"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GKoumoku8", InitialValues.IniSettingFile_InitialValues("String", "GKoumoku8", "区分8"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GKoumoku9", InitialValues.IniSettingFile_InitialValues("String", "GKoumoku9", "区分9"))
            ' GBikou1 and GBikou2 share their default text with Bikou1 and Bikou2, but they are
            ' separate keys. Changing one setting does not affect the other.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GBikou1", InitialValues.IniSettingFile_InitialValues("String", "GBikou1", "備考1"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GBikou2", InitialValues.IniSettingFile_InitialValues("String", "GBikou2", "備考2"))
            '<解布>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day7Name", InitialValues.IniSettingFile_InitialValues("String", "Day7Name", "初七日"))
            ' The Day names run in numeric order, and Day87Name falls between Day77Name and
            ' Day100Name. Its declaration sits in the eighth-week group near the end of the
            ' schema.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day27Name", InitialValues.IniSettingFile_InitialValues("String", "Day27Name", "二七日"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day37Name", InitialValues.IniSettingFile_InitialValues("String", "Day37Name", "三七日"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day47Name", InitialValues.IniSettingFile_InitialValues("String", "Day47Name", "四七日"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day57Name", InitialValues.IniSettingFile_InitialValues("String", "Day57Name", "五七日"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day67Name", InitialValues.IniSettingFile_InitialValues("String", "Day67Name", "六七日"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day77Name", InitialValues.IniSettingFile_InitialValues("String", "Day77Name", "七七日"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day87Name", InitialValues.IniSettingFile_InitialValues("String", "Day87Name", "八七日"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day100Name", InitialValues.IniSettingFile_InitialValues("String", "Day100Name", "百ケ日"))
            ' Mou is read here between the Day names and the receipt group. It defaults to a
            ' single character.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Mou", InitialValues.IniSettingFile_InitialValues("String", "Mou", "寂"))
            '</解布>
            '<領収書>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "RDate", InitialValues.IniSettingFile_InitialValues("String", "RDate", ""))
            ' Every receipt text setting from RDate to RYakushoku defaults to empty. RChiku, the
            ' boolean of the same group, is read later in the Boolean block.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "RKingaku1", InitialValues.IniSettingFile_InitialValues("String", "RKingaku1", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "RKingaku2", InitialValues.IniSettingFile_InitialValues("String", "RKingaku2", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "RName", InitialValues.IniSettingFile_InitialValues("String", "RName", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "RUchiwake1", InitialValues.IniSettingFile_InitialValues("String", "RUchiwake1", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "RUchiwake2", InitialValues.IniSettingFile_InitialValues("String", "RUchiwake2", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "RUchiwake3", InitialValues.IniSettingFile_InitialValues("String", "RUchiwake3", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "RUchiwake4", InitialValues.IniSettingFile_InitialValues("String", "RUchiwake4", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "RUchiwake5", InitialValues.IniSettingFile_InitialValues("String", "RUchiwake5", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "RUchiwake6", InitialValues.IniSettingFile_InitialValues("String", "RUchiwake6", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "RYakushoku", InitialValues.IniSettingFile_InitialValues("String", "RYakushoku", ""))
            '</領収書>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName1", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName1", "会計1"))
            ' KaikeiName1 to KaikeiName10 default to 会計 followed by the key's number. KaikeiName11
            ' to KaikeiName20 follow the same rule at the end of this method.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName2", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName2", "会計2"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName3", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName3", "会計3"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName4", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName4", "会計4"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName5", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName5", "会計5"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName6", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName6", "会計6"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName7", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName7", "会計7"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName8", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName8", "会計8"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName9", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName9", "会計9"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName10", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName10", "会計10"))
            '<短冊>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "TanzakuAtena", InitialValues.IniSettingFile_InitialValues("String", "TanzakuAtena", ""))
            '</短冊>
            '<過去帳>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KyounenName", InitialValues.IniSettingFile_InitialValues("String", "KyounenName", "享年"))
            ' KyounenName and ChuuinNenkiTitle start the group of text settings. Each has a
            ' non-empty default, so the element carries text even when no setting is stored.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "ChuuinNenkiTitle", InitialValues.IniSettingFile_InitialValues("String", "ChuuinNenkiTitle", "年忌表"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DName7", InitialValues.IniSettingFile_InitialValues("String", "DName7", "所願忌"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DName27", InitialValues.IniSettingFile_InitialValues("String", "DName27", "以芳忌"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DName37", InitialValues.IniSettingFile_InitialValues("String", "DName37", "洒水忌"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DName47", InitialValues.IniSettingFile_InitialValues("String", "DName47", "阿経忌"))
            ' The HG and 87 entries default to empty names and kana, unlike the other seven-day
            ' entries. Their kana flags, DNameKanabooleanHG and DNameKanaboolean87, default to
            ' false to match.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameHG", InitialValues.IniSettingFile_InitialValues("String", "DNameHG", ""))
            ' DName57, DName67, DName77 and DName100 have non-empty defaults. DNameHG above and
            ' DName87 below default to empty.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DName57", InitialValues.IniSettingFile_InitialValues("String", "DName57", "小練忌"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DName67", InitialValues.IniSettingFile_InitialValues("String", "DName67", "檀弘忌"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DName77", InitialValues.IniSettingFile_InitialValues("String", "DName77", "大練忌"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DName87", InitialValues.IniSettingFile_InitialValues("String", "DName87", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DName100", InitialValues.IniSettingFile_InitialValues("String", "DName100", "卒哭忌"))
            ' Each DNameKana default is the kana counterpart of the DName at the same position. HG
            ' and 87 stay empty in both lists.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKana7", InitialValues.IniSettingFile_InitialValues("String", "DNameKana7", "すげんき"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKana27", InitialValues.IniSettingFile_InitialValues("String", "DNameKana27", "いほうき"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKana37", InitialValues.IniSettingFile_InitialValues("String", "DNameKana37", "しゃすいき"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKana47", InitialValues.IniSettingFile_InitialValues("String", "DNameKana47", "あぎょうき"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKanaHG", InitialValues.IniSettingFile_InitialValues("String", "DNameKanaHG", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKana57", InitialValues.IniSettingFile_InitialValues("String", "DNameKana57", "しょうれんき"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKana67", InitialValues.IniSettingFile_InitialValues("String", "DNameKana67", "だんこうき"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKana77", InitialValues.IniSettingFile_InitialValues("String", "DNameKana77", "だいれんき"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKana87", InitialValues.IniSettingFile_InitialValues("String", "DNameKana87", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKana100", InitialValues.IniSettingFile_InitialValues("String", "DNameKana100", "そつこうき"))
            ' MeinichiName, KakoBochi and KakoNoukotu close this group. KakoBochi and BelBochi
            ' below default to the same text but are separate keys.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "MeinichiName", InitialValues.IniSettingFile_InitialValues("String", "MeinichiName", "命日"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KakoBochi", InitialValues.IniSettingFile_InitialValues("String", "KakoBochi", "墓地名"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KakoNoukotu", InitialValues.IniSettingFile_InitialValues("String", "KakoNoukotu", "納骨場所"))
            '</過去帳>
            '<墓地>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "BelBochi", InitialValues.IniSettingFile_InitialValues("String", "BelBochi", "墓地名"))
            ' The cemetery text settings each default to a label. PrintBonji is the exception and
            ' defaults to empty.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "BelBochikanri", InitialValues.IniSettingFile_InitialValues("String", "BelBochikanri", "墓地管理費"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KakoEidai", InitialValues.IniSettingFile_InitialValues("String", "KakoEidai", "永代供養"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "BelChiku", InitialValues.IniSettingFile_InitialValues("String", "BelChiku", "地区名"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "BelSuu1", InitialValues.IniSettingFile_InitialValues("String", "BelSuu1", "回る順番"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "PrintBonji", InitialValues.IniSettingFile_InitialValues("String", "PrintBonji", ""))
            '</墓地>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KakoKubun1", InitialValues.IniSettingFile_InitialValues("String", "KakoKubun1", "区分1"))
            ' KakoKubun1 to KakoKubun3 default to 区分 followed by the key's number. KakoKubun4 is
            ' read further down with the same rule.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KakoKubun2", InitialValues.IniSettingFile_InitialValues("String", "KakoKubun2", "区分2"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KakoKubun3", InitialValues.IniSettingFile_InitialValues("String", "KakoKubun3", "区分3"))
            ' The KakoSuu defaults are text labels, which matches their xs:string declarations
            ' even though the labels read as numeric fields.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KakoSuu1", InitialValues.IniSettingFile_InitialValues("String", "KakoSuu1", "数値1"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KakoSuu2", InitialValues.IniSettingFile_InitialValues("String", "KakoSuu2", "数値2"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KakoSuu3", InitialValues.IniSettingFile_InitialValues("String", "KakoSuu3", "数値3"))
            ' KakoMoji1 to KakoMoji3 default to 文字 followed by a number three higher than the
            ' key's: KakoMoji1 falls back to 文字4.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KakoMoji1", InitialValues.IniSettingFile_InitialValues("String", "KakoMoji1", "文字4"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KakoMoji2", InitialValues.IniSettingFile_InitialValues("String", "KakoMoji2", "文字5"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KakoMoji3", InitialValues.IniSettingFile_InitialValues("String", "KakoMoji3", "文字6"))
            ' BKingaku1 and BKingaku2 are read here, BKingaku3 and BKingaku4 after Bikou6, and
            ' BKingaku5 further down. Each is declared as text.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "BKingaku1", InitialValues.IniSettingFile_InitialValues("String", "BKingaku1", "金額1"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "BKingaku2", InitialValues.IniSettingFile_InitialValues("String", "BKingaku2", "金額2"))
            ' NoukotuDate is read with the "String" kind, matching its xs:string declaration, so
            ' its default label needs no date format.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "NoukotuDate", InitialValues.IniSettingFile_InitialValues("String", "NoukotuDate", "納骨日"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Bikou4", InitialValues.IniSettingFile_InitialValues("String", "Bikou4", "メモ"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Bikou5", InitialValues.IniSettingFile_InitialValues("String", "Bikou5", "摘要1"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Bikou6", InitialValues.IniSettingFile_InitialValues("String", "Bikou6", "摘要2"))
            ' BKingaku3 and BKingaku4 default to labels that differ from those of BKingaku1 and
            ' BKingaku2. Each key keeps its own default.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "BKingaku3", InitialValues.IniSettingFile_InitialValues("String", "BKingaku3", "墓地金額1"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "BKingaku4", InitialValues.IniSettingFile_InitialValues("String", "BKingaku4", "墓地金額2"))
            '<集合住宅>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "AcreBikou1", InitialValues.IniSettingFile_InitialValues("String", "AcreBikou1", "墓地備考1"))
            ' AcreBikou1 to AcreBikou3 form the marked group of three text settings. Their
            ' defaults follow the key's number.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "AcreBikou2", InitialValues.IniSettingFile_InitialValues("String", "AcreBikou2", "墓地備考2"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "AcreBikou3", InitialValues.IniSettingFile_InitialValues("String", "AcreBikou3", "墓地備考3"))
            '</集合住宅>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "BelAtena", InitialValues.IniSettingFile_InitialValues("String", "BelAtena", "様"))
            ' SeizenKaimyou and Reii each default to a fixed label. SeizenKaimyouDate is read
            ' separately at the end of this String run.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "SeizenKaimyou", InitialValues.IniSettingFile_InitialValues("String", "SeizenKaimyou", "生前戒名"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Reii", InitialValues.IniSettingFile_InitialValues("String", "Reii", "霊位"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "BKingaku5", InitialValues.IniSettingFile_InitialValues("String", "BKingaku5", "墓地金額3"))
            ' Kaikei1Item1 to Kaikei1Item7 default to empty. Their paired Kaikei1KamokuID n and
            ' Kaikei1KouzaID n default to "0" in the Integer block, so an unset triple is written
            ' as an empty item with two zeros.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1Item1", InitialValues.IniSettingFile_InitialValues("String", "Kaikei1Item1", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1Item2", InitialValues.IniSettingFile_InitialValues("String", "Kaikei1Item2", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1Item3", InitialValues.IniSettingFile_InitialValues("String", "Kaikei1Item3", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1Item4", InitialValues.IniSettingFile_InitialValues("String", "Kaikei1Item4", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1Item5", InitialValues.IniSettingFile_InitialValues("String", "Kaikei1Item5", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1Item6", InitialValues.IniSettingFile_InitialValues("String", "Kaikei1Item6", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1Item7", InitialValues.IniSettingFile_InitialValues("String", "Kaikei1Item7", ""))
            '<棚>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GakkiBikou1", InitialValues.IniSettingFile_InitialValues("String", "GakkiBikou1", "備考1"))
            ' GakkiBikou1 and GakkiBikou2 are the only String settings in the marked shelf group.
            ' The Tana values of the same group are read as integers below.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GakkiBikou2", InitialValues.IniSettingFile_InitialValues("String", "GakkiBikou2", "備考2"))
            '</棚>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KakoKubun4", InitialValues.IniSettingFile_InitialValues("String", "KakoKubun4", "区分4"))
            ' Bikou7 to Bikou10 are read together here, although Bikou10 is declared much later in
            ' the schema than Bikou7 to Bikou9.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Bikou7", InitialValues.IniSettingFile_InitialValues("String", "Bikou7", "備考10"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Bikou8", InitialValues.IniSettingFile_InitialValues("String", "Bikou8", "備考11"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Bikou9", InitialValues.IniSettingFile_InitialValues("String", "Bikou9", "文字4"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Bikou10", InitialValues.IniSettingFile_InitialValues("String", "Bikou10", "屋号等"))
            ' HPTitle and HPAddress default to empty, so nothing is printed for them unless a
            ' setting has been stored.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "HPTitle", InitialValues.IniSettingFile_InitialValues("String", "HPTitle", ""))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "HPAddress", InitialValues.IniSettingFile_InitialValues("String", "HPAddress", ""))
            ' NenkiDesignation and GDankaNo have non-empty defaults, so their elements carry a
            ' label even on a fresh installation.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "NenkiDesignation", InitialValues.IniSettingFile_InitialValues("String", "NenkiDesignation", "回忌"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "GDankaNo", InitialValues.IniSettingFile_InitialValues("String", "GDankaNo", "檀家番号"))
            ' The two PrintButtonName defaults differ only in the pattern number, 1 or 2, inside
            ' the label.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "PrintButtonName1", InitialValues.IniSettingFile_InitialValues("String", "PrintButtonName1", "中陰表パターン1印刷"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "PrintButtonName2", InitialValues.IniSettingFile_InitialValues("String", "PrintButtonName2", "中陰表パターン2印刷"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "ChiefMourner", InitialValues.IniSettingFile_InitialValues("String", "ChiefMourner", "施主"))
            ' SeizenKaimyouDate is the last value of the String run. The Integer run follows, and
            ' KaikeiName11 to KaikeiName20 come after the booleans.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "SeizenKaimyouDate", InitialValues.IniSettingFile_InitialValues("String", "SeizenKaimyouDate", "生前戒名受式年月日"))

            ''***********************************************
            'Integer
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day7int", InitialValues.IniSettingFile_InitialValues("Integer", "Day7int", "6"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day27int", InitialValues.IniSettingFile_InitialValues("Integer", "Day27int", "13"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day37int", InitialValues.IniSettingFile_InitialValues("Integer", "Day37int", "20"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day47int", InitialValues.IniSettingFile_InitialValues("Integer", "Day47int", "27"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day57int", InitialValues.IniSettingFile_InitialValues("Integer", "Day57int", "34"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day67int", InitialValues.IniSettingFile_InitialValues("Integer", "Day67int", "41"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day77int", InitialValues.IniSettingFile_InitialValues("Integer", "Day77int", "48"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day100int", InitialValues.IniSettingFile_InitialValues("Integer", "Day100int", "99"))
            ' DayHGFG defaults to "1", not to "true", because it is declared xs:int. For the same
            ' reason it is not passed through LCase like the flags below.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DayHGFG", InitialValues.IniSettingFile_InitialValues("Integer", "DayHGFG", "1"))
            ' HoshiTargeted, TargetedMonth and TargetedDay all default to "0", which fits the
            ' integer type when nothing is stored.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "HoshiTargeted", InitialValues.IniSettingFile_InitialValues("Integer", "HoshiTargeted", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "TargetedMonth", InitialValues.IniSettingFile_InitialValues("Integer", "TargetedMonth", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "TargetedDay", InitialValues.IniSettingFile_InitialValues("Integer", "TargetedDay", "0"))
            ' SexCompute and AgeCompute default to "0" and are written as integers.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "SexCompute", InitialValues.IniSettingFile_InitialValues("Integer", "SexCompute", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "AgeCompute", InitialValues.IniSettingFile_InitialValues("Integer", "AgeCompute", "0"))
            ' The seven Kamoku and Kouza ID pairs are read in the same order as they are declared,
            ' one pair per item number, and all default to "0".
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1KamokuID1", InitialValues.IniSettingFile_InitialValues("Integer", "Kaikei1KamokuID1", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1KouzaID1", InitialValues.IniSettingFile_InitialValues("Integer", "Kaikei1KouzaID1", "0"))

            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1KamokuID2", InitialValues.IniSettingFile_InitialValues("Integer", "Kaikei1KamokuID2", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1KouzaID2", InitialValues.IniSettingFile_InitialValues("Integer", "Kaikei1KouzaID2", "0"))

            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1KamokuID3", InitialValues.IniSettingFile_InitialValues("Integer", "Kaikei1KamokuID3", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1KouzaID3", InitialValues.IniSettingFile_InitialValues("Integer", "Kaikei1KouzaID3", "0"))

            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1KamokuID4", InitialValues.IniSettingFile_InitialValues("Integer", "Kaikei1KamokuID4", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1KouzaID4", InitialValues.IniSettingFile_InitialValues("Integer", "Kaikei1KouzaID4", "0"))

            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1KamokuID5", InitialValues.IniSettingFile_InitialValues("Integer", "Kaikei1KamokuID5", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1KouzaID5", InitialValues.IniSettingFile_InitialValues("Integer", "Kaikei1KouzaID5", "0"))

            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1KamokuID6", InitialValues.IniSettingFile_InitialValues("Integer", "Kaikei1KamokuID6", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1KouzaID6", InitialValues.IniSettingFile_InitialValues("Integer", "Kaikei1KouzaID6", "0"))

            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1KamokuID7", InitialValues.IniSettingFile_InitialValues("Integer", "Kaikei1KamokuID7", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Kaikei1KouzaID7", InitialValues.IniSettingFile_InitialValues("Integer", "Kaikei1KouzaID7", "0"))
            ' HCalculationM defaults to "0" and closes the account-related integers before the
            ' Tana group.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "HCalculationM", InitialValues.IniSettingFile_InitialValues("Integer", "HCalculationM", "0"))
            '<棚>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Tana7EndM", InitialValues.IniSettingFile_InitialValues("Integer", "Tana7EndM", "0"))
            ' The Tana values are read in the same order as their declarations, and each defaults
            ' to "0".
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Tana7EndD", InitialValues.IniSettingFile_InitialValues("Integer", "Tana7EndD", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Tana7StartD", InitialValues.IniSettingFile_InitialValues("Integer", "Tana7StartD", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Tana7StartM", InitialValues.IniSettingFile_InitialValues("Integer", "Tana7StartM", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Tana8EndD", InitialValues.IniSettingFile_InitialValues("Integer", "Tana8EndD", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Tana8EndM", InitialValues.IniSettingFile_InitialValues("Integer", "Tana8EndM", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Tana8StartD", InitialValues.IniSettingFile_InitialValues("Integer", "Tana8StartD", "0"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Tana8StartM", InitialValues.IniSettingFile_InitialValues("Integer", "Tana8StartM", "0"))
            '</棚>

            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "WindowState", InitialValues.IniSettingFile_InitialValues("Integer", "WindowState", "0"))
            ' The eighth week follows the same 7 × 8 − 1 = 55 pattern. Its names DName87 and
            ' DNameKana87 default to empty, and Day87boolean and DNameKanaboolean87 default to
            ' false, so every eighth-week entry starts out empty or false.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day87int", InitialValues.IniSettingFile_InitialValues("Integer", "Day87int", "55"))
            ' Apart from the Day integers and DayHGFG, AccountingNoCount is the only integer with
            ' a non-zero default, "3".
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "AccountingNoCount", InitialValues.IniSettingFile_InitialValues("Integer", "AccountingNoCount", "3"))

            'Boolean
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year1boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year1boolean", "true")))
            ' Every Boolean setting is passed through LCase because xs:boolean accepts only
            ' lowercase "true" and "false" (or 1 and 0), while a .NET Boolean turns into "True" or
            ' "False". Without LCase the value would not match the xs:boolean type declared in the
            ' schema above.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year3boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year3boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year7boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year7boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year13boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year13boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year17boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year17boolean", "true")))
            ' Year21boolean sits between two flags that default to true but defaults to false
            ' itself. The same holds for Year25boolean and Year31boolean below.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year21boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year21boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year23boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year23boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year25boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year25boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year27boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year27boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year31boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year31boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year33boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year33boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year37boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year37boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year40boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year40boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year43boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year43boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year47boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year47boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year49boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year49boolean", "false")))
            ' Year50boolean is the last flag below 100 that defaults to true. Every flag from
            ' Year55boolean to Year90boolean defaults to false.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year50boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year50boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year55boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year55boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year60boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year60boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year61boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year61boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year66boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year66boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year70boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year70boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year75boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year75boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year80boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year80boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year90boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year90boolean", "false")))
            ' Year100boolean and Year150boolean default to true, while Year130boolean and
            ' Year170boolean around them default to false.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year100boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year100boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year130boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year130boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year150boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year150boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year170boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year170boolean", "false")))
            ' From Year200boolean to Year700boolean every flag defaults to false.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year200boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year200boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year230boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year230boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year250boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year250boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year300boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year300boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year350boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year350boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year400boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year400boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year450boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year450boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year500boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year500boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year550boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year550boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year600boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year600boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year650boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year650boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Year700boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Year700boolean", "false")))
            '<解布>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day7boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Day7boolean", "true")))
            ' The Day flags default to true except Day87boolean, so the eighth week starts out
            ' switched off while the other weeks and HGboolean start out on.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day27boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Day27boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day37boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Day37boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day47boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Day47boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day57boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Day57boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day67boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Day67boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day77boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Day77boolean", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day87boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Day87boolean", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "Day100boolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "Day100boolean", "true")))
            ' HGboolean defaults to true, although its DNameKanabooleanHG counterpart below
            ' defaults to false.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "HGboolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "HGboolean", "true")))
            '</解布>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "PrintImgboolean", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "PrintImgboolean", "true")))

            '<領収書>
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "RChiku", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "RChiku", "true")))

            ' The DNameKanaboolean flags run in the same order as the DName entries, with HG after
            ' 47.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKanaboolean7", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "DNameKanaboolean7", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKanaboolean27", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "DNameKanaboolean27", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKanaboolean37", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "DNameKanaboolean37", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKanaboolean47", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "DNameKanaboolean47", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKanabooleanHG", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "DNameKanabooleanHG", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKanaboolean57", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "DNameKanaboolean57", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKanaboolean67", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "DNameKanaboolean67", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKanaboolean77", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "DNameKanaboolean77", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKanaboolean87", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "DNameKanaboolean87", "false")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "DNameKanaboolean100", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "DNameKanaboolean100", "true")))
            ' PrintfromKana and PrintfromKana2 both default to true and are lowercased like the
            ' other Boolean settings.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "PrintfromKana", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "PrintfromKana", "true")))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "PrintfromKana2", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "PrintfromKana2", "true")))

            ' TukiFG is the last Boolean setting and defaults to false. It must stay lowercased to
            ' match its xs:boolean declaration.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "TukiFG", LCase(InitialValues.IniSettingFile_InitialValues("Boolean", "TukiFG", "false")))

            ' KaikeiName11 to KaikeiName20 are read with the "String" kind, so they are not
            ' lowercased even though they follow the Boolean block. Their defaults continue the 会計
            ' numbering.
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName11", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName11", "会計11"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName12", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName12", "会計12"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName13", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName13", "会計13"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName14", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName14", "会計14"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName15", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName15", "会計15"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName16", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName16", "会計16"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName17", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName17", "会計17"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName18", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName18", "会計18"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName19", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName19", "会計19"))
            WriteXMLCode.InitWriteXmlLine(myxmlWriter, "KaikeiName20", InitialValues.IniSettingFile_InitialValues("String", "KaikeiName20", "会計20"))

            ' This closes the MasterIniFile element opened at the start of the data Try. The next
            ' call closes the enclosing element left open by the header helpers.
            myxmlWriter.WriteEndElement()

            ' After this second end tag no more values may be written. Any new setting has to go
            ' before the call above.
            myxmlWriter.WriteEndElement()

            ' Flush writes the buffered record to the file before it is closed.
            myxmlWriter.Flush()
            ' On success the file is complete at this point. The Finally below closes the writer a
            ' second time.
            myxmlWriter.Close()
        Catch ex As Exception

        Finally

            ' The Finally runs after success and after any failure in the data phase. The Catch
            ' above is empty, so a failure here shows no message, unlike the user export, and the
            ' file keeps whatever was written before the failure.
            If Not myxmlWriter Is Nothing Then
                ' Closing the writer here also releases IniFileList.xml when the data phase ends
                ' with an exception.
                myxmlWriter.Close()
            End If

            'connectionを閉じる
            If Not Module1.objOleDbconnection Is Nothing Then
                ' This method never queries the database, yet the shared connection is still
                ' closed here. Code that runs after it must open the connection again.
                Module1.objOleDbconnection.Close()
            End If
        End Try
    End Function

End Class
