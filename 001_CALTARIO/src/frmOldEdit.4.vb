Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()

        Me.lblNName49.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName49.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName49.ForeColor = System.Drawing.Color.White
        Me.lblNName49.Location = New System.Drawing.Point(8, 340)
        Me.lblNName49.Name = "lblNName49"
        Me.lblNName49.Size = New System.Drawing.Size(96, 23)
        Me.lblNName49.TabIndex = 350
        Me.lblNName49.Text = "四十九回忌"
        Me.lblNName49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(285, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 24)
        Me.Label8.TabIndex = 356
        Me.Label8.Text = "法要済"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.TabPage3.Controls.Add(Me.dtCharnelDate)
        Me.TabPage3.Controls.Add(Me.txtPlat)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.lblMapRegist2)
        Me.TabPage3.Controls.Add(Me.btnDeleteEver)
        Me.TabPage3.Controls.Add(Me.lblEverID)
        Me.TabPage3.Controls.Add(Me.btnEidaiType)
        Me.TabPage3.Controls.Add(Me.lblKakoSuu3)
        Me.TabPage3.Controls.Add(Me.lblKakoSuu2)
        Me.TabPage3.Controls.Add(Me.lblKakoSuu1)
        Me.TabPage3.Controls.Add(Me.lblNoukotuDate)
        Me.TabPage3.Controls.Add(Me.lblNoukotu)
        Me.TabPage3.Controls.Add(Me.lblKakoMoji3)
        Me.TabPage3.Controls.Add(Me.lblKakoMoji2)
        Me.TabPage3.Controls.Add(Me.lblKakoMoji1)
        Me.TabPage3.Controls.Add(Me.lblEidai)
        Me.TabPage3.Controls.Add(Me.btnBikou6)
        Me.TabPage3.Controls.Add(Me.btnBikou5)
        Me.TabPage3.Controls.Add(Me.btnBikou4)
        Me.TabPage3.Controls.Add(Me.txtKakoSuu2)
        Me.TabPage3.Controls.Add(Me.txtKakoSuu1)
        Me.TabPage3.Controls.Add(Me.txtKakoMoji2)
        Me.TabPage3.Controls.Add(Me.txtKakoSuu3)
        Me.TabPage3.Controls.Add(Me.txtKakoMoji1)
        Me.TabPage3.Controls.Add(Me.txtKakoMoji3)
        Me.TabPage3.Controls.Add(Me.ckKakoKubun3)
        Me.TabPage3.Controls.Add(Me.ckKakoKubun2)
        Me.TabPage3.Controls.Add(Me.ckKakoKubun1)
        Me.TabPage3.Controls.Add(Me.txtAcreName)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.txtAcreLine)
        Me.TabPage3.Controls.Add(Me.txtAcreNo)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.txtCharnelSpace)
        Me.TabPage3.Controls.Add(Me.txtEver)
        Me.TabPage3.Controls.Add(Me.lblBochi)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.lblBuddhistNameReceiptDate)
        Me.TabPage3.Controls.Add(Me.dtBuddhistNameReceiptDate)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(336, 590)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "墓地その他"
        Me.dtCharnelDate.DisplayFormat = New GrapeCity.Win.Input.DateDisplayFormat("ggg e年MMM月d日", "", "")
        Me.dtCharnelDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtCharnelDate.Format = New GrapeCity.Win.Input.DateFormat("ggg e年MMM月d日", "", "")
        Me.dtCharnelDate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtCharnelDate.Location = New System.Drawing.Point(128, 120)
        Me.dtCharnelDate.Name = "dtCharnelDate"
        Me.dtCharnelDate.Size = New System.Drawing.Size(152, 23)
        Me.dtCharnelDate.TabIndex = 6
        Me.dtCharnelDate.Value = Nothing
        Me.txtPlat.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtPlat.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtPlat.Location = New System.Drawing.Point(152, 40)
        Me.txtPlat.Name = "txtPlat"
        Me.txtPlat.Size = New System.Drawing.Size(56, 23)
        Me.txtPlat.TabIndex = 2
        Me.txtPlat.Text = ""
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 8.25!)
        Me.Label10.Location = New System.Drawing.Point(128, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 16)
        Me.Label10.TabIndex = 343
        Me.Label10.Text = "区"
        Me.lblMapRegist2.ForeColor = System.Drawing.Color.Blue
        Me.lblMapRegist2.Location = New System.Drawing.Point(280, 0)
        Me.lblMapRegist2.Name = "lblMapRegist2"
        Me.lblMapRegist2.Size = New System.Drawing.Size(48, 16)
        Me.lblMapRegist2.TabIndex = 341
        Me.lblMapRegist2.Text = "画像有"
        Me.lblMapRegist2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMapRegist2.Visible = False
        Me.btnDeleteEver.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDeleteEver.Location = New System.Drawing.Point(104, 144)
        Me.btnDeleteEver.Name = "btnDeleteEver"
        Me.btnDeleteEver.Size = New System.Drawing.Size(24, 24)
        Me.btnDeleteEver.TabIndex = 21
        Me.btnDeleteEver.Text = "消"
        Me.lblEverID.Location = New System.Drawing.Point(280, 96)
        Me.lblEverID.Name = "lblEverID"
        Me.lblEverID.Size = New System.Drawing.Size(32, 23)
        Me.lblEverID.TabIndex = 327
        Me.lblEverID.Visible = False
        Me.btnEidaiType.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEidaiType.Location = New System.Drawing.Point(280, 144)
        Me.btnEidaiType.Name = "btnEidaiType"
        Me.btnEidaiType.Size = New System.Drawing.Size(40, 24)
        Me.btnEidaiType.TabIndex = 8
        Me.btnEidaiType.Text = "呼出"
        Me.lblKakoSuu3.BackColor = System.Drawing.Color.ForestGreen
        Me.lblKakoSuu3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKakoSuu3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKakoSuu3.ForeColor = System.Drawing.Color.White
        Me.lblKakoSuu3.Location = New System.Drawing.Point(8, 304)
        Me.lblKakoSuu3.Name = "lblKakoSuu3"
        Me.lblKakoSuu3.Size = New System.Drawing.Size(120, 23)
        Me.lblKakoSuu3.TabIndex = 321
        Me.lblKakoSuu3.Text = "数値3"
        Me.lblKakoSuu3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKakoSuu2.BackColor = System.Drawing.Color.ForestGreen
        Me.lblKakoSuu2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKakoSuu2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKakoSuu2.ForeColor = System.Drawing.Color.White
        Me.lblKakoSuu2.Location = New System.Drawing.Point(8, 280)
        Me.lblKakoSuu2.Name = "lblKakoSuu2"
        Me.lblKakoSuu2.Size = New System.Drawing.Size(120, 25)
        Me.lblKakoSuu2.TabIndex = 320
        Me.lblKakoSuu2.Text = "数値2"
        Me.lblKakoSuu2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKakoSuu1.BackColor = System.Drawing.Color.ForestGreen
        Me.lblKakoSuu1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKakoSuu1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKakoSuu1.ForeColor = System.Drawing.Color.White
        Me.lblKakoSuu1.Location = New System.Drawing.Point(8, 256)
        Me.lblKakoSuu1.Name = "lblKakoSuu1"
        Me.lblKakoSuu1.Size = New System.Drawing.Size(120, 25)
        Me.lblKakoSuu1.TabIndex = 319
        Me.lblKakoSuu1.Text = "数値1"
        Me.lblKakoSuu1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNoukotuDate.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNoukotuDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNoukotuDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNoukotuDate.ForeColor = System.Drawing.Color.White
        Me.lblNoukotuDate.Location = New System.Drawing.Point(8, 120)
        Me.lblNoukotuDate.Name = "lblNoukotuDate"
        Me.lblNoukotuDate.Size = New System.Drawing.Size(120, 25)
        Me.lblNoukotuDate.TabIndex = 318
        Me.lblNoukotuDate.Text = "納骨日"
        Me.lblNoukotuDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNoukotu.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNoukotu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNoukotu.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNoukotu.ForeColor = System.Drawing.Color.White
        Me.lblNoukotu.Location = New System.Drawing.Point(8, 96)
        Me.lblNoukotu.Name = "lblNoukotu"
        Me.lblNoukotu.Size = New System.Drawing.Size(120, 25)
        Me.lblNoukotu.TabIndex = 317
        Me.lblNoukotu.Text = "納骨場所"
        Me.lblNoukotu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKakoMoji3.BackColor = System.Drawing.Color.ForestGreen
        Me.lblKakoMoji3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKakoMoji3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKakoMoji3.ForeColor = System.Drawing.Color.White
        Me.lblKakoMoji3.Location = New System.Drawing.Point(8, 224)
        Me.lblKakoMoji3.Name = "lblKakoMoji3"
        Me.lblKakoMoji3.Size = New System.Drawing.Size(120, 23)
        Me.lblKakoMoji3.TabIndex = 315
        Me.lblKakoMoji3.Text = "文字3"
        Me.lblKakoMoji3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKakoMoji2.BackColor = System.Drawing.Color.ForestGreen
        Me.lblKakoMoji2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKakoMoji2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKakoMoji2.ForeColor = System.Drawing.Color.White
        Me.lblKakoMoji2.Location = New System.Drawing.Point(8, 200)
        Me.lblKakoMoji2.Name = "lblKakoMoji2"
        Me.lblKakoMoji2.Size = New System.Drawing.Size(120, 25)
        Me.lblKakoMoji2.TabIndex = 314
        Me.lblKakoMoji2.Text = "文字2"
        Me.lblKakoMoji2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKakoMoji1.BackColor = System.Drawing.Color.ForestGreen
        Me.lblKakoMoji1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKakoMoji1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKakoMoji1.ForeColor = System.Drawing.Color.White
        Me.lblKakoMoji1.Location = New System.Drawing.Point(8, 176)
        Me.lblKakoMoji1.Name = "lblKakoMoji1"
        Me.lblKakoMoji1.Size = New System.Drawing.Size(120, 25)
        Me.lblKakoMoji1.TabIndex = 313
        Me.lblKakoMoji1.Text = "文字1"
        Me.lblKakoMoji1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblEidai.BackColor = System.Drawing.Color.ForestGreen
        Me.lblEidai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEidai.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEidai.ForeColor = System.Drawing.Color.White
        Me.lblEidai.Location = New System.Drawing.Point(8, 144)
        Me.lblEidai.Name = "lblEidai"
        Me.lblEidai.Size = New System.Drawing.Size(120, 23)
        Me.lblEidai.TabIndex = 312
        Me.lblEidai.Text = "永代供養"
        Me.lblEidai.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBikou6.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou6.Location = New System.Drawing.Point(280, 224)
        Me.btnBikou6.Name = "btnBikou6"
        Me.btnBikou6.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou6.TabIndex = 14
        Me.btnBikou6.Text = "呼出"
        Me.btnBikou5.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou5.Location = New System.Drawing.Point(280, 200)
        Me.btnBikou5.Name = "btnBikou5"
        Me.btnBikou5.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou5.TabIndex = 12
        Me.btnBikou5.Text = "呼出"
        Me.btnBikou4.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou4.Location = New System.Drawing.Point(280, 176)
        Me.btnBikou4.Name = "btnBikou4"
        Me.btnBikou4.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou4.TabIndex = 10
        Me.btnBikou4.Text = "呼出"
        Me.txtKakoSuu2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtKakoSuu2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtKakoSuu2.Location = New System.Drawing.Point(128, 280)
        Me.txtKakoSuu2.Name = "txtKakoSuu2"
        Me.txtKakoSuu2.Size = New System.Drawing.Size(152, 23)
        Me.txtKakoSuu2.TabIndex = 16
        Me.txtKakoSuu2.Text = ""
        Me.txtKakoSuu2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKakoSuu1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtKakoSuu1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtKakoSuu1.Location = New System.Drawing.Point(128, 256)
        Me.txtKakoSuu1.Name = "txtKakoSuu1"
        Me.txtKakoSuu1.Size = New System.Drawing.Size(152, 23)
        Me.txtKakoSuu1.TabIndex = 15
        Me.txtKakoSuu1.Text = ""
        Me.txtKakoSuu1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKakoMoji2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtKakoMoji2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKakoMoji2.Location = New System.Drawing.Point(128, 200)
        Me.txtKakoMoji2.Name = "txtKakoMoji2"
        Me.txtKakoMoji2.Size = New System.Drawing.Size(152, 23)
        Me.txtKakoMoji2.TabIndex = 11
        Me.txtKakoMoji2.Text = ""
        Me.txtKakoSuu3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtKakoSuu3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtKakoSuu3.Location = New System.Drawing.Point(128, 304)
        Me.txtKakoSuu3.Name = "txtKakoSuu3"
        Me.txtKakoSuu3.Size = New System.Drawing.Size(152, 23)
        Me.txtKakoSuu3.TabIndex = 17
        Me.txtKakoSuu3.Text = ""
        Me.txtKakoSuu3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKakoMoji1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtKakoMoji1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKakoMoji1.Location = New System.Drawing.Point(128, 176)
        Me.txtKakoMoji1.Name = "txtKakoMoji1"
        Me.txtKakoMoji1.Size = New System.Drawing.Size(152, 23)
        Me.txtKakoMoji1.TabIndex = 9
        Me.txtKakoMoji1.Text = ""
        Me.txtKakoMoji3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtKakoMoji3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKakoMoji3.Location = New System.Drawing.Point(128, 224)
        Me.txtKakoMoji3.Name = "txtKakoMoji3"
        Me.txtKakoMoji3.Size = New System.Drawing.Size(152, 23)
        Me.txtKakoMoji3.TabIndex = 13
        Me.txtKakoMoji3.Text = ""
        Me.ckKakoKubun3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckKakoKubun3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckKakoKubun3.Location = New System.Drawing.Point(8, 408)
        Me.ckKakoKubun3.Name = "ckKakoKubun3"
        Me.ckKakoKubun3.Size = New System.Drawing.Size(272, 24)
        Me.ckKakoKubun3.TabIndex = 20
        Me.ckKakoKubun3.Text = "区分3"
        Me.ckKakoKubun2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckKakoKubun2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckKakoKubun2.Location = New System.Drawing.Point(8, 376)
        Me.ckKakoKubun2.Name = "ckKakoKubun2"
        Me.ckKakoKubun2.Size = New System.Drawing.Size(272, 24)
        Me.ckKakoKubun2.TabIndex = 19
        Me.ckKakoKubun2.Text = "区分2"
        Me.ckKakoKubun1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckKakoKubun1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckKakoKubun1.Location = New System.Drawing.Point(8, 344)
        Me.ckKakoKubun1.Name = "ckKakoKubun1"
        Me.ckKakoKubun1.Size = New System.Drawing.Size(272, 24)
        Me.ckKakoKubun1.TabIndex = 18
        Me.ckKakoKubun1.Text = "区分1"
        Me.lblBochi.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBochi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBochi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBochi.ForeColor = System.Drawing.Color.White
        Me.lblBochi.Location = New System.Drawing.Point(8, 16)
        Me.lblBochi.Name = "lblBochi"
        Me.lblBochi.Size = New System.Drawing.Size(120, 72)
        Me.lblBochi.TabIndex = 316
        Me.lblBochi.Text = "墓地情報"
        Me.lblBochi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBuddhistNameReceiptDate.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBuddhistNameReceiptDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBuddhistNameReceiptDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBuddhistNameReceiptDate.ForeColor = System.Drawing.Color.White
        Me.lblBuddhistNameReceiptDate.Location = New System.Drawing.Point(8, 440)
        Me.lblBuddhistNameReceiptDate.Name = "lblBuddhistNameReceiptDate"
        Me.lblBuddhistNameReceiptDate.Size = New System.Drawing.Size(120, 23)
        Me.lblBuddhistNameReceiptDate.TabIndex = 365
        Me.lblBuddhistNameReceiptDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.dtBuddhistNameReceiptDate.DisplayFormat = New GrapeCity.Win.Input.DateDisplayFormat("ggg e年MMM月d日", "", "")
        Me.dtBuddhistNameReceiptDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtBuddhistNameReceiptDate.Format = New GrapeCity.Win.Input.DateFormat("ggg e年MMM月d日", "", "")
        Me.dtBuddhistNameReceiptDate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtBuddhistNameReceiptDate.Location = New System.Drawing.Point(128, 440)
        Me.dtBuddhistNameReceiptDate.Name = "dtBuddhistNameReceiptDate"
        Me.dtBuddhistNameReceiptDate.Size = New System.Drawing.Size(160, 23)
        Me.dtBuddhistNameReceiptDate.TabIndex = 21
        Me.dtBuddhistNameReceiptDate.ValidateMode = GrapeCity.Win.Input.ValidateDate.NoRestriction
        Me.dtBuddhistNameReceiptDate.Value = Nothing
        Me.TabPage4.Controls.Add(Me.dtSougiDate)
        Me.TabPage4.Controls.Add(Me.btnBikou7)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Controls.Add(Me.txtSougiMemo)
        Me.TabPage4.Controls.Add(Me.txtSougiKiroku)
        Me.TabPage4.Controls.Add(Me.txtSougiDoshi)
        Me.TabPage4.Controls.Add(Me.txtSougiTeraName)
        Me.TabPage4.Controls.Add(Me.txtSougiPlace)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(336, 590)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "葬儀情報"
        Me.dtSougiDate.DisplayFormat = New GrapeCity.Win.Input.DateDisplayFormat("ggg e年MMM月d日", "", "")
        Me.dtSougiDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtSougiDate.Format = New GrapeCity.Win.Input.DateFormat("ggg e年MMM月d日", "", "")
        Me.dtSougiDate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtSougiDate.Location = New System.Drawing.Point(88, 16)
        Me.dtSougiDate.Name = "dtSougiDate"
        Me.dtSougiDate.Size = New System.Drawing.Size(160, 23)
        Me.dtSougiDate.TabIndex = 1
        Me.dtSougiDate.ValidateMode = GrapeCity.Win.Input.ValidateDate.NoRestriction
        Me.dtSougiDate.Value = Nothing
        Me.btnBikou7.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou7.Location = New System.Drawing.Point(280, 40)
        Me.btnBikou7.Name = "btnBikou7"
        Me.btnBikou7.Size = New System.Drawing.Size(40, 24)
        Me.btnBikou7.TabIndex = 3
        Me.btnBikou7.Text = "呼出"
        Me.Label7.BackColor = System.Drawing.Color.ForestGreen
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(8, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 96)
        Me.Label7.TabIndex = 316
        Me.Label7.Text = "メモ"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label6.BackColor = System.Drawing.Color.ForestGreen
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(8, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 25)
        Me.Label6.TabIndex = 315
        Me.Label6.Text = "記録"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.BackColor = System.Drawing.Color.ForestGreen
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(8, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 25)
        Me.Label5.TabIndex = 314
        Me.Label5.Text = "導師"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.BackColor = System.Drawing.Color.ForestGreen
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(8, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 25)
        Me.Label4.TabIndex = 313
        Me.Label4.Text = "寺名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.BackColor = System.Drawing.Color.ForestGreen
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 25)
        Me.Label3.TabIndex = 312
        Me.Label3.Text = "場所"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.BackColor = System.Drawing.Color.ForestGreen
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 25)
        Me.Label2.TabIndex = 311
        Me.Label2.Text = "日付"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtSougiMemo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSougiMemo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSougiMemo.Location = New System.Drawing.Point(88, 136)
        Me.txtSougiMemo.Multiline = True
        Me.txtSougiMemo.Name = "txtSougiMemo"
        Me.txtSougiMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSougiMemo.Size = New System.Drawing.Size(232, 96)
        Me.txtSougiMemo.TabIndex = 7
        Me.txtSougiMemo.Text = ""
        Me.txtSougiKiroku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSougiKiroku.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSougiKiroku.Location = New System.Drawing.Point(88, 112)
        Me.txtSougiKiroku.Name = "txtSougiKiroku"
        Me.txtSougiKiroku.Size = New System.Drawing.Size(232, 23)
        Me.txtSougiKiroku.TabIndex = 6
        Me.txtSougiKiroku.Text = ""
        Me.txtSougiDoshi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSougiDoshi.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSougiDoshi.Location = New System.Drawing.Point(88, 88)
        Me.txtSougiDoshi.Name = "txtSougiDoshi"
        Me.txtSougiDoshi.Size = New System.Drawing.Size(232, 23)
        Me.txtSougiDoshi.TabIndex = 5
        Me.txtSougiDoshi.Text = ""
        Me.txtSougiTeraName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSougiTeraName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSougiTeraName.Location = New System.Drawing.Point(88, 64)
        Me.txtSougiTeraName.Name = "txtSougiTeraName"
        Me.txtSougiTeraName.Size = New System.Drawing.Size(232, 23)
        Me.txtSougiTeraName.TabIndex = 4
        Me.txtSougiTeraName.Text = ""
        Me.txtSougiPlace.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSougiPlace.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSougiPlace.Location = New System.Drawing.Point(88, 40)
        Me.txtSougiPlace.Name = "txtSougiPlace"
        Me.txtSougiPlace.Size = New System.Drawing.Size(192, 23)
        Me.txtSougiPlace.TabIndex = 2
        Me.txtSougiPlace.Text = ""
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(464, 560)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(160, 40)
        Me.btnEnd.TabIndex = 28
        Me.btnNextRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNextRegister.Location = New System.Drawing.Point(312, 560)
        Me.btnNextRegister.Name = "btnNextRegister"
        Me.btnNextRegister.Size = New System.Drawing.Size(152, 40)
        Me.btnNextRegister.TabIndex = 27
        Me.XlsReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsReportCtrl1.CtrlMode = VBReport.XlsReportCtrl.xlCtrlMode.xlCtrlPrint
        Me.XlsReportCtrl1.Location = New System.Drawing.Point(512, 8)
        Me.XlsReportCtrl1.Name = "XlsReportCtrl1"
        Me.XlsReportCtrl1.Size = New System.Drawing.Size(80, 32)
        Me.XlsReportCtrl1.TabIndex = 143
        Me.XlsReportCtrl1.TempPath = ""
        Me.lblYear75.Location = New System.Drawing.Point(536, 712)
        Me.lblYear75.Name = "lblYear75"
        Me.lblYear75.Size = New System.Drawing.Size(56, 16)
        Me.lblYear75.TabIndex = 144
        Me.lblYear75.Text = "lblYear75"
        Me.lblYear75.Visible = False
        Me.lblYear80.Location = New System.Drawing.Point(592, 712)
        Me.lblYear80.Name = "lblYear80"
        Me.lblYear80.Size = New System.Drawing.Size(56, 16)
        Me.lblYear80.TabIndex = 145
        Me.lblYear80.Text = "lblYear80"
        Me.lblYear80.Visible = False
        Me.lblYear90.Location = New System.Drawing.Point(64, 728)
        Me.lblYear90.Name = "lblYear90"
        Me.lblYear90.Size = New System.Drawing.Size(56, 16)
        Me.lblYear90.TabIndex = 146
        Me.lblYear90.Text = "lblYear90"
        Me.lblYear90.Visible = False
        Me.txtBMonth.BackColor = System.Drawing.Color.White
        Me.txtBMonth.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtBMonth.ForeColor = System.Drawing.Color.Black
        Me.txtBMonth.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBMonth.Location = New System.Drawing.Point(264, 280)
        Me.txtBMonth.Name = "txtBMonth"
        Me.txtBMonth.Size = New System.Drawing.Size(32, 23)
        Me.txtBMonth.TabIndex = 18
        Me.txtBMonth.Text = ""
        Me.txtBMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBDay.BackColor = System.Drawing.Color.White
        Me.txtBDay.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtBDay.ForeColor = System.Drawing.Color.Black
        Me.txtBDay.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBDay.Location = New System.Drawing.Point(320, 280)
        Me.txtBDay.Name = "txtBDay"
        Me.txtBDay.Size = New System.Drawing.Size(32, 23)
        Me.txtBDay.TabIndex = 19
        Me.txtBDay.Text = ""
        Me.txtBDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label13.Location = New System.Drawing.Point(296, 288)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 24)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "月"
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label16.Location = New System.Drawing.Point(352, 288)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 24)
        Me.Label16.TabIndex = 150
        Me.Label16.Text = "日"
        Me.lblBYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBYear.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBYear.Location = New System.Drawing.Point(272, 248)
        Me.lblBYear.Name = "lblBYear"
        Me.lblBYear.Size = New System.Drawing.Size(24, 24)
        Me.lblBYear.TabIndex = 152
        Me.lblBYear.Visible = False
        Me.lblYear100.Location = New System.Drawing.Point(128, 728)
        Me.lblYear100.Name = "lblYear100"
        Me.lblYear100.Size = New System.Drawing.Size(64, 16)
        Me.lblYear100.TabIndex = 153
        Me.lblYear100.Text = "lblYear100"
        Me.lblYear100.Visible = False
        Me.lblHoumyou.BackColor = System.Drawing.Color.ForestGreen
        Me.lblHoumyou.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHoumyou.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHoumyou.ForeColor = System.Drawing.Color.White
        Me.lblHoumyou.Location = New System.Drawing.Point(16, 8)
        Me.lblHoumyou.Name = "lblHoumyou"
        Me.lblHoumyou.Size = New System.Drawing.Size(120, 25)
        Me.lblHoumyou.TabIndex = 310
        Me.lblHoumyou.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label24.BackColor = System.Drawing.Color.ForestGreen
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(16, 32)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 23)
        Me.Label24.TabIndex = 311
        Me.Label24.Text = "フリガナ"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label25.BackColor = System.Drawing.Color.ForestGreen
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(16, 88)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(64, 23)
        Me.Label25.TabIndex = 312
        Me.Label25.Text = "命日"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label43.BackColor = System.Drawing.Color.ForestGreen
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(16, 144)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(80, 25)
        Me.Label43.TabIndex = 313
        Me.Label43.Text = "世帯主"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label27.BackColor = System.Drawing.Color.ForestGreen
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(16, 168)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 25)
        Me.Label27.TabIndex = 314
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label28.BackColor = System.Drawing.Color.ForestGreen
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(16, 192)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 25)
        Me.Label28.TabIndex = 315
        Me.Label28.Text = "地区"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

    End Sub

#End Region

End Class
