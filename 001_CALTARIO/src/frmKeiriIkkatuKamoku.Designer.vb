<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKeiriIkkatuKamoku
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
    Friend WithEvents dgKamoku As System.Windows.Forms.DataGridView
    Friend WithEvents lblIndex As System.Windows.Forms.Label
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgKamoku = New System.Windows.Forms.DataGridView
        Me.lblIndex = New System.Windows.Forms.Label
        Me.btnSelect = New System.Windows.Forms.Button
        Me.btnEnd = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'dgKamoku
        '
        Me.dgKamoku.Location = New System.Drawing.Point(16, 16)
        Me.dgKamoku.Size = New System.Drawing.Size(480, 280)
        Me.dgKamoku.AllowUserToAddRows = False
        Me.dgKamoku.AllowUserToDeleteRows = False
        Me.dgKamoku.ReadOnly = True
        Me.dgKamoku.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgKamoku.Name = "dgKamoku"
        '
        'lblIndex
        '
        Me.lblIndex.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblIndex.Location = New System.Drawing.Point(0, 0)
        Me.lblIndex.Size = New System.Drawing.Size(40, 20)
        Me.lblIndex.Visible = False
        Me.lblIndex.Name = "lblIndex"
        '
        'btnSelect
        '
        Me.btnSelect.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnSelect.Location = New System.Drawing.Point(224, 308)
        Me.btnSelect.Size = New System.Drawing.Size(136, 32)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Text = "選択"
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnEnd.Location = New System.Drawing.Point(360, 308)
        Me.btnEnd.Size = New System.Drawing.Size(136, 32)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Text = "閉じる"
        '
        'frmKeiriIkkatuKamoku
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(512, 356)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.lblIndex)
        Me.Controls.Add(Me.dgKamoku)
        Me.Name = "frmKeiriIkkatuKamoku"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub

End Class
