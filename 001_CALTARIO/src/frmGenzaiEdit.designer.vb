Partial Public Class frmGenzaiEdit
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtPTelephone As System.Windows.Forms.TextBox
    Friend WithEvents lblMapRegist1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnYakushoku3 As System.Windows.Forms.Button
    Friend WithEvents txtYakushoku3 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnHistory As System.Windows.Forms.Button
    Friend WithEvents btnBirthClear As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnKazoe As System.Windows.Forms.Button
    Friend WithEvents btnMan As System.Windows.Forms.Button
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSetainushi As System.Windows.Forms.TextBox
    Friend WithEvents txtSectionName As System.Windows.Forms.TextBox
    Friend WithEvents btnSetaiEdit As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblSetainushi As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents chkKoumoku3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKoumoku2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKoumoku1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKoumoku6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKoumoku5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKoumoku4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKoumoku9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKoumoku8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKoumoku7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblSetainushiName As System.Windows.Forms.Label
    Friend WithEvents btnYakushoku2 As System.Windows.Forms.Button
    Friend WithEvents btnYakushoku1 As System.Windows.Forms.Button
    Friend WithEvents CheckKana As System.Windows.Forms.CheckBox
    Friend WithEvents lblSectionCD As System.Windows.Forms.Label
    Friend WithEvents txtYakushoku2 As System.Windows.Forms.TextBox
    Friend WithEvents txtYakushoku1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTelephone As System.Windows.Forms.TextBox
    Friend WithEvents txtNameKana As System.Windows.Forms.TextBox
    Friend WithEvents txtFamilyNameKana As System.Windows.Forms.TextBox
    Friend WithEvents lblSetainushiKB As System.Windows.Forms.Label
    Friend WithEvents btnSelectHuman As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents btnAddressCode As System.Windows.Forms.Button
    Friend WithEvents btnPostalCode As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSeizenKaimyouKana As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtDankaNo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnBikou2 As System.Windows.Forms.Button
    Friend WithEvents btnBikou1 As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents txtBikou2 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents lblMapRegist2 As System.Windows.Forms.Label
    Friend WithEvents lblMapRegist3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents dtSeizenKaimyouDate As GrapeCity.Win.Input.Date

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGenzaiEdit))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnPrintAwardCertificate = New System.Windows.Forms.Button()
        Me.lblDankaNo = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtZokugara = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chklstSex = New System.Windows.Forms.CheckedListBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtPTelephone = New System.Windows.Forms.TextBox()
        Me.lblMapRegist1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnYakushoku3 = New System.Windows.Forms.Button()
        Me.txtYakushoku3 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.btnHistory = New System.Windows.Forms.Button()
        Me.btnBirthClear = New System.Windows.Forms.Button()
        Me.txtKuyou2 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtKuyou1 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtShichiSei = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtTounenSei = New System.Windows.Forms.TextBox()
        Me.txtKyuuSei = New System.Windows.Forms.TextBox()
        Me.cmbJapanYear = New System.Windows.Forms.ComboBox()
        Me.txtBYear = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBMonth = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBDay = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtNenrei = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnKazoe = New System.Windows.Forms.Button()
        Me.btnMan = New System.Windows.Forms.Button()
        Me.txtEto = New System.Windows.Forms.TextBox()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.txtSetainushi = New System.Windows.Forms.TextBox()
        Me.txtHouseNo = New System.Windows.Forms.TextBox()
        Me.txtSectionName = New System.Windows.Forms.TextBox()
        Me.btnSetaiEdit = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblSetainushi = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.chkKoumoku3 = New System.Windows.Forms.CheckBox()
        Me.chkKoumoku2 = New System.Windows.Forms.CheckBox()
        Me.chkKoumoku1 = New System.Windows.Forms.CheckBox()
        Me.Koumoku3 = New System.Windows.Forms.Label()
        Me.Koumoku2 = New System.Windows.Forms.Label()
        Me.Koumoku1 = New System.Windows.Forms.Label()
        Me.Koumoku5 = New System.Windows.Forms.Label()
        Me.Koumoku6 = New System.Windows.Forms.Label()
        Me.Koumoku4 = New System.Windows.Forms.Label()
        Me.Koumoku9 = New System.Windows.Forms.Label()
        Me.Koumoku7 = New System.Windows.Forms.Label()
        Me.Koumoku8 = New System.Windows.Forms.Label()
        Me.chkKoumoku6 = New System.Windows.Forms.CheckBox()
        Me.chkKoumoku5 = New System.Windows.Forms.CheckBox()
        Me.chkKoumoku4 = New System.Windows.Forms.CheckBox()
        Me.chkKoumoku9 = New System.Windows.Forms.CheckBox()
        Me.chkKoumoku8 = New System.Windows.Forms.CheckBox()
        Me.chkKoumoku7 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblSetainushiName = New System.Windows.Forms.Label()
        Me.btnYakushoku2 = New System.Windows.Forms.Button()
        Me.btnYakushoku1 = New System.Windows.Forms.Button()
        Me.txtFamilyName = New System.Windows.Forms.TextBox()
        Me.CheckKana = New System.Windows.Forms.CheckBox()
        Me.lblSectionCD = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.Label()
        Me.lstZokugara = New System.Windows.Forms.ListBox()
        Me.txtYakushoku2 = New System.Windows.Forms.TextBox()
        Me.txtYakushoku1 = New System.Windows.Forms.TextBox()
        Me.txtTelephone = New System.Windows.Forms.TextBox()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtPostalCode = New System.Windows.Forms.TextBox()
        Me.txtNameKana = New System.Windows.Forms.TextBox()
        Me.txtFamilyNameKana = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblSetainushiKB = New System.Windows.Forms.Label()
        Me.btnSelectHuman = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtHholderName = New System.Windows.Forms.TextBox()
        Me.btnAddressCode = New System.Windows.Forms.Button()
        Me.btnPostalCode = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSeizenKaimyou = New System.Windows.Forms.TextBox()
        Me.txtSeizenKaimyouKana = New System.Windows.Forms.TextBox()
        Me.btnBuddhist = New System.Windows.Forms.Button()
        Me.lblSeizenKaimyouDate = New System.Windows.Forms.Label()
        Me.lblHoumyou = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtDankaNo = New System.Windows.Forms.TextBox()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Bikou2 = New System.Windows.Forms.Label()
        Me.Bikou1 = New System.Windows.Forms.Label()
        Me.btnBikou2 = New System.Windows.Forms.Button()
        Me.btnBikou1 = New System.Windows.Forms.Button()
        Me.txtBikou1 = New System.Windows.Forms.TextBox()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnNextRegister = New System.Windows.Forms.Button()
        Me.txtBikou2 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblMapRegist2 = New System.Windows.Forms.Label()
        Me.lblMapRegist3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.dtSeizenKaimyouDate = New GrapeCity.Win.Input.Date()
        Me.Panel1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dtSeizenKaimyouDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnPrintAwardCertificate)
        Me.Panel1.Controls.Add(Me.lblDankaNo)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtZokugara)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.chklstSex)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.txtPTelephone)
        Me.Panel1.Controls.Add(Me.lblMapRegist1)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.btnYakushoku3)
        Me.Panel1.Controls.Add(Me.txtYakushoku3)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.Panel1.Controls.Add(Me.GB1)
        Me.Panel1.Controls.Add(Me.lblSetainushi)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.lblSetainushiName)
        Me.Panel1.Controls.Add(Me.btnYakushoku2)
        Me.Panel1.Controls.Add(Me.btnYakushoku1)
        Me.Panel1.Controls.Add(Me.txtFamilyName)
        Me.Panel1.Controls.Add(Me.CheckKana)
        Me.Panel1.Controls.Add(Me.lblSectionCD)
        Me.Panel1.Controls.Add(Me.txtID)
        Me.Panel1.Controls.Add(Me.lstZokugara)
        Me.Panel1.Controls.Add(Me.txtYakushoku2)
        Me.Panel1.Controls.Add(Me.txtYakushoku1)
        Me.Panel1.Controls.Add(Me.txtTelephone)
        Me.Panel1.Controls.Add(Me.txtAddress2)
        Me.Panel1.Controls.Add(Me.txtAddress1)
        Me.Panel1.Controls.Add(Me.txtPostalCode)
        Me.Panel1.Controls.Add(Me.txtNameKana)
        Me.Panel1.Controls.Add(Me.txtFamilyNameKana)
        Me.Panel1.Controls.Add(Me.txtName)
        Me.Panel1.Controls.Add(Me.lblSetainushiKB)
        Me.Panel1.Controls.Add(Me.btnSelectHuman)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.txtHholderName)
        Me.Panel1.Controls.Add(Me.btnAddressCode)
        Me.Panel1.Controls.Add(Me.btnPostalCode)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtSeizenKaimyou)
        Me.Panel1.Controls.Add(Me.txtSeizenKaimyouKana)
        Me.Panel1.Controls.Add(Me.btnBuddhist)
        Me.Panel1.Controls.Add(Me.lblSeizenKaimyouDate)
        Me.Panel1.Controls.Add(Me.lblHoumyou)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.txtDankaNo)
        Me.Panel1.Controls.Add(Me.dtSeizenKaimyouDate)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(842, 384)
        Me.Panel1.TabIndex = 66
        '
        'btnPrintAwardCertificate
        '
        Me.btnPrintAwardCertificate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrintAwardCertificate.Location = New System.Drawing.Point(280, 216)
        Me.btnPrintAwardCertificate.Name = "btnPrintAwardCertificate"
        Me.btnPrintAwardCertificate.Size = New System.Drawing.Size(64, 48)
        Me.btnPrintAwardCertificate.TabIndex = 344
        Me.btnPrintAwardCertificate.Text = "授与証印刷"
        Me.btnPrintAwardCertificate.Visible = False
        '
        'lblDankaNo
        '
        Me.lblDankaNo.BackColor = System.Drawing.Color.ForestGreen
        Me.lblDankaNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDankaNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDankaNo.ForeColor = System.Drawing.Color.White
        Me.lblDankaNo.Location = New System.Drawing.Point(8, 256)
        Me.lblDankaNo.Name = "lblDankaNo"
        Me.lblDankaNo.Size = New System.Drawing.Size(120, 23)
        Me.lblDankaNo.TabIndex = 321
        Me.lblDankaNo.Text = "門徒番号"
        Me.lblDankaNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(520, 80)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(248, 16)
        Me.Label20.TabIndex = 136
        Me.Label20.Text = "※別居の場合は住所を入力して下さい。"
        '
        'txtZokugara
        '
        Me.txtZokugara.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtZokugara.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtZokugara.Location = New System.Drawing.Point(488, 140)
        Me.txtZokugara.Name = "txtZokugara"
        Me.txtZokugara.Size = New System.Drawing.Size(136, 23)
        Me.txtZokugara.TabIndex = 15
        Me.txtZokugara.Text = ""
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.ForestGreen
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(399, 70)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 23)
        Me.Label12.TabIndex = 343
        Me.Label12.Text = "通番"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chklstSex
        '
        Me.chklstSex.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chklstSex.Items.AddRange(New Object() {"男", "女"})
        Me.chklstSex.Location = New System.Drawing.Point(304, 17)
        Me.chklstSex.Name = "chklstSex"
        Me.chklstSex.Size = New System.Drawing.Size(48, 40)
        Me.chklstSex.TabIndex = 5
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.ForestGreen
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(232, 140)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(80, 23)
        Me.Label40.TabIndex = 342
        Me.Label40.Text = "携帯番号"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPTelephone
        '
        Me.txtPTelephone.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPTelephone.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPTelephone.Location = New System.Drawing.Point(312, 140)
        Me.txtPTelephone.MaxLength = 13
        Me.txtPTelephone.Name = "txtPTelephone"
        Me.txtPTelephone.Size = New System.Drawing.Size(112, 23)
        Me.txtPTelephone.TabIndex = 14
        Me.txtPTelephone.Text = ""
        '
        'lblMapRegist1
        '
        Me.lblMapRegist1.ForeColor = System.Drawing.Color.Blue
        Me.lblMapRegist1.Location = New System.Drawing.Point(384, 48)
        Me.lblMapRegist1.Name = "lblMapRegist1"
        Me.lblMapRegist1.Size = New System.Drawing.Size(48, 16)
        Me.lblMapRegist1.TabIndex = 340
        Me.lblMapRegist1.Text = "画像有"
        Me.lblMapRegist1.Visible = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.ForestGreen
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(344, 264)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 23)
        Me.Label15.TabIndex = 328
        Me.Label15.Text = "役職3"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnYakushoku3
        '
        Me.btnYakushoku3.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnYakushoku3.Location = New System.Drawing.Point(496, 264)
        Me.btnYakushoku3.Name = "btnYakushoku3"
        Me.btnYakushoku3.Size = New System.Drawing.Size(40, 24)
        Me.btnYakushoku3.TabIndex = 27
        Me.btnYakushoku3.Text = "呼出"
        '
        'txtYakushoku3
        '
        Me.txtYakushoku3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYakushoku3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtYakushoku3.Location = New System.Drawing.Point(384, 264)
        Me.txtYakushoku3.Multiline = True
        Me.txtYakushoku3.Name = "txtYakushoku3"
        Me.txtYakushoku3.Size = New System.Drawing.Size(112, 24)
        Me.txtYakushoku3.TabIndex = 26
        Me.txtYakushoku3.Text = ""
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.ForestGreen
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(344, 240)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 25)
        Me.Label35.TabIndex = 320
        Me.Label35.Text = "役職2"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.ForestGreen
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(344, 216)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 25)
        Me.Label33.TabIndex = 319
        Me.Label33.Text = "役職1"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.ForestGreen
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(424, 140)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 23)
        Me.Label8.TabIndex = 317
        Me.Label8.Text = "続柄"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.ForestGreen
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 25)
        Me.Label2.TabIndex = 316
        Me.Label2.Text = "電話番号"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.ForestGreen
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(8, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 48)
        Me.Label3.TabIndex = 315
        Me.Label3.Text = "住所"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.ForestGreen
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(8, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 25)
        Me.Label6.TabIndex = 314
        Me.Label6.Text = "〒"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.ForestGreen
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(8, 41)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 23)
        Me.Label32.TabIndex = 310
        Me.Label32.Text = "フリガナ"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.ForestGreen
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(8, 17)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 25)
        Me.Label36.TabIndex = 309
        Me.Label36.Text = "氏名"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.Location = New System.Drawing.Point(488, 96)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(128, 17)
        Me.Label31.TabIndex = 150
        Me.Label31.Text = "←推奨  15文字まで "
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btnHistory)
        Me.GroupBox7.Controls.Add(Me.btnBirthClear)
        Me.GroupBox7.Controls.Add(Me.txtKuyou2)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.txtKuyou1)
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.txtShichiSei)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.txtTounenSei)
        Me.GroupBox7.Controls.Add(Me.txtKyuuSei)
        Me.GroupBox7.Controls.Add(Me.cmbJapanYear)
        Me.GroupBox7.Controls.Add(Me.txtBYear)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.txtBMonth)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.txtBDay)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.txtNenrei)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.btnKazoe)
        Me.GroupBox7.Controls.Add(Me.btnMan)
        Me.GroupBox7.Controls.Add(Me.txtEto)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 288)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(608, 93)
        Me.GroupBox7.TabIndex = 28
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "誕生日"
        '
        'btnHistory
        '
        Me.btnHistory.Image = CType(resources.GetObject("btnHistory.Image"), System.Drawing.Image)
        Me.btnHistory.Location = New System.Drawing.Point(480, 16)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(32, 34)
        Me.btnHistory.TabIndex = 344
        '
        'btnBirthClear
        '
        Me.btnBirthClear.Location = New System.Drawing.Point(520, 15)
        Me.btnBirthClear.Name = "btnBirthClear"
        Me.btnBirthClear.Size = New System.Drawing.Size(80, 35)
        Me.btnBirthClear.TabIndex = 31
        Me.btnBirthClear.Text = "誕生日情報  クリア"
        '
        'txtKuyou2
        '
        Me.txtKuyou2.BackColor = System.Drawing.Color.White
        Me.txtKuyou2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtKuyou2.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtKuyou2.Location = New System.Drawing.Point(576, 40)
        Me.txtKuyou2.Name = "txtKuyou2"
        Me.txtKuyou2.ReadOnly = True
        Me.txtKuyou2.Size = New System.Drawing.Size(24, 23)
        Me.txtKuyou2.TabIndex = 329
        Me.txtKuyou2.Text = ""
        Me.txtKuyou2.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.ForestGreen
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(272, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 23)
        Me.Label9.TabIndex = 328
        Me.Label9.Text = "九曜"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKuyou1
        '
        Me.txtKuyou1.BackColor = System.Drawing.Color.White
        Me.txtKuyou1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKuyou1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKuyou1.Location = New System.Drawing.Point(336, 64)
        Me.txtKuyou1.Name = "txtKuyou1"
        Me.txtKuyou1.ReadOnly = True
        Me.txtKuyou1.Size = New System.Drawing.Size(40, 26)
        Me.txtKuyou1.TabIndex = 327
        Me.txtKuyou1.Text = ""
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.ForestGreen
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(456, 64)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(64, 23)
        Me.Label37.TabIndex = 325
        Me.Label37.Text = "七星"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.ForestGreen
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(128, 64)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 23)
        Me.Label24.TabIndex = 321
        Me.Label24.Text = "九星"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.ForestGreen
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(8, 64)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(72, 23)
        Me.Label23.TabIndex = 323
        Me.Label23.Text = "干支"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.ForestGreen
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(8, 40)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(112, 25)
        Me.Label19.TabIndex = 322
        Me.Label19.Text = "年齢"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.ForestGreen
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 25)
        Me.Label4.TabIndex = 321
        Me.Label4.Text = "誕生日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtShichiSei
        '
        Me.txtShichiSei.BackColor = System.Drawing.Color.White
        Me.txtShichiSei.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtShichiSei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShichiSei.Location = New System.Drawing.Point(520, 64)
        Me.txtShichiSei.Name = "txtShichiSei"
        Me.txtShichiSei.ReadOnly = True
        Me.txtShichiSei.Size = New System.Drawing.Size(80, 23)
        Me.txtShichiSei.TabIndex = 31
        Me.txtShichiSei.Text = ""
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Red
        Me.Label29.Location = New System.Drawing.Point(360, 48)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(104, 16)
        Me.Label29.TabIndex = 150
        Me.Label29.Text = "※今年度の星"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTounenSei
        '
        Me.txtTounenSei.BackColor = System.Drawing.Color.White
        Me.txtTounenSei.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtTounenSei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTounenSei.Location = New System.Drawing.Point(376, 64)
        Me.txtTounenSei.Name = "txtTounenSei"
        Me.txtTounenSei.ReadOnly = True
        Me.txtTounenSei.Size = New System.Drawing.Size(80, 23)
        Me.txtTounenSei.TabIndex = 32
        Me.txtTounenSei.Text = ""
        '
        'txtKyuuSei
        '
        Me.txtKyuuSei.BackColor = System.Drawing.Color.White
        Me.txtKyuuSei.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtKyuuSei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKyuuSei.Location = New System.Drawing.Point(192, 64)
        Me.txtKyuuSei.Name = "txtKyuuSei"
        Me.txtKyuuSei.ReadOnly = True
        Me.txtKyuuSei.Size = New System.Drawing.Size(80, 23)
        Me.txtKyuuSei.TabIndex = 30
        Me.txtKyuuSei.Text = ""
        '
        'cmbJapanYear
        '
        Me.cmbJapanYear.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbJapanYear.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbJapanYear.Items.AddRange(New Object() {"", "明治", "大正", "昭和", "平成", "令和"})
        Me.cmbJapanYear.Location = New System.Drawing.Point(120, 16)
        Me.cmbJapanYear.Name = "cmbJapanYear"
        Me.cmbJapanYear.Size = New System.Drawing.Size(112, 24)
        Me.cmbJapanYear.TabIndex = 24
        '
        'txtBYear
        '
        Me.txtBYear.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBYear.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBYear.Location = New System.Drawing.Point(232, 16)
        Me.txtBYear.Name = "txtBYear"
        Me.txtBYear.Size = New System.Drawing.Size(48, 23)
        Me.txtBYear.TabIndex = 25
        Me.txtBYear.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(272, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 24)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "年"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBMonth
        '
        Me.txtBMonth.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBMonth.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBMonth.Location = New System.Drawing.Point(320, 16)
        Me.txtBMonth.Name = "txtBMonth"
        Me.txtBMonth.Size = New System.Drawing.Size(48, 23)
        Me.txtBMonth.TabIndex = 26
        Me.txtBMonth.Text = ""
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(368, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 24)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "月"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBDay
        '
        Me.txtBDay.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBDay.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBDay.Location = New System.Drawing.Point(400, 16)
        Me.txtBDay.Name = "txtBDay"
        Me.txtBDay.Size = New System.Drawing.Size(48, 23)
        Me.txtBDay.TabIndex = 27
        Me.txtBDay.Text = ""
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(448, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 24)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "日"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNenrei
        '
        Me.txtNenrei.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtNenrei.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNenrei.Location = New System.Drawing.Point(120, 40)
        Me.txtNenrei.Name = "txtNenrei"
        Me.txtNenrei.Size = New System.Drawing.Size(48, 23)
        Me.txtNenrei.TabIndex = 28
        Me.txtNenrei.Text = ""
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(168, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 16)
        Me.Label16.TabIndex = 93
        Me.Label16.Text = "歳"
        '
        'btnKazoe
        '
        Me.btnKazoe.Location = New System.Drawing.Point(192, 40)
        Me.btnKazoe.Name = "btnKazoe"
        Me.btnKazoe.Size = New System.Drawing.Size(80, 24)
        Me.btnKazoe.TabIndex = 29
        Me.btnKazoe.Text = "数え年計算"
        Me.btnKazoe.Visible = False
        '
        'btnMan
        '
        Me.btnMan.Location = New System.Drawing.Point(272, 40)
        Me.btnMan.Name = "btnMan"
        Me.btnMan.Size = New System.Drawing.Size(80, 24)
        Me.btnMan.TabIndex = 30
        Me.btnMan.Text = "満年齢計算"
        Me.btnMan.Visible = False
        '
        'txtEto
        '
        Me.txtEto.BackColor = System.Drawing.Color.White
        Me.txtEto.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtEto.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtEto.Location = New System.Drawing.Point(80, 64)
        Me.txtEto.Name = "txtEto"
        Me.txtEto.ReadOnly = True
        Me.txtEto.Size = New System.Drawing.Size(48, 23)
        Me.txtEto.TabIndex = 29
        Me.txtEto.Text = ""
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.txtSetainushi)
        Me.GB1.Controls.Add(Me.txtHouseNo)
        Me.GB1.Controls.Add(Me.txtSectionName)
        Me.GB1.Controls.Add(Me.btnSetaiEdit)
        Me.GB1.Controls.Add(Me.Label7)
        Me.GB1.Location = New System.Drawing.Point(520, 8)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(312, 72)
        Me.GB1.TabIndex = 29
        Me.GB1.TabStop = False
        '
        'txtSetainushi
        '
        Me.txtSetainushi.BackColor = System.Drawing.Color.SeaShell
        Me.txtSetainushi.Enabled = False
        Me.txtSetainushi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSetainushi.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtSetainushi.Location = New System.Drawing.Point(8, 16)
        Me.txtSetainushi.Name = "txtSetainushi"
        Me.txtSetainushi.Size = New System.Drawing.Size(168, 23)
        Me.txtSetainushi.TabIndex = 98
        Me.txtSetainushi.Text = ""
        '
        'txtHouseNo
        '
        Me.txtHouseNo.BackColor = System.Drawing.Color.SeaShell
        Me.txtHouseNo.Enabled = False
        Me.txtHouseNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtHouseNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHouseNo.Location = New System.Drawing.Point(176, 16)
        Me.txtHouseNo.Name = "txtHouseNo"
        Me.txtHouseNo.Size = New System.Drawing.Size(64, 23)
        Me.txtHouseNo.TabIndex = 104
        Me.txtHouseNo.Text = ""
        '
        'txtSectionName
        '
        Me.txtSectionName.BackColor = System.Drawing.Color.SeaShell
        Me.txtSectionName.Enabled = False
        Me.txtSectionName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSectionName.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtSectionName.Location = New System.Drawing.Point(112, 40)
        Me.txtSectionName.Name = "txtSectionName"
        Me.txtSectionName.Size = New System.Drawing.Size(128, 23)
        Me.txtSectionName.TabIndex = 17
        Me.txtSectionName.Text = ""
        '
        'btnSetaiEdit
        '
        Me.btnSetaiEdit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btnSetaiEdit.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSetaiEdit.Location = New System.Drawing.Point(240, 16)
        Me.btnSetaiEdit.Name = "btnSetaiEdit"
        Me.btnSetaiEdit.Size = New System.Drawing.Size(64, 48)
        Me.btnSetaiEdit.TabIndex = 53
        Me.btnSetaiEdit.Text = "戸主情報編集"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.ForestGreen
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(8, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 23)
        Me.Label7.TabIndex = 317
        Me.Label7.Text = "地区名"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSetainushi
        '
        Me.lblSetainushi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSetainushi.ForeColor = System.Drawing.Color.Red
        Me.lblSetainushi.Location = New System.Drawing.Point(200, 256)
        Me.lblSetainushi.Name = "lblSetainushi"
        Me.lblSetainushi.Size = New System.Drawing.Size(80, 24)
        Me.lblSetainushi.TabIndex = 140
        Me.lblSetainushi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku3)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku2)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku1)
        Me.GroupBox5.Controls.Add(Me.Koumoku3)
        Me.GroupBox5.Controls.Add(Me.Koumoku2)
        Me.GroupBox5.Controls.Add(Me.Koumoku1)
        Me.GroupBox5.Controls.Add(Me.Koumoku5)
        Me.GroupBox5.Controls.Add(Me.Koumoku6)
        Me.GroupBox5.Controls.Add(Me.Koumoku4)
        Me.GroupBox5.Controls.Add(Me.Koumoku9)
        Me.GroupBox5.Controls.Add(Me.Koumoku7)
        Me.GroupBox5.Controls.Add(Me.Koumoku8)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku6)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku5)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku4)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku9)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku8)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku7)
        Me.GroupBox5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.GroupBox5.Location = New System.Drawing.Point(632, 114)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(200, 269)
        Me.GroupBox5.TabIndex = 30
        Me.GroupBox5.TabStop = False
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Red
        Me.Label34.Location = New System.Drawing.Point(16, 240)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(176, 24)
        Me.Label34.TabIndex = 114
        Me.Label34.Text = "項目名は[ユーザー設定]で登録"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkKoumoku3
        '
        Me.chkKoumoku3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku3.Location = New System.Drawing.Point(176, 72)
        Me.chkKoumoku3.Name = "chkKoumoku3"
        Me.chkKoumoku3.Size = New System.Drawing.Size(16, 24)
        Me.chkKoumoku3.TabIndex = 35
        '
        'chkKoumoku2
        '
        Me.chkKoumoku2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku2.Location = New System.Drawing.Point(176, 48)
        Me.chkKoumoku2.Name = "chkKoumoku2"
        Me.chkKoumoku2.Size = New System.Drawing.Size(16, 24)
        Me.chkKoumoku2.TabIndex = 34
        '
        'chkKoumoku1
        '
        Me.chkKoumoku1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku1.Location = New System.Drawing.Point(176, 24)
        Me.chkKoumoku1.Name = "chkKoumoku1"
        Me.chkKoumoku1.Size = New System.Drawing.Size(16, 24)
        Me.chkKoumoku1.TabIndex = 33
        '
        'Koumoku3
        '
        Me.Koumoku3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Koumoku3.Location = New System.Drawing.Point(16, 72)
        Me.Koumoku3.Name = "Koumoku3"
        Me.Koumoku3.Size = New System.Drawing.Size(152, 23)
        Me.Koumoku3.TabIndex = 58
        Me.Koumoku3.Text = "項目３"
        Me.Koumoku3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Koumoku2
        '
        Me.Koumoku2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Koumoku2.Location = New System.Drawing.Point(16, 48)
        Me.Koumoku2.Name = "Koumoku2"
        Me.Koumoku2.Size = New System.Drawing.Size(152, 23)
        Me.Koumoku2.TabIndex = 57
        Me.Koumoku2.Text = "項目２"
        Me.Koumoku2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Koumoku1
        '
        Me.Koumoku1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Koumoku1.Location = New System.Drawing.Point(16, 24)
        Me.Koumoku1.Name = "Koumoku1"
        Me.Koumoku1.Size = New System.Drawing.Size(152, 23)
        Me.Koumoku1.TabIndex = 56
        Me.Koumoku1.Text = "項目１"
        Me.Koumoku1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Koumoku5
        '
        Me.Koumoku5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Koumoku5.Location = New System.Drawing.Point(16, 120)
        Me.Koumoku5.Name = "Koumoku5"
        Me.Koumoku5.Size = New System.Drawing.Size(152, 23)
        Me.Koumoku5.TabIndex = 61
        Me.Koumoku5.Text = "項目５"
        Me.Koumoku5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Koumoku6
        '
        Me.Koumoku6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Koumoku6.Location = New System.Drawing.Point(16, 144)
        Me.Koumoku6.Name = "Koumoku6"
        Me.Koumoku6.Size = New System.Drawing.Size(152, 23)
        Me.Koumoku6.TabIndex = 60
        Me.Koumoku6.Text = "項目６"
        Me.Koumoku6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Koumoku4
        '
        Me.Koumoku4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Koumoku4.Location = New System.Drawing.Point(16, 96)
        Me.Koumoku4.Name = "Koumoku4"
        Me.Koumoku4.Size = New System.Drawing.Size(152, 23)
        Me.Koumoku4.TabIndex = 59
        Me.Koumoku4.Text = "項目４"
        Me.Koumoku4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Koumoku9
        '
        Me.Koumoku9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Koumoku9.Location = New System.Drawing.Point(16, 216)
        Me.Koumoku9.Name = "Koumoku9"
        Me.Koumoku9.Size = New System.Drawing.Size(152, 23)
        Me.Koumoku9.TabIndex = 89
        Me.Koumoku9.Text = "項目９"
        Me.Koumoku9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Koumoku7
        '
        Me.Koumoku7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Koumoku7.Location = New System.Drawing.Point(16, 168)
        Me.Koumoku7.Name = "Koumoku7"
        Me.Koumoku7.Size = New System.Drawing.Size(152, 23)
        Me.Koumoku7.TabIndex = 88
        Me.Koumoku7.Text = "項目７"
        Me.Koumoku7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Koumoku8
        '
        Me.Koumoku8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Koumoku8.Location = New System.Drawing.Point(16, 192)
        Me.Koumoku8.Name = "Koumoku8"
        Me.Koumoku8.Size = New System.Drawing.Size(152, 23)
        Me.Koumoku8.TabIndex = 90
        Me.Koumoku8.Text = "項目８"
        Me.Koumoku8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkKoumoku6
        '
        Me.chkKoumoku6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku6.Location = New System.Drawing.Point(176, 144)
        Me.chkKoumoku6.Name = "chkKoumoku6"
        Me.chkKoumoku6.Size = New System.Drawing.Size(16, 24)
        Me.chkKoumoku6.TabIndex = 38
        '
        'chkKoumoku5
        '
        Me.chkKoumoku5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku5.Location = New System.Drawing.Point(176, 120)
        Me.chkKoumoku5.Name = "chkKoumoku5"
        Me.chkKoumoku5.Size = New System.Drawing.Size(16, 24)
        Me.chkKoumoku5.TabIndex = 37
        '
        'chkKoumoku4
        '
        Me.chkKoumoku4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku4.Location = New System.Drawing.Point(176, 96)
        Me.chkKoumoku4.Name = "chkKoumoku4"
        Me.chkKoumoku4.Size = New System.Drawing.Size(16, 24)
        Me.chkKoumoku4.TabIndex = 36
        '
        'chkKoumoku9
        '
        Me.chkKoumoku9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku9.Location = New System.Drawing.Point(176, 216)
        Me.chkKoumoku9.Name = "chkKoumoku9"
        Me.chkKoumoku9.Size = New System.Drawing.Size(16, 24)
        Me.chkKoumoku9.TabIndex = 41
        '
        'chkKoumoku8
        '
        Me.chkKoumoku8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku8.Location = New System.Drawing.Point(176, 192)
        Me.chkKoumoku8.Name = "chkKoumoku8"
        Me.chkKoumoku8.Size = New System.Drawing.Size(16, 24)
        Me.chkKoumoku8.TabIndex = 40
        '
        'chkKoumoku7
        '
        Me.chkKoumoku7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku7.Location = New System.Drawing.Point(176, 168)
        Me.chkKoumoku7.Name = "chkKoumoku7"
        Me.chkKoumoku7.Size = New System.Drawing.Size(16, 24)
        Me.chkKoumoku7.TabIndex = 39
        '
        'Label10
        '
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.Location = New System.Drawing.Point(352, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 24)
        Me.Label10.TabIndex = 120
        '
        'lblSetainushiName
        '
        Me.lblSetainushiName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSetainushiName.Location = New System.Drawing.Point(704, 80)
        Me.lblSetainushiName.Name = "lblSetainushiName"
        Me.lblSetainushiName.Size = New System.Drawing.Size(128, 24)
        Me.lblSetainushiName.TabIndex = 114
        Me.lblSetainushiName.Text = "SetainushiName"
        Me.lblSetainushiName.Visible = False
        '
        'btnYakushoku2
        '
        Me.btnYakushoku2.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnYakushoku2.Location = New System.Drawing.Point(496, 240)
        Me.btnYakushoku2.Name = "btnYakushoku2"
        Me.btnYakushoku2.Size = New System.Drawing.Size(40, 24)
        Me.btnYakushoku2.TabIndex = 25
        Me.btnYakushoku2.Text = "呼出"
        '
        'btnYakushoku1
        '
        Me.btnYakushoku1.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnYakushoku1.Location = New System.Drawing.Point(496, 216)
        Me.btnYakushoku1.Name = "btnYakushoku1"
        Me.btnYakushoku1.Size = New System.Drawing.Size(40, 24)
        Me.btnYakushoku1.TabIndex = 23
        Me.btnYakushoku1.Text = "呼出"
        '
        'txtFamilyName
        '
        Me.txtFamilyName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFamilyName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtFamilyName.Location = New System.Drawing.Point(128, 17)
        Me.txtFamilyName.Name = "txtFamilyName"
        Me.txtFamilyName.Size = New System.Drawing.Size(88, 23)
        Me.txtFamilyName.TabIndex = 1
        Me.txtFamilyName.Text = ""
        '
        'CheckKana
        '
        Me.CheckKana.Location = New System.Drawing.Point(432, 41)
        Me.CheckKana.Name = "CheckKana"
        Me.CheckKana.Size = New System.Drawing.Size(88, 24)
        Me.CheckKana.TabIndex = 7
        Me.CheckKana.Text = "自動ふりがな"
        '
        'lblSectionCD
        '
        Me.lblSectionCD.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSectionCD.Location = New System.Drawing.Point(728, 112)
        Me.lblSectionCD.Name = "lblSectionCD"
        Me.lblSectionCD.Size = New System.Drawing.Size(104, 16)
        Me.lblSectionCD.TabIndex = 106
        Me.lblSectionCD.Text = "SectionCD"
        Me.lblSectionCD.Visible = False
        '
        'txtID
        '
        Me.txtID.BackColor = System.Drawing.Color.White
        Me.txtID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtID.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtID.ForeColor = System.Drawing.Color.Black
        Me.txtID.Location = New System.Drawing.Point(448, 70)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(64, 23)
        Me.txtID.TabIndex = 103
        Me.txtID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstZokugara
        '
        Me.lstZokugara.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lstZokugara.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lstZokugara.ItemHeight = 16
        Me.lstZokugara.Location = New System.Drawing.Point(536, 163)
        Me.lstZokugara.Name = "lstZokugara"
        Me.lstZokugara.Size = New System.Drawing.Size(88, 116)
        Me.lstZokugara.TabIndex = 161
        Me.lstZokugara.Visible = False
        '
        'txtYakushoku2
        '
        Me.txtYakushoku2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYakushoku2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtYakushoku2.Location = New System.Drawing.Point(384, 240)
        Me.txtYakushoku2.Multiline = True
        Me.txtYakushoku2.Name = "txtYakushoku2"
        Me.txtYakushoku2.Size = New System.Drawing.Size(112, 24)
        Me.txtYakushoku2.TabIndex = 24
        Me.txtYakushoku2.Text = ""
        '
        'txtYakushoku1
        '
        Me.txtYakushoku1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYakushoku1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtYakushoku1.Location = New System.Drawing.Point(384, 216)
        Me.txtYakushoku1.Multiline = True
        Me.txtYakushoku1.Name = "txtYakushoku1"
        Me.txtYakushoku1.Size = New System.Drawing.Size(112, 24)
        Me.txtYakushoku1.TabIndex = 22
        Me.txtYakushoku1.Text = ""
        '
        'txtTelephone
        '
        Me.txtTelephone.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTelephone.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTelephone.Location = New System.Drawing.Point(128, 140)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(104, 23)
        Me.txtTelephone.TabIndex = 13
        Me.txtTelephone.Text = ""
        '
        'txtAddress2
        '
        Me.txtAddress2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAddress2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAddress2.Location = New System.Drawing.Point(128, 116)
        Me.txtAddress2.MaxLength = 30
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(360, 23)
        Me.txtAddress2.TabIndex = 12
        Me.txtAddress2.Text = ""
        '
        'txtAddress1
        '
        Me.txtAddress1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAddress1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAddress1.Location = New System.Drawing.Point(128, 92)
        Me.txtAddress1.MaxLength = 30
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(360, 23)
        Me.txtAddress1.TabIndex = 11
        Me.txtAddress1.Text = ""
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPostalCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPostalCode.Location = New System.Drawing.Point(128, 68)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(88, 23)
        Me.txtPostalCode.TabIndex = 8
        Me.txtPostalCode.Text = ""
        '
        'txtNameKana
        '
        Me.txtNameKana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNameKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtNameKana.Location = New System.Drawing.Point(216, 41)
        Me.txtNameKana.Name = "txtNameKana"
        Me.txtNameKana.Size = New System.Drawing.Size(88, 23)
        Me.txtNameKana.TabIndex = 4
        Me.txtNameKana.Text = ""
        '
        'txtFamilyNameKana
        '
        Me.txtFamilyNameKana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFamilyNameKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtFamilyNameKana.Location = New System.Drawing.Point(128, 41)
        Me.txtFamilyNameKana.Name = "txtFamilyNameKana"
        Me.txtFamilyNameKana.Size = New System.Drawing.Size(88, 23)
        Me.txtFamilyNameKana.TabIndex = 3
        Me.txtFamilyNameKana.Text = ""
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtName.Location = New System.Drawing.Point(216, 17)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(88, 23)
        Me.txtName.TabIndex = 2
        Me.txtName.Text = ""
        '
        'lblSetainushiKB
        '
        Me.lblSetainushiKB.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSetainushiKB.Location = New System.Drawing.Point(712, 96)
        Me.lblSetainushiKB.Name = "lblSetainushiKB"
        Me.lblSetainushiKB.Size = New System.Drawing.Size(104, 16)
        Me.lblSetainushiKB.TabIndex = 139
        Me.lblSetainushiKB.Text = "SetainushiKB"
        Me.lblSetainushiKB.Visible = False
        '
        'btnSelectHuman
        '
        Me.btnSelectHuman.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSelectHuman.Location = New System.Drawing.Point(384, 17)
        Me.btnSelectHuman.Name = "btnSelectHuman"
        Me.btnSelectHuman.Size = New System.Drawing.Size(128, 24)
        Me.btnSelectHuman.TabIndex = 6
        Me.btnSelectHuman.Text = "世帯主/戸主を選択"
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Button4.Location = New System.Drawing.Point(488, 113)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(136, 27)
        Me.Button4.TabIndex = 16
        Me.Button4.Text = "続柄へ反映"
        '
        'txtHholderName
        '
        Me.txtHholderName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtHholderName.Location = New System.Drawing.Point(664, 80)
        Me.txtHholderName.Name = "txtHholderName"
        Me.txtHholderName.Size = New System.Drawing.Size(48, 23)
        Me.txtHholderName.TabIndex = 111
        Me.txtHholderName.Text = ""
        Me.txtHholderName.Visible = False
        '
        'btnAddressCode
        '
        Me.btnAddressCode.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnAddressCode.Font = New System.Drawing.Font("MS UI Gothic", 10.5!)
        Me.btnAddressCode.Image = CType(resources.GetObject("btnAddressCode.Image"), System.Drawing.Image)
        Me.btnAddressCode.Location = New System.Drawing.Point(304, 68)
        Me.btnAddressCode.Name = "btnAddressCode"
        Me.btnAddressCode.Size = New System.Drawing.Size(88, 24)
        Me.btnAddressCode.TabIndex = 10
        '
        'btnPostalCode
        '
        Me.btnPostalCode.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnPostalCode.Font = New System.Drawing.Font("MS UI Gothic", 10.5!)
        Me.btnPostalCode.Image = CType(resources.GetObject("btnPostalCode.Image"), System.Drawing.Image)
        Me.btnPostalCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPostalCode.Location = New System.Drawing.Point(216, 68)
        Me.btnPostalCode.Name = "btnPostalCode"
        Me.btnPostalCode.Size = New System.Drawing.Size(88, 24)
        Me.btnPostalCode.TabIndex = 9
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(224, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 16)
        Me.Label25.TabIndex = 144
        Me.Label25.Text = "名"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(128, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(24, 16)
        Me.Label22.TabIndex = 143
        Me.Label22.Text = "姓"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(288, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(224, 16)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "※世帯主を選んでください。"
        Me.Label13.Visible = False
        '
        'txtSeizenKaimyou
        '
        Me.txtSeizenKaimyou.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSeizenKaimyou.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSeizenKaimyou.Location = New System.Drawing.Point(128, 168)
        Me.txtSeizenKaimyou.Name = "txtSeizenKaimyou"
        Me.txtSeizenKaimyou.Size = New System.Drawing.Size(280, 23)
        Me.txtSeizenKaimyou.TabIndex = 17
        Me.txtSeizenKaimyou.Text = ""
        '
        'txtSeizenKaimyouKana
        '
        Me.txtSeizenKaimyouKana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSeizenKaimyouKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSeizenKaimyouKana.Location = New System.Drawing.Point(128, 192)
        Me.txtSeizenKaimyouKana.Name = "txtSeizenKaimyouKana"
        Me.txtSeizenKaimyouKana.Size = New System.Drawing.Size(280, 23)
        Me.txtSeizenKaimyouKana.TabIndex = 18
        Me.txtSeizenKaimyouKana.Text = ""
        '
        'btnBuddhist
        '
        Me.btnBuddhist.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnBuddhist.Location = New System.Drawing.Point(408, 168)
        Me.btnBuddhist.Name = "btnBuddhist"
        Me.btnBuddhist.Size = New System.Drawing.Size(96, 32)
        Me.btnBuddhist.TabIndex = 19
        Me.btnBuddhist.Text = "辞典"
        '
        'lblSeizenKaimyouDate
        '
        Me.lblSeizenKaimyouDate.BackColor = System.Drawing.Color.ForestGreen
        Me.lblSeizenKaimyouDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSeizenKaimyouDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeizenKaimyouDate.ForeColor = System.Drawing.Color.White
        Me.lblSeizenKaimyouDate.Location = New System.Drawing.Point(8, 216)
        Me.lblSeizenKaimyouDate.Name = "lblSeizenKaimyouDate"
        Me.lblSeizenKaimyouDate.Size = New System.Drawing.Size(120, 41)
        Me.lblSeizenKaimyouDate.TabIndex = 326
        Me.lblSeizenKaimyouDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHoumyou
        '
        Me.lblHoumyou.BackColor = System.Drawing.Color.ForestGreen
        Me.lblHoumyou.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHoumyou.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHoumyou.ForeColor = System.Drawing.Color.White
        Me.lblHoumyou.Location = New System.Drawing.Point(8, 168)
        Me.lblHoumyou.Name = "lblHoumyou"
        Me.lblHoumyou.Size = New System.Drawing.Size(120, 25)
        Me.lblHoumyou.TabIndex = 324
        Me.lblHoumyou.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.ForestGreen
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(8, 192)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 25)
        Me.Label27.TabIndex = 325
        Me.Label27.Text = "フリガナ"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDankaNo
        '
        Me.txtDankaNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDankaNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDankaNo.Location = New System.Drawing.Point(128, 256)
        Me.txtDankaNo.Name = "txtDankaNo"
        Me.txtDankaNo.Size = New System.Drawing.Size(64, 23)
        Me.txtDankaNo.TabIndex = 21
        Me.txtDankaNo.Text = ""
        Me.txtDankaNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(584, 8)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(160, 40)
        Me.btnEnd.TabIndex = 39
        '
        'Label11
        '
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.Location = New System.Drawing.Point(768, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 24)
        Me.Label11.TabIndex = 121
        '
        'Label14
        '
        Me.Label14.Image = CType(resources.GetObject("Label14.Image"), System.Drawing.Image)
        Me.Label14.Location = New System.Drawing.Point(768, 88)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 24)
        Me.Label14.TabIndex = 122
        '
        'Bikou2
        '
        Me.Bikou2.BackColor = System.Drawing.Color.ForestGreen
        Me.Bikou2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bikou2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bikou2.ForeColor = System.Drawing.Color.White
        Me.Bikou2.Location = New System.Drawing.Point(8, 72)
        Me.Bikou2.Name = "Bikou2"
        Me.Bikou2.Size = New System.Drawing.Size(120, 56)
        Me.Bikou2.TabIndex = 323
        Me.Bikou2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Bikou1
        '
        Me.Bikou1.BackColor = System.Drawing.Color.ForestGreen
        Me.Bikou1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bikou1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bikou1.ForeColor = System.Drawing.Color.White
        Me.Bikou1.Location = New System.Drawing.Point(8, 8)
        Me.Bikou1.Name = "Bikou1"
        Me.Bikou1.Size = New System.Drawing.Size(120, 65)
        Me.Bikou1.TabIndex = 322
        Me.Bikou1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBikou2
        '
        Me.btnBikou2.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou2.Location = New System.Drawing.Point(720, 104)
        Me.btnBikou2.Name = "btnBikou2"
        Me.btnBikou2.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou2.TabIndex = 4
        Me.btnBikou2.Text = "呼出"
        '
        'btnBikou1
        '
        Me.btnBikou1.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou1.Location = New System.Drawing.Point(720, 48)
        Me.btnBikou1.Name = "btnBikou1"
        Me.btnBikou1.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou1.TabIndex = 2
        Me.btnBikou1.Text = "呼出"
        '
        'txtBikou1
        '
        Me.txtBikou1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBikou1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBikou1.Location = New System.Drawing.Point(128, 8)
        Me.txtBikou1.Multiline = True
        Me.txtBikou1.Name = "txtBikou1"
        Me.txtBikou1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBikou1.Size = New System.Drawing.Size(592, 64)
        Me.txtBikou1.TabIndex = 1
        Me.txtBikou1.Text = ""
        '
        'btnRegister
        '
        Me.btnRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRegister.Location = New System.Drawing.Point(264, 8)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(160, 40)
        Me.btnRegister.TabIndex = 37
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(16, 8)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(160, 40)
        Me.btnDelete.TabIndex = 40
        Me.btnDelete.Text = "情報削除"
        '
        'btnNextRegister
        '
        Me.btnNextRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNextRegister.Location = New System.Drawing.Point(424, 8)
        Me.btnNextRegister.Name = "btnNextRegister"
        Me.btnNextRegister.Size = New System.Drawing.Size(160, 40)
        Me.btnNextRegister.TabIndex = 38
        '
        'txtBikou2
        '
        Me.txtBikou2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBikou2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBikou2.Location = New System.Drawing.Point(128, 72)
        Me.txtBikou2.Multiline = True
        Me.txtBikou2.Name = "txtBikou2"
        Me.txtBikou2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBikou2.Size = New System.Drawing.Size(592, 56)
        Me.txtBikou2.TabIndex = 3
        Me.txtBikou2.Text = ""
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 384)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(842, 156)
        Me.TabControl1.TabIndex = 31
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtBikou2)
        Me.TabPage1.Controls.Add(Me.btnBikou2)
        Me.TabPage1.Controls.Add(Me.btnBikou1)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Bikou2)
        Me.TabPage1.Controls.Add(Me.Bikou1)
        Me.TabPage1.Controls.Add(Me.txtBikou1)
        Me.TabPage1.Controls.Add(Me.lblMapRegist2)
        Me.TabPage1.Controls.Add(Me.lblMapRegist3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(834, 131)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "メモ"
        '
        'lblMapRegist2
        '
        Me.lblMapRegist2.ForeColor = System.Drawing.Color.Blue
        Me.lblMapRegist2.Location = New System.Drawing.Point(768, 56)
        Me.lblMapRegist2.Name = "lblMapRegist2"
        Me.lblMapRegist2.Size = New System.Drawing.Size(48, 16)
        Me.lblMapRegist2.TabIndex = 341
        Me.lblMapRegist2.Text = "画像有"
        Me.lblMapRegist2.Visible = False
        '
        'lblMapRegist3
        '
        Me.lblMapRegist3.ForeColor = System.Drawing.Color.Blue
        Me.lblMapRegist3.Location = New System.Drawing.Point(768, 112)
        Me.lblMapRegist3.Name = "lblMapRegist3"
        Me.lblMapRegist3.Size = New System.Drawing.Size(48, 16)
        Me.lblMapRegist3.TabIndex = 342
        Me.lblMapRegist3.Text = "画像有"
        Me.lblMapRegist3.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnEnd)
        Me.Panel2.Controls.Add(Me.btnRegister)
        Me.Panel2.Controls.Add(Me.btnDelete)
        Me.Panel2.Controls.Add(Me.btnNextRegister)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 540)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(842, 56)
        Me.Panel2.TabIndex = 32
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem5, Me.MenuItem6})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem3, Me.MenuItem4})
        Me.MenuItem1.Text = "登録"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "登録して閉じる"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "登録して次を入力"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "登録しないで閉じる"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "情報削除"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem7, Me.MenuItem8, Me.MenuItem9})
        Me.MenuItem6.Text = "ヘルプ"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 0
        Me.MenuItem7.Text = "使い方/FAQのページへ"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.Text = "-"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 2
        Me.MenuItem9.Text = "遠隔サポートプログラムの起動"
        '
        'dtSeizenKaimyouDate
        '
        Me.dtSeizenKaimyouDate.DisplayFormat = New GrapeCity.Win.Input.DateDisplayFormat("ggg e年MMM月d日", "", "")
        Me.dtSeizenKaimyouDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtSeizenKaimyouDate.Format = New GrapeCity.Win.Input.DateFormat("ggg e年MMM月d日", "", "")
        Me.dtSeizenKaimyouDate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtSeizenKaimyouDate.Location = New System.Drawing.Point(128, 216)
        Me.dtSeizenKaimyouDate.Name = "dtSeizenKaimyouDate"
        Me.dtSeizenKaimyouDate.Size = New System.Drawing.Size(152, 23)
        Me.dtSeizenKaimyouDate.TabIndex = 19
        Me.dtSeizenKaimyouDate.Value = CType(Nothing, GrapeCity.Win.Input.DateTimeEx)
        '
        'frmGenzaiEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(842, 596)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmGenzaiEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "現在帳(家族帳)詳細情報"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GB1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.dtSeizenKaimyouDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
