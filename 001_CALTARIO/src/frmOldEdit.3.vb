Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports C1.C1PrintDocument
Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        'chk80
        Me.chk80.Name = "chk80"
        Me.chk80.Size = New System.Drawing.Size(16, 16)
        Me.chk80.TabIndex = 113
        'txtYear80
        Me.txtYear80.BackColor = System.Drawing.Color.White
        Me.txtYear80.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear80.ForeColor = System.Drawing.Color.Black
        Me.txtYear80.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear80.Location = New System.Drawing.Point(104, 516)
        Me.txtYear80.Name = "txtYear80"
        Me.txtYear80.Size = New System.Drawing.Size(128, 22)
        Me.txtYear80.TabIndex = 112
        Me.txtYear80.Text = ""
        'chk60
        Me.chk60.Location = New System.Drawing.Point(240, 408)
        Me.chk60.Name = "chk60"
        Me.chk60.Size = New System.Drawing.Size(16, 16)
        Me.chk60.TabIndex = 110
        'txtYear60
        Me.txtYear60.BackColor = System.Drawing.Color.White
        Me.txtYear60.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear60.ForeColor = System.Drawing.Color.Black
        Me.txtYear60.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear60.Location = New System.Drawing.Point(104, 406)
        Me.txtYear60.Name = "txtYear60"
        Me.txtYear60.Size = New System.Drawing.Size(128, 22)
        Me.txtYear60.TabIndex = 109
        Me.txtYear60.Text = ""
        'btnAllsche2
        Me.btnAllsche2.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.btnAllsche2.Location = New System.Drawing.Point(257, 56)
        Me.btnAllsche2.Name = "btnAllsche2"
        Me.btnAllsche2.Size = New System.Drawing.Size(24, 200)
        Me.btnAllsche2.TabIndex = 48
        Me.btnAllsche2.Text = "年忌スケジュ｜ル全チェック"
        Me.btnAllsche2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label11
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(208, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 24)
        Me.Label11.TabIndex = 100
        Me.Label11.Text = "スケジュールに転記"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        'chk130
        Me.chk130.Location = New System.Drawing.Point(240, 584)
        Me.chk130.Name = "chk130"
        Me.chk130.Size = New System.Drawing.Size(16, 16)
        Me.chk130.TabIndex = 99
        'chk21
        Me.chk21.Location = New System.Drawing.Point(240, 121)
        Me.chk21.Name = "chk21"
        Me.chk21.Size = New System.Drawing.Size(16, 16)
        Me.chk21.TabIndex = 98
        'chk49
        Me.chk49.Location = New System.Drawing.Point(240, 342)
        Me.chk49.Name = "chk49"
        Me.chk49.Size = New System.Drawing.Size(16, 16)
        Me.chk49.TabIndex = 97
        'chk70
        Me.chk70.Location = New System.Drawing.Point(240, 475)
        Me.chk70.Name = "chk70"
        Me.chk70.Size = New System.Drawing.Size(16, 16)
        Me.chk70.TabIndex = 96
        'chk55
        Me.chk55.Location = New System.Drawing.Point(240, 386)
        Me.chk55.Name = "chk55"
        Me.chk55.Size = New System.Drawing.Size(16, 16)
        Me.chk55.TabIndex = 95
        'chk100
        Me.chk100.Location = New System.Drawing.Point(240, 562)
        Me.chk100.Name = "chk100"
        Me.chk100.Size = New System.Drawing.Size(16, 16)
        Me.chk100.TabIndex = 94
        'chk47
        Me.chk47.Location = New System.Drawing.Point(240, 320)
        Me.chk47.Name = "chk47"
        Me.chk47.Size = New System.Drawing.Size(16, 16)
        Me.chk47.TabIndex = 92
        'chk43
        Me.chk43.Location = New System.Drawing.Point(240, 298)
        Me.chk43.Name = "chk43"
        Me.chk43.Size = New System.Drawing.Size(16, 16)
        Me.chk43.TabIndex = 91
        'chk37
        Me.chk37.Location = New System.Drawing.Point(240, 254)
        Me.chk37.Name = "chk37"
        Me.chk37.Size = New System.Drawing.Size(16, 16)
        Me.chk37.TabIndex = 90
        'chk33
        Me.chk33.Location = New System.Drawing.Point(240, 232)
        Me.chk33.Name = "chk33"
        Me.chk33.Size = New System.Drawing.Size(16, 16)
        Me.chk33.TabIndex = 89
        'chk27
        Me.chk27.Location = New System.Drawing.Point(240, 187)
        Me.chk27.Name = "chk27"
        Me.chk27.Size = New System.Drawing.Size(16, 16)
        Me.chk27.TabIndex = 88
        'chk17
        Me.chk17.Location = New System.Drawing.Point(240, 98)
        Me.chk17.Name = "chk17"
        Me.chk17.Size = New System.Drawing.Size(16, 16)
        Me.chk17.TabIndex = 87
        'chk25
        Me.chk25.Location = New System.Drawing.Point(240, 166)
        Me.chk25.Name = "chk25"
        Me.chk25.Size = New System.Drawing.Size(16, 16)
        Me.chk25.TabIndex = 86
        'chk23
        Me.chk23.Location = New System.Drawing.Point(240, 143)
        Me.chk23.Name = "chk23"
        Me.chk23.Size = New System.Drawing.Size(16, 16)
        Me.chk23.TabIndex = 85
        'chk13
        Me.chk13.Location = New System.Drawing.Point(240, 76)
        Me.chk13.Name = "chk13"
        Me.chk13.Size = New System.Drawing.Size(16, 16)
        Me.chk13.TabIndex = 84
        'chk7
        Me.chk7.Location = New System.Drawing.Point(240, 55)
        Me.chk7.Name = "chk7"
        Me.chk7.Size = New System.Drawing.Size(16, 16)
        Me.chk7.TabIndex = 83
        'chk3
        Me.chk3.Location = New System.Drawing.Point(240, 33)
        Me.chk3.Name = "chk3"
        Me.chk3.Size = New System.Drawing.Size(16, 16)
        Me.chk3.TabIndex = 82
        'chk1
        Me.chk1.Location = New System.Drawing.Point(240, 14)
        Me.chk1.Name = "chk1"
        Me.chk1.Size = New System.Drawing.Size(16, 16)
        Me.chk1.TabIndex = 81
        'txtYear70
        Me.txtYear70.BackColor = System.Drawing.Color.White
        Me.txtYear70.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear70.ForeColor = System.Drawing.Color.Black
        Me.txtYear70.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear70.Location = New System.Drawing.Point(104, 472)
        Me.txtYear70.Name = "txtYear70"
        Me.txtYear70.Size = New System.Drawing.Size(128, 22)
        Me.txtYear70.TabIndex = 80
        Me.txtYear70.Text = ""
        'txtYear130
        Me.txtYear130.BackColor = System.Drawing.Color.White
        Me.txtYear130.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear130.ForeColor = System.Drawing.Color.Black
        Me.txtYear130.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear130.Location = New System.Drawing.Point(104, 582)
        Me.txtYear130.Name = "txtYear130"
        Me.txtYear130.Size = New System.Drawing.Size(128, 22)
        Me.txtYear130.TabIndex = 78
        Me.txtYear130.Text = ""
        'txtYear21
        Me.txtYear21.BackColor = System.Drawing.Color.White
        Me.txtYear21.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear21.ForeColor = System.Drawing.Color.Black
        Me.txtYear21.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear21.Location = New System.Drawing.Point(104, 120)
        Me.txtYear21.Name = "txtYear21"
        Me.txtYear21.Size = New System.Drawing.Size(128, 22)
        Me.txtYear21.TabIndex = 75
        Me.txtYear21.Text = ""
        'txtYear49
        Me.txtYear49.BackColor = System.Drawing.Color.White
        Me.txtYear49.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear49.ForeColor = System.Drawing.Color.Black
        Me.txtYear49.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear49.Location = New System.Drawing.Point(104, 340)
        Me.txtYear49.Name = "txtYear49"
        Me.txtYear49.Size = New System.Drawing.Size(128, 22)
        Me.txtYear49.TabIndex = 72
        Me.txtYear49.Text = ""
        'txtYear55
        Me.txtYear55.BackColor = System.Drawing.Color.White
        Me.txtYear55.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear55.ForeColor = System.Drawing.Color.Black
        Me.txtYear55.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear55.Location = New System.Drawing.Point(104, 384)
        Me.txtYear55.Name = "txtYear55"
        Me.txtYear55.Size = New System.Drawing.Size(128, 22)
        Me.txtYear55.TabIndex = 69
        Me.txtYear55.Text = ""
        'txtYear100
        Me.txtYear100.BackColor = System.Drawing.Color.White
        Me.txtYear100.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear100.ForeColor = System.Drawing.Color.Black
        Me.txtYear100.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear100.Location = New System.Drawing.Point(104, 560)
        Me.txtYear100.Name = "txtYear100"
        Me.txtYear100.Size = New System.Drawing.Size(128, 22)
        Me.txtYear100.TabIndex = 66
        Me.txtYear100.Text = ""
        'txtYear50
        Me.txtYear50.BackColor = System.Drawing.Color.White
        Me.txtYear50.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear50.ForeColor = System.Drawing.Color.Black
        Me.txtYear50.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear50.Location = New System.Drawing.Point(104, 362)
        Me.txtYear50.Name = "txtYear50"
        Me.txtYear50.Size = New System.Drawing.Size(128, 22)
        Me.txtYear50.TabIndex = 63
        Me.txtYear50.Text = ""
        'txtYear47
        Me.txtYear47.BackColor = System.Drawing.Color.White
        Me.txtYear47.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear47.ForeColor = System.Drawing.Color.Black
        Me.txtYear47.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear47.Location = New System.Drawing.Point(104, 318)
        Me.txtYear47.Name = "txtYear47"
        Me.txtYear47.Size = New System.Drawing.Size(128, 22)
        Me.txtYear47.TabIndex = 60
        Me.txtYear47.Text = ""
        'txtYear43
        Me.txtYear43.BackColor = System.Drawing.Color.White
        Me.txtYear43.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear43.ForeColor = System.Drawing.Color.Black
        Me.txtYear43.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear43.Location = New System.Drawing.Point(104, 296)
        Me.txtYear43.Name = "txtYear43"
        Me.txtYear43.Size = New System.Drawing.Size(128, 22)
        Me.txtYear43.TabIndex = 57
        Me.txtYear43.Text = ""
        'txtYear37
        Me.txtYear37.BackColor = System.Drawing.Color.White
        Me.txtYear37.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear37.ForeColor = System.Drawing.Color.Black
        Me.txtYear37.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear37.Location = New System.Drawing.Point(104, 252)
        Me.txtYear37.Name = "txtYear37"
        Me.txtYear37.Size = New System.Drawing.Size(128, 22)
        Me.txtYear37.TabIndex = 54
        Me.txtYear37.Text = ""
        'txtYear33
        Me.txtYear33.BackColor = System.Drawing.Color.White
        Me.txtYear33.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear33.ForeColor = System.Drawing.Color.Black
        Me.txtYear33.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear33.Location = New System.Drawing.Point(104, 230)
        Me.txtYear33.Name = "txtYear33"
        Me.txtYear33.Size = New System.Drawing.Size(128, 22)
        Me.txtYear33.TabIndex = 41
        Me.txtYear33.Text = ""
        'txtYear27
        Me.txtYear27.BackColor = System.Drawing.Color.White
        Me.txtYear27.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear27.ForeColor = System.Drawing.Color.Black
        Me.txtYear27.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear27.Location = New System.Drawing.Point(104, 186)
        Me.txtYear27.Name = "txtYear27"
        Me.txtYear27.Size = New System.Drawing.Size(128, 22)
        Me.txtYear27.TabIndex = 37
        Me.txtYear27.Text = ""
        'txtYear17
        Me.txtYear17.BackColor = System.Drawing.Color.White
        Me.txtYear17.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear17.ForeColor = System.Drawing.Color.Black
        Me.txtYear17.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear17.Location = New System.Drawing.Point(104, 97)
        Me.txtYear17.Name = "txtYear17"
        Me.txtYear17.Size = New System.Drawing.Size(128, 22)
        Me.txtYear17.TabIndex = 33
        Me.txtYear17.Text = ""
        'txtYear25
        Me.txtYear25.BackColor = System.Drawing.Color.White
        Me.txtYear25.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear25.ForeColor = System.Drawing.Color.Black
        Me.txtYear25.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear25.Location = New System.Drawing.Point(104, 164)
        Me.txtYear25.Name = "txtYear25"
        Me.txtYear25.Size = New System.Drawing.Size(128, 22)
        Me.txtYear25.TabIndex = 29
        Me.txtYear25.Text = ""
        'txtYear23
        Me.txtYear23.BackColor = System.Drawing.Color.White
        Me.txtYear23.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear23.ForeColor = System.Drawing.Color.Black
        Me.txtYear23.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear23.Location = New System.Drawing.Point(104, 142)
        Me.txtYear23.Name = "txtYear23"
        Me.txtYear23.Size = New System.Drawing.Size(128, 22)
        Me.txtYear23.TabIndex = 25
        Me.txtYear23.Text = ""
        'txtYear13
        Me.txtYear13.BackColor = System.Drawing.Color.White
        Me.txtYear13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear13.ForeColor = System.Drawing.Color.Black
        Me.txtYear13.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear13.Location = New System.Drawing.Point(104, 75)
        Me.txtYear13.Name = "txtYear13"
        Me.txtYear13.Size = New System.Drawing.Size(128, 22)
        Me.txtYear13.TabIndex = 21
        Me.txtYear13.Text = ""
        'txtYear7
        Me.txtYear7.BackColor = System.Drawing.Color.White
        Me.txtYear7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear7.ForeColor = System.Drawing.Color.Black
        Me.txtYear7.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear7.Location = New System.Drawing.Point(104, 53)
        Me.txtYear7.Name = "txtYear7"
        Me.txtYear7.Size = New System.Drawing.Size(128, 22)
        Me.txtYear7.TabIndex = 17
        Me.txtYear7.Text = ""
        'txtYear3
        Me.txtYear3.BackColor = System.Drawing.Color.White
        Me.txtYear3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear3.ForeColor = System.Drawing.Color.Black
        Me.txtYear3.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear3.Location = New System.Drawing.Point(104, 31)
        Me.txtYear3.Name = "txtYear3"
        Me.txtYear3.Size = New System.Drawing.Size(128, 22)
        Me.txtYear3.TabIndex = 13
        Me.txtYear3.Text = ""
        'txtYear1
        Me.txtYear1.BackColor = System.Drawing.Color.White
        Me.txtYear1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear1.ForeColor = System.Drawing.Color.Black
        Me.txtYear1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear1.Location = New System.Drawing.Point(104, 10)
        Me.txtYear1.Name = "txtYear1"
        Me.txtYear1.Size = New System.Drawing.Size(128, 22)
        Me.txtYear1.TabIndex = 9
        Me.txtYear1.Text = ""
        'txtAcreName
        Me.txtAcreName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtAcreName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAcreName.Location = New System.Drawing.Point(128, 16)
        Me.txtAcreName.Name = "txtAcreName"
        Me.txtAcreName.Size = New System.Drawing.Size(160, 23)
        Me.txtAcreName.TabIndex = 1
        Me.txtAcreName.Text = ""
        'txtAcreLine
        Me.txtAcreLine.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtAcreLine.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtAcreLine.Location = New System.Drawing.Point(232, 40)
        Me.txtAcreLine.Name = "txtAcreLine"
        Me.txtAcreLine.Size = New System.Drawing.Size(56, 23)
        Me.txtAcreLine.TabIndex = 3
        Me.txtAcreLine.Text = ""
        'txtAcreNo
        Me.txtAcreNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtAcreNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtAcreNo.Location = New System.Drawing.Point(152, 64)
        Me.txtAcreNo.Name = "txtAcreNo"
        Me.txtAcreNo.Size = New System.Drawing.Size(56, 23)
        Me.txtAcreNo.TabIndex = 4
        Me.txtAcreNo.Text = ""
        'txtCharnelSpace
        Me.txtCharnelSpace.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtCharnelSpace.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCharnelSpace.Location = New System.Drawing.Point(128, 96)
        Me.txtCharnelSpace.Name = "txtCharnelSpace"
        Me.txtCharnelSpace.Size = New System.Drawing.Size(152, 23)
        Me.txtCharnelSpace.TabIndex = 5
        Me.txtCharnelSpace.Text = ""
        'txtEver
        Me.txtEver.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtEver.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtEver.Location = New System.Drawing.Point(128, 144)
        Me.txtEver.Name = "txtEver"
        Me.txtEver.Size = New System.Drawing.Size(152, 23)
        Me.txtEver.TabIndex = 7
        Me.txtEver.Text = ""
        'txtHouseNo
        Me.txtHouseNo.BackColor = System.Drawing.Color.SeaShell
        Me.txtHouseNo.Enabled = False
        Me.txtHouseNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtHouseNo.ForeColor = System.Drawing.Color.Black
        Me.txtHouseNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHouseNo.Location = New System.Drawing.Point(312, 144)
        Me.txtHouseNo.Name = "txtHouseNo"
        Me.txtHouseNo.Size = New System.Drawing.Size(64, 23)
        Me.txtHouseNo.TabIndex = 114
        Me.txtHouseNo.Text = ""
        'txtSeireki
        Me.txtSeireki.BackColor = System.Drawing.Color.SeaShell
        Me.txtSeireki.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSeireki.ForeColor = System.Drawing.Color.Black
        Me.txtSeireki.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSeireki.Location = New System.Drawing.Point(272, 88)
        Me.txtSeireki.Name = "txtSeireki"
        Me.txtSeireki.ReadOnly = True
        Me.txtSeireki.Size = New System.Drawing.Size(48, 23)
        Me.txtSeireki.TabIndex = 110
        Me.txtSeireki.Text = ""
        'Label38
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.Location = New System.Drawing.Point(344, 96)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(16, 24)
        Me.Label38.TabIndex = 42
        Me.Label38.Text = "月"
        'Label39
        Me.Label39.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.Location = New System.Drawing.Point(392, 96)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(24, 24)
        Me.Label39.TabIndex = 44
        Me.Label39.Text = "日"
        'txtDay
        Me.txtDay.BackColor = System.Drawing.Color.SeaShell
        Me.txtDay.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDay.ForeColor = System.Drawing.Color.Black
        Me.txtDay.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDay.Location = New System.Drawing.Point(368, 88)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.ReadOnly = True
        Me.txtDay.Size = New System.Drawing.Size(24, 23)
        Me.txtDay.TabIndex = 112
        Me.txtDay.Text = ""
        'txtWeek0
        Me.txtWeek0.BackColor = System.Drawing.Color.SeaShell
        Me.txtWeek0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtWeek0.ForeColor = System.Drawing.Color.Black
        Me.txtWeek0.Location = New System.Drawing.Point(416, 88)
        Me.txtWeek0.Name = "txtWeek0"
        Me.txtWeek0.ReadOnly = True
        Me.txtWeek0.Size = New System.Drawing.Size(24, 23)
        Me.txtWeek0.TabIndex = 113
        Me.txtWeek0.Text = ""
        'txtDonorName
        Me.txtDonorName.BackColor = System.Drawing.Color.White
        Me.txtDonorName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDonorName.ForeColor = System.Drawing.Color.Black
        Me.txtDonorName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDonorName.Location = New System.Drawing.Point(136, 168)
        Me.txtDonorName.Name = "txtDonorName"
        Me.txtDonorName.Size = New System.Drawing.Size(176, 23)
        Me.txtDonorName.TabIndex = 6
        Me.txtDonorName.Text = ""
        'txtHholderName
        Me.txtHholderName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtHholderName.Location = New System.Drawing.Point(216, 144)
        Me.txtHholderName.Name = "txtHholderName"
        Me.txtHholderName.Size = New System.Drawing.Size(96, 23)
        Me.txtHholderName.TabIndex = 48
        Me.txtHholderName.Text = ""
        'btnRelationshipReflects1
        Me.btnRelationshipReflects1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRelationshipReflects1.Location = New System.Drawing.Point(376, 112)
        Me.btnRelationshipReflects1.Name = "btnRelationshipReflects1"
        Me.btnRelationshipReflects1.Size = New System.Drawing.Size(104, 56)
        Me.btnRelationshipReflects1.TabIndex = 10
        Me.btnRelationshipReflects1.Text = "世帯主名より続柄へ反映"
        'txtSectionNameOld
        Me.txtSectionNameOld.BackColor = System.Drawing.Color.White
        Me.txtSectionNameOld.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSectionNameOld.ForeColor = System.Drawing.Color.Black
        Me.txtSectionNameOld.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSectionNameOld.Location = New System.Drawing.Point(136, 216)
        Me.txtSectionNameOld.Name = "txtSectionNameOld"
        Me.txtSectionNameOld.Size = New System.Drawing.Size(136, 23)
        Me.txtSectionNameOld.TabIndex = 9
        Me.txtSectionNameOld.Text = ""
        'txtSectionCD
        Me.txtSectionCD.BackColor = System.Drawing.Color.White
        Me.txtSectionCD.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSectionCD.ForeColor = System.Drawing.Color.Black
        Me.txtSectionCD.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSectionCD.Location = New System.Drawing.Point(272, 192)
        Me.txtSectionCD.Name = "txtSectionCD"
        Me.txtSectionCD.Size = New System.Drawing.Size(64, 23)
        Me.txtSectionCD.TabIndex = 8
        Me.txtSectionCD.Text = ""
        'txtID
        Me.txtID.BackColor = System.Drawing.Color.White
        Me.txtID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtID.ForeColor = System.Drawing.Color.Black
        Me.txtID.Location = New System.Drawing.Point(424, 8)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(64, 23)
        Me.txtID.TabIndex = 53
        Me.txtID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'MainMenu1
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem7, Me.MenuItem9, Me.MenuItem14, Me.MenuItem15, Me.MenuItem22, Me.MenuItem4, Me.MenuItem5})
        'MenuItem1
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "削除"
        'MenuItem2
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.MenuItem10, Me.MenuItem3, Me.MenuItem11, Me.MenuItem8, Me.MenuItem12, Me.MenuItem13})
        Me.MenuItem2.Text = "印刷"
        'MenuItem6
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "中陰表パターン1印刷"
        'MenuItem10
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "中陰表パターン2印刷"
        'MenuItem3
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "年忌表印刷"
        'MenuItem11
        Me.MenuItem11.Index = 3
        Me.MenuItem11.Text = "-"
        'MenuItem8
        Me.MenuItem8.Index = 4
        Me.MenuItem8.Text = "エクセル自由設計ファイル"
        'MenuItem12
        Me.MenuItem12.Index = 5
        Me.MenuItem12.Text = "-"
        'MenuItem13
        Me.MenuItem13.Index = 6
        Me.MenuItem13.Text = "印刷パターﾝ選択"
        Me.MenuItem13.Visible = False
        'MenuItem7
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "中陰表印刷パターン1選択"
        'MenuItem9
        Me.MenuItem9.Index = 3
        Me.MenuItem9.Text = "中陰表印刷パターン2選択"
        'MenuItem14
        Me.MenuItem14.Index = 4
        Me.MenuItem14.Text = "スケジュールに転記"
        'MenuItem15
        Me.MenuItem15.Index = 5
        Me.MenuItem15.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem16, Me.MenuItem17, Me.MenuItem18})
        Me.MenuItem15.Text = "登録"
        'MenuItem16
        Me.MenuItem16.Index = 0
        Me.MenuItem16.Text = "登録して閉じる"
        'MenuItem17
        Me.MenuItem17.Index = 1
        Me.MenuItem17.Text = "登録して次を入力"
        'MenuItem18
        Me.MenuItem18.Index = 2
        Me.MenuItem18.Text = "登録しないで閉じる"
        'MenuItem4
        Me.MenuItem4.Index = 7
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem19, Me.MenuItem20, Me.MenuItem21})
        Me.MenuItem4.Text = "ヘルプ"
        'MenuItem19
        Me.MenuItem19.Index = 0
        Me.MenuItem19.Text = "使い方/FAQ/トラブル"
        'MenuItem20
        Me.MenuItem20.Index = 1
        Me.MenuItem20.Text = "-"
        'MenuItem21
        Me.MenuItem21.Index = 2
        Me.MenuItem21.Text = "遠隔サポートプログラムの起動"
        'MenuItem5
        Me.MenuItem5.Index = 8
        Me.MenuItem5.Text = "閉じる"
        'CheckKana
        Me.CheckKana.Checked = True
        Me.CheckKana.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckKana.Location = New System.Drawing.Point(24, 56)
        Me.CheckKana.Name = "CheckKana"
        Me.CheckKana.Size = New System.Drawing.Size(88, 24)
        Me.CheckKana.TabIndex = 100
        Me.CheckKana.Text = "自動ふりがな"
        'lstZokugara
        Me.lstZokugara.BackColor = System.Drawing.Color.White
        Me.lstZokugara.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lstZokugara.ForeColor = System.Drawing.Color.Black
        Me.lstZokugara.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.lstZokugara.ItemHeight = 16
        Me.lstZokugara.Location = New System.Drawing.Point(544, 168)
        Me.lstZokugara.Name = "lstZokugara"
        Me.lstZokugara.Size = New System.Drawing.Size(80, 116)
        Me.lstZokugara.TabIndex = 18
        Me.lstZokugara.Visible = False
        'btnBuddhist
        Me.btnBuddhist.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnBuddhist.Location = New System.Drawing.Point(320, 56)
        Me.btnBuddhist.Name = "btnBuddhist"
        Me.btnBuddhist.Size = New System.Drawing.Size(104, 32)
        Me.btnBuddhist.TabIndex = 3
        Me.btnBuddhist.Text = "辞典"
        'Label47
        Me.Label47.Font = New System.Drawing.Font("MS UI Gothic", 8.25!)
        Me.Label47.Location = New System.Drawing.Point(208, 41)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(32, 16)
        Me.Label47.TabIndex = 59
        Me.Label47.Text = "列"
        'Label48
        Me.Label48.Font = New System.Drawing.Font("MS UI Gothic", 8.25!)
        Me.Label48.Location = New System.Drawing.Point(128, 64)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(32, 16)
        Me.Label48.TabIndex = 60
        Me.Label48.Text = "番号"
        'txt2Day1
        Me.txt2Day1.Location = New System.Drawing.Point(48, 672)
        Me.txt2Day1.Name = "txt2Day1"
        Me.txt2Day1.Size = New System.Drawing.Size(64, 19)
        Me.txt2Day1.TabIndex = 61
        Me.txt2Day1.Text = ""
        Me.txt2Day1.Visible = False
        'txt2Day6
        Me.txt2Day6.Location = New System.Drawing.Point(368, 672)
        Me.txt2Day6.Name = "txt2Day6"
        Me.txt2Day6.Size = New System.Drawing.Size(64, 19)
        Me.txt2Day6.TabIndex = 62
        Me.txt2Day6.Text = ""
        Me.txt2Day6.Visible = False
        'txt2Day2
        Me.txt2Day2.Location = New System.Drawing.Point(112, 672)
        Me.txt2Day2.Name = "txt2Day2"
        Me.txt2Day2.Size = New System.Drawing.Size(64, 19)
        Me.txt2Day2.TabIndex = 63
        Me.txt2Day2.Text = ""
        Me.txt2Day2.Visible = False
        'txt2Day7
        Me.txt2Day7.Location = New System.Drawing.Point(432, 672)
        Me.txt2Day7.Name = "txt2Day7"
        Me.txt2Day7.Size = New System.Drawing.Size(64, 19)
        Me.txt2Day7.TabIndex = 64
        Me.txt2Day7.Text = ""
        Me.txt2Day7.Visible = False
        'txt2Day3
        Me.txt2Day3.Location = New System.Drawing.Point(176, 672)
        Me.txt2Day3.Name = "txt2Day3"
        Me.txt2Day3.Size = New System.Drawing.Size(64, 19)
        Me.txt2Day3.TabIndex = 65
        Me.txt2Day3.Text = ""
        Me.txt2Day3.Visible = False
        'txt2Day8
        Me.txt2Day8.Location = New System.Drawing.Point(496, 672)
        Me.txt2Day8.Name = "txt2Day8"
        Me.txt2Day8.Size = New System.Drawing.Size(64, 19)
        Me.txt2Day8.TabIndex = 66
        Me.txt2Day8.Text = ""
        Me.txt2Day8.Visible = False
        'txt2Day4
        Me.txt2Day4.Location = New System.Drawing.Point(240, 672)
        Me.txt2Day4.Name = "txt2Day4"
        Me.txt2Day4.Size = New System.Drawing.Size(64, 19)
        Me.txt2Day4.TabIndex = 67
        Me.txt2Day4.Text = ""
        Me.txt2Day4.Visible = False
        'txt2Day9
        Me.txt2Day9.Location = New System.Drawing.Point(560, 672)
        Me.txt2Day9.Name = "txt2Day9"
        Me.txt2Day9.Size = New System.Drawing.Size(64, 19)
        Me.txt2Day9.TabIndex = 68
        Me.txt2Day9.Text = ""
        Me.txt2Day9.Visible = False
        'txt2Day5
        Me.txt2Day5.Location = New System.Drawing.Point(304, 672)
        Me.txt2Day5.Name = "txt2Day5"
        Me.txt2Day5.Size = New System.Drawing.Size(64, 19)
        Me.txt2Day5.TabIndex = 69
        Me.txt2Day5.Text = ""
        Me.txt2Day5.Visible = False
        'txtMemo2
        Me.txtMemo2.BackColor = System.Drawing.Color.White
        Me.txtMemo2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo2.ForeColor = System.Drawing.Color.Black
        Me.txtMemo2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMemo2.Location = New System.Drawing.Point(136, 456)
        Me.txtMemo2.Multiline = True
        Me.txtMemo2.Name = "txtMemo2"
        Me.txtMemo2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo2.Size = New System.Drawing.Size(448, 48)
        Me.txtMemo2.TabIndex = 24
        Me.txtMemo2.Text = ""
        'btnKazoe
        Me.btnKazoe.Location = New System.Drawing.Point(232, 312)
        Me.btnKazoe.Name = "btnKazoe"
        Me.btnKazoe.Size = New System.Drawing.Size(80, 24)
        Me.btnKazoe.TabIndex = 109
        Me.btnKazoe.Text = "数え年計算"
        'btnMan
        Me.btnMan.Location = New System.Drawing.Point(312, 312)
        Me.btnMan.Name = "btnMan"
        Me.btnMan.Size = New System.Drawing.Size(80, 24)
        Me.btnMan.TabIndex = 110
        Me.btnMan.Text = "満年齢計算"
        'txtBYear
        Me.txtBYear.BackColor = System.Drawing.Color.White
        Me.txtBYear.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtBYear.ForeColor = System.Drawing.Color.Black
        Me.txtBYear.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBYear.Location = New System.Drawing.Point(208, 280)
        Me.txtBYear.Name = "txtBYear"
        Me.txtBYear.Size = New System.Drawing.Size(32, 23)
        Me.txtBYear.TabIndex = 17
        Me.txtBYear.Text = ""
        Me.txtBYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'cmbJapanYear
        Me.cmbJapanYear.BackColor = System.Drawing.Color.White
        Me.cmbJapanYear.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbJapanYear.ForeColor = System.Drawing.Color.Black
        Me.cmbJapanYear.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbJapanYear.Items.AddRange(New Object() {"", "明治", "大正", "昭和", "平成", "令和"})
        Me.cmbJapanYear.Location = New System.Drawing.Point(136, 280)
        Me.cmbJapanYear.Name = "cmbJapanYear"
        Me.cmbJapanYear.Size = New System.Drawing.Size(72, 24)
        Me.cmbJapanYear.TabIndex = 16
        'Label49
        Me.Label49.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label49.Location = New System.Drawing.Point(240, 288)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(32, 24)
        Me.Label49.TabIndex = 76
        Me.Label49.Text = "年"
        'Label50
        Me.Label50.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.Location = New System.Drawing.Point(224, 336)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(176, 32)
    End Sub
End Class
