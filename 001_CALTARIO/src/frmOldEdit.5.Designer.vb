Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ' The last part of the designer code: the controls made last in InitializeComponent (their
    ' places and captions are set here beside the fields they belong to, as the earlier parts do
    ' not give them), then the form itself with its top-level controls, menu and size, and the
    ' end of the layout that InitializeComponent suspended.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.ForestGreen
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(320, 168)
        Me.Label29.Size = New System.Drawing.Size(88, 25)
        Me.Label29.Text = "続柄"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 400
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.ForestGreen
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(320, 192)
        Me.Label32.Size = New System.Drawing.Size(88, 25)
        Me.Label32.Text = "俗名"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 401
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.ForestGreen
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(320, 216)
        Me.Label34.Size = New System.Drawing.Size(88, 25)
        Me.Label34.Text = "フリガナ"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 402
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.ForestGreen
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(16, 216)
        Me.Label35.Size = New System.Drawing.Size(120, 25)
        Me.Label35.Text = "旧地区"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 403
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.ForestGreen
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(16, 248)
        Me.Label37.Size = New System.Drawing.Size(120, 25)
        Me.Label37.Text = "種別"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 404
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.ForestGreen
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(16, 280)
        Me.Label40.Size = New System.Drawing.Size(120, 25)
        Me.Label40.Text = "生年月日"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 405
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.ForestGreen
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(16, 408)
        Me.Label41.Size = New System.Drawing.Size(120, 25)
        Me.Label41.Text = "メモ1"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 406
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.ForestGreen
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(16, 456)
        Me.Label42.Size = New System.Drawing.Size(120, 25)
        Me.Label42.Text = "メモ2"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 407
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.ForestGreen
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(16, 504)
        Me.Label1.Size = New System.Drawing.Size(120, 25)
        Me.Label1.Text = "メモ3"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 408
        '
        'lblKyounenName
        '
        Me.lblKyounenName.BackColor = System.Drawing.Color.ForestGreen
        Me.lblKyounenName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKyounenName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKyounenName.ForeColor = System.Drawing.Color.White
        Me.lblKyounenName.Location = New System.Drawing.Point(16, 312)
        Me.lblKyounenName.Size = New System.Drawing.Size(64, 25)
        Me.lblKyounenName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKyounenName.Name = "lblKyounenName"
        Me.lblKyounenName.TabIndex = 409
        '
        'chkUndefinedDeathDateFg
        '
        Me.chkUndefinedDeathDateFg.Location = New System.Drawing.Point(448, 88)
        Me.chkUndefinedDeathDateFg.Size = New System.Drawing.Size(104, 24)
        Me.chkUndefinedDeathDateFg.Text = "命日未確定"
        Me.chkUndefinedDeathDateFg.Name = "chkUndefinedDeathDateFg"
        Me.chkUndefinedDeathDateFg.TabIndex = 410
        '
        'btnHistory1
        '
        Me.btnHistory1.Location = New System.Drawing.Point(552, 88)
        Me.btnHistory1.Size = New System.Drawing.Size(72, 24)
        Me.btnHistory1.Text = "歴史"
        Me.btnHistory1.Name = "btnHistory1"
        Me.btnHistory1.TabIndex = 411
        '
        'btnRelationshipReflects2
        '
        Me.btnRelationshipReflects2.Location = New System.Drawing.Point(480, 112)
        Me.btnRelationshipReflects2.Size = New System.Drawing.Size(104, 56)
        Me.btnRelationshipReflects2.Text = "施主名より続柄へ反映"
        Me.btnRelationshipReflects2.Name = "btnRelationshipReflects2"
        Me.btnRelationshipReflects2.TabIndex = 412
        '
        'chklstSex
        '
        Me.chklstSex.CheckOnClick = True
        Me.chklstSex.Items.AddRange(New Object() {"男", "女", "不明"})
        Me.chklstSex.Location = New System.Drawing.Point(408, 240)
        Me.chklstSex.Size = New System.Drawing.Size(72, 52)
        Me.chklstSex.Name = "chklstSex"
        Me.chklstSex.TabIndex = 413
        '
        'lblMapRegist1
        '
        Me.lblMapRegist1.ForeColor = System.Drawing.Color.Blue
        Me.lblMapRegist1.Location = New System.Drawing.Point(536, 244)
        Me.lblMapRegist1.Size = New System.Drawing.Size(48, 16)
        Me.lblMapRegist1.Text = "画像有"
        Me.lblMapRegist1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMapRegist1.Visible = False
        Me.lblMapRegist1.Name = "lblMapRegist1"
        Me.lblMapRegist1.TabIndex = 414
        '
        'btnBirthClear
        '
        Me.btnBirthClear.Location = New System.Drawing.Point(488, 280)
        Me.btnBirthClear.Size = New System.Drawing.Size(64, 24)
        Me.btnBirthClear.Text = "クリア"
        Me.btnBirthClear.Name = "btnBirthClear"
        Me.btnBirthClear.TabIndex = 415
        '
        'btnHistory2
        '
        Me.btnHistory2.Location = New System.Drawing.Point(552, 280)
        Me.btnHistory2.Size = New System.Drawing.Size(72, 24)
        Me.btnHistory2.Text = "歴史"
        Me.btnHistory2.Name = "btnHistory2"
        Me.btnHistory2.TabIndex = 416
        '
        'btnUnknownHouse
        '
        Me.btnUnknownHouse.Location = New System.Drawing.Point(16, 381)
        Me.btnUnknownHouse.Size = New System.Drawing.Size(176, 24)
        Me.btnUnknownHouse.Text = "家不明・未確定"
        Me.btnUnknownHouse.Name = "btnUnknownHouse"
        Me.btnUnknownHouse.TabIndex = 417
        '
        'ckKakoKubun4
        '
        Me.ckKakoKubun4.Location = New System.Drawing.Point(200, 381)
        Me.ckKakoKubun4.Size = New System.Drawing.Size(176, 24)
        Me.ckKakoKubun4.Text = "区分4"
        Me.ckKakoKubun4.Name = "ckKakoKubun4"
        Me.ckKakoKubun4.TabIndex = 418
        '
        'btnPrintChuuin2
        '
        Me.btnPrintChuuin2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnPrintChuuin2.Location = New System.Drawing.Point(400, 352)
        Me.btnPrintChuuin2.Size = New System.Drawing.Size(136, 40)
        Me.btnPrintChuuin2.Name = "btnPrintChuuin2"
        Me.btnPrintChuuin2.TabIndex = 419
        '
        'lblFamilyName
        '
        Me.lblFamilyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFamilyName.Location = New System.Drawing.Point(440, 32)
        Me.lblFamilyName.Size = New System.Drawing.Size(16, 23)
        Me.lblFamilyName.Visible = False
        Me.lblFamilyName.Name = "lblFamilyName"
        Me.lblFamilyName.TabIndex = 420
        '
        'lblChangeBeforeFName
        '
        Me.lblChangeBeforeFName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblChangeBeforeFName.Location = New System.Drawing.Point(488, 32)
        Me.lblChangeBeforeFName.Size = New System.Drawing.Size(16, 23)
        Me.lblChangeBeforeFName.Visible = False
        Me.lblChangeBeforeFName.Name = "lblChangeBeforeFName"
        Me.lblChangeBeforeFName.TabIndex = 421
        '
        'txt2Day10
        '
        Me.txt2Day10.Location = New System.Drawing.Point(624, 672)
        Me.txt2Day10.Size = New System.Drawing.Size(64, 19)
        Me.txt2Day10.Visible = False
        Me.txt2Day10.Name = "txt2Day10"
        Me.txt2Day10.TabIndex = 422
        '
        'lblYear130
        '
        Me.lblYear130.Location = New System.Drawing.Point(192, 728)
        Me.lblYear130.Size = New System.Drawing.Size(64, 16)
        Me.lblYear130.Text = "lblYear130"
        Me.lblYear130.Visible = False
        Me.lblYear130.Name = "lblYear130"
        Me.lblYear130.TabIndex = 423
        '
        'XlsxReportCtrl1
        '
        Me.XlsxReportCtrl1.Location = New System.Drawing.Point(512, 40)
        Me.XlsxReportCtrl1.Size = New System.Drawing.Size(80, 16)
        Me.XlsxReportCtrl1.Visible = False
        Me.XlsxReportCtrl1.Name = "XlsxReportCtrl1"
        Me.XlsxReportCtrl1.TabIndex = 424
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 6
        Me.MenuItem22.Text = "寺院情報"
        '
        'frmOldEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(970, 615)
        Me.Controls.Add(Me.txtBuddhistName)
        Me.Controls.Add(Me.txtBuddhistNameKana)
        Me.Controls.Add(Me.txtJapanYear)
        Me.Controls.Add(Me.txtFamilyName)
        Me.Controls.Add(Me.txtSectionName)
        Me.Controls.Add(Me.txtZokugara)
        Me.Controls.Add(Me.txtBelieverName)
        Me.Controls.Add(Me.btnSelectYear)
        Me.Controls.Add(Me.txtMonth)
        Me.Controls.Add(Me.btnSelectHuman)
        Me.Controls.Add(Me.txtDeathAge)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtMemo)
        Me.Controls.Add(Me.btnSchedule)
        Me.Controls.Add(Me.btnPrintNenki)
        Me.Controls.Add(Me.btnPrintChuuin1)
        Me.Controls.Add(Me.txtHouseNo)
        Me.Controls.Add(Me.txtSeireki)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.txtWeek0)
        Me.Controls.Add(Me.txtDonorName)
        Me.Controls.Add(Me.txtHholderName)
        Me.Controls.Add(Me.btnRelationshipReflects1)
        Me.Controls.Add(Me.txtSectionNameOld)
        Me.Controls.Add(Me.txtSectionCD)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.CheckKana)
        Me.Controls.Add(Me.lstZokugara)
        Me.Controls.Add(Me.btnBuddhist)
        Me.Controls.Add(Me.txt2Day1)
        Me.Controls.Add(Me.txt2Day6)
        Me.Controls.Add(Me.txt2Day2)
        Me.Controls.Add(Me.txt2Day7)
        Me.Controls.Add(Me.txt2Day3)
        Me.Controls.Add(Me.txt2Day8)
        Me.Controls.Add(Me.txt2Day4)
        Me.Controls.Add(Me.txt2Day9)
        Me.Controls.Add(Me.txt2Day5)
        Me.Controls.Add(Me.txtMemo2)
        Me.Controls.Add(Me.btnKazoe)
        Me.Controls.Add(Me.btnMan)
        Me.Controls.Add(Me.txtBYear)
        Me.Controls.Add(Me.cmbJapanYear)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.btnHumei)
        Me.Controls.Add(Me.btnBikou2)
        Me.Controls.Add(Me.btnBikou1)
        Me.Controls.Add(Me.btnTousai)
        Me.Controls.Add(Me.txtBelieverNameKana)
        Me.Controls.Add(Me.btnSetaiEdit)
        Me.Controls.Add(Me.btnRegist)
        Me.Controls.Add(Me.lblYear1)
        Me.Controls.Add(Me.lblYear3)
        Me.Controls.Add(Me.lblYear7)
        Me.Controls.Add(Me.lblYear13)
        Me.Controls.Add(Me.lblYear17)
        Me.Controls.Add(Me.lblYear21)
        Me.Controls.Add(Me.lblYear23)
        Me.Controls.Add(Me.lblYear25)
        Me.Controls.Add(Me.lblYear27)
        Me.Controls.Add(Me.lblYear31)
        Me.Controls.Add(Me.lblYear33)
        Me.Controls.Add(Me.lblYear37)
        Me.Controls.Add(Me.lblYear40)
        Me.Controls.Add(Me.lblYear43)
        Me.Controls.Add(Me.lblYear47)
        Me.Controls.Add(Me.lblYear49)
        Me.Controls.Add(Me.lblYear50)
        Me.Controls.Add(Me.lblYear55)
        Me.Controls.Add(Me.lblYear60)
        Me.Controls.Add(Me.btnBikou3)
        Me.Controls.Add(Me.txtMemo3)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.ckPostFg)
        Me.Controls.Add(Me.btnTanzaku)
        Me.Controls.Add(Me.lblAcreCD)
        Me.Controls.Add(Me.btnDelMeinichi)
        Me.Controls.Add(Me.lblYear61)
        Me.Controls.Add(Me.lblYear66)
        Me.Controls.Add(Me.lblYear70)
        Me.Controls.Add(Me.lblGenzaiID)
        Me.Controls.Add(Me.lblBirthday)
        Me.Controls.Add(Me.txtTeraShubetu)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnNextRegister)
        Me.Controls.Add(Me.XlsReportCtrl1)
        Me.Controls.Add(Me.lblYear75)
        Me.Controls.Add(Me.lblYear80)
        Me.Controls.Add(Me.lblYear90)
        Me.Controls.Add(Me.txtBMonth)
        Me.Controls.Add(Me.txtBDay)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblBYear)
        Me.Controls.Add(Me.lblYear100)
        Me.Controls.Add(Me.lblHoumyou)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.lblKyounenName)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblFamilyName)
        Me.Controls.Add(Me.lblYear130)
        Me.Controls.Add(Me.lblMapRegist1)
        Me.Controls.Add(Me.btnPrintChuuin2)
        Me.Controls.Add(Me.btnHistory2)
        Me.Controls.Add(Me.btnHistory1)
        Me.Controls.Add(Me.ckKakoKubun4)
        Me.Controls.Add(Me.XlsxReportCtrl1)
        Me.Controls.Add(Me.txt2Day10)
        Me.Controls.Add(Me.chklstSex)
        Me.Controls.Add(Me.btnUnknownHouse)
        Me.Controls.Add(Me.btnRelationshipReflects2)
        Me.Controls.Add(Me.lblChangeBeforeFName)
        Me.Controls.Add(Me.chkUndefinedDeathDateFg)
        Me.Controls.Add(Me.btnBirthClear)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmOldEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "過去帳"
        Me.GroupBox3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel_BronzeStatue.ResumeLayout(False)
        Me.grboxIhai.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dtCharnelDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBuddhistNameReceiptDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dtSougiDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
