<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOldByHouse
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbSort As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents XlsxReportCtrl1 As VBReport6.XlsxReportCtrl
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnSelectxls As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents XlsReportCtrl1 As VBReport.XlsReportCtrl.XlsReportCtrl
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtVisibleRow As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmbSort = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.XlsxReportCtrl1 = New VBReport6.XlsxReportCtrl
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnSelectxls = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.XlsReportCtrl1 = New VBReport.XlsReportCtrl.XlsReportCtrl
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.btnEdit = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtVisibleRow = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'cmbSort
        '
        Me.cmbSort.BackColor = System.Drawing.Color.White
        Me.cmbSort.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSort.ForeColor = System.Drawing.Color.Black
        Me.cmbSort.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbSort.Items.AddRange(New Object() {"新しい順", "古い順", "月日順（1月から順に）"})
        Me.cmbSort.Location = New System.Drawing.Point(153, 88)
        Me.cmbSort.Name = "cmbSort"
        Me.cmbSort.Size = New System.Drawing.Size(176, 24)
        Me.cmbSort.TabIndex = 3
        Me.cmbSort.Text = "新しい順"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.ForestGreen
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(9, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 25)
        Me.Label1.TabIndex = 375
        Me.Label1.Text = "用紙内並び替え"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'XlsxReportCtrl1
        '
        Me.XlsxReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsxReportCtrl1.CtrlMode = CType(0, VBReport6.xlCtrlMode)
        Me.XlsxReportCtrl1.Location = New System.Drawing.Point(105, 32)
        Me.XlsxReportCtrl1.Name = "XlsxReportCtrl1"
        Me.XlsxReportCtrl1.Size = New System.Drawing.Size(80, 32)
        Me.XlsxReportCtrl1.TabIndex = 374
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.ForestGreen
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(9, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 23)
        Me.Label11.TabIndex = 373
        Me.Label11.Text = "帳票名(Xlsファイル)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(152, 144)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(408, 24)
        Me.Label10.TabIndex = 371
        Me.Label10.Text = "※1枚につき複数霊を出力します。家番号順に印字します。"
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(592, 128)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(144, 32)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "印刷"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(175, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(536, 16)
        Me.Label8.TabIndex = 370
        Me.Label8.Text = "C:\caltario\xls_userフォルダ内に「名前を付けて保存」し、選択し直して下さい。"
        '
        'btnSelectxls
        '
        Me.btnSelectxls.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelectxls.Location = New System.Drawing.Point(594, 8)
        Me.btnSelectxls.Name = "btnSelectxls"
        Me.btnSelectxls.Size = New System.Drawing.Size(72, 24)
        Me.btnSelectxls.TabIndex = 1
        Me.btnSelectxls.Text = "選択"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "家別過去帳"
        '
        'txtFileName
        '
        Me.txtFileName.BackColor = System.Drawing.Color.White
        Me.txtFileName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFileName.ForeColor = System.Drawing.Color.Black
        Me.txtFileName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFileName.Location = New System.Drawing.Point(153, 8)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(440, 23)
        Me.txtFileName.TabIndex = 0
        Me.txtFileName.Text = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(327, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(392, 16)
        Me.Label4.TabIndex = 369
        Me.Label4.Text = "エクセルをお持ちの場合はデザインを設計・編集できます。↑"
        '
        'XlsReportCtrl1
        '
        Me.XlsReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsReportCtrl1.CtrlMode = CType(0, VBReport.XlsReportCtrl.xlCtrlMode)
        Me.XlsReportCtrl1.Location = New System.Drawing.Point(17, 32)
        Me.XlsReportCtrl1.Name = "XlsReportCtrl1"
        Me.XlsReportCtrl1.Size = New System.Drawing.Size(80, 32)
        Me.XlsReportCtrl1.TabIndex = 372
        Me.XlsReportCtrl1.TempPath = ""
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "Excel設計で使用する沙羅関数"
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.SystemColors.Control
        Me.btnEdit.Location = New System.Drawing.Point(666, 8)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(72, 24)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "編集"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.ForestGreen
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(9, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 23)
        Me.Label2.TabIndex = 377
        Me.Label2.Text = "表示行数"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtVisibleRow
        '
        Me.txtVisibleRow.BackColor = System.Drawing.Color.White
        Me.txtVisibleRow.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVisibleRow.ForeColor = System.Drawing.Color.Black
        Me.txtVisibleRow.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVisibleRow.Location = New System.Drawing.Point(153, 112)
        Me.txtVisibleRow.Name = "txtVisibleRow"
        Me.txtVisibleRow.Size = New System.Drawing.Size(48, 23)
        Me.txtVisibleRow.TabIndex = 4
        Me.txtVisibleRow.Text = ""
        Me.txtVisibleRow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmOldByHouse
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(746, 169)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtVisibleRow)
        Me.Controls.Add(Me.XlsxReportCtrl1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnSelectxls)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.XlsReportCtrl1)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.cmbSort)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmOldByHouse"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "過去帳エクセル設計ファイルへの差込印刷(家別過去帳)"
        Me.ResumeLayout(False)

    End Sub
End Class
