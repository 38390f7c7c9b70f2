Partial Class frmCSV
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblFormID As System.Windows.Forms.Label
    Friend WithEvents btnWriteCSV As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents btnWriteGoogleCSV As System.Windows.Forms.Button
    Friend WithEvents chkSaveExportPattern As System.Windows.Forms.CheckBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents dtSeizenKaimyouDate As GrapeCity.Win.Input.Date
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCSV))
        Me.lbltitle = New System.Windows.Forms.Label
        Me.btnWriteCSV = New System.Windows.Forms.Button
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
        Me.lblFormID = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.btnWriteGoogleCSV = New System.Windows.Forms.Button
        Me.chkSaveExportPattern = New System.Windows.Forms.CheckBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.dtSeizenKaimyouDate = New GrapeCity.Win.Input.Date
        CType(Me.dtSeizenKaimyouDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbltitle
        '
        Me.lbltitle.Location = New System.Drawing.Point(16, 8)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(264, 23)
        Me.lbltitle.TabIndex = 0
        Me.lbltitle.Text = "書き出す項目に印を付けてください。"
        '
        'btnWriteCSV
        '
        Me.btnWriteCSV.Location = New System.Drawing.Point(280, 248)
        Me.btnWriteCSV.Name = "btnWriteCSV"
        Me.btnWriteCSV.Size = New System.Drawing.Size(160, 32)
        Me.btnWriteCSV.TabIndex = 5
        Me.btnWriteCSV.Text = "CSV書き出し"
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.Location = New System.Drawing.Point(8, 64)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(272, 598)
        Me.CheckedListBox1.TabIndex = 2
        '
        'lblFormID
        '
        Me.lblFormID.Location = New System.Drawing.Point(16, 32)
        Me.lblFormID.Name = "lblFormID"
        Me.lblFormID.Size = New System.Drawing.Size(72, 23)
        Me.lblFormID.TabIndex = 3
        Me.lblFormID.Text = "lblFormID"
        Me.lblFormID.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 32)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "すべて選択"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(144, 32)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(136, 32)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "すべて解除"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(280, 64)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(160, 32)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "上ヘ"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(280, 96)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(160, 32)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "下ヘ"
        '
        'btnWriteGoogleCSV
        '
        Me.btnWriteGoogleCSV.Location = New System.Drawing.Point(280, 288)
        Me.btnWriteGoogleCSV.Name = "btnWriteGoogleCSV"
        Me.btnWriteGoogleCSV.Size = New System.Drawing.Size(160, 48)
        Me.btnWriteGoogleCSV.TabIndex = 6
        Me.btnWriteGoogleCSV.Text = "GoogleCSV形式で　書き出し"
        Me.btnWriteGoogleCSV.Visible = False
        '
        'chkSaveExportPattern
        '
        Me.chkSaveExportPattern.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.chkSaveExportPattern.Location = New System.Drawing.Point(288, 200)
        Me.chkSaveExportPattern.Name = "chkSaveExportPattern"
        Me.chkSaveExportPattern.Size = New System.Drawing.Size(152, 40)
        Me.chkSaveExportPattern.TabIndex = 35
        Me.chkSaveExportPattern.Text = "左記CSV書き出し　パターンを保存"
        Me.chkSaveExportPattern.Visible = False
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "CSV書き出しパターン履歴の読込"
        Me.MenuItem1.Visible = False
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem4, Me.MenuItem5})
        Me.MenuItem2.Text = "ヘルプ"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "使い方/FAQのページへ"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "遠隔サポートプログラムの起動"
        '
        'dtSeizenKaimyouDate
        '
        Me.dtSeizenKaimyouDate.DisplayFormat = New GrapeCity.Win.Input.DateDisplayFormat("ggg e年MMM月d日", "", "")
        Me.dtSeizenKaimyouDate.DropDownCalendar.HeaderFormat = "ggg e年"
        Me.dtSeizenKaimyouDate.DropDownCalendar.Size = New System.Drawing.Size(186, 197)
        Me.dtSeizenKaimyouDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtSeizenKaimyouDate.Format = New GrapeCity.Win.Input.DateFormat("ggg e年MMM月d日", "", "")
        Me.dtSeizenKaimyouDate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtSeizenKaimyouDate.Location = New System.Drawing.Point(312, 432)
        Me.dtSeizenKaimyouDate.Name = "dtSeizenKaimyouDate"
        Me.dtSeizenKaimyouDate.Size = New System.Drawing.Size(72, 23)
        Me.dtSeizenKaimyouDate.TabIndex = 36
        Me.dtSeizenKaimyouDate.ValidateMode = GrapeCity.Win.Input.ValidateDate.Nearby
        Me.dtSeizenKaimyouDate.Value = Nothing
        Me.dtSeizenKaimyouDate.Visible = False
        '
        'frmCSV
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
        Me.ClientSize = New System.Drawing.Size(448, 667)
        Me.Controls.Add(Me.dtSeizenKaimyouDate)
        Me.Controls.Add(Me.chkSaveExportPattern)
        Me.Controls.Add(Me.btnWriteGoogleCSV)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblFormID)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.Controls.Add(Me.btnWriteCSV)
        Me.Controls.Add(Me.lbltitle)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmCSV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CSV書き出し"
        CType(Me.dtSeizenKaimyouDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
