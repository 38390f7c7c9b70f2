Partial Class frmGakkiEdit
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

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

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHouseNo As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectHuman As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnNextRegister As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSetainushi As System.Windows.Forms.TextBox
    Friend WithEvents txtDayNo As System.Windows.Forms.TextBox
    Friend WithEvents cmbMonthOrder As System.Windows.Forms.ComboBox
    Friend WithEvents ckMonth12 As System.Windows.Forms.CheckBox
    Friend WithEvents ckMonth11 As System.Windows.Forms.CheckBox
    Friend WithEvents ckMonth10 As System.Windows.Forms.CheckBox
    Friend WithEvents ckMonth9 As System.Windows.Forms.CheckBox
    Friend WithEvents ckMonth8 As System.Windows.Forms.CheckBox
    Friend WithEvents ckMonth7 As System.Windows.Forms.CheckBox
    Friend WithEvents ckMonth6 As System.Windows.Forms.CheckBox
    Friend WithEvents ckMonth5 As System.Windows.Forms.CheckBox
    Friend WithEvents ckMonth4 As System.Windows.Forms.CheckBox
    Friend WithEvents ckMonth3 As System.Windows.Forms.CheckBox
    Friend WithEvents ckMonth2 As System.Windows.Forms.CheckBox
    Friend WithEvents ckMonth1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbWeekDayNo As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWeekNo As System.Windows.Forms.ComboBox
    Friend WithEvents rdKubun3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdKubun2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdKubun1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtMinuteNo As System.Windows.Forms.TextBox
    Friend WithEvents cmbTimeKB As System.Windows.Forms.ComboBox
    Friend WithEvents txtHourNo As System.Windows.Forms.TextBox
    Friend WithEvents btnOld As System.Windows.Forms.Button
    Friend WithEvents txtMemo1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTantou As System.Windows.Forms.TextBox
    Friend WithEvents btnTantou As System.Windows.Forms.Button
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnBikou2 As System.Windows.Forms.Button
    Friend WithEvents btnBikou1 As System.Windows.Forms.Button
    Friend WithEvents txtBikou2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBikou1 As System.Windows.Forms.TextBox
    Friend WithEvents lblBikou2 As System.Windows.Forms.Label
    Friend WithEvents lblBikou1 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGakkiEdit))
        Me.txtDayNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSetainushi = New System.Windows.Forms.TextBox()
        Me.txtHouseNo = New System.Windows.Forms.TextBox()
        Me.btnSelectHuman = New System.Windows.Forms.Button()
        Me.cmbMonthOrder = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ckMonth12 = New System.Windows.Forms.CheckBox()
        Me.ckMonth11 = New System.Windows.Forms.CheckBox()
        Me.ckMonth10 = New System.Windows.Forms.CheckBox()
        Me.ckMonth9 = New System.Windows.Forms.CheckBox()
        Me.ckMonth8 = New System.Windows.Forms.CheckBox()
        Me.ckMonth7 = New System.Windows.Forms.CheckBox()
        Me.ckMonth6 = New System.Windows.Forms.CheckBox()
        Me.ckMonth5 = New System.Windows.Forms.CheckBox()
        Me.ckMonth4 = New System.Windows.Forms.CheckBox()
        Me.ckMonth3 = New System.Windows.Forms.CheckBox()
        Me.ckMonth2 = New System.Windows.Forms.CheckBox()
        Me.ckMonth1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbWeekDayNo = New System.Windows.Forms.ComboBox()
        Me.cmbWeekNo = New System.Windows.Forms.ComboBox()
        Me.rdKubun3 = New System.Windows.Forms.RadioButton()
        Me.rdKubun2 = New System.Windows.Forms.RadioButton()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.rdKubun1 = New System.Windows.Forms.RadioButton()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.btnNextRegister = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtMinuteNo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbTimeKB = New System.Windows.Forms.ComboBox()
        Me.txtHourNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblBikou2 = New System.Windows.Forms.Label()
        Me.lblBikou1 = New System.Windows.Forms.Label()
        Me.btnBikou2 = New System.Windows.Forms.Button()
        Me.btnBikou1 = New System.Windows.Forms.Button()
        Me.txtBikou2 = New System.Windows.Forms.TextBox()
        Me.txtBikou1 = New System.Windows.Forms.TextBox()
        Me.btnOld = New System.Windows.Forms.Button()
        Me.txtMemo1 = New System.Windows.Forms.TextBox()
        Me.txtTantou = New System.Windows.Forms.TextBox()
        Me.btnTantou = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDayNo
        '
        Me.txtDayNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDayNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDayNo.Location = New System.Drawing.Point(102, 24)
        Me.txtDayNo.Name = "txtDayNo"
        Me.txtDayNo.Size = New System.Drawing.Size(32, 23)
        Me.txtDayNo.TabIndex = 17
        Me.txtDayNo.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(137, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 23)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "日"
        '
        'txtSetainushi
        '
        Me.txtSetainushi.BackColor = System.Drawing.Color.SeaShell
        Me.txtSetainushi.Enabled = False
        Me.txtSetainushi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSetainushi.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSetainushi.Location = New System.Drawing.Point(112, 8)
        Me.txtSetainushi.Name = "txtSetainushi"
        Me.txtSetainushi.Size = New System.Drawing.Size(168, 23)
        Me.txtSetainushi.TabIndex = 47
        Me.txtSetainushi.Text = ""
        '
        'txtHouseNo
        '
        Me.txtHouseNo.BackColor = System.Drawing.Color.SeaShell
        Me.txtHouseNo.Enabled = False
        Me.txtHouseNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtHouseNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHouseNo.Location = New System.Drawing.Point(280, 8)
        Me.txtHouseNo.Name = "txtHouseNo"
        Me.txtHouseNo.Size = New System.Drawing.Size(72, 23)
        Me.txtHouseNo.TabIndex = 49
        Me.txtHouseNo.Text = ""
        '
        'btnSelectHuman
        '
        Me.btnSelectHuman.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSelectHuman.Location = New System.Drawing.Point(352, 8)
        Me.btnSelectHuman.Name = "btnSelectHuman"
        Me.btnSelectHuman.Size = New System.Drawing.Size(96, 24)
        Me.btnSelectHuman.TabIndex = 0
        Me.btnSelectHuman.Text = "世帯主選択"
        '
        'cmbMonthOrder
        '
        Me.cmbMonthOrder.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbMonthOrder.Items.AddRange(New Object() {"毎月", "指定月"})
        Me.cmbMonthOrder.Location = New System.Drawing.Point(16, 64)
        Me.cmbMonthOrder.Name = "cmbMonthOrder"
        Me.cmbMonthOrder.Size = New System.Drawing.Size(72, 24)
        Me.cmbMonthOrder.TabIndex = 3
        Me.cmbMonthOrder.Text = "毎月"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.ckMonth12, Me.ckMonth11, Me.ckMonth10, Me.ckMonth9, Me.ckMonth8, Me.ckMonth7, Me.ckMonth6, Me.ckMonth5, Me.ckMonth4, Me.ckMonth3, Me.ckMonth2, Me.ckMonth1})
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(96, 64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(344, 96)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "指定月の場合"
        '
        'ckMonth12
        '
        Me.ckMonth12.Checked = True
        Me.ckMonth12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckMonth12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckMonth12.Location = New System.Drawing.Point(264, 56)
        Me.ckMonth12.Name = "ckMonth12"
        Me.ckMonth12.Size = New System.Drawing.Size(56, 32)
        Me.ckMonth12.TabIndex = 15
        Me.ckMonth12.Text = "12月"
        '
        'ckMonth11
        '
        Me.ckMonth11.Checked = True
        Me.ckMonth11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckMonth11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckMonth11.Location = New System.Drawing.Point(208, 56)
        Me.ckMonth11.Name = "ckMonth11"
        Me.ckMonth11.Size = New System.Drawing.Size(56, 32)
        Me.ckMonth11.TabIndex = 14
        Me.ckMonth11.Text = "11月"
        '
        'ckMonth10
        '
        Me.ckMonth10.Checked = True
        Me.ckMonth10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckMonth10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckMonth10.Location = New System.Drawing.Point(160, 56)
        Me.ckMonth10.Name = "ckMonth10"
        Me.ckMonth10.Size = New System.Drawing.Size(56, 32)
        Me.ckMonth10.TabIndex = 13
        Me.ckMonth10.Text = "10月"
        '
        'ckMonth9
        '
        Me.ckMonth9.Checked = True
        Me.ckMonth9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckMonth9.Location = New System.Drawing.Point(112, 56)
        Me.ckMonth9.Name = "ckMonth9"
        Me.ckMonth9.Size = New System.Drawing.Size(48, 32)
        Me.ckMonth9.TabIndex = 12
        Me.ckMonth9.Text = "9月"
        '
        'ckMonth8
        '
        Me.ckMonth8.Checked = True
        Me.ckMonth8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckMonth8.Location = New System.Drawing.Point(64, 56)
        Me.ckMonth8.Name = "ckMonth8"
        Me.ckMonth8.Size = New System.Drawing.Size(48, 32)
        Me.ckMonth8.TabIndex = 11
        Me.ckMonth8.Text = "8月"
        '
        'ckMonth7
        '
        Me.ckMonth7.Checked = True
        Me.ckMonth7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckMonth7.Location = New System.Drawing.Point(16, 56)
        Me.ckMonth7.Name = "ckMonth7"
        Me.ckMonth7.Size = New System.Drawing.Size(48, 32)
        Me.ckMonth7.TabIndex = 10
        Me.ckMonth7.Text = "7月"
        '
        'ckMonth6
        '
        Me.ckMonth6.Checked = True
        Me.ckMonth6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckMonth6.Location = New System.Drawing.Point(264, 24)
        Me.ckMonth6.Name = "ckMonth6"
        Me.ckMonth6.Size = New System.Drawing.Size(48, 32)
        Me.ckMonth6.TabIndex = 9
        Me.ckMonth6.Text = "6月"
        '
        'ckMonth5
        '
        Me.ckMonth5.Checked = True
        Me.ckMonth5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckMonth5.Location = New System.Drawing.Point(208, 24)
        Me.ckMonth5.Name = "ckMonth5"
        Me.ckMonth5.Size = New System.Drawing.Size(48, 32)
        Me.ckMonth5.TabIndex = 8
        Me.ckMonth5.Text = "5月"
        '
        'ckMonth4
        '
        Me.ckMonth4.Checked = True
        Me.ckMonth4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckMonth4.Location = New System.Drawing.Point(160, 24)
        Me.ckMonth4.Name = "ckMonth4"
        Me.ckMonth4.Size = New System.Drawing.Size(48, 32)
        Me.ckMonth4.TabIndex = 7
        Me.ckMonth4.Text = "4月"
        '
        'ckMonth3
        '
        Me.ckMonth3.Checked = True
        Me.ckMonth3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckMonth3.Location = New System.Drawing.Point(112, 24)
        Me.ckMonth3.Name = "ckMonth3"
        Me.ckMonth3.Size = New System.Drawing.Size(48, 32)
        Me.ckMonth3.TabIndex = 6
        Me.ckMonth3.Text = "3月"
        '
        'ckMonth2
        '
        Me.ckMonth2.Checked = True
        Me.ckMonth2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckMonth2.Location = New System.Drawing.Point(64, 24)
        Me.ckMonth2.Name = "ckMonth2"
        Me.ckMonth2.Size = New System.Drawing.Size(48, 32)
        Me.ckMonth2.TabIndex = 5
        Me.ckMonth2.Text = "2月"
        '
        'ckMonth1
        '
        Me.ckMonth1.Checked = True
        Me.ckMonth1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckMonth1.Location = New System.Drawing.Point(16, 24)
        Me.ckMonth1.Name = "ckMonth1"
        Me.ckMonth1.Size = New System.Drawing.Size(48, 32)
        Me.ckMonth1.TabIndex = 4
        Me.ckMonth1.Text = "1月"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbWeekDayNo, Me.cmbWeekNo, Me.rdKubun3, Me.rdKubun2, Me.ComboBox2, Me.rdKubun1, Me.txtDayNo, Me.Label2})
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(19, 160)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(421, 104)
        Me.GroupBox2.TabIndex = 53
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "月参り日"
        '
        'cmbWeekDayNo
        '
        Me.cmbWeekDayNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbWeekDayNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbWeekDayNo.Items.AddRange(New Object() {"", "日曜日", "月曜日", "火曜日", "水曜日", "木曜日", "金曜日", "土曜日"})
        Me.cmbWeekDayNo.Location = New System.Drawing.Point(184, 72)
        Me.cmbWeekDayNo.Name = "cmbWeekDayNo"
        Me.cmbWeekDayNo.Size = New System.Drawing.Size(72, 24)
        Me.cmbWeekDayNo.TabIndex = 22
        '
        'cmbWeekNo
        '
        Me.cmbWeekNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbWeekNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbWeekNo.Items.AddRange(New Object() {"", "第1", "第2", "第3", "第4", "第5"})
        Me.cmbWeekNo.Location = New System.Drawing.Point(104, 72)
        Me.cmbWeekNo.Name = "cmbWeekNo"
        Me.cmbWeekNo.Size = New System.Drawing.Size(80, 24)
        Me.cmbWeekNo.TabIndex = 21
        '
        'rdKubun3
        '
        Me.rdKubun3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdKubun3.Location = New System.Drawing.Point(16, 72)
        Me.rdKubun3.Name = "rdKubun3"
        Me.rdKubun3.TabIndex = 20
        Me.rdKubun3.Text = "指定曜日"
        '
        'rdKubun2
        '
        Me.rdKubun2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdKubun2.Location = New System.Drawing.Point(16, 48)
        Me.rdKubun2.Name = "rdKubun2"
        Me.rdKubun2.Size = New System.Drawing.Size(16, 24)
        Me.rdKubun2.TabIndex = 18
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ComboBox2.Items.AddRange(New Object() {"末日"})
        Me.ComboBox2.Location = New System.Drawing.Point(32, 48)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(64, 24)
        Me.ComboBox2.TabIndex = 19
        Me.ComboBox2.Text = "末日"
        '
        'rdKubun1
        '
        Me.rdKubun1.Checked = True
        Me.rdKubun1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdKubun1.Location = New System.Drawing.Point(16, 24)
        Me.rdKubun1.Name = "rdKubun1"
        Me.rdKubun1.Size = New System.Drawing.Size(80, 24)
        Me.rdKubun1.TabIndex = 16
        Me.rdKubun1.TabStop = True
        Me.rdKubun1.Text = "指定日"
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(288, 552)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(160, 40)
        Me.btnEnd.TabIndex = 34
        '
        'btnRegister
        '
        Me.btnRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRegister.Location = New System.Drawing.Point(8, 552)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(128, 40)
        Me.btnRegister.TabIndex = 32
        '
        'btnNextRegister
        '
        Me.btnNextRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNextRegister.Location = New System.Drawing.Point(136, 552)
        Me.btnNextRegister.Name = "btnNextRegister"
        Me.btnNextRegister.Size = New System.Drawing.Size(152, 40)
        Me.btnNextRegister.TabIndex = 33
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtMinuteNo, Me.Label4, Me.cmbTimeKB, Me.txtHourNo, Me.Label1})
        Me.GroupBox3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(19, 272)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(421, 61)
        Me.GroupBox3.TabIndex = 57
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "時間"
        '
        'txtMinuteNo
        '
        Me.txtMinuteNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMinuteNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMinuteNo.Location = New System.Drawing.Point(147, 23)
        Me.txtMinuteNo.Name = "txtMinuteNo"
        Me.txtMinuteNo.Size = New System.Drawing.Size(28, 23)
        Me.txtMinuteNo.TabIndex = 25
        Me.txtMinuteNo.Text = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(172, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 23)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "分"
        '
        'cmbTimeKB
        '
        Me.cmbTimeKB.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTimeKB.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbTimeKB.Items.AddRange(New Object() {"", "午前", "午後"})
        Me.cmbTimeKB.Location = New System.Drawing.Point(32, 24)
        Me.cmbTimeKB.Name = "cmbTimeKB"
        Me.cmbTimeKB.Size = New System.Drawing.Size(64, 24)
        Me.cmbTimeKB.TabIndex = 23
        '
        'txtHourNo
        '
        Me.txtHourNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHourNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHourNo.Location = New System.Drawing.Point(102, 24)
        Me.txtHourNo.Name = "txtHourNo"
        Me.txtHourNo.Size = New System.Drawing.Size(26, 23)
        Me.txtHourNo.TabIndex = 24
        Me.txtHourNo.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(126, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 23)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "時"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblBikou2, Me.lblBikou1, Me.btnBikou2, Me.btnBikou1, Me.txtBikou2, Me.txtBikou1, Me.btnOld, Me.txtMemo1})
        Me.GroupBox4.Location = New System.Drawing.Point(16, 336)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(424, 208)
        Me.GroupBox4.TabIndex = 58
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "メモ・備考"
        '
        'lblBikou2
        '
        Me.lblBikou2.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBikou2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBikou2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBikou2.ForeColor = System.Drawing.Color.White
        Me.lblBikou2.Location = New System.Drawing.Point(8, 48)
        Me.lblBikou2.Name = "lblBikou2"
        Me.lblBikou2.Size = New System.Drawing.Size(120, 23)
        Me.lblBikou2.TabIndex = 358
        Me.lblBikou2.Text = "備考2"
        Me.lblBikou2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBikou1
        '
        Me.lblBikou1.BackColor = System.Drawing.Color.ForestGreen
        Me.lblBikou1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBikou1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBikou1.ForeColor = System.Drawing.Color.White
        Me.lblBikou1.Location = New System.Drawing.Point(8, 24)
        Me.lblBikou1.Name = "lblBikou1"
        Me.lblBikou1.Size = New System.Drawing.Size(120, 25)
        Me.lblBikou1.TabIndex = 357
        Me.lblBikou1.Text = "備考1"
        Me.lblBikou1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBikou2
        '
        Me.btnBikou2.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou2.Location = New System.Drawing.Point(360, 48)
        Me.btnBikou2.Name = "btnBikou2"
        Me.btnBikou2.Size = New System.Drawing.Size(56, 24)
        Me.btnBikou2.TabIndex = 29
        Me.btnBikou2.Text = "呼出"
        '
        'btnBikou1
        '
        Me.btnBikou1.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBikou1.Location = New System.Drawing.Point(360, 24)
        Me.btnBikou1.Name = "btnBikou1"
        Me.btnBikou1.Size = New System.Drawing.Size(56, 24)
        Me.btnBikou1.TabIndex = 27
        Me.btnBikou1.Text = "呼出"
        '
        'txtBikou2
        '
        Me.txtBikou2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBikou2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtBikou2.Location = New System.Drawing.Point(128, 48)
        Me.txtBikou2.Multiline = True
        Me.txtBikou2.Name = "txtBikou2"
        Me.txtBikou2.Size = New System.Drawing.Size(232, 24)
        Me.txtBikou2.TabIndex = 28
        Me.txtBikou2.Text = ""
        '
        'txtBikou1
        '
        Me.txtBikou1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBikou1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtBikou1.Location = New System.Drawing.Point(128, 24)
        Me.txtBikou1.Multiline = True
        Me.txtBikou1.Name = "txtBikou1"
        Me.txtBikou1.Size = New System.Drawing.Size(232, 24)
        Me.txtBikou1.TabIndex = 26
        Me.txtBikou1.Text = ""
        '
        'btnOld
        '
        Me.btnOld.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOld.Location = New System.Drawing.Point(360, 80)
        Me.btnOld.Name = "btnOld"
        Me.btnOld.Size = New System.Drawing.Size(56, 40)
        Me.btnOld.TabIndex = 31
        Me.btnOld.Text = "過去帳参照"
        '
        'txtMemo1
        '
        Me.txtMemo1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMemo1.Location = New System.Drawing.Point(8, 80)
        Me.txtMemo1.Multiline = True
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo1.Size = New System.Drawing.Size(352, 120)
        Me.txtMemo1.TabIndex = 30
        Me.txtMemo1.Text = ""
        '
        'txtTantou
        '
        Me.txtTantou.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtTantou.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtTantou.Location = New System.Drawing.Point(112, 32)
        Me.txtTantou.Name = "txtTantou"
        Me.txtTantou.Size = New System.Drawing.Size(120, 23)
        Me.txtTantou.TabIndex = 1
        Me.txtTantou.Text = ""
        '
        'btnTantou
        '
        Me.btnTantou.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTantou.Location = New System.Drawing.Point(232, 32)
        Me.btnTantou.Name = "btnTantou"
        Me.btnTantou.Size = New System.Drawing.Size(56, 24)
        Me.btnTantou.TabIndex = 2
        Me.btnTantou.Text = "呼出"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(296, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 23)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = "←必須ではありません。"
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(32, 104)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(40, 23)
        Me.lblID.TabIndex = 104
        Me.lblID.Visible = False
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.ForestGreen
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(8, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(104, 25)
        Me.Label36.TabIndex = 309
        Me.Label36.Text = "世帯主"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.ForestGreen
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(8, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 23)
        Me.Label3.TabIndex = 310
        Me.Label3.Text = "担当者"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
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
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.MenuItem7, Me.MenuItem8})
        Me.MenuItem5.Text = "登録"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "登録して閉じる"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "登録して次を入力"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "登録しないで閉じる"
        '
        'frmGakkiEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
        Me.ClientSize = New System.Drawing.Size(458, 595)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.Label36, Me.lblID, Me.Label6, Me.btnTantou, Me.txtTantou, Me.GroupBox4, Me.GroupBox3, Me.btnEnd, Me.btnRegister, Me.btnNextRegister, Me.GroupBox2, Me.GroupBox1, Me.cmbMonthOrder, Me.txtSetainushi, Me.txtHouseNo, Me.btnSelectHuman})
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmGakkiEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "月参り基礎情報の登録・修正"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
