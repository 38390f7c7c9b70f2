Partial Public Class frmBelcho3
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBelcho3))
        '
        'Label30
        '
        Me.Label30.Size = New System.Drawing.Size(104, 25)
        Me.Label30.TabIndex = 309
        Me.Label30.Text = "〒"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCompanyPostalCode
        '
        Me.txtCompanyPostalCode.BackColor = System.Drawing.Color.White
        Me.txtCompanyPostalCode.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCompanyPostalCode.ForeColor = System.Drawing.Color.Black
        Me.txtCompanyPostalCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCompanyPostalCode.Location = New System.Drawing.Point(112, 166)
        Me.txtCompanyPostalCode.Name = "txtCompanyPostalCode"
        Me.txtCompanyPostalCode.Size = New System.Drawing.Size(88, 23)
        Me.txtCompanyPostalCode.TabIndex = 27
        Me.txtCompanyPostalCode.Text = ""
        '
        'btnCompanyAddress
        '
        Me.btnCompanyAddress.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCompanyAddress.Font = New System.Drawing.Font("MS UI Gothic", 10.5!)
        Me.btnCompanyAddress.Image = CType(resources.GetObject("btnCompanyAddress.Image"), System.Drawing.Image)
        Me.btnCompanyAddress.Location = New System.Drawing.Point(288, 166)
        Me.btnCompanyAddress.Name = "btnCompanyAddress"
        Me.btnCompanyAddress.Size = New System.Drawing.Size(88, 24)
        Me.btnCompanyAddress.TabIndex = 29
        '
        'btnCompanyPostalCode
        '
        Me.btnCompanyPostalCode.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCompanyPostalCode.Font = New System.Drawing.Font("MS UI Gothic", 10.5!)
        Me.btnCompanyPostalCode.Image = CType(resources.GetObject("btnCompanyPostalCode.Image"), System.Drawing.Image)
        Me.btnCompanyPostalCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCompanyPostalCode.Location = New System.Drawing.Point(200, 166)
        Me.btnCompanyPostalCode.Name = "btnCompanyPostalCode"
        Me.btnCompanyPostalCode.Size = New System.Drawing.Size(88, 24)
        Me.btnCompanyPostalCode.TabIndex = 28
        '
        'btnCompanyMap
        '
        Me.btnCompanyMap.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCompanyMap.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCompanyMap.Image = CType(resources.GetObject("btnCompanyMap.Image"), System.Drawing.Image)
        Me.btnCompanyMap.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCompanyMap.Location = New System.Drawing.Point(390, 190)
        Me.btnCompanyMap.Name = "btnCompanyMap"
        Me.btnCompanyMap.Size = New System.Drawing.Size(48, 48)
        Me.btnCompanyMap.TabIndex = 53
        Me.btnCompanyMap.Text = "map"
        Me.btnCompanyMap.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtCompanyAddress2
        '
        Me.txtCompanyAddress2.BackColor = System.Drawing.Color.White
        Me.txtCompanyAddress2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCompanyAddress2.ForeColor = System.Drawing.Color.Black
        Me.txtCompanyAddress2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCompanyAddress2.Location = New System.Drawing.Point(112, 214)
        Me.txtCompanyAddress2.MaxLength = 30
        Me.txtCompanyAddress2.Name = "txtCompanyAddress2"
        Me.txtCompanyAddress2.Size = New System.Drawing.Size(277, 23)
        Me.txtCompanyAddress2.TabIndex = 31
        Me.txtCompanyAddress2.Text = ""
        '
        'txtCompanyAddress1
        '
        Me.txtCompanyAddress1.BackColor = System.Drawing.Color.White
        Me.txtCompanyAddress1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCompanyAddress1.ForeColor = System.Drawing.Color.Black
        Me.txtCompanyAddress1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCompanyAddress1.Location = New System.Drawing.Point(112, 190)
        Me.txtCompanyAddress1.MaxLength = 30
        Me.txtCompanyAddress1.Name = "txtCompanyAddress1"
        Me.txtCompanyAddress1.Size = New System.Drawing.Size(277, 23)
        Me.txtCompanyAddress1.TabIndex = 30
        Me.txtCompanyAddress1.Text = ""
        '
        'txtCompanyTelephone
        '
        Me.txtCompanyTelephone.BackColor = System.Drawing.Color.White
        Me.txtCompanyTelephone.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCompanyTelephone.ForeColor = System.Drawing.Color.Black
        Me.txtCompanyTelephone.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCompanyTelephone.Location = New System.Drawing.Point(112, 238)
        Me.txtCompanyTelephone.Name = "txtCompanyTelephone"
        Me.txtCompanyTelephone.Size = New System.Drawing.Size(128, 23)
        Me.txtCompanyTelephone.TabIndex = 32
        Me.txtCompanyTelephone.Text = ""
        '
        'txtCompanyFax
        '
        Me.txtCompanyFax.BackColor = System.Drawing.Color.White
        Me.txtCompanyFax.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCompanyFax.ForeColor = System.Drawing.Color.Black
        Me.txtCompanyFax.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCompanyFax.Location = New System.Drawing.Point(344, 238)
        Me.txtCompanyFax.Name = "txtCompanyFax"
        Me.txtCompanyFax.Size = New System.Drawing.Size(128, 23)
        Me.txtCompanyFax.TabIndex = 33
        Me.txtCompanyFax.Text = ""
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.dtIssueDate)
        Me.TabPage3.Controls.Add(Me.dtApplicationDate)
        Me.TabPage3.Controls.Add(Me.numAcreFee4)
        Me.TabPage3.Controls.Add(Me.numAcreFee3)
        Me.TabPage3.Controls.Add(Me.numAcreFee2)
        Me.TabPage3.Controls.Add(Me.numKingaku2)
        Me.TabPage3.Controls.Add(Me.numKingaku1)
        Me.TabPage3.Controls.Add(Me.numAcreFee)
        Me.TabPage3.Controls.Add(Me.numTeraFee)
        Me.TabPage3.Controls.Add(Me.grpboxForImageFiles)
        Me.TabPage3.Controls.Add(Me.btnCheckDuplicate)
        Me.TabPage3.Controls.Add(Me.XlsxReportCtrl1)
        Me.TabPage3.Controls.Add(Me.btnCopy7)
        Me.TabPage3.Controls.Add(Me.lblBKingaku5)
        Me.TabPage3.Controls.Add(Me.lblMapRegist4)
        Me.TabPage3.Controls.Add(Me.btnCopy6)
        Me.TabPage3.Controls.Add(Me.btnCopy5)
        Me.TabPage3.Controls.Add(Me.btnCopy4)
        Me.TabPage3.Controls.Add(Me.btnCopy3)
        Me.TabPage3.Controls.Add(Me.btnCopy2)
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.TabPage3.Controls.Add(Me.XlsReportCtrl1)
        Me.TabPage3.Controls.Add(Me.txtFrontage2)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.lblAcreBikou3)
        Me.TabPage3.Controls.Add(Me.lblAcreBikou2)
        Me.TabPage3.Controls.Add(Me.lblAcreBikou1)
        Me.TabPage3.Controls.Add(Me.btnAcreBikou3)
        Me.TabPage3.Controls.Add(Me.btnAcreBikou2)
        Me.TabPage3.Controls.Add(Me.btnAcreBikou1)
        Me.TabPage3.Controls.Add(Me.txtAcreBikou3)
        Me.TabPage3.Controls.Add(Me.txtAcreBikou2)
        Me.TabPage3.Controls.Add(Me.txtAcreBikou1)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.btnPrintLicense)
        Me.TabPage3.Controls.Add(Me.lblBochikanri)
        Me.TabPage3.Controls.Add(Me.lblBKingaku3)
        Me.TabPage3.Controls.Add(Me.txtFrontage1)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.txtSacredGround)
        Me.TabPage3.Controls.Add(Me.txtPlat)
        Me.TabPage3.Controls.Add(Me.lblBKingaku4)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.btnDeleteAcre)
        Me.TabPage3.Controls.Add(Me.btnBochi)
        Me.TabPage3.Controls.Add(Me.txtAcreNo)
        Me.TabPage3.Controls.Add(Me.txtAcreLine)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.txtAcreName)
        Me.TabPage3.Controls.Add(Me.txtLicenseNo)
        Me.TabPage3.Controls.Add(Me.lblBochi)
        Me.TabPage3.Controls.Add(Me.lblAcreCD)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.lblBKingaku1)
        Me.TabPage3.Controls.Add(Me.lblBKingaku2)
        Me.TabPage3.Controls.Add(Me.btnCopy1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(858, 409)
        Me.TabPage3.TabIndex = 8
        Me.TabPage3.Text = "墓地・会費等"
        '
        'dtIssueDate
        '
        Me.dtIssueDate.DisplayFormat = New GrapeCity.Win.Input.DateDisplayFormat("yyyy/MM/dd", "", "")
        Me.dtIssueDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtIssueDate.Format = New GrapeCity.Win.Input.DateFormat("yyyy/MM/dd", "", "")
        Me.dtIssueDate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtIssueDate.Location = New System.Drawing.Point(112, 216)
        Me.dtIssueDate.Name = "dtIssueDate"
        Me.dtIssueDate.Size = New System.Drawing.Size(128, 24)
        Me.dtIssueDate.TabIndex = 56
        Me.dtIssueDate.Value = Nothing
        '
        'dtApplicationDate
        '
        Me.dtApplicationDate.DisplayFormat = New GrapeCity.Win.Input.DateDisplayFormat("yyyy/MM/dd", "", "")
        Me.dtApplicationDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtApplicationDate.Format = New GrapeCity.Win.Input.DateFormat("yyyy/MM/dd", "", "")
        Me.dtApplicationDate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtApplicationDate.Location = New System.Drawing.Point(112, 192)
        Me.dtApplicationDate.Name = "dtApplicationDate"
        Me.dtApplicationDate.Size = New System.Drawing.Size(128, 24)
        Me.dtApplicationDate.TabIndex = 55
        Me.dtApplicationDate.Value = Nothing
        '
        'numAcreFee4
        '
        Me.numAcreFee4.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numAcreFee4.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numAcreFee4.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numAcreFee4.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numAcreFee4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numAcreFee4.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numAcreFee4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numAcreFee4.Location = New System.Drawing.Point(464, 152)
        Me.numAcreFee4.MaxValue = New Decimal(New Integer() {1661992959, 1808227885, 5, 131072})
        Me.numAcreFee4.MinValue = New Decimal(New Integer() {1569325055, 23283064, 0, -2147352576})
        Me.numAcreFee4.Name = "numAcreFee4"
        Me.numAcreFee4.Size = New System.Drawing.Size(128, 23)
        Me.numAcreFee4.TabIndex = 63
        Me.numAcreFee4.Value = Nothing
        '
        'numAcreFee3
        '
        Me.numAcreFee3.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numAcreFee3.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numAcreFee3.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numAcreFee3.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numAcreFee3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numAcreFee3.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numAcreFee3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numAcreFee3.Location = New System.Drawing.Point(464, 128)
        Me.numAcreFee3.MaxValue = New Decimal(New Integer() {1661992959, 1808227885, 5, 131072})
        Me.numAcreFee3.MinValue = New Decimal(New Integer() {1569325055, 23283064, 0, -2147352576})
        Me.numAcreFee3.Name = "numAcreFee3"
        Me.numAcreFee3.Size = New System.Drawing.Size(128, 23)
        Me.numAcreFee3.TabIndex = 65
        Me.numAcreFee3.Value = Nothing
        '
        'numAcreFee2
        '
        Me.numAcreFee2.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numAcreFee2.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numAcreFee2.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numAcreFee2.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numAcreFee2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numAcreFee2.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numAcreFee2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numAcreFee2.Location = New System.Drawing.Point(464, 104)
        Me.numAcreFee2.MaxValue = New Decimal(New Integer() {1661992959, 1808227885, 5, 131072})
        Me.numAcreFee2.MinValue = New Decimal(New Integer() {1569325055, 23283064, 0, -2147352576})
        Me.numAcreFee2.Name = "numAcreFee2"
        Me.numAcreFee2.Size = New System.Drawing.Size(128, 23)
        Me.numAcreFee2.TabIndex = 61
        Me.numAcreFee2.Value = Nothing
        '
        'numKingaku2
        '
        Me.numKingaku2.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numKingaku2.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numKingaku2.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numKingaku2.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numKingaku2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numKingaku2.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numKingaku2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numKingaku2.Location = New System.Drawing.Point(464, 80)
        Me.numKingaku2.MaxValue = New Decimal(New Integer() {1661992959, 1808227885, 5, 131072})
        Me.numKingaku2.MinValue = New Decimal(New Integer() {1569325055, 23283064, 0, -2147352576})
        Me.numKingaku2.Name = "numKingaku2"
        Me.numKingaku2.Size = New System.Drawing.Size(128, 23)
        Me.numKingaku2.TabIndex = 60
        Me.numKingaku2.Value = Nothing
        '
        'numKingaku1
        '
        Me.numKingaku1.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numKingaku1.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numKingaku1.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numKingaku1.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numKingaku1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numKingaku1.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numKingaku1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numKingaku1.Location = New System.Drawing.Point(464, 56)
        Me.numKingaku1.MaxValue = New Decimal(New Integer() {1661992959, 1808227885, 5, 131072})
        Me.numKingaku1.MinValue = New Decimal(New Integer() {1569325055, 23283064, 0, -2147352576})
        Me.numKingaku1.Name = "numKingaku1"
        Me.numKingaku1.Size = New System.Drawing.Size(128, 23)
        Me.numKingaku1.TabIndex = 59
        Me.numKingaku1.Value = Nothing
        '
        'numAcreFee
        '
        Me.numAcreFee.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numAcreFee.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numAcreFee.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numAcreFee.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numAcreFee.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numAcreFee.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numAcreFee.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numAcreFee.Location = New System.Drawing.Point(464, 32)
        Me.numAcreFee.MaxValue = New Decimal(New Integer() {1661992959, 1808227885, 5, 131072})
        Me.numAcreFee.MinValue = New Decimal(New Integer() {1569325055, 23283064, 0, -2147352576})
        Me.numAcreFee.Name = "numAcreFee"
        Me.numAcreFee.Size = New System.Drawing.Size(128, 23)
        Me.numAcreFee.TabIndex = 58
        Me.numAcreFee.Value = Nothing
        '
        'numTeraFee
        '
        Me.numTeraFee.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numTeraFee.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numTeraFee.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numTeraFee.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numTeraFee.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numTeraFee.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numTeraFee.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numTeraFee.Location = New System.Drawing.Point(464, 8)
        Me.numTeraFee.MaxValue = New Decimal(New Integer() {1661992959, 1808227885, 5, 131072})
        Me.numTeraFee.MinValue = New Decimal(New Integer() {1569325055, 23283064, 0, -2147352576})
        Me.numTeraFee.Name = "numTeraFee"
        Me.numTeraFee.Size = New System.Drawing.Size(128, 23)
        Me.numTeraFee.TabIndex = 57
        Me.numTeraFee.Value = Nothing
        '
        'grpboxForImageFiles
        '
        Me.grpboxForImageFiles.Controls.Add(Me.btnFileDisplay3)
        Me.grpboxForImageFiles.Controls.Add(Me.btnFileDisplay2)
        Me.grpboxForImageFiles.Controls.Add(Me.btnFileDisplay1)
        Me.grpboxForImageFiles.Controls.Add(Me.btnFileRegistration)
        Me.grpboxForImageFiles.Location = New System.Drawing.Point(720, 168)
        Me.grpboxForImageFiles.Name = "grpboxForImageFiles"
        Me.grpboxForImageFiles.Size = New System.Drawing.Size(123, 93)
        Me.grpboxForImageFiles.TabIndex = 359
        Me.grpboxForImageFiles.TabStop = False
        Me.grpboxForImageFiles.Text = "画像ファイルの場合"
        Me.grpboxForImageFiles.Visible = False
        '
        'btnFileDisplay3
        '
        Me.btnFileDisplay3.Location = New System.Drawing.Point(68, 64)
        Me.btnFileDisplay3.Name = "btnFileDisplay3"
        Me.btnFileDisplay3.Size = New System.Drawing.Size(40, 24)
        Me.btnFileDisplay3.TabIndex = 70
        Me.btnFileDisplay3.Text = "表示"
        '
        'btnFileDisplay2
        '
        Me.btnFileDisplay2.Location = New System.Drawing.Point(68, 40)
        Me.btnFileDisplay2.Name = "btnFileDisplay2"
        Me.btnFileDisplay2.Size = New System.Drawing.Size(40, 24)
        Me.btnFileDisplay2.TabIndex = 69
        Me.btnFileDisplay2.Text = "表示"
        '
        'btnFileDisplay1
        '
        Me.btnFileDisplay1.Location = New System.Drawing.Point(68, 16)
        Me.btnFileDisplay1.Name = "btnFileDisplay1"
        Me.btnFileDisplay1.Size = New System.Drawing.Size(40, 24)
        Me.btnFileDisplay1.TabIndex = 68
        Me.btnFileDisplay1.Text = "表示"
        '
        'btnFileRegistration
        '
        Me.btnFileRegistration.Location = New System.Drawing.Point(12, 16)
        Me.btnFileRegistration.Name = "btnFileRegistration"
        Me.btnFileRegistration.Size = New System.Drawing.Size(56, 72)
        Me.btnFileRegistration.TabIndex = 67
        Me.btnFileRegistration.Text = "ファイル登録"
        '
        'btnCheckDuplicate
        '
        Me.btnCheckDuplicate.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCheckDuplicate.Location = New System.Drawing.Point(240, 104)
        Me.btnCheckDuplicate.Name = "btnCheckDuplicate"
        Me.btnCheckDuplicate.Size = New System.Drawing.Size(48, 32)
        Me.btnCheckDuplicate.TabIndex = 358
        Me.btnCheckDuplicate.Text = "重複チェック"
        '
        'XlsxReportCtrl1
        '
        Me.XlsxReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsxReportCtrl1.CtrlMode = VBReport6.xlCtrlMode.xlWorkBook
        Me.XlsxReportCtrl1.Location = New System.Drawing.Point(712, 80)
        Me.XlsxReportCtrl1.Name = "XlsxReportCtrl1"
        Me.XlsxReportCtrl1.Size = New System.Drawing.Size(88, 32)
        Me.XlsxReportCtrl1.TabIndex = 357
        '
        'btnCopy7
        '
        Me.btnCopy7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCopy7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopy7.Location = New System.Drawing.Point(592, 152)
        Me.btnCopy7.Name = "btnCopy7"
        Me.btnCopy7.Size = New System.Drawing.Size(104, 24)
        Me.btnCopy7.TabIndex = 356
        Me.btnCopy7.Text = "引落金額へ転記"
        '
        'lblBKingaku5
        '
        Me.lblBKingaku5.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBKingaku5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBKingaku5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBKingaku5.ForeColor = System.Drawing.Color.White
        Me.lblBKingaku5.Location = New System.Drawing.Point(344, 152)
        Me.lblBKingaku5.Name = "lblBKingaku5"
        Me.lblBKingaku5.Size = New System.Drawing.Size(120, 23)
        Me.lblBKingaku5.TabIndex = 355
        Me.lblBKingaku5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMapRegist4
        '
        Me.lblMapRegist4.ForeColor = System.Drawing.Color.Blue
        Me.lblMapRegist4.Location = New System.Drawing.Point(240, 88)
        Me.lblMapRegist4.Name = "lblMapRegist4"
        Me.lblMapRegist4.Size = New System.Drawing.Size(48, 16)
        Me.lblMapRegist4.TabIndex = 353
        Me.lblMapRegist4.Text = "画像有"
        Me.lblMapRegist4.Visible = False
        '
        'btnCopy6
        '
        Me.btnCopy6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCopy6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopy6.Location = New System.Drawing.Point(592, 128)
        Me.btnCopy6.Name = "btnCopy6"
        Me.btnCopy6.Size = New System.Drawing.Size(104, 24)
        Me.btnCopy6.TabIndex = 352
        Me.btnCopy6.Text = "引落金額へ転記"
        '
        'btnCopy5
        '
        Me.btnCopy5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCopy5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopy5.Location = New System.Drawing.Point(592, 104)
        Me.btnCopy5.Name = "btnCopy5"
        Me.btnCopy5.Size = New System.Drawing.Size(104, 24)
        Me.btnCopy5.TabIndex = 351
        Me.btnCopy5.Text = "引落金額へ転記"
        '
        'btnCopy4
        '
        Me.btnCopy4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCopy4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopy4.Location = New System.Drawing.Point(592, 80)
        Me.btnCopy4.Name = "btnCopy4"
        Me.btnCopy4.Size = New System.Drawing.Size(104, 24)
        Me.btnCopy4.TabIndex = 350
        Me.btnCopy4.Text = "引落金額へ転記"
        '
        'btnCopy3
        '
        Me.btnCopy3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCopy3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopy3.Location = New System.Drawing.Point(592, 56)
        Me.btnCopy3.Name = "btnCopy3"
        Me.btnCopy3.Size = New System.Drawing.Size(104, 24)
        Me.btnCopy3.TabIndex = 349
        Me.btnCopy3.Text = "引落金額へ転記"
        '
        'btnCopy2
        '
        Me.btnCopy2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCopy2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopy2.Location = New System.Drawing.Point(592, 32)
        Me.btnCopy2.Name = "btnCopy2"
        Me.btnCopy2.Size = New System.Drawing.Size(104, 24)
        Me.btnCopy2.TabIndex = 348
        Me.btnCopy2.Text = "引落金額へ転記"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label53)
        Me.GroupBox8.Controls.Add(Me.Label52)
        Me.GroupBox8.Controls.Add(Me.txtBranchNameKana)
        Me.GroupBox8.Controls.Add(Me.txtBankNameKana)
        Me.GroupBox8.Controls.Add(Me.cmbProcessType)
        Me.GroupBox8.Controls.Add(Me.Label51)
        Me.GroupBox8.Controls.Add(Me.btnBank)
        Me.GroupBox8.Controls.Add(Me.txtBankNo)
        Me.GroupBox8.Controls.Add(Me.txtBranchNo)
        Me.GroupBox8.Controls.Add(Me.chkProcessingFg)
        Me.GroupBox8.Controls.Add(Me.Label50)
        Me.GroupBox8.Controls.Add(Me.cmbAccountType)
        Me.GroupBox8.Controls.Add(Me.txtAccountName)
        Me.GroupBox8.Controls.Add(Me.txtBranchName)
        Me.GroupBox8.Controls.Add(Me.Label10)
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Controls.Add(Me.Label23)
        Me.GroupBox8.Controls.Add(Me.Label42)
        Me.GroupBox8.Controls.Add(Me.Label49)
        Me.GroupBox8.Controls.Add(Me.txtAccountNo)
        Me.GroupBox8.Controls.Add(Me.txtBankName)
        Me.GroupBox8.Controls.Add(Me.numAmountCharge)
        Me.GroupBox8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(8, 256)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(808, 152)
        Me.GroupBox8.TabIndex = 71
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "自動引落情報"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.ForestGreen
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Location = New System.Drawing.Point(8, 116)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(96, 23)
        Me.Label53.TabIndex = 341
        Me.Label53.Text = "カナ"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.ForestGreen
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Location = New System.Drawing.Point(8, 68)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(96, 25)
        Me.Label52.TabIndex = 340
        Me.Label52.Text = "カナ"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBranchNameKana
        '
        Me.txtBranchNameKana.BackColor = System.Drawing.Color.White
        Me.txtBranchNameKana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBranchNameKana.ForeColor = System.Drawing.Color.Black
        Me.txtBranchNameKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtBranchNameKana.Location = New System.Drawing.Point(160, 116)
        Me.txtBranchNameKana.MaxLength = 15
        Me.txtBranchNameKana.Name = "txtBranchNameKana"
        Me.txtBranchNameKana.Size = New System.Drawing.Size(176, 23)
        Me.txtBranchNameKana.TabIndex = 7
        Me.txtBranchNameKana.Text = ""
        '
        'txtBankNameKana
        '
        Me.txtBankNameKana.BackColor = System.Drawing.Color.White
        Me.txtBankNameKana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBankNameKana.ForeColor = System.Drawing.Color.Black
        Me.txtBankNameKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtBankNameKana.Location = New System.Drawing.Point(160, 68)
        Me.txtBankNameKana.MaxLength = 15
        Me.txtBankNameKana.Name = "txtBankNameKana"
        Me.txtBankNameKana.Size = New System.Drawing.Size(176, 23)
        Me.txtBankNameKana.TabIndex = 4
        Me.txtBankNameKana.Text = ""
        '
        'cmbProcessType
        '
        Me.cmbProcessType.BackColor = System.Drawing.Color.White
        Me.cmbProcessType.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbProcessType.ForeColor = System.Drawing.Color.Black
        Me.cmbProcessType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbProcessType.Items.AddRange(New Object() {"その他", "新規", "変更"})
        Me.cmbProcessType.Location = New System.Drawing.Point(104, 20)
        Me.cmbProcessType.Name = "cmbProcessType"
        Me.cmbProcessType.Size = New System.Drawing.Size(72, 24)
        Me.cmbProcessType.TabIndex = 0
        Me.cmbProcessType.Text = "その他"
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.ForestGreen
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.White
        Me.Label51.Location = New System.Drawing.Point(8, 20)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(96, 25)
        Me.Label51.TabIndex = 337
        Me.Label51.Text = "処理種別"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBank
        '
        Me.btnBank.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBank.Location = New System.Drawing.Point(336, 44)
        Me.btnBank.Name = "btnBank"
        Me.btnBank.Size = New System.Drawing.Size(40, 24)
        Me.btnBank.TabIndex = 3
        Me.btnBank.Text = "呼出"
        '
        'txtBankNo
        '
        Me.txtBankNo.BackColor = System.Drawing.Color.White
        Me.txtBankNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBankNo.ForeColor = System.Drawing.Color.Black
        Me.txtBankNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtBankNo.Location = New System.Drawing.Point(104, 44)
        Me.txtBankNo.MaxLength = 4
        Me.txtBankNo.Name = "txtBankNo"
        Me.txtBankNo.Size = New System.Drawing.Size(56, 23)
        Me.txtBankNo.TabIndex = 1
        Me.txtBankNo.Text = ""
        '
        'txtBranchNo
        '
        Me.txtBranchNo.BackColor = System.Drawing.Color.White
        Me.txtBranchNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBranchNo.ForeColor = System.Drawing.Color.Black
        Me.txtBranchNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtBranchNo.Location = New System.Drawing.Point(104, 92)
        Me.txtBranchNo.MaxLength = 3
        Me.txtBranchNo.Name = "txtBranchNo"
        Me.txtBranchNo.Size = New System.Drawing.Size(56, 23)
        Me.txtBranchNo.TabIndex = 5
        Me.txtBranchNo.Text = ""
        '
        'chkProcessingFg
        '
        Me.chkProcessingFg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkProcessingFg.Location = New System.Drawing.Point(384, 126)
        Me.chkProcessingFg.Name = "chkProcessingFg"
        Me.chkProcessingFg.Size = New System.Drawing.Size(136, 20)
        Me.chkProcessingFg.TabIndex = 2
        Me.chkProcessingFg.Text = "引落処理をする"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.ForestGreen
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Location = New System.Drawing.Point(384, 100)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(96, 23)
        Me.Label50.TabIndex = 332
        Me.Label50.Text = "引落金額"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbAccountType
        '
        Me.cmbAccountType.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbAccountType.ForeColor = System.Drawing.Color.Black
        Me.cmbAccountType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbAccountType.Items.AddRange(New Object() {"普通", "当座"})
        Me.cmbAccountType.Location = New System.Drawing.Point(480, 20)
        Me.cmbAccountType.Name = "cmbAccountType"
        Me.cmbAccountType.Size = New System.Drawing.Size(72, 24)
        Me.cmbAccountType.TabIndex = 75
        Me.cmbAccountType.Text = "普通"
        '
        'txtAccountName
        '
        Me.txtAccountName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAccountName.ForeColor = System.Drawing.Color.Black
        Me.txtAccountName.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtAccountName.Location = New System.Drawing.Point(480, 68)
        Me.txtAccountName.MaxLength = 30
        Me.txtAccountName.Name = "txtAccountName"
        Me.txtAccountName.Size = New System.Drawing.Size(320, 23)
        Me.txtAccountName.TabIndex = 10
        Me.txtAccountName.Text = ""
        '
        'txtBranchName
        '
        Me.txtBranchName.BackColor = System.Drawing.Color.White
        Me.txtBranchName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBranchName.ForeColor = System.Drawing.Color.Black
        Me.txtBranchName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBranchName.Location = New System.Drawing.Point(160, 92)
        Me.txtBranchName.MaxLength = 15
        Me.txtBranchName.Name = "txtBranchName"
        Me.txtBranchName.Size = New System.Drawing.Size(176, 23)
        Me.txtBranchName.TabIndex = 6
        Me.txtBranchName.Text = ""
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.ForestGreen
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub

End Class
