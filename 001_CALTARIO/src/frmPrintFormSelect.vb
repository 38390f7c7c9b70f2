Public Class frmPrintFormSelect
    Inherits System.Windows.Forms.Form

    Private Shared updatefg As Boolean = False

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private lblPrint(25) As RadioButton
    Private picPrint(24) As PictureBox

    '==========================================================================
    '   機能     : 中陰印刷パターン選択画面を表示する
    '   返り値   :
    '   機能説明 :
    '   備考     :
    '==========================================================================
    Private Sub SetChuuin()

        GroupBox1.Text = "中陰表"
        PictureBox1.Image = Image.FromFile(ImagesFilePath & "\中陰表\オーソドックス.gif")
        PictureBox2.Image = Image.FromFile(ImagesFilePath & "\中陰表\お参りご希望.gif")
        PictureBox3.Image = Image.FromFile(ImagesFilePath & "\中陰表\各タイトル付.gif")
        PictureBox4.Image = Image.FromFile(ImagesFilePath & "\中陰表\葬儀当日に済み.gif")
        PictureBox5.Image = Image.FromFile(ImagesFilePath & "\中陰表\中陰金額付.gif")
        PictureBox6.Image = Image.FromFile(ImagesFilePath & "\中陰表\中陰別名付.gif")
        PictureBox7.Image = Image.FromFile(ImagesFilePath & "\中陰表\中陰枠付.gif")
        PictureBox8.Image = Image.FromFile(ImagesFilePath & "\中陰表\枠付2.gif")
        PictureBox9.Image = Image.FromFile(ImagesFilePath & "\中陰表\オーソドックス.gif")
        PictureBox10.Image = Image.FromFile(ImagesFilePath & "\中陰表\中陰俗名行年付.gif")
        PictureBox11.Image = Image.FromFile(ImagesFilePath & "\中陰表\枠付4.gif")
        PictureBox12.Image = Image.FromFile(ImagesFilePath & "\中陰表\枠付3.gif")
        PictureBox13.Image = Image.FromFile(ImagesFilePath & "\中陰表\葬儀当日に済み2.gif")
        PictureBox14.Image = Image.FromFile(ImagesFilePath & "\中陰表\枠付5.gif")
        PictureBox15.Image = Image.FromFile(ImagesFilePath & "\中陰表\中陰金額付.gif")
        PictureBox16.Image = Image.FromFile(ImagesFilePath & "\中陰表\中陰枠付6.gif")
        PictureBox17.Image = Image.FromFile(ImagesFilePath & "\中陰表\月命日翌月枠付.gif")
        PictureBox18.Image = Image.FromFile(ImagesFilePath & "\中陰表\A4中陰別名天蓋付.gif")
        PictureBox19.Image = Image.FromFile(ImagesFilePath & "\中陰表\オーソドックス2.gif")
        PictureBox20.Image = Image.FromFile(ImagesFilePath & "\中陰表\中陰枠付7.gif")
        PictureBox21.Image = Image.FromFile(ImagesFilePath & "\中陰表\中陰枠付8.gif")
        PictureBox22.Image = Image.FromFile(ImagesFilePath & "\中陰表\中陰天蓋付.gif")
        PictureBox23.Image = Nothing
        PictureBox24.Image = Image.FromFile(ImagesFilePath & "\中陰表\中陰横書枠付.gif")
        PictureBox25.Image = Image.FromFile(ImagesFilePath & "\中陰表\A4中陰別名天蓋付2.gif")
        PictureBox23.BorderStyle = BorderStyle.None

        PictureBox1.Text = ReportsFilePath & "\中陰表\オーソドックス2.rpt"
        PictureBox2.Text = ReportsFilePath & "\中陰表\お参りご希望.rpt"

        Select Case AppSoftID
            Case "JS", "OT", "HG"
                PictureBox3.Text = ReportsFilePath & "\中陰表\各タイトル付真宗.rpt"
            Case Else
                PictureBox3.Text = ReportsFilePath & "\中陰表\各タイトル付.rpt"
        End Select

        PictureBox4.Text = ReportsFilePath & "\中陰表\葬儀当日に済み.rpt"
        PictureBox5.Text = ReportsFilePath & "\中陰表\中陰金額付.rpt"
        PictureBox6.Text = ReportsFilePath & "\中陰表\中陰別名付B5.rpt"
        PictureBox7.Text = ReportsFilePath & "\中陰表\中陰枠付.rpt"
        PictureBox8.Text = ReportsFilePath & "\中陰表\中陰枠付2.rpt"
        PictureBox9.Text = ReportsFilePath & "\中陰表\中陰逮夜記.rpt"
        PictureBox10.Text = ReportsFilePath & "\中陰表\中陰俗名行年付.rpt"
        PictureBox11.Text = ReportsFilePath & "\中陰表\中陰枠付3.rpt"
        PictureBox12.Text = ReportsFilePath & "\中陰表\中陰枠付4.rpt"
        PictureBox13.Text = ReportsFilePath & "\中陰表\葬儀当日に済み2.rpt"
        PictureBox14.Text = ReportsFilePath & "\中陰表\中陰枠付5.rpt"
        PictureBox15.Text = ReportsFilePath & "\中陰表\中陰金額付2.rpt"
        PictureBox16.Text = ReportsFilePath & "\中陰表\中陰枠付6.rpt"
        PictureBox17.Text = ReportsFilePath & "\中陰表\月命日翌月枠付.rpt"
        PictureBox18.Text = ReportsFilePath & "\中陰表\A4中陰別名天蓋付.rpt"
        PictureBox19.Text = ReportsFilePath & "\中陰表\オーソドックス3.rpt"
        PictureBox20.Text = ReportsFilePath & "\中陰表\中陰枠付7.rpt"
        PictureBox21.Text = ReportsFilePath & "\中陰表\中陰枠付8.rpt"
        PictureBox22.Text = ReportsFilePath & "\中陰表\A4中陰天蓋付.rpt"
        PictureBox23.Text = ""
        PictureBox24.Text = ReportsFilePath & "\中陰表\中陰横書枠付.rpt"
        PictureBox25.Text = ReportsFilePath & "\中陰表\A4中陰別名天蓋付2.rpt"
        RadioButton1.Text = "A4オーソドックス"
        RadioButton2.Text = "A4お参りご希望"
        RadioButton3.Text = "A4各タイトル付"
        RadioButton4.Text = "A4葬儀当日に済み1"
        RadioButton5.Text = "B5中陰金額付"
        RadioButton6.Text = "B5中陰別名付"
        RadioButton7.Text = "B5中陰枠付"
        RadioButton8.Text = "A4中陰枠付2"
        RadioButton9.Text = "A4中陰逮夜記"
        RadioButton10.Text = "A4中陰俗名行年付"
        RadioButton11.Text = "B5中陰枠付3"
        RadioButton12.Text = "A4中陰枠付4"
        RadioButton13.Text = "A4葬儀当日に済み2"
        RadioButton14.Text = "A4中陰枠付5"
        RadioButton15.Text = "B6中陰金額付"
        RadioButton16.Text = "B5中陰枠付6"
        RadioButton17.Text = "A4月命日翌月枠付"
        RadioButton18.Text = "A4中陰別名天蓋付"
        RadioButton19.Text = "A4オーソドックス2"
        RadioButton20.Text = "B5中陰枠付7"
        RadioButton21.Text = "A4中陰枠付8"
        RadioButton22.Text = "A4中陰天蓋付"
        RadioButton23.Text = "XLSオリジナル帳票"
        RadioButton24.Text = "中陰横書枠付"
        RadioButton25.Text = "A4中陰別名天蓋付2"


    End Sub

    '==========================================================================
    '   機能     : 初期値をiniファイルに書き込む
    '   返り値   :
    '   機能説明 :
    '   備考     :
    '==========================================================================
    Private Sub RegisterInitialValues()

        Dim issetFuriganaPrint As Boolean
        Dim printfileAddress As String
        Dim ReportID As Integer
        Dim IniFileName As Object
        Dim i As Integer
        Try
            For i = 0 To 25
                If lblPrint(i).Checked = True Then
                    Select Case i
                        Case 22
                            ReportID = i
                            printfileAddress = txtChuuinFileName.Text
                            issetFuriganaPrint = chkKana.Checked
                        Case 25
                            ReportID = i
                            printfileAddress = txtRptFileName.Text
                            issetFuriganaPrint = chkKana.Checked
                        Case Else
                            ReportID = i
                            printfileAddress = picPrint(i).Text
                            issetFuriganaPrint = chkKana.Checked
                    End Select
                End If
            Next i
            IniFileName = GetAppPath() & "\caltario.ini"
            Select Case PrintPatternKB
                Case 2
                    WritePrivateProfileString("Startup", "ReportIDChuuin2", ReportID.ToString(), IniFileName.ToString())
                    WritePrivateProfileString("Startup", "ReportAddressChuuin2", printfileAddress, IniFileName.ToString())
                    WritePrivateProfileString("Startup", "PrintfromKana2", issetFuriganaPrint.ToString(), IniFileName.ToString())
                Case Else
                    WritePrivateProfileString("Startup", "ReportIDChuuin", ReportID.ToString(), IniFileName.ToString())
                    WritePrivateProfileString("Startup", "ReportAddressChuuin", printfileAddress, IniFileName.ToString())
                    WritePrivateProfileString("Startup", "PrintfromKana", issetFuriganaPrint.ToString(), IniFileName.ToString())
            End Select
            updatefg = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "INIファイル書出し", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim sKeiyakuNaiyou As String
        sKeiyakuNaiyou = "C:\CALTARIO\pdf\chuuinsarakanhu.pdf"
        System.IO.Path.GetFullPath(sKeiyakuNaiyou)
        If System.IO.File.Exists(sKeiyakuNaiyou) Then
            System.Diagnostics.Process.Start(sKeiyakuNaiyou)
        End If
    End Sub
    Private Sub frmPrintFormSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ReportIDChuuin As String

        Dim i As Integer

        Dim WindowState As String
        WindowState = InitialValues.IniSara_InitialValues("WindowState").ToString
        If WindowState = "1" Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Normal
        End If

        updatefg = False  '初期値をINiファイルに書き込み済みか否か

        lblPrint(0) = RadioButton1
        lblPrint(1) = RadioButton2
        lblPrint(2) = RadioButton3
        lblPrint(3) = RadioButton4
        lblPrint(4) = RadioButton5
        lblPrint(5) = RadioButton6
        lblPrint(6) = RadioButton7
        lblPrint(7) = RadioButton8
        lblPrint(8) = RadioButton9
        lblPrint(9) = RadioButton10
        lblPrint(10) = RadioButton11
        lblPrint(11) = RadioButton12
        lblPrint(12) = RadioButton13
        lblPrint(13) = RadioButton14
        lblPrint(14) = RadioButton15
        lblPrint(15) = RadioButton16
        lblPrint(16) = RadioButton17
        lblPrint(17) = RadioButton18
        lblPrint(18) = RadioButton19
        lblPrint(19) = RadioButton20
        lblPrint(20) = RadioButton21
        lblPrint(21) = RadioButton22
        lblPrint(22) = RadioButton23
        lblPrint(23) = RadioButton24
        lblPrint(24) = RadioButton25
        lblPrint(25) = RadioButton26

        picPrint(0) = PictureBox1
        picPrint(1) = PictureBox2
        picPrint(2) = PictureBox3
        picPrint(3) = PictureBox4
        picPrint(4) = PictureBox5
        picPrint(5) = PictureBox6
        picPrint(6) = PictureBox7
        picPrint(7) = PictureBox8
        picPrint(8) = PictureBox9
        picPrint(9) = PictureBox10
        picPrint(10) = PictureBox11
        picPrint(11) = PictureBox12
        picPrint(12) = PictureBox13
        picPrint(13) = PictureBox14
        picPrint(14) = PictureBox15
        picPrint(15) = PictureBox16
        picPrint(16) = PictureBox17
        picPrint(17) = PictureBox18
        picPrint(18) = PictureBox19
        picPrint(19) = PictureBox20
        picPrint(20) = PictureBox21
        picPrint(21) = PictureBox22
        picPrint(22) = PictureBox23
        picPrint(23) = PictureBox24
        picPrint(24) = PictureBox25

        txtChuuinFileName.Text = ""
        txtRptFileName.Text = ""

        Select Case PrintfromFormName
            Case "Chuuin", "frmMasterUser"

                '中陰印刷
                SetChuuin()

                ' ふりがな印字有無を初期表示
                chkKana.Checked = PrintfromKana

                ' 選択位置に初期値をセットする
                Select Case PrintPatternKB
                    Case 2
                        lblPrint(Integer.Parse(InitialValues.IniSara_InitialValues("ReportIDChuuin2").ToString)).Checked = True
                        ReportIDChuuin = InitialValues.IniSara_InitialValues("ReportIDChuuin2").ToString
                        Select Case ReportIDChuuin
                            Case "22"
                                PrintChuuinFileName = InitialValues.IniSara_InitialValues("ReportAddressChuuin2").ToString
                                txtChuuinFileName.Text = PrintChuuinFileName
                            Case "25"
                                PrintChuuinFileName = InitialValues.IniSara_InitialValues("ReportAddressChuuin2").ToString
                                txtRptFileName.Text = PrintChuuinFileName
                        End Select
                    Case Else
                        lblPrint(Integer.Parse(InitialValues.IniSara_InitialValues("ReportIDChuuin").ToString)).Checked = True
                        ReportIDChuuin = InitialValues.IniSara_InitialValues("ReportIDChuuin").ToString
                        Select Case ReportIDChuuin
                            Case "22"
                                PrintChuuinFileName = InitialValues.IniSara_InitialValues("ReportAddressChuuin").ToString
                                txtChuuinFileName.Text = PrintChuuinFileName
                            Case "25"
                                PrintChuuinFileName = InitialValues.IniSara_InitialValues("ReportAddressChuuin").ToString
                                txtRptFileName.Text = PrintChuuinFileName
                        End Select
                End Select

                For i = 0 To 24
                    AddHandler picPrint(i).Click, AddressOf PicPrint_Click
                Next
        End Select
    End Sub
    Private Sub btnExcelEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcelEdit.Click

        If txtChuuinFileName.Text = "" Then
            MessageBox.Show("ファイル名が選択されていません。", "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Try
            System.Diagnostics.Process.Start(txtChuuinFileName.Text.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "設計ファイルの編集", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click
        ' 初期値を書き込む
        RegisterInitialValues()
        Me.Close()
    End Sub

    Private Sub frmPrintFormSelect_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        If updatefg = False Then
            ' 「いつも使う様式として登録」ボタンの押下が行われていない場合
            ' ×で画面を閉じる場合、初期値を書き込む
            RegisterInitialValues()
        End If
        updatefg = False
        For i As Integer = 0 To 24
            If picPrint(i) IsNot Nothing AndAlso picPrint(i).Image IsNot Nothing Then
                Dim img As Image = picPrint(i).Image
                picPrint(i).Image = Nothing
                img.Dispose()
            End If
        Next
    End Sub

    Private Sub PicPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            PrintChuuinTest(CType(sender, PictureBox).Text)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "テスト印刷", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    Private Sub PrintChuuinTest(ByVal FileName As String)

        PrintfromFormName = "frmOldEdit"
        PrintfromFG = "Chuuin"
        PrintChuuinFileName = FileName
        Dim frmPrint As New frmPrintSara
        frmPrint.ShowDialog(Me)
        frmPrint.Dispose()
        KB = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim frmOpenDialog As New OpenFileDialog
            frmOpenDialog.InitialDirectory = xlsUserFilePath
            frmOpenDialog.Filter = "エクセルファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
            frmOpenDialog.ShowDialog()
            frmOpenDialog.Dispose()
            If frmOpenDialog.FileName = "" Then Return

            Me.txtChuuinFileName.Text = frmOpenDialog.FileName
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOpenFile_rpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFile_rpt.Click
        Try

            Dim Dialog As New OpenFileDialog
            Dialog.InitialDirectory = ReportsFilePath & "\"
            Dialog.Filter = "印刷ファイル (*.rpt)|*.rpt"
            Dialog.FilterIndex = 2
            Dialog.RestoreDirectory = True
            Dialog.ShowDialog()
            Dialog.Dispose()
            If Dialog.FileName = "" Then Return

            Me.txtRptFileName.Text = Dialog.FileName

        Catch ex As Exception
        End Try
    End Sub
End Class
