<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKeiri
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents dtDisplayDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSelectDateDisplay As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem39 = New System.Windows.Forms.MenuItem
        Me.MenuItem40 = New System.Windows.Forms.MenuItem
        Me.MenuItem48 = New System.Windows.Forms.MenuItem
        Me.MenuItem49 = New System.Windows.Forms.MenuItem
        Me.MenuItem52 = New System.Windows.Forms.MenuItem
        Me.MenuItem58 = New System.Windows.Forms.MenuItem
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.lstKouza = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtDisplayDate = New System.Windows.Forms.DateTimePicker
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnSelectDateDisplay = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtOpeningBalance = New System.Windows.Forms.TextBox
        Me.txtKishuzan = New System.Windows.Forms.TextBox
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.lblSearchKB = New System.Windows.Forms.Label
        Me.lblCount = New System.Windows.Forms.Label
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView
        Me.conMeisai = New System.Data.OleDb.OleDbConnection
        Me.daMeisai = New System.Data.OleDb.OleDbDataAdapter
        Me.dsMeisai = New dsCashbook
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        Me.MenuItem1.Text = "出納帳(&B)"
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem14, Me.MenuItem17, Me.MenuItem39, Me.MenuItem40, Me.MenuItem58})
        Me.MenuItem14.Text = "現金出納帳"
        Me.MenuItem17.Text = "預金出納帳"
        Me.MenuItem39.Text = "仕入"
        Me.MenuItem40.Text = "諸経費"
        Me.MenuItem58.Text = "源泉所得税"
        Me.MenuItem2.Text = "明細(&M)"
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem48, Me.MenuItem49, Me.MenuItem52})
        Me.MenuItem48.Text = "不足明細"
        Me.MenuItem49.Text = "現金支払伝票"
        Me.MenuItem52.Text = "本科目一致明細"
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(72, 24)
        Me.ToolBar1.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.ToolBar1.Wrappable = True
        Me.ToolBar1.Name = "ToolBar1"
        For Each ButtonText As String In New String() {"新規入力", "訂正", "預金", "引出", "口座間移動", "複写", "上へ", "下へ", _
                "一番上へ", "一番下へ", "削除", "検索", "印刷", "検索前に戻す", "終了"}
            Me.ToolBar1.Buttons.Add(ButtonText)
        Next
        '
        'Label1 / lstKouza
        '
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(8, 68)
        Me.Label1.Size = New System.Drawing.Size(48, 20)
        Me.Label1.Text = "口座"
        Me.lstKouza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstKouza.Location = New System.Drawing.Point(56, 64)
        Me.lstKouza.Name = "lstKouza"
        Me.lstKouza.Size = New System.Drawing.Size(160, 20)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.btnPrevious, Me.dtDisplayDate, Me.btnNext, Me.btnSelectDateDisplay})
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Location = New System.Drawing.Point(228, 52)
        Me.GroupBox1.Size = New System.Drawing.Size(420, 44)
        Me.GroupBox1.Text = "表示日"
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(8, 18)
        Me.Label3.Size = New System.Drawing.Size(56, 20)
        Me.Label3.Text = "日付まで"
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Location = New System.Drawing.Point(64, 15)
        Me.btnPrevious.Size = New System.Drawing.Size(40, 23)
        Me.btnPrevious.Text = "前月"
        Me.dtDisplayDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtDisplayDate.Name = "dtDisplayDate"
        Me.dtDisplayDate.Location = New System.Drawing.Point(108, 16)
        Me.dtDisplayDate.Size = New System.Drawing.Size(130, 20)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Location = New System.Drawing.Point(242, 15)
        Me.btnNext.Size = New System.Drawing.Size(40, 23)
        Me.btnNext.Text = "翌月"
        Me.btnSelectDateDisplay.Name = "btnSelectDateDisplay"
        Me.btnSelectDateDisplay.Location = New System.Drawing.Point(290, 15)
        Me.btnSelectDateDisplay.Size = New System.Drawing.Size(120, 23)
        Me.btnSelectDateDisplay.Text = "選択した日付で表示"
        '
        'Label2 / txtOpeningBalance, Label4 / txtKishuzan, lblStartDate, lblSearchKB, Label5 / lblCount
        '
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(8, 104)
        Me.Label2.Size = New System.Drawing.Size(64, 20)
        Me.Label2.Text = "期首残高"
        Me.txtOpeningBalance.Name = "txtOpeningBalance"
        Me.txtOpeningBalance.Location = New System.Drawing.Point(72, 100)
        Me.txtOpeningBalance.Size = New System.Drawing.Size(100, 20)
        Me.txtOpeningBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOpeningBalance.Text = "0"
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(184, 104)
        Me.Label4.Size = New System.Drawing.Size(64, 20)
        Me.Label4.Text = "繰越残高"
        Me.txtKishuzan.Name = "txtKishuzan"
        Me.txtKishuzan.Location = New System.Drawing.Point(248, 100)
        Me.txtKishuzan.Size = New System.Drawing.Size(100, 20)
        Me.txtKishuzan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKishuzan.ReadOnly = True
        Me.txtKishuzan.Text = "0"
        Me.lblStartDate.Location = New System.Drawing.Point(360, 104)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(100, 20)
        Me.lblSearchKB.Location = New System.Drawing.Point(464, 104)
        Me.lblSearchKB.Name = "lblSearchKB"
        Me.lblSearchKB.Size = New System.Drawing.Size(24, 20)
        Me.lblSearchKB.Visible = False
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(660, 68)
        Me.Label5.Size = New System.Drawing.Size(40, 20)
        Me.Label5.Text = "件数"
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Location = New System.Drawing.Point(700, 68)
        Me.lblCount.Size = New System.Drawing.Size(60, 20)
        Me.lblCount.Text = "0"
        '
        'FpSpread1
        '
        Me.FpSpread1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or _
            System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FpSpread1.Location = New System.Drawing.Point(8, 128)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Size = New System.Drawing.Size(984, 432)
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView1})
        '
        'conMeisai / daMeisai / dsMeisai
        '
        Me.daMeisai.SelectCommand = New System.Data.OleDb.OleDbCommand
        Me.dsMeisai.DataSetName = "dsCashbook"
        '
        'frmKeiri
        '
        Me.ClientSize = New System.Drawing.Size(1000, 568)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ToolBar1, Me.Label1, Me.lstKouza, Me.GroupBox1, Me.Label2, Me.txtOpeningBalance, _
            Me.Label4, Me.txtKishuzan, Me.lblStartDate, Me.lblSearchKB, Me.Label5, Me.lblCount, Me.FpSpread1})
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmKeiri"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "現金・口座別明細"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

        AddHandler Me.Load, AddressOf Me.frmKeiri_Load
        AddHandler Me.Closing, AddressOf Me.frmKeiri_Closing
        AddHandler Me.ToolBar1.ButtonClick, AddressOf Me.ToolBar1_ButtonClick
        AddHandler Me.lstKouza.SelectedValueChanged, AddressOf Me.lstKouza_SelectedValueChanged
        AddHandler Me.btnPrevious.Click, AddressOf Me.btnPrevious_Click
        AddHandler Me.btnNext.Click, AddressOf Me.btnNext_Click
        AddHandler Me.btnSelectDateDisplay.Click, AddressOf Me.btnSelectDateDisplay_Click
    End Sub

End Class
