' Sets up the print-selection form for one of three calling screens by filling a fixed grid of 24
' picture slots and 24 labels with the reports that screen offers. Each routine first records the
' calling mode in the shared PrintfromFG field and titles GroupBox1. For each used slot it then
' loads a preview image from under ImagesFilePath, stores the matching .rpt path from under
' ReportsFilePath in that PictureBox's Text, and captions the label with the same number. Every
' slot past the last report is emptied, and every routine ends by hiding GroupBox2. PictureBoxN
' and LabelN must stay paired by number, and both path roots must be set before any routine runs.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Partial Public Class frmPrintSelect
    Inherits System.Windows.Forms.Form

#Region "スケジュール一覧表印刷設定"

    ''' <summary>
    ''' Mode for the monthly schedule screen, which offers four reports in slots 1 to 4 and leaves
    ''' slots 5 to 24 empty.
    ''' </summary>
    Private Sub SetIchiran_Schedule()
        'frmScheduleMonthListから呼ばれた時
        PrintfromFG = "mainmenu_Schedule"
        'ラベルにタイトルが入る
        GroupBox1.Text = "表示月のスケジュール一覧表"
        '印刷できる絵をパス指定で読み込む

        PictureBox1.Image = Image.FromFile(ImagesFilePath & "\スケジュール\月参り一覧表1.gif")
        ' Image.FromFile throws if the file is missing, so a bad path stops the routine here,
        ' after PrintfromFG and the title have already changed.
        PictureBox2.Image = Image.FromFile(ImagesFilePath & "\スケジュール\日ごと住所付き.gif")
        PictureBox3.Image = Image.FromFile(ImagesFilePath & "\スケジュール\担当者別スケジュール表.gif")
        PictureBox4.Image = Image.FromFile(ImagesFilePath & "\スケジュール\日ごと住所付き.gif")
        ' All unused slots are cleared one by one because the same 24 controls are shared by every
        ' mode, and a picture left by an earlier setup would otherwise remain.
        PictureBox5.Image = Nothing
        PictureBox6.Image = Nothing
        PictureBox7.Image = Nothing
        PictureBox8.Image = Nothing
        PictureBox9.Image = Nothing
        PictureBox10.Image = Nothing
        PictureBox11.Image = Nothing
        PictureBox12.Image = Nothing
        PictureBox13.Image = Nothing
        PictureBox14.Image = Nothing
        PictureBox15.Image = Nothing
        PictureBox16.Image = Nothing
        PictureBox17.Image = Nothing
        PictureBox18.Image = Nothing
        PictureBox19.Image = Nothing
        PictureBox20.Image = Nothing
        PictureBox21.Image = Nothing
        PictureBox22.Image = Nothing
        PictureBox23.Image = Nothing
        PictureBox24.Image = Nothing
        'ボーダーラインをなし
        PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        ' Only the empty slots lose their border; slots 1 to 4 keep whatever border they already
        ' had, so adding a report means deleting its line here.
        PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox12.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox14.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox15.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox16.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox17.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox18.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox19.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox20.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox21.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox22.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox23.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox24.BorderStyle = System.Windows.Forms.BorderStyle.None

        'その絵に対応するレポートをパス指定で読み込む
        PictureBox1.Text = ReportsFilePath & "\スケジュール\月参り一覧表1.rpt"
        ' A PictureBox does not draw its Text, so the property serves as storage that keeps each
        ' report path in the same control as its preview image.
        PictureBox2.Text = ReportsFilePath & "\スケジュール\日ごと住所付き.rpt"
        PictureBox3.Text = ReportsFilePath & "\スケジュール\担当者別スケジュール表.rpt"
        PictureBox4.Text = ReportsFilePath & "\スケジュール\担当者別住所付き.rpt"
        ' Unused slots get an empty path so no report path from a previous mode stays attached to
        ' them.
        PictureBox5.Text = ""
        PictureBox6.Text = ""
        PictureBox7.Text = ""
        PictureBox8.Text = ""
        PictureBox9.Text = ""
        PictureBox10.Text = ""
        PictureBox11.Text = ""
        PictureBox12.Text = ""
        PictureBox13.Text = ""
        PictureBox14.Text = ""
        PictureBox15.Text = ""
        PictureBox16.Text = ""
        PictureBox17.Text = ""
        PictureBox18.Text = ""
        PictureBox19.Text = ""
        PictureBox20.Text = ""
        PictureBox21.Text = ""
        PictureBox22.Text = ""
        PictureBox23.Text = ""
        PictureBox24.Text = ""

        ' Each caption belongs to the slot with the same number, for example Label3 describes the
        ' report held in PictureBox3.Text.
        Label1.Text = "A4月参り一覧表"
        Label2.Text = "A4日ごと住所付き"
        Label3.Text = "A4担当者別スケジュール表"
        Label4.Text = "A4担当者別住所付き"
        Label5.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        Label11.Text = ""
        Label12.Text = ""
        Label13.Text = ""
        Label14.Text = ""
        Label15.Text = ""
        Label16.Text = ""
        Label17.Text = ""
        Label18.Text = ""
        Label19.Text = ""
        Label20.Text = ""
        Label21.Text = ""
        Label22.Text = ""
        Label23.Text = ""
        Label24.Text = ""
        ' GroupBox2 is hidden in this mode and in both other modes below, so none of them uses its
        ' contents.
        GroupBox2.Visible = False
    End Sub

#End Region
#Region "スケジュール一覧表印刷設定"

    ''' <summary>
    ''' Mode for the schedule list screen, which offers a single report in slot 1, so slots 2 to 24
    ''' are cleared.
    ''' </summary>
    Private Sub SetIchiran_ScheduleList()
        'frmScheduleList
        PrintfromFG = "frmScheduleList"
        'ラベルにタイトルが入る
        GroupBox1.Text = "スケジュール一覧表"
        '印刷できる絵をパス指定で読み込む

        PictureBox1.Image = Image.FromFile(ImagesFilePath & "\一覧表\スケジュール.gif")
        ' Clearing starts at slot 2 because slot 1 is the only one this mode fills.
        PictureBox2.Image = Nothing
        PictureBox3.Image = Nothing
        PictureBox4.Image = Nothing
        PictureBox5.Image = Nothing
        PictureBox6.Image = Nothing
        PictureBox7.Image = Nothing
        PictureBox8.Image = Nothing
        PictureBox9.Image = Nothing
        PictureBox10.Image = Nothing
        PictureBox11.Image = Nothing
        PictureBox12.Image = Nothing
        PictureBox13.Image = Nothing
        PictureBox14.Image = Nothing
        PictureBox15.Image = Nothing
        PictureBox16.Image = Nothing
        PictureBox17.Image = Nothing
        PictureBox18.Image = Nothing
        PictureBox19.Image = Nothing
        PictureBox20.Image = Nothing
        PictureBox21.Image = Nothing
        PictureBox22.Image = Nothing
        PictureBox23.Image = Nothing
        PictureBox24.Image = Nothing
        'ボーダーラインをなし
        PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        ' The border reset also starts at slot 2, which leaves the border of the one used slot
        ' unchanged.
        PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox12.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox14.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox15.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox16.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox17.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox18.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox19.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox20.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox21.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox22.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox23.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox24.BorderStyle = System.Windows.Forms.BorderStyle.None
        'その絵に対応するレポートをパス指定で読み込む
        PictureBox1.Text = ReportsFilePath & "\一覧表\スケジュール.rpt"
        ' Paths for slots 2 to 24 are blanked so only slot 1 carries a report in this mode.
        PictureBox2.Text = ""
        PictureBox3.Text = ""
        PictureBox4.Text = ""
        PictureBox5.Text = ""
        PictureBox6.Text = ""
        PictureBox7.Text = ""
        PictureBox8.Text = ""
        PictureBox9.Text = ""
        PictureBox10.Text = ""
        PictureBox11.Text = ""
        PictureBox12.Text = ""
        PictureBox13.Text = ""
        PictureBox14.Text = ""
        PictureBox15.Text = ""
        PictureBox16.Text = ""
        PictureBox17.Text = ""
        PictureBox18.Text = ""
        PictureBox19.Text = ""
        PictureBox20.Text = ""
        PictureBox21.Text = ""
        PictureBox22.Text = ""
        PictureBox23.Text = ""
        PictureBox24.Text = ""

        ' Only Label1 gets a caption here, matching the single report stored in PictureBox1.Text.
        Label1.Text = "A4スケジュール一覧表"     'スケジュール一覧表
        Label2.Text = ""
        Label3.Text = ""
        Label4.Text = ""
        Label5.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        Label11.Text = ""
        Label12.Text = ""
        Label13.Text = ""
        Label14.Text = ""
        Label15.Text = ""
        Label16.Text = ""
        Label17.Text = ""
        Label18.Text = ""
        Label19.Text = ""
        Label20.Text = ""
        Label21.Text = ""
        Label22.Text = ""
        Label23.Text = ""
        Label24.Text = ""
        ' Hidden as in the other modes.
        GroupBox2.Visible = False
    End Sub

#End Region


#Region "一覧表用印刷設定"

    ''' <summary>
    ''' Mode for the monthly visit base-information list, which offers two layouts of the same list
    ''' in slots 1 and 2.
    ''' </summary>
    Private Sub SetIchiranGakki()
        ' The mode is recorded before any image is loaded, so if a later FromFile call throws,
        ' PrintfromFG already holds "Ichiran" while the slots are only partly set.
        PrintfromFG = "Ichiran"
        'ラベルにタイトルが入る
        GroupBox1.Text = "月参り基礎情報一覧表"
        '印刷できる絵をパス指定で読み込む
        PictureBox1.Image = Image.FromFile(ImagesFilePath & "\一覧表\月参り基礎情報一覧横.gif")
        ' Slot 2 holds the second layout; if this image file is missing, slot 1 has already been
        ' filled but slots 2 to 24 keep their previous contents.
        PictureBox2.Image = Image.FromFile(ImagesFilePath & "\一覧表\月参り基礎情報一覧縦.gif")
        PictureBox3.Image = Nothing
        PictureBox4.Image = Nothing
        PictureBox5.Image = Nothing
        PictureBox6.Image = Nothing
        PictureBox7.Image = Nothing
        PictureBox8.Image = Nothing
        PictureBox9.Image = Nothing
        PictureBox10.Image = Nothing
        PictureBox11.Image = Nothing
        PictureBox12.Image = Nothing
        PictureBox13.Image = Nothing
        PictureBox14.Image = Nothing
        PictureBox15.Image = Nothing
        PictureBox16.Image = Nothing
        PictureBox17.Image = Nothing
        PictureBox18.Image = Nothing
        PictureBox19.Image = Nothing
        PictureBox20.Image = Nothing
        PictureBox21.Image = Nothing
        PictureBox22.Image = Nothing
        PictureBox23.Image = Nothing
        PictureBox24.Image = Nothing
        'ボーダーラインをなし
        PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        ' The border reset begins at slot 3, the first unused slot in this mode, so slots 1 and 2
        ' keep their borders.
        PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox12.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox14.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox15.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox16.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox17.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox18.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox19.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox20.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox21.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox22.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox23.BorderStyle = System.Windows.Forms.BorderStyle.None
        PictureBox24.BorderStyle = System.Windows.Forms.BorderStyle.None
        'その絵に対応するレポートをパス指定で読み込む
        PictureBox1.Text = ReportsFilePath & "\一覧表\月参り基礎情報一覧横.rpt"
        ' Slot 2's report path must match the layout of the image loaded into PictureBox2 above,
        ' since the two are stored as a pair.
        PictureBox2.Text = ReportsFilePath & "\一覧表\月参り基礎情報一覧縦.rpt"
        PictureBox3.Text = ""
        PictureBox4.Text = ""
        PictureBox5.Text = ""
        PictureBox6.Text = ""
        PictureBox7.Text = ""
        PictureBox8.Text = ""
        PictureBox9.Text = ""
        PictureBox10.Text = ""
        PictureBox11.Text = ""
        PictureBox12.Text = ""
        PictureBox13.Text = ""
        PictureBox14.Text = ""
        PictureBox15.Text = ""
        PictureBox16.Text = ""
        PictureBox17.Text = ""
        PictureBox18.Text = ""
        PictureBox19.Text = ""
        PictureBox20.Text = ""
        PictureBox21.Text = ""
        PictureBox22.Text = ""
        PictureBox23.Text = ""
        PictureBox24.Text = ""

        ' The two captions name the layouts in the same order as the images and report paths, slot
        ' 1 first and slot 2 second.
        Label1.Text = "A4月参り基礎情報一覧横"  '月参り基礎情報一覧
        Label2.Text = "A4月参り基礎情報一覧縦"  '月参り基礎情報一覧
        Label3.Text = ""
        Label4.Text = ""
        Label5.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        Label11.Text = ""
        Label12.Text = ""
        Label13.Text = ""
        Label14.Text = ""
        Label15.Text = ""
        Label16.Text = ""
        Label17.Text = ""
        Label18.Text = ""
        Label19.Text = ""
        Label20.Text = ""
        Label21.Text = ""
        Label22.Text = ""
        Label23.Text = ""
        Label24.Text = ""
        ' Ends in the same state as the other two modes, with GroupBox2 hidden.
        GroupBox2.Visible = False
    End Sub

#End Region

End Class
