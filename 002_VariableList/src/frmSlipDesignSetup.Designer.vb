Partial Class frmSlipDesignSetup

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

    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnRegist As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnSelectxls1 As System.Windows.Forms.Button
    Friend WithEvents txtFileName1 As System.Windows.Forms.TextBox
    Friend WithEvents btnEdit1 As System.Windows.Forms.Button
    Friend WithEvents btnSelectxls2 As System.Windows.Forms.Button
    Friend WithEvents txtFileName2 As System.Windows.Forms.TextBox
    Friend WithEvents btnEdit2 As System.Windows.Forms.Button
    Friend WithEvents btnSelectxls3 As System.Windows.Forms.Button
    Friend WithEvents txtFileName3 As System.Windows.Forms.TextBox
    Friend WithEvents btnEdit3 As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSlipDesignSetup))
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnRegist = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnSelectxls1 = New System.Windows.Forms.Button
        Me.txtFileName1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnEdit1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSelectxls2 = New System.Windows.Forms.Button
        Me.txtFileName2 = New System.Windows.Forms.TextBox
        Me.btnEdit2 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnSelectxls3 = New System.Windows.Forms.Button
        Me.txtFileName3 = New System.Windows.Forms.TextBox
        Me.btnEdit3 = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.ForestGreen
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(8, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(200, 25)
        Me.Label11.TabIndex = 254
        Me.Label11.Text = "入金伝票帳票名(Xlsファイル)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRegist
        '
        Me.btnRegist.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRegist.Location = New System.Drawing.Point(648, 136)
        Me.btnRegist.Name = "btnRegist"
        Me.btnRegist.Size = New System.Drawing.Size(144, 32)
        Me.btnRegist.TabIndex = 3
        Me.btnRegist.Text = "登録"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(232, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(536, 16)
        Me.Label8.TabIndex = 252
        Me.Label8.Text = "C:\caltario\xls_userフォルダ内に「名前を付けて保存」し、選択し直して下さい。"
        '
        'btnSelectxls1
        '
        Me.btnSelectxls1.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelectxls1.Location = New System.Drawing.Point(648, 8)
        Me.btnSelectxls1.Name = "btnSelectxls1"
        Me.btnSelectxls1.Size = New System.Drawing.Size(72, 24)
        Me.btnSelectxls1.TabIndex = 0
        Me.btnSelectxls1.Text = "選択"
        '
        'txtFileName1
        '
        Me.txtFileName1.BackColor = System.Drawing.Color.White
        Me.txtFileName1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFileName1.ForeColor = System.Drawing.Color.Black
        Me.txtFileName1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFileName1.Location = New System.Drawing.Point(208, 8)
        Me.txtFileName1.Name = "txtFileName1"
        Me.txtFileName1.Size = New System.Drawing.Size(440, 23)
        Me.txtFileName1.TabIndex = 7
        Me.txtFileName1.Text = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(384, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(392, 16)
        Me.Label4.TabIndex = 251
        Me.Label4.Text = "エクセルをお持ちの場合はデザインを設計・編集できます。↑"
        '
        'btnEdit1
        '
        Me.btnEdit1.BackColor = System.Drawing.SystemColors.Control
        Me.btnEdit1.Location = New System.Drawing.Point(720, 8)
        Me.btnEdit1.Name = "btnEdit1"
        Me.btnEdit1.Size = New System.Drawing.Size(72, 24)
        Me.btnEdit1.TabIndex = 4
        Me.btnEdit1.Text = "編集"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.ForestGreen
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 25)
        Me.Label1.TabIndex = 258
        Me.Label1.Text = "出金伝票帳票名(Xlsファイル)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSelectxls2
        '
        Me.btnSelectxls2.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelectxls2.Location = New System.Drawing.Point(648, 32)
        Me.btnSelectxls2.Name = "btnSelectxls2"
        Me.btnSelectxls2.Size = New System.Drawing.Size(72, 24)
        Me.btnSelectxls2.TabIndex = 1
        Me.btnSelectxls2.Text = "選択"
        '
        'txtFileName2
        '
        Me.txtFileName2.BackColor = System.Drawing.Color.White
        Me.txtFileName2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFileName2.ForeColor = System.Drawing.Color.Black
        Me.txtFileName2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFileName2.Location = New System.Drawing.Point(208, 32)
        Me.txtFileName2.Name = "txtFileName2"
        Me.txtFileName2.Size = New System.Drawing.Size(440, 23)
        Me.txtFileName2.TabIndex = 8
        Me.txtFileName2.Text = ""
        '
        'btnEdit2
        '
        Me.btnEdit2.BackColor = System.Drawing.SystemColors.Control
        Me.btnEdit2.Location = New System.Drawing.Point(720, 32)
        Me.btnEdit2.Name = "btnEdit2"
        Me.btnEdit2.Size = New System.Drawing.Size(72, 24)
        Me.btnEdit2.TabIndex = 5
        Me.btnEdit2.Text = "編集"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.ForestGreen
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 23)
        Me.Label2.TabIndex = 262
        Me.Label2.Text = "領収書帳票名(Xlsファイル)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSelectxls3
        '
        Me.btnSelectxls3.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelectxls3.Location = New System.Drawing.Point(648, 56)
        Me.btnSelectxls3.Name = "btnSelectxls3"
        Me.btnSelectxls3.Size = New System.Drawing.Size(72, 24)
        Me.btnSelectxls3.TabIndex = 2
        Me.btnSelectxls3.Text = "選択"
        '
        'txtFileName3
        '
        Me.txtFileName3.BackColor = System.Drawing.Color.White
        Me.txtFileName3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFileName3.ForeColor = System.Drawing.Color.Black
        Me.txtFileName3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFileName3.Location = New System.Drawing.Point(208, 56)
        Me.txtFileName3.Name = "txtFileName3"
        Me.txtFileName3.Size = New System.Drawing.Size(440, 23)
        Me.txtFileName3.TabIndex = 9
        Me.txtFileName3.Text = ""
        '
        'btnEdit3
        '
        Me.btnEdit3.BackColor = System.Drawing.SystemColors.Control
        Me.btnEdit3.Location = New System.Drawing.Point(720, 56)
        Me.btnEdit3.Name = "btnEdit3"
        Me.btnEdit3.Size = New System.Drawing.Size(72, 24)
        Me.btnEdit3.TabIndex = 6
        Me.btnEdit3.Text = "編集"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "Excel設計で使用する沙羅関数"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "出納帳印刷（伝票・領収書）"
        '
        'frmSlipDesignSetup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(808, 179)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSelectxls3)
        Me.Controls.Add(Me.txtFileName3)
        Me.Controls.Add(Me.btnEdit3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSelectxls2)
        Me.Controls.Add(Me.txtFileName2)
        Me.Controls.Add(Me.btnEdit2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnRegist)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnSelectxls1)
        Me.Controls.Add(Me.txtFileName1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnEdit1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmSlipDesignSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "伝票デザイン設定"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
