' Enters a new cash row in the Meisai table, or edits an existing one, and prints it as a slip or
' receipt through an Excel template. Load picks FormInit for a new row or FormInitEdit to read the
' row named by KaikeiMeisaiID, depending on KB. The save buttons, the menus and the Closing
' handler run ErrorChecked and then RegisterIEMeisai, which inserts or updates according to the
' same KB value and reports failure through blnRegisterFailed. The print buttons save first;
' Printxls then picks a template path from the ini values and fills it through the .xls or .xlsx
' report control. The search buttons set values such as FormName and SearchMstName before opening
' modal search forms, and the shared EditLineFlg tells Closing whether the save question has
' already been settled.
Option Explicit On 
Imports VBReport.XlsReportCtrl
Imports VBReport
Imports VBReport6


Partial Public Class frmMeisaiInput2
    ''' <summary>
    ''' Shared, so one value serves every instance of the form and stays set between openings until
    ''' Load sets it False again. When it is True, the save and print buttons skip validation and
    ''' saving, and Closing skips its save question. btnRegister, MenuItem5 and btnNotRegister set
    ''' it just before Close for that reason.
    ''' </summary>
    Private Shared EditLineFlg As Boolean = False

    Private objImageList As New System.Windows.Forms.ImageList()

    ''' <summary>
    ''' True when the last RegisterIEMeisai call did not write the row.
    ''' </summary>
    Private blnRegisterFailed As Boolean = False

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        '     この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        '     InitializeComponent() 呼び出しの後で初期化処理を追加してください。

    End Sub

#End Region


#Region "共通設定 ****************************************************************************"

    ''' <summary>
    ''' Prepares the controls for a new row. It clears every field, puts today's short date in the
    ''' date box, takes the house number and householder from KaikeiHouseNo and KaikeiSetainushi,
    ''' and sets 収支 to 収入 along with the slip buttons that go with income. The three kamoku number
    ''' labels start as "0" rather than empty, so RegisterIEMeisai and InitMaxSeiriNo read 0 even
    ''' before a subject is chosen.
    ''' </summary>
    Private Sub FormInit()
        '-----------------------------------
        '   初期化処理
        '-----------------------------------
        'データ表示初期化処理
        txtID.Text = ""
        txtCkamokuName.Text = ""
        txtDkamokuName.Text = ""
        numHyouzijun.Value = 0
        numKingaku.Value = 0
        ' ToShortDateString follows the current culture's short date pattern, and this is the form
        ' in which RegisterIEMeisai later stores the text.
        txtMeisaiDate.Text = Date.Now.ToShortDateString
        txtMemo1.Text = ""
        txtMemo2.Text = ""
        txtSetainushi.Text = ""
        txtSkoumokuName.Text = ""
        lblCkamokuNo.Text = ""
        lblDkamokuNo.Text = ""
        lblHouseNo.Text = ""
        lblSkamokuNo.Text = ""
        ' Kind "1" is the value that the Kako buttons require and that makes SetData_xls and
        ' SetData_xlsx look up the Believer address.
        lblButtonKB.Text = "1"
        numSeiriNo.Value = 0
        '家計データの値を設定
        lblHouseNo.Text = KaikeiHouseNo
        txtSetainushi.Text = KaikeiSetainushi
        lblCkamokuNo.Text = "0"
        lblDkamokuNo.Text = "0"
        ' Assigning the text raises lstShuushi_TextChanged, which computes the same button states
        ' as the three lines below.
        lstShuushi.Text = "収入"
        lblSkamokuNo.Text = "0"
        btnPrintReceipt.Enabled = True '領収書
        btnPrintReceivingSlip.Enabled = True '入金伝票
        btnPrintDisbursementSlip.Enabled = False '出金伝票
    End Sub

    ''' <summary>
    ''' Clears the fields like FormInit but leaves the date empty, then reads the Meisai row whose
    ''' ID equals KaikeiMeisaiID and copies each column into its control. If no row matches, the
    ''' form stays blank with lblButtonKB at "1". Any read or conversion error is shown in a message
    ''' box, and the columns not yet copied keep their cleared values. The shared connection is
    ''' closed in Finally.
    ''' </summary>
    Private Sub FormInitEdit()
        '-----------------------------------
        '   初期化処理
        '-----------------------------------
        'データ表示初期化処理
        txtID.Text = ""
        txtCkamokuName.Text = ""
        txtDkamokuName.Text = ""
        numHyouzijun.Value = 0
        numKingaku.Value = 0
        txtMeisaiDate.Text = ""
        txtMemo1.Text = ""
        txtMemo2.Text = ""
        txtSetainushi.Text = ""
        txtSkoumokuName.Text = ""
        lblCkamokuNo.Text = ""
        lblDkamokuNo.Text = ""
        lblHouseNo.Text = ""
        lblSkamokuNo.Text = ""
        lblButtonKB.Text = "1"
        numSeiriNo.Value = 0

        Dim objDataAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim objDataSet As New System.Data.DataSet()

        ' The ID is concatenated into the SQL text, so KaikeiMeisaiID must hold a number for the
        ' query to parse. Fill opens KOleDbconnection itself when it is closed and closes it again
        ' afterwards.
        Try
            'オリジナルの数（追加前）で定義する
            objDataAdapter = New System.Data.OleDb.OleDbDataAdapter( _
                "SELECT * FROM Meisai WHERE ID=" & KaikeiMeisaiID & "" _
                , KOleDbconnection)
            objDataAdapter.Fill(objDataSet, "Meisai")

            If objDataSet.Tables("Meisai").DefaultView.Count <> 0 Then
                txtID.Text = KaikeiMeisaiID.ToString
                txtCkamokuName.Text = objDataSet.Tables("Meisai").DefaultView(0).Item("CkamokuName").ToString
                txtDkamokuName.Text = objDataSet.Tables("Meisai").DefaultView(0).Item("DkamokuName").ToString
                ' The empty checks guard the numeric controls. A DBNull column gives "" from
                ' ToString, and "" cannot convert to a number, so a null column leaves the control
                ' at 0.
                If objDataSet.Tables("Meisai").DefaultView(0).Item("Hyouzijun").ToString <> "" Then
                    numHyouzijun.Value = (objDataSet.Tables("Meisai").DefaultView(0).Item("Hyouzijun").ToString)
                End If
                If objDataSet.Tables("Meisai").DefaultView(0).Item("Kingaku").ToString <> "" Then
                    numKingaku.Value = (objDataSet.Tables("Meisai").DefaultView(0).Item("Kingaku").ToString)
                End If
                ' An empty stored date leaves the box blank. Any other value is passed through
                ' CDate and shown in short date form, so a stored value with a time part appears
                ' as the date alone.
                If objDataSet.Tables("Meisai").DefaultView(0).Item("MeisaiDate").ToString = "" Then
                    txtMeisaiDate.Text = objDataSet.Tables("Meisai").DefaultView(0).Item("MeisaiDate").ToString
                Else
                    '過去帳メンテナンス画面の新規作成ボタンをクリックするとSystemDateに日付が入っていないことがある
                    txtMeisaiDate.Text = CDate(objDataSet.Tables("Meisai").DefaultView(0).Item("MeisaiDate").ToString).ToShortDateString
                    ' SetDate can reject a date outside the calendar's allowed range. The empty
                    ' Catch keeps the text box value even then.
                    Try
                        MonthCalendar1.SetDate(CDate(objDataSet.Tables("Meisai").DefaultView(0).Item("MeisaiDate").ToString))
                    Catch ex As Exception
                    End Try
                End If
                txtMemo1.Text = objDataSet.Tables("Meisai").DefaultView(0).Item("Memo1").ToString
                txtMemo2.Text = objDataSet.Tables("Meisai").DefaultView(0).Item("Memo2").ToString
                txtSetainushi.Text = objDataSet.Tables("Meisai").DefaultView(0).Item("Setainushi").ToString
                txtSkoumokuName.Text = objDataSet.Tables("Meisai").DefaultView(0).Item("SkoumokuName").ToString
                lblButtonKB.Text = objDataSet.Tables("Meisai").DefaultView(0).Item("SetainushiKB").ToString
                lblCkamokuNo.Text = objDataSet.Tables("Meisai").DefaultView(0).Item("CkamokuNo").ToString
                lblDkamokuNo.Text = objDataSet.Tables("Meisai").DefaultView(0).Item("DkamokuNo").ToString
                lblHouseNo.Text = objDataSet.Tables("Meisai").DefaultView(0).Item("HouseNo").ToString
                ' SGenkinKB decides 収支: "True" gives 支出 and "False" gives 収入. A null column yields
                ' "", which Boolean.Parse rejects, so control jumps to the Catch and the later
                ' columns stay unread.
                lstShuushi.Text = IIf(Boolean.Parse(objDataSet.Tables("Meisai").DefaultView(0).Item("SGenkinKB").ToString), "支出", "収入").ToString
                lblSkamokuNo.Text = objDataSet.Tables("Meisai").DefaultView(0).Item("SkamokuNo").ToString
                If objDataSet.Tables("Meisai").DefaultView(0).Item("SeiriNo").ToString <> "" Then
                    numSeiriNo.Value = (objDataSet.Tables("Meisai").DefaultView(0).Item("SeiriNo").ToString)
                End If

                ' Expense enables only the disbursement slip; income enables the receipt and the
                ' receiving slip, as in lstShuushi_TextChanged.
                If lstShuushi.Text = "支出" Then
                    btnPrintReceipt.Enabled = False '領収書
                    btnPrintReceivingSlip.Enabled = False '入金伝票
                    btnPrintDisbursementSlip.Enabled = True '出金伝票
                Else
                    btnPrintReceipt.Enabled = True '領収書
                    btnPrintReceivingSlip.Enabled = True '入金伝票
                    btnPrintDisbursementSlip.Enabled = False '出金伝票
                End If
            End If
        Catch exExcept As Exception
            MessageBox.Show(exExcept.Message)
        Finally
            'データベースとの接続が開かれていれば閉じる
            If Not KOleDbconnection Is Nothing Then
                KOleDbconnection.Close()
            End If
            objDataAdapter.Dispose()
            objDataSet.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Passes the query, table name and field name to CommandDataSet.FormInitSelectData and returns
    ''' its result as a string.
    ''' </summary>
    Private Function GetCommandDataSet(ByVal SQLText As String, ByVal MasterName As String, ByVal FieldName As String) As String
        Return CommandDataSet.FormInitSelectData( _
                                SQLText, _
                                MasterName, _
                                FieldName).ToString
    End Function

#End Region

#Region "EnterKey ****************************************************************************"

    ''' <summary>
    ''' Enter in each entry control moves focus along a fixed chain: date, 収支, DkamokuName,
    ''' CkamokuName, SkoumokuName, amount, and then the householder selection button. A second chain
    ''' runs from householder to Hyouzijun, SeiriNo and Memo1. Setting e.Handled keeps the control
    ''' from processing the Enter character itself.
    ''' </summary>
    Private Sub txtMeisaiDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMeisaiDate.KeyPress
        'KeyPress(): キーを押すたびに発生するイベント
        '   引数説明
        '       sender:処理を実行するオブジェクト
        '       e.KeyChar:入力されたキーの文字
        '   
        '   押されたキーがエンター(Chr(13))の場合

        If e.KeyChar = Chr(13) Then
            '押されたキーを処理済にする
            e.Handled = True
            lstShuushi.Focus()
        End If
    End Sub

    Private Sub lstShuushi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstShuushi.KeyPress
        If e.KeyChar = Chr(13) Then
            '押されたキーを処理済にする
            e.Handled = True
            txtDkamokuName.Focus()
        End If
    End Sub

    ' The slips follow 収支 as FormInitEdit sets them: the 出金伝票 for 支出, the 領収書 and 入金伝票 for 収入.
    Private Sub lstShuushi_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstShuushi.TextChanged
        ' Any text other than 支出, including an empty box, counts as income here.
        btnPrintReceipt.Enabled = (lstShuushi.Text <> "支出") '領収書
        btnPrintReceivingSlip.Enabled = (lstShuushi.Text <> "支出") '入金伝票
        btnPrintDisbursementSlip.Enabled = (lstShuushi.Text = "支出") '出金伝票
    End Sub

    Private Sub txtDkamokuName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDkamokuName.KeyPress
        If e.KeyChar = Chr(13) Then
            '押されたキーを処理済にする
            e.Handled = True
            txtCkamokuName.Focus()
        End If
    End Sub

    Private Sub txtCkamokuName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCkamokuName.KeyPress
        If e.KeyChar = Chr(13) Then
            '押されたキーを処理済にする
            e.Handled = True
            txtSkoumokuName.Focus()
        End If
    End Sub

    Private Sub txtSkoumokuName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSkoumokuName.KeyPress
        If e.KeyChar = Chr(13) Then
            '押されたキーを処理済にする
            e.Handled = True
            numKingaku.Focus()
        End If
    End Sub

    Private Sub numKingaku_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numKingaku.KeyPress
        If e.KeyChar = Chr(13) Then
            '押されたキーを処理済にする
            e.Handled = True
            ' After the amount, focus goes to btnSelectHuman rather than to a text field. That
            ' button's Click handler then moves focus to numHyouzijun.
            btnSelectHuman.Focus()
        End If
    End Sub

    Private Sub txtSetainushi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSetainushi.KeyPress
        If e.KeyChar = Chr(13) Then
            '押されたキーを処理済にする
            e.Handled = True
            numHyouzijun.Focus()
        End If
    End Sub

    Private Sub numHyouzijun_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numHyouzijun.KeyPress
        If e.KeyChar = Chr(13) Then
            '押されたキーを処理済にする
            e.Handled = True
            numSeiriNo.Focus()
        End If
    End Sub

    Private Sub numSeiriNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numSeiriNo.KeyPress
        If e.KeyChar = Chr(13) Then
            '押されたキーを処理済にする
            e.Handled = True
            txtMemo1.Focus()
        End If
    End Sub

#End Region

#Region "ボタン処理 **************************************************************************"

    ''' <summary>
    ''' Sets the search values before opening frmSearchMaster modally: the Summary table, slot 1 for
    ''' both SearchMstNo and BikouNo, and form ID 7. MSummary is True only while the dialog is open
    ''' and is reset once ShowDialog returns.
    ''' </summary>
    Private Sub btnBikou1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBikou1.Click
        '汎用マスタテーブルからデータを選択する
        '汎用選択画面を呼び出し、備考データの選択を行う
        SearchMstName = "Summary"
        SearchMstNo = 1
        MSummary = True

        BikouFormID = 7
        BikouNo = 1
        Dim objFrm As New frmSearchMaster
        FormName = "frmMeisaiInput2"
        objFrm.ShowDialog(Me)
        objFrm.Dispose()
        MSummary = False

    End Sub

    ''' <summary>
    ''' Same sequence as btnBikou1_Click, with slot 2 for SearchMstNo and BikouNo.
    ''' </summary>
    Private Sub btnBikou2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBikou2.Click
        '汎用マスタテーブルからデータを選択する
        SearchMstName = "Summary"
        SearchMstNo = 2
        MSummary = True

        BikouFormID = 7
        BikouNo = 2
        Dim objFrm As New frmSearchMaster
        FormName = "frmMeisaiInput2"
        objFrm.ShowDialog(Me)
        objFrm.Dispose()
        MSummary = False
    End Sub

    ''' <summary>
    ''' Opens the 過去帳 search only when lblButtonKB is "1"; for "2" or "3" the click does nothing.
    ''' The householder name and house number are copied into the search form's labels before it is
    ''' shown. SARASoftName is saved, set to 0 while the dialog is open, and restored afterwards, so
    ''' it holds its earlier value again once this returns normally.
    ''' </summary>
    Private Sub btnKako1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKako1.Click
        Dim lngNowSoftID As Long

        If lblButtonKB.Text = "1" Then '世帯主選択
            '世帯主を選択した後ならばOK
            '過去帳選択画面を表示して取得データを貼り付ける
            lngNowSoftID = SARASoftName
            SARASoftName = 0 '無条件ですべての過去帳を呼び出す
            FormName = "frmMeisaiInput2"  'ボタンを区別するためのフォーム名を代入しておく
            SearchMstNo = 1 '法名の氏名欄呼出しを確認する為に、ボタン１を押されたとの情報を代入しておく
            Dim objFrm As New frmSearchKako()
            objFrm.lblFamilyName.Text = txtSetainushi.Text
            objFrm.lblHouseNo.Text = lblHouseNo.Text
            objFrm.ShowDialog(Me)
            objFrm.Dispose()
            SARASoftName = lngNowSoftID
        End If

    End Sub

    ''' <summary>
    ''' Same sequence as btnKako1_Click, with SearchMstNo set to 2 instead of 1.
    ''' </summary>
    Private Sub btnKako2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKako2.Click
        Dim lngNowSoftID As Long

        If lblButtonKB.Text = "1" Then '世帯主選択
            '世帯主を選択した後ならばOK
            '過去帳選択画面を表示して取得データを貼り付ける
            lngNowSoftID = SARASoftName
            SARASoftName = 0 '無条件ですべての過去帳を呼び出す
            FormName = "frmMeisaiInput2"  'ボタンを区別するためのフォーム名を代入しておく
            SearchMstNo = 2 '法名の氏名欄呼出しを確認する為に、ボタン２を押されたとの情報を代入しておく
            Dim objFrm As New frmSearchKako()
            objFrm.lblFamilyName.Text = txtSetainushi.Text
            objFrm.lblHouseNo.Text = lblHouseNo.Text
            objFrm.ShowDialog(Me)
            objFrm.Dispose()
            SARASoftName = lngNowSoftID
        End If

    End Sub

    ''' <summary>
    ''' Shows the householder search modally. If lblHouseNo is non-empty afterwards, lblButtonKB
    ''' becomes "1", the kind that allows the Kako buttons and the address lookup during printing.
    ''' If lblHouseNo is still empty, lblButtonKB keeps its previous value.
    ''' </summary>
    Private Sub btnSelectHuman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectHuman.Click
        '世帯主選択処理
        Dim objfrm As New frmSearchHome
        FormName = "frmMeisaiInput2"
        objfrm.ShowDialog(Me)
        objfrm.Dispose()
        '取得したHouseNoによりButtonKBを決める
        If lblHouseNo.Text <> "" Then
            lblButtonKB.Text = "1"
        End If
        numHyouzijun.Focus()
    End Sub

    ''' <summary>
    ''' Searches the Company master. A non-empty lblHouseNo afterwards marks the row as kind "2".
    ''' With kind "2" the Kako buttons do nothing and the print routines skip the Believer address
    ''' lookup.
    ''' </summary>
    Private Sub btnCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompany.Click
        'マスタ検索処理
        'マスタテーブル検索ボタンＣＬＩＣＫにより会社テーブルを呼び出すためテーブル名チェク
        SearchMstName = "Company"
        Dim objFrm As New frmSearchMaster
        FormName = "frmMeisaiInput2"
        objFrm.ShowDialog(Me)
        objFrm.Dispose()

        '取得したHouseNoによりButtonKBを決める
        If lblHouseNo.Text <> "" Then
            lblButtonKB.Text = "2"
        End If
        numHyouzijun.Focus()
    End Sub

    ''' <summary>
    ''' Same pattern for the Yakusou master; it marks the row as kind "3".
    ''' </summary>
    Private Sub btnYakusou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYakusou.Click
        'マスタテーブル検索ボタンＣＬＩＣＫによりYakusou法名テーブルを呼び出すためテーブル名チェク
        SearchMstName = "Yakusou"
        Dim objFrm As New frmSearchMaster
        FormName = "frmMeisaiInput2"
        objFrm.ShowDialog(Me)
        objFrm.Dispose()
        '取得したHouseNoによりButtonKBを決める
        If lblHouseNo.Text <> "" Then
            lblButtonKB.Text = "3"
        End If
        numHyouzijun.Focus()
    End Sub

    Private Sub btnHanyou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHanyou.Click

    End Sub

#End Region

#Region "登録処理ルーチン"

    ''' <summary>
    ''' Writes the form's row to Meisai through a DataAdapter. When KB is False it builds a new
    ''' DataRow with a fresh ID and adds it, so Update issues the INSERT. Otherwise it changes the
    ''' first loaded row, so Update issues the UPDATE. blnRegisterFailed is cleared at the start and
    ''' set in the Catch, so after the call it describes only this attempt. In both branches the
    ''' shared connection is opened explicitly and closed in Finally.
    ''' </summary>
    Private Sub RegisterIEMeisai()
        Dim objDataAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim ds As New System.Data.DataSet()
        ' The SELECT loads the whole Meisai table. Both branches need its schema for the DataRow,
        ' and the update branch also edits its first row.
        objDataAdapter = New System.Data.OleDb.OleDbDataAdapter( _
                "SELECT * FROM Meisai;", KOleDbconnection)
        blnRegisterFailed = False
        Try
            ' KB False takes the insert branch. txtID is first filled with the value
            ' FormInitRMaxID derives from the Max(ID) query, and that ID goes into the ID column
            ' and, when no display order is given, into Hyouzijun as well.
            If KB = False Then
                '+1件分のIDを初期値としてテキストボックスに戻す
                txtID.Text = CommandDataSet.FormInitRMaxID( _
                    "SELECT Max(ID) AS TotalCount FROM Meisai;", _
                    "Meisai", "").ToString
                '2.コマンドプロパティの設定取得（家計簿テーブル）
                objDataAdapter.InsertCommand = New System.Data.OleDb.OleDbCommand( _
                    "INSERT INTO Meisai(ID, KaikeiID, MeisaiDate, DkamokuNo, CkamokuNo, SkamokuNo, DkamokuName, " & _
                    "CkamokuName, SkoumokuName, Kingaku, HouseNo, Setainushi, KouzaID, Kouza, YGenkinKB, SGenkinKB, YKouzaKB, " & _
                    "SKouzaKB, Memo1, Memo2, SeiriNo, SetainushiKB, Hyouzijun) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
                    "?, ?, ?, ?, ?, ?, ?, ?);", _
                    KOleDbconnection)
                ' OleDb binds ? markers by position, not by name, so the Parameters.Add calls
                ' below must follow the column list in the INSERT exactly, from ID through
                ' Hyouzijun. Each parameter takes its value from the DataRow column named last in
                ' its Add call.
                objDataAdapter.InsertCommand.CommandType = CommandType.Text
                objDataAdapter.InsertCommand.Parameters.Add("@ID", System.Data.OleDb.OleDbType.Numeric, 38, "ID")
                objDataAdapter.InsertCommand.Parameters.Add("@KaikeiID", System.Data.OleDb.OleDbType.Numeric, 38, "KaikeiID")
                objDataAdapter.InsertCommand.Parameters.Add("@MeisaiDate", System.Data.OleDb.OleDbType.Date, 20, "MeisaiDate")
                objDataAdapter.InsertCommand.Parameters.Add("@DkamokuNo", System.Data.OleDb.OleDbType.Numeric, 38, "DkamokuNo")
                objDataAdapter.InsertCommand.Parameters.Add("@CkamokuNo", System.Data.OleDb.OleDbType.Numeric, 38, "CkamokuNo")
                objDataAdapter.InsertCommand.Parameters.Add("@SkamokuNo", System.Data.OleDb.OleDbType.Numeric, 38, "SkamokuNo")
                objDataAdapter.InsertCommand.Parameters.Add("@DkamokuName", System.Data.OleDb.OleDbType.VarChar, 50, "DkamokuName")
                objDataAdapter.InsertCommand.Parameters.Add("@CkamokuName", System.Data.OleDb.OleDbType.VarChar, 50, "CkamokuName")
                objDataAdapter.InsertCommand.Parameters.Add("@SkoumokuName", System.Data.OleDb.OleDbType.VarChar, 50, "SkoumokuName")
                objDataAdapter.InsertCommand.Parameters.Add("@Kingaku", System.Data.OleDb.OleDbType.Numeric, 38, "Kingaku")
                objDataAdapter.InsertCommand.Parameters.Add("@HouseNo", System.Data.OleDb.OleDbType.VarChar, 50, "HouseNo")
                objDataAdapter.InsertCommand.Parameters.Add("@Setainushi", System.Data.OleDb.OleDbType.VarChar, 50, "Setainushi")
                objDataAdapter.InsertCommand.Parameters.Add("@KouzaID", System.Data.OleDb.OleDbType.Numeric, 38, "KouzaID")
                objDataAdapter.InsertCommand.Parameters.Add("@Kouza", System.Data.OleDb.OleDbType.VarChar, 50, "Kouza")
                objDataAdapter.InsertCommand.Parameters.Add("@YGenkinKB", System.Data.OleDb.OleDbType.Boolean, 5, "YGenkinKB")
                objDataAdapter.InsertCommand.Parameters.Add("@SGenkinKB", System.Data.OleDb.OleDbType.Boolean, 5, "SGenkinKB")
                objDataAdapter.InsertCommand.Parameters.Add("@YKouzaKB", System.Data.OleDb.OleDbType.Boolean, 5, "YKouzaKB")
                objDataAdapter.InsertCommand.Parameters.Add("@SKouzaKB", System.Data.OleDb.OleDbType.Boolean, 5, "SKouzaKB")
                objDataAdapter.InsertCommand.Parameters.Add("@Memo1", System.Data.OleDb.OleDbType.VarChar, 255, "Memo1")
                objDataAdapter.InsertCommand.Parameters.Add("@Memo2", System.Data.OleDb.OleDbType.VarChar, 255, "Memo2")
                objDataAdapter.InsertCommand.Parameters.Add("@SeiriNo", System.Data.OleDb.OleDbType.Numeric, 38, "SeiriNo")
                objDataAdapter.InsertCommand.Parameters.Add("@SetainushiKB", System.Data.OleDb.OleDbType.Numeric, 38, "SetainushiKB")
                objDataAdapter.InsertCommand.Parameters.Add("@Hyouzijun", System.Data.OleDb.OleDbType.Numeric, 38, "Hyouzijun")

                ' Opening the connection first keeps it open across Fill and Update, because Fill
                ' leaves an already open connection open.
                KOleDbconnection.Open()
                objDataAdapter.Fill(ds, "Meisai")

                'データの追加先を作成する
                Dim objDataRow As System.Data.DataRow
                ' NewRow returns a detached row with the loaded table's columns. It is written
                ' only after Rows.Add marks it Added, which is what makes Update run the
                ' InsertCommand for it.
                objDataRow = ds.Tables("Meisai").NewRow

                'データテーブルの全てのカラムに値を設定する
                objDataRow.Item("ID") = txtID.Text
                ' KaikeiID takes SARASoftName as it stands at the moment of the save.
                objDataRow.Item("KaikeiID") = SARASoftName
                ' An empty date box stores DBNull. Any other text is converted to the column's
                ' date type by the DataRow, which ErrorChecked has prepared for by requiring
                ' IsDate.
                If txtMeisaiDate.Text = "" Then
                    objDataRow.Item("MeisaiDate") = DBNull.Value
                Else
                    objDataRow.Item("MeisaiDate") = txtMeisaiDate.Text
                End If
                ' IIf turns an empty label into 0. Otherwise the label text, such as "12", is
                ' converted by the DataRow to the column's numeric type, giving 12.
                objDataRow.Item("DkamokuNo") = IIf(lblDkamokuNo.Text = "", 0, lblDkamokuNo.Text)
                objDataRow.Item("CkamokuNo") = IIf(lblCkamokuNo.Text = "", 0, lblCkamokuNo.Text)
                objDataRow.Item("SkamokuNo") = IIf(lblSkamokuNo.Text = "", 0, lblSkamokuNo.Text)
                objDataRow.Item("DkamokuName") = txtDkamokuName.Text
                objDataRow.Item("CkamokuName") = txtCkamokuName.Text
                objDataRow.Item("SkoumokuName") = txtSkoumokuName.Text
                ' A Nothing amount is stored as 0; any other value is stored as it is.
                objDataRow.Item("Kingaku") = IIf(numKingaku.Value Is Nothing, 0, numKingaku.Value)
                objDataRow.Item("HouseNo") = lblHouseNo.Text
                objDataRow.Item("Setainushi") = txtSetainushi.Text
                ' Every row written by this form is a cash row: KouzaID is 0, Kouza holds the
                ' fixed cash label, and both account flags are False.
                objDataRow.Item("KouzaID") = 0
                objDataRow.Item("Kouza") = "現金"
                ' 収入 sets YGenkinKB and 支出 sets SGenkinKB. With any other text none of the four
                ' flags is assigned, and the new row keeps DBNull in them.
                Select Case lstShuushi.Text
                    Case "収入"
                        objDataRow.Item("YGenkinKB") = True
                        objDataRow.Item("SGenkinKB") = False
                        objDataRow.Item("YKouzaKB") = False
                        objDataRow.Item("SKouzaKB") = False
                    Case "支出"
                        objDataRow.Item("YGenkinKB") = False
                        objDataRow.Item("SGenkinKB") = True
                        objDataRow.Item("YKouzaKB") = False
                        objDataRow.Item("SKouzaKB") = False
                End Select
                objDataRow.Item("Memo1") = txtMemo1.Text
                objDataRow.Item("Memo2") = txtMemo2.Text
                objDataRow.Item("SeiriNo") = IIf(numSeiriNo.Value Is Nothing, 0, numSeiriNo.Value)
                ' An empty kind label is stored as 1.
                objDataRow.Item("SetainushiKB") = IIf(lblButtonKB.Text = "", 1, lblButtonKB.Text)
                ' A missing or 0 display order is replaced by the new ID, and the control shows it
                ' too. For example, ID "42" with numHyouzijun at 0 stores 42 in Hyouzijun, and the
                ' control then reads 42. Any other value is stored as entered.
                Select Case numHyouzijun.Value
                    Case Nothing, 0
                        objDataRow.Item("Hyouzijun") = txtID.Text
                        numHyouzijun.Value = txtID.Text
                    Case Else
                        objDataRow.Item("Hyouzijun") = numHyouzijun.Value
                End Select

                '作成したデータを追加する
                ds.Tables("Meisai").Rows.Add(objDataRow)
            Else
                '2.コマンドプロパティの設定取得（家計簿テーブル）
                objDataAdapter.UpdateCommand = New System.Data.OleDb.OleDbCommand( _
                        "UPDATE Meisai SET MeisaiDate = ?, DkamokuNo = ?, " & _
                         "CkamokuNo = ?, SkamokuNo = ?, DkamokuName = ?, CkamokuName = ?, SkoumokuName = ?, " & _
                         "Kingaku = ?, HouseNo = ?, Setainushi = ?, Hyouzijun = ?, Memo1 = ?, " & _
                         "Memo2 = ?, YGenkinKB = ?, SGenkinKB = ?, YKouzaKB = ?, SKouzaKB = ?, SetainushiKB = ?, SeiriNo = ? WHERE (ID = ?);", _
                    KOleDbconnection)
                ' The UPDATE parameters are positional too: the SET columns in order, then ID for
                ' the WHERE clause last, matching the Add calls below.
                objDataAdapter.UpdateCommand.CommandType = CommandType.Text
                objDataAdapter.UpdateCommand.Parameters.Add("@MeisaiDate", System.Data.OleDb.OleDbType.Date, 20, "MeisaiDate")
                objDataAdapter.UpdateCommand.Parameters.Add("@DkamokuNo", System.Data.OleDb.OleDbType.Numeric, 38, "DkamokuNo")
                objDataAdapter.UpdateCommand.Parameters.Add("@CkamokuNo", System.Data.OleDb.OleDbType.Numeric, 38, "CkamokuNo")
                objDataAdapter.UpdateCommand.Parameters.Add("@SkamokuNo", System.Data.OleDb.OleDbType.Numeric, 38, "SkamokuNo")
                objDataAdapter.UpdateCommand.Parameters.Add("@DkamokuName", System.Data.OleDb.OleDbType.VarChar, 50, "DkamokuName")
                objDataAdapter.UpdateCommand.Parameters.Add("@CkamokuName", System.Data.OleDb.OleDbType.VarChar, 50, "CkamokuName")
                objDataAdapter.UpdateCommand.Parameters.Add("@SkoumokuName", System.Data.OleDb.OleDbType.VarChar, 50, "SkoumokuName")
                objDataAdapter.UpdateCommand.Parameters.Add("@Kingaku", System.Data.OleDb.OleDbType.Numeric, 38, "Kingaku")
                objDataAdapter.UpdateCommand.Parameters.Add("@HouseNo", System.Data.OleDb.OleDbType.VarChar, 50, "HouseNo")
                objDataAdapter.UpdateCommand.Parameters.Add("@Setainushi", System.Data.OleDb.OleDbType.VarChar, 50, "Setainushi")
                objDataAdapter.UpdateCommand.Parameters.Add("@Hyouzijun", System.Data.OleDb.OleDbType.Numeric, 38, "Hyouzijun")
                objDataAdapter.UpdateCommand.Parameters.Add("@Memo1", System.Data.OleDb.OleDbType.VarChar, 255, "Memo1")
                objDataAdapter.UpdateCommand.Parameters.Add("@Memo2", System.Data.OleDb.OleDbType.VarChar, 255, "Memo2")
                objDataAdapter.UpdateCommand.Parameters.Add("@YGenkinKB", System.Data.OleDb.OleDbType.Boolean, 5, "YGenkinKB")
                objDataAdapter.UpdateCommand.Parameters.Add("@SGenkinKB", System.Data.OleDb.OleDbType.Boolean, 5, "SGenkinKB")
                objDataAdapter.UpdateCommand.Parameters.Add("@YKouzaKB", System.Data.OleDb.OleDbType.Boolean, 5, "YKouzaKB")
                objDataAdapter.UpdateCommand.Parameters.Add("@SKouzaKB", System.Data.OleDb.OleDbType.Boolean, 5, "SKouzaKB")
                objDataAdapter.UpdateCommand.Parameters.Add("@SetainushiKB", System.Data.OleDb.OleDbType.Numeric, 38, "SetainushiKB")
                objDataAdapter.UpdateCommand.Parameters.Add("@SeiriNo", System.Data.OleDb.OleDbType.Numeric, 38, "SeiriNo")
                objDataAdapter.UpdateCommand.Parameters.Add("@ID", System.Data.OleDb.OleDbType.Numeric, 38, "ID")

                KOleDbconnection.Open()
                objDataAdapter.Fill(ds, "Meisai")

                'データの変更先を作成する（0件目だけ）
                Dim objDataRow As System.Data.DataRow
                ' Rows(0) is the first row of the full table load. Only that row is changed, so
                ' Update sends a single UPDATE.
                objDataRow = ds.Tables("Meisai").Rows(0)
                If txtMeisaiDate.Text = "" Then
                    objDataRow.Item("MeisaiDate") = DBNull.Value
                Else
                    objDataRow.Item("MeisaiDate") = txtMeisaiDate.Text
                End If

                objDataRow.Item("DkamokuNo") = IIf(lblDkamokuNo.Text = "", 0, lblDkamokuNo.Text)
                objDataRow.Item("CkamokuNo") = IIf(lblCkamokuNo.Text = "", 0, lblCkamokuNo.Text)
                objDataRow.Item("SkamokuNo") = IIf(lblSkamokuNo.Text = "", 0, lblSkamokuNo.Text)
                objDataRow.Item("DkamokuName") = txtDkamokuName.Text
                objDataRow.Item("CkamokuName") = txtCkamokuName.Text
                objDataRow.Item("SkoumokuName") = txtSkoumokuName.Text
                objDataRow.Item("Kingaku") = IIf(numKingaku.Value Is Nothing, 0, numKingaku.Value)
                objDataRow.Item("HouseNo") = lblHouseNo.Text
                objDataRow.Item("Setainushi") = txtSetainushi.Text
                ' Unlike the insert branch, only Nothing falls back to the ID here; a display
                ' order of 0 is stored as 0.
                objDataRow.Item("Hyouzijun") = IIf(numHyouzijun.Value Is Nothing, txtID.Text, numHyouzijun.Value)
                objDataRow.Item("Memo1") = txtMemo1.Text
                objDataRow.Item("Memo2") = txtMemo2.Text
                Select Case lstShuushi.Text
                    Case "収入"
                        objDataRow.Item("YGenkinKB") = True
                        objDataRow.Item("SGenkinKB") = False
                        objDataRow.Item("YKouzaKB") = False
                        objDataRow.Item("SKouzaKB") = False
                    Case "支出"
                        objDataRow.Item("YGenkinKB") = False
                        objDataRow.Item("SGenkinKB") = True
                        objDataRow.Item("YKouzaKB") = False
                        objDataRow.Item("SKouzaKB") = False
                End Select
                objDataRow.Item("SetainushiKB") = IIf(lblButtonKB.Text = "", 1, lblButtonKB.Text)
                objDataRow.Item("SeiriNo") = IIf(numSeiriNo.Value Is Nothing, 0, numSeiriNo.Value)
                ' ID is assigned last. The @ID parameter reads the row's current value, so the
                ' WHERE clause uses the ID held in txtID.
                objDataRow.Item("ID") = txtID.Text

            End If
            ' Update runs the INSERT or UPDATE for the one changed row. Errors are shown here and
            ' recorded in blnRegisterFailed, which callers check before going on.
            objDataAdapter.Update(ds, "Meisai")
        Catch exExcept As Exception
            'エラー発生時に処理を中止し、エラーメッセージを表示する
            blnRegisterFailed = True
            MessageBox.Show(exExcept.Message, "更新", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            'データベースとの接続が開かれていれば閉じる
            If Not KOleDbconnection Is Nothing Then
                KOleDbconnection.Close()
            End If
            objDataAdapter.Dispose()
            ds.Dispose()
        End Try
    End Sub

#End Region

#Region "終了処理 ****************************************************************************"

    ''' <summary>
    ''' Saves without closing. Nothing else happens when EditLineFlg is set, when validation fails,
    ''' when the user answers No, or when the save fails. After a successful save, the house number,
    ''' householder and amount are copied to KRHouseNo, KRSetainushi and KRKingaku, and KB becomes
    ''' True so that the next RegisterIEMeisai takes the update branch.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        If EditLineFlg <> True Then
            If ErrorChecked() = False Then
                If MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    RegisterIEMeisai()
                    If blnRegisterFailed Then Exit Sub
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If
        KRHouseNo = lblHouseNo.Text
        KRSetainushi = txtSetainushi.Text
        KRKingaku = numKingaku.Value
        KB = True
    End Sub

    ''' <summary>
    ''' Opens the help page address with the system's default handler through Process.Start.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        '使い方/FAQ
        System.Diagnostics.Process.Start("http://help.example")
    End Sub

    ''' <summary>
    ''' Saves and closes. Yes saves, and the handler stops if the save failed; No closes without
    ''' saving. When ErrorChecked reports an error, its message is shown and the code then goes on
    ''' to close. Setting EditLineFlg before Close makes the Closing handler skip its own question.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        If EditLineFlg <> True Then
            If ErrorChecked() = False Then
                If MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    RegisterIEMeisai()
                    If blnRegisterFailed Then Exit Sub
                Else
                    ' 保存せずに閉じる
                End If
            End If
        Else
            Exit Sub
        End If
        FormName = "frmMeisaiInput2"
        EditLineFlg = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts the remote support program from a fixed path with Shell after checking that the file
    ''' exists. If the file is missing, a warning is shown instead.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        '遠隔サポート
        Dim strFileName As String = "C:\CALTARIO\enkaku.exe"
        Dim pass As String = System.IO.Path.GetFullPath(strFileName)
        If System.IO.File.Exists(strFileName) = False Then
            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", "遠隔サポートプログラム", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Shell(strFileName, AppWinStyle.NormalFocus)
    End Sub

#End Region

    ''' <summary>
    ''' Asks FormInitRMaxID for a value derived from the highest SeiriNo among rows that share the
    ''' three kamoku numbers, with empty labels counting as 0. For example, labels "3", "" and "7"
    ''' give the filter DkamokuNo=3, CkamokuNo=0 and SkamokuNo=7, and the numbers are concatenated
    ''' into the SQL text.
    ''' </summary>
    Private Function InitMaxSeiriNo() As String
        Return CommandDataSet.FormInitRMaxID( _
                    "SELECT Max(Meisai.SeiriNo) AS TotalCount FROM Meisai WHERE (((Meisai.DkamokuNo)=" & IIf(lblDkamokuNo.Text = "", 0, lblDkamokuNo.Text).ToString & ") AND " & _
                    "((Meisai.CkamokuNo)=" & IIf(lblCkamokuNo.Text = "", 0, lblCkamokuNo.Text).ToString & ") AND ((Meisai.SkamokuNo)=" & _
                    IIf(lblSkamokuNo.Text = "", 0, lblSkamokuNo.Text).ToString & "));", _
                    "Meisai", "").ToString
    End Function

    ''' <summary>
    ''' Maps the button number to a template path from the ini values: 1 for the receiving slip, 2
    ''' for the disbursement slip, 3 for the receipt. An empty path stops with a message that points
    ''' to the slip design setting. The extension, compared in lower case, picks the .xls or .xlsx
    ''' report control, and any other extension prints nothing.
    ''' </summary>
    Private Sub Printxls(ByVal intSelectButton As Integer)
        Dim strSelectFilePath As String = ""

        Select Case intSelectButton
            Case 1
                strSelectFilePath = InitialValues.IniKeiri_InitialValues("FilePathReceivingSlip").ToString '入金伝票
            Case 2
                strSelectFilePath = InitialValues.IniKeiri_InitialValues("FilePathDisbursementSlip").ToString '出金伝票
            Case 3
                strSelectFilePath = InitialValues.IniKeiri_InitialValues("FilePathReceipt").ToString '領収書
        End Select

        If strSelectFilePath = "" Then
            MessageBox.Show("ファイルが設定されていません。" & vbCr & "現金・口座別明細画面のツールバーにあります「伝票デザイン設定」にて設定して下さい。", "伝票印刷", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        '使用エクセルのバージョンによって使用するコントロールを選ぶ
        Select Case System.IO.Path.GetExtension(strSelectFilePath).ToLower
            Case ".xls"
                PreView_Xls(strSelectFilePath)
            Case ".xlsx"
                PreView_Xlsx(strSelectFilePath)
        End Select

    End Sub

    ''' <summary>
    ''' Opens the template in XlsReportCtrl1, begins a page on sheet1, and sets the report Name to
    ''' 支出 or 収入 according to 収支. It then fills the cells through SetData_xls, ends the page and
    ''' shows the preview window. Any exception from the control is shown in a message box.
    ''' </summary>
    Private Sub PreView_Xls(ByVal strSelectFilePath As String)
        Try

            Me.XlsReportCtrl1.FileName = strSelectFilePath

            Me.XlsReportCtrl1.Start.File()
            Me.XlsReportCtrl1.Page.Begin("sheet1", "1")
            ' Both branches fill the same cells. Only the report Name differs, and any text other
            ' than 支出 counts as 収入.
            Select Case lstShuushi.Text
                Case "支出"
                    Me.XlsReportCtrl1.Name = "支出"
                    SetData_xls()
                Case Else
                    Me.XlsReportCtrl1.Name = "収入"
                    SetData_xls()
            End Select
            Me.XlsReportCtrl1.Page.End()

            ' The zoom setting is an integer cast straight to the control's zoom enumeration.
            Me.XlsReportCtrl1.Option.ViewZoom = CType(-2, VBReport.XlsReportCtrl.xlViewZoom)
            Me.XlsReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"

            Me.XlsReportCtrl1.Out.PreView()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "沙羅.NET エクセルプレビュー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as PreView_Xls, using XlsxReportCtrl1 and SetData_xlsx.
    ''' </summary>
    Private Sub PreView_Xlsx(ByVal strSelectFilePath As String)
        Try

            Me.XlsxReportCtrl1.FileName = strSelectFilePath

            Me.XlsxReportCtrl1.Start.File()
            Me.XlsxReportCtrl1.Page.Begin("sheet1", "1")
            Select Case lstShuushi.Text
                Case "支出"
                    Me.XlsxReportCtrl1.Name = "支出"
                    SetData_xlsx()
                Case Else
                    Me.XlsxReportCtrl1.Name = "収入"
                    SetData_xlsx()
            End Select
            Me.XlsxReportCtrl1.Page.End()

            Me.XlsxReportCtrl1.Option.ViewZoom = CType(-2, VBReport6.xlViewZoom)
            Me.XlsxReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"

            Me.XlsxReportCtrl1.Out.PreView()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "沙羅.NET エクセルプレビュー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the form's values into named placeholder cells on the open page. If there is a date,
    ''' it looks up the era name for that date's year in MasterYear, builds the year text, and sets
    ''' dtNow from the date so dtNow supplies the written-date cells. For kind "1" rows it reads the
    ''' Believer row for the house number and fills the postal code, address and telephone cells
    ''' under both their Japanese and their English placeholder names. The outer empty Catch stops
    ''' at the first error and leaves the later cells unset, with no message.
    ''' </summary>
    Private Sub SetData_xls()
        Try

            Dim strYear As String
            Dim strNengou As String
            Dim lngNowSoftID As Long

            If txtMeisaiDate.Text <> "" Then
                '西暦と年号を取得し表示します。
                lngNowSoftID = SARASoftName
                ' SARASoftName is 0 only around the MasterYear lookup. It is restored right after,
                ' even when the lookup throws, because the inner Catch swallows the error.
                SARASoftName = 0

                '年号を取得します。

                Try
                    strNengou = CommandDataSet.FormInitSelectData( _
                                        "SELECT Name FROM MasterYear WHERE Code=" & DateTime.Parse(txtMeisaiDate.Text).Year & ";", _
                                        "MasterYear", _
                                        "Name").ToString
                    ' If no era name is found or the lookup fails, strYear stays Nothing.
                    ' Concatenating Nothing gives an empty string, so the 年度 cell then holds only
                    ' the bracketed note with no year text.
                    If strNengou <> "" Then
                        strYear = clsConversionJapaneseCalendar.Get_The_Correct_Year(DateTime.Parse(txtMeisaiDate.Text), strNengou, False) & "度"
                    End If
                Catch exExcept As Exception
                End Try

                SARASoftName = lngNowSoftID

                Me.XlsReportCtrl1.Cell("**年度").Value = "(" & strYear & "　記帳しない)"
                ' Without a date, dtNow keeps whatever value it held before, and that value is
                ' printed.
                dtNow.Value = GrapeCity.Win.Input.DateTimeEx.Parse(txtMeisaiDate.Text)
            End If

            ' The .xls path writes dtNow.DisplayText here, whereas SetData_xlsx writes dtNow.Text.
            Me.XlsReportCtrl1.Cell("**記入年月日").Value = dtNow.DisplayText
            Me.XlsReportCtrl1.Cell("**大科目名").Value = txtDkamokuName.Text
            Me.XlsReportCtrl1.Cell("**中科目名").Value = txtCkamokuName.Text
            Me.XlsReportCtrl1.Cell("**小科目名").Value = txtSkoumokuName.Text
            ' The 表示順 cell receives SeiriNo, not Hyouzijun.
            Me.XlsReportCtrl1.Cell("**表示順").Value = numSeiriNo.Value
            Me.XlsReportCtrl1.Cell("**金額").Value = numKingaku.Value
            Me.XlsReportCtrl1.Cell("**相手先名").Value = txtSetainushi.Text
            Me.XlsReportCtrl1.Cell("**備考1").Value = txtMemo1.Text
            Me.XlsReportCtrl1.Cell("**備考2").Value = txtMemo2.Text

            ''実印・認印対応
            Me.XlsReportCtrl1.Cell("**PrintDate").Value = dtNow.Text


            ''領収書の名前欄用
            Me.XlsReportCtrl1.Cell("**Name").Value = txtSetainushi.Text
            Me.XlsReportCtrl1.Cell("**Tekiyou").Value = txtMemo1.Text
            Me.XlsReportCtrl1.Cell("**Kingaku").Value = numKingaku.Value

            Me.XlsReportCtrl1.Cell("**HouseNo").Value = lblHouseNo.Text
            Me.XlsReportCtrl1.Cell("**通番").Value = txtID.Text
            Me.XlsReportCtrl1.Cell("**家番号").Value = lblHouseNo.Text

            ' Two kanji renderings of the amount are written: one from ChineseNumeralConversion
            ' and one from ChineseNumeralConversionOldCharacterForm.
            Me.XlsReportCtrl1.Cell("**金額漢数字").Value = ChineseNumeralConversion.VarKanjiConversion(numKingaku.Value)
            Me.XlsReportCtrl1.Cell("**金額漢数字旧体").Value = ChineseNumeralConversionOldCharacterForm.VarKanjiConversion(numKingaku.Value)

            ' Only kind "1" gets an address lookup; Company and Yakusou rows get no address cells.
            If lblButtonKB.Text = "1" Then
                Dim objDataAdapter As System.Data.OleDb.OleDbDataAdapter
                Dim objDataSet As System.Data.DataSet
                Try
                    ' Uses the separate objOleDbconnection, pointed at the Jet database named by
                    ' the SaraFileName ini value, rather than the KOleDbconnection used for
                    ' Meisai.
                    objOleDbconnection.ConnectionString _
                        = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SaraFileName").ToString & ";Persist Security Info=False"

                    'オリジナルの数（追加前）で定義する
                    objDataAdapter = New System.Data.OleDb.OleDbDataAdapter( _
                        "SELECT * FROM Believer WHERE HouseNo=?" _
                        , objOleDbconnection)
                    ' The house number label is bound as a Double parameter. A non-numeric label
                    ' fails here, and the message box below shows the error.
                    objDataAdapter.SelectCommand.Parameters.Add("@HouseNo", System.Data.OleDb.OleDbType.Double).Value = lblHouseNo.Text
                    objDataSet = New System.Data.DataSet()
                    objDataAdapter.Fill(objDataSet, "Believer")

                    ' Only the first matching Believer row is used. With no match, the address
                    ' cells keep whatever the template holds.
                    If objDataSet.Tables("Believer").DefaultView.Count <> 0 Then
                        Me.XlsReportCtrl1.Cell("**郵便番号").Value = objDataSet.Tables("Believer").DefaultView(0).Item("PostalCode").ToString
                        Me.XlsReportCtrl1.Cell("**住所上段").Value = objDataSet.Tables("Believer").DefaultView(0).Item("Address1").ToString
                        Me.XlsReportCtrl1.Cell("**住所下段").Value = objDataSet.Tables("Believer").DefaultView(0).Item("Address2").ToString
                        Me.XlsReportCtrl1.Cell("**電話番号").Value = objDataSet.Tables("Believer").DefaultView(0).Item("Telephone").ToString

                        Me.XlsReportCtrl1.Cell("**PostalCode").Value = objDataSet.Tables("Believer").DefaultView(0).Item("PostalCode").ToString
                        Me.XlsReportCtrl1.Cell("**Address1").Value = objDataSet.Tables("Believer").DefaultView(0).Item("Address1").ToString
                        Me.XlsReportCtrl1.Cell("**Address2").Value = objDataSet.Tables("Believer").DefaultView(0).Item("Address2").ToString
                        Me.XlsReportCtrl1.Cell("**Telephone").Value = objDataSet.Tables("Believer").DefaultView(0).Item("Telephone").ToString
                    End If
                Catch exExcept As Exception
                    MessageBox.Show(exExcept.Message)
                Finally
                    'データベースとの接続が開かれていれば閉じる
                    If Not objOleDbconnection Is Nothing Then
                        objOleDbconnection.Close()
                    End If
                    objDataAdapter.Dispose()
                    objDataSet.Dispose()
                End Try
            End If

            ' Centers the printed page horizontally after all the cell values are written.
            Me.XlsReportCtrl1.Page.Attr.Center = VBReport.XlsReportCtrl.xlPageCenter.Horizontal


        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Fills the same cells as SetData_xls, but on XlsxReportCtrl1, and the 記入年月日 cell takes
    ''' dtNow.Text instead of DisplayText.
    ''' </summary>
    Private Sub SetData_xlsx()
        Try

            Dim strYear As String
            Dim strNengou As String
            Dim lngNowSoftID As Long

            If txtMeisaiDate.Text <> "" Then
                '西暦と年号を取得し表示します。
                lngNowSoftID = SARASoftName
                SARASoftName = 0

                '年号を取得します。

                Try
                    strNengou = CommandDataSet.FormInitSelectData( _
                                        "SELECT Name FROM MasterYear WHERE Code=" & DateTime.Parse(txtMeisaiDate.Text).Year & ";", _
                                        "MasterYear", _
                                        "Name").ToString
                    If strNengou <> "" Then
                        strYear = clsConversionJapaneseCalendar.Get_The_Correct_Year(DateTime.Parse(txtMeisaiDate.Text), strNengou, False) & "度"
                    End If
                Catch exExcept As Exception
                End Try

                SARASoftName = lngNowSoftID

                Me.XlsxReportCtrl1.Cell("**年度").Value = "(" & strYear & "　記帳しない)"
                dtNow.Value = GrapeCity.Win.Input.DateTimeEx.Parse(txtMeisaiDate.Text)
            End If

            Me.XlsxReportCtrl1.Cell("**記入年月日").Value = dtNow.Text
            Me.XlsxReportCtrl1.Cell("**大科目名").Value = txtDkamokuName.Text
            Me.XlsxReportCtrl1.Cell("**中科目名").Value = txtCkamokuName.Text
            Me.XlsxReportCtrl1.Cell("**小科目名").Value = txtSkoumokuName.Text
            Me.XlsxReportCtrl1.Cell("**表示順").Value = numSeiriNo.Value
            Me.XlsxReportCtrl1.Cell("**金額").Value = numKingaku.Value
            Me.XlsxReportCtrl1.Cell("**相手先名").Value = txtSetainushi.Text
            Me.XlsxReportCtrl1.Cell("**備考1").Value = txtMemo1.Text
            Me.XlsxReportCtrl1.Cell("**備考2").Value = txtMemo2.Text

            ''実印・認印対応
            Me.XlsxReportCtrl1.Cell("**PrintDate").Value = dtNow.Text


            ''領収書の名前欄用
            Me.XlsxReportCtrl1.Cell("**Name").Value = txtSetainushi.Text
            Me.XlsxReportCtrl1.Cell("**Tekiyou").Value = txtMemo1.Text
            Me.XlsxReportCtrl1.Cell("**Kingaku").Value = numKingaku.Value

            Me.XlsxReportCtrl1.Cell("**HouseNo").Value = lblHouseNo.Text
            Me.XlsxReportCtrl1.Cell("**通番").Value = txtID.Text
            Me.XlsxReportCtrl1.Cell("**家番号").Value = lblHouseNo.Text

            Me.XlsxReportCtrl1.Cell("**金額漢数字").Value = ChineseNumeralConversion.VarKanjiConversion(numKingaku.Value)
            Me.XlsxReportCtrl1.Cell("**金額漢数字旧体").Value = ChineseNumeralConversionOldCharacterForm.VarKanjiConversion(numKingaku.Value)

            If lblButtonKB.Text = "1" Then
                Dim objDataAdapter As System.Data.OleDb.OleDbDataAdapter
                Dim objDataSet As System.Data.DataSet
                Try
                    objOleDbconnection.ConnectionString _
                        = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SaraFileName").ToString & ";Persist Security Info=False"

                    'オリジナルの数（追加前）で定義する
                    objDataAdapter = New System.Data.OleDb.OleDbDataAdapter( _
                        "SELECT * FROM Believer WHERE HouseNo=?" _
                        , objOleDbconnection)
                    objDataAdapter.SelectCommand.Parameters.Add("@HouseNo", System.Data.OleDb.OleDbType.Double).Value = lblHouseNo.Text
                    objDataSet = New System.Data.DataSet()
                    objDataAdapter.Fill(objDataSet, "Believer")

                    If objDataSet.Tables("Believer").DefaultView.Count <> 0 Then
                        Me.XlsxReportCtrl1.Cell("**郵便番号").Value = objDataSet.Tables("Believer").DefaultView(0).Item("PostalCode").ToString
                        Me.XlsxReportCtrl1.Cell("**住所上段").Value = objDataSet.Tables("Believer").DefaultView(0).Item("Address1").ToString
                        Me.XlsxReportCtrl1.Cell("**住所下段").Value = objDataSet.Tables("Believer").DefaultView(0).Item("Address2").ToString
                        Me.XlsxReportCtrl1.Cell("**電話番号").Value = objDataSet.Tables("Believer").DefaultView(0).Item("Telephone").ToString

                        Me.XlsxReportCtrl1.Cell("**PostalCode").Value = objDataSet.Tables("Believer").DefaultView(0).Item("PostalCode").ToString
                        Me.XlsxReportCtrl1.Cell("**Address1").Value = objDataSet.Tables("Believer").DefaultView(0).Item("Address1").ToString
                        Me.XlsxReportCtrl1.Cell("**Address2").Value = objDataSet.Tables("Believer").DefaultView(0).Item("Address2").ToString
                        Me.XlsxReportCtrl1.Cell("**Telephone").Value = objDataSet.Tables("Believer").DefaultView(0).Item("Telephone").ToString
                    End If
                Catch exExcept As Exception
                    MessageBox.Show(exExcept.Message)
                Finally
                    'データベースとの接続が開かれていれば閉じる
                    If Not objOleDbconnection Is Nothing Then
                        objOleDbconnection.Close()
                    End If
                    objDataAdapter.Dispose()
                    objDataSet.Dispose()
                End Try
            End If

            Me.XlsxReportCtrl1.Page.Attr.Center = VBReport6.xlPageCenter.Horizontal

        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Saves first unless EditLineFlg is set; a validation error or a failed save stops before
    ''' printing. Afterwards it clears EditLineFlg and sets KB to True, so a later save updates this
    ''' row instead of inserting it again, and then prints template 1, the receiving slip.
    ''' </summary>
    Private Sub btnPrintReceivingSlip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintReceivingSlip.Click
        If EditLineFlg <> True Then
            If ErrorChecked() = False Then
                RegisterIEMeisai()
                If blnRegisterFailed Then Exit Sub
            Else
                Exit Sub
            End If
        End If
        FormName = "frmMeisaiInput2"
        EditLineFlg = False
        KB = True
        Printxls(1) '(摘要直接書)
    End Sub

    ''' <summary>
    ''' Same sequence as btnPrintReceivingSlip_Click, printing template 2, the disbursement slip.
    ''' </summary>
    Private Sub btnPrintDisbursementSlip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintDisbursementSlip.Click
        If EditLineFlg <> True Then
            If ErrorChecked() = False Then
                RegisterIEMeisai()
                If blnRegisterFailed Then Exit Sub
            Else
                Exit Sub
            End If
        End If

        FormName = "frmMeisaiInput2"
        EditLineFlg = False
        KB = True

        Printxls(2) '(摘要直接書)
    End Sub

    ''' <summary>
    ''' Same sequence as btnPrintReceivingSlip_Click, printing template 3, the receipt.
    ''' </summary>
    Private Sub btnPrintReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintReceipt.Click
        If EditLineFlg <> True Then
            If ErrorChecked() = False Then
                RegisterIEMeisai()
                If blnRegisterFailed Then Exit Sub
            Else
                Exit Sub
            End If
        End If

        FormName = "frmMeisaiInput2"
        EditLineFlg = False
        KB = True

        Printxls(3) '(摘要直接書)
    End Sub

    ''' <summary>
    ''' Hides GroupBox1 when AppSoftID is "N" and shows it otherwise, including when AppSoftID is
    ''' Nothing. The householder button caption is the CultType ini value followed by 選択. KB chooses
    ''' new-entry mode (FormInit) or edit mode (FormInitEdit), and the button captions for that mode
    ''' are set first. EditLineFlg is reset here because it is shared and may still be True from a
    ''' previous form.
    ''' </summary>
    Private Sub frmMeisaiInput2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Select Case AppSoftID
            Case "N" '寺院向け家計簿
                GroupBox1.Visible = False
            Case Else '個人向け家計簿 or Nothing
                GroupBox1.Visible = True
        End Select

        btnSelectHuman.Text = InitialValues.IniBeliever_InitialValues("CultType").ToString & "選択"
        If KB = False Then
            InitialValues_ButtonName.VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnNotRegister)
            FormInit()
        Else
            InitialValues_ButtonName.VarButtonNameDesignationConversion(1, 0, btnRegister, btnNextRegister, btnNotRegister)
            FormInitEdit()
        End If


        EditLineFlg = False
        txtMeisaiDate.Focus()

    End Sub

    ''' <summary>
    ''' Copies the chosen day into the date box as a short date. Typing in the box does not move the
    ''' calendar.
    ''' </summary>
    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        txtMeisaiDate.Text = MonthCalendar1.SelectionRange.Start.ToShortDateString
    End Sub

    ''' <summary>
    ''' Yes saves, No closes without saving, and Cancel keeps the form open; a validation error also
    ''' keeps it open. EditLineFlg is set before Close so that Closing does not ask again.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        If EditLineFlg <> True Then
            If ErrorChecked() = False Then
                Select Case MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case DialogResult.Yes
                        RegisterIEMeisai()
                    Case DialogResult.Cancel
                        Exit Sub
                End Select
            Else
                Exit Sub
            End If
        End If

        FormName = "frmMeisaiInput2"
        EditLineFlg = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Asks the same save question as btnRegister, then prepares a new entry on the same form: KB
    ''' becomes False for the insert branch, the new-entry captions are set, and FormInit runs. The
    ''' date entered before is kept: it is saved in strYear, restored after FormInit has overwritten
    ''' it with today, and the calendar is moved to it.
    ''' </summary>
    Private Sub btnNextRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextRegister.Click
        Dim strYear As String

        If EditLineFlg <> True Then
            If ErrorChecked() = False Then
                Select Case MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case DialogResult.Yes
                        RegisterIEMeisai()
                    Case DialogResult.Cancel
                        Exit Sub
                End Select
            Else
                Exit Sub
            End If
        End If
        FormName = "frmMeisaiInput2"
        KB = False
        InitialValues_ButtonName.VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnNotRegister)
        ' strYear holds the full date text, not only the year.
        strYear = txtMeisaiDate.Text
        FormInit()
        txtMeisaiDate.Text = strYear
        If strYear <> "" Then
            MonthCalendar1.SetDate(CDate(strYear))
        End If
    End Sub

    ''' <summary>
    ''' Closes without saving. Setting EditLineFlg first keeps Closing from asking.
    ''' </summary>
    Private Sub btnNotRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotRegister.Click
        EditLineFlg = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs for every close, including Me.Close from the buttons and the window's own close box.
    ''' </summary>
    Private Sub frmMeisaiInput2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The save question appears only when no button has set EditLineFlg first. A validation
        ' error skips the question and keeps the form open.
        If EditLineFlg <> True Then
            If ErrorChecked() = False Then
                Select Case MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case DialogResult.Yes
                        RegisterIEMeisai()
                        ' After a failed save, e.Cancel keeps the form open with its data still
                        ' entered.
                        If blnRegisterFailed Then e.Cancel = True : Exit Sub
                    Case DialogResult.Cancel
                        e.Cancel = True
                        Exit Sub
                End Select
            Else
                e.Cancel = True
                Exit Sub
            End If
        End If
        FormName = "frmMeisaiInput2"

        ' Once closing goes ahead, both report controls are disposed, and any error from Dispose
        ' is ignored.
        Try
            XlsReportCtrl1.Dispose()
            XlsxReportCtrl1.Dispose()
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Returns True at the first problem found, after showing its message and focusing that
    ''' control; False means every check passed. The checks run in order: a non-empty date must
    ''' satisfy IsDate, the amount must be numeric, and the display order must be numeric and not
    ''' negative. Each memo may then hold at most 255 characters, the size of the Memo1 and Memo2
    ''' parameters. An empty date and Nothing values pass.
    ''' </summary>
    Private Function ErrorChecked() As Boolean
        'エラー有りの場合、Trueを返却する
        ErrorChecked = False
        If txtMeisaiDate.Text <> "" Then
            If IsDate(txtMeisaiDate.Text) = False Then
                MessageBox.Show(ERRORMSG.InitErrorMsg(1), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtMeisaiDate.Focus()
                ErrorChecked = True
                Exit Function
            End If
        End If
        If numKingaku.Value Is Nothing = False Then
            If IsNumeric(numKingaku.Value) = False Then
                MessageBox.Show(ERRORMSG.InitErrorMsg(2), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                numKingaku.Focus()
                ErrorChecked = True
                Exit Function
            End If
        End If
        ' The sign test looks at the first character of the value's text. For example, -3 gives
        ' "-3" and is rejected, while 0 gives "0" and passes.
        If numHyouzijun.Value Is Nothing = False Then
            'メッセージを「表示順は半角数字のみです」に取繕いました
            If IsNumeric(numHyouzijun.Value) = False Then
                MessageBox.Show("表示順は" & ERRORMSG.InitErrorMsg(2), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                numHyouzijun.Focus()
                ErrorChecked = True
                Exit Function
            End If
            '表示順がマイナスの場合はエラーにする
            If Strings.Left(numHyouzijun.Value.ToString, 1) = "-" Then
                MessageBox.Show(ERRORMSG.InitErrorMsg(3), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                numHyouzijun.Focus()
                ErrorChecked = True
                Exit Function
            End If
        End If
        If txtMemo1.Text <> "" Then
            ' Len counts characters rather than bytes, so 255 Japanese characters pass and 256
            ' fail.
            If Len(txtMemo1.Text) > 255 Then
                MessageBox.Show(ERRORMSG.InitErrorMsg(4), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtMemo1.Focus()
                ErrorChecked = True
                Exit Function
            End If
        End If
        If txtMemo2.Text <> "" Then
            If Len(txtMemo2.Text) > 255 Then
                MessageBox.Show(ERRORMSG.InitErrorMsg(4), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtMemo2.Focus()
                ErrorChecked = True
                Exit Function
            End If
        End If

    End Function

End Class
