<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBelieverList
	Inherits System.Windows.Forms.Form
#Region " Windows フォーム デザイナーで生成されたコード "

	'この呼び出しは、Windows フォーム デザイナーで必要です。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBelieverList))
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnSelectxls = New System.Windows.Forms.Button
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.XlsReportCtrl1 = New VBReport.XlsReportCtrl.XlsReportCtrl
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label11 = New System.Windows.Forms.Label
        Me.XlsxReportCtrl1 = New VBReport6.XlsxReportCtrl
        Me.SuspendLayout()
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.SystemColors.Control
        Me.btnEdit.Location = New System.Drawing.Point(664, 8)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(72, 24)
        Me.btnEdit.TabIndex = 155
        Me.btnEdit.Text = "編集"
        '
        'btnSelectxls
        '
        Me.btnSelectxls.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelectxls.Location = New System.Drawing.Point(592, 8)
        Me.btnSelectxls.Name = "btnSelectxls"
        Me.btnSelectxls.Size = New System.Drawing.Size(72, 24)
        Me.btnSelectxls.TabIndex = 152
        Me.btnSelectxls.Text = "選択"
        '
        'txtFileName
        '
        Me.txtFileName.BackColor = System.Drawing.Color.White
        Me.txtFileName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFileName.ForeColor = System.Drawing.Color.Black
        Me.txtFileName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFileName.Location = New System.Drawing.Point(152, 8)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(440, 23)
        Me.txtFileName.TabIndex = 153
        Me.txtFileName.Text = ""
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(176, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(536, 16)
        Me.Label8.TabIndex = 157
        Me.Label8.Text = "C:\caltario\xls_userフォルダ内に「名前を付けて保存」し、選択し直して下さい。"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(328, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(392, 16)
        Me.Label4.TabIndex = 156
        Me.Label4.Text = "エクセルをお持ちの場合はデザインを設計・編集できます。↑"
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(592, 96)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(144, 32)
        Me.btnPrint.TabIndex = 158
        Me.btnPrint.Text = "印刷"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(72, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(456, 16)
        Me.Label10.TabIndex = 160
        Me.Label10.Text = "※"
        Me.Label10.Visible = False
        '
        'XlsReportCtrl1
        '
        Me.XlsReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsReportCtrl1.CtrlMode = VBReport.XlsReportCtrl.xlCtrlMode.xlDesign
        Me.XlsReportCtrl1.Location = New System.Drawing.Point(8, 40)
        Me.XlsReportCtrl1.Name = "XlsReportCtrl1"
        Me.XlsReportCtrl1.Size = New System.Drawing.Size(80, 32)
        Me.XlsReportCtrl1.TabIndex = 161
        Me.XlsReportCtrl1.TempPath = ""
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.ForestGreen
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(8, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 23)
        Me.Label11.TabIndex = 246
        Me.Label11.Text = "帳票名(Xlsファイル)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'XlsxReportCtrl1
        '
        Me.XlsxReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsxReportCtrl1.CtrlMode = VBReport6.xlCtrlMode.xlDesign
        Me.XlsxReportCtrl1.Location = New System.Drawing.Point(96, 40)
        Me.XlsxReportCtrl1.Name = "XlsxReportCtrl1"
        Me.XlsxReportCtrl1.Size = New System.Drawing.Size(80, 32)
        Me.XlsxReportCtrl1.TabIndex = 360
        '
        'frmBelieverList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(750, 139)
        Me.Controls.Add(Me.XlsxReportCtrl1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.XlsReportCtrl1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnSelectxls)
        Me.Controls.Add(Me.txtFileName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmBelieverList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "エクセル設計ファイルへの差込印刷"
        Me.ResumeLayout(False)

    End Sub
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer

	'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
	'Windows フォーム デザイナーを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	Friend WithEvents btnEdit As System.Windows.Forms.Button
	Friend WithEvents btnSelectxls As System.Windows.Forms.Button
	Friend WithEvents txtFileName As System.Windows.Forms.TextBox
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents btnPrint As System.Windows.Forms.Button
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents XlsReportCtrl1 As VBReport.XlsReportCtrl.XlsReportCtrl
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents XlsxReportCtrl1 As VBReport6.XlsxReportCtrl
#End Region
End Class
