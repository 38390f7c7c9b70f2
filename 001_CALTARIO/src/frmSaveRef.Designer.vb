Option Explicit On 

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaveRef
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
    Friend WithEvents txtSqlName As System.Windows.Forms.TextBox
    Friend WithEvents btnRegist As System.Windows.Forms.Button
    Friend WithEvents lblFormID As System.Windows.Forms.Label

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label36 As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSaveRef))
        Me.txtSqlName = New System.Windows.Forms.TextBox
        Me.btnRegist = New System.Windows.Forms.Button
        Me.lblFormID = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtSqlName
        '
        Me.txtSqlName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSqlName.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtSqlName.Location = New System.Drawing.Point(88, 16)
        Me.txtSqlName.MaxLength = 50
        Me.txtSqlName.Multiline = True
        Me.txtSqlName.Name = "txtSqlName"
        Me.txtSqlName.Size = New System.Drawing.Size(296, 48)
        Me.txtSqlName.TabIndex = 0
        Me.txtSqlName.Text = ""
        '
        'btnRegist
        '
        Me.btnRegist.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnRegist.Location = New System.Drawing.Point(224, 80)
        Me.btnRegist.Name = "btnRegist"
        Me.btnRegist.Size = New System.Drawing.Size(152, 32)
        Me.btnRegist.TabIndex = 1
        Me.btnRegist.Text = "保存"
        '
        'lblFormID
        '
        Me.lblFormID.Location = New System.Drawing.Point(32, 80)
        Me.lblFormID.Name = "lblFormID"
        Me.lblFormID.Size = New System.Drawing.Size(100, 24)
        Me.lblFormID.TabIndex = 4
        Me.lblFormID.Visible = False
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.ForestGreen
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(8, 16)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(80, 48)
        Me.Label36.TabIndex = 310
        Me.Label36.Text = "検索名"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSaveRef
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(400, 125)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.lblFormID)
        Me.Controls.Add(Me.btnRegist)
        Me.Controls.Add(Me.txtSqlName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSaveRef"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "検索パターンを名前を付けて保存"
        Me.ResumeLayout(False)

    End Sub

End Class
