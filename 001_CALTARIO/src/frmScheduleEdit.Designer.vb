<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduleEdit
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
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dgSchedule As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtStartTime As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEndTime As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNaiyou As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBasho As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnTravel As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDate = New System.Windows.Forms.Label
        Me.dgSchedule = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtStartTime = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtEndTime = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNaiyou = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBasho = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMemo = New System.Windows.Forms.TextBox
        Me.lblID = New System.Windows.Forms.Label
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnTravel = New System.Windows.Forms.Button
        Me.btnEnd = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblDate.Location = New System.Drawing.Point(16, 12)
        Me.lblDate.Size = New System.Drawing.Size(300, 24)
        Me.lblDate.Font = New System.Drawing.Font("MS UI Gothic", 14.25!)
        Me.lblDate.Name = "lblDate"
        '
        'dgSchedule
        '
        Me.dgSchedule.Location = New System.Drawing.Point(16, 44)
        Me.dgSchedule.Size = New System.Drawing.Size(560, 160)
        Me.dgSchedule.AllowUserToAddRows = False
        Me.dgSchedule.AllowUserToDeleteRows = False
        Me.dgSchedule.ReadOnly = True
        Me.dgSchedule.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgSchedule.Name = "dgSchedule"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.ForestGreen
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label1.Location = New System.Drawing.Point(16, 216)
        Me.Label1.Size = New System.Drawing.Size(120, 24)
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "時間"
        '
        'txtStartTime
        '
        Me.txtStartTime.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtStartTime.Location = New System.Drawing.Point(136, 216)
        Me.txtStartTime.Size = New System.Drawing.Size(80, 24)
        Me.txtStartTime.Name = "txtStartTime"
        '
        'Label2
        '
                Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label2.Location = New System.Drawing.Point(216, 216)
        Me.Label2.Size = New System.Drawing.Size(24, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "～"
        '
        'txtEndTime
        '
        Me.txtEndTime.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtEndTime.Location = New System.Drawing.Point(240, 216)
        Me.txtEndTime.Size = New System.Drawing.Size(80, 24)
        Me.txtEndTime.Name = "txtEndTime"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.ForestGreen
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label3.Location = New System.Drawing.Point(16, 244)
        Me.Label3.Size = New System.Drawing.Size(120, 24)
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "内容"
        '
        'txtNaiyou
        '
        Me.txtNaiyou.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtNaiyou.Location = New System.Drawing.Point(136, 244)
        Me.txtNaiyou.Size = New System.Drawing.Size(440, 24)
        Me.txtNaiyou.Name = "txtNaiyou"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.ForestGreen
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label4.Location = New System.Drawing.Point(16, 272)
        Me.Label4.Size = New System.Drawing.Size(120, 24)
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "場所"
        '
        'txtBasho
        '
        Me.txtBasho.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtBasho.Location = New System.Drawing.Point(136, 272)
        Me.txtBasho.Size = New System.Drawing.Size(440, 24)
        Me.txtBasho.Name = "txtBasho"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.ForestGreen
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label5.Location = New System.Drawing.Point(16, 300)
        Me.Label5.Size = New System.Drawing.Size(120, 24)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "メモ"
        '
        'txtMemo
        '
        Me.txtMemo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo.Location = New System.Drawing.Point(136, 300)
        Me.txtMemo.Size = New System.Drawing.Size(440, 24)
        Me.txtMemo.Name = "txtMemo"
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblID.Location = New System.Drawing.Point(0, 0)
        Me.lblID.Size = New System.Drawing.Size(40, 20)
        Me.lblID.Visible = False
        Me.lblID.Name = "lblID"
        '
        'btnNew
        '
        Me.btnNew.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnNew.Location = New System.Drawing.Point(16, 340)
        Me.btnNew.Size = New System.Drawing.Size(104, 32)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Text = "新規"
        '
        'btnRegister
        '
        Me.btnRegister.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnRegister.Location = New System.Drawing.Point(120, 340)
        Me.btnRegister.Size = New System.Drawing.Size(104, 32)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Text = "登録"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnDelete.Location = New System.Drawing.Point(224, 340)
        Me.btnDelete.Size = New System.Drawing.Size(104, 32)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Text = "削除"
        '
        'btnTravel
        '
        Me.btnTravel.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnTravel.Location = New System.Drawing.Point(328, 340)
        Me.btnTravel.Size = New System.Drawing.Size(144, 32)
        Me.btnTravel.Name = "btnTravel"
        Me.btnTravel.Text = "旅行・出張等"
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnEnd.Location = New System.Drawing.Point(472, 340)
        Me.btnEnd.Size = New System.Drawing.Size(104, 32)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Text = "閉じる"
        '
        'frmScheduleEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(592, 388)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnTravel)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.txtMemo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtBasho)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNaiyou)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtEndTime)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtStartTime)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgSchedule)
        Me.Controls.Add(Me.lblDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScheduleEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "スケジュール入力"
        Me.ResumeLayout(False)

    End Sub

End Class
