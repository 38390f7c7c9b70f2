Partial Public Class frmBelcho3
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナ で生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBelcho3))
        '
        'Label36
        '
        Me.Label36.TabIndex = 308
        Me.Label36.Text = "世帯主名"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.ForestGreen
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(8, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, 25)
        Me.Label20.TabIndex = 311
        Me.Label20.Text = "フリガナ"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.ForestGreen
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(8, 64)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 23)
        Me.Label21.TabIndex = 310
        Me.Label21.Text = "誕生日"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnFTenki3)
        Me.GroupBox6.Controls.Add(Me.btnRenmeiDel3)
        Me.GroupBox6.Controls.Add(Me.btnFTenki2)
        Me.GroupBox6.Controls.Add(Me.btnRenmeiDel2)
        Me.GroupBox6.Controls.Add(Me.btnFTenki1)
        Me.GroupBox6.Controls.Add(Me.btnRenmeiDel1)
        Me.GroupBox6.Controls.Add(Me.ckRHyouji2)
        Me.GroupBox6.Controls.Add(Me.ckRHyouji1)
        Me.GroupBox6.Controls.Add(Me.ckRHyouji3)
        Me.GroupBox6.Controls.Add(Me.txtRenmei3)
        Me.GroupBox6.Controls.Add(Me.txtRenmei2)
        Me.GroupBox6.Controls.Add(Me.txtRenmei1)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.GroupBox6.Location = New System.Drawing.Point(560, 16)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(304, 104)
        Me.GroupBox6.TabIndex = 121
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "連名(筆まめ出力用)"
        '
        'btnFTenki3
        '
        Me.btnFTenki3.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFTenki3.Location = New System.Drawing.Point(172, 72)
        Me.btnFTenki3.Name = "btnFTenki3"
        Me.btnFTenki3.Size = New System.Drawing.Size(66, 24)
        Me.btnFTenki3.TabIndex = 126
        Me.btnFTenki3.Text = "名字を転記"
        '
        'btnRenmeiDel3
        '
        Me.btnRenmeiDel3.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRenmeiDel3.Location = New System.Drawing.Point(239, 72)
        Me.btnRenmeiDel3.Name = "btnRenmeiDel3"
        Me.btnRenmeiDel3.Size = New System.Drawing.Size(57, 24)
        Me.btnRenmeiDel3.TabIndex = 125
        Me.btnRenmeiDel3.Text = "連名削除"
        '
        'btnFTenki2
        '
        Me.btnFTenki2.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFTenki2.Location = New System.Drawing.Point(172, 48)
        Me.btnFTenki2.Name = "btnFTenki2"
        Me.btnFTenki2.Size = New System.Drawing.Size(66, 24)
        Me.btnFTenki2.TabIndex = 124
        Me.btnFTenki2.Text = "名字を転記"
        '
        'btnRenmeiDel2
        '
        Me.btnRenmeiDel2.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRenmeiDel2.Location = New System.Drawing.Point(239, 48)
        Me.btnRenmeiDel2.Name = "btnRenmeiDel2"
        Me.btnRenmeiDel2.Size = New System.Drawing.Size(57, 24)
        Me.btnRenmeiDel2.TabIndex = 123
        Me.btnRenmeiDel2.Text = "連名削除"
        '
        'btnFTenki1
        '
        Me.btnFTenki1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFTenki1.Location = New System.Drawing.Point(172, 24)
        Me.btnFTenki1.Name = "btnFTenki1"
        Me.btnFTenki1.Size = New System.Drawing.Size(66, 24)
        Me.btnFTenki1.TabIndex = 92
        Me.btnFTenki1.Text = "名字を転記"
        '
        'btnRenmeiDel1
        '
        Me.btnRenmeiDel1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRenmeiDel1.Location = New System.Drawing.Point(239, 24)
        Me.btnRenmeiDel1.Name = "btnRenmeiDel1"
        Me.btnRenmeiDel1.Size = New System.Drawing.Size(57, 24)
        Me.btnRenmeiDel1.TabIndex = 91
        Me.btnRenmeiDel1.Text = "連名削除"
        '
        'ckRHyouji2
        '
        Me.ckRHyouji2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckRHyouji2.Location = New System.Drawing.Point(152, 48)
        Me.ckRHyouji2.Name = "ckRHyouji2"
        Me.ckRHyouji2.Size = New System.Drawing.Size(24, 24)
        Me.ckRHyouji2.TabIndex = 35
        '
        'ckRHyouji1
        '
        Me.ckRHyouji1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckRHyouji1.Location = New System.Drawing.Point(152, 24)
        Me.ckRHyouji1.Name = "ckRHyouji1"
        Me.ckRHyouji1.Size = New System.Drawing.Size(24, 24)
        Me.ckRHyouji1.TabIndex = 34
        '
        'ckRHyouji3
        '
        Me.ckRHyouji3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckRHyouji3.Location = New System.Drawing.Point(152, 72)
        Me.ckRHyouji3.Name = "ckRHyouji3"
        Me.ckRHyouji3.Size = New System.Drawing.Size(24, 24)
        Me.ckRHyouji3.TabIndex = 36
        '
        'txtRenmei3
        '
        Me.txtRenmei3.BackColor = System.Drawing.Color.White
        Me.txtRenmei3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRenmei3.ForeColor = System.Drawing.Color.Black
        Me.txtRenmei3.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtRenmei3.Location = New System.Drawing.Point(8, 72)
        Me.txtRenmei3.Name = "txtRenmei3"
        Me.txtRenmei3.Size = New System.Drawing.Size(136, 23)
        Me.txtRenmei3.TabIndex = 17
        Me.txtRenmei3.Text = ""
        '
        'txtRenmei2
        '
        Me.txtRenmei2.BackColor = System.Drawing.Color.White
        Me.txtRenmei2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRenmei2.ForeColor = System.Drawing.Color.Black
        Me.txtRenmei2.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtRenmei2.Location = New System.Drawing.Point(8, 48)
        Me.txtRenmei2.Name = "txtRenmei2"
        Me.txtRenmei2.Size = New System.Drawing.Size(136, 23)
        Me.txtRenmei2.TabIndex = 16
        Me.txtRenmei2.Text = ""
        '
        'txtRenmei1
        '
        Me.txtRenmei1.BackColor = System.Drawing.Color.White
        Me.txtRenmei1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRenmei1.ForeColor = System.Drawing.Color.Black
        Me.txtRenmei1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtRenmei1.Location = New System.Drawing.Point(8, 24)
        Me.txtRenmei1.Name = "txtRenmei1"
        Me.txtRenmei1.Size = New System.Drawing.Size(136, 23)
        Me.txtRenmei1.TabIndex = 15
        Me.txtRenmei1.Text = ""
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.Label35.Location = New System.Drawing.Point(144, 13)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(56, 16)
        Me.Label35.TabIndex = 122
        Me.Label35.Text = "印刷する"
        '
        'btnShubetu
        '
        Me.btnShubetu.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnShubetu.Location = New System.Drawing.Point(240, 96)
        Me.btnShubetu.Name = "btnShubetu"
        Me.btnShubetu.Size = New System.Drawing.Size(40, 24)
        Me.btnShubetu.TabIndex = 10
        Me.btnShubetu.Text = "呼出"
        '
        'btnChiku
        '
        Me.btnChiku.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnChiku.Location = New System.Drawing.Point(240, 120)
        Me.btnChiku.Name = "btnChiku"
        Me.btnChiku.Size = New System.Drawing.Size(40, 24)
        Me.btnChiku.TabIndex = 12
        Me.btnChiku.Text = "呼出"
        '
        'txtJyunjyo
        '
        Me.txtJyunjyo.BackColor = System.Drawing.Color.White
        Me.txtJyunjyo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJyunjyo.ForeColor = System.Drawing.Color.Black
        Me.txtJyunjyo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJyunjyo.Location = New System.Drawing.Point(112, 144)
        Me.txtJyunjyo.Name = "txtJyunjyo"
        Me.txtJyunjyo.Size = New System.Drawing.Size(128, 23)
        Me.txtJyunjyo.TabIndex = 13
        Me.txtJyunjyo.Text = ""
        Me.txtJyunjyo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAssortment
        '
        Me.txtAssortment.BackColor = System.Drawing.Color.White
        Me.txtAssortment.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAssortment.ForeColor = System.Drawing.Color.Black
        Me.txtAssortment.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAssortment.Location = New System.Drawing.Point(112, 96)
        Me.txtAssortment.Name = "txtAssortment"
        Me.txtAssortment.Size = New System.Drawing.Size(128, 23)
        Me.txtAssortment.TabIndex = 9
        Me.txtAssortment.Text = ""
        '
        'txtSectionName
        '
        Me.txtSectionName.BackColor = System.Drawing.Color.White
        Me.txtSectionName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSectionName.ForeColor = System.Drawing.Color.Black
        Me.txtSectionName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSectionName.Location = New System.Drawing.Point(112, 120)
        Me.txtSectionName.Name = "txtSectionName"
        Me.txtSectionName.Size = New System.Drawing.Size(128, 23)
        Me.txtSectionName.TabIndex = 11
        Me.txtSectionName.Text = ""
        '
        'lblSectionCD
        '
        Me.lblSectionCD.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSectionCD.Location = New System.Drawing.Point(776, 0)
        Me.lblSectionCD.Name = "lblSectionCD"
        Me.lblSectionCD.Size = New System.Drawing.Size(80, 16)
        Me.lblSectionCD.TabIndex = 44
        Me.lblSectionCD.Text = "SectionCD"
        Me.lblSectionCD.Visible = False
        '
        'lblGenzaiID
        '
        Me.lblGenzaiID.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGenzaiID.Location = New System.Drawing.Point(680, 0)
        Me.lblGenzaiID.Name = "lblGenzaiID"
        Me.lblGenzaiID.Size = New System.Drawing.Size(80, 16)
        Me.lblGenzaiID.TabIndex = 138
        Me.lblGenzaiID.Text = "GenzaiID"
        Me.lblGenzaiID.Visible = False
        '
        'lblMapRegist1
        '
        Me.lblMapRegist1.ForeColor = System.Drawing.Color.Blue
        Me.lblMapRegist1.Location = New System.Drawing.Point(488, 40)
        Me.lblMapRegist1.Name = "lblMapRegist1"
        Me.lblMapRegist1.Size = New System.Drawing.Size(48, 16)
        Me.lblMapRegist1.TabIndex = 339
        Me.lblMapRegist1.Text = "画像有"
        Me.lblMapRegist1.Visible = False
        '
        'txtRenmei4
        '
        Me.txtRenmei4.BackColor = System.Drawing.Color.White
        Me.txtRenmei4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRenmei4.ForeColor = System.Drawing.Color.Black
        Me.txtRenmei4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtRenmei4.Location = New System.Drawing.Point(352, 120)
        Me.txtRenmei4.Name = "txtRenmei4"
        Me.txtRenmei4.Size = New System.Drawing.Size(144, 23)
        Me.txtRenmei4.TabIndex = 18
        Me.txtRenmei4.Text = ""
        '
        'ckRHyouji4
        '
        Me.ckRHyouji4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckRHyouji4.Location = New System.Drawing.Point(848, 136)
        Me.ckRHyouji4.Name = "ckRHyouji4"
        Me.ckRHyouji4.Size = New System.Drawing.Size(24, 24)
        Me.ckRHyouji4.TabIndex = 37
        Me.ckRHyouji4.Visible = False
        '
        'btnMemo3
        '
        Me.btnMemo3.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMemo3.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMemo3.Location = New System.Drawing.Point(230, 0)
        Me.btnMemo3.Name = "btnMemo3"
        Me.btnMemo3.Size = New System.Drawing.Size(56, 24)
        Me.btnMemo3.TabIndex = 148
        Me.btnMemo3.Text = "呼出"
        '
        'btnMemo2
        '
        Me.btnMemo2.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMemo2.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMemo2.Location = New System.Drawing.Point(230, 0)
        Me.btnMemo2.Name = "btnMemo2"
        Me.btnMemo2.Size = New System.Drawing.Size(56, 24)
        Me.btnMemo2.TabIndex = 147
        Me.btnMemo2.Text = "呼出"
        '
        'btnDeleteAcre
        '
        Me.btnDeleteAcre.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDeleteAcre.Location = New System.Drawing.Point(88, 8)
        Me.btnDeleteAcre.Name = "btnDeleteAcre"
        Me.btnDeleteAcre.Size = New System.Drawing.Size(24, 24)
        Me.btnDeleteAcre.TabIndex = 137
        Me.btnDeleteAcre.Text = "消"
        '
        'btnBochi
        '
        Me.btnBochi.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBochi.Location = New System.Drawing.Point(296, 8)
        Me.btnBochi.Name = "btnBochi"
        Me.btnBochi.Size = New System.Drawing.Size(40, 24)
        Me.btnBochi.TabIndex = 47
        Me.btnBochi.Text = "呼出"
        '
        'txtTeraShubetu
        '
        Me.txtTeraShubetu.BackColor = System.Drawing.Color.White
        Me.txtTeraShubetu.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTeraShubetu.ForeColor = System.Drawing.Color.Black
        Me.txtTeraShubetu.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTeraShubetu.Location = New System.Drawing.Point(112, 270)
        Me.txtTeraShubetu.Name = "txtTeraShubetu"
        Me.txtTeraShubetu.Size = New System.Drawing.Size(128, 23)
        Me.txtTeraShubetu.TabIndex = 34
        Me.txtTeraShubetu.Text = ""
        '
        'txtAcreNo
        '
        Me.txtAcreNo.BackColor = System.Drawing.Color.White
        Me.txtAcreNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtAcreNo.ForeColor = System.Drawing.Color.Black
        Me.txtAcreNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtAcreNo.Location = New System.Drawing.Point(112, 112)
        Me.txtAcreNo.Name = "txtAcreNo"
        Me.txtAcreNo.Size = New System.Drawing.Size(128, 23)
        Me.txtAcreNo.TabIndex = 51
        Me.txtAcreNo.Text = ""
        '
        'txtAcreLine
        '
        Me.txtAcreLine.BackColor = System.Drawing.Color.White
        Me.txtAcreLine.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtAcreLine.ForeColor = System.Drawing.Color.Black
        Me.txtAcreLine.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAcreLine.Location = New System.Drawing.Point(112, 88)
        Me.txtAcreLine.Name = "txtAcreLine"
        Me.txtAcreLine.Size = New System.Drawing.Size(128, 23)
        Me.txtAcreLine.TabIndex = 50
        Me.txtAcreLine.Text = ""
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(8, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(504, 16)
        Me.Label25.TabIndex = 80
        Me.Label25.Text = "住所１　※住所から〒を検索する場合は住所欄に『都道府県～市町』まで入力して下さい。"
        '
        'txtFax
        '
        Me.txtFax.BackColor = System.Drawing.Color.White
        Me.txtFax.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFax.ForeColor = System.Drawing.Color.Black
        Me.txtFax.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFax.Location = New System.Drawing.Point(344, 96)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(128, 23)
        Me.txtFax.TabIndex = 25
        Me.txtFax.Text = ""
        '
        'Label34
        '
        Me.Label34.Image = CType(resources.GetObject("Label34.Image"), System.Drawing.Image)
        Me.Label34.Location = New System.Drawing.Point(240, 270)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(32, 24)
        Me.Label34.TabIndex = 120
        '
        'Label33
        '
        Me.Label33.Image = CType(resources.GetObject("Label33.Image"), System.Drawing.Image)
        Me.Label33.Location = New System.Drawing.Point(240, 64)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(32, 24)
        Me.Label33.TabIndex = 119
        '
        'Label32
        '
        Me.Label32.Image = CType(resources.GetObject("Label32.Image"), System.Drawing.Image)
        Me.Label32.Location = New System.Drawing.Point(384, 24)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(32, 24)
        Me.Label32.TabIndex = 118
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkKoumoku15)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku14)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku13)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku12)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku7)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku8)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku9)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku10)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku11)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku2)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku1)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku6)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku5)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku4)
        Me.GroupBox5.Controls.Add(Me.chkKoumoku3)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.GroupBox5.Location = New System.Drawing.Point(480, 62)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(368, 248)
        Me.GroupBox5.TabIndex = 52
        Me.GroupBox5.TabStop = False
        '
        'chkKoumoku15
        '
        Me.chkKoumoku15.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku15.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku15.Location = New System.Drawing.Point(192, 168)
        Me.chkKoumoku15.Name = "chkKoumoku15"
        Me.chkKoumoku15.Size = New System.Drawing.Size(168, 23)
        Me.chkKoumoku15.TabIndex = 118
        '
        'chkKoumoku14
        '
        Me.chkKoumoku14.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku14.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku14.Location = New System.Drawing.Point(192, 144)
        Me.chkKoumoku14.Name = "chkKoumoku14"
        Me.chkKoumoku14.Size = New System.Drawing.Size(168, 23)
        Me.chkKoumoku14.TabIndex = 117
        '
        'chkKoumoku13
        '
        Me.chkKoumoku13.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku13.Location = New System.Drawing.Point(192, 120)
        Me.chkKoumoku13.Name = "chkKoumoku13"
        Me.chkKoumoku13.Size = New System.Drawing.Size(168, 23)
        Me.chkKoumoku13.TabIndex = 116
        '
        'chkKoumoku12
        '
        Me.chkKoumoku12.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku12.Location = New System.Drawing.Point(192, 96)
        Me.chkKoumoku12.Name = "chkKoumoku12"
        Me.chkKoumoku12.Size = New System.Drawing.Size(168, 23)
        Me.chkKoumoku12.TabIndex = 115
        '
        'chkKoumoku7
        '
        Me.chkKoumoku7.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku7.Location = New System.Drawing.Point(16, 168)
        Me.chkKoumoku7.Name = "chkKoumoku7"
        Me.chkKoumoku7.Size = New System.Drawing.Size(168, 23)
        Me.chkKoumoku7.TabIndex = 102
        '
        'chkKoumoku8
        '
        Me.chkKoumoku8.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku8.Location = New System.Drawing.Point(16, 192)
        Me.chkKoumoku8.Name = "chkKoumoku8"
        Me.chkKoumoku8.Size = New System.Drawing.Size(168, 23)
        Me.chkKoumoku8.TabIndex = 103
        '
        'chkKoumoku9
        '
        Me.chkKoumoku9.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku9.Location = New System.Drawing.Point(184, 24)
        Me.chkKoumoku9.Name = "chkKoumoku9"
        Me.chkKoumoku9.Size = New System.Drawing.Size(176, 23)
        Me.chkKoumoku9.TabIndex = 104
        '
        'chkKoumoku10
        '
        Me.chkKoumoku10.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku10.Location = New System.Drawing.Point(184, 48)
        Me.chkKoumoku10.Name = "chkKoumoku10"
        Me.chkKoumoku10.Size = New System.Drawing.Size(176, 23)
        Me.chkKoumoku10.TabIndex = 105
        '
        'chkKoumoku11
        '
        Me.chkKoumoku11.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku11.Location = New System.Drawing.Point(192, 72)
        Me.chkKoumoku11.Name = "chkKoumoku11"
        Me.chkKoumoku11.Size = New System.Drawing.Size(168, 23)
        Me.chkKoumoku11.TabIndex = 106
        '
        'chkKoumoku2
        '
        Me.chkKoumoku2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku2.Location = New System.Drawing.Point(16, 48)
        Me.chkKoumoku2.Name = "chkKoumoku2"
        Me.chkKoumoku2.Size = New System.Drawing.Size(168, 23)
        Me.chkKoumoku2.TabIndex = 31
        '
        'chkKoumoku1
        '
        Me.chkKoumoku1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku1.Location = New System.Drawing.Point(16, 24)
        Me.chkKoumoku1.Name = "chkKoumoku1"
        Me.chkKoumoku1.Size = New System.Drawing.Size(168, 23)
        Me.chkKoumoku1.TabIndex = 30
        '
        'chkKoumoku6
        '
        Me.chkKoumoku6.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku6.Location = New System.Drawing.Point(16, 144)
        Me.chkKoumoku6.Name = "chkKoumoku6"
        Me.chkKoumoku6.Size = New System.Drawing.Size(168, 23)
        Me.chkKoumoku6.TabIndex = 35
        '
        'chkKoumoku5
        '
        Me.chkKoumoku5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku5.Location = New System.Drawing.Point(16, 120)
        Me.chkKoumoku5.Name = "chkKoumoku5"
        Me.chkKoumoku5.Size = New System.Drawing.Size(168, 23)
        Me.chkKoumoku5.TabIndex = 34
        '
        'chkKoumoku4
        '
        Me.chkKoumoku4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku4.Location = New System.Drawing.Point(16, 96)
        Me.chkKoumoku4.Name = "chkKoumoku4"
        Me.chkKoumoku4.Size = New System.Drawing.Size(168, 23)
        Me.chkKoumoku4.TabIndex = 33
        '
        'chkKoumoku3
        '
        Me.chkKoumoku3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKoumoku3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKoumoku3.Location = New System.Drawing.Point(16, 72)
        Me.chkKoumoku3.Name = "chkKoumoku3"
        Me.chkKoumoku3.Size = New System.Drawing.Size(168, 23)
        Me.chkKoumoku3.TabIndex = 32
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(16, 224)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(176, 16)
        Me.Label27.TabIndex = 114
        Me.Label27.Text = "項目名は[ユーザー設定]で登録"
        '
        'btnDeleteMap
        '
        Me.btnDeleteMap.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDeleteMap.Location = New System.Drawing.Point(784, 320)
        Me.btnDeleteMap.Name = "btnDeleteMap"
        Me.btnDeleteMap.Size = New System.Drawing.Size(72, 24)
        Me.btnDeleteMap.TabIndex = 47
        Me.btnDeleteMap.Text = "URL削除"
        '
        'btnDeleteSendMail
        '
        Me.btnDeleteSendMail.Location = New System.Drawing.Point(784, 344)
        Me.btnDeleteSendMail.Name = "btnDeleteSendMail"
        Me.btnDeleteSendMail.Size = New System.Drawing.Size(72, 24)
        Me.btnDeleteSendMail.TabIndex = 50
        Me.btnDeleteSendMail.Text = "メール削除"
        '
        'btnSendMail
        '
        Me.btnSendMail.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSendMail.Location = New System.Drawing.Point(696, 344)
        Me.btnSendMail.Name = "btnSendMail"
        Me.btnSendMail.Size = New System.Drawing.Size(88, 24)
        Me.btnSendMail.TabIndex = 49
        Me.btnSendMail.Text = "メール送信"
        '
        'txtMailAddress
        '
        Me.txtMailAddress.BackColor = System.Drawing.Color.White
        Me.txtMailAddress.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMailAddress.ForeColor = System.Drawing.Color.Black
        Me.txtMailAddress.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMailAddress.Location = New System.Drawing.Point(368, 344)
        Me.txtMailAddress.Name = "txtMailAddress"
        Me.txtMailAddress.Size = New System.Drawing.Size(327, 23)
        Me.txtMailAddress.TabIndex = 48
        Me.txtMailAddress.Text = ""
        '
        'btnMap
        '
        Me.btnMap.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMap.Location = New System.Drawing.Point(696, 320)
        Me.btnMap.Name = "btnMap"
        Me.btnMap.Size = New System.Drawing.Size(88, 24)
        Me.btnMap.TabIndex = 46
        Me.btnMap.Text = "ブラウザ起動"
        '
        'txtMapUrl
        '
        Me.txtMapUrl.BackColor = System.Drawing.Color.White
        Me.txtMapUrl.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMapUrl.ForeColor = System.Drawing.Color.Black
        Me.txtMapUrl.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMapUrl.Location = New System.Drawing.Point(368, 320)
        Me.txtMapUrl.Name = "txtMapUrl"
        Me.txtMapUrl.Size = New System.Drawing.Size(327, 23)
        Me.txtMapUrl.TabIndex = 45
        Me.txtMapUrl.Text = ""
        '
        'btnBikou3
        '
        Me.btnBikou3.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou3.Location = New System.Drawing.Point(350, 55)
        Me.btnBikou3.Name = "btnBikou3"
        Me.btnBikou3.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou3.TabIndex = 84
        Me.btnBikou3.Text = "呼出"
        '
        'btnBikou2
        '
        Me.btnBikou2.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou2.Location = New System.Drawing.Point(350, 31)
        Me.btnBikou2.Name = "btnBikou2"
        Me.btnBikou2.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou2.TabIndex = 83
        Me.btnBikou2.Text = "呼出"
        '
        'btnBikou1
        '
        Me.btnBikou1.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou1.Location = New System.Drawing.Point(350, 7)
        Me.btnBikou1.Name = "btnBikou1"
        Me.btnBikou1.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou1.TabIndex = 82
        Me.btnBikou1.Text = "呼出"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(440, 56)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 40)
        Me.Label26.TabIndex = 81
        Me.Label26.Text = "←推奨  15文字まで "
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtYakushoku3
        '
        Me.txtYakushoku3.BackColor = System.Drawing.Color.White
        Me.txtYakushoku3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYakushoku3.ForeColor = System.Drawing.Color.Black
        Me.txtYakushoku3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtYakushoku3.Location = New System.Drawing.Point(112, 350)
        Me.txtYakushoku3.Multiline = True
        Me.txtYakushoku3.Name = "txtYakushoku3"
        Me.txtYakushoku3.Size = New System.Drawing.Size(105, 24)
        Me.txtYakushoku3.TabIndex = 39
        Me.txtYakushoku3.Text = ""
        '
        'txtYakushoku2
        '
        Me.txtYakushoku2.BackColor = System.Drawing.Color.White
        Me.txtYakushoku2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYakushoku2.ForeColor = System.Drawing.Color.Black
        Me.txtYakushoku2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtYakushoku2.Location = New System.Drawing.Point(112, 326)
        Me.txtYakushoku2.Multiline = True
        Me.txtYakushoku2.Name = "txtYakushoku2"
        Me.txtYakushoku2.Size = New System.Drawing.Size(105, 24)
        Me.txtYakushoku2.TabIndex = 37
        Me.txtYakushoku2.Text = ""
        '
        'txtYakushoku1
        '
        Me.txtYakushoku1.BackColor = System.Drawing.Color.White
        Me.txtYakushoku1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYakushoku1.ForeColor = System.Drawing.Color.Black
        Me.txtYakushoku1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtYakushoku1.Location = New System.Drawing.Point(112, 302)
        Me.txtYakushoku1.Multiline = True
        Me.txtYakushoku1.Name = "txtYakushoku1"
        Me.txtYakushoku1.Size = New System.Drawing.Size(105, 24)
        Me.txtYakushoku1.TabIndex = 35
        Me.txtYakushoku1.Text = ""
        '
        'txtMemo3
        '
        Me.txtMemo3.BackColor = System.Drawing.Color.White
        Me.txtMemo3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMemo3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMemo3.ForeColor = System.Drawing.Color.Black
        Me.txtMemo3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMemo3.Location = New System.Drawing.Point(0, 24)
        Me.txtMemo3.Multiline = True
        Me.txtMemo3.Name = "txtMemo3"
        Me.txtMemo3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo3.Size = New System.Drawing.Size(286, 305)
        Me.txtMemo3.TabIndex = 83
        Me.txtMemo3.Text = ""
        '
        'txtBikou3
        '
        Me.txtBikou3.BackColor = System.Drawing.Color.White
        Me.txtBikou3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBikou3.ForeColor = System.Drawing.Color.Black
        Me.txtBikou3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBikou3.Location = New System.Drawing.Point(109, 54)
        Me.txtBikou3.Multiline = True
        Me.txtBikou3.Name = "txtBikou3"
        Me.txtBikou3.Size = New System.Drawing.Size(240, 24)
        Me.txtBikou3.TabIndex = 80
        Me.txtBikou3.Text = ""
        '
        'txtBikou2
        '
        Me.txtBikou2.BackColor = System.Drawing.Color.White
        Me.txtBikou2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBikou2.ForeColor = System.Drawing.Color.Black
        Me.txtBikou2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBikou2.Location = New System.Drawing.Point(109, 30)
        Me.txtBikou2.Multiline = True
        Me.txtBikou2.Name = "txtBikou2"
        Me.txtBikou2.Size = New System.Drawing.Size(240, 24)
        Me.txtBikou2.TabIndex = 79
        Me.txtBikou2.Text = ""
        '
        'txtBikou1
        '
        Me.txtBikou1.BackColor = System.Drawing.Color.White
        Me.txtBikou1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBikou1.ForeColor = System.Drawing.Color.Black
    End Sub

#End Region

End Class
