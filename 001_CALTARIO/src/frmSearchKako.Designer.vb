Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchKako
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
    Friend WithEvents lblHouseNo As System.Windows.Forms.Label
    Friend WithEvents lblFamilyName As System.Windows.Forms.Label
    Friend WithEvents dgvKako As System.Windows.Forms.DataGridView
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblHouseNo = New System.Windows.Forms.Label
        Me.lblFamilyName = New System.Windows.Forms.Label
        Me.dgvKako = New System.Windows.Forms.DataGridView
        Me.btnSelect = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgvKako, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHouseNo
        '
        Me.lblHouseNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblHouseNo.Location = New System.Drawing.Point(8, 10)
        Me.lblHouseNo.Name = "lblHouseNo"
        Me.lblHouseNo.Size = New System.Drawing.Size(88, 24)
        Me.lblHouseNo.Text = ""
        '
        'lblFamilyName
        '
        Me.lblFamilyName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblFamilyName.Location = New System.Drawing.Point(96, 8)
        Me.lblFamilyName.Name = "lblFamilyName"
        Me.lblFamilyName.Size = New System.Drawing.Size(240, 24)
        Me.lblFamilyName.TabIndex = 0
        '
        'dgvKako
        '
        Me.dgvKako.AllowUserToAddRows = False
        Me.dgvKako.AllowUserToDeleteRows = False
        Me.dgvKako.Location = New System.Drawing.Point(8, 40)
        Me.dgvKako.MultiSelect = False
        Me.dgvKako.Name = "dgvKako"
        Me.dgvKako.ReadOnly = True
        Me.dgvKako.RowHeadersVisible = False
        Me.dgvKako.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvKako.Size = New System.Drawing.Size(624, 336)
        Me.dgvKako.TabIndex = 2
        '
        'btnSelect
        '
        Me.btnSelect.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnSelect.Location = New System.Drawing.Point(416, 384)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(104, 32)
        Me.btnSelect.TabIndex = 3
        Me.btnSelect.Text = "選択"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnClose.Location = New System.Drawing.Point(528, 384)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(104, 32)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "閉じる"
        '
        'frmSearchKako
        '
        Me.AcceptButton = Me.btnSelect
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(640, 424)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.dgvKako)
        Me.Controls.Add(Me.lblFamilyName)
        Me.Controls.Add(Me.lblHouseNo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearchKako"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "過去帳呼出"
        CType(Me.dgvKako, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
