Imports System.Xml
Imports System.Data.OleDb

Partial Public Class AccountingManager

    ''' <summary>
    ''' 筆まめへ：出納帳の明細の世帯（家番号ごとに一件、金額なし）
    ''' </summary>
    Public Shared Sub No_Value_Unique_Number()
        WriteCashbookContactXml(False)
    End Sub

    ''' <summary>
    ''' 筆まめへ：出納帳の明細すべて（一行ごとに一件、金額は Memo に）
    ''' </summary>
    Public Shared Sub All_Lines_Output_With_Amount()
        WriteCashbookContactXml(True)
    End Sub

    ''' <summary>
    ''' Writes C:\年賀状データ\sara.xml from the cash book's lines (the list's search, ReferenceText):
    ''' each line's household (Believer) through InitWriteContactXml_No_Value_Unique_Number, once per
    ''' house number, or once per line with the line's amount in place of Bikou1 (Memo) when
    ''' AllLines. Lines without a household are passed over. Then starts the postcard program as
    ''' OutPutObject's exports do.
    ''' </summary>
    Private Shared Sub WriteCashbookContactXml(ByVal AllLines As Boolean)
        ' The folder is made before the writer opens the file, since XmlTextWriter cannot create a
        ' missing directory; both steps sit outside the Try, so a failure here goes to the caller,
        ' not to the message box.
        If System.IO.Directory.Exists("C:\年賀状データ") = False Then
            FileSystem.MkDir("C:\年賀状データ")
        End If
        SetOleDbconnection.ConnectionText("Sara")
        Dim writer As New XmlTextWriter("C:\年賀状データ" & "\sara.xml", System.Text.Encoding.UTF8)
        Try
            writer.WriteStartDocument()
            writer.Formatting = Formatting.Indented
            ' The DOCTYPE is written only as an XML comment, so readers of sara.xml see the DTD
            ' name but never load or validate against it.
            writer.WriteComment("DOCTYPE ContactXML SYSTEM ContactXML_01_01_20020615.dtd")
            writer.WriteStartElement("ContactXML")
            writer.WriteAttributeString("xmlns", Nothing, Nothing, "http://www.xmlns.org/2002/ContactXML")
            writer.WriteStartAttribute("version", "")
            writer.WriteString("1.1")
            writer.WriteEndAttribute()

            Dim dtLines As New DataTable
            Dim strSQL As String = "SELECT Meisai.HouseNo, Meisai.Kingaku FROM Meisai WHERE Meisai.HouseNo<>''"
            If Module1.ReferenceText <> "" Then strSQL &= " AND (" & Module1.ReferenceText & ")"
            ' The search text is spliced in as a parenthesised SQL condition and SortSaveKeiri is
            ' appended after it, so both must fit this Meisai query. This query runs on
            ' KOleDbconnection, while the Believer lookups use objOleDbconnection.
            Dim daLines As New OleDbDataAdapter(strSQL & Module1.SortSaveKeiri, Module1.KOleDbconnection)
            daLines.Fill(dtLines)

            Dim Written As New List(Of String)
            For Each Line As DataRow In dtLines.Rows
                Dim HouseNo As String = Line("HouseNo").ToString
                ' In the one-per-household mode only the first line of a house number is written.
                ' A number is recorded only after its household was found, so lines whose
                ' household is missing are looked up again each time.
                If Not AllLines AndAlso Written.Contains(HouseNo) Then Continue For
                Dim dtBeliever As New DataTable
                Dim daBeliever As New OleDbDataAdapter("SELECT * FROM Believer WHERE HouseNo=?", objOleDbconnection)
                ' Val keeps the leading numeric part of the text, so "0012" and "12-3" both look
                ' up HouseNo 12, and text starting with a letter looks up 0.
                daBeliever.SelectCommand.Parameters.AddWithValue("?", CLng(Val(HouseNo)))
                daBeliever.Fill(dtBeliever)
                If dtBeliever.Rows.Count = 0 Then Continue For
                If AllLines Then
                    dtBeliever.Columns("Bikou1").ReadOnly = False
                    ' Only the first Believer row gets the amount; DBNull counts as 0, and 12345
                    ' becomes "12,345".
                    dtBeliever.Rows(0)("Bikou1") = CDec(IIf(IsDBNull(Line("Kingaku")), 0, Line("Kingaku"))).ToString("#,##0")
                End If
                InitWriteContactXml_No_Value_Unique_Number(writer, dtBeliever.DefaultView)
                Written.Add(HouseNo)
            Next

            writer.WriteEndElement()
            writer.WriteEndDocument()
            writer.Flush()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "筆まめデータ作成", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            writer.Close()
            objOleDbconnection.Close()
        End Try

        '筆まめ起動
        Try
            ' The launch is tried even when writing failed above. A path without "Mame" is started
            ' with no arguments; otherwise sara.xml is passed to it.
            Dim strLoad As String = OutPutObject.FudemameFileAddress().ToString
            If strLoad = "" Then
                MessageBox.Show("年賀状ソフトを起動して、[他データ形式の読込]で[C:\年賀状データ]フォルダの『sara.xml』を開いてください。", "筆まめへデータ書出し", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf InStr(strLoad, "Mame") = 0 Then
                Process.Start(strLoad)
            Else
                Process.Start(strLoad, "C:\年賀状データ" & "\sara.xml")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "筆まめ起動", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
