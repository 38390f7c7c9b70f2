Partial Class frmScheduleTravelEdit
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使って変更できます。  
    'コード エディターを使って変更しないでください。
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents txtBasho As System.Windows.Forms.TextBox
    Friend WithEvents txtNaiyou As System.Windows.Forms.TextBox
    Friend WithEvents dpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmScheduleTravelEdit))
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.txtBasho = New System.Windows.Forms.TextBox()
        Me.txtNaiyou = New System.Windows.Forms.TextBox()
        Me.dpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.lblID = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.SuspendLayout()
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnEnd.Location = New System.Drawing.Point(112, 248)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(264, 32)
        Me.btnEnd.TabIndex = 5
        '
        'txtMemo
        '
        Me.txtMemo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtMemo.Location = New System.Drawing.Point(128, 192)
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(344, 48)
        Me.txtMemo.TabIndex = 4
        Me.txtMemo.Text = ""
        '
        'txtBasho
        '
        Me.txtBasho.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtBasho.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtBasho.Location = New System.Drawing.Point(128, 168)
        Me.txtBasho.Name = "txtBasho"
        Me.txtBasho.Size = New System.Drawing.Size(344, 23)
        Me.txtBasho.TabIndex = 3
        Me.txtBasho.Text = ""
        '
        'txtNaiyou
        '
        Me.txtNaiyou.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtNaiyou.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtNaiyou.Location = New System.Drawing.Point(128, 32)
        Me.txtNaiyou.Multiline = True
        Me.txtNaiyou.Name = "txtNaiyou"
        Me.txtNaiyou.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNaiyou.Size = New System.Drawing.Size(344, 136)
        Me.txtNaiyou.TabIndex = 2
        Me.txtNaiyou.Text = ""
        '
        'dpStartDate
        '
        Me.dpStartDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.dpStartDate.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dpStartDate.Location = New System.Drawing.Point(128, 8)
        Me.dpStartDate.Name = "dpStartDate"
        Me.dpStartDate.Size = New System.Drawing.Size(144, 23)
        Me.dpStartDate.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label9.Location = New System.Drawing.Point(280, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 16)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "～"
        '
        'dpEndDate
        '
        Me.dpEndDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.dpEndDate.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dpEndDate.Location = New System.Drawing.Point(304, 8)
        Me.dpEndDate.Name = "dpEndDate"
        Me.dpEndDate.Size = New System.Drawing.Size(144, 23)
        Me.dpEndDate.TabIndex = 1
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID.Location = New System.Drawing.Point(392, 248)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(64, 16)
        Me.lblID.TabIndex = 45
        Me.lblID.Text = "lblID"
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
        Me.Label36.Size = New System.Drawing.Size(120, 25)
        Me.Label36.TabIndex = 310
        Me.Label36.Text = "日付"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.ForestGreen
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 137)
        Me.Label1.TabIndex = 311
        Me.Label1.Text = "内容"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.ForestGreen
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(8, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 25)
        Me.Label3.TabIndex = 312
        Me.Label3.Text = "場所"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.ForestGreen
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(8, 192)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 48)
        Me.Label6.TabIndex = 313
        Me.Label6.Text = "メモ"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'frmScheduleTravelEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(480, 291)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.dpEndDate)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.txtMemo)
        Me.Controls.Add(Me.txtBasho)
        Me.Controls.Add(Me.txtNaiyou)
        Me.Controls.Add(Me.dpStartDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmScheduleTravelEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "旅行・出張等のスケジュール入力"
        Me.ResumeLayout(False)

    End Sub
End Class
