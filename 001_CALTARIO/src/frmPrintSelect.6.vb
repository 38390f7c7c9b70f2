' Switches one print-selection form between report categories by refilling a fixed grid of 24
' slots, where slot n is PictureBoxn together with Labeln. Each Set routine stores a category key
' in PrintfromFG and retitles GroupBox1. It then loads preview GIFs from a subfolder of
' ImagesFilePath into the leading slots and writes each matching report path under ReportsFilePath
' into that PictureBox's Text, so a slot's image, path and caption are set side by side. Every
' remaining slot is blanked with no image, no border, empty Text and an empty caption, and
' GroupBox2 is hidden. Each routine rewrites the image, Text and caption of all 24 slots, so
' switching from one category to another leaves no picture, path or caption of the earlier one
' behind.
Partial Public Class frmPrintSelect
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region

    ''' <summary>
    ''' Income-and-expenditure category, the widest of the four layouts: nine slots are filled and
    ''' slots 10 to 24 are blanked. PrintfromFG receives the key "Shuushi" before any control is
    ''' touched.
    ''' </summary>
    Private Sub SetShuushi()
        '収支計算書

        PrintfromFG = "Shuushi"
        ' Image.FromFile throws if a GIF is missing under ImagesFilePath. The exception ends the
        ' routine part-way, so slots already assigned show this category while later slots still
        ' hold whatever was there before.
        Me.GroupBox1.Text = "収支計算書・試算表"

        'イメージ
        PictureBox1.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\出納帳\収支計算書1.gif")
        PictureBox2.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\出納帳\収支計算書2.gif")
        PictureBox3.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\出納帳\合計残高試算表.gif")
        ' Slots 4 to 6 have no previews of their own. Slot 4 reuses the first statement preview,
        ' and slots 5 and 6 reuse the second one.
        PictureBox4.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\出納帳\収支計算書1.gif")
        PictureBox5.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\出納帳\収支計算書2.gif")
        PictureBox6.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\出納帳\収支計算書2.gif")
        PictureBox7.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\出納帳\月別科目集計表.gif")
        PictureBox8.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\出納帳\収入グラフ.gif")
        PictureBox9.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\出納帳\支出グラフ.gif")

        'null にする
        PictureBox10.Image = Nothing
        ' Slot 10 onward stays empty for this category. All fifteen remaining image slots are
        ' cleared so pictures from a previously shown category disappear.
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

        ' Only the unused slots 10 to 24 lose their border here. Slots 1 to 9 keep whatever
        ' BorderStyle they already had when this routine runs.
        PictureBox10.BorderStyle = BorderStyle.None
        PictureBox11.BorderStyle = BorderStyle.None
        PictureBox12.BorderStyle = BorderStyle.None
        PictureBox13.BorderStyle = BorderStyle.None
        PictureBox14.BorderStyle = BorderStyle.None
        PictureBox15.BorderStyle = BorderStyle.None
        PictureBox16.BorderStyle = BorderStyle.None
        PictureBox17.BorderStyle = BorderStyle.None
        PictureBox18.BorderStyle = BorderStyle.None
        PictureBox19.BorderStyle = BorderStyle.None
        PictureBox20.BorderStyle = BorderStyle.None
        PictureBox21.BorderStyle = BorderStyle.None
        PictureBox22.BorderStyle = BorderStyle.None
        PictureBox23.BorderStyle = BorderStyle.None
        PictureBox24.BorderStyle = BorderStyle.None


        ' A PictureBox's Text holds the full path of the report its slot stands for, built from
        ' ReportsFilePath, a fixed subfolder and a file name. For example, slot 3 gets
        ' ReportsFilePath & "\出納帳\合計残高試算表.rpt". Nothing here checks that the file exists.
        PictureBox1.Text = ReportsFilePath & "\出納帳\shuushikeisansho.rpt"
        PictureBox2.Text = ReportsFilePath & "\出納帳\収支計算書.rpt"
        PictureBox3.Text = ReportsFilePath & "\出納帳\合計残高試算表.rpt"

        ' These report files differ from those of slots 1 and 2 even though the previews are
        ' shared, so slots 4 to 6 stand for distinct reports.
        PictureBox4.Text = ReportsFilePath & "\出納帳\shuushikeisansho2.rpt"
        PictureBox5.Text = ReportsFilePath & "\出納帳\収支計算書2.rpt"
        PictureBox6.Text = ReportsFilePath & "\出納帳\収支計算書3.rpt"

        PictureBox7.Text = ReportsFilePath & "\出納帳\月別科目集計表.rpt"
        PictureBox8.Text = ReportsFilePath & "\出納帳\収入グラフ.rpt"
        PictureBox9.Text = ReportsFilePath & "\出納帳\支出グラフ.rpt"

        ' Blanking the Text of slots 10 to 24 removes any report path written there by another
        ' category, leaving an empty string in every unused slot.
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

        ' Caption n describes the report in slot n, so changing a report or preview means editing
        ' the same numbered Label as well.
        Label1.Text = "A4収支計算書1"
        Label2.Text = "A4収支計算書2"
        Label3.Text = "A4合計残高試算表"
        ' The "(備考なし)" suffix on captions 4 and 5 marks the versions without remarks, pairing them
        ' with slots 1 and 2 whose preview images they reuse.
        Label4.Text = "A4収支計算書1(備考なし)"
        Label5.Text = "A4収支計算書2(備考なし)"
        Label6.Text = "A4収支計算書3"
        Label7.Text = "A4月別科目集計表"
        Label8.Text = "A4収入グラフ"
        Label9.Text = "A4支出グラフ"

        ' Empty captions for slots 10 to 24 match the cleared images and paths above, so a blank
        ' slot shows nothing at all.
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

        ' Every routine shown here ends by hiding GroupBox2, so none of these categories displays
        ' it.
        Me.GroupBox2.Visible = False


    End Sub

    ''' <summary>
    ''' Category for documents submitted to the supervising authority, with the key
    ''' "Zaisanmokuroku". Only slots 1 and 2 carry a property-inventory report, and slots 3 to 24
    ''' are blanked.
    ''' </summary>
    Private Sub SetZaisanmokuroku()
        '財産目録

        PrintfromFG = "Zaisanmokuroku"
        Me.GroupBox1.Text = "所轄庁提出書類"

        'イメージ
        PictureBox1.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\所轄庁\財産目録1.gif")
        ' Both previews come from the 所轄庁 subfolder of ImagesFilePath. A missing file stops the
        ' routine here, as in SetShuushi.
        PictureBox2.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\所轄庁\財産目録2.gif")
        'null にする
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

        ' Unlike SetShuushi, this routine also removes the borders of slots 3 to 9, since here
        ' those slots hold no image.
        PictureBox3.BorderStyle = BorderStyle.None
        PictureBox4.BorderStyle = BorderStyle.None
        PictureBox5.BorderStyle = BorderStyle.None
        PictureBox6.BorderStyle = BorderStyle.None
        PictureBox7.BorderStyle = BorderStyle.None

        PictureBox8.BorderStyle = BorderStyle.None
        PictureBox9.BorderStyle = BorderStyle.None

        PictureBox10.BorderStyle = BorderStyle.None
        PictureBox11.BorderStyle = BorderStyle.None
        PictureBox12.BorderStyle = BorderStyle.None
        PictureBox13.BorderStyle = BorderStyle.None
        PictureBox14.BorderStyle = BorderStyle.None


        PictureBox15.BorderStyle = BorderStyle.None
        PictureBox16.BorderStyle = BorderStyle.None
        PictureBox17.BorderStyle = BorderStyle.None
        PictureBox18.BorderStyle = BorderStyle.None
        PictureBox19.BorderStyle = BorderStyle.None

        PictureBox20.BorderStyle = BorderStyle.None
        PictureBox21.BorderStyle = BorderStyle.None
        PictureBox22.BorderStyle = BorderStyle.None
        PictureBox23.BorderStyle = BorderStyle.None
        PictureBox24.BorderStyle = BorderStyle.None


        ' Only two report paths are set. Slot 1 becomes ReportsFilePath &
        ' "\所轄庁\ZaisanMokuroku.rpt", and slot 2 points to 財産目録2.rpt in the same folder.
        PictureBox1.Text = ReportsFilePath & "\所轄庁\ZaisanMokuroku.rpt"
        PictureBox2.Text = ReportsFilePath & "\所轄庁\財産目録2.rpt"
        ' Slots 3 to 9 may still hold paths left by SetShuushi, so they are explicitly emptied
        ' here.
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

        ' The two captions keep the "A4" prefix used by the accounting captions. Labels 3 to 24
        ' are cleared so no income-statement caption survives a switch.
        Label1.Text = "A4財産目録1"
        Label2.Text = "A4財産目録2"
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

        ' GroupBox2 is hidden again, keeping the same end state as the other routines.
        Me.GroupBox2.Visible = False


    End Sub

    ''' <summary>
    ''' Category for upcoming memorial services, with the key "KongonoNenki". It uses the same
    ''' two-slot layout as SetZaisanmokuroku and differs only in the key, the caption, the 一覧表
    ''' subfolder and the file names.
    ''' </summary>
    Private Sub SetKongonoNenki()

        PrintfromFG = "KongonoNenki"
        Me.GroupBox1.Text = "今後の年忌予定"

        'イメージ
        PictureBox1.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\今後の年忌予定1.gif")
        ' Both previews load from the 一覧表 subfolder of ImagesFilePath.
        PictureBox2.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\今後の年忌予定2.gif")
        'null にする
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

        ' Borders of slots 3 to 24 are removed, so only the two used slots keep their existing
        ' border.
        PictureBox3.BorderStyle = BorderStyle.None
        PictureBox4.BorderStyle = BorderStyle.None
        PictureBox5.BorderStyle = BorderStyle.None
        PictureBox6.BorderStyle = BorderStyle.None
        PictureBox7.BorderStyle = BorderStyle.None

        PictureBox8.BorderStyle = BorderStyle.None
        PictureBox9.BorderStyle = BorderStyle.None

        PictureBox10.BorderStyle = BorderStyle.None
        PictureBox11.BorderStyle = BorderStyle.None
        PictureBox12.BorderStyle = BorderStyle.None
        PictureBox13.BorderStyle = BorderStyle.None
        PictureBox14.BorderStyle = BorderStyle.None


        PictureBox15.BorderStyle = BorderStyle.None
        PictureBox16.BorderStyle = BorderStyle.None
        PictureBox17.BorderStyle = BorderStyle.None
        PictureBox18.BorderStyle = BorderStyle.None
        PictureBox19.BorderStyle = BorderStyle.None

        PictureBox20.BorderStyle = BorderStyle.None
        PictureBox21.BorderStyle = BorderStyle.None
        PictureBox22.BorderStyle = BorderStyle.None
        PictureBox23.BorderStyle = BorderStyle.None
        PictureBox24.BorderStyle = BorderStyle.None


        ' Report names match the preview names here. 今後の年忌予定1.gif pairs with 今後の年忌予定1.rpt, and the
        ' second slot follows the same pattern with 2.
        PictureBox1.Text = ReportsFilePath & "\一覧表\今後の年忌予定1.rpt"
        PictureBox2.Text = ReportsFilePath & "\一覧表\今後の年忌予定2.rpt"
        ' Slots 3 to 24 get an empty Text so report paths from a wider category such as SetShuushi
        ' do not remain.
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

        ' Unlike the accounting and inventory captions, these carry no "A4" prefix.
        Label1.Text = "今後の年忌予定1"
        Label2.Text = "今後の年忌予定2"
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

        ' Same closing step as the other routines.
        Me.GroupBox2.Visible = False


    End Sub

    ''' <summary>
    ''' Category for the Chuuin memorial table, with the key "ChuuinNenki". It uses the same
    ''' two-slot layout, with images and reports taken from the 中陰表 subfolders.
    ''' </summary>
    Private Sub SetChuuinNenki()

        PrintfromFG = "ChuuinNenki"
        ' GroupBox1's caption is the only on-screen title for the category, so it changes together
        ' with PrintfromFG.
        Me.GroupBox1.Text = "中陰年忌表"

        'イメージ
        PictureBox1.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\中陰表\中陰年忌表.gif")
        ' A missing preview here throws before any slot is blanked, so slots 3 to 24 would still
        ' show the previous category.
        PictureBox2.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\中陰表\中陰年忌表2.gif")
        'null にする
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

        ' Slots 3 to 24 lose their borders, matching the cleared images above.
        PictureBox3.BorderStyle = BorderStyle.None
        PictureBox4.BorderStyle = BorderStyle.None
        PictureBox5.BorderStyle = BorderStyle.None
        PictureBox6.BorderStyle = BorderStyle.None
        PictureBox7.BorderStyle = BorderStyle.None

        PictureBox8.BorderStyle = BorderStyle.None
        PictureBox9.BorderStyle = BorderStyle.None

        PictureBox10.BorderStyle = BorderStyle.None
        PictureBox11.BorderStyle = BorderStyle.None
        PictureBox12.BorderStyle = BorderStyle.None
        PictureBox13.BorderStyle = BorderStyle.None
        PictureBox14.BorderStyle = BorderStyle.None

        PictureBox15.BorderStyle = BorderStyle.None
        PictureBox16.BorderStyle = BorderStyle.None
        PictureBox17.BorderStyle = BorderStyle.None
        PictureBox18.BorderStyle = BorderStyle.None
        PictureBox19.BorderStyle = BorderStyle.None

        PictureBox20.BorderStyle = BorderStyle.None
        PictureBox21.BorderStyle = BorderStyle.None
        PictureBox22.BorderStyle = BorderStyle.None
        PictureBox23.BorderStyle = BorderStyle.None
        PictureBox24.BorderStyle = BorderStyle.None

        ' The first report file has the same base name as the first preview, 中陰年忌表.
        PictureBox1.Text = ReportsFilePath & "\中陰表\中陰年忌表.rpt"
        ' The second slot's report file ends in 縦, while its preview is 中陰年忌表2.gif, so report and
        ' preview names in one slot need not match.
        PictureBox2.Text = ReportsFilePath & "\中陰表\中陰年忌表縦.rpt"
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

        ' Captions 1 and 2 are numbered to match their preview files rather than the report file
        ' names.
        Label1.Text = "中陰年忌表1"
        Label2.Text = "中陰年忌表2"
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

        ' Hiding GroupBox2 last leaves the form in the same final state as the other three
        ' routines.
        Me.GroupBox2.Visible = False


    End Sub
End Class
