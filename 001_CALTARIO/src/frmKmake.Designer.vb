Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKmake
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtYomi As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents dgvHoudic As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtKaimyou As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKaimyouKana As System.Windows.Forms.TextBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtYomi = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.dgvHoudic = New System.Windows.Forms.DataGridView
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtKaimyou = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtKaimyouKana = New System.Windows.Forms.TextBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgvHoudic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "読み"
        '
        'txtYomi
        '
        Me.txtYomi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtYomi.Location = New System.Drawing.Point(56, 8)
        Me.txtYomi.Name = "txtYomi"
        Me.txtYomi.Size = New System.Drawing.Size(200, 23)
        Me.txtYomi.TabIndex = 1
        '
        'btnSearch
        '
        Me.btnSearch.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnSearch.Location = New System.Drawing.Point(264, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(104, 32)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "検索"
        '
        'dgvHoudic
        '
        Me.dgvHoudic.AllowUserToAddRows = False
        Me.dgvHoudic.AllowUserToDeleteRows = False
        Me.dgvHoudic.Location = New System.Drawing.Point(8, 40)
        Me.dgvHoudic.MultiSelect = False
        Me.dgvHoudic.Name = "dgvHoudic"
        Me.dgvHoudic.ReadOnly = True
        Me.dgvHoudic.RowHeadersVisible = False
        Me.dgvHoudic.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHoudic.Size = New System.Drawing.Size(544, 272)
        Me.dgvHoudic.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label2.Location = New System.Drawing.Point(8, 322)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 24)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "法名"
        '
        'txtKaimyou
        '
        Me.txtKaimyou.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtKaimyou.Location = New System.Drawing.Point(56, 320)
        Me.txtKaimyou.Name = "txtKaimyou"
        Me.txtKaimyou.Size = New System.Drawing.Size(384, 23)
        Me.txtKaimyou.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label3.Location = New System.Drawing.Point(8, 354)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 24)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "カナ"
        '
        'txtKaimyouKana
        '
        Me.txtKaimyouKana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtKaimyouKana.Location = New System.Drawing.Point(56, 352)
        Me.txtKaimyouKana.Name = "txtKaimyouKana"
        Me.txtKaimyouKana.Size = New System.Drawing.Size(384, 23)
        Me.txtKaimyouKana.TabIndex = 7
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnClear.Location = New System.Drawing.Point(448, 320)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(104, 32)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "クリア"
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnOK.Location = New System.Drawing.Point(336, 400)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 32)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "決定"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnClose.Location = New System.Drawing.Point(448, 400)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(104, 32)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "閉じる"
        '
        'frmKmake
        '
        Me.AcceptButton = Me.btnSearch
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(560, 440)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.txtKaimyouKana)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtKaimyou)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgvHoudic)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtYomi)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKmake"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "法名辞典"
        CType(Me.dgvHoudic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
