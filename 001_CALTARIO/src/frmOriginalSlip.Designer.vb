Partial Public Class frmOriginalSlip
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnYakusou As System.Windows.Forms.Button
    Friend WithEvents btnCompany As System.Windows.Forms.Button
    Friend WithEvents lblItem1 As System.Windows.Forms.Label
    Friend WithEvents lblItem2 As System.Windows.Forms.Label
    Friend WithEvents lblItem3 As System.Windows.Forms.Label
    Friend WithEvents lblItem4 As System.Windows.Forms.Label
    Friend WithEvents lblItem5 As System.Windows.Forms.Label
    Friend WithEvents lblItem6 As System.Windows.Forms.Label
    Friend WithEvents lblItem7 As System.Windows.Forms.Label
    Friend WithEvents numKingaku1 As GrapeCity.Win.Input.Number
    Friend WithEvents numKingaku2 As GrapeCity.Win.Input.Number
    Friend WithEvents numKingaku3 As GrapeCity.Win.Input.Number
    Friend WithEvents numKingaku4 As GrapeCity.Win.Input.Number
    Friend WithEvents numKingaku5 As GrapeCity.Win.Input.Number
    Friend WithEvents numKingaku6 As GrapeCity.Win.Input.Number
    Friend WithEvents numKingaku7 As GrapeCity.Win.Input.Number
    Friend WithEvents txtMemo1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMemo2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMemo3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMemo4 As System.Windows.Forms.TextBox
    Friend WithEvents txtMemo5 As System.Windows.Forms.TextBox
    Friend WithEvents txtMemo6 As System.Windows.Forms.TextBox
    Friend WithEvents txtMemo7 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnNotRegister As System.Windows.Forms.Button
    Friend WithEvents btnNextRegister As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnSelectHuman As System.Windows.Forms.Button
    Friend WithEvents lblKamokuID1 As System.Windows.Forms.Label
    Friend WithEvents lblKamokuID2 As System.Windows.Forms.Label
    Friend WithEvents lblKamokuID3 As System.Windows.Forms.Label
    Friend WithEvents lblKamokuID4 As System.Windows.Forms.Label
    Friend WithEvents lblKamokuID5 As System.Windows.Forms.Label
    Friend WithEvents lblKamokuID6 As System.Windows.Forms.Label
    Friend WithEvents lblKamokuID7 As System.Windows.Forms.Label
    Friend WithEvents lblKouzaID1 As System.Windows.Forms.Label
    Friend WithEvents lblKouzaID2 As System.Windows.Forms.Label
    Friend WithEvents lblKouzaID3 As System.Windows.Forms.Label
    Friend WithEvents lblKouzaID4 As System.Windows.Forms.Label
    Friend WithEvents lblKouzaID5 As System.Windows.Forms.Label
    Friend WithEvents lblKouzaID6 As System.Windows.Forms.Label
    Friend WithEvents lblKouzaID7 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem

#Region " Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOriginalSlip))
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtMeisaiDate = New System.Windows.Forms.TextBox
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtSetainushi = New System.Windows.Forms.TextBox
        Me.lblBelChiku = New System.Windows.Forms.Label
        Me.txtSectionName = New System.Windows.Forms.TextBox
        Me.btnYakusou = New System.Windows.Forms.Button
        Me.btnCompany = New System.Windows.Forms.Button
        Me.lblItem1 = New System.Windows.Forms.Label
        Me.lblItem2 = New System.Windows.Forms.Label
        Me.lblItem3 = New System.Windows.Forms.Label
        Me.lblItem4 = New System.Windows.Forms.Label
        Me.lblItem5 = New System.Windows.Forms.Label
        Me.lblItem6 = New System.Windows.Forms.Label
        Me.lblItem7 = New System.Windows.Forms.Label
        Me.numKingaku1 = New GrapeCity.Win.Input.Number
        Me.numKingaku2 = New GrapeCity.Win.Input.Number
        Me.numKingaku3 = New GrapeCity.Win.Input.Number
        Me.numKingaku4 = New GrapeCity.Win.Input.Number
        Me.numKingaku5 = New GrapeCity.Win.Input.Number
        Me.numKingaku6 = New GrapeCity.Win.Input.Number
        Me.numKingaku7 = New GrapeCity.Win.Input.Number
        Me.txtMemo1 = New System.Windows.Forms.TextBox
        Me.txtMemo2 = New System.Windows.Forms.TextBox
        Me.txtMemo3 = New System.Windows.Forms.TextBox
        Me.txtMemo4 = New System.Windows.Forms.TextBox
        Me.txtMemo5 = New System.Windows.Forms.TextBox
        Me.txtMemo6 = New System.Windows.Forms.TextBox
        Me.txtMemo7 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.numTotalKingaku = New GrapeCity.Win.Input.Number
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTekiyou = New System.Windows.Forms.TextBox
        Me.chkPrint = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnNotRegister = New System.Windows.Forms.Button
        Me.btnNextRegister = New System.Windows.Forms.Button
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnSelectHuman = New System.Windows.Forms.Button
        Me.XlsReportCtrl1 = New VBReport.XlsReportCtrl.XlsReportCtrl
        Me.lblKamokuID1 = New System.Windows.Forms.Label
        Me.lblKamokuID2 = New System.Windows.Forms.Label
        Me.lblKamokuID3 = New System.Windows.Forms.Label
        Me.lblKamokuID4 = New System.Windows.Forms.Label
        Me.lblKamokuID5 = New System.Windows.Forms.Label
        Me.lblKamokuID6 = New System.Windows.Forms.Label
        Me.lblKamokuID7 = New System.Windows.Forms.Label
        Me.lblKouzaID1 = New System.Windows.Forms.Label
        Me.lblKouzaID2 = New System.Windows.Forms.Label
        Me.lblKouzaID3 = New System.Windows.Forms.Label
        Me.lblKouzaID4 = New System.Windows.Forms.Label
        Me.lblKouzaID5 = New System.Windows.Forms.Label
        Me.lblKouzaID6 = New System.Windows.Forms.Label
        Me.lblKouzaID7 = New System.Windows.Forms.Label
        Me.lblHouseNo = New System.Windows.Forms.Label
        Me.lblButtonKB = New System.Windows.Forms.Label
        Me.XlsxReportCtrl1 = New VBReport6.XlsxReportCtrl
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        CType(Me.numKingaku1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKingaku2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKingaku3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKingaku4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKingaku5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKingaku6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKingaku7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTotalKingaku, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.ForestGreen
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(152, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(96, 23)
        Me.Label36.TabIndex = 313
        Me.Label36.Text = "日付"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMeisaiDate
        '
        Me.txtMeisaiDate.BackColor = System.Drawing.Color.White
        Me.txtMeisaiDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMeisaiDate.ForeColor = System.Drawing.Color.Black
        Me.txtMeisaiDate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMeisaiDate.Location = New System.Drawing.Point(248, 8)
        Me.txtMeisaiDate.Name = "txtMeisaiDate"
        Me.txtMeisaiDate.Size = New System.Drawing.Size(96, 23)
        Me.txtMeisaiDate.TabIndex = 0
        Me.txtMeisaiDate.Text = ""
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(8, 4)
        Me.MonthCalendar1.MaxSelectionCount = 1
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 312
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.ForestGreen
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(152, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 58)
        Me.Label26.TabIndex = 318
        Me.Label26.Text = "相手先"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSetainushi
        '
        Me.txtSetainushi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSetainushi.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSetainushi.Location = New System.Drawing.Point(248, 72)
        Me.txtSetainushi.Name = "txtSetainushi"
        Me.txtSetainushi.Size = New System.Drawing.Size(360, 23)
        Me.txtSetainushi.TabIndex = 4
        Me.txtSetainushi.Text = ""
        '
        'lblBelChiku
        '
        Me.lblBelChiku.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBelChiku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBelChiku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBelChiku.ForeColor = System.Drawing.Color.White
        Me.lblBelChiku.Location = New System.Drawing.Point(152, 96)
        Me.lblBelChiku.Name = "lblBelChiku"
        Me.lblBelChiku.Size = New System.Drawing.Size(96, 23)
        Me.lblBelChiku.TabIndex = 321
        Me.lblBelChiku.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSectionName
        '
        Me.txtSectionName.BackColor = System.Drawing.Color.SeaShell
        Me.txtSectionName.Enabled = False
        Me.txtSectionName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSectionName.ForeColor = System.Drawing.Color.Black
        Me.txtSectionName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtSectionName.Location = New System.Drawing.Point(248, 96)
        Me.txtSectionName.Name = "txtSectionName"
        Me.txtSectionName.Size = New System.Drawing.Size(152, 23)
        Me.txtSectionName.TabIndex = 322
        Me.txtSectionName.Text = ""
        '
        'btnYakusou
        '
        Me.btnYakusou.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnYakusou.Location = New System.Drawing.Point(488, 40)
        Me.btnYakusou.Name = "btnYakusou"
        Me.btnYakusou.Size = New System.Drawing.Size(120, 32)
        Me.btnYakusou.TabIndex = 3
        Me.btnYakusou.Text = "役僧・お手次"
        '
        'btnCompany
        '
        Me.btnCompany.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnCompany.Location = New System.Drawing.Point(368, 40)
        Me.btnCompany.Name = "btnCompany"
        Me.btnCompany.Size = New System.Drawing.Size(120, 32)
        Me.btnCompany.TabIndex = 2
        Me.btnCompany.Text = "会社／店選択"
        '
        'lblItem1
        '
        Me.lblItem1.BackColor = System.Drawing.Color.ForestGreen
        Me.lblItem1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblItem1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblItem1.ForeColor = System.Drawing.Color.White
        Me.lblItem1.Location = New System.Drawing.Point(8, 154)
        Me.lblItem1.Name = "lblItem1"
        Me.lblItem1.Size = New System.Drawing.Size(200, 25)
        Me.lblItem1.TabIndex = 326
        Me.lblItem1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblItem2
        '
        Me.lblItem2.BackColor = System.Drawing.Color.ForestGreen
        Me.lblItem2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblItem2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblItem2.ForeColor = System.Drawing.Color.White
        Me.lblItem2.Location = New System.Drawing.Point(8, 178)
        Me.lblItem2.Name = "lblItem2"
        Me.lblItem2.Size = New System.Drawing.Size(200, 25)
        Me.lblItem2.TabIndex = 327
        Me.lblItem2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblItem3
        '
        Me.lblItem3.BackColor = System.Drawing.Color.ForestGreen
        Me.lblItem3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblItem3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblItem3.ForeColor = System.Drawing.Color.White
        Me.lblItem3.Location = New System.Drawing.Point(8, 202)
        Me.lblItem3.Name = "lblItem3"
        Me.lblItem3.Size = New System.Drawing.Size(200, 25)
        Me.lblItem3.TabIndex = 328
        Me.lblItem3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblItem4
        '
        Me.lblItem4.BackColor = System.Drawing.Color.ForestGreen
        Me.lblItem4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblItem4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblItem4.ForeColor = System.Drawing.Color.White
        Me.lblItem4.Location = New System.Drawing.Point(8, 226)
        Me.lblItem4.Name = "lblItem4"
        Me.lblItem4.Size = New System.Drawing.Size(200, 25)
        Me.lblItem4.TabIndex = 329
        Me.lblItem4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblItem5
        '
        Me.lblItem5.BackColor = System.Drawing.Color.ForestGreen
        Me.lblItem5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblItem5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblItem5.ForeColor = System.Drawing.Color.White
        Me.lblItem5.Location = New System.Drawing.Point(8, 250)
        Me.lblItem5.Name = "lblItem5"
        Me.lblItem5.Size = New System.Drawing.Size(200, 25)
        Me.lblItem5.TabIndex = 330
        Me.lblItem5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblItem6
        '
        Me.lblItem6.BackColor = System.Drawing.Color.ForestGreen
        Me.lblItem6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblItem6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblItem6.ForeColor = System.Drawing.Color.White
        Me.lblItem6.Location = New System.Drawing.Point(8, 274)
        Me.lblItem6.Name = "lblItem6"
        Me.lblItem6.Size = New System.Drawing.Size(200, 25)
        Me.lblItem6.TabIndex = 331
        Me.lblItem6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblItem7
        '
        Me.lblItem7.BackColor = System.Drawing.Color.ForestGreen
        Me.lblItem7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblItem7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblItem7.ForeColor = System.Drawing.Color.White
        Me.lblItem7.Location = New System.Drawing.Point(8, 298)
        Me.lblItem7.Name = "lblItem7"
        Me.lblItem7.Size = New System.Drawing.Size(200, 23)
        Me.lblItem7.TabIndex = 332
        Me.lblItem7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.numKingaku1.Location = New System.Drawing.Point(208, 154)
        Me.numKingaku1.MaxValue = New Decimal(New Integer() {276447231, 23283, 0, 131072})
        Me.numKingaku1.Name = "numKingaku1"
        Me.numKingaku1.Size = New System.Drawing.Size(152, 23)
        Me.numKingaku1.TabIndex = 5
        Me.numKingaku1.Value = Nothing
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
        Me.numKingaku2.Location = New System.Drawing.Point(208, 178)
        Me.numKingaku2.MaxValue = New Decimal(New Integer() {276447231, 23283, 0, 131072})
        Me.numKingaku2.Name = "numKingaku2"
        Me.numKingaku2.Size = New System.Drawing.Size(152, 23)
        Me.numKingaku2.TabIndex = 7
        Me.numKingaku2.Value = Nothing
        '
        'numKingaku3
        '
        Me.numKingaku3.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numKingaku3.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numKingaku3.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numKingaku3.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numKingaku3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numKingaku3.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numKingaku3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numKingaku3.Location = New System.Drawing.Point(208, 202)
        Me.numKingaku3.MaxValue = New Decimal(New Integer() {276447231, 23283, 0, 131072})
        Me.numKingaku3.Name = "numKingaku3"
        Me.numKingaku3.Size = New System.Drawing.Size(152, 23)
        Me.numKingaku3.TabIndex = 9
        Me.numKingaku3.Value = Nothing
        '
        'numKingaku4
        '
        Me.numKingaku4.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numKingaku4.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numKingaku4.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numKingaku4.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numKingaku4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numKingaku4.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numKingaku4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numKingaku4.Location = New System.Drawing.Point(208, 226)
        Me.numKingaku4.MaxValue = New Decimal(New Integer() {276447231, 23283, 0, 131072})
        Me.numKingaku4.Name = "numKingaku4"
        Me.numKingaku4.Size = New System.Drawing.Size(152, 23)
        Me.numKingaku4.TabIndex = 11
        Me.numKingaku4.Value = Nothing
        '
        'numKingaku5
        '
        Me.numKingaku5.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numKingaku5.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numKingaku5.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numKingaku5.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numKingaku5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numKingaku5.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numKingaku5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numKingaku5.Location = New System.Drawing.Point(208, 250)
        Me.numKingaku5.MaxValue = New Decimal(New Integer() {276447231, 23283, 0, 131072})
        Me.numKingaku5.Name = "numKingaku5"
        Me.numKingaku5.Size = New System.Drawing.Size(152, 23)
        Me.numKingaku5.TabIndex = 13
        Me.numKingaku5.Value = Nothing
        '
        'numKingaku6
        '
        Me.numKingaku6.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numKingaku6.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numKingaku6.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numKingaku6.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numKingaku6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numKingaku6.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numKingaku6.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numKingaku6.Location = New System.Drawing.Point(208, 274)
        Me.numKingaku6.MaxValue = New Decimal(New Integer() {276447231, 23283, 0, 131072})
        Me.numKingaku6.Name = "numKingaku6"
        Me.numKingaku6.Size = New System.Drawing.Size(152, 23)
        Me.numKingaku6.TabIndex = 15
        Me.numKingaku6.Value = Nothing
        '
        'numKingaku7
        '
        Me.numKingaku7.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numKingaku7.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numKingaku7.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numKingaku7.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numKingaku7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numKingaku7.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numKingaku7.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numKingaku7.Location = New System.Drawing.Point(208, 298)
        Me.numKingaku7.MaxValue = New Decimal(New Integer() {276447231, 23283, 0, 131072})
        Me.numKingaku7.Name = "numKingaku7"
        Me.numKingaku7.Size = New System.Drawing.Size(152, 23)
        Me.numKingaku7.TabIndex = 17
        Me.numKingaku7.Value = Nothing
        '
        'txtMemo1
        '
        Me.txtMemo1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMemo1.Location = New System.Drawing.Point(360, 154)
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.Size = New System.Drawing.Size(264, 23)
        Me.txtMemo1.TabIndex = 6
        Me.txtMemo1.Text = ""
        '
        'txtMemo2
        '
        Me.txtMemo2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMemo2.Location = New System.Drawing.Point(360, 178)
        Me.txtMemo2.Name = "txtMemo2"
        Me.txtMemo2.Size = New System.Drawing.Size(264, 23)
        Me.txtMemo2.TabIndex = 8
        Me.txtMemo2.Text = ""
        '
        'txtMemo3
        '
        Me.txtMemo3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMemo3.Location = New System.Drawing.Point(360, 202)
        Me.txtMemo3.Name = "txtMemo3"
        Me.txtMemo3.Size = New System.Drawing.Size(264, 23)
        Me.txtMemo3.TabIndex = 10
        Me.txtMemo3.Text = ""
        '
        'txtMemo4
        '
        Me.txtMemo4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMemo4.Location = New System.Drawing.Point(360, 226)
        Me.txtMemo4.Name = "txtMemo4"
        Me.txtMemo4.Size = New System.Drawing.Size(264, 23)
        Me.txtMemo4.TabIndex = 12
        Me.txtMemo4.Text = ""
        '
        'txtMemo5
        '
        Me.txtMemo5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMemo5.Location = New System.Drawing.Point(360, 250)
        Me.txtMemo5.Name = "txtMemo5"
        Me.txtMemo5.Size = New System.Drawing.Size(264, 23)
        Me.txtMemo5.TabIndex = 14
        Me.txtMemo5.Text = ""
        '
        'txtMemo6
        '
        Me.txtMemo6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo6.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMemo6.Location = New System.Drawing.Point(360, 274)
        Me.txtMemo6.Name = "txtMemo6"
        Me.txtMemo6.Size = New System.Drawing.Size(264, 23)
        Me.txtMemo6.TabIndex = 16
        Me.txtMemo6.Text = ""
        '
        'txtMemo7
        '
        Me.txtMemo7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo7.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMemo7.Location = New System.Drawing.Point(360, 298)
        Me.txtMemo7.Name = "txtMemo7"
        Me.txtMemo7.Size = New System.Drawing.Size(264, 23)
        Me.txtMemo7.TabIndex = 18
        Me.txtMemo7.Text = ""
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.ForestGreen
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(208, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(152, 25)
        Me.Label8.TabIndex = 347
        Me.Label8.Text = "金額"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.ForestGreen
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(360, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(264, 25)
        Me.Label9.TabIndex = 348
        Me.Label9.Text = "備考"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(8, 309)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(616, 16)
        Me.Label10.TabIndex = 350
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(8, 312)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(616, 16)
        Me.Label11.TabIndex = 351
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.ForestGreen
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(8, 330)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(200, 25)
        Me.Label12.TabIndex = 352
        Me.Label12.Text = "合計"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'numTotalKingaku
        '
        Me.numTotalKingaku.BackColor = System.Drawing.Color.SeaShell
        Me.numTotalKingaku.DisabledBackColor = System.Drawing.Color.SeaShell
        Me.numTotalKingaku.DisabledForeColor = System.Drawing.Color.Black
        Me.numTotalKingaku.DisplayFormat = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "0")
        Me.numTotalKingaku.DropDown = New GrapeCity.Win.Input.DropDown(GrapeCity.Win.Input.ButtonPosition.Right, True, GrapeCity.Win.Input.Visibility.NotShown, System.Windows.Forms.FlatStyle.System)
        Me.numTotalKingaku.DropDownCalculator.BackColor = System.Drawing.Color.Empty
        Me.numTotalKingaku.DropDownCalculator.Size = New System.Drawing.Size(228, 206)
        Me.numTotalKingaku.Enabled = False
        Me.numTotalKingaku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numTotalKingaku.Format = New GrapeCity.Win.Input.NumberFormat("###,###,##0", "", "", "-", "", "", "")
        Me.numTotalKingaku.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.numTotalKingaku.Location = New System.Drawing.Point(208, 330)
        Me.numTotalKingaku.MaxValue = New Decimal(New Integer() {276447231, 23283, 0, 131072})
        Me.numTotalKingaku.Name = "numTotalKingaku"
        Me.numTotalKingaku.Size = New System.Drawing.Size(152, 23)
        Me.numTotalKingaku.TabIndex = 353
        Me.numTotalKingaku.Value = Nothing
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.ForestGreen
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(8, 354)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(200, 25)
        Me.Label13.TabIndex = 354
        Me.Label13.Text = "摘要"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTekiyou
        '
        Me.txtTekiyou.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtTekiyou.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTekiyou.Location = New System.Drawing.Point(208, 354)
        Me.txtTekiyou.Name = "txtTekiyou"
        Me.txtTekiyou.Size = New System.Drawing.Size(416, 23)
        Me.txtTekiyou.TabIndex = 19
        Me.txtTekiyou.Text = ""
        '
        'chkPrint
        '
        Me.chkPrint.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrint.Checked = True
        Me.chkPrint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrint.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPrint.Location = New System.Drawing.Point(216, 384)
        Me.chkPrint.Name = "chkPrint"
        Me.chkPrint.Size = New System.Drawing.Size(16, 16)
        Me.chkPrint.TabIndex = 20
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.ForestGreen
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(8, 378)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(200, 23)
        Me.Label14.TabIndex = 357
        Me.Label14.Text = "領収書を印刷する"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNotRegister
        '
        Me.btnNotRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnNotRegister.Location = New System.Drawing.Point(472, 410)
        Me.btnNotRegister.Name = "btnNotRegister"
        Me.btnNotRegister.Size = New System.Drawing.Size(152, 40)
        Me.btnNotRegister.TabIndex = 23
        Me.btnNotRegister.Text = "登録しないで閉じる"
        '
        'btnNextRegister
        '
        Me.btnNextRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnNextRegister.Location = New System.Drawing.Point(320, 410)
        Me.btnNextRegister.Name = "btnNextRegister"
        Me.btnNextRegister.Size = New System.Drawing.Size(152, 40)
        Me.btnNextRegister.TabIndex = 22
        Me.btnNextRegister.Text = "登録して次を入力"
        '
        'btnRegister
        '
        Me.btnRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnRegister.Location = New System.Drawing.Point(168, 410)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(152, 40)
        Me.btnRegister.TabIndex = 21
        Me.btnRegister.Text = "登録して閉じる"
        '
        'btnSelectHuman
        '
        Me.btnSelectHuman.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnSelectHuman.Location = New System.Drawing.Point(248, 40)
        Me.btnSelectHuman.Name = "btnSelectHuman"
        Me.btnSelectHuman.Size = New System.Drawing.Size(120, 32)
        Me.btnSelectHuman.TabIndex = 1
        Me.btnSelectHuman.Text = "世帯主選択"
        '
        'XlsReportCtrl1
        '
        Me.XlsReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsReportCtrl1.CtrlMode = VBReport.XlsReportCtrl.xlCtrlMode.xlAuto
        Me.XlsReportCtrl1.Location = New System.Drawing.Point(392, 8)
        Me.XlsReportCtrl1.Name = "XlsReportCtrl1"
        Me.XlsReportCtrl1.Size = New System.Drawing.Size(80, 32)
        Me.XlsReportCtrl1.TabIndex = 358
        Me.XlsReportCtrl1.TempPath = ""
        '
        'lblKamokuID1
        '
        Me.lblKamokuID1.Location = New System.Drawing.Point(48, 472)
        Me.lblKamokuID1.Name = "lblKamokuID1"
        Me.lblKamokuID1.Size = New System.Drawing.Size(24, 23)
        Me.lblKamokuID1.TabIndex = 359
        Me.lblKamokuID1.Visible = False
        '
        'lblKamokuID2
        '
        Me.lblKamokuID2.Location = New System.Drawing.Point(80, 472)
        Me.lblKamokuID2.Name = "lblKamokuID2"
        Me.lblKamokuID2.Size = New System.Drawing.Size(24, 23)
        Me.lblKamokuID2.TabIndex = 360
        Me.lblKamokuID2.Visible = False
        '
        'lblKamokuID3
        '
        Me.lblKamokuID3.Location = New System.Drawing.Point(112, 472)
        Me.lblKamokuID3.Name = "lblKamokuID3"
        Me.lblKamokuID3.Size = New System.Drawing.Size(24, 23)
        Me.lblKamokuID3.TabIndex = 361
        Me.lblKamokuID3.Visible = False
        '
        'lblKamokuID4
        '
        Me.lblKamokuID4.Location = New System.Drawing.Point(144, 472)
        Me.lblKamokuID4.Name = "lblKamokuID4"
        Me.lblKamokuID4.Size = New System.Drawing.Size(24, 23)
        Me.lblKamokuID4.TabIndex = 362
        Me.lblKamokuID4.Visible = False
        '
        'lblKamokuID5
        '
        Me.lblKamokuID5.Location = New System.Drawing.Point(176, 472)
        Me.lblKamokuID5.Name = "lblKamokuID5"
        Me.lblKamokuID5.Size = New System.Drawing.Size(24, 23)
        Me.lblKamokuID5.TabIndex = 363
        Me.lblKamokuID5.Visible = False
        '
        'lblKamokuID6
        '
        Me.lblKamokuID6.Location = New System.Drawing.Point(208, 472)
        Me.lblKamokuID6.Name = "lblKamokuID6"
        Me.lblKamokuID6.Size = New System.Drawing.Size(24, 23)
        Me.lblKamokuID6.TabIndex = 364
        Me.lblKamokuID6.Visible = False
        '
        'lblKamokuID7
        '
        Me.lblKamokuID7.Location = New System.Drawing.Point(240, 472)
        Me.lblKamokuID7.Name = "lblKamokuID7"
        Me.lblKamokuID7.Size = New System.Drawing.Size(24, 23)
        Me.lblKamokuID7.TabIndex = 365
        Me.lblKamokuID7.Visible = False
        '
        'lblKouzaID1
        '
        Me.lblKouzaID1.Location = New System.Drawing.Point(48, 504)
        Me.lblKouzaID1.Name = "lblKouzaID1"
        Me.lblKouzaID1.Size = New System.Drawing.Size(24, 23)
        Me.lblKouzaID1.TabIndex = 366
        Me.lblKouzaID1.Visible = False
        '
        'lblKouzaID2
        '
        Me.lblKouzaID2.Location = New System.Drawing.Point(80, 504)
        Me.lblKouzaID2.Name = "lblKouzaID2"
        Me.lblKouzaID2.Size = New System.Drawing.Size(24, 23)
        Me.lblKouzaID2.TabIndex = 367
        Me.lblKouzaID2.Visible = False
        '
        'lblKouzaID3
        '
        Me.lblKouzaID3.Location = New System.Drawing.Point(112, 504)
        Me.lblKouzaID3.Name = "lblKouzaID3"
        Me.lblKouzaID3.Size = New System.Drawing.Size(24, 23)
        Me.lblKouzaID3.TabIndex = 368
        Me.lblKouzaID3.Visible = False
        '
        'lblKouzaID4
        '
        Me.lblKouzaID4.Location = New System.Drawing.Point(144, 504)
        Me.lblKouzaID4.Name = "lblKouzaID4"
        Me.lblKouzaID4.Size = New System.Drawing.Size(24, 23)
        Me.lblKouzaID4.TabIndex = 369
        Me.lblKouzaID4.Visible = False
        '
        'lblKouzaID5
        '
        Me.lblKouzaID5.Location = New System.Drawing.Point(176, 504)
        Me.lblKouzaID5.Name = "lblKouzaID5"
        Me.lblKouzaID5.Size = New System.Drawing.Size(24, 23)
        Me.lblKouzaID5.TabIndex = 370
        Me.lblKouzaID5.Visible = False
        '
        'lblKouzaID6
        '
        Me.lblKouzaID6.Location = New System.Drawing.Point(208, 504)
        Me.lblKouzaID6.Name = "lblKouzaID6"
        Me.lblKouzaID6.Size = New System.Drawing.Size(24, 23)
        Me.lblKouzaID6.TabIndex = 371
        Me.lblKouzaID6.Visible = False
        '
        'lblKouzaID7
        '
        Me.lblKouzaID7.Location = New System.Drawing.Point(240, 504)
        Me.lblKouzaID7.Name = "lblKouzaID7"
        Me.lblKouzaID7.Size = New System.Drawing.Size(24, 23)
        Me.lblKouzaID7.TabIndex = 372
        Me.lblKouzaID7.Visible = False
        '
        'lblHouseNo
        '
        Me.lblHouseNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblHouseNo.Location = New System.Drawing.Point(536, 96)
        Me.lblHouseNo.Name = "lblHouseNo"
        Me.lblHouseNo.Size = New System.Drawing.Size(72, 23)
        Me.lblHouseNo.TabIndex = 373
        Me.lblHouseNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHouseNo.Visible = False
        '
        'lblButtonKB
        '
        Me.lblButtonKB.Location = New System.Drawing.Point(456, 104)
        Me.lblButtonKB.Name = "lblButtonKB"
        Me.lblButtonKB.Size = New System.Drawing.Size(64, 16)
        Me.lblButtonKB.TabIndex = 374
        Me.lblButtonKB.Visible = False
        '
        'XlsxReportCtrl1
        '
        Me.XlsxReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsxReportCtrl1.CtrlMode = VBReport6.xlCtrlMode.xlAuto
        Me.XlsxReportCtrl1.Location = New System.Drawing.Point(488, 8)
        Me.XlsxReportCtrl1.Name = "XlsxReportCtrl1"
        Me.XlsxReportCtrl1.Size = New System.Drawing.Size(80, 32)
        Me.XlsxReportCtrl1.TabIndex = 375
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
        'frmOriginalSlip
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(634, 463)
        Me.Controls.Add(Me.XlsxReportCtrl1)
        Me.Controls.Add(Me.lblButtonKB)
        Me.Controls.Add(Me.lblHouseNo)
        Me.Controls.Add(Me.lblKouzaID7)
        Me.Controls.Add(Me.lblKouzaID6)
        Me.Controls.Add(Me.lblKouzaID5)
        Me.Controls.Add(Me.lblKouzaID4)
        Me.Controls.Add(Me.lblKouzaID3)
        Me.Controls.Add(Me.lblKouzaID2)
        Me.Controls.Add(Me.lblKouzaID1)
        Me.Controls.Add(Me.lblKamokuID7)
        Me.Controls.Add(Me.lblKamokuID6)
        Me.Controls.Add(Me.lblKamokuID5)
        Me.Controls.Add(Me.lblKamokuID4)
        Me.Controls.Add(Me.lblKamokuID3)
        Me.Controls.Add(Me.lblKamokuID2)
        Me.Controls.Add(Me.lblKamokuID1)
        Me.Controls.Add(Me.XlsReportCtrl1)
        Me.Controls.Add(Me.btnNotRegister)
        Me.Controls.Add(Me.btnNextRegister)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.chkPrint)
        Me.Controls.Add(Me.txtTekiyou)
        Me.Controls.Add(Me.txtMemo7)
        Me.Controls.Add(Me.txtMemo6)
        Me.Controls.Add(Me.txtMemo5)
        Me.Controls.Add(Me.txtMemo4)
        Me.Controls.Add(Me.txtMemo3)
        Me.Controls.Add(Me.txtMemo2)
        Me.Controls.Add(Me.txtMemo1)
        Me.Controls.Add(Me.txtSectionName)
        Me.Controls.Add(Me.txtSetainushi)
        Me.Controls.Add(Me.txtMeisaiDate)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.numTotalKingaku)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.numKingaku7)
        Me.Controls.Add(Me.numKingaku6)
        Me.Controls.Add(Me.numKingaku5)
        Me.Controls.Add(Me.numKingaku4)
        Me.Controls.Add(Me.numKingaku3)
        Me.Controls.Add(Me.numKingaku2)
        Me.Controls.Add(Me.numKingaku1)
        Me.Controls.Add(Me.lblItem7)
        Me.Controls.Add(Me.lblItem6)
        Me.Controls.Add(Me.lblItem5)
        Me.Controls.Add(Me.lblItem4)
        Me.Controls.Add(Me.lblItem3)
        Me.Controls.Add(Me.lblItem2)
        Me.Controls.Add(Me.lblItem1)
        Me.Controls.Add(Me.btnYakusou)
        Me.Controls.Add(Me.btnCompany)
        Me.Controls.Add(Me.btnSelectHuman)
        Me.Controls.Add(Me.lblBelChiku)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmOriginalSlip"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "オリジナル伝票"
        CType(Me.numKingaku1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKingaku2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKingaku3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKingaku4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKingaku5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKingaku6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKingaku7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTotalKingaku, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
