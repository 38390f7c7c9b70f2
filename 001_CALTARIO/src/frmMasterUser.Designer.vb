Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterUser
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
    Friend WithEvents lblSect As System.Windows.Forms.Label
    Friend WithEvents txtSect As System.Windows.Forms.TextBox
    Friend WithEvents lblMountainTitle As System.Windows.Forms.Label
    Friend WithEvents txtMountainTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblTempleName As System.Windows.Forms.Label
    Friend WithEvents txtTempleName As System.Windows.Forms.TextBox
    Friend WithEvents lblBuddhistTemple As System.Windows.Forms.Label
    Friend WithEvents txtBuddhistTemple As System.Windows.Forms.TextBox
    Friend WithEvents lblPostalCode As System.Windows.Forms.Label
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress1 As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress2 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents lblTel1 As System.Windows.Forms.Label
    Friend WithEvents txtTel1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTel2 As System.Windows.Forms.Label
    Friend WithEvents txtTel2 As System.Windows.Forms.TextBox
    Friend WithEvents lblTel3 As System.Windows.Forms.Label
    Friend WithEvents txtTel3 As System.Windows.Forms.TextBox
    Friend WithEvents lblFax1 As System.Windows.Forms.Label
    Friend WithEvents txtFax1 As System.Windows.Forms.TextBox
    Friend WithEvents lblFax2 As System.Windows.Forms.Label
    Friend WithEvents txtFax2 As System.Windows.Forms.TextBox
    Friend WithEvents lblFax3 As System.Windows.Forms.Label
    Friend WithEvents txtFax3 As System.Windows.Forms.TextBox
    Friend WithEvents btnRegist As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblSect = New System.Windows.Forms.Label
        Me.txtSect = New System.Windows.Forms.TextBox
        Me.lblMountainTitle = New System.Windows.Forms.Label
        Me.txtMountainTitle = New System.Windows.Forms.TextBox
        Me.lblTempleName = New System.Windows.Forms.Label
        Me.txtTempleName = New System.Windows.Forms.TextBox
        Me.lblBuddhistTemple = New System.Windows.Forms.Label
        Me.txtBuddhistTemple = New System.Windows.Forms.TextBox
        Me.lblPostalCode = New System.Windows.Forms.Label
        Me.txtPostalCode = New System.Windows.Forms.TextBox
        Me.lblAddress1 = New System.Windows.Forms.Label
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.lblAddress2 = New System.Windows.Forms.Label
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.lblTel1 = New System.Windows.Forms.Label
        Me.txtTel1 = New System.Windows.Forms.TextBox
        Me.lblTel2 = New System.Windows.Forms.Label
        Me.txtTel2 = New System.Windows.Forms.TextBox
        Me.lblTel3 = New System.Windows.Forms.Label
        Me.txtTel3 = New System.Windows.Forms.TextBox
        Me.lblFax1 = New System.Windows.Forms.Label
        Me.txtFax1 = New System.Windows.Forms.TextBox
        Me.lblFax2 = New System.Windows.Forms.Label
        Me.txtFax2 = New System.Windows.Forms.TextBox
        Me.lblFax3 = New System.Windows.Forms.Label
        Me.txtFax3 = New System.Windows.Forms.TextBox
        Me.btnRegist = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblSect
        '
        Me.lblSect.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblSect.Location = New System.Drawing.Point(8, 10)
        Me.lblSect.Name = "lblSect"
        Me.lblSect.Size = New System.Drawing.Size(96, 24)
        Me.lblSect.TabIndex = 0
        Me.lblSect.Text = "宗派"
        '
        'txtSect
        '
        Me.txtSect.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSect.Location = New System.Drawing.Point(104, 8)
        Me.txtSect.Name = "txtSect"
        Me.txtSect.Size = New System.Drawing.Size(320, 23)
        Me.txtSect.TabIndex = 1
        '
        'lblMountainTitle
        '
        Me.lblMountainTitle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblMountainTitle.Location = New System.Drawing.Point(8, 38)
        Me.lblMountainTitle.Name = "lblMountainTitle"
        Me.lblMountainTitle.Size = New System.Drawing.Size(96, 24)
        Me.lblMountainTitle.TabIndex = 2
        Me.lblMountainTitle.Text = "山号"
        '
        'txtMountainTitle
        '
        Me.txtMountainTitle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMountainTitle.Location = New System.Drawing.Point(104, 36)
        Me.txtMountainTitle.Name = "txtMountainTitle"
        Me.txtMountainTitle.Size = New System.Drawing.Size(320, 23)
        Me.txtMountainTitle.TabIndex = 3
        '
        'lblTempleName
        '
        Me.lblTempleName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblTempleName.Location = New System.Drawing.Point(8, 66)
        Me.lblTempleName.Name = "lblTempleName"
        Me.lblTempleName.Size = New System.Drawing.Size(96, 24)
        Me.lblTempleName.TabIndex = 4
        Me.lblTempleName.Text = "寺院名"
        '
        'txtTempleName
        '
        Me.txtTempleName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtTempleName.Location = New System.Drawing.Point(104, 64)
        Me.txtTempleName.Name = "txtTempleName"
        Me.txtTempleName.Size = New System.Drawing.Size(320, 23)
        Me.txtTempleName.TabIndex = 5
        '
        'lblBuddhistTemple
        '
        Me.lblBuddhistTemple.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblBuddhistTemple.Location = New System.Drawing.Point(8, 94)
        Me.lblBuddhistTemple.Name = "lblBuddhistTemple"
        Me.lblBuddhistTemple.Size = New System.Drawing.Size(96, 24)
        Me.lblBuddhistTemple.TabIndex = 6
        Me.lblBuddhistTemple.Text = "住職"
        '
        'txtBuddhistTemple
        '
        Me.txtBuddhistTemple.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtBuddhistTemple.Location = New System.Drawing.Point(104, 92)
        Me.txtBuddhistTemple.Name = "txtBuddhistTemple"
        Me.txtBuddhistTemple.Size = New System.Drawing.Size(320, 23)
        Me.txtBuddhistTemple.TabIndex = 7
        '
        'lblPostalCode
        '
        Me.lblPostalCode.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblPostalCode.Location = New System.Drawing.Point(8, 122)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.lblPostalCode.Size = New System.Drawing.Size(96, 24)
        Me.lblPostalCode.TabIndex = 8
        Me.lblPostalCode.Text = "郵便番号"
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtPostalCode.Location = New System.Drawing.Point(104, 120)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(320, 23)
        Me.txtPostalCode.TabIndex = 9
        '
        'lblAddress1
        '
        Me.lblAddress1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblAddress1.Location = New System.Drawing.Point(8, 150)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Size = New System.Drawing.Size(96, 24)
        Me.lblAddress1.TabIndex = 10
        Me.lblAddress1.Text = "住所1"
        '
        'txtAddress1
        '
        Me.txtAddress1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtAddress1.Location = New System.Drawing.Point(104, 148)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(320, 23)
        Me.txtAddress1.TabIndex = 11
        '
        'lblAddress2
        '
        Me.lblAddress2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblAddress2.Location = New System.Drawing.Point(8, 178)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Size = New System.Drawing.Size(96, 24)
        Me.lblAddress2.TabIndex = 12
        Me.lblAddress2.Text = "住所2"
        '
        'txtAddress2
        '
        Me.txtAddress2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtAddress2.Location = New System.Drawing.Point(104, 176)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(320, 23)
        Me.txtAddress2.TabIndex = 13
        '
        'lblTel1
        '
        Me.lblTel1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblTel1.Location = New System.Drawing.Point(8, 206)
        Me.lblTel1.Name = "lblTel1"
        Me.lblTel1.Size = New System.Drawing.Size(96, 24)
        Me.lblTel1.TabIndex = 14
        Me.lblTel1.Text = "電話1"
        '
        'txtTel1
        '
        Me.txtTel1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtTel1.Location = New System.Drawing.Point(104, 204)
        Me.txtTel1.Name = "txtTel1"
        Me.txtTel1.Size = New System.Drawing.Size(320, 23)
        Me.txtTel1.TabIndex = 15
        '
        'lblTel2
        '
        Me.lblTel2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblTel2.Location = New System.Drawing.Point(8, 234)
        Me.lblTel2.Name = "lblTel2"
        Me.lblTel2.Size = New System.Drawing.Size(96, 24)
        Me.lblTel2.TabIndex = 16
        Me.lblTel2.Text = "電話2"
        '
        'txtTel2
        '
        Me.txtTel2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtTel2.Location = New System.Drawing.Point(104, 232)
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.Size = New System.Drawing.Size(320, 23)
        Me.txtTel2.TabIndex = 17
        '
        'lblTel3
        '
        Me.lblTel3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblTel3.Location = New System.Drawing.Point(8, 262)
        Me.lblTel3.Name = "lblTel3"
        Me.lblTel3.Size = New System.Drawing.Size(96, 24)
        Me.lblTel3.TabIndex = 18
        Me.lblTel3.Text = "電話3"
        '
        'txtTel3
        '
        Me.txtTel3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtTel3.Location = New System.Drawing.Point(104, 260)
        Me.txtTel3.Name = "txtTel3"
        Me.txtTel3.Size = New System.Drawing.Size(320, 23)
        Me.txtTel3.TabIndex = 19
        '
        'lblFax1
        '
        Me.lblFax1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblFax1.Location = New System.Drawing.Point(8, 290)
        Me.lblFax1.Name = "lblFax1"
        Me.lblFax1.Size = New System.Drawing.Size(96, 24)
        Me.lblFax1.TabIndex = 20
        Me.lblFax1.Text = "FAX1"
        '
        'txtFax1
        '
        Me.txtFax1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtFax1.Location = New System.Drawing.Point(104, 288)
        Me.txtFax1.Name = "txtFax1"
        Me.txtFax1.Size = New System.Drawing.Size(320, 23)
        Me.txtFax1.TabIndex = 21
        '
        'lblFax2
        '
        Me.lblFax2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblFax2.Location = New System.Drawing.Point(8, 318)
        Me.lblFax2.Name = "lblFax2"
        Me.lblFax2.Size = New System.Drawing.Size(96, 24)
        Me.lblFax2.TabIndex = 22
        Me.lblFax2.Text = "FAX2"
        '
        'txtFax2
        '
        Me.txtFax2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtFax2.Location = New System.Drawing.Point(104, 316)
        Me.txtFax2.Name = "txtFax2"
        Me.txtFax2.Size = New System.Drawing.Size(320, 23)
        Me.txtFax2.TabIndex = 23
        '
        'lblFax3
        '
        Me.lblFax3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblFax3.Location = New System.Drawing.Point(8, 346)
        Me.lblFax3.Name = "lblFax3"
        Me.lblFax3.Size = New System.Drawing.Size(96, 24)
        Me.lblFax3.TabIndex = 24
        Me.lblFax3.Text = "FAX3"
        '
        'txtFax3
        '
        Me.txtFax3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtFax3.Location = New System.Drawing.Point(104, 344)
        Me.txtFax3.Name = "txtFax3"
        Me.txtFax3.Size = New System.Drawing.Size(320, 23)
        Me.txtFax3.TabIndex = 25
        '
        'btnRegist
        '
        Me.btnRegist.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnRegist.Location = New System.Drawing.Point(208, 380)
        Me.btnRegist.Name = "btnRegist"
        Me.btnRegist.Size = New System.Drawing.Size(104, 32)
        Me.btnRegist.TabIndex = 26
        Me.btnRegist.Text = "登録"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnClose.Location = New System.Drawing.Point(320, 380)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(104, 32)
        Me.btnClose.TabIndex = 27
        Me.btnClose.Text = "閉じる"
        '
        'frmMasterUser
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(432, 420)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnRegist)
        Me.Controls.Add(Me.txtFax3)
        Me.Controls.Add(Me.lblFax3)
        Me.Controls.Add(Me.txtFax2)
        Me.Controls.Add(Me.lblFax2)
        Me.Controls.Add(Me.txtFax1)
        Me.Controls.Add(Me.lblFax1)
        Me.Controls.Add(Me.txtTel3)
        Me.Controls.Add(Me.lblTel3)
        Me.Controls.Add(Me.txtTel2)
        Me.Controls.Add(Me.lblTel2)
        Me.Controls.Add(Me.txtTel1)
        Me.Controls.Add(Me.lblTel1)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.lblAddress2)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.lblAddress1)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.lblPostalCode)
        Me.Controls.Add(Me.txtBuddhistTemple)
        Me.Controls.Add(Me.lblBuddhistTemple)
        Me.Controls.Add(Me.txtTempleName)
        Me.Controls.Add(Me.lblTempleName)
        Me.Controls.Add(Me.txtMountainTitle)
        Me.Controls.Add(Me.lblMountainTitle)
        Me.Controls.Add(Me.txtSect)
        Me.Controls.Add(Me.lblSect)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMasterUser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "寺院情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
