<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMeisaiInput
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMeisaiDate As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstShuushi As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbKamoku As System.Windows.Forms.ComboBox
    Friend WithEvents btnKamoku As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numKingaku As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtHouseNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSetainushi As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMemo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMemo2 As System.Windows.Forms.TextBox
    Friend WithEvents lblKouza As System.Windows.Forms.Label
    Friend WithEvents lblKouzaID As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMeisaiDate = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstShuushi = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbKamoku = New System.Windows.Forms.ComboBox
        Me.btnKamoku = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.numKingaku = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtHouseNo = New System.Windows.Forms.TextBox
        Me.txtSetainushi = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtMemo1 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtMemo2 = New System.Windows.Forms.TextBox
        Me.lblKouza = New System.Windows.Forms.Label
        Me.lblKouzaID = New System.Windows.Forms.Label
        Me.lblID = New System.Windows.Forms.Label
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnEnd = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lstShuushi.Items.AddRange(New Object() {"収入", "支出"})
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.ForestGreen
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Size = New System.Drawing.Size(120, 24)
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "日付"
        '
        'txtMeisaiDate
        '
        Me.txtMeisaiDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMeisaiDate.Location = New System.Drawing.Point(136, 16)
        Me.txtMeisaiDate.Size = New System.Drawing.Size(160, 24)
        Me.txtMeisaiDate.Name = "txtMeisaiDate"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.ForestGreen
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label2.Location = New System.Drawing.Point(16, 44)
        Me.Label2.Size = New System.Drawing.Size(120, 24)
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "収支"
        '
        'lstShuushi
        '
        Me.lstShuushi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lstShuushi.Location = New System.Drawing.Point(136, 44)
        Me.lstShuushi.Size = New System.Drawing.Size(160, 24)
        Me.lstShuushi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstShuushi.Name = "lstShuushi"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.ForestGreen
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label3.Location = New System.Drawing.Point(16, 72)
        Me.Label3.Size = New System.Drawing.Size(120, 24)
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "科目"
        '
        'cmbKamoku
        '
        Me.cmbKamoku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.cmbKamoku.Location = New System.Drawing.Point(136, 72)
        Me.cmbKamoku.Size = New System.Drawing.Size(240, 24)
        Me.cmbKamoku.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKamoku.Name = "cmbKamoku"
        '
        'btnKamoku
        '
        Me.btnKamoku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnKamoku.Location = New System.Drawing.Point(384, 68)
        Me.btnKamoku.Size = New System.Drawing.Size(112, 32)
        Me.btnKamoku.Name = "btnKamoku"
        Me.btnKamoku.Text = "科目編集"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.ForestGreen
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label4.Location = New System.Drawing.Point(16, 100)
        Me.Label4.Size = New System.Drawing.Size(120, 24)
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "金額"
        '
        'numKingaku
        '
        Me.numKingaku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.numKingaku.Location = New System.Drawing.Point(136, 100)
        Me.numKingaku.Size = New System.Drawing.Size(160, 24)
        Me.numKingaku.Name = "numKingaku"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.ForestGreen
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label5.Location = New System.Drawing.Point(16, 128)
        Me.Label5.Size = New System.Drawing.Size(120, 24)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "世帯主"
        '
        'txtHouseNo
        '
        Me.txtHouseNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtHouseNo.Location = New System.Drawing.Point(136, 128)
        Me.txtHouseNo.Size = New System.Drawing.Size(80, 24)
        Me.txtHouseNo.Name = "txtHouseNo"
        '
        'txtSetainushi
        '
        Me.txtSetainushi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSetainushi.Location = New System.Drawing.Point(216, 128)
        Me.txtSetainushi.Size = New System.Drawing.Size(280, 24)
        Me.txtSetainushi.Name = "txtSetainushi"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.ForestGreen
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label6.Location = New System.Drawing.Point(16, 156)
        Me.Label6.Size = New System.Drawing.Size(120, 24)
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "摘要1"
        '
        'txtMemo1
        '
        Me.txtMemo1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo1.Location = New System.Drawing.Point(136, 156)
        Me.txtMemo1.Size = New System.Drawing.Size(360, 24)
        Me.txtMemo1.Name = "txtMemo1"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.ForestGreen
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label7.Location = New System.Drawing.Point(16, 184)
        Me.Label7.Size = New System.Drawing.Size(120, 24)
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "摘要2"
        '
        'txtMemo2
        '
        Me.txtMemo2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo2.Location = New System.Drawing.Point(136, 184)
        Me.txtMemo2.Size = New System.Drawing.Size(360, 24)
        Me.txtMemo2.Name = "txtMemo2"
        '
        'lblKouza
        '
        Me.lblKouza.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblKouza.Location = New System.Drawing.Point(16, 220)
        Me.lblKouza.Size = New System.Drawing.Size(200, 24)
        Me.lblKouza.Name = "lblKouza"
        '
        'lblKouzaID
        '
        Me.lblKouzaID.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblKouzaID.Location = New System.Drawing.Point(0, 0)
        Me.lblKouzaID.Size = New System.Drawing.Size(40, 20)
        Me.lblKouzaID.Visible = False
        Me.lblKouzaID.Name = "lblKouzaID"
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblID.Location = New System.Drawing.Point(0, 0)
        Me.lblID.Size = New System.Drawing.Size(40, 20)
        Me.lblID.Visible = False
        Me.lblID.Name = "lblID"
        '
        'btnRegister
        '
        Me.btnRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnRegister.Location = New System.Drawing.Point(216, 216)
        Me.btnRegister.Size = New System.Drawing.Size(144, 32)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Text = "登録して閉じる"
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnEnd.Location = New System.Drawing.Point(360, 216)
        Me.btnEnd.Size = New System.Drawing.Size(136, 32)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Text = "閉じる"
        '
        'frmMeisaiInput
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(512, 264)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblKouzaID)
        Me.Controls.Add(Me.lblKouza)
        Me.Controls.Add(Me.txtMemo2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtMemo1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSetainushi)
        Me.Controls.Add(Me.txtHouseNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.numKingaku)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnKamoku)
        Me.Controls.Add(Me.cmbKamoku)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lstShuushi)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtMeisaiDate)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMeisaiInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub

End Class
