Partial Class frmBelcho3
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBelcho3))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dtBirthDate = New GrapeCity.Win.Input.Date
        Me.btnBirthClear = New System.Windows.Forms.Button
        Me.chklstSex = New System.Windows.Forms.CheckedListBox
        Me.btnNextRegister2 = New System.Windows.Forms.Button
        Me.btnPreviousRegister = New System.Windows.Forms.Button
        Me.btnBikou6 = New System.Windows.Forms.Button
        Me.lblBikou9 = New System.Windows.Forms.Label
        Me.btnFirst = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.btnLast = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblYagou = New System.Windows.Forms.Label
        Me.txtYagou = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label54 = New System.Windows.Forms.Label
        Me.cmbHCalculationM = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtRequestDate = New System.Windows.Forms.TextBox
        Me.btnHistory = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.btnDeleteSection = New System.Windows.Forms.Button
        Me.lblBelSuu1 = New System.Windows.Forms.Label
        Me.lblBelChiku = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.cmbJapanYear = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtBDay = New System.Windows.Forms.TextBox
        Me.txtBMonth = New System.Windows.Forms.TextBox
        Me.txtBYear = New System.Windows.Forms.TextBox
        Me.txtNameKana = New System.Windows.Forms.TextBox
        Me.txtFamilyNameKana = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtFamilyName = New System.Windows.Forms.TextBox
        Me.txtHouseNo = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnFTenki3 = New System.Windows.Forms.Button
        Me.btnRenmeiDel3 = New System.Windows.Forms.Button
        Me.btnFTenki2 = New System.Windows.Forms.Button
        Me.btnRenmeiDel2 = New System.Windows.Forms.Button
        Me.btnFTenki1 = New System.Windows.Forms.Button
        Me.btnRenmeiDel1 = New System.Windows.Forms.Button
        Me.ckRHyouji2 = New System.Windows.Forms.CheckBox
        Me.ckRHyouji1 = New System.Windows.Forms.CheckBox
        Me.ckRHyouji3 = New System.Windows.Forms.CheckBox
        Me.txtRenmei3 = New System.Windows.Forms.TextBox
        Me.txtRenmei2 = New System.Windows.Forms.TextBox
        Me.txtRenmei1 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.btnShubetu = New System.Windows.Forms.Button
        Me.btnChiku = New System.Windows.Forms.Button
        Me.txtJyunjyo = New System.Windows.Forms.TextBox
        Me.txtAssortment = New System.Windows.Forms.TextBox
        Me.txtSectionName = New System.Windows.Forms.TextBox
        Me.lblSectionCD = New System.Windows.Forms.Label
        Me.lblGenzaiID = New System.Windows.Forms.Label
        Me.lblMapRegist1 = New System.Windows.Forms.Label
        Me.txtRenmei4 = New System.Windows.Forms.TextBox
        Me.ckRHyouji4 = New System.Windows.Forms.CheckBox
        Me.btnMemo3 = New System.Windows.Forms.Button
        Me.btnMemo2 = New System.Windows.Forms.Button
        Me.btnDeleteAcre = New System.Windows.Forms.Button
        Me.btnBochi = New System.Windows.Forms.Button
        Me.txtTeraShubetu = New System.Windows.Forms.TextBox
        Me.txtAcreNo = New System.Windows.Forms.TextBox
        Me.txtAcreLine = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkKoumoku15 = New System.Windows.Forms.CheckBox
        Me.chkKoumoku14 = New System.Windows.Forms.CheckBox
        Me.chkKoumoku13 = New System.Windows.Forms.CheckBox
        Me.chkKoumoku12 = New System.Windows.Forms.CheckBox
        Me.chkKoumoku7 = New System.Windows.Forms.CheckBox
        Me.chkKoumoku8 = New System.Windows.Forms.CheckBox
        Me.chkKoumoku9 = New System.Windows.Forms.CheckBox
        Me.chkKoumoku10 = New System.Windows.Forms.CheckBox
        Me.chkKoumoku11 = New System.Windows.Forms.CheckBox
        Me.chkKoumoku2 = New System.Windows.Forms.CheckBox
        Me.chkKoumoku1 = New System.Windows.Forms.CheckBox
        Me.chkKoumoku6 = New System.Windows.Forms.CheckBox
        Me.chkKoumoku5 = New System.Windows.Forms.CheckBox
        Me.chkKoumoku4 = New System.Windows.Forms.CheckBox
        Me.chkKoumoku3 = New System.Windows.Forms.CheckBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.btnDeleteMap = New System.Windows.Forms.Button
        Me.btnDeleteSendMail = New System.Windows.Forms.Button
        Me.btnSendMail = New System.Windows.Forms.Button
        Me.txtMailAddress = New System.Windows.Forms.TextBox
        Me.btnMap = New System.Windows.Forms.Button
        Me.txtMapUrl = New System.Windows.Forms.TextBox
        Me.btnBikou3 = New System.Windows.Forms.Button
        Me.btnBikou2 = New System.Windows.Forms.Button
        Me.btnBikou1 = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtYakushoku3 = New System.Windows.Forms.TextBox
        Me.txtYakushoku2 = New System.Windows.Forms.TextBox
        Me.txtYakushoku1 = New System.Windows.Forms.TextBox
        Me.txtMemo3 = New System.Windows.Forms.TextBox
        Me.txtBikou3 = New System.Windows.Forms.TextBox
        Me.txtBikou2 = New System.Windows.Forms.TextBox
        Me.txtBikou1 = New System.Windows.Forms.TextBox
        Me.txtMemo2 = New System.Windows.Forms.TextBox
        Me.txtMemo1 = New System.Windows.Forms.TextBox
        Me.lblAcreCD = New System.Windows.Forms.Label
        Me.btnEnd = New System.Windows.Forms.Button
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnNextRegister = New System.Windows.Forms.Button
        Me.txtAcreName = New System.Windows.Forms.TextBox
        Me.txtPTelephone = New System.Windows.Forms.TextBox
        Me.txtTelephone = New System.Windows.Forms.TextBox
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.txtPostalCode = New System.Windows.Forms.TextBox
        Me.ckPostFG = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.rdAtenaKB2 = New System.Windows.Forms.RadioButton
        Me.rdAtenaKB1 = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnOfficialPosition3 = New System.Windows.Forms.Button
        Me.btnOfficialPosition2 = New System.Windows.Forms.Button
        Me.btnOfficialPosition1 = New System.Windows.Forms.Button
        Me.btnReplacementAddress = New System.Windows.Forms.Button
        Me.lblBikou8 = New System.Windows.Forms.Label
        Me.lblBikou7 = New System.Windows.Forms.Label
        Me.btnBikou5 = New System.Windows.Forms.Button
        Me.btnBikou4 = New System.Windows.Forms.Button
        Me.txtBikou5 = New System.Windows.Forms.TextBox
        Me.txtBikou4 = New System.Windows.Forms.TextBox
        Me.lblMapRegist3 = New System.Windows.Forms.Label
        Me.lblMapRegist2 = New System.Windows.Forms.Label
        Me.txtKuyou2 = New System.Windows.Forms.TextBox
        Me.txtKuyou1 = New System.Windows.Forms.TextBox
        Me.txtShichiSei = New System.Windows.Forms.TextBox
        Me.txtTounenSei = New System.Windows.Forms.TextBox
        Me.txtKyuuSei = New System.Windows.Forms.TextBox
        Me.txtNenrei = New System.Windows.Forms.TextBox
        Me.txtEto = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnAddressMap = New System.Windows.Forms.Button
        Me.btnAddressCode = New System.Windows.Forms.Button
        Me.btnPostalCode = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtCompanyPostalCode = New System.Windows.Forms.TextBox
        Me.btnCompanyAddress = New System.Windows.Forms.Button
        Me.btnCompanyPostalCode = New System.Windows.Forms.Button
        Me.btnCompanyMap = New System.Windows.Forms.Button
        Me.txtCompanyAddress2 = New System.Windows.Forms.TextBox
        Me.txtCompanyAddress1 = New System.Windows.Forms.TextBox
        Me.txtCompanyTelephone = New System.Windows.Forms.TextBox
        Me.txtCompanyFax = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.dtIssueDate = New GrapeCity.Win.Input.Date
        Me.dtApplicationDate = New GrapeCity.Win.Input.Date
        Me.numAcreFee4 = New GrapeCity.Win.Input.Number
        Me.numAcreFee3 = New GrapeCity.Win.Input.Number
        Me.numAcreFee2 = New GrapeCity.Win.Input.Number
        Me.numKingaku2 = New GrapeCity.Win.Input.Number
        Me.numKingaku1 = New GrapeCity.Win.Input.Number
        Me.numAcreFee = New GrapeCity.Win.Input.Number
        Me.numTeraFee = New GrapeCity.Win.Input.Number
        Me.grpboxForImageFiles = New System.Windows.Forms.GroupBox
        Me.btnFileDisplay3 = New System.Windows.Forms.Button
        Me.btnFileDisplay2 = New System.Windows.Forms.Button
        Me.btnFileDisplay1 = New System.Windows.Forms.Button
        Me.btnFileRegistration = New System.Windows.Forms.Button
        Me.btnCheckDuplicate = New System.Windows.Forms.Button
        Me.XlsxReportCtrl1 = New VBReport6.XlsxReportCtrl
        Me.btnCopy7 = New System.Windows.Forms.Button
        Me.lblBKingaku5 = New System.Windows.Forms.Label
        Me.lblMapRegist4 = New System.Windows.Forms.Label
        Me.btnCopy6 = New System.Windows.Forms.Button
        Me.btnCopy5 = New System.Windows.Forms.Button
        Me.btnCopy4 = New System.Windows.Forms.Button
        Me.btnCopy3 = New System.Windows.Forms.Button
        Me.btnCopy2 = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtBranchNameKana = New System.Windows.Forms.TextBox
        Me.txtBankNameKana = New System.Windows.Forms.TextBox
        Me.cmbProcessType = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.btnBank = New System.Windows.Forms.Button
        Me.txtBankNo = New System.Windows.Forms.TextBox
        Me.txtBranchNo = New System.Windows.Forms.TextBox
        Me.chkProcessingFg = New System.Windows.Forms.CheckBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.cmbAccountType = New System.Windows.Forms.ComboBox
        Me.txtAccountName = New System.Windows.Forms.TextBox
        Me.txtBranchName = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtAccountNo = New System.Windows.Forms.TextBox
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.numAmountCharge = New GrapeCity.Win.Input.Number
        Me.XlsReportCtrl1 = New VBReport.XlsReportCtrl.XlsReportCtrl
        Me.txtFrontage2 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.lblAcreBikou3 = New System.Windows.Forms.Label
        Me.lblAcreBikou2 = New System.Windows.Forms.Label
        Me.lblAcreBikou1 = New System.Windows.Forms.Label
        Me.btnAcreBikou3 = New System.Windows.Forms.Button
        Me.btnAcreBikou2 = New System.Windows.Forms.Button
        Me.btnAcreBikou1 = New System.Windows.Forms.Button
        Me.txtAcreBikou3 = New System.Windows.Forms.TextBox
        Me.txtAcreBikou2 = New System.Windows.Forms.TextBox
        Me.txtAcreBikou1 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.btnPrintLicense = New System.Windows.Forms.Button
        Me.lblBochikanri = New System.Windows.Forms.Label
        Me.lblBKingaku3 = New System.Windows.Forms.Label
        Me.txtFrontage1 = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtSacredGround = New System.Windows.Forms.TextBox
        Me.txtPlat = New System.Windows.Forms.TextBox
        Me.lblBKingaku4 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtLicenseNo = New System.Windows.Forms.TextBox
        Me.lblBochi = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblBKingaku1 = New System.Windows.Forms.Label
        Me.lblBKingaku2 = New System.Windows.Forms.Label
        Me.btnCopy1 = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Bikou4 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Bikou5 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Bikou6 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Bikou1 = New System.Windows.Forms.Label
        Me.Bikou3 = New System.Windows.Forms.Label
        Me.Bikou2 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.Panel1.SuspendLayout()
        CType(Me.dtBirthDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.dtIssueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtApplicationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAcreFee4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAcreFee3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAcreFee2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKingaku2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKingaku1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAcreFee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTeraFee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpboxForImageFiles.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.numAmountCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dtBirthDate)
        Me.Panel1.Controls.Add(Me.btnBirthClear)
        Me.Panel1.Controls.Add(Me.chklstSex)
        Me.Panel1.Controls.Add(Me.btnNextRegister2)
        Me.Panel1.Controls.Add(Me.btnPreviousRegister)
        Me.Panel1.Controls.Add(Me.btnBikou6)
        Me.Panel1.Controls.Add(Me.lblBikou9)
        Me.Panel1.Controls.Add(Me.btnFirst)
        Me.Panel1.Controls.Add(Me.btnPrevious)
        Me.Panel1.Controls.Add(Me.btnLast)
        Me.Panel1.Controls.Add(Me.btnNext)
        Me.Panel1.Controls.Add(Me.lblYagou)
        Me.Panel1.Controls.Add(Me.txtYagou)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.btnHistory)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.btnDeleteSection)
        Me.Panel1.Controls.Add(Me.lblBelSuu1)
        Me.Panel1.Controls.Add(Me.lblBelChiku)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.cmbJapanYear)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.txtBDay)
        Me.Panel1.Controls.Add(Me.txtBMonth)
        Me.Panel1.Controls.Add(Me.txtBYear)
        Me.Panel1.Controls.Add(Me.txtNameKana)
        Me.Panel1.Controls.Add(Me.txtFamilyNameKana)
        Me.Panel1.Controls.Add(Me.txtName)
        Me.Panel1.Controls.Add(Me.txtFamilyName)
        Me.Panel1.Controls.Add(Me.txtHouseNo)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Controls.Add(Me.btnShubetu)
        Me.Panel1.Controls.Add(Me.btnChiku)
        Me.Panel1.Controls.Add(Me.txtJyunjyo)
        Me.Panel1.Controls.Add(Me.txtAssortment)
        Me.Panel1.Controls.Add(Me.txtSectionName)
        Me.Panel1.Controls.Add(Me.lblSectionCD)
        Me.Panel1.Controls.Add(Me.lblGenzaiID)
        Me.Panel1.Controls.Add(Me.lblMapRegist1)
        Me.Panel1.Controls.Add(Me.txtRenmei4)
        Me.Panel1.Controls.Add(Me.ckRHyouji4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(866, 176)
        Me.Panel1.TabIndex = 0
        '
        'dtBirthDate
        '
        Me.dtBirthDate.DisplayFormat = New GrapeCity.Win.Input.DateDisplayFormat("ggg e年MMM月d日", "", "")
        Me.dtBirthDate.DropDownCalendar.HeaderFormat = "ggg ee年MM月"
        Me.dtBirthDate.DropDownCalendar.Size = New System.Drawing.Size(172, 173)
        Me.dtBirthDate.DropDownCalendar.UseHeaderFormat = True
        Me.dtBirthDate.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtBirthDate.Format = New GrapeCity.Win.Input.DateFormat("ggg e年MMM月d日", "", "")
        Me.dtBirthDate.Location = New System.Drawing.Point(432, 40)
        Me.dtBirthDate.Name = "dtBirthDate"
        Me.dtBirthDate.Size = New System.Drawing.Size(40, 24)
        Me.dtBirthDate.TabIndex = 369
        Me.dtBirthDate.Value = New GrapeCity.Win.Input.DateTimeEx(New Date(2015, 6, 10, 0, 0, 0, 0))
        Me.dtBirthDate.Visible = False
        '
        'btnBirthClear
        '
        Me.btnBirthClear.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBirthClear.Location = New System.Drawing.Point(88, 64)
        Me.btnBirthClear.Name = "btnBirthClear"
        Me.btnBirthClear.Size = New System.Drawing.Size(24, 24)
        Me.btnBirthClear.TabIndex = 364
        Me.btnBirthClear.Text = "消"
        '
        'chklstSex
        '
        Me.chklstSex.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chklstSex.Items.AddRange(New Object() {"男", "女"})
        Me.chklstSex.Location = New System.Drawing.Point(352, 16)
        Me.chklstSex.Name = "chklstSex"
        Me.chklstSex.Size = New System.Drawing.Size(56, 40)
        Me.chklstSex.TabIndex = 4
        '
        'btnNextRegister2
        '
        Me.btnNextRegister2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNextRegister2.Image = CType(resources.GetObject("btnNextRegister2.Image"), System.Drawing.Image)
        Me.btnNextRegister2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNextRegister2.Location = New System.Drawing.Point(464, 88)
        Me.btnNextRegister2.Name = "btnNextRegister2"
        Me.btnNextRegister2.Size = New System.Drawing.Size(88, 24)
        Me.btnNextRegister2.TabIndex = 368
        Me.btnNextRegister2.Text = "上書きして次へ"
        Me.btnNextRegister2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPreviousRegister
        '
        Me.btnPreviousRegister.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPreviousRegister.Image = CType(resources.GetObject("btnPreviousRegister.Image"), System.Drawing.Image)
        Me.btnPreviousRegister.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPreviousRegister.Location = New System.Drawing.Point(376, 88)
        Me.btnPreviousRegister.Name = "btnPreviousRegister"
        Me.btnPreviousRegister.Size = New System.Drawing.Size(88, 24)
        Me.btnPreviousRegister.TabIndex = 367
        Me.btnPreviousRegister.Text = "上書きして前へ"
        Me.btnPreviousRegister.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnBikou6
        '
        Me.btnBikou6.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou6.Location = New System.Drawing.Point(496, 120)
        Me.btnBikou6.Name = "btnBikou6"
        Me.btnBikou6.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou6.TabIndex = 366
        Me.btnBikou6.Text = "呼出"
        '
        'lblBikou9
        '
        Me.lblBikou9.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBikou9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBikou9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBikou9.ForeColor = System.Drawing.Color.White
        Me.lblBikou9.Location = New System.Drawing.Point(280, 120)
        Me.lblBikou9.Name = "lblBikou9"
        Me.lblBikou9.Size = New System.Drawing.Size(72, 25)
        Me.lblBikou9.TabIndex = 365
        Me.lblBikou9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFirst
        '
        Me.btnFirst.Image = CType(resources.GetObject("btnFirst.Image"), System.Drawing.Image)
        Me.btnFirst.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFirst.Location = New System.Drawing.Point(376, 64)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(48, 23)
        Me.btnFirst.TabIndex = 364
        Me.btnFirst.Text = "先頭"
        Me.btnFirst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPrevious
        '
        Me.btnPrevious.Image = CType(resources.GetObject("btnPrevious.Image"), System.Drawing.Image)
        Me.btnPrevious.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrevious.Location = New System.Drawing.Point(424, 64)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(40, 23)
        Me.btnPrevious.TabIndex = 362
        Me.btnPrevious.Text = "前へ"
        Me.btnPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLast
        '
        Me.btnLast.Image = CType(resources.GetObject("btnLast.Image"), System.Drawing.Image)
        Me.btnLast.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLast.Location = New System.Drawing.Point(504, 64)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(48, 23)
        Me.btnLast.TabIndex = 363
        Me.btnLast.Text = "最終"
        Me.btnLast.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNext.Location = New System.Drawing.Point(464, 64)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(40, 23)
        Me.btnNext.TabIndex = 361
        Me.btnNext.Text = "次へ"
        Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYagou
        '
        Me.lblYagou.BackColor = System.Drawing.Color.ForestGreen
        Me.lblYagou.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYagou.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYagou.ForeColor = System.Drawing.Color.White
        Me.lblYagou.Location = New System.Drawing.Point(240, 144)
        Me.lblYagou.Name = "lblYagou"
        Me.lblYagou.Size = New System.Drawing.Size(112, 23)
        Me.lblYagou.TabIndex = 315
        Me.lblYagou.Text = "屋号等"
        Me.lblYagou.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYagou
        '
        Me.txtYagou.BackColor = System.Drawing.Color.White
        Me.txtYagou.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYagou.ForeColor = System.Drawing.Color.Black
        Me.txtYagou.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtYagou.Location = New System.Drawing.Point(352, 144)
        Me.txtYagou.Multiline = True
        Me.txtYagou.Name = "txtYagou"
        Me.txtYagou.Size = New System.Drawing.Size(184, 24)
        Me.txtYagou.TabIndex = 14
        Me.txtYagou.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label54)
        Me.Panel3.Controls.Add(Me.cmbHCalculationM)
        Me.Panel3.Controls.Add(Me.Label55)
        Me.Panel3.Controls.Add(Me.txtRequestDate)
        Me.Panel3.Location = New System.Drawing.Point(560, 128)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(280, 44)
        Me.Panel3.TabIndex = 360
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.ForestGreen
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.White
        Me.Label54.Location = New System.Drawing.Point(1, 18)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(72, 23)
        Me.Label54.TabIndex = 347
        Me.Label54.Text = "棚経月"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbHCalculationM
        '
        Me.cmbHCalculationM.BackColor = System.Drawing.Color.White
        Me.cmbHCalculationM.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHCalculationM.ForeColor = System.Drawing.Color.Black
        Me.cmbHCalculationM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbHCalculationM.Items.AddRange(New Object() {"7月", "8月", "なし"})
        Me.cmbHCalculationM.Location = New System.Drawing.Point(73, 18)
        Me.cmbHCalculationM.Name = "cmbHCalculationM"
        Me.cmbHCalculationM.Size = New System.Drawing.Size(56, 24)
        Me.cmbHCalculationM.TabIndex = 346
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Red
        Me.Label55.Location = New System.Drawing.Point(126, 2)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(144, 16)
        Me.Label55.TabIndex = 358
        Me.Label55.Text = "※指定日がある場合は記入"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRequestDate
        '
        Me.txtRequestDate.BackColor = System.Drawing.Color.White
        Me.txtRequestDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtRequestDate.ForeColor = System.Drawing.Color.Black
        Me.txtRequestDate.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtRequestDate.Location = New System.Drawing.Point(129, 18)
        Me.txtRequestDate.Name = "txtRequestDate"
        Me.txtRequestDate.Size = New System.Drawing.Size(80, 23)
        Me.txtRequestDate.TabIndex = 354
        Me.txtRequestDate.Text = ""
        '
        'btnHistory
        '
        Me.btnHistory.Image = CType(resources.GetObject("btnHistory.Image"), System.Drawing.Image)
        Me.btnHistory.Location = New System.Drawing.Point(336, 64)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(32, 34)
        Me.btnHistory.TabIndex = 345
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(320, 72)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(24, 16)
        Me.Label29.TabIndex = 318
        Me.Label29.Text = "日"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(264, 72)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(24, 16)
        Me.Label28.TabIndex = 317
        Me.Label28.Text = "月"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(208, 72)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 16)
        Me.Label24.TabIndex = 316
        Me.Label24.Text = "年"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnDeleteSection
        '
        Me.btnDeleteSection.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDeleteSection.Location = New System.Drawing.Point(88, 119)
        Me.btnDeleteSection.Name = "btnDeleteSection"
        Me.btnDeleteSection.Size = New System.Drawing.Size(24, 24)
        Me.btnDeleteSection.TabIndex = 111
        Me.btnDeleteSection.Text = "消"
        '
        'lblBelSuu1
        '
        Me.lblBelSuu1.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBelSuu1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBelSuu1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBelSuu1.ForeColor = System.Drawing.Color.White
        Me.lblBelSuu1.Location = New System.Drawing.Point(8, 143)
        Me.lblBelSuu1.Name = "lblBelSuu1"
        Me.lblBelSuu1.Size = New System.Drawing.Size(104, 23)
        Me.lblBelSuu1.TabIndex = 314
        Me.lblBelSuu1.Text = "回る順番"
        Me.lblBelSuu1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBelChiku
        '
        Me.lblBelChiku.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBelChiku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBelChiku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBelChiku.ForeColor = System.Drawing.Color.White
        Me.lblBelChiku.Location = New System.Drawing.Point(8, 118)
        Me.lblBelChiku.Name = "lblBelChiku"
        Me.lblBelChiku.Size = New System.Drawing.Size(104, 26)
        Me.lblBelChiku.TabIndex = 313
        Me.lblBelChiku.Text = "地区名"
        Me.lblBelChiku.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.ForestGreen
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(8, 96)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(104, 23)
        Me.Label44.TabIndex = 312
        Me.Label44.Text = "種別名"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbJapanYear
        '
        Me.cmbJapanYear.BackColor = System.Drawing.Color.White
        Me.cmbJapanYear.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbJapanYear.ForeColor = System.Drawing.Color.Black
        Me.cmbJapanYear.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbJapanYear.Items.AddRange(New Object() {"", "明治", "大正", "昭和", "平成", "令和"})
        Me.cmbJapanYear.Location = New System.Drawing.Point(112, 64)
        Me.cmbJapanYear.Name = "cmbJapanYear"
        Me.cmbJapanYear.Size = New System.Drawing.Size(64, 24)
        Me.cmbJapanYear.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(232, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 146
        Me.Label4.Text = "名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(112, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 16)
        Me.Label5.TabIndex = 145
        Me.Label5.Text = "姓"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label31
        '
        Me.Label31.Image = CType(resources.GetObject("Label31.Image"), System.Drawing.Image)
        Me.Label31.Location = New System.Drawing.Point(488, 16)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(32, 24)
        Me.Label31.TabIndex = 117
        '
        'txtBDay
        '
        Me.txtBDay.BackColor = System.Drawing.Color.White
        Me.txtBDay.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBDay.ForeColor = System.Drawing.Color.Black
        Me.txtBDay.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBDay.Location = New System.Drawing.Point(288, 64)
        Me.txtBDay.Name = "txtBDay"
        Me.txtBDay.Size = New System.Drawing.Size(32, 23)
        Me.txtBDay.TabIndex = 8
        Me.txtBDay.Text = ""
        '
        'txtBMonth
        '
        Me.txtBMonth.BackColor = System.Drawing.Color.White
        Me.txtBMonth.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBMonth.ForeColor = System.Drawing.Color.Black
        Me.txtBMonth.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBMonth.Location = New System.Drawing.Point(232, 64)
        Me.txtBMonth.Name = "txtBMonth"
        Me.txtBMonth.Size = New System.Drawing.Size(32, 23)
        Me.txtBMonth.TabIndex = 7
        Me.txtBMonth.Text = ""
        '
        'txtBYear
        '
        Me.txtBYear.BackColor = System.Drawing.Color.White
        Me.txtBYear.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBYear.ForeColor = System.Drawing.Color.Black
        Me.txtBYear.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBYear.Location = New System.Drawing.Point(176, 64)
        Me.txtBYear.Name = "txtBYear"
        Me.txtBYear.Size = New System.Drawing.Size(32, 23)
        Me.txtBYear.TabIndex = 6
        Me.txtBYear.Text = ""
        '
        'txtNameKana
        '
        Me.txtNameKana.BackColor = System.Drawing.Color.White
        Me.txtNameKana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNameKana.ForeColor = System.Drawing.Color.Black
        Me.txtNameKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtNameKana.Location = New System.Drawing.Point(232, 40)
        Me.txtNameKana.Name = "txtNameKana"
        Me.txtNameKana.Size = New System.Drawing.Size(120, 23)
        Me.txtNameKana.TabIndex = 3
        Me.txtNameKana.Text = ""
        '
        'txtFamilyNameKana
        '
        Me.txtFamilyNameKana.BackColor = System.Drawing.Color.White
        Me.txtFamilyNameKana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFamilyNameKana.ForeColor = System.Drawing.Color.Black
        Me.txtFamilyNameKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtFamilyNameKana.Location = New System.Drawing.Point(112, 40)
        Me.txtFamilyNameKana.Name = "txtFamilyNameKana"
        Me.txtFamilyNameKana.Size = New System.Drawing.Size(120, 23)
        Me.txtFamilyNameKana.TabIndex = 2
        Me.txtFamilyNameKana.Text = ""
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtName.Location = New System.Drawing.Point(232, 16)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(120, 23)
        Me.txtName.TabIndex = 1
        Me.txtName.Text = ""
        '
        'txtFamilyName
        '
        Me.txtFamilyName.BackColor = System.Drawing.Color.White
        Me.txtFamilyName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFamilyName.ForeColor = System.Drawing.Color.Black
        Me.txtFamilyName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtFamilyName.Location = New System.Drawing.Point(112, 16)
        Me.txtFamilyName.Name = "txtFamilyName"
        Me.txtFamilyName.Size = New System.Drawing.Size(120, 23)
        Me.txtFamilyName.TabIndex = 0
        Me.txtFamilyName.Text = ""
        '
        'txtHouseNo
        '
        Me.txtHouseNo.BackColor = System.Drawing.Color.SeaShell
        Me.txtHouseNo.Enabled = False
        Me.txtHouseNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHouseNo.ForeColor = System.Drawing.Color.Black
        Me.txtHouseNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHouseNo.Location = New System.Drawing.Point(408, 16)
        Me.txtHouseNo.Name = "txtHouseNo"
        Me.txtHouseNo.Size = New System.Drawing.Size(72, 23)
        Me.txtHouseNo.TabIndex = 17
        Me.txtHouseNo.Text = ""
        '
        'CheckBox1
        '
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(872, 664)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(176, 24)
        Me.CheckBox1.TabIndex = 32
        Me.CheckBox1.Text = "郵便番号取得時のハイフンあり"
        Me.CheckBox1.Visible = False
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.ForestGreen
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(8, 16)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(104, 25)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
