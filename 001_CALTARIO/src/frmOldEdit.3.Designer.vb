Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOldEdit))
        'Label50
        '
        Me.Label50.TabIndex = 77
        Me.Label50.Text = "生まれた年がわかっていたら入力して↑のボタンをクリックしてください。"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHumei
        '
        Me.btnHumei.Location = New System.Drawing.Point(80, 305)
        Me.btnHumei.Name = "btnHumei"
        Me.btnHumei.Size = New System.Drawing.Size(56, 24)
        Me.btnHumei.TabIndex = 107
        Me.btnHumei.Text = "不明"
        '
        'btnBikou2
        '
        Me.btnBikou2.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou2.Location = New System.Drawing.Point(584, 480)
        Me.btnBikou2.Name = "btnBikou2"
        Me.btnBikou2.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou2.TabIndex = 35
        Me.btnBikou2.Text = "呼出"
        '
        'btnBikou1
        '
        Me.btnBikou1.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou1.Location = New System.Drawing.Point(584, 432)
        Me.btnBikou1.Name = "btnBikou1"
        Me.btnBikou1.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou1.TabIndex = 34
        Me.btnBikou1.Text = "呼出"
        '
        'btnTousai
        '
        Me.btnTousai.Location = New System.Drawing.Point(80, 329)
        Me.btnTousai.Name = "btnTousai"
        Me.btnTousai.Size = New System.Drawing.Size(56, 24)
        Me.btnTousai.TabIndex = 108
        Me.btnTousai.Text = "当才"
        '
        'txtBelieverNameKana
        '
        Me.txtBelieverNameKana.BackColor = System.Drawing.Color.White
        Me.txtBelieverNameKana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtBelieverNameKana.ForeColor = System.Drawing.Color.Black
        Me.txtBelieverNameKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtBelieverNameKana.Location = New System.Drawing.Point(408, 216)
        Me.txtBelieverNameKana.Name = "txtBelieverNameKana"
        Me.txtBelieverNameKana.Size = New System.Drawing.Size(136, 23)
        Me.txtBelieverNameKana.TabIndex = 14
        Me.txtBelieverNameKana.Text = ""
        '
        'btnSetaiEdit
        '
        Me.btnSetaiEdit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btnSetaiEdit.Location = New System.Drawing.Point(88, 144)
        Me.btnSetaiEdit.Name = "btnSetaiEdit"
        Me.btnSetaiEdit.Size = New System.Drawing.Size(48, 24)
        Me.btnSetaiEdit.TabIndex = 105
        Me.btnSetaiEdit.Text = "編集"
        '
        'btnRegist
        '
        Me.btnRegist.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnRegist.Location = New System.Drawing.Point(160, 560)
        Me.btnRegist.Name = "btnRegist"
        Me.btnRegist.Size = New System.Drawing.Size(152, 40)
        Me.btnRegist.TabIndex = 26
        '
        'lblYear1
        '
        Me.lblYear1.Location = New System.Drawing.Point(48, 696)
        Me.lblYear1.Name = "lblYear1"
        Me.lblYear1.Size = New System.Drawing.Size(56, 16)
        Me.lblYear1.TabIndex = 89
        Me.lblYear1.Text = "lblYear1"
        Me.lblYear1.Visible = False
        '
        'lblYear3
        '
        Me.lblYear3.Location = New System.Drawing.Point(96, 696)
        Me.lblYear3.Name = "lblYear3"
        Me.lblYear3.Size = New System.Drawing.Size(56, 16)
        Me.lblYear3.TabIndex = 90
        Me.lblYear3.Text = "lblYear3"
        Me.lblYear3.Visible = False
        '
        'lblYear7
        '
        Me.lblYear7.Location = New System.Drawing.Point(144, 696)
        Me.lblYear7.Name = "lblYear7"
        Me.lblYear7.Size = New System.Drawing.Size(56, 16)
        Me.lblYear7.TabIndex = 91
        Me.lblYear7.Text = "lblYear7"
        Me.lblYear7.Visible = False
        '
        'lblYear13
        '
        Me.lblYear13.Location = New System.Drawing.Point(192, 696)
        Me.lblYear13.Name = "lblYear13"
        Me.lblYear13.Size = New System.Drawing.Size(56, 16)
        Me.lblYear13.TabIndex = 92
        Me.lblYear13.Text = "lblYear13"
        Me.lblYear13.Visible = False
        '
        'lblYear17
        '
        Me.lblYear17.Location = New System.Drawing.Point(240, 696)
        Me.lblYear17.Name = "lblYear17"
        Me.lblYear17.Size = New System.Drawing.Size(56, 16)
        Me.lblYear17.TabIndex = 93
        Me.lblYear17.Text = "lblYear17"
        Me.lblYear17.Visible = False
        '
        'lblYear21
        '
        Me.lblYear21.Location = New System.Drawing.Point(288, 696)
        Me.lblYear21.Name = "lblYear21"
        Me.lblYear21.Size = New System.Drawing.Size(56, 16)
        Me.lblYear21.TabIndex = 94
        Me.lblYear21.Text = "lblYear21"
        Me.lblYear21.Visible = False
        '
        'lblYear23
        '
        Me.lblYear23.Location = New System.Drawing.Point(336, 696)
        Me.lblYear23.Name = "lblYear23"
        Me.lblYear23.Size = New System.Drawing.Size(56, 16)
        Me.lblYear23.TabIndex = 95
        Me.lblYear23.Text = "lblYear23"
        Me.lblYear23.Visible = False
        '
        'lblYear25
        '
        Me.lblYear25.Location = New System.Drawing.Point(384, 696)
        Me.lblYear25.Name = "lblYear25"
        Me.lblYear25.Size = New System.Drawing.Size(56, 16)
        Me.lblYear25.TabIndex = 96
        Me.lblYear25.Text = "lblYear25"
        Me.lblYear25.Visible = False
        '
        'lblYear27
        '
        Me.lblYear27.Location = New System.Drawing.Point(432, 696)
        Me.lblYear27.Name = "lblYear27"
        Me.lblYear27.Size = New System.Drawing.Size(56, 16)
        Me.lblYear27.TabIndex = 97
        Me.lblYear27.Text = "lblYear27"
        Me.lblYear27.Visible = False
        '
        'lblYear31
        '
        Me.lblYear31.Location = New System.Drawing.Point(480, 696)
        Me.lblYear31.Name = "lblYear31"
        Me.lblYear31.Size = New System.Drawing.Size(56, 16)
        Me.lblYear31.TabIndex = 98
        Me.lblYear31.Text = "lblYear31"
        Me.lblYear31.Visible = False
        '
        'lblYear33
        '
        Me.lblYear33.Location = New System.Drawing.Point(528, 696)
        Me.lblYear33.Name = "lblYear33"
        Me.lblYear33.Size = New System.Drawing.Size(56, 16)
        Me.lblYear33.TabIndex = 99
        Me.lblYear33.Text = "lblYear33"
        Me.lblYear33.Visible = False
        '
        'lblYear37
        '
        Me.lblYear37.Location = New System.Drawing.Point(576, 696)
        Me.lblYear37.Name = "lblYear37"
        Me.lblYear37.Size = New System.Drawing.Size(56, 16)
        Me.lblYear37.TabIndex = 100
        Me.lblYear37.Text = "lblYear37"
        Me.lblYear37.Visible = False
        '
        'lblYear40
        '
        Me.lblYear40.Location = New System.Drawing.Point(48, 712)
        Me.lblYear40.Name = "lblYear40"
        Me.lblYear40.Size = New System.Drawing.Size(56, 16)
        Me.lblYear40.TabIndex = 101
        Me.lblYear40.Text = "lblYear40"
        Me.lblYear40.Visible = False
        '
        'lblYear43
        '
        Me.lblYear43.Location = New System.Drawing.Point(96, 712)
        Me.lblYear43.Name = "lblYear43"
        Me.lblYear43.Size = New System.Drawing.Size(56, 16)
        Me.lblYear43.TabIndex = 102
        Me.lblYear43.Text = "lblYear43"
        Me.lblYear43.Visible = False
        '
        'lblYear47
        '
        Me.lblYear47.Location = New System.Drawing.Point(144, 712)
        Me.lblYear47.Name = "lblYear47"
        Me.lblYear47.Size = New System.Drawing.Size(56, 16)
        Me.lblYear47.TabIndex = 103
        Me.lblYear47.Text = "lblYear47"
        Me.lblYear47.Visible = False
        '
        'lblYear49
        '
        Me.lblYear49.Location = New System.Drawing.Point(192, 712)
        Me.lblYear49.Name = "lblYear49"
        Me.lblYear49.Size = New System.Drawing.Size(56, 16)
        Me.lblYear49.TabIndex = 104
        Me.lblYear49.Text = "lblYear49"
        Me.lblYear49.Visible = False
        '
        'lblYear50
        '
        Me.lblYear50.Location = New System.Drawing.Point(240, 712)
        Me.lblYear50.Name = "lblYear50"
        Me.lblYear50.Size = New System.Drawing.Size(56, 16)
        Me.lblYear50.TabIndex = 105
        Me.lblYear50.Text = "lblYear50"
        Me.lblYear50.Visible = False
        '
        'lblYear55
        '
        Me.lblYear55.Location = New System.Drawing.Point(288, 712)
        Me.lblYear55.Name = "lblYear55"
        Me.lblYear55.Size = New System.Drawing.Size(56, 16)
        Me.lblYear55.TabIndex = 106
        Me.lblYear55.Text = "lblYear55"
        Me.lblYear55.Visible = False
        '
        'lblYear60
        '
        Me.lblYear60.Location = New System.Drawing.Point(336, 712)
        Me.lblYear60.Name = "lblYear60"
        Me.lblYear60.Size = New System.Drawing.Size(56, 16)
        Me.lblYear60.TabIndex = 107
        Me.lblYear60.Text = "lblYear60"
        Me.lblYear60.Visible = False
        '
        'btnBikou3
        '
        Me.btnBikou3.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou3.Location = New System.Drawing.Point(584, 528)
        Me.btnBikou3.Name = "btnBikou3"
        Me.btnBikou3.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou3.TabIndex = 36
        Me.btnBikou3.Text = "呼出"
        '
        'txtMemo3
        '
        Me.txtMemo3.BackColor = System.Drawing.Color.White
        Me.txtMemo3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo3.ForeColor = System.Drawing.Color.Black
        Me.txtMemo3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMemo3.Location = New System.Drawing.Point(136, 504)
        Me.txtMemo3.Multiline = True
        Me.txtMemo3.Name = "txtMemo3"
        Me.txtMemo3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo3.Size = New System.Drawing.Size(448, 48)
        Me.txtMemo3.TabIndex = 25
        Me.txtMemo3.Text = ""
        '
        'Label31
        '
        Me.Label31.Image = CType(resources.GetObject("Label31.Image"), System.Drawing.Image)
        Me.Label31.Location = New System.Drawing.Point(488, 240)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(48, 24)
        Me.Label31.TabIndex = 118
        '
        'Label12
        '
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.Location = New System.Drawing.Point(288, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 24)
        Me.Label12.TabIndex = 22
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(208, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 16)
        Me.Label15.TabIndex = 126
        Me.Label15.Text = "スケジュールに転記"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB10
        '
        Me.CB10.Location = New System.Drawing.Point(280, 24)
        Me.CB10.Name = "CB10"
        Me.CB10.Size = New System.Drawing.Size(16, 16)
        Me.CB10.TabIndex = 46
        '
        'ckPostFg
        '
        Me.ckPostFg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckPostFg.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckPostFg.Location = New System.Drawing.Point(16, 357)
        Me.ckPostFg.Name = "ckPostFg"
        Me.ckPostFg.Size = New System.Drawing.Size(176, 24)
        Me.ckPostFg.TabIndex = 21
        Me.ckPostFg.Text = "年忌等の案内をしない"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.CB10)
        Me.GroupBox3.Controls.Add(Me.lblShoutuki)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 320)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(312, 44)
        Me.GroupBox3.TabIndex = 107
        Me.GroupBox3.TabStop = False
        '
        'lblShoutuki
        '
        Me.lblShoutuki.BackColor = System.Drawing.Color.ForestGreen
        Me.lblShoutuki.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShoutuki.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShoutuki.ForeColor = System.Drawing.Color.White
        Me.lblShoutuki.Location = New System.Drawing.Point(8, 12)
        Me.lblShoutuki.Name = "lblShoutuki"
        Me.lblShoutuki.Size = New System.Drawing.Size(200, 25)
        Me.lblShoutuki.TabIndex = 335
        Me.lblShoutuki.Text = "祥月命日"
        Me.lblShoutuki.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTanzaku
        '
        Me.btnTanzaku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnTanzaku.Location = New System.Drawing.Point(536, 312)
        Me.btnTanzaku.Name = "btnTanzaku"
        Me.btnTanzaku.Size = New System.Drawing.Size(88, 40)
        Me.btnTanzaku.TabIndex = 32
        Me.btnTanzaku.Text = "短冊位牌　　用紙印刷"
        '
        'lblAcreCD
        '
        Me.lblAcreCD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAcreCD.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAcreCD.Location = New System.Drawing.Point(424, 56)
        Me.lblAcreCD.Name = "lblAcreCD"
        Me.lblAcreCD.Size = New System.Drawing.Size(64, 16)
        Me.lblAcreCD.TabIndex = 131
        Me.lblAcreCD.Text = "AcreCD"
        Me.lblAcreCD.Visible = False
        '
        'btnDelMeinichi
        '
        Me.btnDelMeinichi.Font = New System.Drawing.Font("MS UI Gothic", 8.25!)
        Me.btnDelMeinichi.Location = New System.Drawing.Point(80, 88)
        Me.btnDelMeinichi.Name = "btnDelMeinichi"
        Me.btnDelMeinichi.Size = New System.Drawing.Size(57, 24)
        Me.btnDelMeinichi.TabIndex = 101
        Me.btnDelMeinichi.Text = "命日削除"
        '
        'lblYear61
        '
        Me.lblYear61.Location = New System.Drawing.Point(384, 712)
        Me.lblYear61.Name = "lblYear61"
        Me.lblYear61.Size = New System.Drawing.Size(56, 16)
        Me.lblYear61.TabIndex = 133
        Me.lblYear61.Text = "lblYear61"
        Me.lblYear61.Visible = False
        '
        'lblYear66
        '
        Me.lblYear66.Location = New System.Drawing.Point(432, 712)
        Me.lblYear66.Name = "lblYear66"
        Me.lblYear66.Size = New System.Drawing.Size(56, 16)
        Me.lblYear66.TabIndex = 134
        Me.lblYear66.Text = "lblYear66"
        Me.lblYear66.Visible = False
        '
        'lblYear70
        '
        Me.lblYear70.Location = New System.Drawing.Point(480, 712)
        Me.lblYear70.Name = "lblYear70"
        Me.lblYear70.Size = New System.Drawing.Size(56, 16)
        Me.lblYear70.TabIndex = 135
        Me.lblYear70.Text = "lblYear70"
        Me.lblYear70.Visible = False
        '
        'lblGenzaiID
        '
        Me.lblGenzaiID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGenzaiID.Location = New System.Drawing.Point(424, 32)
        Me.lblGenzaiID.Name = "lblGenzaiID"
        Me.lblGenzaiID.Size = New System.Drawing.Size(16, 23)
        Me.lblGenzaiID.TabIndex = 136
        Me.lblGenzaiID.Visible = False
        '
        'lblBirthday
        '
        Me.lblBirthday.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBirthday.Location = New System.Drawing.Point(472, 32)
        Me.lblBirthday.Name = "lblBirthday"
        Me.lblBirthday.Size = New System.Drawing.Size(16, 23)
        Me.lblBirthday.TabIndex = 137
        Me.lblBirthday.Visible = False
        '
        'txtTeraShubetu
        '
        Me.txtTeraShubetu.BackColor = System.Drawing.Color.White
        Me.txtTeraShubetu.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTeraShubetu.ForeColor = System.Drawing.Color.Black
        Me.txtTeraShubetu.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTeraShubetu.Location = New System.Drawing.Point(136, 248)
        Me.txtTeraShubetu.Name = "txtTeraShubetu"
        Me.txtTeraShubetu.Size = New System.Drawing.Size(128, 23)
        Me.txtTeraShubetu.TabIndex = 16
        Me.txtTeraShubetu.Text = ""
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Right
        Me.TabControl1.Location = New System.Drawing.Point(626, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(344, 615)
        Me.TabControl1.TabIndex = 37
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel_BronzeStatue)
        Me.TabPage1.Controls.Add(Me.lblChuuinYear10)
        Me.TabPage1.Controls.Add(Me.txtDay10)
        Me.TabPage1.Controls.Add(Me.CB11)
        Me.TabPage1.Controls.Add(Me.txtWeek10)
        Me.TabPage1.Controls.Add(Me.lblDayName10)
        Me.TabPage1.Controls.Add(Me.lblChuuinYear4)
        Me.TabPage1.Controls.Add(Me.lblChuuinYear2)
        Me.TabPage1.Controls.Add(Me.lblChuuinYear9)
        Me.TabPage1.Controls.Add(Me.lblChuuinYear8)
        Me.TabPage1.Controls.Add(Me.lblChuuinYear7)
        Me.TabPage1.Controls.Add(Me.lblChuuinYear6)
        Me.TabPage1.Controls.Add(Me.lblChuuinYear5)
        Me.TabPage1.Controls.Add(Me.lblChuuinYear3)
        Me.TabPage1.Controls.Add(Me.lblChuuinYear1)
        Me.TabPage1.Controls.Add(Me.txtDay9)
        Me.TabPage1.Controls.Add(Me.CB8)
        Me.TabPage1.Controls.Add(Me.txtWeek8)
        Me.TabPage1.Controls.Add(Me.txtDay8)
        Me.TabPage1.Controls.Add(Me.CB5)
        Me.TabPage1.Controls.Add(Me.txtWeek5)
        Me.TabPage1.Controls.Add(Me.txtDay5)
        Me.TabPage1.Controls.Add(Me.CB7)
        Me.TabPage1.Controls.Add(Me.txtWeek7)
        Me.TabPage1.Controls.Add(Me.txtDay7)
        Me.TabPage1.Controls.Add(Me.CB6)
        Me.TabPage1.Controls.Add(Me.txtWeek6)
        Me.TabPage1.Controls.Add(Me.txtDay6)
        Me.TabPage1.Controls.Add(Me.CB4)
        Me.TabPage1.Controls.Add(Me.txtWeek4)
        Me.TabPage1.Controls.Add(Me.txtDay4)
        Me.TabPage1.Controls.Add(Me.CB3)
        Me.TabPage1.Controls.Add(Me.txtWeek3)
        Me.TabPage1.Controls.Add(Me.txtDay3)
        Me.TabPage1.Controls.Add(Me.CB2)
        Me.TabPage1.Controls.Add(Me.txtWeek2)
        Me.TabPage1.Controls.Add(Me.txtDay2)
        Me.TabPage1.Controls.Add(Me.CB1)
        Me.TabPage1.Controls.Add(Me.txtWeek1)
        Me.TabPage1.Controls.Add(Me.txtDay1)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.btnAllsche)
        Me.TabPage1.Controls.Add(Me.btnTaiya)
        Me.TabPage1.Controls.Add(Me.btnChuin)
        Me.TabPage1.Controls.Add(Me.CB9)
        Me.TabPage1.Controls.Add(Me.txtWeek9)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.lblDayName1)
        Me.TabPage1.Controls.Add(Me.lblDayName2)
        Me.TabPage1.Controls.Add(Me.lblDayName3)
        Me.TabPage1.Controls.Add(Me.lblDayName4)
        Me.TabPage1.Controls.Add(Me.lblDayName5)
        Me.TabPage1.Controls.Add(Me.lblDayName6)
        Me.TabPage1.Controls.Add(Me.lblDayName7)
        Me.TabPage1.Controls.Add(Me.lblDayName8)
        Me.TabPage1.Controls.Add(Me.lblDayName9)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(336, 590)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "中陰表"
        '
        'Panel_BronzeStatue
        '
        Me.Panel_BronzeStatue.Controls.Add(Me.btnPrint_BronzeStatue)
        Me.Panel_BronzeStatue.Controls.Add(Me.grboxIhai)
        Me.Panel_BronzeStatue.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_BronzeStatue.Location = New System.Drawing.Point(0, 374)
        Me.Panel_BronzeStatue.Name = "Panel_BronzeStatue"
        Me.Panel_BronzeStatue.Size = New System.Drawing.Size(336, 216)
        Me.Panel_BronzeStatue.TabIndex = 365
        Me.Panel_BronzeStatue.Visible = False
        '
        'btnPrint_BronzeStatue
        '
        Me.btnPrint_BronzeStatue.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnPrint_BronzeStatue.Location = New System.Drawing.Point(8, 168)
        Me.btnPrint_BronzeStatue.Name = "btnPrint_BronzeStatue"
        Me.btnPrint_BronzeStatue.Size = New System.Drawing.Size(320, 40)
        Me.btnPrint_BronzeStatue.TabIndex = 363
        Me.btnPrint_BronzeStatue.Text = "位牌プリンター印刷"
        '
        'grboxIhai
        '
        Me.grboxIhai.Controls.Add(Me.chkBonji9)
        Me.grboxIhai.Controls.Add(Me.chkBonji8)
        Me.grboxIhai.Controls.Add(Me.chkBonji7)
        Me.grboxIhai.Controls.Add(Me.chkBonji6)
        Me.grboxIhai.Controls.Add(Me.chkBonji5)
        Me.grboxIhai.Controls.Add(Me.chkBonji4)
        Me.grboxIhai.Controls.Add(Me.chkBonji3)
        Me.grboxIhai.Controls.Add(Me.chkBonji2)
        Me.grboxIhai.Controls.Add(Me.chkBonji1)
        Me.grboxIhai.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grboxIhai.Location = New System.Drawing.Point(8, 8)
        Me.grboxIhai.Name = "grboxIhai"
        Me.grboxIhai.Size = New System.Drawing.Size(320, 152)
        Me.grboxIhai.TabIndex = 364
        Me.grboxIhai.TabStop = False
        Me.grboxIhai.Text = "梵字選択"
        '
        'chkBonji9
        '
        Me.chkBonji9.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBonji9.Font = New System.Drawing.Font("ＣＫ梵字悉曇＆α", 21.75!)
        Me.chkBonji9.Location = New System.Drawing.Point(120, 104)
        Me.chkBonji9.Name = "chkBonji9"
        Me.chkBonji9.Size = New System.Drawing.Size(72, 40)
        Me.chkBonji9.TabIndex = 64
        Me.chkBonji9.Text = "お"
        '
        'chkBonji8
        '
        Me.chkBonji8.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBonji8.Checked = True
        Me.chkBonji8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBonji8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkBonji8.Location = New System.Drawing.Point(200, 112)
        Me.chkBonji8.Name = "chkBonji8"
        Me.chkBonji8.Size = New System.Drawing.Size(88, 24)
        Me.chkBonji8.TabIndex = 65
        Me.chkBonji8.Text = "印字しない"
        '
        'chkBonji7
        '
        Me.chkBonji7.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBonji7.Font = New System.Drawing.Font("ＣＫ梵字悉曇＆α", 21.75!)
        Me.chkBonji7.Location = New System.Drawing.Point(24, 104)
        Me.chkBonji7.Name = "chkBonji7"
        Me.chkBonji7.Size = New System.Drawing.Size(72, 40)
        Me.chkBonji7.TabIndex = 63
        Me.chkBonji7.Text = "Ｗ"
        '
        'chkBonji6
        '
        Me.chkBonji6.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBonji6.Font = New System.Drawing.Font("ＣＫ梵字悉曇＆α", 21.75!)
        Me.chkBonji6.Location = New System.Drawing.Point(216, 64)
        Me.chkBonji6.Name = "chkBonji6"
        Me.chkBonji6.Size = New System.Drawing.Size(72, 40)
        Me.chkBonji6.TabIndex = 62
        Me.chkBonji6.Text = "Ｅ"
        '
        'chkBonji5
        '
        Me.chkBonji5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBonji5.Font = New System.Drawing.Font("ＣＫ梵字悉曇＆α", 21.75!)
        Me.chkBonji5.Location = New System.Drawing.Point(120, 64)
        Me.chkBonji5.Name = "chkBonji5"
        Me.chkBonji5.Size = New System.Drawing.Size(72, 40)
        Me.chkBonji5.TabIndex = 61
        Me.chkBonji5.Text = "Ｂ"
        '
        'chkBonji4
        '
        Me.chkBonji4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBonji4.Font = New System.Drawing.Font("ＣＫ梵字悉曇＆α", 21.75!)
        Me.chkBonji4.Location = New System.Drawing.Point(24, 64)
        Me.chkBonji4.Name = "chkBonji4"
        Me.chkBonji4.Size = New System.Drawing.Size(72, 40)
        Me.chkBonji4.TabIndex = 60
        Me.chkBonji4.Text = "１"
        '
        'chkBonji3
        '
        Me.chkBonji3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBonji3.Font = New System.Drawing.Font("ＣＫ梵字悉曇＆α", 21.75!)
        Me.chkBonji3.Location = New System.Drawing.Point(216, 24)
        Me.chkBonji3.Name = "chkBonji3"
        Me.chkBonji3.Size = New System.Drawing.Size(72, 40)
        Me.chkBonji3.TabIndex = 59
        Me.chkBonji3.Text = "Ｈ"
        '
        'chkBonji2
        '
        Me.chkBonji2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBonji2.Font = New System.Drawing.Font("ＣＫ梵字悉曇＆α", 21.75!)
        Me.chkBonji2.Location = New System.Drawing.Point(120, 24)
        Me.chkBonji2.Name = "chkBonji2"
        Me.chkBonji2.Size = New System.Drawing.Size(72, 40)
        Me.chkBonji2.TabIndex = 58
        Me.chkBonji2.Text = "２"
        '
        'chkBonji1
        '
        Me.chkBonji1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBonji1.Font = New System.Drawing.Font("ＣＫ梵字悉曇＆α", 21.75!)
        Me.chkBonji1.Location = New System.Drawing.Point(24, 24)
        Me.chkBonji1.Name = "chkBonji1"
        Me.chkBonji1.Size = New System.Drawing.Size(72, 40)
        Me.chkBonji1.TabIndex = 57
        Me.chkBonji1.Text = "あ"
        '
        'lblChuuinYear10
        '
        Me.lblChuuinYear10.Location = New System.Drawing.Point(80, 560)
        Me.lblChuuinYear10.Name = "lblChuuinYear10"
        Me.lblChuuinYear10.Size = New System.Drawing.Size(56, 23)
        Me.lblChuuinYear10.TabIndex = 348
        Me.lblChuuinYear10.Visible = False
        '
        'txtDay10
        '
        Me.txtDay10.BackColor = System.Drawing.Color.White
        Me.txtDay10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDay10.ForeColor = System.Drawing.Color.Black
        Me.txtDay10.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtDay10.Location = New System.Drawing.Point(96, 256)
        Me.txtDay10.Name = "txtDay10"
        Me.txtDay10.Size = New System.Drawing.Size(136, 23)
        Me.txtDay10.TabIndex = 40
        Me.txtDay10.Text = ""
        '
        'CB11
        '
        Me.CB11.Location = New System.Drawing.Point(304, 264)
        Me.CB11.Name = "CB11"
        Me.CB11.Size = New System.Drawing.Size(16, 16)
        Me.CB11.TabIndex = 42
        '
        'txtWeek10
        '
        Me.txtWeek10.BackColor = System.Drawing.Color.White
        Me.txtWeek10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtWeek10.ForeColor = System.Drawing.Color.Black
        Me.txtWeek10.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtWeek10.Location = New System.Drawing.Point(232, 256)
        Me.txtWeek10.Name = "txtWeek10"
        Me.txtWeek10.Size = New System.Drawing.Size(64, 23)
        Me.txtWeek10.TabIndex = 41
        Me.txtWeek10.Text = ""
        '
        'lblDayName10
        '
        Me.lblDayName10.BackColor = System.Drawing.Color.ForestGreen
        Me.lblDayName10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDayName10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDayName10.ForeColor = System.Drawing.Color.White
        Me.lblDayName10.Location = New System.Drawing.Point(8, 256)
        Me.lblDayName10.Name = "lblDayName10"
        Me.lblDayName10.Size = New System.Drawing.Size(88, 25)
        Me.lblDayName10.TabIndex = 347
        Me.lblDayName10.Text = "八七日"
        Me.lblDayName10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblChuuinYear4
        '
        Me.lblChuuinYear4.Location = New System.Drawing.Point(208, 496)
        Me.lblChuuinYear4.Name = "lblChuuinYear4"
        Me.lblChuuinYear4.Size = New System.Drawing.Size(56, 23)
        Me.lblChuuinYear4.TabIndex = 343
        Me.lblChuuinYear4.Visible = False
        '
        'lblChuuinYear2
        '
        Me.lblChuuinYear2.Location = New System.Drawing.Point(80, 496)
        Me.lblChuuinYear2.Name = "lblChuuinYear2"
        Me.lblChuuinYear2.Size = New System.Drawing.Size(56, 23)
        Me.lblChuuinYear2.TabIndex = 342
        Me.lblChuuinYear2.Visible = False
        '
        'lblChuuinYear9
        '
        Me.lblChuuinYear9.Location = New System.Drawing.Point(16, 560)
        Me.lblChuuinYear9.Name = "lblChuuinYear9"
        Me.lblChuuinYear9.Size = New System.Drawing.Size(56, 23)
        Me.lblChuuinYear9.TabIndex = 341
        Me.lblChuuinYear9.Visible = False
        '
        'lblChuuinYear8
        '
        Me.lblChuuinYear8.Location = New System.Drawing.Point(208, 528)
        Me.lblChuuinYear8.Name = "lblChuuinYear8"
        Me.lblChuuinYear8.Size = New System.Drawing.Size(56, 23)
        Me.lblChuuinYear8.TabIndex = 340
        Me.lblChuuinYear8.Visible = False
        '
        'lblChuuinYear7
        '
        Me.lblChuuinYear7.Location = New System.Drawing.Point(144, 528)
        Me.lblChuuinYear7.Name = "lblChuuinYear7"
        Me.lblChuuinYear7.Size = New System.Drawing.Size(56, 23)
        Me.lblChuuinYear7.TabIndex = 339
        Me.lblChuuinYear7.Visible = False
        '
        'lblChuuinYear6
        '
        Me.lblChuuinYear6.Location = New System.Drawing.Point(80, 528)
        Me.lblChuuinYear6.Name = "lblChuuinYear6"
        Me.lblChuuinYear6.Size = New System.Drawing.Size(56, 23)
        Me.lblChuuinYear6.TabIndex = 338
        Me.lblChuuinYear6.Visible = False
        '
        'lblChuuinYear5
        '
        Me.lblChuuinYear5.Location = New System.Drawing.Point(16, 528)
        Me.lblChuuinYear5.Name = "lblChuuinYear5"
        Me.lblChuuinYear5.Size = New System.Drawing.Size(56, 23)
        Me.lblChuuinYear5.TabIndex = 337
        Me.lblChuuinYear5.Visible = False
        '
        'lblChuuinYear3
        '
        Me.lblChuuinYear3.Location = New System.Drawing.Point(144, 496)
        Me.lblChuuinYear3.Name = "lblChuuinYear3"
        Me.lblChuuinYear3.Size = New System.Drawing.Size(56, 23)
        Me.lblChuuinYear3.TabIndex = 336
        Me.lblChuuinYear3.Visible = False
        '
        'lblChuuinYear1
        '
        Me.lblChuuinYear1.Location = New System.Drawing.Point(16, 496)
        Me.lblChuuinYear1.Name = "lblChuuinYear1"
        Me.lblChuuinYear1.Size = New System.Drawing.Size(56, 23)
        Me.lblChuuinYear1.TabIndex = 335
        Me.lblChuuinYear1.Visible = False
        '
        'lblDayName1
        '
        Me.lblDayName1.BackColor = System.Drawing.Color.ForestGreen
        Me.lblDayName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDayName1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDayName1.ForeColor = System.Drawing.Color.White
        Me.lblDayName1.Location = New System.Drawing.Point(8, 64)
        Me.lblDayName1.Name = "lblDayName1"
        Me.lblDayName1.Size = New System.Drawing.Size(88, 25)
        Me.lblDayName1.TabIndex = 326
        Me.lblDayName1.Text = "初七日"
        Me.lblDayName1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDayName2
        '
        Me.lblDayName2.BackColor = System.Drawing.Color.ForestGreen
        Me.lblDayName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDayName2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDayName2.ForeColor = System.Drawing.Color.White
        Me.lblDayName2.Location = New System.Drawing.Point(8, 88)
        Me.lblDayName2.Name = "lblDayName2"
        Me.lblDayName2.Size = New System.Drawing.Size(88, 25)
        Me.lblDayName2.TabIndex = 327
        Me.lblDayName2.Text = "二七日"
        Me.lblDayName2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDayName3
        '
        Me.lblDayName3.BackColor = System.Drawing.Color.ForestGreen
        Me.lblDayName3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDayName3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDayName3.ForeColor = System.Drawing.Color.White
        Me.lblDayName3.Location = New System.Drawing.Point(8, 112)
        Me.lblDayName3.Name = "lblDayName3"
        Me.lblDayName3.Size = New System.Drawing.Size(88, 25)
        Me.lblDayName3.TabIndex = 328
        Me.lblDayName3.Text = "三七日"
        Me.lblDayName3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDayName4
        '
        Me.lblDayName4.BackColor = System.Drawing.Color.ForestGreen
        Me.lblDayName4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDayName4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDayName4.ForeColor = System.Drawing.Color.White
        Me.lblDayName4.Location = New System.Drawing.Point(8, 136)
        Me.lblDayName4.Name = "lblDayName4"
        Me.lblDayName4.Size = New System.Drawing.Size(88, 25)
        Me.lblDayName4.TabIndex = 329
        Me.lblDayName4.Text = "四七日"
        Me.lblDayName4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDayName5
        '
        Me.lblDayName5.BackColor = System.Drawing.Color.ForestGreen
        Me.lblDayName5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDayName5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDayName5.ForeColor = System.Drawing.Color.White
        Me.lblDayName5.Location = New System.Drawing.Point(8, 160)
        Me.lblDayName5.Name = "lblDayName5"
        Me.lblDayName5.Size = New System.Drawing.Size(88, 25)
        Me.lblDayName5.TabIndex = 330
        Me.lblDayName5.Text = "初月忌"
        Me.lblDayName5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDayName6
        '
        Me.lblDayName6.BackColor = System.Drawing.Color.ForestGreen
        Me.lblDayName6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDayName6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDayName6.ForeColor = System.Drawing.Color.White
    End Sub

End Class
