Imports System.Data.OleDb

''' <summary>
''' Death-date input: the year (Western), month and day, starting from the Owner* values the
''' caller keeps, with the era year from MasterYear. 決定 writes the date back into the caller's
''' txtSeireki, txtMonth, txtDay and txtJapanYear.
''' </summary>
Public Class frmSearchYear

    Private Sub frmSearchYear_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblJapanYear.Text = OwnerJapanYear
        txtSeireki.Text = OwnerSeireki
        txtMonth.Text = OwnerMonth
        txtDay.Text = OwnerDay
    End Sub

    Private Sub txtDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSeireki.TextChanged, txtMonth.TextChanged, txtDay.TextChanged
        If IsDate(txtSeireki.Text & "/" & txtMonth.Text & "/" & txtDay.Text) Then
            lblJapanYear.Text = JapanYear(CDate(txtSeireki.Text & "/" & txtMonth.Text & "/" & txtDay.Text))
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If Not IsDate(txtSeireki.Text & "/" & txtMonth.Text & "/" & txtDay.Text) Then
            MessageBox.Show("日付が正しくありません。", "命日入力", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtSeireki.Focus()
            Exit Sub
        End If

        OwnerSeireki = CInt(txtSeireki.Text).ToString
        OwnerMonth = CInt(txtMonth.Text).ToString
        OwnerDay = CInt(txtDay.Text).ToString
        OwnerJapanYear = lblJapanYear.Text

        frmSearchMaster.SetCallerText(Owner, "txtSeireki", OwnerSeireki)
        frmSearchMaster.SetCallerText(Owner, "txtMonth", OwnerMonth)
        frmSearchMaster.SetCallerText(Owner, "txtDay", OwnerDay)
        frmSearchMaster.SetCallerText(Owner, "txtJapanYear", OwnerJapanYear)

        Me.Close()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>The era year of the date in kanji, as MasterYear names it for its year.</summary>
    Private Function JapanYear(ByVal dtDate As Date) As String

        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataTable As New DataTable("MasterYear")
        Dim strName As String = ""

        Try
            objDataAdapter = New OleDbDataAdapter("SELECT Name FROM MasterYear WHERE Code = ?", _
                New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("MasterYearAnniversary") & ";"))
            objDataAdapter.SelectCommand.Parameters.AddWithValue("Code", dtDate.Year)
            objDataAdapter.Fill(objDataTable)
            If objDataTable.Rows.Count <> 0 Then strName = objDataTable.Rows(0)("Name").ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message, "命日入力", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The years that two eras share take the era of the day.
        Return clsConversionJapaneseCalendar.Convert_To_NewEra(dtDate, strName, True)

    End Function

End Class
