<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemSetting
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend WithEvents btnSearch1 As System.Windows.Forms.Button
    Friend WithEvents txtItem1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDKamoku1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCKamoku1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSKamoku1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbKouza1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblKamokuID1 As System.Windows.Forms.Label
    Friend WithEvents btnDelete1 As System.Windows.Forms.Button
    Friend WithEvents btnSearch2 As System.Windows.Forms.Button
    Friend WithEvents txtItem2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDKamoku2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCKamoku2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSKamoku2 As System.Windows.Forms.TextBox
    Friend WithEvents cmbKouza2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblKamokuID2 As System.Windows.Forms.Label
    Friend WithEvents btnDelete2 As System.Windows.Forms.Button
    Friend WithEvents btnSearch3 As System.Windows.Forms.Button
    Friend WithEvents txtItem3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDKamoku3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCKamoku3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSKamoku3 As System.Windows.Forms.TextBox
    Friend WithEvents cmbKouza3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblKamokuID3 As System.Windows.Forms.Label
    Friend WithEvents btnDelete3 As System.Windows.Forms.Button
    Friend WithEvents btnSearch4 As System.Windows.Forms.Button
    Friend WithEvents txtItem4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDKamoku4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCKamoku4 As System.Windows.Forms.TextBox
    Friend WithEvents txtSKamoku4 As System.Windows.Forms.TextBox
    Friend WithEvents cmbKouza4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblKamokuID4 As System.Windows.Forms.Label
    Friend WithEvents btnDelete4 As System.Windows.Forms.Button
    Friend WithEvents btnSearch5 As System.Windows.Forms.Button
    Friend WithEvents txtItem5 As System.Windows.Forms.TextBox
    Friend WithEvents txtDKamoku5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCKamoku5 As System.Windows.Forms.TextBox
    Friend WithEvents txtSKamoku5 As System.Windows.Forms.TextBox
    Friend WithEvents cmbKouza5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblKamokuID5 As System.Windows.Forms.Label
    Friend WithEvents btnDelete5 As System.Windows.Forms.Button
    Friend WithEvents btnSearch6 As System.Windows.Forms.Button
    Friend WithEvents txtItem6 As System.Windows.Forms.TextBox
    Friend WithEvents txtDKamoku6 As System.Windows.Forms.TextBox
    Friend WithEvents txtCKamoku6 As System.Windows.Forms.TextBox
    Friend WithEvents txtSKamoku6 As System.Windows.Forms.TextBox
    Friend WithEvents cmbKouza6 As System.Windows.Forms.ComboBox
    Friend WithEvents lblKamokuID6 As System.Windows.Forms.Label
    Friend WithEvents btnDelete6 As System.Windows.Forms.Button
    Friend WithEvents btnSearch7 As System.Windows.Forms.Button
    Friend WithEvents txtItem7 As System.Windows.Forms.TextBox
    Friend WithEvents txtDKamoku7 As System.Windows.Forms.TextBox
    Friend WithEvents txtCKamoku7 As System.Windows.Forms.TextBox
    Friend WithEvents txtSKamoku7 As System.Windows.Forms.TextBox
    Friend WithEvents cmbKouza7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblKamokuID7 As System.Windows.Forms.Label
    Friend WithEvents btnDelete7 As System.Windows.Forms.Button
    Friend WithEvents btnSelectxls As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnNotRegister As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnSearch1 = New System.Windows.Forms.Button
        Me.txtItem1 = New System.Windows.Forms.TextBox
        Me.txtDKamoku1 = New System.Windows.Forms.TextBox
        Me.txtCKamoku1 = New System.Windows.Forms.TextBox
        Me.txtSKamoku1 = New System.Windows.Forms.TextBox
        Me.cmbKouza1 = New System.Windows.Forms.ComboBox
        Me.lblKamokuID1 = New System.Windows.Forms.Label
        Me.btnDelete1 = New System.Windows.Forms.Button
        Me.btnSearch2 = New System.Windows.Forms.Button
        Me.txtItem2 = New System.Windows.Forms.TextBox
        Me.txtDKamoku2 = New System.Windows.Forms.TextBox
        Me.txtCKamoku2 = New System.Windows.Forms.TextBox
        Me.txtSKamoku2 = New System.Windows.Forms.TextBox
        Me.cmbKouza2 = New System.Windows.Forms.ComboBox
        Me.lblKamokuID2 = New System.Windows.Forms.Label
        Me.btnDelete2 = New System.Windows.Forms.Button
        Me.btnSearch3 = New System.Windows.Forms.Button
        Me.txtItem3 = New System.Windows.Forms.TextBox
        Me.txtDKamoku3 = New System.Windows.Forms.TextBox
        Me.txtCKamoku3 = New System.Windows.Forms.TextBox
        Me.txtSKamoku3 = New System.Windows.Forms.TextBox
        Me.cmbKouza3 = New System.Windows.Forms.ComboBox
        Me.lblKamokuID3 = New System.Windows.Forms.Label
        Me.btnDelete3 = New System.Windows.Forms.Button
        Me.btnSearch4 = New System.Windows.Forms.Button
        Me.txtItem4 = New System.Windows.Forms.TextBox
        Me.txtDKamoku4 = New System.Windows.Forms.TextBox
        Me.txtCKamoku4 = New System.Windows.Forms.TextBox
        Me.txtSKamoku4 = New System.Windows.Forms.TextBox
        Me.cmbKouza4 = New System.Windows.Forms.ComboBox
        Me.lblKamokuID4 = New System.Windows.Forms.Label
        Me.btnDelete4 = New System.Windows.Forms.Button
        Me.btnSearch5 = New System.Windows.Forms.Button
        Me.txtItem5 = New System.Windows.Forms.TextBox
        Me.txtDKamoku5 = New System.Windows.Forms.TextBox
        Me.txtCKamoku5 = New System.Windows.Forms.TextBox
        Me.txtSKamoku5 = New System.Windows.Forms.TextBox
        Me.cmbKouza5 = New System.Windows.Forms.ComboBox
        Me.lblKamokuID5 = New System.Windows.Forms.Label
        Me.btnDelete5 = New System.Windows.Forms.Button
        Me.btnSearch6 = New System.Windows.Forms.Button
        Me.txtItem6 = New System.Windows.Forms.TextBox
        Me.txtDKamoku6 = New System.Windows.Forms.TextBox
        Me.txtCKamoku6 = New System.Windows.Forms.TextBox
        Me.txtSKamoku6 = New System.Windows.Forms.TextBox
        Me.cmbKouza6 = New System.Windows.Forms.ComboBox
        Me.lblKamokuID6 = New System.Windows.Forms.Label
        Me.btnDelete6 = New System.Windows.Forms.Button
        Me.btnSearch7 = New System.Windows.Forms.Button
        Me.txtItem7 = New System.Windows.Forms.TextBox
        Me.txtDKamoku7 = New System.Windows.Forms.TextBox
        Me.txtCKamoku7 = New System.Windows.Forms.TextBox
        Me.txtSKamoku7 = New System.Windows.Forms.TextBox
        Me.cmbKouza7 = New System.Windows.Forms.ComboBox
        Me.lblKamokuID7 = New System.Windows.Forms.Label
        Me.btnDelete7 = New System.Windows.Forms.Button
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.btnSelectxls = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnNotRegister = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.conKouza = New System.Data.OleDb.OleDbConnection
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem4})
        Me.MenuItem1.Text = "ヘルプ(&H)"
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "ホームページ"
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "遠隔サポート"
        '
        'btnSearch1
        '
        Me.btnSearch1.Location = New System.Drawing.Point(8, 16)
        Me.btnSearch1.Name = "btnSearch1"
        Me.btnSearch1.Size = New System.Drawing.Size(48, 28)
        Me.btnSearch1.TabIndex = 0
        Me.btnSearch1.Text = "検索"
        '
        'txtItem1
        '
        Me.txtItem1.Location = New System.Drawing.Point(64, 19)
        Me.txtItem1.Name = "txtItem1"
        Me.txtItem1.Size = New System.Drawing.Size(160, 22)
        Me.txtItem1.TabIndex = 1
        '
        'txtDKamoku1
        '
        Me.txtDKamoku1.Location = New System.Drawing.Point(232, 19)
        Me.txtDKamoku1.Name = "txtDKamoku1"
        Me.txtDKamoku1.Size = New System.Drawing.Size(120, 22)
        Me.txtDKamoku1.TabIndex = 2
        '
        'txtCKamoku1
        '
        Me.txtCKamoku1.Location = New System.Drawing.Point(360, 19)
        Me.txtCKamoku1.Name = "txtCKamoku1"
        Me.txtCKamoku1.Size = New System.Drawing.Size(120, 22)
        Me.txtCKamoku1.TabIndex = 3
        '
        'txtSKamoku1
        '
        Me.txtSKamoku1.Location = New System.Drawing.Point(488, 19)
        Me.txtSKamoku1.Name = "txtSKamoku1"
        Me.txtSKamoku1.Size = New System.Drawing.Size(120, 22)
        Me.txtSKamoku1.TabIndex = 4
        '
        'cmbKouza1
        '
        Me.cmbKouza1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKouza1.Location = New System.Drawing.Point(616, 19)
        Me.cmbKouza1.Name = "cmbKouza1"
        Me.cmbKouza1.Size = New System.Drawing.Size(140, 22)
        Me.cmbKouza1.TabIndex = 5
        '
        'lblKamokuID1
        '
        Me.lblKamokuID1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKamokuID1.Location = New System.Drawing.Point(764, 19)
        Me.lblKamokuID1.Name = "lblKamokuID1"
        Me.lblKamokuID1.Size = New System.Drawing.Size(40, 22)
        '
        'btnDelete1
        '
        Me.btnDelete1.Location = New System.Drawing.Point(812, 16)
        Me.btnDelete1.Name = "btnDelete1"
        Me.btnDelete1.Size = New System.Drawing.Size(56, 28)
        Me.btnDelete1.TabIndex = 6
        Me.btnDelete1.Text = "削除"
        '
        'btnSearch2
        '
        Me.btnSearch2.Location = New System.Drawing.Point(8, 50)
        Me.btnSearch2.Name = "btnSearch2"
        Me.btnSearch2.Size = New System.Drawing.Size(48, 28)
        Me.btnSearch2.TabIndex = 7
        Me.btnSearch2.Text = "検索"
        '
        'txtItem2
        '
        Me.txtItem2.Location = New System.Drawing.Point(64, 53)
        Me.txtItem2.Name = "txtItem2"
        Me.txtItem2.Size = New System.Drawing.Size(160, 22)
        Me.txtItem2.TabIndex = 8
        '
        'txtDKamoku2
        '
        Me.txtDKamoku2.Location = New System.Drawing.Point(232, 53)
        Me.txtDKamoku2.Name = "txtDKamoku2"
        Me.txtDKamoku2.Size = New System.Drawing.Size(120, 22)
        Me.txtDKamoku2.TabIndex = 9
        '
        'txtCKamoku2
        '
        Me.txtCKamoku2.Location = New System.Drawing.Point(360, 53)
        Me.txtCKamoku2.Name = "txtCKamoku2"
        Me.txtCKamoku2.Size = New System.Drawing.Size(120, 22)
        Me.txtCKamoku2.TabIndex = 10
        '
        'txtSKamoku2
        '
        Me.txtSKamoku2.Location = New System.Drawing.Point(488, 53)
        Me.txtSKamoku2.Name = "txtSKamoku2"
        Me.txtSKamoku2.Size = New System.Drawing.Size(120, 22)
        Me.txtSKamoku2.TabIndex = 11
        '
        'cmbKouza2
        '
        Me.cmbKouza2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKouza2.Location = New System.Drawing.Point(616, 53)
        Me.cmbKouza2.Name = "cmbKouza2"
        Me.cmbKouza2.Size = New System.Drawing.Size(140, 22)
        Me.cmbKouza2.TabIndex = 12
        '
        'lblKamokuID2
        '
        Me.lblKamokuID2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKamokuID2.Location = New System.Drawing.Point(764, 53)
        Me.lblKamokuID2.Name = "lblKamokuID2"
        Me.lblKamokuID2.Size = New System.Drawing.Size(40, 22)
        '
        'btnDelete2
        '
        Me.btnDelete2.Location = New System.Drawing.Point(812, 50)
        Me.btnDelete2.Name = "btnDelete2"
        Me.btnDelete2.Size = New System.Drawing.Size(56, 28)
        Me.btnDelete2.TabIndex = 13
        Me.btnDelete2.Text = "削除"
        '
        'btnSearch3
        '
        Me.btnSearch3.Location = New System.Drawing.Point(8, 84)
        Me.btnSearch3.Name = "btnSearch3"
        Me.btnSearch3.Size = New System.Drawing.Size(48, 28)
        Me.btnSearch3.TabIndex = 14
        Me.btnSearch3.Text = "検索"
        '
        'txtItem3
        '
        Me.txtItem3.Location = New System.Drawing.Point(64, 87)
        Me.txtItem3.Name = "txtItem3"
        Me.txtItem3.Size = New System.Drawing.Size(160, 22)
        Me.txtItem3.TabIndex = 15
        '
        'txtDKamoku3
        '
        Me.txtDKamoku3.Location = New System.Drawing.Point(232, 87)
        Me.txtDKamoku3.Name = "txtDKamoku3"
        Me.txtDKamoku3.Size = New System.Drawing.Size(120, 22)
        Me.txtDKamoku3.TabIndex = 16
        '
        'txtCKamoku3
        '
        Me.txtCKamoku3.Location = New System.Drawing.Point(360, 87)
        Me.txtCKamoku3.Name = "txtCKamoku3"
        Me.txtCKamoku3.Size = New System.Drawing.Size(120, 22)
        Me.txtCKamoku3.TabIndex = 17
        '
        'txtSKamoku3
        '
        Me.txtSKamoku3.Location = New System.Drawing.Point(488, 87)
        Me.txtSKamoku3.Name = "txtSKamoku3"
        Me.txtSKamoku3.Size = New System.Drawing.Size(120, 22)
        Me.txtSKamoku3.TabIndex = 18
        '
        'cmbKouza3
        '
        Me.cmbKouza3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKouza3.Location = New System.Drawing.Point(616, 87)
        Me.cmbKouza3.Name = "cmbKouza3"
        Me.cmbKouza3.Size = New System.Drawing.Size(140, 22)
        Me.cmbKouza3.TabIndex = 19
        '
        'lblKamokuID3
        '
        Me.lblKamokuID3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKamokuID3.Location = New System.Drawing.Point(764, 87)
        Me.lblKamokuID3.Name = "lblKamokuID3"
        Me.lblKamokuID3.Size = New System.Drawing.Size(40, 22)
        '
        'btnDelete3
        '
        Me.btnDelete3.Location = New System.Drawing.Point(812, 84)
        Me.btnDelete3.Name = "btnDelete3"
        Me.btnDelete3.Size = New System.Drawing.Size(56, 28)
        Me.btnDelete3.TabIndex = 20
        Me.btnDelete3.Text = "削除"
        '
        'btnSearch4
        '
        Me.btnSearch4.Location = New System.Drawing.Point(8, 118)
        Me.btnSearch4.Name = "btnSearch4"
        Me.btnSearch4.Size = New System.Drawing.Size(48, 28)
        Me.btnSearch4.TabIndex = 21
        Me.btnSearch4.Text = "検索"
        '
        'txtItem4
        '
        Me.txtItem4.Location = New System.Drawing.Point(64, 121)
        Me.txtItem4.Name = "txtItem4"
        Me.txtItem4.Size = New System.Drawing.Size(160, 22)
        Me.txtItem4.TabIndex = 22
        '
        'txtDKamoku4
        '
        Me.txtDKamoku4.Location = New System.Drawing.Point(232, 121)
        Me.txtDKamoku4.Name = "txtDKamoku4"
        Me.txtDKamoku4.Size = New System.Drawing.Size(120, 22)
        Me.txtDKamoku4.TabIndex = 23
        '
        'txtCKamoku4
        '
        Me.txtCKamoku4.Location = New System.Drawing.Point(360, 121)
        Me.txtCKamoku4.Name = "txtCKamoku4"
        Me.txtCKamoku4.Size = New System.Drawing.Size(120, 22)
        Me.txtCKamoku4.TabIndex = 24
        '
        'txtSKamoku4
        '
        Me.txtSKamoku4.Location = New System.Drawing.Point(488, 121)
        Me.txtSKamoku4.Name = "txtSKamoku4"
        Me.txtSKamoku4.Size = New System.Drawing.Size(120, 22)
        Me.txtSKamoku4.TabIndex = 25
        '
        'cmbKouza4
        '
        Me.cmbKouza4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKouza4.Location = New System.Drawing.Point(616, 121)
        Me.cmbKouza4.Name = "cmbKouza4"
        Me.cmbKouza4.Size = New System.Drawing.Size(140, 22)
        Me.cmbKouza4.TabIndex = 26
        '
        'lblKamokuID4
        '
        Me.lblKamokuID4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKamokuID4.Location = New System.Drawing.Point(764, 121)
        Me.lblKamokuID4.Name = "lblKamokuID4"
        Me.lblKamokuID4.Size = New System.Drawing.Size(40, 22)
        '
        'btnDelete4
        '
        Me.btnDelete4.Location = New System.Drawing.Point(812, 118)
        Me.btnDelete4.Name = "btnDelete4"
        Me.btnDelete4.Size = New System.Drawing.Size(56, 28)
        Me.btnDelete4.TabIndex = 27
        Me.btnDelete4.Text = "削除"
        '
        'btnSearch5
        '
        Me.btnSearch5.Location = New System.Drawing.Point(8, 152)
        Me.btnSearch5.Name = "btnSearch5"
        Me.btnSearch5.Size = New System.Drawing.Size(48, 28)
        Me.btnSearch5.TabIndex = 28
        Me.btnSearch5.Text = "検索"
        '
        'txtItem5
        '
        Me.txtItem5.Location = New System.Drawing.Point(64, 155)
        Me.txtItem5.Name = "txtItem5"
        Me.txtItem5.Size = New System.Drawing.Size(160, 22)
        Me.txtItem5.TabIndex = 29
        '
        'txtDKamoku5
        '
        Me.txtDKamoku5.Location = New System.Drawing.Point(232, 155)
        Me.txtDKamoku5.Name = "txtDKamoku5"
        Me.txtDKamoku5.Size = New System.Drawing.Size(120, 22)
        Me.txtDKamoku5.TabIndex = 30
        '
        'txtCKamoku5
        '
        Me.txtCKamoku5.Location = New System.Drawing.Point(360, 155)
        Me.txtCKamoku5.Name = "txtCKamoku5"
        Me.txtCKamoku5.Size = New System.Drawing.Size(120, 22)
        Me.txtCKamoku5.TabIndex = 31
        '
        'txtSKamoku5
        '
        Me.txtSKamoku5.Location = New System.Drawing.Point(488, 155)
        Me.txtSKamoku5.Name = "txtSKamoku5"
        Me.txtSKamoku5.Size = New System.Drawing.Size(120, 22)
        Me.txtSKamoku5.TabIndex = 32
        '
        'cmbKouza5
        '
        Me.cmbKouza5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKouza5.Location = New System.Drawing.Point(616, 155)
        Me.cmbKouza5.Name = "cmbKouza5"
        Me.cmbKouza5.Size = New System.Drawing.Size(140, 22)
        Me.cmbKouza5.TabIndex = 33
        '
        'lblKamokuID5
        '
        Me.lblKamokuID5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKamokuID5.Location = New System.Drawing.Point(764, 155)
        Me.lblKamokuID5.Name = "lblKamokuID5"
        Me.lblKamokuID5.Size = New System.Drawing.Size(40, 22)
        '
        'btnDelete5
        '
        Me.btnDelete5.Location = New System.Drawing.Point(812, 152)
        Me.btnDelete5.Name = "btnDelete5"
        Me.btnDelete5.Size = New System.Drawing.Size(56, 28)
        Me.btnDelete5.TabIndex = 34
        Me.btnDelete5.Text = "削除"
        '
        'btnSearch6
        '
        Me.btnSearch6.Location = New System.Drawing.Point(8, 186)
        Me.btnSearch6.Name = "btnSearch6"
        Me.btnSearch6.Size = New System.Drawing.Size(48, 28)
        Me.btnSearch6.TabIndex = 35
        Me.btnSearch6.Text = "検索"
        '
        'txtItem6
        '
        Me.txtItem6.Location = New System.Drawing.Point(64, 189)
        Me.txtItem6.Name = "txtItem6"
        Me.txtItem6.Size = New System.Drawing.Size(160, 22)
        Me.txtItem6.TabIndex = 36
        '
        'txtDKamoku6
        '
        Me.txtDKamoku6.Location = New System.Drawing.Point(232, 189)
        Me.txtDKamoku6.Name = "txtDKamoku6"
        Me.txtDKamoku6.Size = New System.Drawing.Size(120, 22)
        Me.txtDKamoku6.TabIndex = 37
        '
        'txtCKamoku6
        '
        Me.txtCKamoku6.Location = New System.Drawing.Point(360, 189)
        Me.txtCKamoku6.Name = "txtCKamoku6"
        Me.txtCKamoku6.Size = New System.Drawing.Size(120, 22)
        Me.txtCKamoku6.TabIndex = 38
        '
        'txtSKamoku6
        '
        Me.txtSKamoku6.Location = New System.Drawing.Point(488, 189)
        Me.txtSKamoku6.Name = "txtSKamoku6"
        Me.txtSKamoku6.Size = New System.Drawing.Size(120, 22)
        Me.txtSKamoku6.TabIndex = 39
        '
        'cmbKouza6
        '
        Me.cmbKouza6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKouza6.Location = New System.Drawing.Point(616, 189)
        Me.cmbKouza6.Name = "cmbKouza6"
        Me.cmbKouza6.Size = New System.Drawing.Size(140, 22)
        Me.cmbKouza6.TabIndex = 40
        '
        'lblKamokuID6
        '
        Me.lblKamokuID6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKamokuID6.Location = New System.Drawing.Point(764, 189)
        Me.lblKamokuID6.Name = "lblKamokuID6"
        Me.lblKamokuID6.Size = New System.Drawing.Size(40, 22)
        '
        'btnDelete6
        '
        Me.btnDelete6.Location = New System.Drawing.Point(812, 186)
        Me.btnDelete6.Name = "btnDelete6"
        Me.btnDelete6.Size = New System.Drawing.Size(56, 28)
        Me.btnDelete6.TabIndex = 41
        Me.btnDelete6.Text = "削除"
        '
        'btnSearch7
        '
        Me.btnSearch7.Location = New System.Drawing.Point(8, 220)
        Me.btnSearch7.Name = "btnSearch7"
        Me.btnSearch7.Size = New System.Drawing.Size(48, 28)
        Me.btnSearch7.TabIndex = 42
        Me.btnSearch7.Text = "検索"
        '
        'txtItem7
        '
        Me.txtItem7.Location = New System.Drawing.Point(64, 223)
        Me.txtItem7.Name = "txtItem7"
        Me.txtItem7.Size = New System.Drawing.Size(160, 22)
        Me.txtItem7.TabIndex = 43
        '
        'txtDKamoku7
        '
        Me.txtDKamoku7.Location = New System.Drawing.Point(232, 223)
        Me.txtDKamoku7.Name = "txtDKamoku7"
        Me.txtDKamoku7.Size = New System.Drawing.Size(120, 22)
        Me.txtDKamoku7.TabIndex = 44
        '
        'txtCKamoku7
        '
        Me.txtCKamoku7.Location = New System.Drawing.Point(360, 223)
        Me.txtCKamoku7.Name = "txtCKamoku7"
        Me.txtCKamoku7.Size = New System.Drawing.Size(120, 22)
        Me.txtCKamoku7.TabIndex = 45
        '
        'txtSKamoku7
        '
        Me.txtSKamoku7.Location = New System.Drawing.Point(488, 223)
        Me.txtSKamoku7.Name = "txtSKamoku7"
        Me.txtSKamoku7.Size = New System.Drawing.Size(120, 22)
        Me.txtSKamoku7.TabIndex = 46
        '
        'cmbKouza7
        '
        Me.cmbKouza7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKouza7.Location = New System.Drawing.Point(616, 223)
        Me.cmbKouza7.Name = "cmbKouza7"
        Me.cmbKouza7.Size = New System.Drawing.Size(140, 22)
        Me.cmbKouza7.TabIndex = 47
        '
        'lblKamokuID7
        '
        Me.lblKamokuID7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKamokuID7.Location = New System.Drawing.Point(764, 223)
        Me.lblKamokuID7.Name = "lblKamokuID7"
        Me.lblKamokuID7.Size = New System.Drawing.Size(40, 22)
        '
        'btnDelete7
        '
        Me.btnDelete7.Location = New System.Drawing.Point(812, 220)
        Me.btnDelete7.Name = "btnDelete7"
        Me.btnDelete7.Size = New System.Drawing.Size(56, 28)
        Me.btnDelete7.TabIndex = 48
        Me.btnDelete7.Text = "削除"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(64, 263)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(544, 22)
        Me.txtFileName.TabIndex = 49
        '
        'btnSelectxls
        '
        Me.btnSelectxls.Location = New System.Drawing.Point(616, 260)
        Me.btnSelectxls.Name = "btnSelectxls"
        Me.btnSelectxls.Size = New System.Drawing.Size(64, 28)
        Me.btnSelectxls.TabIndex = 50
        Me.btnSelectxls.Text = "参照"
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(688, 260)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(64, 28)
        Me.btnEdit.TabIndex = 51
        Me.btnEdit.Text = "編集"
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(640, 300)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(112, 28)
        Me.btnRegister.TabIndex = 52
        Me.btnRegister.Text = "登録"
        '
        'btnNotRegister
        '
        Me.btnNotRegister.Location = New System.Drawing.Point(760, 300)
        Me.btnNotRegister.Name = "btnNotRegister"
        Me.btnNotRegister.Size = New System.Drawing.Size(108, 28)
        Me.btnNotRegister.TabIndex = 53
        Me.btnNotRegister.Text = "登録しない"
        '
        'frmItemSetting
        '
        Me.ClientSize = New System.Drawing.Size(880, 340)
        Me.Controls.Add(Me.btnSearch1)
        Me.Controls.Add(Me.txtItem1)
        Me.Controls.Add(Me.txtDKamoku1)
        Me.Controls.Add(Me.txtCKamoku1)
        Me.Controls.Add(Me.txtSKamoku1)
        Me.Controls.Add(Me.cmbKouza1)
        Me.Controls.Add(Me.lblKamokuID1)
        Me.Controls.Add(Me.btnDelete1)
        Me.Controls.Add(Me.btnSearch2)
        Me.Controls.Add(Me.txtItem2)
        Me.Controls.Add(Me.txtDKamoku2)
        Me.Controls.Add(Me.txtCKamoku2)
        Me.Controls.Add(Me.txtSKamoku2)
        Me.Controls.Add(Me.cmbKouza2)
        Me.Controls.Add(Me.lblKamokuID2)
        Me.Controls.Add(Me.btnDelete2)
        Me.Controls.Add(Me.btnSearch3)
        Me.Controls.Add(Me.txtItem3)
        Me.Controls.Add(Me.txtDKamoku3)
        Me.Controls.Add(Me.txtCKamoku3)
        Me.Controls.Add(Me.txtSKamoku3)
        Me.Controls.Add(Me.cmbKouza3)
        Me.Controls.Add(Me.lblKamokuID3)
        Me.Controls.Add(Me.btnDelete3)
        Me.Controls.Add(Me.btnSearch4)
        Me.Controls.Add(Me.txtItem4)
        Me.Controls.Add(Me.txtDKamoku4)
        Me.Controls.Add(Me.txtCKamoku4)
        Me.Controls.Add(Me.txtSKamoku4)
        Me.Controls.Add(Me.cmbKouza4)
        Me.Controls.Add(Me.lblKamokuID4)
        Me.Controls.Add(Me.btnDelete4)
        Me.Controls.Add(Me.btnSearch5)
        Me.Controls.Add(Me.txtItem5)
        Me.Controls.Add(Me.txtDKamoku5)
        Me.Controls.Add(Me.txtCKamoku5)
        Me.Controls.Add(Me.txtSKamoku5)
        Me.Controls.Add(Me.cmbKouza5)
        Me.Controls.Add(Me.lblKamokuID5)
        Me.Controls.Add(Me.btnDelete5)
        Me.Controls.Add(Me.btnSearch6)
        Me.Controls.Add(Me.txtItem6)
        Me.Controls.Add(Me.txtDKamoku6)
        Me.Controls.Add(Me.txtCKamoku6)
        Me.Controls.Add(Me.txtSKamoku6)
        Me.Controls.Add(Me.cmbKouza6)
        Me.Controls.Add(Me.lblKamokuID6)
        Me.Controls.Add(Me.btnDelete6)
        Me.Controls.Add(Me.btnSearch7)
        Me.Controls.Add(Me.txtItem7)
        Me.Controls.Add(Me.txtDKamoku7)
        Me.Controls.Add(Me.txtCKamoku7)
        Me.Controls.Add(Me.txtSKamoku7)
        Me.Controls.Add(Me.cmbKouza7)
        Me.Controls.Add(Me.lblKamokuID7)
        Me.Controls.Add(Me.btnDelete7)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.btnSelectxls)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnNotRegister)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmItemSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "オリジナル伝票項目設定"
        Me.ResumeLayout(False)

    End Sub

End Class
