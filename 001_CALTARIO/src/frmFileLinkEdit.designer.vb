Partial Class frmFileLinkEdit
#Region "Windows フォーム デザイナで生成されたコード "
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	
	Friend WithEvents txtHouseNo As System.Windows.Forms.TextBox
	Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
	Friend WithEvents lblID As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents btnSelectHuman As System.Windows.Forms.Button
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents txtFileName As System.Windows.Forms.TextBox
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents btnEnd As System.Windows.Forms.Button
	Friend WithEvents btnRegister As System.Windows.Forms.Button
	Friend WithEvents btnDelete As System.Windows.Forms.Button
	Friend WithEvents btnNextRegister As System.Windows.Forms.Button
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents txtHousehold As System.Windows.Forms.TextBox
	Friend WithEvents txtLinkDate As System.Windows.Forms.TextBox
	Friend WithEvents txtTitle As System.Windows.Forms.TextBox
	Friend WithEvents txtMemo1 As System.Windows.Forms.TextBox
	Friend WithEvents btnSelectFile As System.Windows.Forms.Button
	Friend WithEvents btnHumanClear As System.Windows.Forms.Button
	Friend WithEvents lblDestinationFolder As System.Windows.Forms.Label
	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタは使わないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFileLinkEdit))
        Me.txtHousehold = New System.Windows.Forms.TextBox
        Me.txtHouseNo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtLinkDate = New System.Windows.Forms.TextBox
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar
        Me.lblID = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSelectHuman = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMemo1 = New System.Windows.Forms.TextBox
        Me.btnSelectFile = New System.Windows.Forms.Button
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnEnd = New System.Windows.Forms.Button
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnNextRegister = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnHumanClear = New System.Windows.Forms.Button
        Me.lblDestinationFolder = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtHousehold
        '
        Me.txtHousehold.BackColor = System.Drawing.Color.SeaShell
        Me.txtHousehold.Enabled = False
        Me.txtHousehold.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtHousehold.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHousehold.Location = New System.Drawing.Point(256, 32)
        Me.txtHousehold.Name = "txtHousehold"
        Me.txtHousehold.Size = New System.Drawing.Size(160, 23)
        Me.txtHousehold.TabIndex = 11
        Me.txtHousehold.Text = ""
        '
        'txtHouseNo
        '
        Me.txtHouseNo.BackColor = System.Drawing.Color.SeaShell
        Me.txtHouseNo.Enabled = False
        Me.txtHouseNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtHouseNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHouseNo.Location = New System.Drawing.Point(416, 32)
        Me.txtHouseNo.Name = "txtHouseNo"
        Me.txtHouseNo.Size = New System.Drawing.Size(64, 23)
        Me.txtHouseNo.TabIndex = 12
        Me.txtHouseNo.Text = ""
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.ForestGreen
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(152, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 25)
        Me.Label4.TabIndex = 313
        Me.Label4.Text = "日付"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLinkDate
        '
        Me.txtLinkDate.BackColor = System.Drawing.Color.White
        Me.txtLinkDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtLinkDate.ForeColor = System.Drawing.Color.Black
        Me.txtLinkDate.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtLinkDate.Location = New System.Drawing.Point(256, 8)
        Me.txtLinkDate.Name = "txtLinkDate"
        Me.txtLinkDate.Size = New System.Drawing.Size(152, 23)
        Me.txtLinkDate.TabIndex = 0
        Me.txtLinkDate.Text = ""
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(8, 8)
        Me.MonthCalendar1.MaxSelectionCount = 1
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 10
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(416, 8)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(40, 16)
        Me.lblID.TabIndex = 314
        Me.lblID.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.ForestGreen
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(152, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 25)
        Me.Label1.TabIndex = 315
        Me.Label1.Text = "世帯主"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSelectHuman
        '
        Me.btnSelectHuman.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSelectHuman.Location = New System.Drawing.Point(480, 32)
        Me.btnSelectHuman.Name = "btnSelectHuman"
        Me.btnSelectHuman.Size = New System.Drawing.Size(128, 24)
        Me.btnSelectHuman.TabIndex = 1
        Me.btnSelectHuman.Text = "世帯主/戸主を選択"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.ForestGreen
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(152, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 25)
        Me.Label2.TabIndex = 317
        Me.Label2.Text = "文書タイトル"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTitle
        '
        Me.txtTitle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTitle.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtTitle.Location = New System.Drawing.Point(256, 56)
        Me.txtTitle.MaxLength = 30
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(464, 23)
        Me.txtTitle.TabIndex = 2
        Me.txtTitle.Text = ""
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.ForestGreen
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(152, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 104)
        Me.Label5.TabIndex = 324
        Me.Label5.Text = "概要"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMemo1
        '
        Me.txtMemo1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMemo1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtMemo1.Location = New System.Drawing.Point(256, 80)
        Me.txtMemo1.Multiline = True
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo1.Size = New System.Drawing.Size(464, 104)
        Me.txtMemo1.TabIndex = 3
        Me.txtMemo1.Text = ""
        '
        'btnSelectFile
        '
        Me.btnSelectFile.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelectFile.Location = New System.Drawing.Point(624, 208)
        Me.btnSelectFile.Name = "btnSelectFile"
        Me.btnSelectFile.Size = New System.Drawing.Size(96, 24)
        Me.btnSelectFile.TabIndex = 5
        Me.btnSelectFile.Text = "選択"
        '
        'txtFileName
        '
        Me.txtFileName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFileName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFileName.Location = New System.Drawing.Point(256, 184)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFileName.Size = New System.Drawing.Size(464, 23)
        Me.txtFileName.TabIndex = 4
        Me.txtFileName.Text = ""
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.ForestGreen
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(152, 183)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 24)
        Me.Label3.TabIndex = 327
        Me.Label3.Text = "元ファイル名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnEnd)
        Me.Panel2.Controls.Add(Me.btnRegister)
        Me.Panel2.Controls.Add(Me.btnDelete)
        Me.Panel2.Controls.Add(Me.btnNextRegister)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 239)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(730, 56)
        Me.Panel2.TabIndex = 328
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(520, 8)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(160, 40)
        Me.btnEnd.TabIndex = 8
        '
        'btnRegister
        '
        Me.btnRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRegister.Location = New System.Drawing.Point(200, 8)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(160, 40)
        Me.btnRegister.TabIndex = 6
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(40, 8)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(160, 40)
        Me.btnDelete.TabIndex = 9
        Me.btnDelete.Text = "情報削除"
        '
        'btnNextRegister
        '
        Me.btnNextRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNextRegister.Location = New System.Drawing.Point(360, 8)
        Me.btnNextRegister.Name = "btnNextRegister"
        Me.btnNextRegister.Size = New System.Drawing.Size(160, 40)
        Me.btnNextRegister.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(256, 216)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(328, 23)
        Me.Label6.TabIndex = 329
        Me.Label6.Text = "※登録するとファイルはcaltario\filelinkフォルダへコピーされます。"
        Me.Label6.Visible = False
        '
        'btnHumanClear
        '
        Me.btnHumanClear.Location = New System.Drawing.Point(608, 32)
        Me.btnHumanClear.Name = "btnHumanClear"
        Me.btnHumanClear.Size = New System.Drawing.Size(112, 24)
        Me.btnHumanClear.TabIndex = 331
        Me.btnHumanClear.Text = "世帯主情報クリア"
        '
        'lblDestinationFolder
        '
        Me.lblDestinationFolder.Location = New System.Drawing.Point(472, 8)
        Me.lblDestinationFolder.Name = "lblDestinationFolder"
        Me.lblDestinationFolder.Size = New System.Drawing.Size(40, 16)
        Me.lblDestinationFolder.TabIndex = 332
        Me.lblDestinationFolder.Visible = False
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
        'frmFileLinkEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(730, 295)
        Me.Controls.Add(Me.lblDestinationFolder)
        Me.Controls.Add(Me.btnHumanClear)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnSelectFile)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.txtMemo1)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.txtLinkDate)
        Me.Controls.Add(Me.txtHousehold)
        Me.Controls.Add(Me.txtHouseNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSelectHuman)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmFileLinkEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "外部ファイルリンク詳細情報"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
