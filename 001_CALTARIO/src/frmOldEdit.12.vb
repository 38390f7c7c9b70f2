' Builds a print-data XML file for one believer record and keeps a group of form check boxes
' mutually exclusive. InitWriteXml first writes a typed column declaration for each field through
' the InitWriteXmlHeader helpers. It then reads the row whose HouseNo matches the form's
' house-number box and writes each column through InitWriteXmlLine, in the same order as the
' declarations. Blank numeric and boolean values are replaced with defaults so they fit the
' declared xs types. The nine chkBonji handlers together allow at most one of those boxes to be
' checked, and the bronze-statue print button hands off to InitWriteContactXml.
Imports System.IO
Imports System.Xml
Imports System.Data.OleDb

Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form

#Region "信徒録XML作成"

    ''' <summary>
    ''' Writes BelieverPrint.xml for the house number in txtHouseNo. The helper calls must run in
    ''' this order: header, one header line per column, footer, then the data element holding one
    ''' child element per column. If no row matches, only the declarations and the opened Believer
    ''' element are written. Any error is rethrown to the caller after the writer, adapter and data
    ''' set have been released in Finally.
    ''' </summary>
    Private Sub InitWriteXml()

        Dim xmlFile As StringWriter = New StringWriter()
        ' The XmlTextWriter constructor that takes a file name creates the file, or truncates one
        ' that already exists. Each run therefore replaces the previous BelieverPrint.xml in the
        ' ReportsxmlFilePath folder rather than appending to it.
        Dim xml As XmlTextWriter = New XmlTextWriter(ReportsxmlFilePath & "\" & "BelieverPrint" & ".xml", System.Text.Encoding.UTF8)

        Dim adapter As OleDbDataAdapter
        Dim dtsBeliever As New DataSet

        Try
            ' Each declared column has a value written further down in this method, in the same
            ' order. When adding a field, add a header line here and a matching InitWriteXmlLine
            ' call below, so that the declared type and the written value stay paired.
            InitWriteXmlHeader(xml, "Believer")

            InitWriteXmlHeaderLine(xml, "HouseNo", "xs:int")
            InitWriteXmlHeaderLine(xml, "FamilyName", "xs:string")
            InitWriteXmlHeaderLine(xml, "Name", "xs:string")
            InitWriteXmlHeaderLine(xml, "FamilyNameKana", "xs:string")
            InitWriteXmlHeaderLine(xml, "NameKana", "xs:string")
            InitWriteXmlHeaderLine(xml, "Sex", "xs:string")
            InitWriteXmlHeaderLine(xml, "PostalCode", "xs:string")
            InitWriteXmlHeaderLine(xml, "Address1", "xs:string")
            InitWriteXmlHeaderLine(xml, "Address2", "xs:string")
            InitWriteXmlHeaderLine(xml, "Telephone", "xs:string")
            InitWriteXmlHeaderLine(xml, "Fax", "xs:string")
            InitWriteXmlHeaderLine(xml, "PTelephone", "xs:string")
            InitWriteXmlHeaderLine(xml, "Assortment", "xs:string")
            InitWriteXmlHeaderLine(xml, "SectionCD", "xs:int")
            InitWriteXmlHeaderLine(xml, "SectionName", "xs:string")
            InitWriteXmlHeaderLine(xml, "BirthDay", "xs:dateTime")
            InitWriteXmlHeaderLine(xml, "AcreCD", "xs:int")
            InitWriteXmlHeaderLine(xml, "AcreName", "xs:string")
            InitWriteXmlHeaderLine(xml, "AcreFee", "xs:int")
            InitWriteXmlHeaderLine(xml, "TeraFee", "xs:int")
            InitWriteXmlHeaderLine(xml, "Yagou", "xs:string")
            InitWriteXmlHeaderLine(xml, "Memo1", "xs:string")
            InitWriteXmlHeaderLine(xml, "Memo2", "xs:string")
            InitWriteXmlHeaderLine(xml, "Memo3", "xs:string")
            InitWriteXmlHeaderLine(xml, "Bikou1", "xs:string")
            InitWriteXmlHeaderLine(xml, "Bikou2", "xs:string")
            InitWriteXmlHeaderLine(xml, "Bikou3", "xs:string")
            InitWriteXmlHeaderLine(xml, "Yakushoku1", "xs:string")
            InitWriteXmlHeaderLine(xml, "Yakushoku2", "xs:string")
            InitWriteXmlHeaderLine(xml, "Yakushoku3", "xs:string")
            InitWriteXmlHeaderLine(xml, "Koumoku1", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "Koumoku2", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "Koumoku3", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "Koumoku4", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "Koumoku5", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "Koumoku6", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "Koumoku7", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "Koumoku8", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "Koumoku9", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "Koumoku10", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "Koumoku11", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "PostFG", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "Jyunban1", "xs:int")
            InitWriteXmlHeaderLine(xml, "Renmei1", "xs:string")
            InitWriteXmlHeaderLine(xml, "Renmei2", "xs:string")
            InitWriteXmlHeaderLine(xml, "Renmei3", "xs:string")
            InitWriteXmlHeaderLine(xml, "Renmei4", "xs:string")
            InitWriteXmlHeaderLine(xml, "RenmeiKB1", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "RenmeiKB2", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "RenmeiKB3", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "RenmeiKB4", "xs:boolean")
            InitWriteXmlHeaderLine(xml, "AcreLine", "xs:string")
            InitWriteXmlHeaderLine(xml, "AcreNo", "xs:string")
            InitWriteXmlHeaderLine(xml, "TeraShubetu", "xs:string")
            InitWriteXmlHeaderLine(xml, "MailAddress", "xs:string")
            InitWriteXmlHeaderLine(xml, "MapUrl", "xs:string")
            InitWriteXmlHeaderLine(xml, "Kingaku1", "xs:int")                  '執事（過去数）
            InitWriteXmlHeaderLine(xml, "Kingaku2", "xs:int")                  '違和（過去数）

            ' The footer has to be written before the data element is started, so that all column
            ' declarations come ahead of any record data in the file.
            InitWriteXmlHeaderFooter(xml)

            ' This element is left open across the query and is closed by the first of the two
            ' WriteEndElement calls further down.
            xml.WriteStartElement("Believer")

            ' OLE DB binds the "?" placeholder by position, not by name, so the "@HouseNo"
            ' parameter name is only a label. If more placeholders are added, the parameters must
            ' be added in the same order as they appear in the SQL.
            adapter = New OleDbDataAdapter("SELECT * FROM Believer WHERE HouseNo=?", objOleDbconnection)
            ' An empty house-number box is sent as "0" instead of an empty string. The string is
            ' converted to the Integer parameter type when the command runs. Non-numeric text
            ' therefore fails during Fill, and the Catch block rethrows that error.
            adapter.SelectCommand.Parameters.Add("@HouseNo", OleDbType.Integer).Value = IIf(txtHouseNo.Text = "", "0", txtHouseNo.Text)
            adapter.Fill(dtsBeliever, "Believer")
            ' Only the first row of the default view is exported, even if several rows share the
            ' house number. When no row is found, this whole block is skipped, including the end
            ' elements and the Flush.
            If dtsBeliever.Tables("Believer").DefaultView.Count <> 0 Then
                ' ToString on a database null gives an empty string. Text columns such as this one
                ' therefore come out as empty elements instead of being left out.
                InitWriteXmlLine(xml, "HouseNo", dtsBeliever.Tables("Believer").DefaultView(0)("HouseNo").ToString)
                InitWriteXmlLine(xml, "FamilyName", dtsBeliever.Tables("Believer").DefaultView(0)("FamilyName").ToString)
                InitWriteXmlLine(xml, "Name", dtsBeliever.Tables("Believer").DefaultView(0)("Name").ToString)
                InitWriteXmlLine(xml, "FamilyNameKana", dtsBeliever.Tables("Believer").DefaultView(0)("FamilyNameKana").ToString)
                InitWriteXmlLine(xml, "NameKana", dtsBeliever.Tables("Believer").DefaultView(0)("NameKana").ToString)
                InitWriteXmlLine(xml, "Sex", dtsBeliever.Tables("Believer").DefaultView(0)("Sex").ToString)
                InitWriteXmlLine(xml, "PostalCode", dtsBeliever.Tables("Believer").DefaultView(0)("PostalCode").ToString)
                InitWriteXmlLine(xml, "Address1", dtsBeliever.Tables("Believer").DefaultView(0)("Address1").ToString)
                InitWriteXmlLine(xml, "Address2", dtsBeliever.Tables("Believer").DefaultView(0)("Address2").ToString)
                InitWriteXmlLine(xml, "Telephone", dtsBeliever.Tables("Believer").DefaultView(0)("Telephone").ToString)
                InitWriteXmlLine(xml, "Fax", dtsBeliever.Tables("Believer").DefaultView(0)("Fax").ToString)
                InitWriteXmlLine(xml, "PTelephone", dtsBeliever.Tables("Believer").DefaultView(0)("PTelephone").ToString)
                InitWriteXmlLine(xml, "Assortment", dtsBeliever.Tables("Believer").DefaultView(0)("Assortment").ToString)
                ' Numeric columns replace a blank value with 0 so the output always parses as
                ' xs:int. For example, a null SectionCD gives "" from ToString, IIf picks 0, and
                ' "0" is written; a stored 12 is written as "12". IIf evaluates both branches,
                ' which is harmless here because both are plain reads.
                InitWriteXmlLine(xml, "SectionCD", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("SectionCD").ToString = "", 0, dtsBeliever.Tables("Believer").DefaultView(0)("SectionCD").ToString)).ToString)
                InitWriteXmlLine(xml, "SectionName", dtsBeliever.Tables("Believer").DefaultView(0)("SectionName").ToString)
                ' BirthDay is the only column that is left out entirely when it is null. A stored
                ' date is written in xs:dateTime form with a fixed +09:00 offset and a zero
                ' fraction. For example, 1950/03/15 becomes "1950-03-15T00:00:00.0000000+09:00",
                ' and its time of day is kept in the HH:mm:ss part.
                If dtsBeliever.Tables("Believer").DefaultView(0)("BirthDay").ToString <> "" Then
                    InitWriteXmlLine(xml, "BirthDay", Format(CDate(dtsBeliever.Tables("Believer").DefaultView(0)("BirthDay").ToString), "yyyy-MM-ddTHH:mm:ss.0000000+09:00"))
                End If
                ' AcreCD, AcreFee and TeraFee follow the same blank-to-0 rule as SectionCD,
                ' matching their xs:int declarations.
                InitWriteXmlLine(xml, "AcreCD", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("AcreCD").ToString = "", 0, dtsBeliever.Tables("Believer").DefaultView(0)("AcreCD").ToString)).ToString)
                InitWriteXmlLine(xml, "AcreName", dtsBeliever.Tables("Believer").DefaultView(0)("AcreName").ToString)
                InitWriteXmlLine(xml, "AcreFee", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("AcreFee").ToString = "", 0, dtsBeliever.Tables("Believer").DefaultView(0)("AcreFee").ToString)).ToString)
                InitWriteXmlLine(xml, "TeraFee", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("TeraFee").ToString = "", 0, dtsBeliever.Tables("Believer").DefaultView(0)("TeraFee").ToString)).ToString)
                InitWriteXmlLine(xml, "Yagou", dtsBeliever.Tables("Believer").DefaultView(0)("Yagou").ToString)
                InitWriteXmlLine(xml, "Memo1", dtsBeliever.Tables("Believer").DefaultView(0)("Memo1").ToString)
                InitWriteXmlLine(xml, "Memo2", dtsBeliever.Tables("Believer").DefaultView(0)("Memo2").ToString)
                InitWriteXmlLine(xml, "Memo3", dtsBeliever.Tables("Believer").DefaultView(0)("Memo3").ToString)
                InitWriteXmlLine(xml, "Bikou1", dtsBeliever.Tables("Believer").DefaultView(0)("Bikou1").ToString)
                InitWriteXmlLine(xml, "Bikou2", dtsBeliever.Tables("Believer").DefaultView(0)("Bikou2").ToString)
                InitWriteXmlLine(xml, "Bikou3", dtsBeliever.Tables("Believer").DefaultView(0)("Bikou3").ToString)
                InitWriteXmlLine(xml, "Yakushoku1", dtsBeliever.Tables("Believer").DefaultView(0)("Yakushoku1").ToString)
                InitWriteXmlLine(xml, "Yakushoku2", dtsBeliever.Tables("Believer").DefaultView(0)("Yakushoku2").ToString)
                InitWriteXmlLine(xml, "Yakushoku3", dtsBeliever.Tables("Believer").DefaultView(0)("Yakushoku3").ToString)
                ' Boolean columns are lowercased because xs:boolean accepts only lowercase
                ' literals. For example, a stored True gives "True" from ToString, and LCase turns
                ' it into "true". A null value is written as "false", so the element is always
                ' present with a valid boolean.
                InitWriteXmlLine(xml, "Koumoku1", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku1").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku1").ToString))).ToString)
                InitWriteXmlLine(xml, "Koumoku2", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku2").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku2").ToString))).ToString)
                InitWriteXmlLine(xml, "Koumoku3", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku3").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku3").ToString))).ToString)
                InitWriteXmlLine(xml, "Koumoku4", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku4").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku4").ToString))).ToString)
                InitWriteXmlLine(xml, "Koumoku5", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku5").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku5").ToString))).ToString)
                InitWriteXmlLine(xml, "Koumoku6", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku6").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku6").ToString))).ToString)
                InitWriteXmlLine(xml, "Koumoku7", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku7").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku7").ToString))).ToString)
                InitWriteXmlLine(xml, "Koumoku8", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku8").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku8").ToString))).ToString)
                InitWriteXmlLine(xml, "Koumoku9", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku9").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku9").ToString))).ToString)
                InitWriteXmlLine(xml, "Koumoku10", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku10").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku10").ToString))).ToString)
                InitWriteXmlLine(xml, "Koumoku11", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku11").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("Koumoku11").ToString))).ToString)
                InitWriteXmlLine(xml, "PostFG", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("PostFG").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("PostFG").ToString))).ToString)
                ' Jyunban1 is declared as xs:int, so it uses the same blank-to-0 default as the
                ' other numeric columns.
                InitWriteXmlLine(xml, "Jyunban1", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("Jyunban1").ToString = "", 0, dtsBeliever.Tables("Believer").DefaultView(0)("Jyunban1").ToString)).ToString)
                InitWriteXmlLine(xml, "Renmei1", dtsBeliever.Tables("Believer").DefaultView(0)("Renmei1").ToString)
                InitWriteXmlLine(xml, "Renmei2", dtsBeliever.Tables("Believer").DefaultView(0)("Renmei2").ToString)
                InitWriteXmlLine(xml, "Renmei3", dtsBeliever.Tables("Believer").DefaultView(0)("Renmei3").ToString)
                InitWriteXmlLine(xml, "Renmei4", dtsBeliever.Tables("Believer").DefaultView(0)("Renmei4").ToString)
                ' The RenmeiKB flags use the same lowercase-or-"false" rule as the Koumoku flags
                ' and PostFG.
                InitWriteXmlLine(xml, "RenmeiKB1", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("RenmeiKB1").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("RenmeiKB1").ToString))).ToString)
                InitWriteXmlLine(xml, "RenmeiKB2", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("RenmeiKB2").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("RenmeiKB2").ToString))).ToString)
                InitWriteXmlLine(xml, "RenmeiKB3", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("RenmeiKB3").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("RenmeiKB3").ToString))).ToString)
                InitWriteXmlLine(xml, "RenmeiKB4", (IIf(dtsBeliever.Tables("Believer").DefaultView(0)("RenmeiKB4").ToString = "", "false", LCase(dtsBeliever.Tables("Believer").DefaultView(0)("RenmeiKB4").ToString))).ToString)
                InitWriteXmlLine(xml, "AcreLine", dtsBeliever.Tables("Believer").DefaultView(0)("AcreLine").ToString)
                InitWriteXmlLine(xml, "AcreNo", dtsBeliever.Tables("Believer").DefaultView(0)("AcreNo").ToString)
                InitWriteXmlLine(xml, "TeraShubetu", dtsBeliever.Tables("Believer").DefaultView(0)("TeraShubetu").ToString)
                InitWriteXmlLine(xml, "MailAddress", dtsBeliever.Tables("Believer").DefaultView(0)("MailAddress").ToString)
                InitWriteXmlLine(xml, "MapUrl", dtsBeliever.Tables("Believer").DefaultView(0)("MapUrl").ToString)
                ' Kingaku1 and Kingaku2 come from the form's text boxes, not from the database
                ' row, so unsaved edits in those boxes appear in the output. An empty box is
                ' written as 0. Any other text is passed through unchanged, even though the column
                ' is declared as xs:int.
                InitWriteXmlLine(xml, "Kingaku1", IIf(txtKakoSuu1.Text = "", 0, txtKakoSuu1.Text))
                InitWriteXmlLine(xml, "Kingaku2", IIf(txtKakoSuu2.Text = "", 0, txtKakoSuu2.Text))   '違和（過去数）

                ' The first WriteEndElement closes the Believer data element. The second closes
                ' the enclosing element that was still open before the data element was started.
                xml.WriteEndElement()
                xml.WriteEndElement()
                ' Flush pushes the buffered XML out to the file before Close. The Finally block
                ' then calls Close on the writer again.
                xml.Flush()
                xml.Close()
            End If

        Catch ex As Exception
            ' A bare Throw rethrows the exception and keeps its original stack trace, so callers
            ' see where the failure actually happened.
            Throw
        Finally
            ' This runs on every path through the method, including when no row was found. It
            ' releases the output file and the OLE DB and data-set objects, whether the method
            ' ends normally or an exception is rethrown.
            xml.Close()
            adapter.Dispose()
            dtsBeliever.Dispose()

        End Try

    End Sub
#End Region

#Region " 信徒台帳_変更前の氏名を取得する "
    ''' <summary>
    ''' Copies whatever is currently in txtFamilyName into lblChangeBeforeFName. The label holds
    ''' that value until this method is called again, so it only reflects the name as it was before
    ''' an edit if it is called before the text box changes.
    ''' </summary>
    Private Sub ChangeBefore_ParishionerNameAcquisition()

        lblChangeBeforeFName.Text = txtFamilyName.Text

    End Sub
#End Region

#Region "信徒プレート チェックボックス ON/OFF"

    ''' <summary>
    ''' Each of the nine chkBonji handlers clears the other eight when its own box becomes checked.
    ''' Together they keep at most one box checked. Unchecking a box clears nothing, so having no
    ''' box checked is allowed.
    ''' </summary>
    Private Sub chkBonji1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBonji1.CheckedChanged

        ' Setting the other boxes to False raises their CheckedChanged events. Those handlers do
        ' nothing because their own box is now unchecked, so the cascade stops after one level and
        ' never re-enters this handler.
        If chkBonji1.Checked = True Then
            chkBonji2.Checked = False
            chkBonji3.Checked = False
            chkBonji4.Checked = False
            chkBonji5.Checked = False
            chkBonji6.Checked = False
            chkBonji7.Checked = False
            chkBonji8.Checked = False
            chkBonji9.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Same rule as chkBonji1_CheckedChanged, applied from chkBonji2. If a box is added to the
    ''' group, every handler needs a matching line.
    ''' </summary>
    Private Sub chkBonji2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBonji2.CheckedChanged

        If chkBonji2.Checked = True Then
            chkBonji1.Checked = False
            chkBonji3.Checked = False
            chkBonji4.Checked = False
            chkBonji5.Checked = False
            chkBonji6.Checked = False
            chkBonji7.Checked = False
            chkBonji8.Checked = False
            chkBonji9.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Same exclusivity rule, applied from chkBonji3.
    ''' </summary>
    Private Sub chkBonji3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBonji3.CheckedChanged

        If chkBonji3.Checked = True Then
            chkBonji1.Checked = False
            chkBonji2.Checked = False
            chkBonji4.Checked = False
            chkBonji5.Checked = False
            chkBonji6.Checked = False
            chkBonji7.Checked = False
            chkBonji8.Checked = False
            chkBonji9.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Same exclusivity rule, applied from chkBonji4.
    ''' </summary>
    Private Sub chkBonji4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBonji4.CheckedChanged

        If chkBonji4.Checked = True Then
            chkBonji1.Checked = False
            chkBonji2.Checked = False
            chkBonji3.Checked = False
            chkBonji5.Checked = False
            chkBonji6.Checked = False
            chkBonji7.Checked = False
            chkBonji8.Checked = False
            chkBonji9.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Same exclusivity rule, applied from chkBonji5.
    ''' </summary>
    Private Sub chkBonji5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBonji5.CheckedChanged

        If chkBonji5.Checked = True Then
            chkBonji1.Checked = False
            chkBonji2.Checked = False
            chkBonji3.Checked = False
            chkBonji4.Checked = False
            chkBonji6.Checked = False
            chkBonji7.Checked = False
            chkBonji8.Checked = False
            chkBonji9.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Same exclusivity rule, applied from chkBonji6.
    ''' </summary>
    Private Sub chkBonji6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBonji6.CheckedChanged

        If chkBonji6.Checked = True Then
            chkBonji1.Checked = False
            chkBonji2.Checked = False
            chkBonji3.Checked = False
            chkBonji4.Checked = False
            chkBonji5.Checked = False
            chkBonji7.Checked = False
            chkBonji8.Checked = False
            chkBonji9.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Same exclusivity rule, applied from chkBonji7.
    ''' </summary>
    Private Sub chkBonji7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBonji7.CheckedChanged

        If chkBonji7.Checked = True Then
            chkBonji1.Checked = False
            chkBonji2.Checked = False
            chkBonji3.Checked = False
            chkBonji4.Checked = False
            chkBonji5.Checked = False
            chkBonji6.Checked = False
            chkBonji8.Checked = False
            chkBonji9.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Same exclusivity rule, applied from chkBonji8.
    ''' </summary>
    Private Sub chkBonji8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBonji8.CheckedChanged

        If chkBonji8.Checked = True Then
            chkBonji1.Checked = False
            chkBonji2.Checked = False
            chkBonji3.Checked = False
            chkBonji4.Checked = False
            chkBonji5.Checked = False
            chkBonji6.Checked = False
            chkBonji7.Checked = False
            chkBonji9.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Same exclusivity rule, applied from chkBonji9, the last box in the group.
    ''' </summary>
    Private Sub chkBonji9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBonji9.CheckedChanged

        If chkBonji9.Checked = True Then
            chkBonji1.Checked = False
            chkBonji2.Checked = False
            chkBonji3.Checked = False
            chkBonji4.Checked = False
            chkBonji5.Checked = False
            chkBonji6.Checked = False
            chkBonji7.Checked = False
            chkBonji8.Checked = False
        End If

    End Sub

#End Region

#Region "ブロンズ像印刷"
    ''' <summary>
    ''' The bronze-statue print button calls InitWriteContactXml, not the InitWriteXml method above,
    ''' so BelieverPrint.xml is not regenerated by this handler.
    ''' </summary>
    Private Sub btnPrint_BronzeStatue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint_BronzeStatue.Click

        InitWriteContactXml()

    End Sub
#End Region

End Class
