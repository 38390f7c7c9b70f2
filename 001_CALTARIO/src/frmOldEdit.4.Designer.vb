Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Me.lblDayName6.Location = New System.Drawing.Point(8, 184)
        Me.lblDayName6.Name = "lblDayName6"
        Me.lblDayName6.Size = New System.Drawing.Size(88, 25)
        Me.lblDayName6.TabIndex = 331
        Me.lblDayName6.Text = "五七日"
        Me.lblDayName6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDayName7.BackColor = System.Drawing.Color.ForestGreen
        Me.lblDayName7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDayName7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDayName7.ForeColor = System.Drawing.Color.White
        Me.lblDayName7.Location = New System.Drawing.Point(8, 208)
        Me.lblDayName7.Name = "lblDayName7"
        Me.lblDayName7.Size = New System.Drawing.Size(88, 25)
        Me.lblDayName7.TabIndex = 332
        Me.lblDayName7.Text = "六七日"
        Me.lblDayName7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDayName8.BackColor = System.Drawing.Color.ForestGreen
        Me.lblDayName8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDayName8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDayName8.ForeColor = System.Drawing.Color.White
        Me.lblDayName8.Location = New System.Drawing.Point(8, 232)
        Me.lblDayName8.Name = "lblDayName8"
        Me.lblDayName8.Size = New System.Drawing.Size(88, 25)
        Me.lblDayName8.TabIndex = 333
        Me.lblDayName8.Text = "七七日"
        Me.lblDayName8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDayName9.BackColor = System.Drawing.Color.ForestGreen
        Me.lblDayName9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDayName9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDayName9.ForeColor = System.Drawing.Color.White
        Me.lblDayName9.Location = New System.Drawing.Point(8, 280)
        Me.lblDayName9.Name = "lblDayName9"
        Me.lblDayName9.Size = New System.Drawing.Size(88, 23)
        Me.lblDayName9.TabIndex = 334
        Me.lblDayName9.Text = "百ケ日"
        Me.lblDayName9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.chkNenki55)
        Me.TabPage2.Controls.Add(Me.chkNenki75)
        Me.TabPage2.Controls.Add(Me.chkNenki66)
        Me.TabPage2.Controls.Add(Me.chkNenki40)
        Me.TabPage2.Controls.Add(Me.chkNenki31)
        Me.TabPage2.Controls.Add(Me.chkNenki61)
        Me.TabPage2.Controls.Add(Me.chkNenki21)
        Me.TabPage2.Controls.Add(Me.chkNenki70)
        Me.TabPage2.Controls.Add(Me.chkNenki100)
        Me.TabPage2.Controls.Add(Me.chkNenki50)
        Me.TabPage2.Controls.Add(Me.chkNenki47)
        Me.TabPage2.Controls.Add(Me.chkNenki43)
        Me.TabPage2.Controls.Add(Me.chkNenki37)
        Me.TabPage2.Controls.Add(Me.chkNenki33)
        Me.TabPage2.Controls.Add(Me.chkNenki27)
        Me.TabPage2.Controls.Add(Me.chkNenki17)
        Me.TabPage2.Controls.Add(Me.chkNenki25)
        Me.TabPage2.Controls.Add(Me.chkNenki23)
        Me.TabPage2.Controls.Add(Me.chkNenki13)
        Me.TabPage2.Controls.Add(Me.chkNenki7)
        Me.TabPage2.Controls.Add(Me.chkNenki3)
        Me.TabPage2.Controls.Add(Me.chkNenki1)
        Me.TabPage2.Controls.Add(Me.chkNenki90)
        Me.TabPage2.Controls.Add(Me.chkNenki80)
        Me.TabPage2.Controls.Add(Me.chkNenki60)
        Me.TabPage2.Controls.Add(Me.chkNenki49)
        Me.TabPage2.Controls.Add(Me.chk75)
        Me.TabPage2.Controls.Add(Me.txtYear75)
        Me.TabPage2.Controls.Add(Me.lblNName75)
        Me.TabPage2.Controls.Add(Me.chk66)
        Me.TabPage2.Controls.Add(Me.txtYear66)
        Me.TabPage2.Controls.Add(Me.chk40)
        Me.TabPage2.Controls.Add(Me.txtYear40)
        Me.TabPage2.Controls.Add(Me.chk31)
        Me.TabPage2.Controls.Add(Me.txtYear31)
        Me.TabPage2.Controls.Add(Me.chk61)
        Me.TabPage2.Controls.Add(Me.txtYear61)
        Me.TabPage2.Controls.Add(Me.chk21)
        Me.TabPage2.Controls.Add(Me.chk70)
        Me.TabPage2.Controls.Add(Me.chk55)
        Me.TabPage2.Controls.Add(Me.chk100)
        Me.TabPage2.Controls.Add(Me.chk50)
        Me.TabPage2.Controls.Add(Me.chk47)
        Me.TabPage2.Controls.Add(Me.chk43)
        Me.TabPage2.Controls.Add(Me.chk37)
        Me.TabPage2.Controls.Add(Me.chk33)
        Me.TabPage2.Controls.Add(Me.chk27)
        Me.TabPage2.Controls.Add(Me.chk17)
        Me.TabPage2.Controls.Add(Me.chk25)
        Me.TabPage2.Controls.Add(Me.chk23)
        Me.TabPage2.Controls.Add(Me.chk13)
        Me.TabPage2.Controls.Add(Me.chk7)
        Me.TabPage2.Controls.Add(Me.chk3)
        Me.TabPage2.Controls.Add(Me.chk1)
        Me.TabPage2.Controls.Add(Me.txtYear70)
        Me.TabPage2.Controls.Add(Me.txtYear130)
        Me.TabPage2.Controls.Add(Me.txtYear21)
        Me.TabPage2.Controls.Add(Me.txtYear55)
        Me.TabPage2.Controls.Add(Me.txtYear100)
        Me.TabPage2.Controls.Add(Me.txtYear50)
        Me.TabPage2.Controls.Add(Me.txtYear47)
        Me.TabPage2.Controls.Add(Me.txtYear13)
        Me.TabPage2.Controls.Add(Me.txtYear43)
        Me.TabPage2.Controls.Add(Me.txtYear37)
        Me.TabPage2.Controls.Add(Me.txtYear33)
        Me.TabPage2.Controls.Add(Me.txtYear1)
        Me.TabPage2.Controls.Add(Me.txtYear27)
        Me.TabPage2.Controls.Add(Me.txtYear17)
        Me.TabPage2.Controls.Add(Me.txtYear25)
        Me.TabPage2.Controls.Add(Me.txtYear23)
        Me.TabPage2.Controls.Add(Me.chk90)
        Me.TabPage2.Controls.Add(Me.txtYear90)
        Me.TabPage2.Controls.Add(Me.chk80)
        Me.TabPage2.Controls.Add(Me.txtYear80)
        Me.TabPage2.Controls.Add(Me.txtYear3)
        Me.TabPage2.Controls.Add(Me.chk60)
        Me.TabPage2.Controls.Add(Me.txtYear60)
        Me.TabPage2.Controls.Add(Me.txtYear7)
        Me.TabPage2.Controls.Add(Me.chk130)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.btnAllsche2)
        Me.TabPage2.Controls.Add(Me.lblNName130)
        Me.TabPage2.Controls.Add(Me.lblNName21)
        Me.TabPage2.Controls.Add(Me.lblNName55)
        Me.TabPage2.Controls.Add(Me.lblNName100)
        Me.TabPage2.Controls.Add(Me.lblNName90)
        Me.TabPage2.Controls.Add(Me.lblNName80)
        Me.TabPage2.Controls.Add(Me.lblNName70)
        Me.TabPage2.Controls.Add(Me.lblNName66)
        Me.TabPage2.Controls.Add(Me.lblNName61)
        Me.TabPage2.Controls.Add(Me.lblNName60)
        Me.TabPage2.Controls.Add(Me.lblNName50)
        Me.TabPage2.Controls.Add(Me.lblNName47)
        Me.TabPage2.Controls.Add(Me.lblNName43)
        Me.TabPage2.Controls.Add(Me.lblNName40)
        Me.TabPage2.Controls.Add(Me.lblNName37)
        Me.TabPage2.Controls.Add(Me.lblNName33)
        Me.TabPage2.Controls.Add(Me.lblNName31)
        Me.TabPage2.Controls.Add(Me.lblNName27)
        Me.TabPage2.Controls.Add(Me.lblNName25)
        Me.TabPage2.Controls.Add(Me.lblNName23)
        Me.TabPage2.Controls.Add(Me.lblNName17)
        Me.TabPage2.Controls.Add(Me.lblNName1)
        Me.TabPage2.Controls.Add(Me.lblNName3)
        Me.TabPage2.Controls.Add(Me.lblNName7)
        Me.TabPage2.Controls.Add(Me.lblNName13)
        Me.TabPage2.Controls.Add(Me.lblNName49)
        Me.TabPage2.Controls.Add(Me.txtYear49)
        Me.TabPage2.Controls.Add(Me.chk49)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(336, 590)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "年忌表"
        '
        'chkNenki55
        '
        Me.chkNenki55.Location = New System.Drawing.Point(287, 386)
        Me.chkNenki55.Name = "chkNenki55"
        Me.chkNenki55.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki55.TabIndex = 384
        '
        'chkNenki75
        '
        Me.chkNenki75.Location = New System.Drawing.Point(287, 496)
        Me.chkNenki75.Name = "chkNenki75"
        Me.chkNenki75.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki75.TabIndex = 383
        '
        'chkNenki66
        '
        Me.chkNenki66.Location = New System.Drawing.Point(287, 452)
        Me.chkNenki66.Name = "chkNenki66"
        Me.chkNenki66.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki66.TabIndex = 382
        '
        'chkNenki40
        '
        Me.chkNenki40.Location = New System.Drawing.Point(287, 276)
        Me.chkNenki40.Name = "chkNenki40"
        Me.chkNenki40.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki40.TabIndex = 381
        '
        'chkNenki31
        '
        Me.chkNenki31.Location = New System.Drawing.Point(287, 210)
        Me.chkNenki31.Name = "chkNenki31"
        Me.chkNenki31.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki31.TabIndex = 380
        '
        'chkNenki61
        '
        Me.chkNenki61.Location = New System.Drawing.Point(287, 430)
        Me.chkNenki61.Name = "chkNenki61"
        Me.chkNenki61.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki61.TabIndex = 379
        '
        'chkNenki21
        '
        Me.chkNenki21.Location = New System.Drawing.Point(287, 121)
        Me.chkNenki21.Name = "chkNenki21"
        Me.chkNenki21.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki21.TabIndex = 374
        '
        'chkNenki70
        '
        Me.chkNenki70.Location = New System.Drawing.Point(287, 475)
        Me.chkNenki70.Name = "chkNenki70"
        Me.chkNenki70.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki70.TabIndex = 372
        '
        'chkNenki100
        '
        Me.chkNenki100.Location = New System.Drawing.Point(287, 562)
        Me.chkNenki100.Name = "chkNenki100"
        Me.chkNenki100.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki100.TabIndex = 370
        '
        'chkNenki50
        '
        Me.chkNenki50.Location = New System.Drawing.Point(287, 363)
        Me.chkNenki50.Name = "chkNenki50"
        Me.chkNenki50.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki50.TabIndex = 369
        '
        'chkNenki47
        '
        Me.chkNenki47.Location = New System.Drawing.Point(287, 320)
        Me.chkNenki47.Name = "chkNenki47"
        Me.chkNenki47.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki47.TabIndex = 368
        '
        'chkNenki43
        '
        Me.chkNenki43.Location = New System.Drawing.Point(287, 298)
        Me.chkNenki43.Name = "chkNenki43"
        Me.chkNenki43.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki43.TabIndex = 367
        '
        'chkNenki37
        '
        Me.chkNenki37.Location = New System.Drawing.Point(287, 254)
        Me.chkNenki37.Name = "chkNenki37"
        Me.chkNenki37.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki37.TabIndex = 366
        '
        'chkNenki33
        '
        Me.chkNenki33.Location = New System.Drawing.Point(287, 232)
        Me.chkNenki33.Name = "chkNenki33"
        Me.chkNenki33.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki33.TabIndex = 365
        '
        'chkNenki27
        '
        Me.chkNenki27.Location = New System.Drawing.Point(287, 187)
        Me.chkNenki27.Name = "chkNenki27"
        Me.chkNenki27.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki27.TabIndex = 364
        '
        'chkNenki17
        '
        Me.chkNenki17.Location = New System.Drawing.Point(287, 98)
        Me.chkNenki17.Name = "chkNenki17"
        Me.chkNenki17.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki17.TabIndex = 363
        '
        'chkNenki25
        '
        Me.chkNenki25.Location = New System.Drawing.Point(287, 166)
        Me.chkNenki25.Name = "chkNenki25"
        Me.chkNenki25.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki25.TabIndex = 362
        '
        'chkNenki23
        '
        Me.chkNenki23.Location = New System.Drawing.Point(287, 143)
        Me.chkNenki23.Name = "chkNenki23"
        Me.chkNenki23.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki23.TabIndex = 361
        '
        'chkNenki13
        '
        Me.chkNenki13.Location = New System.Drawing.Point(287, 76)
        Me.chkNenki13.Name = "chkNenki13"
        Me.chkNenki13.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki13.TabIndex = 360
        '
        'chkNenki7
        '
        Me.chkNenki7.Location = New System.Drawing.Point(287, 55)
        Me.chkNenki7.Name = "chkNenki7"
        Me.chkNenki7.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki7.TabIndex = 359
        '
        'chkNenki3
        '
        Me.chkNenki3.Location = New System.Drawing.Point(287, 33)
        Me.chkNenki3.Name = "chkNenki3"
        Me.chkNenki3.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki3.TabIndex = 358
        '
        'chkNenki1
        '
        Me.chkNenki1.Location = New System.Drawing.Point(287, 14)
        Me.chkNenki1.Name = "chkNenki1"
        Me.chkNenki1.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki1.TabIndex = 357
        '
        'chkNenki90
        '
        Me.chkNenki90.Location = New System.Drawing.Point(287, 541)
        Me.chkNenki90.Name = "chkNenki90"
        Me.chkNenki90.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki90.TabIndex = 378
        '
        'chkNenki80
        '
        Me.chkNenki80.Location = New System.Drawing.Point(287, 518)
        Me.chkNenki80.Name = "chkNenki80"
        Me.chkNenki80.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki80.TabIndex = 377
        '
        'chkNenki60
        '
        Me.chkNenki60.Location = New System.Drawing.Point(287, 408)
        Me.chkNenki60.Name = "chkNenki60"
        Me.chkNenki60.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki60.TabIndex = 376
        '
        'chkNenki49
        '
        Me.chkNenki49.Location = New System.Drawing.Point(287, 342)
        Me.chkNenki49.Name = "chkNenki49"
        Me.chkNenki49.Size = New System.Drawing.Size(16, 16)
        Me.chkNenki49.TabIndex = 373
        '
        'chk75
        '
        Me.chk75.Location = New System.Drawing.Point(240, 496)
        Me.chk75.Name = "chk75"
        Me.chk75.Size = New System.Drawing.Size(16, 16)
        Me.chk75.TabIndex = 354
        '
        'txtYear75
        '
        Me.txtYear75.BackColor = System.Drawing.Color.White
        Me.txtYear75.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear75.ForeColor = System.Drawing.Color.Black
        Me.txtYear75.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear75.Location = New System.Drawing.Point(104, 494)
        Me.txtYear75.Name = "txtYear75"
        Me.txtYear75.Size = New System.Drawing.Size(128, 22)
        Me.txtYear75.TabIndex = 353
        Me.txtYear75.Text = ""
        '
        'lblNName75
        '
        Me.lblNName75.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName75.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName75.ForeColor = System.Drawing.Color.White
        Me.lblNName75.Location = New System.Drawing.Point(8, 494)
        Me.lblNName75.Name = "lblNName75"
        Me.lblNName75.Size = New System.Drawing.Size(96, 23)
        Me.lblNName75.TabIndex = 355
        Me.lblNName75.Text = "七十五回忌"
        Me.lblNName75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk66
        '
        Me.chk66.Location = New System.Drawing.Point(240, 452)
        Me.chk66.Name = "chk66"
        Me.chk66.Size = New System.Drawing.Size(16, 16)
        Me.chk66.TabIndex = 128
        '
        'txtYear66
        '
        Me.txtYear66.BackColor = System.Drawing.Color.White
        Me.txtYear66.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear66.ForeColor = System.Drawing.Color.Black
        Me.txtYear66.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear66.Location = New System.Drawing.Point(104, 450)
        Me.txtYear66.Name = "txtYear66"
        Me.txtYear66.Size = New System.Drawing.Size(128, 22)
        Me.txtYear66.TabIndex = 127
        Me.txtYear66.Text = ""
        '
        'chk40
        '
        Me.chk40.Location = New System.Drawing.Point(240, 276)
        Me.chk40.Name = "chk40"
        Me.chk40.Size = New System.Drawing.Size(16, 16)
        Me.chk40.TabIndex = 125
        '
        'txtYear40
        '
        Me.txtYear40.BackColor = System.Drawing.Color.White
        Me.txtYear40.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear40.ForeColor = System.Drawing.Color.Black
        Me.txtYear40.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear40.Location = New System.Drawing.Point(104, 274)
        Me.txtYear40.Name = "txtYear40"
        Me.txtYear40.Size = New System.Drawing.Size(128, 22)
        Me.txtYear40.TabIndex = 124
        Me.txtYear40.Text = ""
        '
        'chk31
        '
        Me.chk31.Location = New System.Drawing.Point(240, 210)
        Me.chk31.Name = "chk31"
        Me.chk31.Size = New System.Drawing.Size(16, 16)
        Me.chk31.TabIndex = 122
        '
        'txtYear31
        '
        Me.txtYear31.BackColor = System.Drawing.Color.White
        Me.txtYear31.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear31.ForeColor = System.Drawing.Color.Black
        Me.txtYear31.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear31.Location = New System.Drawing.Point(104, 208)
        Me.txtYear31.Name = "txtYear31"
        Me.txtYear31.Size = New System.Drawing.Size(128, 22)
        Me.txtYear31.TabIndex = 121
        Me.txtYear31.Text = ""
        '
        'chk61
        '
        Me.chk61.Location = New System.Drawing.Point(240, 430)
        Me.chk61.Name = "chk61"
        Me.chk61.Size = New System.Drawing.Size(16, 16)
        Me.chk61.TabIndex = 119
        '
        'txtYear61
        '
        Me.txtYear61.BackColor = System.Drawing.Color.White
        Me.txtYear61.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear61.ForeColor = System.Drawing.Color.Black
        Me.txtYear61.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear61.Location = New System.Drawing.Point(104, 428)
        Me.txtYear61.Name = "txtYear61"
        Me.txtYear61.Size = New System.Drawing.Size(128, 22)
        Me.txtYear61.TabIndex = 118
        Me.txtYear61.Text = ""
        '
        'chk50
        '
        Me.chk50.Location = New System.Drawing.Point(240, 363)
        Me.chk50.Name = "chk50"
        Me.chk50.Size = New System.Drawing.Size(16, 16)
        Me.chk50.TabIndex = 93
        '
        'lblNName130
        '
        Me.lblNName130.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName130.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNName130.ForeColor = System.Drawing.Color.White
        Me.lblNName130.Location = New System.Drawing.Point(8, 582)
        Me.lblNName130.Name = "lblNName130"
        Me.lblNName130.Size = New System.Drawing.Size(96, 22)
        Me.lblNName130.TabIndex = 352
        Me.lblNName130.Text = "百三十回忌"
        Me.lblNName130.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName21
        '
        Me.lblNName21.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName21.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNName21.ForeColor = System.Drawing.Color.White
        Me.lblNName21.Location = New System.Drawing.Point(8, 120)
        Me.lblNName21.Name = "lblNName21"
        Me.lblNName21.Size = New System.Drawing.Size(96, 24)
        Me.lblNName21.TabIndex = 351
        Me.lblNName21.Text = "二十一回忌"
        Me.lblNName21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName55
        '
        Me.lblNName55.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName55.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName55.ForeColor = System.Drawing.Color.White
        Me.lblNName55.Location = New System.Drawing.Point(8, 384)
        Me.lblNName55.Name = "lblNName55"
        Me.lblNName55.Size = New System.Drawing.Size(96, 23)
        Me.lblNName55.TabIndex = 349
        Me.lblNName55.Text = "五十五回忌"
        Me.lblNName55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName100
        '
        Me.lblNName100.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName100.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName100.ForeColor = System.Drawing.Color.White
        Me.lblNName100.Location = New System.Drawing.Point(8, 560)
        Me.lblNName100.Name = "lblNName100"
        Me.lblNName100.Size = New System.Drawing.Size(96, 23)
        Me.lblNName100.TabIndex = 348
        Me.lblNName100.Text = "百回忌"
        Me.lblNName100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName90
        '
        Me.lblNName90.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName90.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName90.ForeColor = System.Drawing.Color.White
        Me.lblNName90.Location = New System.Drawing.Point(8, 538)
        Me.lblNName90.Name = "lblNName90"
        Me.lblNName90.Size = New System.Drawing.Size(96, 23)
        Me.lblNName90.TabIndex = 347
        Me.lblNName90.Text = "九十回忌"
        Me.lblNName90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName80
        '
        Me.lblNName80.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName80.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName80.ForeColor = System.Drawing.Color.White
        Me.lblNName80.Location = New System.Drawing.Point(8, 516)
        Me.lblNName80.Name = "lblNName80"
        Me.lblNName80.Size = New System.Drawing.Size(96, 23)
        Me.lblNName80.TabIndex = 346
        Me.lblNName80.Text = "八十回忌"
        Me.lblNName80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName70
        '
        Me.lblNName70.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName70.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName70.ForeColor = System.Drawing.Color.White
        Me.lblNName70.Location = New System.Drawing.Point(8, 472)
        Me.lblNName70.Name = "lblNName70"
        Me.lblNName70.Size = New System.Drawing.Size(96, 23)
        Me.lblNName70.TabIndex = 345
        Me.lblNName70.Text = "七十回忌"
        Me.lblNName70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName66
        '
        Me.lblNName66.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName66.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName66.ForeColor = System.Drawing.Color.White
        Me.lblNName66.Location = New System.Drawing.Point(8, 450)
        Me.lblNName66.Name = "lblNName66"
        Me.lblNName66.Size = New System.Drawing.Size(96, 23)
        Me.lblNName66.TabIndex = 344
        Me.lblNName66.Text = "六十六回忌"
        Me.lblNName66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName61
        '
        Me.lblNName61.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName61.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName61.ForeColor = System.Drawing.Color.White
        Me.lblNName61.Location = New System.Drawing.Point(8, 428)
        Me.lblNName61.Name = "lblNName61"
        Me.lblNName61.Size = New System.Drawing.Size(96, 23)
        Me.lblNName61.TabIndex = 343
        Me.lblNName61.Text = "六十一回忌"
        Me.lblNName61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName60
        '
        Me.lblNName60.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName60.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName60.ForeColor = System.Drawing.Color.White
        Me.lblNName60.Location = New System.Drawing.Point(8, 406)
        Me.lblNName60.Name = "lblNName60"
        Me.lblNName60.Size = New System.Drawing.Size(96, 23)
        Me.lblNName60.TabIndex = 342
        Me.lblNName60.Text = "六十回忌"
        Me.lblNName60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName50
        '
        Me.lblNName50.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName50.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName50.ForeColor = System.Drawing.Color.White
        Me.lblNName50.Location = New System.Drawing.Point(8, 362)
        Me.lblNName50.Name = "lblNName50"
        Me.lblNName50.Size = New System.Drawing.Size(96, 23)
        Me.lblNName50.TabIndex = 341
        Me.lblNName50.Text = "五十回忌"
        Me.lblNName50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName47
        '
        Me.lblNName47.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName47.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName47.ForeColor = System.Drawing.Color.White
        Me.lblNName47.Location = New System.Drawing.Point(8, 318)
        Me.lblNName47.Name = "lblNName47"
        Me.lblNName47.Size = New System.Drawing.Size(96, 23)
        Me.lblNName47.TabIndex = 340
        Me.lblNName47.Text = "四十七回忌"
        Me.lblNName47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName43
        '
        Me.lblNName43.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName43.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName43.ForeColor = System.Drawing.Color.White
        Me.lblNName43.Location = New System.Drawing.Point(8, 296)
        Me.lblNName43.Name = "lblNName43"
        Me.lblNName43.Size = New System.Drawing.Size(96, 23)
        Me.lblNName43.TabIndex = 339
        Me.lblNName43.Text = "四十三回忌"
        Me.lblNName43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName40
        '
        Me.lblNName40.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName40.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName40.ForeColor = System.Drawing.Color.White
        Me.lblNName40.Location = New System.Drawing.Point(8, 274)
        Me.lblNName40.Name = "lblNName40"
        Me.lblNName40.Size = New System.Drawing.Size(96, 23)
        Me.lblNName40.TabIndex = 338
        Me.lblNName40.Text = "四十回忌"
        Me.lblNName40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName37
        '
        Me.lblNName37.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName37.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName37.ForeColor = System.Drawing.Color.White
        Me.lblNName37.Location = New System.Drawing.Point(8, 252)
        Me.lblNName37.Name = "lblNName37"
        Me.lblNName37.Size = New System.Drawing.Size(96, 23)
        Me.lblNName37.TabIndex = 337
        Me.lblNName37.Text = "三十七回忌"
        Me.lblNName37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName33
        '
        Me.lblNName33.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName33.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName33.ForeColor = System.Drawing.Color.White
        Me.lblNName33.Location = New System.Drawing.Point(8, 230)
        Me.lblNName33.Name = "lblNName33"
        Me.lblNName33.Size = New System.Drawing.Size(96, 23)
        Me.lblNName33.TabIndex = 336
        Me.lblNName33.Text = "三十三回忌"
        Me.lblNName33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName31
        '
        Me.lblNName31.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName31.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName31.ForeColor = System.Drawing.Color.White
        Me.lblNName31.Location = New System.Drawing.Point(8, 208)
        Me.lblNName31.Name = "lblNName31"
        Me.lblNName31.Size = New System.Drawing.Size(96, 23)
        Me.lblNName31.TabIndex = 335
        Me.lblNName31.Text = "三十一回忌"
        Me.lblNName31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName27
        '
        Me.lblNName27.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName27.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName27.ForeColor = System.Drawing.Color.White
        Me.lblNName27.Location = New System.Drawing.Point(8, 186)
        Me.lblNName27.Name = "lblNName27"
        Me.lblNName27.Size = New System.Drawing.Size(96, 23)
        Me.lblNName27.TabIndex = 334
        Me.lblNName27.Text = "二十七回忌"
        Me.lblNName27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName25
        '
        Me.lblNName25.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName25.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName25.ForeColor = System.Drawing.Color.White
        Me.lblNName25.Location = New System.Drawing.Point(8, 164)
        Me.lblNName25.Name = "lblNName25"
        Me.lblNName25.Size = New System.Drawing.Size(96, 23)
        Me.lblNName25.TabIndex = 333
        Me.lblNName25.Text = "二十五回忌"
        Me.lblNName25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName23
        '
        Me.lblNName23.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName23.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName23.ForeColor = System.Drawing.Color.White
        Me.lblNName23.Location = New System.Drawing.Point(8, 142)
        Me.lblNName23.Name = "lblNName23"
        Me.lblNName23.Size = New System.Drawing.Size(96, 23)
        Me.lblNName23.TabIndex = 332
        Me.lblNName23.Text = "二十三回忌"
        Me.lblNName23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName17
        '
        Me.lblNName17.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName17.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName17.ForeColor = System.Drawing.Color.White
        Me.lblNName17.Location = New System.Drawing.Point(8, 97)
        Me.lblNName17.Name = "lblNName17"
        Me.lblNName17.Size = New System.Drawing.Size(96, 24)
        Me.lblNName17.TabIndex = 331
        Me.lblNName17.Text = "十七回忌"
        Me.lblNName17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName1
        '
        Me.lblNName1.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName1.ForeColor = System.Drawing.Color.White
        Me.lblNName1.Location = New System.Drawing.Point(8, 10)
        Me.lblNName1.Name = "lblNName1"
        Me.lblNName1.Size = New System.Drawing.Size(96, 22)
        Me.lblNName1.TabIndex = 327
        Me.lblNName1.Text = "一周忌"
        Me.lblNName1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName3
        '
        Me.lblNName3.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName3.ForeColor = System.Drawing.Color.White
        Me.lblNName3.Location = New System.Drawing.Point(8, 31)
        Me.lblNName3.Name = "lblNName3"
        Me.lblNName3.Size = New System.Drawing.Size(96, 23)
        Me.lblNName3.TabIndex = 328
        Me.lblNName3.Text = "三回忌"
        Me.lblNName3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName7
        '
        Me.lblNName7.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName7.ForeColor = System.Drawing.Color.White
        Me.lblNName7.Location = New System.Drawing.Point(8, 53)
        Me.lblNName7.Name = "lblNName7"
        Me.lblNName7.Size = New System.Drawing.Size(96, 23)
        Me.lblNName7.TabIndex = 329
        Me.lblNName7.Text = "七回忌"
        Me.lblNName7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNName13
        '
        Me.lblNName13.BackColor = System.Drawing.Color.ForestGreen
        Me.lblNName13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNName13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!)
        Me.lblNName13.ForeColor = System.Drawing.Color.White
        Me.lblNName13.Location = New System.Drawing.Point(8, 75)
        Me.lblNName13.Name = "lblNName13"
        Me.lblNName13.Size = New System.Drawing.Size(96, 23)
        Me.lblNName13.TabIndex = 330
        Me.lblNName13.Text = "十三回忌"
        Me.lblNName13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    End Sub
#End Region
End Class
