Partial Public Class frmBelcho3
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBelcho3))
        '
        'txtBikou1
        '
        Me.txtBikou1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBikou1.Location = New System.Drawing.Point(109, 6)
        Me.txtBikou1.Multiline = True
        Me.txtBikou1.Name = "txtBikou1"
        Me.txtBikou1.Size = New System.Drawing.Size(240, 24)
        Me.txtBikou1.TabIndex = 78
        Me.txtBikou1.Text = ""
        '
        'txtMemo2
        '
        Me.txtMemo2.BackColor = System.Drawing.Color.White
        Me.txtMemo2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMemo2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.txtMemo2.ForeColor = System.Drawing.Color.Black
        Me.txtMemo2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMemo2.Location = New System.Drawing.Point(0, 24)
        Me.txtMemo2.Multiline = True
        Me.txtMemo2.Name = "txtMemo2"
        Me.txtMemo2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo2.Size = New System.Drawing.Size(286, 305)
        Me.txtMemo2.TabIndex = 82
        Me.txtMemo2.Text = ""
        '
        'txtMemo1
        '
        Me.txtMemo1.BackColor = System.Drawing.Color.White
        Me.txtMemo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMemo1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.txtMemo1.ForeColor = System.Drawing.Color.Black
        Me.txtMemo1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMemo1.Location = New System.Drawing.Point(0, 24)
        Me.txtMemo1.Multiline = True
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo1.Size = New System.Drawing.Size(286, 305)
        Me.txtMemo1.TabIndex = 81
        Me.txtMemo1.Text = ""
        '
        'lblAcreCD
        '
        Me.lblAcreCD.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.lblAcreCD.Location = New System.Drawing.Point(712, 56)
        Me.lblAcreCD.Name = "lblAcreCD"
        Me.lblAcreCD.Size = New System.Drawing.Size(72, 24)
        Me.lblAcreCD.TabIndex = 46
        Me.lblAcreCD.Text = "AcreCD"
        Me.lblAcreCD.Visible = False
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(352, 6)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(168, 40)
        Me.btnEnd.TabIndex = 60
        '
        'btnRegister
        '
        Me.btnRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnRegister.Location = New System.Drawing.Point(16, 6)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(168, 40)
        Me.btnRegister.TabIndex = 58
        '
        'btnNextRegister
        '
        Me.btnNextRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnNextRegister.Location = New System.Drawing.Point(184, 6)
        Me.btnNextRegister.Name = "btnNextRegister"
        Me.btnNextRegister.Size = New System.Drawing.Size(168, 40)
        Me.btnNextRegister.TabIndex = 59
        '
        'txtAcreName
        '
        Me.txtAcreName.BackColor = System.Drawing.Color.White
        Me.txtAcreName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.txtAcreName.ForeColor = System.Drawing.Color.Black
        Me.txtAcreName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAcreName.Location = New System.Drawing.Point(112, 8)
        Me.txtAcreName.Name = "txtAcreName"
        Me.txtAcreName.Size = New System.Drawing.Size(184, 23)
        Me.txtAcreName.TabIndex = 46
        Me.txtAcreName.Text = ""
        '
        'txtPTelephone
        '
        Me.txtPTelephone.BackColor = System.Drawing.Color.White
        Me.txtPTelephone.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.txtPTelephone.ForeColor = System.Drawing.Color.Black
        Me.txtPTelephone.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPTelephone.Location = New System.Drawing.Point(112, 120)
        Me.txtPTelephone.Name = "txtPTelephone"
        Me.txtPTelephone.Size = New System.Drawing.Size(128, 23)
        Me.txtPTelephone.TabIndex = 26
        Me.txtPTelephone.Text = ""
        '
        'txtTelephone
        '
        Me.txtTelephone.BackColor = System.Drawing.Color.White
        Me.txtTelephone.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.txtTelephone.ForeColor = System.Drawing.Color.Black
        Me.txtTelephone.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTelephone.Location = New System.Drawing.Point(112, 96)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(128, 23)
        Me.txtTelephone.TabIndex = 24
        Me.txtTelephone.Text = ""
        '
        'txtAddress2
        '
        Me.txtAddress2.BackColor = System.Drawing.Color.White
        Me.txtAddress2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.txtAddress2.ForeColor = System.Drawing.Color.Black
        Me.txtAddress2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAddress2.Location = New System.Drawing.Point(112, 72)
        Me.txtAddress2.MaxLength = 30
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(277, 23)
        Me.txtAddress2.TabIndex = 23
        Me.txtAddress2.Text = ""
        '
        'txtAddress1
        '
        Me.txtAddress1.BackColor = System.Drawing.Color.White
        Me.txtAddress1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.txtAddress1.ForeColor = System.Drawing.Color.Black
        Me.txtAddress1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAddress1.Location = New System.Drawing.Point(112, 48)
        Me.txtAddress1.MaxLength = 30
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(277, 23)
        Me.txtAddress1.TabIndex = 22
        Me.txtAddress1.Text = ""
        '
        'txtPostalCode
        '
        Me.txtPostalCode.BackColor = System.Drawing.Color.White
        Me.txtPostalCode.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.txtPostalCode.ForeColor = System.Drawing.Color.Black
        Me.txtPostalCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPostalCode.Location = New System.Drawing.Point(112, 24)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(88, 23)
        Me.txtPostalCode.TabIndex = 19
        Me.txtPostalCode.Text = ""
        '
        'ckPostFG
        '
        Me.ckPostFG.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckPostFG.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.ckPostFG.Location = New System.Drawing.Point(224, 16)
        Me.ckPostFG.Name = "ckPostFG"
        Me.ckPostFG.Size = New System.Drawing.Size(96, 24)
        Me.ckPostFG.TabIndex = 46
        Me.ckPostFG.Text = "案内不要"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rdAtenaKB2)
        Me.GroupBox7.Controls.Add(Me.rdAtenaKB1)
        Me.GroupBox7.Controls.Add(Me.ckPostFG)
        Me.GroupBox7.Location = New System.Drawing.Point(480, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(368, 48)
        Me.GroupBox7.TabIndex = 51
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "郵送物送付先"
        '
        'rdAtenaKB2
        '
        Me.rdAtenaKB2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.rdAtenaKB2.Location = New System.Drawing.Point(112, 16)
        Me.rdAtenaKB2.Name = "rdAtenaKB2"
        Me.rdAtenaKB2.Size = New System.Drawing.Size(96, 24)
        Me.rdAtenaKB2.TabIndex = 45
        Me.rdAtenaKB2.Text = "住所2"
        '
        'rdAtenaKB1
        '
        Me.rdAtenaKB1.Checked = True
        Me.rdAtenaKB1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.rdAtenaKB1.Location = New System.Drawing.Point(16, 16)
        Me.rdAtenaKB1.Name = "rdAtenaKB1"
        Me.rdAtenaKB1.Size = New System.Drawing.Size(80, 24)
        Me.rdAtenaKB1.TabIndex = 44
        Me.rdAtenaKB1.TabStop = True
        Me.rdAtenaKB1.Text = "住所1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnEnd)
        Me.Panel2.Controls.Add(Me.btnRegister)
        Me.Panel2.Controls.Add(Me.btnNextRegister)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 611)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(866, 48)
        Me.Panel2.TabIndex = 66
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 176)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(866, 435)
        Me.TabControl1.TabIndex = 151
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.btnOfficialPosition3)
        Me.TabPage1.Controls.Add(Me.btnOfficialPosition2)
        Me.TabPage1.Controls.Add(Me.btnOfficialPosition1)
        Me.TabPage1.Controls.Add(Me.btnReplacementAddress)
        Me.TabPage1.Controls.Add(Me.lblBikou8)
        Me.TabPage1.Controls.Add(Me.lblBikou7)
        Me.TabPage1.Controls.Add(Me.btnBikou5)
        Me.TabPage1.Controls.Add(Me.btnBikou4)
        Me.TabPage1.Controls.Add(Me.txtBikou5)
        Me.TabPage1.Controls.Add(Me.txtBikou4)
        Me.TabPage1.Controls.Add(Me.lblMapRegist3)
        Me.TabPage1.Controls.Add(Me.lblMapRegist2)
        Me.TabPage1.Controls.Add(Me.txtKuyou2)
        Me.TabPage1.Controls.Add(Me.txtKuyou1)
        Me.TabPage1.Controls.Add(Me.txtShichiSei)
        Me.TabPage1.Controls.Add(Me.txtTounenSei)
        Me.TabPage1.Controls.Add(Me.txtKyuuSei)
        Me.TabPage1.Controls.Add(Me.txtNenrei)
        Me.TabPage1.Controls.Add(Me.txtEto)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.btnAddressMap)
        Me.TabPage1.Controls.Add(Me.btnAddressCode)
        Me.TabPage1.Controls.Add(Me.btnPostalCode)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.txtAddress2)
        Me.TabPage1.Controls.Add(Me.txtAddress1)
        Me.TabPage1.Controls.Add(Me.txtPostalCode)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.txtFax)
        Me.TabPage1.Controls.Add(Me.btnDeleteSendMail)
        Me.TabPage1.Controls.Add(Me.btnSendMail)
        Me.TabPage1.Controls.Add(Me.txtMailAddress)
        Me.TabPage1.Controls.Add(Me.txtPTelephone)
        Me.TabPage1.Controls.Add(Me.txtTelephone)
        Me.TabPage1.Controls.Add(Me.txtTeraShubetu)
        Me.TabPage1.Controls.Add(Me.btnDeleteMap)
        Me.TabPage1.Controls.Add(Me.btnMap)
        Me.TabPage1.Controls.Add(Me.txtMapUrl)
        Me.TabPage1.Controls.Add(Me.txtYakushoku3)
        Me.TabPage1.Controls.Add(Me.txtYakushoku2)
        Me.TabPage1.Controls.Add(Me.txtYakushoku1)
        Me.TabPage1.Controls.Add(Me.txtCompanyPostalCode)
        Me.TabPage1.Controls.Add(Me.btnCompanyAddress)
        Me.TabPage1.Controls.Add(Me.btnCompanyPostalCode)
        Me.TabPage1.Controls.Add(Me.btnCompanyMap)
        Me.TabPage1.Controls.Add(Me.txtCompanyAddress2)
        Me.TabPage1.Controls.Add(Me.txtCompanyAddress1)
        Me.TabPage1.Controls.Add(Me.txtCompanyTelephone)
        Me.TabPage1.Controls.Add(Me.txtCompanyFax)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(858, 409)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "住所・その他情報"
        '
        'btnOfficialPosition3
        '
        Me.btnOfficialPosition3.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnOfficialPosition3.Location = New System.Drawing.Point(217, 352)
        Me.btnOfficialPosition3.Name = "btnOfficialPosition3"
        Me.btnOfficialPosition3.Size = New System.Drawing.Size(40, 24)
        Me.btnOfficialPosition3.TabIndex = 40
        Me.btnOfficialPosition3.Text = "呼出"
        '
        'btnOfficialPosition2
        '
        Me.btnOfficialPosition2.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnOfficialPosition2.Location = New System.Drawing.Point(217, 328)
        Me.btnOfficialPosition2.Name = "btnOfficialPosition2"
        Me.btnOfficialPosition2.Size = New System.Drawing.Size(40, 24)
        Me.btnOfficialPosition2.TabIndex = 38
        Me.btnOfficialPosition2.Text = "呼出"
        '
        'btnOfficialPosition1
        '
        Me.btnOfficialPosition1.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnOfficialPosition1.Location = New System.Drawing.Point(217, 304)
        Me.btnOfficialPosition1.Name = "btnOfficialPosition1"
        Me.btnOfficialPosition1.Size = New System.Drawing.Size(40, 24)
        Me.btnOfficialPosition1.TabIndex = 36
        Me.btnOfficialPosition1.Text = "呼出"
        '
        'btnReplacementAddress
        '
        Me.btnReplacementAddress.BackColor = System.Drawing.Color.White
        Me.btnReplacementAddress.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnReplacementAddress.Image = CType(resources.GetObject("btnReplacementAddress.Image"), System.Drawing.Image)
        Me.btnReplacementAddress.Location = New System.Drawing.Point(424, 128)
        Me.btnReplacementAddress.Name = "btnReplacementAddress"
        Me.btnReplacementAddress.Size = New System.Drawing.Size(48, 40)
        Me.btnReplacementAddress.TabIndex = 353
        '
        'lblBikou8
        '
        Me.lblBikou8.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBikou8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBikou8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.lblBikou8.ForeColor = System.Drawing.Color.White
        Me.lblBikou8.Location = New System.Drawing.Point(264, 376)
        Me.lblBikou8.Name = "lblBikou8"
        Me.lblBikou8.Size = New System.Drawing.Size(104, 23)
        Me.lblBikou8.TabIndex = 352
        Me.lblBikou8.Text = "備考11"
        Me.lblBikou8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBikou7
        '
        Me.lblBikou7.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBikou7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBikou7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.lblBikou7.ForeColor = System.Drawing.Color.White
        Me.lblBikou7.Location = New System.Drawing.Point(8, 374)
        Me.lblBikou7.Name = "lblBikou7"
        Me.lblBikou7.Size = New System.Drawing.Size(104, 25)
        Me.lblBikou7.TabIndex = 351
        Me.lblBikou7.Text = "備考10"
        Me.lblBikou7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBikou5
        '
        Me.btnBikou5.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnBikou5.Location = New System.Drawing.Point(472, 376)
        Me.btnBikou5.Name = "btnBikou5"
        Me.btnBikou5.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou5.TabIndex = 44
        Me.btnBikou5.Text = "呼出"
        '
        'btnBikou4
        '
        Me.btnBikou4.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnBikou4.Location = New System.Drawing.Point(217, 376)
        Me.btnBikou4.Name = "btnBikou4"
        Me.btnBikou4.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou4.TabIndex = 42
        Me.btnBikou4.Text = "呼出"
        '
        'txtBikou5
        '
        Me.txtBikou5.BackColor = System.Drawing.Color.White
        Me.txtBikou5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.txtBikou5.ForeColor = System.Drawing.Color.Black
        Me.txtBikou5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBikou5.Location = New System.Drawing.Point(368, 376)
        Me.txtBikou5.Multiline = True
        Me.txtBikou5.Name = "txtBikou5"
        Me.txtBikou5.Size = New System.Drawing.Size(104, 24)
        Me.txtBikou5.TabIndex = 43
        Me.txtBikou5.Text = ""
        '
        'txtBikou4
        '
        Me.txtBikou4.BackColor = System.Drawing.Color.White
        Me.txtBikou4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.txtBikou4.ForeColor = System.Drawing.Color.Black
        Me.txtBikou4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBikou4.Location = New System.Drawing.Point(112, 374)
        Me.txtBikou4.Multiline = True
        Me.txtBikou4.Name = "txtBikou4"
        Me.txtBikou4.Size = New System.Drawing.Size(104, 24)
        Me.txtBikou4.TabIndex = 41
        Me.txtBikou4.Text = ""
        '
        'lblMapRegist3
        '
        Me.lblMapRegist3.ForeColor = System.Drawing.Color.Blue
        Me.lblMapRegist3.Location = New System.Drawing.Point(280, 278)
        Me.lblMapRegist3.Name = "lblMapRegist3"
        Me.lblMapRegist3.Size = New System.Drawing.Size(48, 16)
        Me.lblMapRegist3.TabIndex = 338
        Me.lblMapRegist3.Text = "画像有"
        Me.lblMapRegist3.Visible = False
        '
        'lblMapRegist2
        '
        Me.lblMapRegist2.ForeColor = System.Drawing.Color.Blue
        Me.lblMapRegist2.Location = New System.Drawing.Point(424, 32)
        Me.lblMapRegist2.Name = "lblMapRegist2"
        Me.lblMapRegist2.Size = New System.Drawing.Size(48, 16)
        Me.lblMapRegist2.TabIndex = 337
        Me.lblMapRegist2.Text = "画像有"
        Me.lblMapRegist2.Visible = False
        '
        'txtKuyou2
        '
        Me.txtKuyou2.BackColor = System.Drawing.Color.White
        Me.txtKuyou2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtKuyou2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtKuyou2.Location = New System.Drawing.Point(472, 272)
        Me.txtKuyou2.Name = "txtKuyou2"
        Me.txtKuyou2.ReadOnly = True
        Me.txtKuyou2.Size = New System.Drawing.Size(16, 23)
        Me.txtKuyou2.TabIndex = 336
        Me.txtKuyou2.Text = ""
        Me.txtKuyou2.Visible = False
        '
        'txtKuyou1
        '
        Me.txtKuyou1.BackColor = System.Drawing.Color.White
        Me.txtKuyou1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.txtKuyou1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtKuyou1.Location = New System.Drawing.Point(392, 272)
        Me.txtKuyou1.Name = "txtKuyou1"
        Me.txtKuyou1.ReadOnly = True
        Me.txtKuyou1.Size = New System.Drawing.Size(16, 26)
        Me.txtKuyou1.TabIndex = 335
        Me.txtKuyou1.Text = ""
        Me.txtKuyou1.Visible = False
        '
        'txtShichiSei
        '
        Me.txtShichiSei.BackColor = System.Drawing.Color.White
        Me.txtShichiSei.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtShichiSei.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtShichiSei.Location = New System.Drawing.Point(408, 272)
        Me.txtShichiSei.Name = "txtShichiSei"
        Me.txtShichiSei.ReadOnly = True
        Me.txtShichiSei.Size = New System.Drawing.Size(16, 23)
        Me.txtShichiSei.TabIndex = 333
        Me.txtShichiSei.Text = ""
        Me.txtShichiSei.Visible = False
        '
        'txtTounenSei
        '
        Me.txtTounenSei.BackColor = System.Drawing.Color.White
        Me.txtTounenSei.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtTounenSei.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtTounenSei.Location = New System.Drawing.Point(456, 272)
        Me.txtTounenSei.Name = "txtTounenSei"
        Me.txtTounenSei.ReadOnly = True
        Me.txtTounenSei.Size = New System.Drawing.Size(16, 23)
        Me.txtTounenSei.TabIndex = 334
        Me.txtTounenSei.Text = ""
        Me.txtTounenSei.Visible = False
        '
        'txtKyuuSei
        '
        Me.txtKyuuSei.BackColor = System.Drawing.Color.White
        Me.txtKyuuSei.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtKyuuSei.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtKyuuSei.Location = New System.Drawing.Point(440, 272)
        Me.txtKyuuSei.Name = "txtKyuuSei"
        Me.txtKyuuSei.ReadOnly = True
        Me.txtKyuuSei.Size = New System.Drawing.Size(16, 23)
        Me.txtKyuuSei.TabIndex = 332
        Me.txtKyuuSei.Text = ""
        Me.txtKyuuSei.Visible = False
        '
        'txtNenrei
        '
        Me.txtNenrei.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtNenrei.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtNenrei.Location = New System.Drawing.Point(376, 272)
        Me.txtNenrei.Name = "txtNenrei"
        Me.txtNenrei.Size = New System.Drawing.Size(16, 23)
        Me.txtNenrei.TabIndex = 330
        Me.txtNenrei.Text = ""
        Me.txtNenrei.Visible = False
        '
        'txtEto
        '
        Me.txtEto.BackColor = System.Drawing.Color.White
        Me.txtEto.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtEto.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtEto.Location = New System.Drawing.Point(424, 272)
        Me.txtEto.Name = "txtEto"
        Me.txtEto.ReadOnly = True
        Me.txtEto.Size = New System.Drawing.Size(16, 23)
        Me.txtEto.TabIndex = 331
        Me.txtEto.Text = ""
        Me.txtEto.Visible = False
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.ForestGreen
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(264, 344)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(104, 23)
        Me.Label48.TabIndex = 329
        Me.Label48.Text = "メールアドレス"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.ForestGreen
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.Location = New System.Drawing.Point(264, 320)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(104, 25)
        Me.Label47.TabIndex = 328
        Me.Label47.Text = "URL"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.ForestGreen
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(8, 350)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(104, 25)
        Me.Label46.TabIndex = 327
        Me.Label46.Text = "役職3"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.ForestGreen
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(8, 326)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(104, 25)
        Me.Label45.TabIndex = 326
        Me.Label45.Text = "役職2"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.ForestGreen
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 302)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 25)
        Me.Label1.TabIndex = 325
        Me.Label1.Text = "役職1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.ForestGreen
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(8, 270)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 23)
        Me.Label17.TabIndex = 324
        Me.Label17.Text = "寺種別"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Red
        Me.Label43.Location = New System.Drawing.Point(8, 148)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(416, 16)
        Me.Label43.TabIndex = 323
        Me.Label43.Text = "住所２　※勤務先・単身赴任先等、案内を出す住所が他所の場合ご記入下さい。"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.ForestGreen
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(8, 119)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(104, 23)
        Me.Label40.TabIndex = 322
        Me.Label40.Text = "携帯番号"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.ForestGreen
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(240, 238)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 23)
        Me.Label7.TabIndex = 321
        Me.Label7.Text = "FAX番号"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.ForestGreen
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 237)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 23)
        Me.Label2.TabIndex = 320
        Me.Label2.Text = "電話番号"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.ForestGreen
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(8, 190)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 48)
        Me.Label3.TabIndex = 319
        Me.Label3.Text = "住所"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.ForestGreen
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(8, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 25)
        Me.Label6.TabIndex = 318
        Me.Label6.Text = "〒"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAddressMap
        '
        Me.btnAddressMap.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnAddressMap.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnAddressMap.Image = CType(resources.GetObject("btnAddressMap.Image"), System.Drawing.Image)
        Me.btnAddressMap.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAddressMap.Location = New System.Drawing.Point(390, 48)
        Me.btnAddressMap.Name = "btnAddressMap"
        Me.btnAddressMap.Size = New System.Drawing.Size(48, 48)
        Me.btnAddressMap.TabIndex = 112
        Me.btnAddressMap.Text = "map"
        Me.btnAddressMap.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnAddressCode
        '
        Me.btnAddressCode.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnAddressCode.Font = New System.Drawing.Font("MS UI Gothic", 10.5!)
        Me.btnAddressCode.Image = CType(resources.GetObject("btnAddressCode.Image"), System.Drawing.Image)
        Me.btnAddressCode.Location = New System.Drawing.Point(288, 24)
        Me.btnAddressCode.Name = "btnAddressCode"
        Me.btnAddressCode.Size = New System.Drawing.Size(88, 24)
        Me.btnAddressCode.TabIndex = 21
        '
        'btnPostalCode
        '
        Me.btnPostalCode.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnPostalCode.Font = New System.Drawing.Font("MS UI Gothic", 10.5!)
        Me.btnPostalCode.Image = CType(resources.GetObject("btnPostalCode.Image"), System.Drawing.Image)
        Me.btnPostalCode.Location = New System.Drawing.Point(200, 24)
        Me.btnPostalCode.Name = "btnPostalCode"
        Me.btnPostalCode.Size = New System.Drawing.Size(88, 24)
        Me.btnPostalCode.TabIndex = 20
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.ForestGreen
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(240, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 23)
        Me.Label15.TabIndex = 314
        Me.Label15.Text = "FAX番号"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.ForestGreen
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(8, 95)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 25)
        Me.Label18.TabIndex = 313
        Me.Label18.Text = "電話番号"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.ForestGreen
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(8, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 48)
        Me.Label19.TabIndex = 312
        Me.Label19.Text = "住所"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.ForestGreen
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(8, 24)
        Me.Label30.Name = "Label30"
    End Sub

End Class
