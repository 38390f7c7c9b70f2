Imports System.Data.OleDb

''' <summary>
''' The schedule of one day (LabelDate, set by the weekly view): its ScheduleInputDate entries,
''' added, corrected and deleted here; trips over several days go to frmScheduleTravelEdit.
''' </summary>
Public Class frmScheduleEdit

    ''' <summary>
    ''' Midnight of the day on show, fixed at Load; it is the lower bound of the day's query and the
    ''' ScheDate written into every new entry.
    ''' </summary>
    Private ScheDate As Date

    Private Sub frmScheduleEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When LabelDate does not read as a date, today's date is shown instead.
        ScheDate = IIf(IsDate(LabelDate), LabelDate, Date.Today)
        ' Dropping the time part keeps the day range in FormInitDataSet starting at 00:00, so a
        ' LabelDate carrying 14:30 still lists the whole day.
        ScheDate = ScheDate.Date
        lblDate.Text = ScheDate.ToLongDateString
        FormInit()
        FormInitDataSet()
    End Sub

    ''' <summary>
    ''' An empty lblID is what tells btnRegister_Click to insert rather than update, so clearing it
    ''' here also returns the button caption to 登録.
    ''' </summary>
    Private Sub FormInit()
        lblID.Text = ""
        txtStartTime.Text = ""
        txtEndTime.Text = ""
        txtNaiyou.Text = ""
        txtBasho.Text = ""
        txtMemo.Text = ""
        btnRegister.Text = "登録"
    End Sub

    Private Sub FormInitDataSet()
        ' The half-open range from ScheDate up to the next midnight catches entries stored with a
        ' time of day; OleDb binds the two ? markers by position, so the order of the
        ' Parameters.Add calls below must match them.
        Dim da As New OleDbDataAdapter("SELECT ID, StartTime, EndTime, Naiyou, Basyo, Memo1 FROM ScheduleInputDate WHERE ScheDate >= ? AND ScheDate < ? ORDER BY StartTime, ID", objOleDbconnection)
        Dim dt As New DataTable
        Try
            da.SelectCommand.Parameters.Add("@ScheDate1", OleDbType.Date).Value = ScheDate
            da.SelectCommand.Parameters.Add("@ScheDate2", OleDbType.Date).Value = ScheDate.AddDays(1)
            ' On a failure the message is shown and the table, empty or partly filled, is still
            ' bound to the grid.
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            da.Dispose()
        End Try
        dgSchedule.DataSource = dt
    End Sub

    ''' <summary>
    ''' Loading a row puts its ID into lblID, which switches btnRegister_Click to UPDATE and its
    ''' caption to 上書き.
    ''' </summary>
    Private Sub dgSchedule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSchedule.Click
        If dgSchedule.CurrentRow Is Nothing Then Exit Sub
        With dgSchedule.CurrentRow
            ' A DBNull cell gives "" through ToString, so empty columns clear their boxes.
            lblID.Text = .Cells("ID").Value.ToString
            txtStartTime.Text = .Cells("StartTime").Value.ToString
            txtEndTime.Text = .Cells("EndTime").Value.ToString
            txtNaiyou.Text = .Cells("Naiyou").Value.ToString
            txtBasho.Text = .Cells("Basyo").Value.ToString
            txtMemo.Text = .Cells("Memo1").Value.ToString
        End With
        btnRegister.Text = "上書き"
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        FormInit()
        txtStartTime.Focus()
    End Sub

    ''' <summary>
    ''' Only the content box is required. Values go to the ? markers by position, so each list must
    ''' follow its SQL. A True result from ExecuteCommand leaves the boxes filled and the list
    ''' unreloaded.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        If txtNaiyou.Text = "" Then
            MessageBox.Show("内容を入力して下さい。", "登録", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If lblID.Text = "" Then
            ' The next ID comes from FormInitRMaxID over Max(ID). HouseNo is fixed at '0', and
            ' HouseName and Kaimyou are left empty.
            If frmMeisaiInput.ExecuteCommand(objOleDbconnection, "INSERT INTO ScheduleInputDate (ID, ScheDate, StartTime, EndTime, Naiyou, HouseNo, HouseName, Kaimyou, Basyo, Memo1, GoogleUpdate) " & _
                    "VALUES (?, ?, ?, ?, ?, '0', '', '', ?, ?, ?)", _
                    FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM ScheduleInputDate;", "ScheduleInputDate", ""), ScheDate, _
                    txtStartTime.Text, txtEndTime.Text, txtNaiyou.Text, txtBasho.Text, txtMemo.Text, True) Then Exit Sub
        Else
            ' ScheDate is not in the SET list, so a corrected entry stays on its day. GoogleUpdate
            ' is set True on both insert and update.
            If frmMeisaiInput.ExecuteCommand(objOleDbconnection, "UPDATE ScheduleInputDate SET StartTime=?, EndTime=?, Naiyou=?, Basyo=?, Memo1=?, GoogleUpdate=? WHERE ID=?", _
                    txtStartTime.Text, txtEndTime.Text, txtNaiyou.Text, txtBasho.Text, txtMemo.Text, True, CLng(lblID.Text)) Then Exit Sub
        End If
        ' Clearing before reloading puts the form back in insert mode and shows the list in its
        ' new order.
        FormInit()
        FormInitDataSet()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lblID.Text = "" Then Exit Sub
        ' Only an explicit Yes goes on to delete; the prompt repeats the content so the user sees
        ' which entry it is.
        If MessageBox.Show("内容： " & txtNaiyou.Text & ERRORMSG.InitErrorMsg(16), "削除処理", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        If frmMeisaiInput.ExecuteCommand(objOleDbconnection, "DELETE FROM ScheduleInputDate WHERE ID=?", CLng(lblID.Text)) Then Exit Sub
        FormInit()
        FormInitDataSet()
    End Sub

    Private Sub btnTravel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTravel.Click
        ' KB is set False before the travel screen is made by mainmenu.NewScreen; a Nothing result
        ' opens no dialog.
        KB = False
        Dim frm As Form = mainmenu.NewScreen("frmScheduleTravelEdit")
        If frm Is Nothing Then Exit Sub
        frm.ShowDialog(Me)
        frm.Dispose()
        ' The day's list is read again once the travel dialog has closed.
        FormInitDataSet()
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

End Class
