Imports System.Data.OleDb

''' <summary>
''' Enters or corrects one line of the cash book (Meisai) for the account chosen in the calling
''' cash book screen. KB False opens a new line; KB True opens the line whose ID is in ID.
''' </summary>
Public Class frmMeisaiInput

    ''' <summary>The Meisai columns MeisaiValues fills, in its order.</summary>
    Friend Const MeisaiColumns As String = "MeisaiDate, DkamokuNo, CkamokuNo, SkamokuNo, DkamokuName, CkamokuName, SkoumokuName, " & _
        "Shuunyuukingaku, Shishutukingaku, Kingaku, HouseNo, Setainushi, Kouza, KouzaID, Memo1, Memo2, " & _
        "YGenkinKB, SGenkinKB, YKouzaKB, SKouzaKB, YSID, KamokuID"

    ''' <summary>
    ''' The MasterKoumoku rows; cmbKamoku is bound to this table's view and lstShuushi filters that
    ''' view, and FormInitKamoku replaces the table on each call.
    ''' </summary>
    Private dtKamoku As New DataTable

    ''' <summary>
    ''' Runs one statement on the connection, with the values bound to its ? markers in order.
    ''' Returns True on error, as RegisterSearchCreate does.
    ''' </summary>
    Friend Shared Function ExecuteCommand(ByVal Connection As OleDbConnection, ByVal SQLText As String, ByVal ParamArray Values() As Object) As Boolean
        ' OleDb binds by position, so every parameter is named "?" and Values must follow the
        ' order of the markers in SQLText.
        Dim cmd As New OleDbCommand(SQLText, Connection)
        For Each v As Object In Values
            cmd.Parameters.AddWithValue("?", v)
        Next
        Try
            Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "登録処理", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' On failure the message has been shown and True is returned; callers then exit, so
            ' the input screen stays open.
            Return True
        Finally
            Connection.Close()
            cmd.Dispose()
        End Try
        Return False
    End Function

    ''' <summary>The values of MeisaiColumns for one line of the account item row Kamoku.</summary>
    Friend Shared Function MeisaiValues(ByVal MeisaiDate As Date, ByVal Kamoku As DataRow, ByVal Income As Boolean, ByVal Kingaku As Decimal, _
                                        ByVal HouseNo As String, ByVal Setainushi As String, ByVal Kouza As String, ByVal KouzaID As Long, _
                                        ByVal Memo1 As String, ByVal Memo2 As String, ByVal Genkin As Boolean, ByVal YSID As Long) As Object()
        ' The order here must match MeisaiColumns. For example, Income True with Kingaku 5000
        ' gives Shuunyuukingaku 5000, Shishutukingaku 0 and Kingaku 5000. Only one of the four KB
        ' flags is true: with Genkin also True, only YGenkinKB is set.
        Return New Object() {MeisaiDate, Kamoku("DkamokuNo"), Kamoku("CkamokuNo"), Kamoku("SkamokuNo"), Kamoku("DkamokuName"), Kamoku("CkamokuName"), Kamoku("SkamokuName"), _
            IIf(Income, Kingaku, 0), IIf(Income, 0, Kingaku), Kingaku, HouseNo, Setainushi, Kouza, KouzaID, Memo1, Memo2, _
            Genkin And Income, Genkin And Not Income, Not Genkin And Income, Not Genkin And Not Income, YSID, Kamoku("ID")}
    End Function

    ''' <summary>Adds a Meisai line with the ID KeyID (also its display order).</summary>
    Friend Shared Function InsertMeisai(ByVal KeyID As Long, ByVal SeiriNo As Long, ByVal Values() As Object) As Boolean
        ' KeyID is bound twice, to ID and to Hyouzijun, and then SeiriNo. SetainushiKB, Zandaka
        ' and HanyouNo are literals, and one marker follows for each value, so 22 values make 25
        ' markers.
        Return ExecuteCommand(KOleDbconnection, "INSERT INTO Meisai (ID, Hyouzijun, SeiriNo, SetainushiKB, Zandaka, HanyouNo, " & MeisaiColumns & ") " & _
            "VALUES (?, ?, ?, 1, 0, 0, " & String.Join(", ", Enumerable.Repeat("?", Values.Length)) & ")", _
            New Object() {KeyID, KeyID, SeiriNo}.Concat(Values).ToArray())
    End Function

    ''' <summary>The account chosen in the calling screen's lstKouza.</summary>
    Friend Shared Function OwnerKouza(ByVal frm As Form) As ComboBox
        If frm Is Nothing Then Return Nothing
        ' The search takes in nested controls, so lstKouza may sit inside a panel; without an
        ' owner or without such a control the result is Nothing.
        Dim found() As Control = frm.Controls.Find("lstKouza", True)
        If found.Length = 0 Then Return Nothing
        Return CType(found(0), ComboBox)
    End Function

    Private Sub frmMeisaiInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "[" & SuitouKaikeiName & "]" & "明細の入力・訂正"
        SetOleDbconnection.ConnectionText("Keiri")
        ' The Keiri connection text is set before the item list is queried, and FormInit clears
        ' the fields before FormInitEdit overwrites them with the stored line.
        FormInitKamoku()
        FormInit()
        If KB = True Then FormInitEdit()
        txtMeisaiDate.Focus()
    End Sub

    Private Sub FormInitKamoku()
        Dim da As New OleDbDataAdapter("SELECT * FROM MasterKoumoku ORDER BY ID", KOleDbconnection)
        dtKamoku = New DataTable
        Try
            da.Fill(dtKamoku)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            da.Dispose()
        End Try
        cmbKamoku.DisplayMember = "SkamokuName"
        cmbKamoku.ValueMember = "ID"
        cmbKamoku.DataSource = dtKamoku.DefaultView
        ' The new table's view has no filter yet, so it is applied here; before FormInit sets
        ' lstShuushi to 0, an index of -1 makes the filter ShuushiKB=0.
        lstShuushi_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub FormInit()
        Dim cmb As ComboBox = OwnerKouza(Me.Owner)
        txtMeisaiDate.Text = Date.Now.ToShortDateString
        lstShuushi.SelectedIndex = 0
        numKingaku.Text = ""
        txtHouseNo.Text = ""
        txtSetainushi.Text = ""
        txtMemo1.Text = ""
        txtMemo2.Text = ""
        lblID.Text = ""
        ' The default of "0" keeps CLng in RegisterMeisai valid when no account is chosen in the
        ' calling screen.
        lblKouzaID.Text = "0"
        lblKouza.Text = ""
        If Not cmb Is Nothing AndAlso Not cmb.SelectedValue Is Nothing Then
            lblKouzaID.Text = cmb.SelectedValue.ToString
            lblKouza.Text = cmb.Text
        End If
    End Sub

    Private Sub FormInitEdit()
        Dim da As New OleDbDataAdapter("SELECT * FROM Meisai WHERE ID = ?", KOleDbconnection)
        Dim dt As New DataTable
        Try
            da.SelectCommand.Parameters.AddWithValue("@ID", ID)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                With dt.Rows(0)
                    lblID.Text = .Item("ID").ToString
                    txtMeisaiDate.Text = CDate(.Item("MeisaiDate")).ToShortDateString
                    ' A line with a non-zero Shishutukingaku is shown as 支出. Setting the index
                    ' first refilters the item list, so the next line picks KamokuID from the
                    ' matching side.
                    lstShuushi.SelectedIndex = IIf(Val(.Item("Shishutukingaku").ToString) <> 0, 1, 0)
                    cmbKamoku.SelectedValue = .Item("KamokuID")
                    numKingaku.Text = .Item("Kingaku").ToString
                    txtHouseNo.Text = .Item("HouseNo").ToString
                    txtSetainushi.Text = .Item("Setainushi").ToString
                    txtMemo1.Text = .Item("Memo1").ToString
                    txtMemo2.Text = .Item("Memo2").ToString
                    ' An edited line keeps its stored account rather than the one now chosen in
                    ' the calling screen.
                    lblKouzaID.Text = .Item("KouzaID").ToString
                    lblKouza.Text = .Item("Kouza").ToString
                End With
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            da.Dispose()
        End Try
    End Sub

    Private Sub lstShuushi_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstShuushi.SelectedIndexChanged
        ' ShuushiKB 1 is 収入 and 2 is 支出.
        dtKamoku.DefaultView.RowFilter = "ShuushiKB=" & (lstShuushi.SelectedIndex + 1).ToString
    End Sub

    Private Sub RegisterMeisai()
        Dim Kamoku As DataRow
        Dim Values() As Object
        Dim KeyID As Long

        If Not IsDate(txtMeisaiDate.Text) OrElse Not IsNumeric(numKingaku.Text) OrElse cmbKamoku.SelectedItem Is Nothing Then
            MessageBox.Show("日付・科目・金額を入力して下さい。", "入力確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Kamoku = CType(cmbKamoku.SelectedItem, DataRowView).Row
        ' Index 0 is 収入; Genkin is always True and YSID 0 from this screen, so the line is flagged
        ' YGenkinKB or SGenkinKB.
        Values = MeisaiValues(CDate(txtMeisaiDate.Text), Kamoku, lstShuushi.SelectedIndex = 0, CDec(numKingaku.Text), txtHouseNo.Text, txtSetainushi.Text, _
                              lblKouza.Text, CLng(lblKouzaID.Text), txtMemo1.Text, txtMemo2.Text, True, 0)
        If lblID.Text = "" Then
            KeyID = CommandDataSet.FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM Meisai;", "Meisai", "")
            ' A KeyID of 0 stops the save and leaves the screen open.
            If KeyID = 0 Then Exit Sub
            ' SeiriNo comes from the same helper, run on Max(SeiriNo).
            If InsertMeisai(KeyID, CommandDataSet.FormInitRMaxID("SELECT Max(SeiriNo) AS TotalCount FROM Meisai;", "Meisai", ""), Values) Then Exit Sub
        Else
            ' Putting "=?" before every comma turns "MeisaiDate, DkamokuNo" into "MeisaiDate=?,
            ' DkamokuNo"; the trailing "=?" covers KamokuID, and the line's ID is bound last, for
            ' WHERE.
            If ExecuteCommand(KOleDbconnection, "UPDATE Meisai SET " & MeisaiColumns.Replace(",", "=?,") & "=? WHERE ID=?", _
                              Values.Concat(New Object() {CLng(lblID.Text)}).ToArray()) Then Exit Sub
        End If
        ' Reached only when the insert or update succeeded.
        Me.Close()
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        RegisterMeisai()
    End Sub

    Private Sub btnKamoku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKamoku.Click
        ' frmKamokuSettingEdit opens the item in MKamokuID when called from here, and MKamokuKB
        ' says whether it is an existing item.
        FormName = "frmMeisaiInput"
        FormName2 = "frmMeisaiInput"
        ' MKamokuKB is True only when an item is selected; MKamokuID is 0 otherwise.
        MKamokuKB = Not cmbKamoku.SelectedValue Is Nothing
        MKamokuID = IIf(MKamokuKB, cmbKamoku.SelectedValue, 0)
        Dim frm As Form = mainmenu.NewScreen("frmKamokuSettingEdit")
        ' NewScreen can return Nothing, in which case the item screen is not shown.
        If frm Is Nothing Then Exit Sub
        frm.ShowDialog(Me)
        frm.Dispose()
        ' Reloads the items so that a new or changed one appears; the filter follows the current
        ' 収入/支出 choice.
        FormInitKamoku()
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

End Class
