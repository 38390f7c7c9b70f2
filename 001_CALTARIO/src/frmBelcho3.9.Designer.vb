Partial Public Class frmBelcho3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBelcho3))
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(384, 68)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 23)
        Me.Label10.TabIndex = 325
        Me.Label10.Text = "口座名義人"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.ForestGreen
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(8, 92)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 25)
        Me.Label16.TabIndex = 324
        Me.Label16.Text = "支店名"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.ForestGreen
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(384, 44)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 25)
        Me.Label23.TabIndex = 323
        Me.Label23.Text = "口座番号"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.ForestGreen
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(384, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(96, 25)
        Me.Label42.TabIndex = 322
        Me.Label42.Text = "預金種別"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.ForestGreen
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Location = New System.Drawing.Point(8, 44)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(96, 25)
        Me.Label49.TabIndex = 321
        Me.Label49.Text = "銀行名"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAccountNo
        '
        Me.txtAccountNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtAccountNo.ForeColor = System.Drawing.Color.Black
        Me.txtAccountNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtAccountNo.Location = New System.Drawing.Point(480, 44)
        Me.txtAccountNo.MaxLength = 7
        Me.txtAccountNo.Name = "txtAccountNo"
        Me.txtAccountNo.Size = New System.Drawing.Size(72, 23)
        Me.txtAccountNo.TabIndex = 9
        Me.txtAccountNo.Text = ""
        Me.txtAccountNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBankName
        '
        Me.txtBankName.BackColor = System.Drawing.Color.White
        Me.txtBankName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBankName.ForeColor = System.Drawing.Color.Black
        Me.txtBankName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBankName.Location = New System.Drawing.Point(160, 44)
        Me.txtBankName.MaxLength = 15
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(176, 23)
        Me.txtBankName.TabIndex = 2
        Me.txtBankName.Text = ""
        '
        'numAmountCharge
        '
        Me.numAmountCharge.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numAmountCharge.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.TopRight, True, GrapeCity.Win.Input.Visibility.Automatic, System.Windows.Forms.FlatStyle.System)
        Me.numAmountCharge.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numAmountCharge.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numAmountCharge.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numAmountCharge.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numAmountCharge.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numAmountCharge.Location = New System.Drawing.Point(480, 100)
        Me.numAmountCharge.MaxValue = New Decimal(New Integer() {1661992959, 1808227885, 5, 131072})
        Me.numAmountCharge.MinValue = New Decimal(New Integer() {1569325055, 23283064, 0, -2147352576})
        Me.numAmountCharge.Name = "numAmountCharge"
        Me.numAmountCharge.Size = New System.Drawing.Size(128, 23)
        Me.numAmountCharge.TabIndex = 1
        Me.numAmountCharge.Value = Nothing
        '
        'XlsReportCtrl1
        '
        Me.XlsReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsReportCtrl1.CtrlMode = VBReport.XlsReportCtrl.xlCtrlMode.xlCtrlUnPrint
        Me.XlsReportCtrl1.Location = New System.Drawing.Point(704, 24)
        Me.XlsReportCtrl1.Name = "XlsReportCtrl1"
        Me.XlsReportCtrl1.Size = New System.Drawing.Size(88, 32)
        Me.XlsReportCtrl1.TabIndex = 346
        Me.XlsReportCtrl1.TempPath = ""
        '
        'txtFrontage2
        '
        Me.txtFrontage2.BackColor = System.Drawing.Color.White
        Me.txtFrontage2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFrontage2.ForeColor = System.Drawing.Color.Black
        Me.txtFrontage2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFrontage2.Location = New System.Drawing.Point(192, 160)
        Me.txtFrontage2.Name = "txtFrontage2"
        Me.txtFrontage2.Size = New System.Drawing.Size(48, 23)
        Me.txtFrontage2.TabIndex = 54
        Me.txtFrontage2.Text = ""
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.Location = New System.Drawing.Point(160, 160)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(32, 24)
        Me.Label41.TabIndex = 345
        Me.Label41.Text = "X"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAcreBikou3
        '
        Me.lblAcreBikou3.BackColor = System.Drawing.Color.ForestGreen
        Me.lblAcreBikou3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAcreBikou3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAcreBikou3.ForeColor = System.Drawing.Color.White
        Me.lblAcreBikou3.Location = New System.Drawing.Point(240, 232)
        Me.lblAcreBikou3.Name = "lblAcreBikou3"
        Me.lblAcreBikou3.Size = New System.Drawing.Size(120, 23)
        Me.lblAcreBikou3.TabIndex = 344
        Me.lblAcreBikou3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAcreBikou2
        '
        Me.lblAcreBikou2.BackColor = System.Drawing.Color.ForestGreen
        Me.lblAcreBikou2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAcreBikou2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAcreBikou2.ForeColor = System.Drawing.Color.White
        Me.lblAcreBikou2.Location = New System.Drawing.Point(240, 208)
        Me.lblAcreBikou2.Name = "lblAcreBikou2"
        Me.lblAcreBikou2.Size = New System.Drawing.Size(120, 25)
        Me.lblAcreBikou2.TabIndex = 343
        Me.lblAcreBikou2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAcreBikou1
        '
        Me.lblAcreBikou1.BackColor = System.Drawing.Color.ForestGreen
        Me.lblAcreBikou1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAcreBikou1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAcreBikou1.ForeColor = System.Drawing.Color.White
        Me.lblAcreBikou1.Location = New System.Drawing.Point(240, 184)
        Me.lblAcreBikou1.Name = "lblAcreBikou1"
        Me.lblAcreBikou1.Size = New System.Drawing.Size(120, 25)
        Me.lblAcreBikou1.TabIndex = 342
        Me.lblAcreBikou1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAcreBikou3
        '
        Me.btnAcreBikou3.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAcreBikou3.Location = New System.Drawing.Point(672, 232)
        Me.btnAcreBikou3.Name = "btnAcreBikou3"
        Me.btnAcreBikou3.Size = New System.Drawing.Size(40, 24)
        Me.btnAcreBikou3.TabIndex = 66
        Me.btnAcreBikou3.Text = "呼出"
        '
        'btnAcreBikou2
        '
        Me.btnAcreBikou2.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAcreBikou2.Location = New System.Drawing.Point(672, 208)
        Me.btnAcreBikou2.Name = "btnAcreBikou2"
        Me.btnAcreBikou2.Size = New System.Drawing.Size(40, 24)
        Me.btnAcreBikou2.TabIndex = 65
        Me.btnAcreBikou2.Text = "呼出"
        '
        'btnAcreBikou1
        '
        Me.btnAcreBikou1.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAcreBikou1.Location = New System.Drawing.Point(672, 184)
        Me.btnAcreBikou1.Name = "btnAcreBikou1"
        Me.btnAcreBikou1.Size = New System.Drawing.Size(40, 24)
        Me.btnAcreBikou1.TabIndex = 64
        Me.btnAcreBikou1.Text = "呼出"
        '
        'txtAcreBikou3
        '
        Me.txtAcreBikou3.BackColor = System.Drawing.Color.White
        Me.txtAcreBikou3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAcreBikou3.ForeColor = System.Drawing.Color.Black
        Me.txtAcreBikou3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAcreBikou3.Location = New System.Drawing.Point(360, 232)
        Me.txtAcreBikou3.Multiline = True
        Me.txtAcreBikou3.Name = "txtAcreBikou3"
        Me.txtAcreBikou3.Size = New System.Drawing.Size(312, 24)
        Me.txtAcreBikou3.TabIndex = 66
        Me.txtAcreBikou3.Text = ""
        '
        'txtAcreBikou2
        '
        Me.txtAcreBikou2.BackColor = System.Drawing.Color.White
        Me.txtAcreBikou2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAcreBikou2.ForeColor = System.Drawing.Color.Black
        Me.txtAcreBikou2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAcreBikou2.Location = New System.Drawing.Point(360, 208)
        Me.txtAcreBikou2.Multiline = True
        Me.txtAcreBikou2.Name = "txtAcreBikou2"
        Me.txtAcreBikou2.Size = New System.Drawing.Size(312, 24)
        Me.txtAcreBikou2.TabIndex = 65
        Me.txtAcreBikou2.Text = ""
        '
        'txtAcreBikou1
        '
        Me.txtAcreBikou1.BackColor = System.Drawing.Color.White
        Me.txtAcreBikou1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAcreBikou1.ForeColor = System.Drawing.Color.Black
        Me.txtAcreBikou1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAcreBikou1.Location = New System.Drawing.Point(360, 184)
        Me.txtAcreBikou1.Multiline = True
        Me.txtAcreBikou1.Name = "txtAcreBikou1"
        Me.txtAcreBikou1.Size = New System.Drawing.Size(312, 24)
        Me.txtAcreBikou1.TabIndex = 64
        Me.txtAcreBikou1.Text = ""
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.ForestGreen
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(8, 216)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(104, 23)
        Me.Label39.TabIndex = 330
        Me.Label39.Text = "発行日"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.ForestGreen
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(8, 192)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(104, 25)
        Me.Label37.TabIndex = 329
        Me.Label37.Text = "申込日"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrintLicense
        '
        Me.btnPrintLicense.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrintLicense.Image = CType(resources.GetObject("btnPrintLicense.Image"), System.Drawing.Image)
        Me.btnPrintLicense.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintLicense.Location = New System.Drawing.Point(704, 120)
        Me.btnPrintLicense.Name = "btnPrintLicense"
        Me.btnPrintLicense.Size = New System.Drawing.Size(144, 32)
        Me.btnPrintLicense.TabIndex = 77
        Me.btnPrintLicense.Text = "使用許可証印刷"
        Me.btnPrintLicense.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBochikanri
        '
        Me.lblBochikanri.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBochikanri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBochikanri.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBochikanri.ForeColor = System.Drawing.Color.White
        Me.lblBochikanri.Location = New System.Drawing.Point(344, 32)
        Me.lblBochikanri.Name = "lblBochikanri"
        Me.lblBochikanri.Size = New System.Drawing.Size(120, 25)
        Me.lblBochikanri.TabIndex = 326
        Me.lblBochikanri.Text = "墓地管理費"
        Me.lblBochikanri.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBKingaku3
        '
        Me.lblBKingaku3.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBKingaku3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBKingaku3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBKingaku3.ForeColor = System.Drawing.Color.White
        Me.lblBKingaku3.Location = New System.Drawing.Point(344, 104)
        Me.lblBKingaku3.Name = "lblBKingaku3"
        Me.lblBKingaku3.Size = New System.Drawing.Size(120, 25)
        Me.lblBKingaku3.TabIndex = 325
        Me.lblBKingaku3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFrontage1
        '
        Me.txtFrontage1.BackColor = System.Drawing.Color.White
        Me.txtFrontage1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFrontage1.ForeColor = System.Drawing.Color.Black
        Me.txtFrontage1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFrontage1.Location = New System.Drawing.Point(112, 160)
        Me.txtFrontage1.Name = "txtFrontage1"
        Me.txtFrontage1.Size = New System.Drawing.Size(48, 23)
        Me.txtFrontage1.TabIndex = 53
        Me.txtFrontage1.Text = ""
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.ForestGreen
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(8, 160)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(104, 23)
        Me.Label38.TabIndex = 323
        Me.Label38.Text = "間口等"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSacredGround
        '
        Me.txtSacredGround.BackColor = System.Drawing.Color.White
        Me.txtSacredGround.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSacredGround.ForeColor = System.Drawing.Color.Black
        Me.txtSacredGround.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSacredGround.Location = New System.Drawing.Point(112, 136)
        Me.txtSacredGround.Name = "txtSacredGround"
        Me.txtSacredGround.Size = New System.Drawing.Size(128, 23)
        Me.txtSacredGround.TabIndex = 52
        Me.txtSacredGround.Text = ""
        '
        'txtPlat
        '
        Me.txtPlat.BackColor = System.Drawing.Color.White
        Me.txtPlat.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPlat.ForeColor = System.Drawing.Color.Black
        Me.txtPlat.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPlat.Location = New System.Drawing.Point(112, 64)
        Me.txtPlat.Name = "txtPlat"
        Me.txtPlat.Size = New System.Drawing.Size(128, 23)
        Me.txtPlat.TabIndex = 49
        Me.txtPlat.Text = ""
        '
        'lblBKingaku4
        '
        Me.lblBKingaku4.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBKingaku4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBKingaku4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBKingaku4.ForeColor = System.Drawing.Color.White
        Me.lblBKingaku4.Location = New System.Drawing.Point(344, 128)
        Me.lblBKingaku4.Name = "lblBKingaku4"
        Me.lblBKingaku4.Size = New System.Drawing.Size(120, 25)
        Me.lblBKingaku4.TabIndex = 316
        Me.lblBKingaku4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.ForestGreen
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(8, 136)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 25)
        Me.Label14.TabIndex = 315
        Me.Label14.Text = "聖地"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.ForestGreen
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(8, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 25)
        Me.Label13.TabIndex = 314
        Me.Label13.Text = "区"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.ForestGreen
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(8, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 25)
        Me.Label12.TabIndex = 313
        Me.Label12.Text = "番号"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.ForestGreen
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(8, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 25)
        Me.Label9.TabIndex = 312
        Me.Label9.Text = "列"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.ForestGreen
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(8, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 25)
        Me.Label8.TabIndex = 311
        Me.Label8.Text = "許可番号"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLicenseNo
        '
        Me.txtLicenseNo.BackColor = System.Drawing.Color.White
        Me.txtLicenseNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLicenseNo.ForeColor = System.Drawing.Color.Black
        Me.txtLicenseNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtLicenseNo.Location = New System.Drawing.Point(112, 40)
        Me.txtLicenseNo.Name = "txtLicenseNo"
        Me.txtLicenseNo.Size = New System.Drawing.Size(224, 23)
        Me.txtLicenseNo.TabIndex = 48
        Me.txtLicenseNo.Text = ""
        '
        'lblBochi
        '
        Me.lblBochi.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBochi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBochi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBochi.ForeColor = System.Drawing.Color.White
        Me.lblBochi.Location = New System.Drawing.Point(8, 8)
        Me.lblBochi.Name = "lblBochi"
        Me.lblBochi.Size = New System.Drawing.Size(104, 23)
        Me.lblBochi.TabIndex = 327
        Me.lblBochi.Text = "墓地名"
        Me.lblBochi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.ForestGreen
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(344, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 25)
        Me.Label22.TabIndex = 330
        Me.Label22.Text = "護持会費"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBKingaku1
        '
        Me.lblBKingaku1.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBKingaku1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBKingaku1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBKingaku1.ForeColor = System.Drawing.Color.White
        Me.lblBKingaku1.Location = New System.Drawing.Point(344, 56)
        Me.lblBKingaku1.Name = "lblBKingaku1"
        Me.lblBKingaku1.Size = New System.Drawing.Size(120, 25)
        Me.lblBKingaku1.TabIndex = 331
        Me.lblBKingaku1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBKingaku2
        '
        Me.lblBKingaku2.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBKingaku2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBKingaku2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBKingaku2.ForeColor = System.Drawing.Color.White
        Me.lblBKingaku2.Location = New System.Drawing.Point(344, 80)
        Me.lblBKingaku2.Name = "lblBKingaku2"
        Me.lblBKingaku2.Size = New System.Drawing.Size(120, 25)
        Me.lblBKingaku2.TabIndex = 332
        Me.lblBKingaku2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCopy1
        '
        Me.btnCopy1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCopy1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopy1.Location = New System.Drawing.Point(592, 8)
        Me.btnCopy1.Name = "btnCopy1"
        Me.btnCopy1.Size = New System.Drawing.Size(104, 24)
        Me.btnCopy1.TabIndex = 333
        Me.btnCopy1.Text = "引落金額へ転記"
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.Panel6)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.Panel5)
        Me.TabPage2.Controls.Add(Me.Panel7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(858, 409)
        Me.TabPage2.TabIndex = 7
        Me.TabPage2.Text = "備考"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.txtMemo1)
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 80)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(286, 329)
        Me.Panel6.TabIndex = 2
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Bikou4)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(286, 24)
        Me.Panel8.TabIndex = 82
        '
        'Bikou4
        '
        Me.Bikou4.BackColor = System.Drawing.Color.ForestGreen
        Me.Bikou4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bikou4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bikou4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bikou4.ForeColor = System.Drawing.Color.White
        Me.Bikou4.Location = New System.Drawing.Point(0, 0)
        Me.Bikou4.Name = "Bikou4"
        Me.Bikou4.Size = New System.Drawing.Size(286, 24)
        Me.Bikou4.TabIndex = 348
        Me.Bikou4.Text = "メモ"
        Me.Bikou4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.txtMemo2)
        Me.Panel4.Controls.Add(Me.Panel9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(286, 80)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(286, 329)
        Me.Panel4.TabIndex = 3
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Bikou5)
        Me.Panel9.Controls.Add(Me.btnMemo2)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(286, 24)
        Me.Panel9.TabIndex = 83
        '
        'Bikou5
        '
        Me.Bikou5.BackColor = System.Drawing.Color.ForestGreen
        Me.Bikou5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bikou5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bikou5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bikou5.ForeColor = System.Drawing.Color.White
        Me.Bikou5.Location = New System.Drawing.Point(0, 0)
        Me.Bikou5.Name = "Bikou5"
        Me.Bikou5.Size = New System.Drawing.Size(230, 24)
        Me.Bikou5.TabIndex = 349
        Me.Bikou5.Text = "摘要1"
        Me.Bikou5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.txtMemo3)
        Me.Panel5.Controls.Add(Me.Panel10)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(572, 80)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(286, 329)
        Me.Panel5.TabIndex = 4
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Bikou6)
        Me.Panel10.Controls.Add(Me.btnMemo3)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(286, 24)
        Me.Panel10.TabIndex = 84
        '
        'Bikou6
        '
        Me.Bikou6.BackColor = System.Drawing.Color.ForestGreen
        Me.Bikou6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bikou6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bikou6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bikou6.ForeColor = System.Drawing.Color.White
        Me.Bikou6.Location = New System.Drawing.Point(0, 0)
        Me.Bikou6.Name = "Bikou6"
        Me.Bikou6.Size = New System.Drawing.Size(230, 24)
        Me.Bikou6.TabIndex = 350
        Me.Bikou6.Text = "摘要2"
        Me.Bikou6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Bikou1)
        Me.Panel7.Controls.Add(Me.txtBikou2)
        Me.Panel7.Controls.Add(Me.txtBikou1)
        Me.Panel7.Controls.Add(Me.btnBikou3)
        Me.Panel7.Controls.Add(Me.btnBikou2)
        Me.Panel7.Controls.Add(Me.btnBikou1)
        Me.Panel7.Controls.Add(Me.txtBikou3)
        Me.Panel7.Controls.Add(Me.Bikou3)
        Me.Panel7.Controls.Add(Me.Bikou2)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(858, 80)
        Me.Panel7.TabIndex = 1
        '
        'Bikou1
        '
        Me.Bikou1.BackColor = System.Drawing.Color.ForestGreen
        Me.Bikou1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bikou1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bikou1.ForeColor = System.Drawing.Color.White
        Me.Bikou1.Location = New System.Drawing.Point(5, 6)
        Me.Bikou1.Name = "Bikou1"
        Me.Bikou1.Size = New System.Drawing.Size(104, 25)
        Me.Bikou1.TabIndex = 345
        Me.Bikou1.Text = "備考1"
        Me.Bikou1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Bikou3
        '
        Me.Bikou3.BackColor = System.Drawing.Color.ForestGreen
        Me.Bikou3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bikou3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bikou3.ForeColor = System.Drawing.Color.White
        Me.Bikou3.Location = New System.Drawing.Point(5, 54)
        Me.Bikou3.Name = "Bikou3"
        Me.Bikou3.Size = New System.Drawing.Size(104, 23)
        Me.Bikou3.TabIndex = 347
        Me.Bikou3.Text = "備考3"
        Me.Bikou3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Bikou2
        '
        Me.Bikou2.BackColor = System.Drawing.Color.ForestGreen
        Me.Bikou2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bikou2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bikou2.ForeColor = System.Drawing.Color.White
        Me.Bikou2.Location = New System.Drawing.Point(5, 30)
        Me.Bikou2.Name = "Bikou2"
        Me.Bikou2.Size = New System.Drawing.Size(104, 25)
        Me.Bikou2.TabIndex = 346
        Me.Bikou2.Text = "備考2"
        Me.Bikou2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem3, Me.MenuItem4})
        Me.MenuItem1.Text = "ヘルプ"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "使い方/FAQのページへ"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "遠隔サポートプログラムの起動"
        '
        'frmBelcho3
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(866, 659)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmBelcho3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "世帯主詳細情報"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dtBirthDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dtIssueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtApplicationDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAcreFee4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAcreFee3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAcreFee2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKingaku2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKingaku1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAcreFee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTeraFee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpboxForImageFiles.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.numAmountCharge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
