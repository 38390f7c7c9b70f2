<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSort
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnSort As System.Windows.Forms.Button

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    Friend WithEvents lstSort2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lstSort1 As System.Windows.Forms.ComboBox
    Friend WithEvents lstSort3 As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSort))
        Me.btnSort = New System.Windows.Forms.Button
        Me.lstSort1 = New System.Windows.Forms.ComboBox
        Me.lstSort2 = New System.Windows.Forms.ComboBox
        Me.lstSort3 = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnSort
        '
        Me.btnSort.Location = New System.Drawing.Point(232, 112)
        Me.btnSort.Name = "btnSort"
        Me.btnSort.Size = New System.Drawing.Size(120, 32)
        Me.btnSort.TabIndex = 3
        Me.btnSort.Text = "実行"
        '
        'lstSort1
        '
        Me.lstSort1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstSort1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lstSort1.Location = New System.Drawing.Point(128, 24)
        Me.lstSort1.Name = "lstSort1"
        Me.lstSort1.Size = New System.Drawing.Size(224, 24)
        Me.lstSort1.TabIndex = 0
        '
        'lstSort2
        '
        Me.lstSort2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstSort2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lstSort2.Location = New System.Drawing.Point(128, 48)
        Me.lstSort2.Name = "lstSort2"
        Me.lstSort2.Size = New System.Drawing.Size(224, 24)
        Me.lstSort2.TabIndex = 1
        '
        'lstSort3
        '
        Me.lstSort3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstSort3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lstSort3.Location = New System.Drawing.Point(128, 72)
        Me.lstSort3.Name = "lstSort3"
        Me.lstSort3.Size = New System.Drawing.Size(224, 24)
        Me.lstSort3.TabIndex = 2
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.ForestGreen
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(8, 24)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 25)
        Me.Label36.TabIndex = 311
        Me.Label36.Text = "第一ソート"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.ForestGreen
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(8, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 25)
        Me.Label4.TabIndex = 312
        Me.Label4.Text = "第二ソート"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.ForestGreen
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(8, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 23)
        Me.Label5.TabIndex = 313
        Me.Label5.Text = "第三ソート"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSort
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
        Me.ClientSize = New System.Drawing.Size(360, 165)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.lstSort3)
        Me.Controls.Add(Me.lstSort2)
        Me.Controls.Add(Me.lstSort1)
        Me.Controls.Add(Me.btnSort)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSort"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "並び替え設定"
        Me.ResumeLayout(False)

    End Sub

End Class
