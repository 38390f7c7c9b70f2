<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBelcho2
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
    Friend WithEvents lblHouseNo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSetainushi As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents btnBelcho3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgOld As System.Windows.Forms.DataGridView
    Friend WithEvents btnOldNew As System.Windows.Forms.Button
    Friend WithEvents btnOldEdit As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgGenzai As System.Windows.Forms.DataGridView
    Friend WithEvents btnGenzaiNew As System.Windows.Forms.Button
    Friend WithEvents btnGenzaiEdit As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dgGakki As System.Windows.Forms.DataGridView
    Friend WithEvents btnGakkiNew As System.Windows.Forms.Button
    Friend WithEvents btnGakkiEdit As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents dgFileLink As System.Windows.Forms.DataGridView
    Friend WithEvents btnFileLinkNew As System.Windows.Forms.Button
    Friend WithEvents btnFileLinkEdit As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblHouseNo = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblSetainushi = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.btnBelcho3 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dgOld = New System.Windows.Forms.DataGridView
        Me.btnOldNew = New System.Windows.Forms.Button
        Me.btnOldEdit = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgGenzai = New System.Windows.Forms.DataGridView
        Me.btnGenzaiNew = New System.Windows.Forms.Button
        Me.btnGenzaiEdit = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.dgGakki = New System.Windows.Forms.DataGridView
        Me.btnGakkiNew = New System.Windows.Forms.Button
        Me.btnGakkiEdit = New System.Windows.Forms.Button
        Me.btnEnd = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.dgFileLink = New System.Windows.Forms.DataGridView
        Me.btnFileLinkNew = New System.Windows.Forms.Button
        Me.btnFileLinkEdit = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.ForestGreen
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Size = New System.Drawing.Size(120, 24)
        Me.Label1.Text = "家番号"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Name = "Label1"
        '
        'lblHouseNo
        '
        Me.lblHouseNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHouseNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblHouseNo.Location = New System.Drawing.Point(136, 16)
        Me.lblHouseNo.Size = New System.Drawing.Size(100, 24)
        Me.lblHouseNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHouseNo.Name = "lblHouseNo"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.ForestGreen
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label2.Location = New System.Drawing.Point(252, 16)
        Me.Label2.Size = New System.Drawing.Size(120, 24)
        Me.Label2.Text = "世帯主"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Name = "Label2"
        '
        'lblSetainushi
        '
        Me.lblSetainushi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSetainushi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblSetainushi.Location = New System.Drawing.Point(372, 16)
        Me.lblSetainushi.Size = New System.Drawing.Size(300, 24)
        Me.lblSetainushi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSetainushi.Name = "lblSetainushi"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.ForestGreen
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label3.Location = New System.Drawing.Point(16, 44)
        Me.Label3.Size = New System.Drawing.Size(120, 24)
        Me.Label3.Text = "住所"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Name = "Label3"
        '
        'lblAddress
        '
        Me.lblAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAddress.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblAddress.Location = New System.Drawing.Point(136, 44)
        Me.lblAddress.Size = New System.Drawing.Size(536, 24)
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddress.Name = "lblAddress"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.ForestGreen
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label4.Location = New System.Drawing.Point(16, 72)
        Me.Label4.Size = New System.Drawing.Size(120, 24)
        Me.Label4.Text = "電話番号"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Name = "Label4"
        '
        'lblTelephone
        '
        Me.lblTelephone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTelephone.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblTelephone.Location = New System.Drawing.Point(136, 72)
        Me.lblTelephone.Size = New System.Drawing.Size(200, 24)
        Me.lblTelephone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTelephone.Name = "lblTelephone"
        '
        'btnBelcho3
        '
        Me.btnBelcho3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnBelcho3.Location = New System.Drawing.Point(552, 68)
        Me.btnBelcho3.Size = New System.Drawing.Size(120, 32)
        Me.btnBelcho3.Text = "世帯主詳細"
        Me.btnBelcho3.Name = "btnBelcho3"
        '
        'GroupBox1
        '
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 108)
        Me.GroupBox1.Size = New System.Drawing.Size(656, 128)
        Me.GroupBox1.Text = "過去帳"
        Me.GroupBox1.Name = "GroupBox1"
        '
        'dgOld
        '
        Me.dgOld.AllowUserToAddRows = False
        Me.dgOld.AllowUserToDeleteRows = False
        Me.dgOld.ReadOnly = True
        Me.dgOld.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgOld.Location = New System.Drawing.Point(8, 24)
        Me.dgOld.Size = New System.Drawing.Size(512, 96)
        Me.dgOld.Name = "dgOld"
        '
        'btnOldNew
        '
        Me.btnOldNew.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnOldNew.Location = New System.Drawing.Point(528, 24)
        Me.btnOldNew.Size = New System.Drawing.Size(120, 32)
        Me.btnOldNew.Text = "新規登録"
        Me.btnOldNew.Name = "btnOldNew"
        '
        'btnOldEdit
        '
        Me.btnOldEdit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnOldEdit.Location = New System.Drawing.Point(528, 60)
        Me.btnOldEdit.Size = New System.Drawing.Size(120, 32)
        Me.btnOldEdit.Text = "訂正"
        Me.btnOldEdit.Name = "btnOldEdit"
        '
        'GroupBox2
        '
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 244)
        Me.GroupBox2.Size = New System.Drawing.Size(656, 128)
        Me.GroupBox2.Text = "現在帳(家族帳)"
        Me.GroupBox2.Name = "GroupBox2"
        '
        'dgGenzai
        '
        Me.dgGenzai.AllowUserToAddRows = False
        Me.dgGenzai.AllowUserToDeleteRows = False
        Me.dgGenzai.ReadOnly = True
        Me.dgGenzai.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgGenzai.Location = New System.Drawing.Point(8, 24)
        Me.dgGenzai.Size = New System.Drawing.Size(512, 96)
        Me.dgGenzai.Name = "dgGenzai"
        '
        'btnGenzaiNew
        '
        Me.btnGenzaiNew.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnGenzaiNew.Location = New System.Drawing.Point(528, 24)
        Me.btnGenzaiNew.Size = New System.Drawing.Size(120, 32)
        Me.btnGenzaiNew.Text = "新規登録"
        Me.btnGenzaiNew.Name = "btnGenzaiNew"
        '
        'btnGenzaiEdit
        '
        Me.btnGenzaiEdit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnGenzaiEdit.Location = New System.Drawing.Point(528, 60)
        Me.btnGenzaiEdit.Size = New System.Drawing.Size(120, 32)
        Me.btnGenzaiEdit.Text = "訂正"
        Me.btnGenzaiEdit.Name = "btnGenzaiEdit"
        '
        'GroupBox3
        '
        Me.GroupBox3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 380)
        Me.GroupBox3.Size = New System.Drawing.Size(656, 128)
        Me.GroupBox3.Text = "月参り"
        Me.GroupBox3.Name = "GroupBox3"
        '
        'dgGakki
        '
        Me.dgGakki.AllowUserToAddRows = False
        Me.dgGakki.AllowUserToDeleteRows = False
        Me.dgGakki.ReadOnly = True
        Me.dgGakki.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgGakki.Location = New System.Drawing.Point(8, 24)
        Me.dgGakki.Size = New System.Drawing.Size(512, 96)
        Me.dgGakki.Name = "dgGakki"
        '
        'btnGakkiNew
        '
        Me.btnGakkiNew.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnGakkiNew.Location = New System.Drawing.Point(528, 24)
        Me.btnGakkiNew.Size = New System.Drawing.Size(120, 32)
        Me.btnGakkiNew.Text = "新規登録"
        Me.btnGakkiNew.Name = "btnGakkiNew"
        '
        'btnGakkiEdit
        '
        Me.btnGakkiEdit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnGakkiEdit.Location = New System.Drawing.Point(528, 60)
        Me.btnGakkiEdit.Size = New System.Drawing.Size(120, 32)
        Me.btnGakkiEdit.Text = "訂正"
        Me.btnGakkiEdit.Name = "btnGakkiEdit"
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnEnd.Location = New System.Drawing.Point(552, 652)
        Me.btnEnd.Size = New System.Drawing.Size(120, 32)
        Me.btnEnd.Text = "閉じる"
        Me.btnEnd.Name = "btnEnd"
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnPrint.Location = New System.Drawing.Point(424, 652)
        Me.btnPrint.Size = New System.Drawing.Size(120, 32)
        Me.btnPrint.Text = "印刷"
        Me.btnPrint.Name = "btnPrint"
        '
        'GroupBox4
        '
        Me.GroupBox4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 516)
        Me.GroupBox4.Size = New System.Drawing.Size(656, 128)
        Me.GroupBox4.Text = "外部ファイルリンク"
        Me.GroupBox4.Name = "GroupBox4"
        '
        'dgFileLink
        '
        Me.dgFileLink.AllowUserToAddRows = False
        Me.dgFileLink.AllowUserToDeleteRows = False
        Me.dgFileLink.ReadOnly = True
        Me.dgFileLink.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFileLink.Location = New System.Drawing.Point(8, 24)
        Me.dgFileLink.Size = New System.Drawing.Size(512, 96)
        Me.dgFileLink.Name = "dgFileLink"
        '
        'btnFileLinkNew
        '
        Me.btnFileLinkNew.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnFileLinkNew.Location = New System.Drawing.Point(528, 24)
        Me.btnFileLinkNew.Size = New System.Drawing.Size(120, 32)
        Me.btnFileLinkNew.Text = "新規登録"
        Me.btnFileLinkNew.Name = "btnFileLinkNew"
        '
        'btnFileLinkEdit
        '
        Me.btnFileLinkEdit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnFileLinkEdit.Location = New System.Drawing.Point(528, 60)
        Me.btnFileLinkEdit.Size = New System.Drawing.Size(120, 32)
        Me.btnFileLinkEdit.Text = "訂正"
        Me.btnFileLinkEdit.Name = "btnFileLinkEdit"
        Me.GroupBox1.Controls.Add(Me.dgOld)
        Me.GroupBox1.Controls.Add(Me.btnOldNew)
        Me.GroupBox1.Controls.Add(Me.btnOldEdit)
        Me.GroupBox2.Controls.Add(Me.dgGenzai)
        Me.GroupBox2.Controls.Add(Me.btnGenzaiNew)
        Me.GroupBox2.Controls.Add(Me.btnGenzaiEdit)
        Me.GroupBox3.Controls.Add(Me.dgGakki)
        Me.GroupBox3.Controls.Add(Me.btnGakkiNew)
        Me.GroupBox3.Controls.Add(Me.btnGakkiEdit)
        Me.GroupBox4.Controls.Add(Me.dgFileLink)
        Me.GroupBox4.Controls.Add(Me.btnFileLinkNew)
        Me.GroupBox4.Controls.Add(Me.btnFileLinkEdit)
        '
        'frmBelcho2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(688, 700)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnBelcho3)
        Me.Controls.Add(Me.lblTelephone)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSetainushi)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblHouseNo)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmBelcho2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
