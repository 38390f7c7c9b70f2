Partial Public Class frmMeisaiInput2
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents txtSkoumokuName As System.Windows.Forms.TextBox
    Friend WithEvents txtDkamokuName As System.Windows.Forms.TextBox
    Friend WithEvents txtCkamokuName As System.Windows.Forms.TextBox
    Friend WithEvents txtSetainushi As System.Windows.Forms.TextBox
    Friend WithEvents txtMemo2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMemo1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMeisaiDate As System.Windows.Forms.TextBox
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents btnKako2 As System.Windows.Forms.Button
    Friend WithEvents btnKako1 As System.Windows.Forms.Button
    Friend WithEvents lblSkamokuNo As System.Windows.Forms.Label
    Friend WithEvents lblCkamokuNo As System.Windows.Forms.Label
    Friend WithEvents lblDkamokuNo As System.Windows.Forms.Label
    Friend WithEvents lblHouseNo As System.Windows.Forms.Label
    Friend WithEvents btnHanyou As System.Windows.Forms.Button
    Friend WithEvents btnNotRegister As System.Windows.Forms.Button
    Friend WithEvents btnNextRegister As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnYakusou As System.Windows.Forms.Button
    Friend WithEvents btnBikou2 As System.Windows.Forms.Button
    Friend WithEvents btnBikou1 As System.Windows.Forms.Button
    Friend WithEvents txtID As System.Windows.Forms.Label
    Friend WithEvents btnCompany As System.Windows.Forms.Button
    Friend WithEvents btnSelectHuman As System.Windows.Forms.Button
    Friend WithEvents lstShuushi As System.Windows.Forms.ComboBox
    Friend WithEvents lblButtonKB As System.Windows.Forms.Label
    Friend WithEvents numSeiriNo As GrapeCity.Win.Input.Number
    Friend WithEvents numHyouzijun As GrapeCity.Win.Input.Number
    Friend WithEvents numKingaku As GrapeCity.Win.Input.Number
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnPrintReceivingSlip As System.Windows.Forms.Button
    Friend WithEvents btnPrintDisbursementSlip As System.Windows.Forms.Button
    Friend WithEvents btnPrintReceipt As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents XlsReportCtrl1 As VBReport.XlsReportCtrl.XlsReportCtrl
    Friend WithEvents dtNow As GrapeCity.Win.Input.Date
    Friend WithEvents XlsxReportCtrl1 As VBReport6.XlsxReportCtrl
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMeisaiInput2))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.txtSkoumokuName = New System.Windows.Forms.TextBox
        Me.txtDkamokuName = New System.Windows.Forms.TextBox
        Me.txtCkamokuName = New System.Windows.Forms.TextBox
        Me.txtSetainushi = New System.Windows.Forms.TextBox
        Me.txtMemo2 = New System.Windows.Forms.TextBox
        Me.txtMemo1 = New System.Windows.Forms.TextBox
        Me.txtMeisaiDate = New System.Windows.Forms.TextBox
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar
        Me.btnKako2 = New System.Windows.Forms.Button
        Me.btnKako1 = New System.Windows.Forms.Button
        Me.lblSkamokuNo = New System.Windows.Forms.Label
        Me.lblCkamokuNo = New System.Windows.Forms.Label
        Me.lblDkamokuNo = New System.Windows.Forms.Label
        Me.lblHouseNo = New System.Windows.Forms.Label
        Me.btnHanyou = New System.Windows.Forms.Button
        Me.btnNotRegister = New System.Windows.Forms.Button
        Me.btnNextRegister = New System.Windows.Forms.Button
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnYakusou = New System.Windows.Forms.Button
        Me.btnBikou2 = New System.Windows.Forms.Button
        Me.btnBikou1 = New System.Windows.Forms.Button
        Me.txtID = New System.Windows.Forms.Label
        Me.btnCompany = New System.Windows.Forms.Button
        Me.btnSelectHuman = New System.Windows.Forms.Button
        Me.lstShuushi = New System.Windows.Forms.ComboBox
        Me.lblButtonKB = New System.Windows.Forms.Label
        Me.numSeiriNo = New GrapeCity.Win.Input.Number
        Me.numHyouzijun = New GrapeCity.Win.Input.Number
        Me.numKingaku = New GrapeCity.Win.Input.Number
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.btnPrintReceivingSlip = New System.Windows.Forms.Button
        Me.btnPrintDisbursementSlip = New System.Windows.Forms.Button
        Me.btnPrintReceipt = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.XlsReportCtrl1 = New VBReport.XlsReportCtrl.XlsReportCtrl
        Me.dtNow = New GrapeCity.Win.Input.Date
        Me.XlsxReportCtrl1 = New VBReport6.XlsxReportCtrl
        CType(Me.numSeiriNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHyouzijun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKingaku, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dtNow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem4, Me.MenuItem5})
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "印刷"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem6})
        Me.MenuItem4.Text = "ヘルプ"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "使い方/FAQのページへ"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "遠隔サポートプログラムの起動"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "閉じる"
        '
        'txtSkoumokuName
        '
        Me.txtSkoumokuName.BackColor = System.Drawing.Color.White
        Me.txtSkoumokuName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSkoumokuName.ForeColor = System.Drawing.Color.Black
        Me.txtSkoumokuName.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtSkoumokuName.Location = New System.Drawing.Point(272, 104)
        Me.txtSkoumokuName.Name = "txtSkoumokuName"
        Me.txtSkoumokuName.Size = New System.Drawing.Size(200, 23)
        Me.txtSkoumokuName.TabIndex = 4
        Me.txtSkoumokuName.Text = ""
        '
        'txtDkamokuName
        '
        Me.txtDkamokuName.BackColor = System.Drawing.Color.White
        Me.txtDkamokuName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDkamokuName.ForeColor = System.Drawing.Color.Black
        Me.txtDkamokuName.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtDkamokuName.Location = New System.Drawing.Point(272, 56)
        Me.txtDkamokuName.Name = "txtDkamokuName"
        Me.txtDkamokuName.Size = New System.Drawing.Size(200, 23)
        Me.txtDkamokuName.TabIndex = 2
        Me.txtDkamokuName.Text = ""
        '
        'txtCkamokuName
        '
        Me.txtCkamokuName.BackColor = System.Drawing.Color.White
        Me.txtCkamokuName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtCkamokuName.ForeColor = System.Drawing.Color.Black
        Me.txtCkamokuName.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtCkamokuName.Location = New System.Drawing.Point(272, 80)
        Me.txtCkamokuName.Name = "txtCkamokuName"
        Me.txtCkamokuName.Size = New System.Drawing.Size(200, 23)
        Me.txtCkamokuName.TabIndex = 3
        Me.txtCkamokuName.Text = ""
        '
        'txtSetainushi
        '
        Me.txtSetainushi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSetainushi.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtSetainushi.Location = New System.Drawing.Point(96, 208)
        Me.txtSetainushi.Name = "txtSetainushi"
        Me.txtSetainushi.Size = New System.Drawing.Size(304, 23)
        Me.txtSetainushi.TabIndex = 9
        Me.txtSetainushi.Text = ""
        '
        'txtMemo2
        '
        Me.txtMemo2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo2.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtMemo2.Location = New System.Drawing.Point(96, 353)
        Me.txtMemo2.Multiline = True
        Me.txtMemo2.Name = "txtMemo2"
        Me.txtMemo2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo2.Size = New System.Drawing.Size(304, 56)
        Me.txtMemo2.TabIndex = 15
        Me.txtMemo2.Text = ""
        '
        'txtMemo1
        '
        Me.txtMemo1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtMemo1.Location = New System.Drawing.Point(96, 296)
        Me.txtMemo1.Multiline = True
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo1.Size = New System.Drawing.Size(304, 56)
        Me.txtMemo1.TabIndex = 12
        Me.txtMemo1.Text = ""
        '
        'txtMeisaiDate
        '
        Me.txtMeisaiDate.BackColor = System.Drawing.Color.White
        Me.txtMeisaiDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMeisaiDate.ForeColor = System.Drawing.Color.Black
        Me.txtMeisaiDate.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMeisaiDate.Location = New System.Drawing.Point(272, 8)
        Me.txtMeisaiDate.Name = "txtMeisaiDate"
        Me.txtMeisaiDate.Size = New System.Drawing.Size(160, 23)
        Me.txtMeisaiDate.TabIndex = 0
        Me.txtMeisaiDate.Text = ""
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(8, 8)
        Me.MonthCalendar1.MaxSelectionCount = 1
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 179
        '
        'btnKako2
        '
        Me.btnKako2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btnKako2.Location = New System.Drawing.Point(400, 376)
        Me.btnKako2.Name = "btnKako2"
        Me.btnKako2.Size = New System.Drawing.Size(80, 24)
        Me.btnKako2.TabIndex = 17
        Me.btnKako2.Text = "過去帳呼出"
        '
        'btnKako1
        '
        Me.btnKako1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btnKako1.Location = New System.Drawing.Point(400, 320)
        Me.btnKako1.Name = "btnKako1"
        Me.btnKako1.Size = New System.Drawing.Size(80, 24)
        Me.btnKako1.TabIndex = 14
        Me.btnKako1.Text = "過去帳呼出"
        '
        'lblSkamokuNo
        '
        Me.lblSkamokuNo.Location = New System.Drawing.Point(304, 240)
        Me.lblSkamokuNo.Name = "lblSkamokuNo"
        Me.lblSkamokuNo.Size = New System.Drawing.Size(64, 23)
        Me.lblSkamokuNo.TabIndex = 195
        Me.lblSkamokuNo.Text = "SkamokuNo"
        Me.lblSkamokuNo.Visible = False
        '
        'lblCkamokuNo
        '
        Me.lblCkamokuNo.Location = New System.Drawing.Point(240, 240)
        Me.lblCkamokuNo.Name = "lblCkamokuNo"
        Me.lblCkamokuNo.Size = New System.Drawing.Size(64, 23)
        Me.lblCkamokuNo.TabIndex = 194
        Me.lblCkamokuNo.Text = "CkamokuNo"
        Me.lblCkamokuNo.Visible = False
        '
        'lblDkamokuNo
        '
        Me.lblDkamokuNo.Location = New System.Drawing.Point(176, 240)
        Me.lblDkamokuNo.Name = "lblDkamokuNo"
        Me.lblDkamokuNo.Size = New System.Drawing.Size(64, 23)
        Me.lblDkamokuNo.TabIndex = 193
        Me.lblDkamokuNo.Text = "DkamokuNo"
        Me.lblDkamokuNo.Visible = False
        '
        'lblHouseNo
        '
        Me.lblHouseNo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHouseNo.Location = New System.Drawing.Point(376, 32)
        Me.lblHouseNo.Name = "lblHouseNo"
        Me.lblHouseNo.Size = New System.Drawing.Size(56, 16)
        Me.lblHouseNo.TabIndex = 189
        Me.lblHouseNo.Text = "HouseNo"
        Me.lblHouseNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHouseNo.Visible = False
        '
        'btnHanyou
        '
        Me.btnHanyou.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnHanyou.Location = New System.Drawing.Point(368, 168)
        Me.btnHanyou.Name = "btnHanyou"
        Me.btnHanyou.Size = New System.Drawing.Size(104, 32)
        Me.btnHanyou.TabIndex = 188
        Me.btnHanyou.Text = "汎用選択"
        Me.btnHanyou.Visible = False
        '
        'btnNotRegister
        '
        Me.btnNotRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnNotRegister.Location = New System.Drawing.Point(328, 424)
        Me.btnNotRegister.Name = "btnNotRegister"
        Me.btnNotRegister.Size = New System.Drawing.Size(160, 40)
        Me.btnNotRegister.TabIndex = 20
        '
        'btnNextRegister
        '
        Me.btnNextRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnNextRegister.Location = New System.Drawing.Point(168, 424)
        Me.btnNextRegister.Name = "btnNextRegister"
        Me.btnNextRegister.Size = New System.Drawing.Size(160, 40)
        Me.btnNextRegister.TabIndex = 19
        '
        'btnRegister
        '
        Me.btnRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnRegister.Location = New System.Drawing.Point(16, 424)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(152, 40)
        Me.btnRegister.TabIndex = 18
        '
        'btnYakusou
        '
        Me.btnYakusou.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnYakusou.Location = New System.Drawing.Point(248, 168)
        Me.btnYakusou.Name = "btnYakusou"
        Me.btnYakusou.Size = New System.Drawing.Size(120, 32)
        Me.btnYakusou.TabIndex = 8
        Me.btnYakusou.Text = "役僧・お手次"
        '
        'btnBikou2
        '
        Me.btnBikou2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btnBikou2.Location = New System.Drawing.Point(400, 352)
        Me.btnBikou2.Name = "btnBikou2"
        Me.btnBikou2.Size = New System.Drawing.Size(80, 24)
        Me.btnBikou2.TabIndex = 16
        Me.btnBikou2.Text = "備考呼出"
        '
        'btnBikou1
        '
        Me.btnBikou1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btnBikou1.Location = New System.Drawing.Point(400, 296)
        Me.btnBikou1.Name = "btnBikou1"
        Me.btnBikou1.Size = New System.Drawing.Size(80, 24)
        Me.btnBikou1.TabIndex = 13
        Me.btnBikou1.Text = "備考呼出"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(368, 240)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(48, 16)
        Me.txtID.TabIndex = 174
        Me.txtID.Text = "txtID"
        Me.txtID.Visible = False
        '
        'btnCompany
        '
        Me.btnCompany.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnCompany.Location = New System.Drawing.Point(128, 168)
        Me.btnCompany.Name = "btnCompany"
        Me.btnCompany.Size = New System.Drawing.Size(120, 32)
        Me.btnCompany.TabIndex = 7
        Me.btnCompany.Text = "会社／店選択"
        '
        'btnSelectHuman
        '
        Me.btnSelectHuman.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnSelectHuman.Location = New System.Drawing.Point(16, 168)
        Me.btnSelectHuman.Name = "btnSelectHuman"
        Me.btnSelectHuman.Size = New System.Drawing.Size(112, 32)
        Me.btnSelectHuman.TabIndex = 6
        Me.btnSelectHuman.Text = "世帯主選択"
        '
        'lstShuushi
        '
        Me.lstShuushi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lstShuushi.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lstShuushi.ItemHeight = 16
        Me.lstShuushi.Items.AddRange(New Object() {"収入", "支出"})
        Me.lstShuushi.Location = New System.Drawing.Point(272, 32)
        Me.lstShuushi.Name = "lstShuushi"
        Me.lstShuushi.Size = New System.Drawing.Size(72, 24)
        Me.lstShuushi.TabIndex = 1
        Me.lstShuushi.Text = "収入"
        '
        'lblButtonKB
        '
        Me.lblButtonKB.Location = New System.Drawing.Point(176, 272)
        Me.lblButtonKB.Name = "lblButtonKB"
        Me.lblButtonKB.Size = New System.Drawing.Size(64, 16)
        Me.lblButtonKB.TabIndex = 197
        Me.lblButtonKB.Text = "ButtonKB"
        Me.lblButtonKB.Visible = False
        '
        'numSeiriNo
        '
        Me.numSeiriNo.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numSeiriNo.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numSeiriNo.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numSeiriNo.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numSeiriNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numSeiriNo.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numSeiriNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numSeiriNo.Location = New System.Drawing.Point(96, 264)
        Me.numSeiriNo.MaxValue = New Decimal(New Integer() {276447231, 23283, 0, 131072})
        Me.numSeiriNo.Name = "numSeiriNo"
        Me.numSeiriNo.Size = New System.Drawing.Size(72, 23)
        Me.numSeiriNo.TabIndex = 11
        Me.numSeiriNo.Value = Nothing
        '
        'numHyouzijun
        '
        Me.numHyouzijun.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numHyouzijun.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numHyouzijun.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numHyouzijun.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numHyouzijun.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numHyouzijun.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numHyouzijun.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numHyouzijun.Location = New System.Drawing.Point(96, 240)
        Me.numHyouzijun.MaxValue = New Decimal(New Integer() {276447231, 23283, 0, 131072})
        Me.numHyouzijun.Name = "numHyouzijun"
        Me.numHyouzijun.Size = New System.Drawing.Size(72, 23)
        Me.numHyouzijun.TabIndex = 10
        Me.numHyouzijun.Value = Nothing
        '
        'numKingaku
        '
        Me.numKingaku.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numKingaku.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numKingaku.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numKingaku.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numKingaku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numKingaku.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numKingaku.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numKingaku.Location = New System.Drawing.Point(272, 128)
        Me.numKingaku.MaxValue = New Decimal(New Integer() {1661992959, 1808227885, 5, 131072})
        Me.numKingaku.MinValue = New Decimal(New Integer() {1661992959, 1808227885, 5, -2147352576})
        Me.numKingaku.Name = "numKingaku"
        Me.numKingaku.Size = New System.Drawing.Size(200, 23)
        Me.numKingaku.TabIndex = 5
        Me.numKingaku.Value = Nothing
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.ForestGreen
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(168, 128)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(104, 23)
        Me.Label24.TabIndex = 320
        Me.Label24.Text = "金額"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.ForestGreen
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(168, 104)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 25)
        Me.Label23.TabIndex = 319
        Me.Label23.Text = "小科目"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.ForestGreen
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(168, 80)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(104, 25)
        Me.Label22.TabIndex = 318
        Me.Label22.Text = "中科目"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.ForestGreen
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(168, 56)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(104, 25)
        Me.Label21.TabIndex = 317
        Me.Label21.Text = "大科目"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.ForestGreen
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(168, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(104, 25)
        Me.Label36.TabIndex = 316
        Me.Label36.Text = "日付"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.ForestGreen
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(168, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 25)
        Me.Label9.TabIndex = 322
        Me.Label9.Text = "収支区分"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.ForestGreen
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(16, 352)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(80, 56)
        Me.Label37.TabIndex = 331
        Me.Label37.Text = "備考2"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.ForestGreen
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(16, 296)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(80, 57)
        Me.Label35.TabIndex = 330
        Me.Label35.Text = "備考1"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.ForestGreen
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(16, 264)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(80, 23)
        Me.Label34.TabIndex = 329
        Me.Label34.Text = "整理番号"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.ForestGreen
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(16, 240)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(80, 25)
        Me.Label33.TabIndex = 328
        Me.Label33.Text = "表示順"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.ForestGreen
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(16, 208)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(80, 23)
        Me.Label26.TabIndex = 327
        Me.Label26.Text = "相手先"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrintReceivingSlip
        '
        Me.btnPrintReceivingSlip.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnPrintReceivingSlip.Location = New System.Drawing.Point(8, 16)
        Me.btnPrintReceivingSlip.Name = "btnPrintReceivingSlip"
        Me.btnPrintReceivingSlip.Size = New System.Drawing.Size(152, 32)
        Me.btnPrintReceivingSlip.TabIndex = 332
        Me.btnPrintReceivingSlip.Text = "入金伝票"
        '
        'btnPrintDisbursementSlip
        '
        Me.btnPrintDisbursementSlip.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnPrintDisbursementSlip.Location = New System.Drawing.Point(160, 16)
        Me.btnPrintDisbursementSlip.Name = "btnPrintDisbursementSlip"
        Me.btnPrintDisbursementSlip.Size = New System.Drawing.Size(152, 32)
        Me.btnPrintDisbursementSlip.TabIndex = 333
        Me.btnPrintDisbursementSlip.Text = "出金伝票"
        '
        'btnPrintReceipt
        '
        Me.btnPrintReceipt.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnPrintReceipt.Location = New System.Drawing.Point(312, 16)
        Me.btnPrintReceipt.Name = "btnPrintReceipt"
        Me.btnPrintReceipt.Size = New System.Drawing.Size(152, 32)
        Me.btnPrintReceipt.TabIndex = 334
        Me.btnPrintReceipt.Text = "領収書"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnPrintReceivingSlip)
        Me.GroupBox1.Controls.Add(Me.btnPrintDisbursementSlip)
        Me.GroupBox1.Controls.Add(Me.btnPrintReceipt)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 472)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(472, 56)
        Me.GroupBox1.TabIndex = 335
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "伝票・領収書印刷"
        '
        'XlsReportCtrl1
        '
        Me.XlsReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsReportCtrl1.CtrlMode = VBReport.XlsReportCtrl.xlCtrlMode.None
        Me.XlsReportCtrl1.Location = New System.Drawing.Point(384, 256)
        Me.XlsReportCtrl1.Name = "XlsReportCtrl1"
        Me.XlsReportCtrl1.Size = New System.Drawing.Size(80, 32)
        Me.XlsReportCtrl1.TabIndex = 336
        Me.XlsReportCtrl1.TempPath = ""
        '
        'dtNow
        '
        Me.dtNow.DisplayFormat = New GrapeCity.Win.Input.DateDisplayFormat("ggg e年MMM月d日", "", "")
        Me.dtNow.Format = New GrapeCity.Win.Input.DateFormat("ggg e年MMM月d日", "", "")
        Me.dtNow.Location = New System.Drawing.Point(240, 264)
        Me.dtNow.Name = "dtNow"
        Me.dtNow.TabIndex = 337
        Me.dtNow.Value = New GrapeCity.Win.Input.DateTimeEx(New Date(2009, 2, 13, 15, 43, 27, 453))
        Me.dtNow.Visible = False
        '
        'XlsxReportCtrl1
        '
        Me.XlsxReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsxReportCtrl1.CtrlMode = VBReport6.xlCtrlMode.None
        Me.XlsxReportCtrl1.Location = New System.Drawing.Point(408, 208)
        Me.XlsxReportCtrl1.Name = "XlsxReportCtrl1"
        Me.XlsxReportCtrl1.Size = New System.Drawing.Size(80, 32)
        Me.XlsxReportCtrl1.TabIndex = 359
        '
        'frmMeisaiInput2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(496, 539)
        Me.Controls.Add(Me.XlsxReportCtrl1)
        Me.Controls.Add(Me.dtNow)
        Me.Controls.Add(Me.XlsReportCtrl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.numSeiriNo)
        Me.Controls.Add(Me.numHyouzijun)
        Me.Controls.Add(Me.numKingaku)
        Me.Controls.Add(Me.lstShuushi)
        Me.Controls.Add(Me.txtSkoumokuName)
        Me.Controls.Add(Me.txtDkamokuName)
        Me.Controls.Add(Me.txtCkamokuName)
        Me.Controls.Add(Me.txtSetainushi)
        Me.Controls.Add(Me.txtMemo2)
        Me.Controls.Add(Me.txtMemo1)
        Me.Controls.Add(Me.txtMeisaiDate)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.btnKako2)
        Me.Controls.Add(Me.btnKako1)
        Me.Controls.Add(Me.lblButtonKB)
        Me.Controls.Add(Me.lblSkamokuNo)
        Me.Controls.Add(Me.lblCkamokuNo)
        Me.Controls.Add(Me.lblDkamokuNo)
        Me.Controls.Add(Me.lblHouseNo)
        Me.Controls.Add(Me.btnHanyou)
        Me.Controls.Add(Me.btnNotRegister)
        Me.Controls.Add(Me.btnNextRegister)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnYakusou)
        Me.Controls.Add(Me.btnBikou2)
        Me.Controls.Add(Me.btnBikou1)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.btnCompany)
        Me.Controls.Add(Me.btnSelectHuman)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmMeisaiInput2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "記帳しないデータの入力・修正"
        CType(Me.numSeiriNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHyouzijun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKingaku, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dtNow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
