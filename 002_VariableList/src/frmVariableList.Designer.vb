<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVariableList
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
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectxls As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents XlsReportCtrl1 As VBReport.XlsReportCtrl.XlsReportCtrl
    Friend WithEvents XlsxReportCtrl1 As VBReport6.XlsxReportCtrl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.btnSelectxls = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.XlsReportCtrl1 = New VBReport.XlsReportCtrl.XlsReportCtrl
        Me.XlsxReportCtrl1 = New VBReport6.XlsxReportCtrl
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
        Me.Label1.Text = "設計ファイル"
        '
        'txtFileName
        '
        Me.txtFileName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtFileName.Location = New System.Drawing.Point(136, 16)
        Me.txtFileName.Size = New System.Drawing.Size(360, 24)
        Me.txtFileName.Name = "txtFileName"
        '
        'btnSelectxls
        '
        Me.btnSelectxls.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnSelectxls.Location = New System.Drawing.Point(96, 52)
        Me.btnSelectxls.Size = New System.Drawing.Size(136, 32)
        Me.btnSelectxls.Name = "btnSelectxls"
        Me.btnSelectxls.Text = "選択"
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnEdit.Location = New System.Drawing.Point(232, 52)
        Me.btnEdit.Size = New System.Drawing.Size(136, 32)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Text = "編集"
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnPrint.Location = New System.Drawing.Point(368, 52)
        Me.btnPrint.Size = New System.Drawing.Size(128, 32)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Text = "印刷"
        '
        'XlsReportCtrl1
        '
        Me.XlsReportCtrl1.Location = New System.Drawing.Point(8, 96)
        Me.XlsReportCtrl1.Size = New System.Drawing.Size(80, 32)
        Me.XlsReportCtrl1.CtrlMode = VBReport.XlsReportCtrl.xlCtrlMode.xlDesign
        Me.XlsReportCtrl1.Visible = False
        Me.XlsReportCtrl1.Name = "XlsReportCtrl1"
        '
        'XlsxReportCtrl1
        '
        Me.XlsxReportCtrl1.Location = New System.Drawing.Point(96, 96)
        Me.XlsxReportCtrl1.Size = New System.Drawing.Size(80, 32)
        Me.XlsxReportCtrl1.CtrlMode = VBReport6.xlCtrlMode.xlDesign
        Me.XlsxReportCtrl1.Visible = False
        Me.XlsxReportCtrl1.Name = "XlsxReportCtrl1"
        '
        'frmVariableList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(512, 100)
        Me.Controls.Add(Me.XlsxReportCtrl1)
        Me.Controls.Add(Me.XlsReportCtrl1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnSelectxls)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVariableList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "エクセル設計ファイルへの差込印刷"
        Me.ResumeLayout(False)

    End Sub

End Class
