<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintSelect
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend WithEvents Button7 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.PictureBox16 = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.PictureBox17 = New System.Windows.Forms.PictureBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.PictureBox18 = New System.Windows.Forms.PictureBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.PictureBox19 = New System.Windows.Forms.PictureBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.PictureBox20 = New System.Windows.Forms.PictureBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.PictureBox21 = New System.Windows.Forms.PictureBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.PictureBox22 = New System.Windows.Forms.PictureBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.PictureBox23 = New System.Windows.Forms.PictureBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.PictureBox24 = New System.Windows.Forms.PictureBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.txtKingaku1 = New System.Windows.Forms.TextBox
        Me.txtKingaku2 = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.chkChiku = New System.Windows.Forms.CheckBox
        Me.txtUchiwake1 = New System.Windows.Forms.TextBox
        Me.txtUchiwake2 = New System.Windows.Forms.TextBox
        Me.txtUchiwake3 = New System.Windows.Forms.TextBox
        Me.txtUchiwake4 = New System.Windows.Forms.TextBox
        Me.txtUchiwake5 = New System.Windows.Forms.TextBox
        Me.txtUchiwake6 = New System.Windows.Forms.TextBox
        Me.txtYakushoku = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.chkTacHouseNo = New System.Windows.Forms.CheckBox
        Me.chkTacChiku = New System.Windows.Forms.CheckBox
        Me.txtPrintDate = New System.Windows.Forms.TextBox
        Me.txtRyoushuDate = New System.Windows.Forms.TextBox
        Me.txtToubaKingaku = New System.Windows.Forms.TextBox
        Me.ckKeisho = New System.Windows.Forms.CheckBox
        Me.txtRyoushuTitle = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.PictureBox4)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.PictureBox5)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.PictureBox6)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.PictureBox7)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.PictureBox8)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.PictureBox9)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.PictureBox10)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.PictureBox11)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.PictureBox12)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.PictureBox13)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.PictureBox14)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.PictureBox15)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.PictureBox16)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.PictureBox17)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.PictureBox18)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.PictureBox19)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.PictureBox20)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.PictureBox21)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.PictureBox22)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.PictureBox23)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.PictureBox24)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(740, 664)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDate)
        Me.GroupBox2.Controls.Add(Me.txtKingaku1)
        Me.GroupBox2.Controls.Add(Me.txtKingaku2)
        Me.GroupBox2.Controls.Add(Me.txtName)
        Me.GroupBox2.Controls.Add(Me.chkChiku)
        Me.GroupBox2.Controls.Add(Me.txtUchiwake1)
        Me.GroupBox2.Controls.Add(Me.txtUchiwake2)
        Me.GroupBox2.Controls.Add(Me.txtUchiwake3)
        Me.GroupBox2.Controls.Add(Me.txtUchiwake4)
        Me.GroupBox2.Controls.Add(Me.txtUchiwake5)
        Me.GroupBox2.Controls.Add(Me.txtUchiwake6)
        Me.GroupBox2.Controls.Add(Me.txtYakushoku)
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Location = New System.Drawing.Point(756, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(236, 366)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkTacHouseNo)
        Me.GroupBox4.Controls.Add(Me.chkTacChiku)
        Me.GroupBox4.Controls.Add(Me.txtPrintDate)
        Me.GroupBox4.Controls.Add(Me.txtRyoushuDate)
        Me.GroupBox4.Controls.Add(Me.txtToubaKingaku)
        Me.GroupBox4.Controls.Add(Me.ckKeisho)
        Me.GroupBox4.Controls.Add(Me.txtRyoushuTitle)
        Me.GroupBox4.Controls.Add(Me.TextBox1)
        Me.GroupBox4.Location = New System.Drawing.Point(756, 382)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(236, 290)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(112, 112)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 40)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.Location = New System.Drawing.Point(128, 20)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(112, 112)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(128, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 40)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.Location = New System.Drawing.Point(248, 20)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(112, 112)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(248, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 40)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.Location = New System.Drawing.Point(368, 20)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(112, 112)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(368, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 40)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.Location = New System.Drawing.Point(488, 20)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(112, 112)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(488, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 40)
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.Location = New System.Drawing.Point(608, 20)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(112, 112)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(608, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 40)
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox7
        '
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.Location = New System.Drawing.Point(8, 180)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(112, 112)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 294)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 40)
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox8
        '
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.Location = New System.Drawing.Point(128, 180)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(112, 112)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(128, 294)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 40)
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox9
        '
        Me.PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.Location = New System.Drawing.Point(248, 180)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(112, 112)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(248, 294)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 40)
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox10
        '
        Me.PictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.Location = New System.Drawing.Point(368, 180)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(112, 112)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(368, 294)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 40)
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox11
        '
        Me.PictureBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.Location = New System.Drawing.Point(488, 180)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(112, 112)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(488, 294)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 40)
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox12
        '
        Me.PictureBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.Location = New System.Drawing.Point(608, 180)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(112, 112)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(608, 294)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 40)
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox13
        '
        Me.PictureBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox13.Location = New System.Drawing.Point(8, 340)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(112, 112)
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 454)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 40)
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox14
        '
        Me.PictureBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox14.Location = New System.Drawing.Point(128, 340)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(112, 112)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(128, 454)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(112, 40)
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox15
        '
        Me.PictureBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox15.Location = New System.Drawing.Point(248, 340)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(112, 112)
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(248, 454)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(112, 40)
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox16
        '
        Me.PictureBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox16.Location = New System.Drawing.Point(368, 340)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(112, 112)
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(368, 454)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(112, 40)
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox17
        '
        Me.PictureBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox17.Location = New System.Drawing.Point(488, 340)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(112, 112)
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(488, 454)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 40)
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox18
        '
        Me.PictureBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox18.Location = New System.Drawing.Point(608, 340)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(112, 112)
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(608, 454)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 40)
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox19
        '
        Me.PictureBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox19.Location = New System.Drawing.Point(8, 500)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(112, 112)
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 614)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(112, 40)
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox20
        '
        Me.PictureBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox20.Location = New System.Drawing.Point(128, 500)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(112, 112)
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(128, 614)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 40)
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox21
        '
        Me.PictureBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox21.Location = New System.Drawing.Point(248, 500)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(112, 112)
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(248, 614)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(112, 40)
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox22
        '
        Me.PictureBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox22.Location = New System.Drawing.Point(368, 500)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(112, 112)
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(368, 614)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(112, 40)
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox23
        '
        Me.PictureBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox23.Location = New System.Drawing.Point(488, 500)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(112, 112)
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(488, 614)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(112, 40)
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox24
        '
        Me.PictureBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox24.Location = New System.Drawing.Point(608, 500)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(112, 112)
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(608, 614)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(112, 40)
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(8, 20)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(220, 22)
        Me.txtDate.TabIndex = 3
        '
        'txtKingaku1
        '
        Me.txtKingaku1.Location = New System.Drawing.Point(8, 46)
        Me.txtKingaku1.Name = "txtKingaku1"
        Me.txtKingaku1.Size = New System.Drawing.Size(220, 22)
        Me.txtKingaku1.TabIndex = 4
        '
        'txtKingaku2
        '
        Me.txtKingaku2.Location = New System.Drawing.Point(8, 72)
        Me.txtKingaku2.Name = "txtKingaku2"
        Me.txtKingaku2.Size = New System.Drawing.Size(220, 22)
        Me.txtKingaku2.TabIndex = 5
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(8, 98)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(220, 22)
        Me.txtName.TabIndex = 6
        '
        'chkChiku
        '
        Me.chkChiku.Location = New System.Drawing.Point(8, 124)
        Me.chkChiku.Name = "chkChiku"
        Me.chkChiku.Size = New System.Drawing.Size(220, 22)
        Me.chkChiku.TabIndex = 7
        Me.chkChiku.Text = "地区"
        '
        'txtUchiwake1
        '
        Me.txtUchiwake1.Location = New System.Drawing.Point(8, 150)
        Me.txtUchiwake1.Name = "txtUchiwake1"
        Me.txtUchiwake1.Size = New System.Drawing.Size(220, 22)
        Me.txtUchiwake1.TabIndex = 8
        '
        'txtUchiwake2
        '
        Me.txtUchiwake2.Location = New System.Drawing.Point(8, 176)
        Me.txtUchiwake2.Name = "txtUchiwake2"
        Me.txtUchiwake2.Size = New System.Drawing.Size(220, 22)
        Me.txtUchiwake2.TabIndex = 9
        '
        'txtUchiwake3
        '
        Me.txtUchiwake3.Location = New System.Drawing.Point(8, 202)
        Me.txtUchiwake3.Name = "txtUchiwake3"
        Me.txtUchiwake3.Size = New System.Drawing.Size(220, 22)
        Me.txtUchiwake3.TabIndex = 10
        '
        'txtUchiwake4
        '
        Me.txtUchiwake4.Location = New System.Drawing.Point(8, 228)
        Me.txtUchiwake4.Name = "txtUchiwake4"
        Me.txtUchiwake4.Size = New System.Drawing.Size(220, 22)
        Me.txtUchiwake4.TabIndex = 11
        '
        'txtUchiwake5
        '
        Me.txtUchiwake5.Location = New System.Drawing.Point(8, 254)
        Me.txtUchiwake5.Name = "txtUchiwake5"
        Me.txtUchiwake5.Size = New System.Drawing.Size(220, 22)
        Me.txtUchiwake5.TabIndex = 12
        '
        'txtUchiwake6
        '
        Me.txtUchiwake6.Location = New System.Drawing.Point(8, 280)
        Me.txtUchiwake6.Name = "txtUchiwake6"
        Me.txtUchiwake6.Size = New System.Drawing.Size(220, 22)
        Me.txtUchiwake6.TabIndex = 13
        '
        'txtYakushoku
        '
        Me.txtYakushoku.Location = New System.Drawing.Point(8, 306)
        Me.txtYakushoku.Name = "txtYakushoku"
        Me.txtYakushoku.Size = New System.Drawing.Size(220, 22)
        Me.txtYakushoku.TabIndex = 14
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(8, 332)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(220, 26)
        Me.Button7.TabIndex = 15
        Me.Button7.Text = "領収書印刷"
        '
        'chkTacHouseNo
        '
        Me.chkTacHouseNo.Location = New System.Drawing.Point(8, 20)
        Me.chkTacHouseNo.Name = "chkTacHouseNo"
        Me.chkTacHouseNo.Size = New System.Drawing.Size(220, 22)
        Me.chkTacHouseNo.TabIndex = 16
        '
        'chkTacChiku
        '
        Me.chkTacChiku.Location = New System.Drawing.Point(8, 46)
        Me.chkTacChiku.Name = "chkTacChiku"
        Me.chkTacChiku.Size = New System.Drawing.Size(220, 22)
        Me.chkTacChiku.TabIndex = 17
        '
        'txtPrintDate
        '
        Me.txtPrintDate.Location = New System.Drawing.Point(8, 72)
        Me.txtPrintDate.Name = "txtPrintDate"
        Me.txtPrintDate.Size = New System.Drawing.Size(220, 22)
        Me.txtPrintDate.TabIndex = 18
        '
        'txtRyoushuDate
        '
        Me.txtRyoushuDate.Location = New System.Drawing.Point(8, 98)
        Me.txtRyoushuDate.Name = "txtRyoushuDate"
        Me.txtRyoushuDate.Size = New System.Drawing.Size(220, 22)
        Me.txtRyoushuDate.TabIndex = 19
        '
        'txtToubaKingaku
        '
        Me.txtToubaKingaku.Location = New System.Drawing.Point(8, 124)
        Me.txtToubaKingaku.Name = "txtToubaKingaku"
        Me.txtToubaKingaku.Size = New System.Drawing.Size(220, 22)
        Me.txtToubaKingaku.TabIndex = 20
        '
        'ckKeisho
        '
        Me.ckKeisho.Location = New System.Drawing.Point(8, 150)
        Me.ckKeisho.Name = "ckKeisho"
        Me.ckKeisho.Size = New System.Drawing.Size(220, 22)
        Me.ckKeisho.TabIndex = 21
        Me.ckKeisho.Text = "敬称"
        '
        'txtRyoushuTitle
        '
        Me.txtRyoushuTitle.Location = New System.Drawing.Point(8, 176)
        Me.txtRyoushuTitle.Name = "txtRyoushuTitle"
        Me.txtRyoushuTitle.Size = New System.Drawing.Size(220, 22)
        Me.txtRyoushuTitle.TabIndex = 22
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 202)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(220, 22)
        Me.TextBox1.TabIndex = 23
        '
        'frmPrintSelect
        '
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmPrintSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "印刷選択"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
