Imports System.Data.OleDb

''' <summary>
''' One household: the Believer record for the house number in ID, with its deceased (Old),
''' living (Genzai) members and monthly visits (GakkiMeisai). Sub Main opens it when a house
''' number is given on the command line. The editors open in their "frmBelcho2" mode: FormName2
''' names this form, UpdateKB picks new or edit, and SearchMstNo holds the record's ID.
''' </summary>
Public Class frmBelcho2

    Private Sub frmBelcho2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window title is the configured "CultType" value from the initial-values settings
        ' with 別情報 appended, so the caption follows that setting rather than being fixed.
        Me.Text = IniBeliever_InitialValues("CultType").ToString & "別情報"
        FormInitDataSet()
    End Sub

    '******************************************************
    '　概要：世帯・過去帳・現在帳・月参りの表示
    '******************************************************
    Private Sub FormInitDataSet()
        Dim dt As DataTable

        ' The connection setup runs before any query. Genzai rows are then read through
        ' GOleDbconnection, FileLink rows through FOleDbconnection, and the Believer, Old and
        ' GakkiMeisai tables through objOleDbconnection.
        SetOleDbconnection.ConnectionText("")
        SetOleDbconnection.ConnectionText("Genzai")
        SetOleDbconnection.ConnectionText("FileLink")

        ' The labels are blanked first because this routine runs again after every editor closes.
        ' A house number with no Believer row then shows empty fields instead of the previous
        ' values.
        lblHouseNo.Text = ID.ToString
        lblSetainushi.Text = ""
        lblAddress.Text = ""
        lblTelephone.Text = ""
        dt = FillTable("SELECT * FROM Believer WHERE HouseNo = ?", objOleDbconnection)
        ' Only the first matching Believer row is shown. Its family name and given name are joined
        ' with a full-width space.
        If dt.DefaultView.Count <> 0 Then
            lblSetainushi.Text = dt.DefaultView(0)("FamilyName").ToString & "　" & dt.DefaultView(0)("Name").ToString
            lblAddress.Text = dt.DefaultView(0)("Address1").ToString & dt.DefaultView(0)("Address2").ToString
            lblTelephone.Text = dt.DefaultView(0)("Telephone").ToString
        End If

        ' All four grids are rebound on every refresh. Each query carries exactly one placeholder,
        ' which FillTable fills with the house number.
        dgOld.DataSource = FillTable("SELECT ID, BuddhistName, DeathDate, Zokugara, DeathAge FROM Old WHERE HouseNo = ? ORDER BY DeathDate", objOleDbconnection)
        dgGenzai.DataSource = FillTable("SELECT ID, FamilyName, Name, Zokugara, BirthDay FROM Genzai WHERE HouseNo = ? ORDER BY ID", GOleDbconnection)
        dgGakki.DataSource = FillTable("SELECT ID, Tantou, DayNo, HourNo, MinuteNo, Memo1 FROM GakkiMeisai WHERE HouseNo = ? ORDER BY ID", objOleDbconnection)
        dgFileLink.DataSource = FillTable("SELECT ID, LinkDate, Title, FileName FROM FileLink WHERE HouseNo = ? ORDER BY ID", FOleDbconnection)
    End Sub

    Private Function FillTable(ByVal SelectText As String, ByVal Connection As OleDbConnection) As DataTable
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Try
            da.SelectCommand = New OleDbCommand(SelectText, Connection)
            da.SelectCommand.Parameters.Add("@HouseNo", OleDbType.Integer).Value = ID
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Only the adapter is disposed here. The connection passed in stays with its caller.
            da.Dispose()
        End Try
        Return dt
    End Function

    '******************************************************
    '　概要：各詳細画面を「frmBelcho2」として開く
    '******************************************************
    Private Function SetEditMode(ByVal grid As DataGridView, ByVal Edit As Boolean) As Boolean
        ' When editing, the grid's current row supplies the record ID. With no current row this
        ' returns False and the caller opens nothing. For a new record it always returns True and
        ' leaves SearchMstNo as it was.
        If Edit Then
            If grid.CurrentRow Is Nothing Then Return False
            ' The "ID" cell is always present, because every grid query selects ID.
            SearchMstNo = grid.CurrentRow.Cells("ID").Value
        End If
        FormName = "frmBelcho2"
        FormName2 = "frmBelcho2"
        UpdateKB = Edit
        Return True
    End Function

    ''' <summary>
    ''' Shows the editor modally, disposes it, then reloads every grid so saved changes appear. If
    ''' NewScreen returned Nothing, nothing opens and no reload happens.
    ''' </summary>
    Private Sub ShowEdit(ByVal frm As Form)
        If frm Is Nothing Then Exit Sub
        frm.ShowDialog(Me)
        frm.Dispose()
        FormInitDataSet()
    End Sub

    Private Sub btnBelcho3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBelcho3.Click
        FormName = "frmBelcho2"
        FormName2 = "frmBelcho2"
        ' Unlike the other editors, this sets KB rather than UpdateKB and does not touch
        ' SearchMstNo.
        KB = True
        ShowEdit(mainmenu.NewScreen("frmBelcho3"))
    End Sub

    Private Sub btnOldNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOldNew.Click
        If SetEditMode(dgOld, False) Then ShowEdit(mainmenu.NewScreen("frmOldEdit"))
    End Sub

    Private Sub btnOldEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOldEdit.Click, dgOld.DoubleClick
        If SetEditMode(dgOld, True) Then ShowEdit(mainmenu.NewScreen("frmOldEdit"))
    End Sub

    Private Sub btnGenzaiNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenzaiNew.Click
        If SetEditMode(dgGenzai, False) Then ShowEdit(mainmenu.NewScreen("frmGenzaiEdit"))
    End Sub

    Private Sub btnGenzaiEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenzaiEdit.Click, dgGenzai.DoubleClick
        If SetEditMode(dgGenzai, True) Then ShowEdit(mainmenu.NewScreen("frmGenzaiEdit"))
    End Sub

    Private Sub btnGakkiNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGakkiNew.Click
        ' The result can be ignored here, because a call with Edit False always returns True.
        SetEditMode(dgGakki, False)
        Dim frm As Form = mainmenu.NewScreen("frmGakkiEdit")
        If frm Is Nothing Then Exit Sub
        ' frmGakkiEdit keeps the household head set here when FormName is frmBelcho2.
        frm.Controls.Find("txtHouseNo", True)(0).Text = ID.ToString
        frm.Controls.Find("txtSetainushi", True)(0).Text = lblSetainushi.Text
        ShowEdit(frm)
    End Sub

    Private Sub btnGakkiEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGakkiEdit.Click, dgGakki.DoubleClick
        If SetEditMode(dgGakki, True) Then ShowEdit(mainmenu.NewScreen("frmGakkiEdit"))
    End Sub

    Private Sub btnFileLinkNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileLinkNew.Click
        ' As with the monthly visits, the new-mode call cannot fail, so its result is not checked.
        SetEditMode(dgFileLink, False)
        Dim frm As Form = mainmenu.NewScreen("frmFileLinkEdit")
        If frm Is Nothing Then Exit Sub
        ' frmFileLinkEdit keeps the household set here when FormName is frmBelcho2.
        frm.Controls.Find("txtHouseNo", True)(0).Text = ID.ToString
        frm.Controls.Find("txtHousehold", True)(0).Text = lblSetainushi.Text
        ShowEdit(frm)
    End Sub

    Private Sub btnFileLinkEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileLinkEdit.Click, dgFileLink.DoubleClick
        If SetEditMode(dgFileLink, True) Then ShowEdit(mainmenu.NewScreen("frmFileLinkEdit"))
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The household's lists (家別過去帳, 檀家カルテ), as the main menu's 一覧(家別) opens them; ID stays this household.
        PrintfromFG = "IebetuIchiran"
        ' Both print settings are assigned before the selection form is created, so it can read
        ' them as soon as it is built.
        PrintfromFormName = "frmBelcho2"
        ShowEdit(mainmenu.NewScreen("frmPrintSelect"))
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        ' Closing only ends this household view. The shared mode values set above keep their last
        ' assignments.
        Me.Close()
    End Sub

End Class
