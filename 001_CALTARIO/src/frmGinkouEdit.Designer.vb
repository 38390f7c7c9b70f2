<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGinkouEdit
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblKB As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMeisaiDate As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbKouza As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numKingaku As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMemo1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddKB As System.Windows.Forms.Label
    Friend WithEvents lblYSID As System.Windows.Forms.Label
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblKB = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMeisaiDate = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbKouza = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.numKingaku = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtMemo1 = New System.Windows.Forms.TextBox
        Me.lblAddKB = New System.Windows.Forms.Label
        Me.lblYSID = New System.Windows.Forms.Label
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnEnd = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblKB
        '
        Me.lblKB.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblKB.Location = New System.Drawing.Point(16, 12)
        Me.lblKB.Size = New System.Drawing.Size(200, 28)
        Me.lblKB.Font = New System.Drawing.Font("MS UI Gothic", 14.25!)
        Me.lblKB.Name = "lblKB"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.ForestGreen
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label1.Location = New System.Drawing.Point(16, 48)
        Me.Label1.Size = New System.Drawing.Size(120, 24)
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "日付"
        '
        'txtMeisaiDate
        '
        Me.txtMeisaiDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMeisaiDate.Location = New System.Drawing.Point(136, 48)
        Me.txtMeisaiDate.Size = New System.Drawing.Size(160, 24)
        Me.txtMeisaiDate.Name = "txtMeisaiDate"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.ForestGreen
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label2.Location = New System.Drawing.Point(16, 76)
        Me.Label2.Size = New System.Drawing.Size(120, 24)
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "口座"
        '
        'cmbKouza
        '
        Me.cmbKouza.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.cmbKouza.Location = New System.Drawing.Point(136, 76)
        Me.cmbKouza.Size = New System.Drawing.Size(240, 24)
        Me.cmbKouza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKouza.Name = "cmbKouza"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.ForestGreen
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label3.Location = New System.Drawing.Point(16, 104)
        Me.Label3.Size = New System.Drawing.Size(120, 24)
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "金額"
        '
        'numKingaku
        '
        Me.numKingaku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.numKingaku.Location = New System.Drawing.Point(136, 104)
        Me.numKingaku.Size = New System.Drawing.Size(160, 24)
        Me.numKingaku.Name = "numKingaku"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.ForestGreen
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label4.Location = New System.Drawing.Point(16, 132)
        Me.Label4.Size = New System.Drawing.Size(120, 24)
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "摘要"
        '
        'txtMemo1
        '
        Me.txtMemo1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo1.Location = New System.Drawing.Point(136, 132)
        Me.txtMemo1.Size = New System.Drawing.Size(240, 24)
        Me.txtMemo1.Name = "txtMemo1"
        '
        'lblAddKB
        '
        Me.lblAddKB.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblAddKB.Location = New System.Drawing.Point(0, 0)
        Me.lblAddKB.Size = New System.Drawing.Size(40, 20)
        Me.lblAddKB.Visible = False
        Me.lblAddKB.Name = "lblAddKB"
        Me.lblAddKB.Text = "True"
        '
        'lblYSID
        '
        Me.lblYSID.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblYSID.Location = New System.Drawing.Point(0, 0)
        Me.lblYSID.Size = New System.Drawing.Size(40, 20)
        Me.lblYSID.Visible = False
        Me.lblYSID.Name = "lblYSID"
        '
        'btnRegister
        '
        Me.btnRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnRegister.Location = New System.Drawing.Point(96, 172)
        Me.btnRegister.Size = New System.Drawing.Size(144, 32)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Text = "登録して閉じる"
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnEnd.Location = New System.Drawing.Point(240, 172)
        Me.btnEnd.Size = New System.Drawing.Size(136, 32)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Text = "閉じる"
        '
        'frmGinkouEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(392, 220)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.lblYSID)
        Me.Controls.Add(Me.lblAddKB)
        Me.Controls.Add(Me.txtMemo1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numKingaku)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbKouza)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtMeisaiDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblKB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGinkouEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub

End Class
