<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKeiriSearchCreate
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
    Friend WithEvents txtDateFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDateTo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKamoku As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSetainushi As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDateFrom = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDateTo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtKamoku = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSetainushi = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMemo = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnEnd = New System.Windows.Forms.Button
        Me.SuspendLayout()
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
        'txtDateFrom
        '
        Me.txtDateFrom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDateFrom.Location = New System.Drawing.Point(136, 16)
        Me.txtDateFrom.Size = New System.Drawing.Size(120, 24)
        Me.txtDateFrom.Name = "txtDateFrom"
        '
        'Label2
        '
                Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label2.Location = New System.Drawing.Point(256, 16)
        Me.Label2.Size = New System.Drawing.Size(24, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "～"
        '
        'txtDateTo
        '
        Me.txtDateTo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDateTo.Location = New System.Drawing.Point(280, 16)
        Me.txtDateTo.Size = New System.Drawing.Size(120, 24)
        Me.txtDateTo.Name = "txtDateTo"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.ForestGreen
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label3.Location = New System.Drawing.Point(16, 44)
        Me.Label3.Size = New System.Drawing.Size(120, 24)
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "科目"
        '
        'txtKamoku
        '
        Me.txtKamoku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtKamoku.Location = New System.Drawing.Point(136, 44)
        Me.txtKamoku.Size = New System.Drawing.Size(264, 24)
        Me.txtKamoku.Name = "txtKamoku"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.ForestGreen
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label4.Location = New System.Drawing.Point(16, 72)
        Me.Label4.Size = New System.Drawing.Size(120, 24)
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "世帯主"
        '
        'txtSetainushi
        '
        Me.txtSetainushi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSetainushi.Location = New System.Drawing.Point(136, 72)
        Me.txtSetainushi.Size = New System.Drawing.Size(264, 24)
        Me.txtSetainushi.Name = "txtSetainushi"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.ForestGreen
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label5.Location = New System.Drawing.Point(16, 100)
        Me.Label5.Size = New System.Drawing.Size(120, 24)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "摘要"
        '
        'txtMemo
        '
        Me.txtMemo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo.Location = New System.Drawing.Point(136, 100)
        Me.txtMemo.Size = New System.Drawing.Size(264, 24)
        Me.txtMemo.Name = "txtMemo"
        '
        'btnSearch
        '
        Me.btnSearch.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnSearch.Location = New System.Drawing.Point(128, 140)
        Me.btnSearch.Size = New System.Drawing.Size(136, 32)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Text = "検索"
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnEnd.Location = New System.Drawing.Point(264, 140)
        Me.btnEnd.Size = New System.Drawing.Size(136, 32)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Text = "閉じる"
        '
        'frmKeiriSearchCreate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(416, 188)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtMemo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSetainushi)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtKamoku)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDateTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDateFrom)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKeiriSearchCreate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "明細の検索"
        Me.ResumeLayout(False)

    End Sub

End Class
