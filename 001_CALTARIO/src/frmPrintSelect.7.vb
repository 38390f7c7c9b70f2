' Configures the print-selection form for one family of reports at a time: each Set routine fills
' the 24 PictureBox/Label pairs in GroupBox1 with preview images, captions and report paths. A
' used slot gets an image loaded from under ImagesFilePath and a report path under
' ReportsFilePath, stored in that picture box's Text property. Each routine blanks the image, Text
' and caption of every remaining slot and turns its border off. PrintfromFG is set first to tag
' which family is showing, and GroupBox2 is hidden last. Slots pair by number, so PictureBoxN, its
' Text and LabelN describe one report.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class frmPrintSelect
	Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
#End Region 

    '中陰関連帳票
    Private Sub SetChuuinTanzakuIhai()
        ' Sets up three tanzaku ihai sheet layouts in slots 1 to 3. The flag is written before any
        ' control is touched, so it already holds "TanzakuIkai" even if a later Image.FromFile
        ' call throws. Any code that tests the flag has to match this exact spelling. This
        ' routine, like the others here, ends by hiding GroupBox2, and none of them shows it
        ' again.
        PrintfromFG = "TanzakuIkai"
        
        ' GroupBox1 hosts every layout in this file, so its caption is the on-screen title that
        ' tells the user which family is loaded.
        GroupBox1.Text = "中陰短冊位牌用紙"
        ' Image.FromFile throws if the file is missing, so each listed image must exist. The
        ' backslash comes from the literal: with ImagesFilePath = "D:\Img" this resolves to
        ' "D:\Img\中陰表\短冊位牌1.gif", so the root is expected without a trailing separator.
        PictureBox1.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\中陰表\短冊位牌1.gif") '（2006/2/23）
        PictureBox2.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\中陰表\短冊位牌縦.gif") '（2006/2/23）
        ' Only slot 3 varies by AppSoftID. The value "NR" selects the files with the nr suffix,
        ' and any other value falls to Case Else and the default files. The same test is repeated
        ' for the report path below, so both Select blocks must change together to keep the
        ' preview and the report in step.
        Select Case AppSoftID
            Case "NR"
                PictureBox3.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\中陰表\短冊位牌縦2nr.gif")
            Case Else
                PictureBox3.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\中陰表\短冊位牌縦2.gif")
        End Select


        '***************************************************************************
        '使用しないPictureBoxのクリア
        '***************************************************************************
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

        '***************************************************************************
        '使用しないPictureBoxの枠のクリア
        '***************************************************************************
        PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        ' The border pass covers the same slots as the image pass, 4 to 24. It only sets None, and
        ' nothing in these routines turns a border back on. Slots a routine fills therefore keep
        ' whatever border style they already had.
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

        '***************************************************************************
        'レポートファイル名の登録
        '***************************************************************************
        PictureBox1.Text = ReportsFilePath & "\中陰表\短冊位牌1.rpt" '（2006/02/23）
        ' Each report path mirrors its image name with .rpt, but under ReportsFilePath instead of
        ' ImagesFilePath. A PictureBox does not draw its Text, so the property serves only as
        ' storage pairing the preview with its report.
        PictureBox2.Text = ReportsFilePath & "\中陰表\短冊位牌縦.rpt" '（2006/02/23）
        ' Repeats the AppSoftID choice made for the slot 3 image. "NR" gets 短冊位牌縦2nr.rpt and every
        ' other value gets 短冊位牌縦2.rpt, so the preview shown and the report stored stay matched.
        Select Case AppSoftID
            Case "NR"
                PictureBox3.Text = ReportsFilePath & "\中陰表\短冊位牌縦2nr.rpt"
            Case Else
                PictureBox3.Text = ReportsFilePath & "\中陰表\短冊位牌縦2.rpt"
        End Select
        ' Empty Text marks slots 4 to 24 as having no report. It also overwrites any path left
        ' there by a Set routine that ran earlier and filled more slots.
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

        ' Captions pair by number with the picture boxes. Label1 names slot 1's 短冊位牌1 report,
        ' Label2 the B5 vertical sheet, and Label3 the A4 vertical sheet whose files depend on
        ' AppSoftID.
        Label1.Text = "A5短冊位牌横" '（2006/02/23）
        Label2.Text = "B5短冊位牌縦" '（2006/02/23）
        Label3.Text = "A4短冊位牌縦" '（2006/02/23）
        ' Captions are cleared down to Label24 because a routine run earlier may have captioned
        ' more slots than the three used here.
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

        '***************************************************************************
        '不要な枠を非表示に
        '***************************************************************************
        GroupBox2.Visible = False

    End Sub

    '永代経案内
    Private Sub SetHouyouAnnai()
        ' Sets up a single-slot layout for the eitaikyo memorial notice, tagging it "Nenki". Only
        ' slot 1 is filled. Slots 2 to 24 are cleared in each of the passes below: image, border,
        ' Text and caption.
        PrintfromFG = "Nenki"

        GroupBox1.Text = "永代経法要案内"
        ' The preview comes from the 年忌関係 folder, while the report path below uses 年忌. The two
        ' folder names are kept separately and neither is derived from the other, so moving one
        ' does not move the other.
        PictureBox1.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\年忌関係\永代経A4横書.gif") '（2006/02/23）
        '***************************************************************************
        '使用しないPictureBoxのクリア
        '***************************************************************************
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

        '***************************************************************************
        '使用しないPictureBoxの枠のクリア
        '***************************************************************************
        PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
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

        '***************************************************************************
        'レポートファイル名の登録
        '***************************************************************************
        PictureBox1.Text = ReportsFilePath & "\年忌\永代経A4横書.rpt" '（2006/02/23）
        ' Text of slots 2 to 24 is blanked, so after this routine PictureBox1.Text is the only
        ' report path left set on the form.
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

        ' Label1 names the single report. Every other caption is emptied so the grid shows one
        ' labelled preview.
        Label1.Text = "永代経A4横書" '（2006/02/23）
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

        '***************************************************************************
        '不要な枠を非表示に
        '***************************************************************************
        GroupBox2.Visible = False

    End Sub

    '出納帳
    '科目一覧表用
    Private Sub SetIchiranKamoku()
        ' Sets up the 科目一覧表 group with two budget statement layouts in slots 1 and 2. It writes
        ' "Ichiran", the same flag SetIchiran_GakkiSchedule writes, so the flag alone does not
        ' tell these two layouts apart. The report paths held in the picture boxes do.
        PrintfromFG = "Ichiran"

        GroupBox1.Text = "科目一覧表"
        ' Both images live in the 出納帳 folder. Their report counterparts below use the same folder
        ' and base names with the .rpt extension, under ReportsFilePath.
        PictureBox1.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\出納帳\収支予算書1.gif") '（2006/02/23）
        PictureBox2.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\出納帳\収支予算書2.gif") '（2006/02/23）
        '***************************************************************************
        '使用しないPictureBoxのクリア
        '***************************************************************************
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

        '***************************************************************************
        '使用しないPictureBoxの枠のクリア
        '***************************************************************************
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

        '***************************************************************************
        'レポートファイル名の登録
        '***************************************************************************
        PictureBox1.Text = ReportsFilePath & "\出納帳\収支予算書1.rpt" '（2006/02/23）
        PictureBox2.Text = ReportsFilePath & "\出納帳\収支予算書2.rpt" '（2006/02/23）
        ' Slots 3 to 24 get empty Text, so exactly two report paths remain set once this routine
        ' finishes.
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

        ' Label1 and Label2 caption the two budget statement variants in the same order as their
        ' images and report paths, and every later label is blanked.
        Label1.Text = "収支予算書1" '（2006/02/23）
        Label2.Text = "収支予算書2"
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

        '***************************************************************************
        '不要な枠を非表示に
        '***************************************************************************
        GroupBox2.Visible = False

    End Sub

    ''' <summary>
    ''' Sets up the monthly visit list for the displayed month with two A4 layouts. Its steps match
    ''' SetIchiranKamoku: two filled slots, the other twenty-two cleared, the same "Ichiran" flag
    ''' and GroupBox2 hidden at the end.
    ''' </summary>
    Private Sub SetIchiran_GakkiSchedule()
        PrintfromFG = "Ichiran"

        ' This caption is the only visible difference between this layout and the other "Ichiran"
        ' one, apart from the images and labels.
        GroupBox1.Text = "表示月の月参りのみの一覧表"
        ' If either image file is missing, Image.FromFile raises before any slot is cleared.
        ' PrintfromFG and the GroupBox1 caption have already changed by then, but the other slots
        ' still show the previous layout.
        PictureBox1.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\月参り一覧表1.gif") '（2006/02/23）
        PictureBox2.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\月参り一覧表過去帳付横.gif") '（2006/02/23）
        '***************************************************************************
        '使用しないPictureBoxのクリア
        '***************************************************************************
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

        '***************************************************************************
        '使用しないPictureBoxの枠のクリア
        '***************************************************************************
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

        '***************************************************************************
        'レポートファイル名の登録
        '***************************************************************************
        PictureBox1.Text = ReportsFilePath & "\一覧表\月参り一覧表1.rpt" '（2006/02/23）
        ' The report name mirrors the image name: 月参り一覧表過去帳付横.gif pairs with 月参り一覧表過去帳付横.rpt. Both
        ' sit in an 一覧表 folder, each under its own root.
        PictureBox2.Text = ReportsFilePath & "\一覧表\月参り一覧表過去帳付横.rpt" '（2006/02/23）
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

        ' The captions prefix the file names with the A4 paper size, and Label3 onward is blanked
        ' to match the two filled slots.
        Label1.Text = "A4月参り一覧表" '（2006/02/23）
        Label2.Text = "A4月参り一覧表過去帳付横" '（2006/02/23）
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

        '***************************************************************************
        '不要な枠を非表示に
        '***************************************************************************
        GroupBox2.Visible = False

    End Sub

End Class
