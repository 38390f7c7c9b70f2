Partial Class frmKamokuSettingEdit
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナーで生成されたコード "

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents txtNarabi As System.Windows.Forms.TextBox
    Friend WithEvents lstShuushiKB As System.Windows.Forms.ComboBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents txtSKamoku As System.Windows.Forms.TextBox
    Friend WithEvents btnNotRegister As System.Windows.Forms.Button
    Friend WithEvents btnNextRegister As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents lblSID As System.Windows.Forms.Label
    Friend WithEvents lblCID As System.Windows.Forms.Label
    Friend WithEvents lblDID As System.Windows.Forms.Label
    Friend WithEvents txtDKamoku As System.Windows.Forms.TextBox
    Friend WithEvents txtCKamoku As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnCList As System.Windows.Forms.Button
    Friend WithEvents btnDList As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtYosan As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmKamokuSettingEdit))
        Me.txtNarabi = New System.Windows.Forms.TextBox
        Me.lstShuushiKB = New System.Windows.Forms.ComboBox
        Me.lblID = New System.Windows.Forms.Label
        Me.txtSKamoku = New System.Windows.Forms.TextBox
        Me.lblSID = New System.Windows.Forms.Label
        Me.lblCID = New System.Windows.Forms.Label
        Me.lblDID = New System.Windows.Forms.Label
        Me.btnNotRegister = New System.Windows.Forms.Button
        Me.btnNextRegister = New System.Windows.Forms.Button
        Me.btnRegister = New System.Windows.Forms.Button
        Me.txtDKamoku = New System.Windows.Forms.TextBox
        Me.txtCKamoku = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.btnCList = New System.Windows.Forms.Button
        Me.btnDList = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtYosan = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNarabi
        '
        Me.txtNarabi.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtNarabi.Location = New System.Drawing.Point(128, 152)
        Me.txtNarabi.Name = "txtNarabi"
        Me.txtNarabi.Size = New System.Drawing.Size(80, 23)
        Me.txtNarabi.TabIndex = 7
        Me.txtNarabi.Text = ""
        Me.txtNarabi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lstShuushiKB
        '
        Me.lstShuushiKB.Items.AddRange(New Object() {"収入", "支出"})
        Me.lstShuushiKB.Location = New System.Drawing.Point(128, 32)
        Me.lstShuushiKB.Name = "lstShuushiKB"
        Me.lstShuushiKB.Size = New System.Drawing.Size(80, 24)
        Me.lstShuushiKB.TabIndex = 0
        Me.lstShuushiKB.Text = "収入"
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID.Location = New System.Drawing.Point(128, 8)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(100, 24)
        Me.lblID.TabIndex = 21
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSKamoku
        '
        Me.txtSKamoku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSKamoku.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtSKamoku.Location = New System.Drawing.Point(128, 104)
        Me.txtSKamoku.Name = "txtSKamoku"
        Me.txtSKamoku.Size = New System.Drawing.Size(312, 23)
        Me.txtSKamoku.TabIndex = 5
        Me.txtSKamoku.Text = ""
        '
        'lblSID
        '
        Me.lblSID.Location = New System.Drawing.Point(328, 40)
        Me.lblSID.Name = "lblSID"
        Me.lblSID.Size = New System.Drawing.Size(88, 23)
        Me.lblSID.TabIndex = 111
        Me.lblSID.Text = "SkamokuNo"
        Me.lblSID.Visible = False
        '
        'lblCID
        '
        Me.lblCID.Location = New System.Drawing.Point(232, 40)
        Me.lblCID.Name = "lblCID"
        Me.lblCID.Size = New System.Drawing.Size(88, 23)
        Me.lblCID.TabIndex = 110
        Me.lblCID.Text = "CkamokuNo"
        Me.lblCID.Visible = False
        '
        'lblDID
        '
        Me.lblDID.Location = New System.Drawing.Point(320, 0)
        Me.lblDID.Name = "lblDID"
        Me.lblDID.Size = New System.Drawing.Size(88, 23)
        Me.lblDID.TabIndex = 109
        Me.lblDID.Text = "DkamokuNo"
        Me.lblDID.Visible = False
        '
        'btnNotRegister
        '
        Me.btnNotRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnNotRegister.Location = New System.Drawing.Point(312, 208)
        Me.btnNotRegister.Name = "btnNotRegister"
        Me.btnNotRegister.Size = New System.Drawing.Size(176, 40)
        Me.btnNotRegister.TabIndex = 12
        '
        'btnNextRegister
        '
        Me.btnNextRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnNextRegister.Location = New System.Drawing.Point(160, 208)
        Me.btnNextRegister.Name = "btnNextRegister"
        Me.btnNextRegister.Size = New System.Drawing.Size(152, 40)
        Me.btnNextRegister.TabIndex = 11
        '
        'btnRegister
        '
        Me.btnRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnRegister.Location = New System.Drawing.Point(16, 208)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(144, 40)
        Me.btnRegister.TabIndex = 10
        '
        'txtDKamoku
        '
        Me.txtDKamoku.BackColor = System.Drawing.Color.White
        Me.txtDKamoku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDKamoku.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtDKamoku.Location = New System.Drawing.Point(128, 56)
        Me.txtDKamoku.Name = "txtDKamoku"
        Me.txtDKamoku.ReadOnly = True
        Me.txtDKamoku.Size = New System.Drawing.Size(312, 23)
        Me.txtDKamoku.TabIndex = 1
        Me.txtDKamoku.Text = ""
        '
        'txtCKamoku
        '
        Me.txtCKamoku.BackColor = System.Drawing.Color.White
        Me.txtCKamoku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCKamoku.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtCKamoku.Location = New System.Drawing.Point(128, 80)
        Me.txtCKamoku.Name = "txtCKamoku"
        Me.txtCKamoku.ReadOnly = True
        Me.txtCKamoku.Size = New System.Drawing.Size(312, 23)
        Me.txtCKamoku.TabIndex = 3
        Me.txtCKamoku.Text = ""
        '
        'CheckBox1
        '
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(136, 176)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 8
        Me.CheckBox1.Text = "使用する"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(248, 176)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 9
        Me.CheckBox2.Text = "使用しない"
        '
        'btnCList
        '
        Me.btnCList.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.btnCList.Location = New System.Drawing.Point(440, 80)
        Me.btnCList.Name = "btnCList"
        Me.btnCList.Size = New System.Drawing.Size(64, 24)
        Me.btnCList.TabIndex = 4
        Me.btnCList.Text = "呼出"
        '
        'btnDList
        '
        Me.btnDList.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.btnDList.Location = New System.Drawing.Point(440, 56)
        Me.btnDList.Name = "btnDList"
        Me.btnDList.Size = New System.Drawing.Size(64, 24)
        Me.btnDList.TabIndex = 2
        Me.btnDList.Text = "呼出"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Location = New System.Drawing.Point(8, 256)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(480, 152)
        Me.Panel1.TabIndex = 190
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(104, 104)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 24)
        Me.PictureBox3.TabIndex = 196
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(104, 64)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 24)
        Me.PictureBox2.TabIndex = 195
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(104, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 24)
        Me.PictureBox1.TabIndex = 194
        Me.PictureBox1.TabStop = False
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(16, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(344, 16)
        Me.Label16.TabIndex = 193
        Me.Label16.Text = "入力が終わったら登録ボタンをクリックしてください。"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(16, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(400, 24)
        Me.Label13.TabIndex = 191
        Me.Label13.Text = "②③は呼出ボタンをクリックして選択入力して下さい。"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(16, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(400, 24)
        Me.Label12.TabIndex = 190
        Me.Label12.Text = "①は選択して下さい。"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(296, 16)
        Me.Label11.TabIndex = 189
        Me.Label11.Text = "④⑤は手入力してください。"
        '
        'txtYosan
        '
        Me.txtYosan.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtYosan.Location = New System.Drawing.Point(128, 128)
        Me.txtYosan.Name = "txtYosan"
        Me.txtYosan.Size = New System.Drawing.Size(144, 23)
        Me.txtYosan.TabIndex = 6
        Me.txtYosan.Text = ""
        Me.txtYosan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.ForestGreen
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(8, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 25)
        Me.Label36.TabIndex = 310
        Me.Label36.Text = "通番"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.ForestGreen
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(8, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 25)
        Me.Label8.TabIndex = 311
        Me.Label8.Text = "①　区分"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.ForestGreen
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(8, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 25)
        Me.Label9.TabIndex = 312
        Me.Label9.Text = "②　大科目"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.ForestGreen
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(8, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 25)
        Me.Label10.TabIndex = 313
        Me.Label10.Text = "③　中科目"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.ForestGreen
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(8, 104)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 25)
        Me.Label15.TabIndex = 314
        Me.Label15.Text = "④　小科目"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.ForestGreen
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(8, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 25)
        Me.Label17.TabIndex = 315
        Me.Label17.Text = "予算額"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.ForestGreen
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(8, 152)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 25)
        Me.Label18.TabIndex = 316
        Me.Label18.Text = "並び順"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.ForestGreen
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(8, 176)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 23)
        Me.Label19.TabIndex = 317
        Me.Label19.Text = "項目使用区分"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'frmKamokuSettingEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
        Me.ClientSize = New System.Drawing.Size(514, 419)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txtYosan)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCList)
        Me.Controls.Add(Me.btnDList)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.txtCKamoku)
        Me.Controls.Add(Me.txtDKamoku)
        Me.Controls.Add(Me.txtNarabi)
        Me.Controls.Add(Me.txtSKamoku)
        Me.Controls.Add(Me.btnNotRegister)
        Me.Controls.Add(Me.btnNextRegister)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.lblSID)
        Me.Controls.Add(Me.lblCID)
        Me.Controls.Add(Me.lblDID)
        Me.Controls.Add(Me.lstShuushiKB)
        Me.Controls.Add(Me.lblID)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmKamokuSettingEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "勘定科目編集"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
