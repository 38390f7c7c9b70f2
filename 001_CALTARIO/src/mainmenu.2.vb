Imports System.Data.OleDb

Partial Public Class mainmenu

    ''' <summary>
    ''' Writes the XML that VariableList's Excel-template prints read from the Reports folder, with
    ''' all rows of the table each reads, before the main menu opens the screen.
    ''' </summary>
    Private Sub InitWriteXml(ByVal Screen As String)
        Dim Sara As String = IniMDB_InitialValues("SaraFileName").ToString

        Select Case Screen
            Case "VariableList.frmBelieverList", "VariableList.frmBelieverList2", "VariableList.frmOldList1", _
                 "VariableList.frmOldByHouse", "VariableList.frmHousespecificFamilybook", "frmPrintSara"
                WriteXml("BelieverPrint", "Believer", "SELECT * FROM Believer ORDER BY HouseNo", Sara)
        End Select
        Select Case Screen
            Case "VariableList.frmOldList1", "VariableList.frmOldByHouse"
                ' FirstDate, which the 月日順 sort names, is a column of the print table OldPrint only.
                WriteXml("OLDPrint", "Old", "SELECT Old.*, '' AS FirstDate FROM Old ORDER BY HouseNo, ID", Sara)
            Case "VariableList.frmHousespecificFamilybook"
                WriteXml("GenzaiPrint", "Genzai", "SELECT * FROM Genzai ORDER BY HouseNo, ID", IniMDB_InitialValues("GenzaiFileName").ToString)
            Case "VariableList.frmCalendarXls"
                ' No schedule table holds a person in charge (Tantou); the column is there, empty.
                WriteXml("PrintMainSchedule", "Schedule", "SELECT Schedule.*, Believer.Address1, Believer.Address2, '' AS Tantou " & _
                         "FROM Schedule LEFT JOIN Believer ON Schedule.HouseNo = Believer.HouseNo ORDER BY ScheDate, StartTime", Sara)
            Case "VariableList.frmIncomeStatement"
                WriteXml("PrintKamokuSetting", "MasterKoumoku", "SELECT * FROM MasterKoumoku", KOleDbCon)
        End Select
    End Sub

    ''' <summary>Writes the rows of SQLText in the database DataSource, as table TableName with its schema, to Reports\FileName.xml (as frmKeiri.InitWriteXml writes Meisai.xml).</summary>
    Private Shared Sub WriteXml(ByVal FileName As String, ByVal TableName As String, ByVal SQLText As String, ByVal DataSource As String)
        Using con As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataSource & ";"), ds As New DataSet
            Dim adapter As New OleDbDataAdapter(SQLText, con)
            adapter.Fill(ds, TableName)
            ds.WriteXml(ReportsxmlFilePath & "\" & FileName & ".xml", XmlWriteMode.WriteSchema)
        End Using
    End Sub

End Class
