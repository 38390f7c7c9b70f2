<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBochimap
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBochimap))
        Me.txtFileName1 = New System.Windows.Forms.TextBox
        Me.btnSelection1 = New System.Windows.Forms.Button
        Me.btnDisplay1 = New System.Windows.Forms.Button
        Me.btnRegist = New System.Windows.Forms.Button
        Me.Label50 = New System.Windows.Forms.Label
        Me.btnDisplay2 = New System.Windows.Forms.Button
        Me.btnSelection2 = New System.Windows.Forms.Button
        Me.txtFileName2 = New System.Windows.Forms.TextBox
        Me.btnDisplay3 = New System.Windows.Forms.Button
        Me.btnSelection3 = New System.Windows.Forms.Button
        Me.txtFileName3 = New System.Windows.Forms.TextBox
        Me.lblAcreBikou3 = New System.Windows.Forms.Label
        Me.lblAcreBikou2 = New System.Windows.Forms.Label
        Me.lblAcreBikou1 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.btnNotRegister = New System.Windows.Forms.Button
        Me.lblHouseNo = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtFileName1
        '
        Me.txtFileName1.BackColor = System.Drawing.Color.White
        Me.txtFileName1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtFileName1.ForeColor = System.Drawing.Color.Black
        Me.txtFileName1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFileName1.Location = New System.Drawing.Point(128, 8)
        Me.txtFileName1.Name = "txtFileName1"
        Me.txtFileName1.Size = New System.Drawing.Size(416, 23)
        Me.txtFileName1.TabIndex = 23
        Me.txtFileName1.Text = ""
        '
        'btnSelection1
        '
        Me.btnSelection1.Location = New System.Drawing.Point(544, 8)
        Me.btnSelection1.Name = "btnSelection1"
        Me.btnSelection1.Size = New System.Drawing.Size(72, 24)
        Me.btnSelection1.TabIndex = 24
        Me.btnSelection1.Text = "選択"
        '
        'btnDisplay1
        '
        Me.btnDisplay1.Location = New System.Drawing.Point(616, 8)
        Me.btnDisplay1.Name = "btnDisplay1"
        Me.btnDisplay1.Size = New System.Drawing.Size(64, 24)
        Me.btnDisplay1.TabIndex = 25
        Me.btnDisplay1.Text = "表示"
        '
        'btnRegist
        '
        Me.btnRegist.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnRegist.Location = New System.Drawing.Point(392, 88)
        Me.btnRegist.Name = "btnRegist"
        Me.btnRegist.Size = New System.Drawing.Size(136, 40)
        Me.btnRegist.TabIndex = 40
        Me.btnRegist.Text = "登録して閉じる"
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.Location = New System.Drawing.Point(16, 96)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(368, 32)
        Me.Label50.TabIndex = 78
        Me.Label50.Text = "JPG/PNG/PDF その他アプリケーションのファイルも選択することができます。"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDisplay2
        '
        Me.btnDisplay2.Location = New System.Drawing.Point(616, 32)
        Me.btnDisplay2.Name = "btnDisplay2"
        Me.btnDisplay2.Size = New System.Drawing.Size(64, 24)
        Me.btnDisplay2.TabIndex = 82
        Me.btnDisplay2.Text = "表示"
        '
        'btnSelection2
        '
        Me.btnSelection2.Location = New System.Drawing.Point(544, 32)
        Me.btnSelection2.Name = "btnSelection2"
        Me.btnSelection2.Size = New System.Drawing.Size(72, 24)
        Me.btnSelection2.TabIndex = 81
        Me.btnSelection2.Text = "選択"
        '
        'txtFileName2
        '
        Me.txtFileName2.BackColor = System.Drawing.Color.White
        Me.txtFileName2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtFileName2.ForeColor = System.Drawing.Color.Black
        Me.txtFileName2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFileName2.Location = New System.Drawing.Point(128, 32)
        Me.txtFileName2.Name = "txtFileName2"
        Me.txtFileName2.Size = New System.Drawing.Size(416, 23)
        Me.txtFileName2.TabIndex = 80
        Me.txtFileName2.Text = ""
        '
        'btnDisplay3
        '
        Me.btnDisplay3.Location = New System.Drawing.Point(616, 56)
        Me.btnDisplay3.Name = "btnDisplay3"
        Me.btnDisplay3.Size = New System.Drawing.Size(64, 24)
        Me.btnDisplay3.TabIndex = 86
        Me.btnDisplay3.Text = "表示"
        '
        'btnSelection3
        '
        Me.btnSelection3.Location = New System.Drawing.Point(544, 56)
        Me.btnSelection3.Name = "btnSelection3"
        Me.btnSelection3.Size = New System.Drawing.Size(72, 24)
        Me.btnSelection3.TabIndex = 85
        Me.btnSelection3.Text = "選択"
        '
        'txtFileName3
        '
        Me.txtFileName3.BackColor = System.Drawing.Color.White
        Me.txtFileName3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtFileName3.ForeColor = System.Drawing.Color.Black
        Me.txtFileName3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFileName3.Location = New System.Drawing.Point(128, 56)
        Me.txtFileName3.Name = "txtFileName3"
        Me.txtFileName3.Size = New System.Drawing.Size(416, 23)
        Me.txtFileName3.TabIndex = 84
        Me.txtFileName3.Text = ""
        '
        'lblAcreBikou3
        '
        Me.lblAcreBikou3.BackColor = System.Drawing.Color.ForestGreen
        Me.lblAcreBikou3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAcreBikou3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAcreBikou3.ForeColor = System.Drawing.Color.White
        Me.lblAcreBikou3.Location = New System.Drawing.Point(8, 56)
        Me.lblAcreBikou3.Name = "lblAcreBikou3"
        Me.lblAcreBikou3.Size = New System.Drawing.Size(120, 23)
        Me.lblAcreBikou3.TabIndex = 347
        Me.lblAcreBikou3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAcreBikou2
        '
        Me.lblAcreBikou2.BackColor = System.Drawing.Color.ForestGreen
        Me.lblAcreBikou2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAcreBikou2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAcreBikou2.ForeColor = System.Drawing.Color.White
        Me.lblAcreBikou2.Location = New System.Drawing.Point(8, 32)
        Me.lblAcreBikou2.Name = "lblAcreBikou2"
        Me.lblAcreBikou2.Size = New System.Drawing.Size(120, 25)
        Me.lblAcreBikou2.TabIndex = 346
        Me.lblAcreBikou2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAcreBikou1
        '
        Me.lblAcreBikou1.BackColor = System.Drawing.Color.ForestGreen
        Me.lblAcreBikou1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAcreBikou1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAcreBikou1.ForeColor = System.Drawing.Color.White
        Me.lblAcreBikou1.Location = New System.Drawing.Point(8, 8)
        Me.lblAcreBikou1.Name = "lblAcreBikou1"
        Me.lblAcreBikou1.Size = New System.Drawing.Size(120, 25)
        Me.lblAcreBikou1.TabIndex = 345
        Me.lblAcreBikou1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNotRegister
        '
        Me.btnNotRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnNotRegister.Location = New System.Drawing.Point(528, 88)
        Me.btnNotRegister.Name = "btnNotRegister"
        Me.btnNotRegister.Size = New System.Drawing.Size(152, 40)
        Me.btnNotRegister.TabIndex = 365
        Me.btnNotRegister.Text = "登録しないで閉じる"
        '
        'lblHouseNo
        '
        Me.lblHouseNo.Location = New System.Drawing.Point(360, 120)
        Me.lblHouseNo.Name = "lblHouseNo"
        Me.lblHouseNo.Size = New System.Drawing.Size(32, 23)
        Me.lblHouseNo.TabIndex = 366
        Me.lblHouseNo.Visible = False
        '
        'frmBochimap
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(688, 141)
        Me.Controls.Add(Me.lblHouseNo)
        Me.Controls.Add(Me.btnNotRegister)
        Me.Controls.Add(Me.lblAcreBikou3)
        Me.Controls.Add(Me.lblAcreBikou2)
        Me.Controls.Add(Me.lblAcreBikou1)
        Me.Controls.Add(Me.btnDisplay3)
        Me.Controls.Add(Me.btnSelection3)
        Me.Controls.Add(Me.txtFileName3)
        Me.Controls.Add(Me.btnDisplay2)
        Me.Controls.Add(Me.btnSelection2)
        Me.Controls.Add(Me.txtFileName2)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.btnRegist)
        Me.Controls.Add(Me.btnDisplay1)
        Me.Controls.Add(Me.btnSelection1)
        Me.Controls.Add(Me.txtFileName1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmBochimap"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ファイル登録"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnRegist As System.Windows.Forms.Button
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents lblAcreBikou3 As System.Windows.Forms.Label
    Friend WithEvents lblAcreBikou2 As System.Windows.Forms.Label
    Friend WithEvents lblAcreBikou1 As System.Windows.Forms.Label
    Friend WithEvents txtFileName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFileName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFileName3 As System.Windows.Forms.TextBox
    Friend WithEvents btnSelection1 As System.Windows.Forms.Button
    Friend WithEvents btnDisplay1 As System.Windows.Forms.Button
    Friend WithEvents btnDisplay2 As System.Windows.Forms.Button
    Friend WithEvents btnSelection2 As System.Windows.Forms.Button
    Friend WithEvents btnDisplay3 As System.Windows.Forms.Button
    Friend WithEvents btnSelection3 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnNotRegister As System.Windows.Forms.Button
    Friend WithEvents lblHouseNo As System.Windows.Forms.Label
End Class
