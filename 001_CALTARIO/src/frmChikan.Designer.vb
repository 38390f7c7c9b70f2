Option Strict Off
Option Explicit On
Partial Class frmChikan
#Region "Windows フォーム デザイナで必要です。"
    Inherits System.Windows.Forms.Form
#End Region

#Region "Windows フォーム デザイナで必要です。"
    ' フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnRegist As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtChikan2 As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lstChikan As System.Windows.Forms.ComboBox
    Friend WithEvents txtChikan1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmChikan))
        Me.lstChikan = New System.Windows.Forms.ComboBox
        Me.btnRegist = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtChikan1 = New System.Windows.Forms.TextBox
        Me.txtChikan2 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lstChikan
        '
        Me.lstChikan.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lstChikan.Location = New System.Drawing.Point(152, 72)
        Me.lstChikan.Name = "lstChikan"
        Me.lstChikan.Size = New System.Drawing.Size(200, 24)
        Me.lstChikan.TabIndex = 2
        '
        'btnRegist
        '
        Me.btnRegist.Location = New System.Drawing.Point(240, 112)
        Me.btnRegist.Name = "btnRegist"
        Me.btnRegist.Size = New System.Drawing.Size(96, 32)
        Me.btnRegist.TabIndex = 3
        Me.btnRegist.Text = "実行"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(32, 112)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 32)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "キャンセル"
        '
        'txtChikan1
        '
        Me.txtChikan1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtChikan1.Location = New System.Drawing.Point(152, 24)
        Me.txtChikan1.Name = "txtChikan1"
        Me.txtChikan1.Size = New System.Drawing.Size(200, 23)
        Me.txtChikan1.TabIndex = 0
        Me.txtChikan1.Text = ""
        '
        'txtChikan2
        '
        Me.txtChikan2.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtChikan2.Location = New System.Drawing.Point(152, 48)
        Me.txtChikan2.Name = "txtChikan2"
        Me.txtChikan2.Size = New System.Drawing.Size(200, 23)
        Me.txtChikan2.TabIndex = 1
        Me.txtChikan2.Text = ""
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.ForestGreen
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(24, 24)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(128, 25)
        Me.Label36.TabIndex = 309
        Me.Label36.Text = "置換する文字"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.ForestGreen
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(24, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 25)
        Me.Label1.TabIndex = 310
        Me.Label1.Text = "置換後"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.ForestGreen
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(24, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 25)
        Me.Label4.TabIndex = 311
        Me.Label4.Text = "項目"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmChikan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
        Me.ClientSize = New System.Drawing.Size(376, 157)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txtChikan2)
        Me.Controls.Add(Me.txtChikan1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRegist)
        Me.Controls.Add(Me.lstChikan)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChikan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "置換設定"
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
