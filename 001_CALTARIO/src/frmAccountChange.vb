' Records a transfer between two accounts. On load it fills two account combo boxes from
' MasterKouza. After checks and a Yes/No/Cancel prompt, it writes two Meisai rows: an outgoing one
' for the first account and an incoming one for the second. FormInit runs at load and calls
' forminitKouzakB to bind the combos, and ErrorChecked must pass before RegisterMeisaiEdit runs.
' The register button and the form's Closing handler share that prompt, and the Shared EditLineFlg
' lets the button close the form without the Closing handler asking a second time.
Option Strict Off
Option Explicit On
Imports System
Imports C1.Win.C1TrueDBGrid
Imports System.data.OleDb
Public Class frmAccountChange
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The register button sets this to True just before it closes the form, so the Closing handler
    ''' skips its own validation and prompt. The Closing handler resets it to False on every close
    ''' that goes ahead. Being Shared, it is one value for all instances of the form.
    ''' </summary>
    Private Shared EditLineFlg As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''****************************************************************************************
    ''処理概要: 初期処理
    '' 1.初期化処理
    ''   フォーム内のコントロールを初期表示状態にする
    ''****************************************************************************************
    Private Sub txtMeisaiDate_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMeisaiDate.KeyPress
        ' Chr(13) is the Enter key. Marking it handled keeps it from reaching the control, and
        ' focus moves on to the source account. The next three handlers chain the same way: date,
        ' source account, amount, destination account, memo.
        If eventArgs.KeyChar = Chr(13) Then
            eventArgs.Handled = True
            cmbKouza1.Focus()
        End If
    End Sub
    Private Sub cmbKouza1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmbKouza1.KeyPress
        If eventArgs.KeyChar = Chr(13) Then
            eventArgs.Handled = True
            numKingaku.Focus()
        End If
    End Sub
    Private Sub numKingaku_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles numKingaku.KeyPress
        If eventArgs.KeyChar = Chr(13) Then
            eventArgs.Handled = True
            cmbKouza2.Focus()
        End If
    End Sub
    Private Sub cmbKouza2_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmbKouza2.KeyPress
        If eventArgs.KeyChar = Chr(13) Then
            eventArgs.Handled = True
            txtMemo1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Resets the entry fields to today's date, a zero amount and an empty memo, then rebinds both
    ''' account lists from the master table.
    ''' </summary>
    Private Sub FormInit()
        numKingaku.Value = 0
        txtMeisaiDate.Text = System.DateTime.Now.ToShortDateString
        txtMemo1.Text = ""
        cmbKouza1.Items.Clear()
        cmbKouza2.Items.Clear()
        '口座データグリッドコンボデータセット
        Call forminitKouzakB()

        ' This comes after the binding because setting cmbKouza1's data source can raise
        ' SelectedIndexChanged, which moves focus to the amount box. This line puts the cursor
        ' back in the date field.
        txtMeisaiDate.Focus()

    End Sub
    ''' <summary>
    ''' Reads every MasterKouza row in ID order. It binds each combo to its own list of clsRyakushou
    ''' items, shown by RyakushouName, with RyakushouId as SelectedValue. RegisterMeisaiEdit later
    ''' writes that value as KouzaID.
    ''' </summary>
    Private Sub forminitKouzakB()
        Dim MsDataAdapter As New OleDbDataAdapter
        Dim MsDataSet As New DataSet
        Dim MsOleDbSelectCmd As OleDbCommand
        Dim Os As ArrayList()
        Dim strRyx As clsRyakushou
        Dim i As Long
        Try

            MsOleDbSelectCmd = New OleDbCommand("SELECT MasterKouza.* FROM MasterKouza ORDER BY MasterKouza.ID;", KOleDbconnection)
            MsDataAdapter.SelectCommand = MsOleDbSelectCmd

            MsDataAdapter.Fill(MsDataSet, "MasterKouza")

            ' The two combos get two separate lists holding separate item objects. Binding both
            ' combos to one list would make them share a position in the form's binding context,
            ' so choosing a source account would also change the destination.
            ReDim Os(1)
            Os(0) = New ArrayList
            Os(1) = New ArrayList
            For i = 0 To MsDataSet.Tables("MasterKouza").DefaultView.Count - 1
                strRyx = New clsRyakushou(MsDataSet.Tables("MasterKouza").DefaultView(i).Item("Ryakushou").ToString, CInt(MsDataSet.Tables("MasterKouza").DefaultView(i).Item("ID")))
                Os(0).Add(strRyx)
                strRyx = Nothing
                strRyx = New clsRyakushou(MsDataSet.Tables("MasterKouza").DefaultView(i).Item("Ryakushou").ToString, CInt(MsDataSet.Tables("MasterKouza").DefaultView(i).Item("ID")))
                Os(1).Add(strRyx)
                strRyx = Nothing
            Next i
            With cmbKouza1
                .DisplayMember = "RyakushouName"
                .ValueMember = "RyakushouId"
                .DataSource = Os(0)
                ' Preselects the first account. With an empty MasterKouza, setting index 0 raises
                ' ArgumentOutOfRangeException, which the Catch below reports.
                .SelectedIndex = 0
            End With
            With cmbKouza2
                .DisplayMember = "RyakushouName"
                .ValueMember = "RyakushouId"
                .DataSource = Os(1)
                .SelectedIndex = 0
            End With
        Catch myException As Exception
            ' Any failure, including an empty account table, is only shown in a message box. The
            ' form stays open with whatever the combos hold.
            System.Windows.Forms.MessageBox.Show(myException.Message, "現金／銀行", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The shared KOleDbconnection is closed here after both success and failure.
            If Not KOleDbconnection Is Nothing Then
                KOleDbconnection.Close()
            End If
            MsOleDbSelectCmd.Dispose()
            MsDataAdapter.Dispose()
            MsDataSet.Dispose()
        End Try
    End Sub
    Private Sub btnBikou1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBikou1.Click
        ' Sets the shared search values before ShowDialog. MSummary is cleared only after the
        ' modal dialog returns, so it is True just while the dialog is open.
        SearchMstName = "Summary"
        SearchMstNo = 1
        MSummary = True
        BikouFormID = 15
        BikouNo = 1
        Dim objForm As New frmSearchMaster

        FormName = "frmAccountChange"
        objForm.ShowDialog(Me)
        objForm.Dispose()
        MSummary = False
    End Sub
    ''' <summary>
    ''' Writes the transfer as two Meisai rows. First it loads the account subject codes from
    ''' MasterKoumoku: SkamokuNo 88 goes to index 0 and feeds the destination row, and 99 goes to
    ''' index 1 and feeds the source row. Then it inserts the source row, and then the destination
    ''' row unless the first step ends the method.
    ''' </summary>
    Private Sub RegisterMeisaiEdit()
        Dim MsDataAdapter As OleDbDataAdapter
        Dim MsDataSet As New DataSet
        Dim i As Integer
        Dim KeyID As Long = 0
        Dim strCmd As String
        Dim strSQL As String
        ' New String(1) gives two slots, 0 and 1. Index 0 holds the SkamokuNo 88 subject and index
        ' 1 the 99 subject.
        Dim Dbcd() As String = New String(1) {}
        Dim Ckcd() As String = New String(1) {}
        Dim Sbcd() As String = New String(1) {}
        Dim Dbnm() As String = New String(1) {}
        Dim Cknm() As String = New String(1) {}
        Dim Sbnm() As String = New String(1) {}
        Dim KmID() As String = New String(1) {}

        i = 0
        ' Every slot starts as an empty string. A missing 88 or 99 subject then turns into 0 codes
        ' and empty names in the INSERTs rather than Nothing.
        For i = 0 To 1
            Dbcd(i) = ""
            Ckcd(i) = ""
            Sbcd(i) = ""
            Dbnm(i) = ""
            Cknm(i) = ""
            Sbnm(i) = ""
            KmID(i) = ""
        Next i


        Try
            '科目マスタから「口座」の科目内容をセット
            MsDataAdapter = New OleDbDataAdapter("SELECT * FROM MasterKoumoku WHERE SkamokuNo=88 OR SkamokuNo=99 ORDER BY SkamokuNo", KOleDbconnection)
            MsDataAdapter.Fill(MsDataSet, "MasterKoumoku")
            ' If neither 88 nor 99 exists, the method stops before any row is written. If only one
            ' exists, the other side still gets a row with zero codes and empty names.
            If MsDataSet.Tables("MasterKoumoku").DefaultView.Count = 0 Then
                System.Windows.Forms.MessageBox.Show("口座の科目が存在しません。科目マスタにて確認して下さい。", "口座チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            i = 0
            Dim s As String
            For i = 0 To MsDataSet.Tables("MasterKoumoku").DefaultView.Count - 1
                ' SkamokuNo is compared as text, so only the exact strings 88 and 99 fill a slot.
                s = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("SkamokuNo").ToString
                If s = "88" Then
                    KmID(0) = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("ID").ToString
                    Dbcd(0) = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("DkamokuNo").ToString
                    Ckcd(0) = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("CkamokuNo").ToString
                    Sbcd(0) = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("SkamokuNo").ToString
                    Dbnm(0) = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("DkamokuName").ToString
                    Cknm(0) = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("CkamokuName").ToString
                    Sbnm(0) = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("SkamokuName").ToString
                ElseIf s = "99" Then
                    KmID(1) = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("ID").ToString
                    Dbcd(1) = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("DkamokuNo").ToString
                    Ckcd(1) = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("CkamokuNo").ToString
                    Sbcd(1) = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("SkamokuNo").ToString
                    Dbnm(1) = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("DkamokuName").ToString
                    Cknm(1) = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("CkamokuName").ToString
                    Sbnm(1) = MsDataSet.Tables("MasterKoumoku").DefaultView(i).Item("SkamokuName").ToString
                End If
            Next i
        Catch myException As Exception
            ' A failed subject read returns without inserting anything.
            System.Windows.Forms.MessageBox.Show(myException.Message, "口座チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            If Not KOleDbconnection Is Nothing Then
                KOleDbconnection.Close()
            End If
            MsDataAdapter.Dispose()
            MsDataSet.Dispose()
        End Try


        strCmd = "SELECT * FROM Meisai"

        Try
            ' A zero result stops the method without writing. Otherwise the returned value is used
            ' both as the row's ID and as Hyouzijun.
            KeyID = CommandDataSet.FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM Meisai;", "Meisai", "")
            If KeyID = 0 Then Exit Sub

            ' Source-account row. Example: moving 5000 out of account A gives Shuunyuukingaku 0,
            ' Shishutukingaku 5000, Kingaku 5000, Kouza 'A', YKouzaKB 0 and SKouzaKB 1, with the
            ' 99 subject codes and KamokuID. Empty codes become 0, and quotes in names and memo
            ' are doubled so the SQL text stays valid. An empty date becomes Null, a filled one
            ' becomes a # date literal, and a missing amount becomes 0.
            strSQL = "INSERT INTO Meisai(" & _
                      "ID, " & _
                      "MeisaiDate, " & _
                      "DkamokuNo, " & _
                      "CkamokuNo, " & _
                      "SkamokuNo, " & _
                       "DkamokuName, " & _
                       "CkamokuName, " & _
                       "SkoumokuName, " & _
                      "Shuunyuukingaku, " & _
                      "Shishutukingaku, " & _
                      "Kingaku, " & _
                      "Zandaka, " & _
                      "HouseNo, " & _
                      "Setainushi, " & _
                        "Hyouzijun, " & _
                      "Kouza, " & _
                      "HanyouNo, " & _
                       "Memo1, " & _
                        "Memo2, " & _
                      "YGenkinKB, " & _
                      "SGenkinKB, " & _
                     "YKouzaKB, " & _
                      "SKouzaKB, " & _
                       "KouzaID, " & _
                        "YSID, " & _
                       "SetainushiKB, " & _
                       "SeiriNo, " & _
                   "KamokuID" & _
                       ") " & _
                       "VALUES (" & KeyID & ", " & _
                       If(txtMeisaiDate.Text = "", "Null", "#" & CDate(txtMeisaiDate.Text) & "#") & ", " & _
                       IIf(Dbcd(1) = "", 0, Dbcd(1)).ToString & ", " & _
                       IIf(Ckcd(1) = "", 0, Ckcd(1)).ToString & ", " & _
                       IIf(Sbcd(1) = "", 0, Sbcd(1)).ToString & ", " & _
                       "'" & Replace(Dbnm(1), "'", "''") & "', " & _
                       "'" & Replace(Cknm(1), "'", "''") & "', " & _
                       "'" & Replace(Sbnm(1), "'", "''") & "', 0" & ", " & _
                       IIf(numKingaku.Value Is Nothing, 0, numKingaku.Value).ToString & ", " & _
                        IIf(numKingaku.Value Is Nothing, 0, numKingaku.Value).ToString & ", 0, 0, '', " & _
                       KeyID & ", " & _
                       "'" & Replace(cmbKouza1.Text, "'", "''") & "', " & _
                       "0, '" & Replace(txtMemo1.Text, "'", "''") & "', '', " & _
                       "0" & ", " & _
                          "0" & ", " & _
                       "0" & ", " & _
                       "1, " & _
                       IIf(cmbKouza1.SelectedValue Is Nothing, 0, CInt(cmbKouza1.SelectedValue)).ToString & ", " & _
                       "0, 0, " & _
                   "0, " & _
                   IIf(KmID(1) = "", 0, KmID(1)).ToString & _
                       ");"


            ' When RegisterSearchCreate returns True the method returns here, so the destination
            ' row is not written.
            If CommandDataSet.RegisterSearchCreate(strSQL, strCmd, "Meisai", "") = True Then
                Exit Sub
            End If
        Catch myException As Exception
            ' Any failure while building or running the first insert is shown as a warning, and
            ' the destination row is then skipped.
            System.Windows.Forms.MessageBox.Show(myException.Message, "移動元口座の新規登録", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        Try
            ' Queried again after the first insert, so the value reflects the source row just
            ' added.
            KeyID = CommandDataSet.FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM Meisai;", "Meisai", "")
            ' Destination-account row, the mirror of the first. The amount goes to Shuunyuukingaku
            ' with Shishutukingaku 0. YKouzaKB is 1 and SKouzaKB is 0. The row uses the 88 subject
            ' codes, cmbKouza2's text and its RyakushouId.
            strSQL = "INSERT INTO Meisai(" & _
                      "ID, " & _
                      "MeisaiDate, " & _
                      "DkamokuNo, " & _
                      "CkamokuNo, " & _
                      "SkamokuNo, " & _
                       "DkamokuName, " & _
                       "CkamokuName, " & _
                       "SkoumokuName, " & _
                      "Shuunyuukingaku, " & _
                      "Shishutukingaku, " & _
                      "Kingaku, " & _
                      "Zandaka, " & _
                      "HouseNo, " & _
                      "Setainushi, " & _
                        "Hyouzijun, " & _
                      "Kouza, " & _
                      "HanyouNo, " & _
                       "Memo1, " & _
                      "Memo2, " & _
                      "YGenkinKB, " & _
                      "SGenkinKB, " & _
                     "YKouzaKB, " & _
                      "SKouzaKB, " & _
                       "KouzaID, " & _
                        "YSID, " & _
                       "SetainushiKB, " & _
                       "SeiriNo, " & _
                   "KamokuID" & _
                       ") " & _
                       "VALUES (" & KeyID & ", " & _
                       If(txtMeisaiDate.Text = "", "Null", "#" & CDate(txtMeisaiDate.Text) & "#") & ", " & _
                       IIf(Dbcd(0) = "", 0, Dbcd(0)).ToString & ", " & _
                       IIf(Ckcd(0) = "", 0, Ckcd(0)).ToString & ", " & _
                       IIf(Sbcd(0) = "", 0, Sbcd(0)).ToString & ", " & _
                       "'" & Replace(Dbnm(0), "'", "''") & "', " & _
                       "'" & Replace(Cknm(0), "'", "''") & "', " & _
                       "'" & Replace(Sbnm(0), "'", "''") & "', " & _
                         IIf(numKingaku.Value Is Nothing, 0, numKingaku.Value).ToString & ", 0" & _
                       ", " & _
                        IIf(numKingaku.Value Is Nothing, 0, numKingaku.Value).ToString & ", 0, 0, '', " & _
                       KeyID & ", " & _
                       "'" & Replace(cmbKouza2.Text, "'", "''") & "', " & _
                       "0, '" & Replace(txtMemo1.Text, "'", "''") & "', '', " & _
                       "0" & ", " & _
                          "0" & ", " & _
                    "1" & ", " & _
                      "0" & ", " & _
                       IIf(cmbKouza2.SelectedValue Is Nothing, 0, CInt(cmbKouza2.SelectedValue)).ToString & ", " & _
                       "0, 0, " & _
                   "0, " & _
                   IIf(KmID(0) = "", 0, KmID(0)).ToString & _
                       ");"


            If CommandDataSet.RegisterSearchCreate(strSQL, strCmd, "Meisai", "") = True Then Exit Sub
        Catch myException As Exception
            System.Windows.Forms.MessageBox.Show(myException.Message, "移動先口座の新規登録", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    '*************************************************************************************
    '処理概要: エラーチェック処理
    '戻り値　　　:　エラー有り　　True
    '               エラー無し　　False
    '*************************************************************************************
    Private Function ErrorChecked() As Boolean
        ' Checks run in screen order and stop at the first failure, which shows a message and
        ' takes focus. The nested Else blocks mean later checks run only when earlier ones pass,
        ' even where no Exit Function follows.
        ErrorChecked = False
        '日付チェック
        If txtMeisaiDate.Text <> "" Then
            ' An empty date is allowed and is saved as Null. Only non-empty text must parse as a
            ' date.
            If Not IsDate(txtMeisaiDate.Text) Then
                System.Windows.Forms.MessageBox.Show(ERRORMSG.InitErrorMsg(1), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtMeisaiDate.Focus()
                ErrorChecked = True
                Exit Function
            End If
        End If
        '口座チェック
        If cmbKouza1.Text = "" Then
            System.Windows.Forms.MessageBox.Show(ERRORMSG.InitErrorMsg(9), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cmbKouza1.Focus()
            ErrorChecked = True
        Else
            '金額チェック
            If Not (numKingaku.Value Is Nothing) Then
                If Not IsNumeric(numKingaku.Value) Then
                    System.Windows.Forms.MessageBox.Show(ERRORMSG.InitErrorMsg(2), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    numKingaku.Focus()
                    ErrorChecked = True
                    Exit Function
                End If

                ' Negatives are caught by the leading minus in the value's text: -500 becomes
                ' "-500" and fails, while 0 and 500 pass.
                If Microsoft.VisualBasic.Left(numKingaku.Value.ToString, 1) = "-" Then
                    System.Windows.Forms.MessageBox.Show(ERRORMSG.InitErrorMsg(3), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    numKingaku.Focus()
                    ErrorChecked = True
                    Exit Function
                End If
            End If

            '口座チェック
            If cmbKouza2.Text = "" Then
                System.Windows.Forms.MessageBox.Show(ERRORMSG.InitErrorMsg(9), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cmbKouza2.Focus()
                ErrorChecked = True
            Else
                '備考チェック
                If txtMemo1.Text <> "" Then
                    ' The memo limit is 255 characters, so a memo of 256 or more is rejected.
                    If Len(txtMemo1.Text) > 255 Then
                        System.Windows.Forms.MessageBox.Show(ERRORMSG.InitErrorMsg(4), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtMemo1.Focus()
                        ErrorChecked = True
                    End If
                End If
            End If
        End If
        Exit Function


    End Function

    Private Sub frmAccountChange_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '処理概要:   この処理は一番先頭に表示されること
        Me.Text = "[" & SuitouKaikeiName & "]口座間移動"

        '初期処理
        Call FormInit()

    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        ' Copies the first selected day into the date box in short date form, then moves on to the
        ' source account.
        txtMeisaiDate.Text = MonthCalendar1.SelectionRange.Start.ToShortDateString
        cmbKouza1.Focus()
    End Sub
    Private Sub cmbKouza1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbKouza1.SelectedIndexChanged
        numKingaku.Focus()
    End Sub

    ''' <summary>
    ''' Validation and the prompt run only while EditLineFlg is False. Yes writes the rows and No
    ''' closes without writing. Cancel or a failed check returns and keeps the form open. Setting
    ''' the flag before Close makes the Closing handler skip its own prompt.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRegister.Click

        Dim Responce As DialogResult
        If Not EditLineFlg Then
            If ErrorChecked() = False Then
                Responce = MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If Responce = DialogResult.Yes Then
                    'レコード追加
                    Call RegisterMeisaiEdit()
                ElseIf Responce = DialogResult.No Then
                    'レコード追加しないけど終了する
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End If

        EditLineFlg = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs on every close, including the window's close box. When the register button did not
    ''' start the close, it repeats the check and the prompt. An invalid entry or Cancel stops the
    ''' close.
    ''' </summary>
    Private Sub frmAccountChange_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        '終了時のチェック
        Dim Responce As DialogResult

        If Not EditLineFlg Then
            If ErrorChecked() = False Then
                Responce = MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If Responce = DialogResult.Yes Then
                    'レコード追加
                    Call RegisterMeisaiEdit()
                ElseIf Responce = DialogResult.No Then
                    'レコード追加しないけど終了する
                Else
                    ' With Option Strict Off, the value 1 converts to True and cancels the close.
                    eventArgs.Cancel = 1
                    Exit Sub
                End If
            Else
                eventArgs.Cancel = 1
                Exit Sub
            End If
            FormName = "frmGinkouEdit"
        End If
        ' Reset on every close that goes ahead, so the Shared flag does not make the form's next
        ' opening skip its checks.
        EditLineFlg = False
    End Sub
End Class
