' Fills a print-selection form for one of two print lists, using up to 24 report slots, each a
' PictureBox paired with a Label. Each setup method records the chosen list in the shared
' PrintfromFG string and titles GroupBox1. For each slot it uses, it loads a sample image from
' under ImagesFilePath and stores that slot's report file path, built from ReportsFilePath, in the
' PictureBox's Text property. The image shows the choice while Text carries the report to run.
' Unused slots get no image, no border, an empty path and an empty caption, and GroupBox2 is
' hidden. DisposePreviewImages releases the loaded images, since Image.FromFile keeps each source
' file open until its image is disposed.
Partial Public Class frmPrintSelect
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' GroupBox1 frames the slot grid, and each setup method replaces its caption with the title of
    ''' the selected list.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' PictureBox1 through PictureBox24 are the selectable slots. Image is only a preview, while
    ''' Text is reused to hold the full path of the slot's report file and is set to an empty string
    ''' for an unused slot.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Label1 through Label24 caption the slot with the same number, so Label7 is always set
    ''' together with PictureBox7.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label

    ''' <summary>
    ''' Sets up the per-household list: slots 1 to 8 are always filled, slots 16 to 24 are always
    ''' blank, and slots 9 to 15 depend on AppSoftID. A file missing under ImagesFilePath makes
    ''' Image.FromFile throw, which leaves the remaining slots as they were and GroupBox2 unchanged.
    ''' </summary>
    Private Sub SetIchiranBelcho2()

        ' PrintfromFG is set before any file is loaded, so the mode is recorded even if a later
        ' image load throws.
        PrintfromFG = "IebetuIchiran"
        ' strCultType is read once and used as a prefix for the register captions. If the setting
        ' holds X, Label2 reads X followed by 台帳 and Label9 reads X followed by 台帳アイウエオ順.
        Dim strCultType As String = InitialValues.IniBeliever_InitialValues("CultType").ToString
        GroupBox1.Text = "家別過去帳一覧表"

        PictureBox1.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\家別過去帳.gif")
        PictureBox2.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\檀家カルテ.gif")
        ' Slots 3 and 4 load the same preview file but point at different reports (檀家カルテ2.rpt and
        ' 檀家カルテ3.rpt), so the picture alone does not tell them apart. Each FromFile call still
        ' returns its own Image object, so each one is disposed separately.
        PictureBox3.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\檀家カルテ2.gif")
        PictureBox4.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\檀家カルテ2.gif")
        PictureBox5.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\家別過去帳A4.gif")
        PictureBox6.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\家別現在帳A4.gif")
        PictureBox7.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\檀家カルテ4.gif")
        PictureBox8.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\家別過去帳A4-2.gif")
        ' Slots 16 to 24 are unused in this mode and get no image, and their border is removed so
        ' the empty box draws no frame.
        PictureBox16.Image = Nothing
        PictureBox17.Image = Nothing
        PictureBox18.Image = Nothing
        PictureBox19.Image = Nothing
        PictureBox20.Image = Nothing
        PictureBox21.Image = Nothing
        PictureBox22.Image = Nothing
        PictureBox23.Image = Nothing
        PictureBox24.Image = Nothing

        PictureBox16.BorderStyle = BorderStyle.None
        PictureBox17.BorderStyle = BorderStyle.None
        PictureBox18.BorderStyle = BorderStyle.None
        PictureBox19.BorderStyle = BorderStyle.None
        PictureBox20.BorderStyle = BorderStyle.None
        PictureBox21.BorderStyle = BorderStyle.None
        PictureBox22.BorderStyle = BorderStyle.None
        PictureBox23.BorderStyle = BorderStyle.None
        PictureBox24.BorderStyle = BorderStyle.None

        ' A PictureBox does not display its Text. Here Text carries the slot's report path, made
        ' by appending a subfolder and file name to ReportsFilePath.
        PictureBox1.Text = ReportsFilePath & "\一覧表\家kako.rpt"
        PictureBox2.Text = ReportsFilePath & "\一覧表\檀家カルテ.rpt"
        PictureBox3.Text = ReportsFilePath & "\一覧表\檀家カルテ2.rpt"
        PictureBox4.Text = ReportsFilePath & "\一覧表\檀家カルテ3.rpt"
        PictureBox5.Text = ReportsFilePath & "\一覧表\家別過去帳A4.rpt"
        PictureBox6.Text = ReportsFilePath & "\一覧表\家別現在帳A4.rpt"
        PictureBox7.Text = ReportsFilePath & "\一覧表\檀家カルテ4.rpt"
        PictureBox8.Text = ReportsFilePath & "\一覧表\家別過去帳A4-2.rpt"

        ' An empty Text marks the slot as having no report behind it.
        PictureBox16.Text = ""
        PictureBox17.Text = ""
        PictureBox18.Text = ""
        PictureBox19.Text = ""
        PictureBox20.Text = ""
        PictureBox21.Text = ""
        PictureBox22.Text = ""
        PictureBox23.Text = ""
        PictureBox24.Text = ""
        Label1.Text = "家別過去帳"
        Label2.Text = strCultType & "台帳"
        Label3.Text = strCultType & "名簿1"
        Label4.Text = strCultType & "名簿2"
        Label5.Text = "家別過去帳A4-1"
        Label6.Text = "家別現在帳A4"
        Label7.Text = strCultType & "名簿3"
        Label8.Text = "家別過去帳A4-2"

        Label16.Text = ""
        Label17.Text = ""
        Label18.Text = ""
        Label19.Text = ""
        Label20.Text = ""
        Label21.Text = ""
        Label22.Text = ""
        Label23.Text = ""
        Label24.Text = ""

        '##追加 2007/04/27 檀徒のアイウエオ順
        Select Case AppSoftID
            ' When AppSoftID is "K", slots 9 to 15 are blanked the same way as slots 16 to 24,
            ' which leaves only slots 1 to 8 selectable.
            Case "K"

                PictureBox9.Image = Nothing
                PictureBox10.Image = Nothing
                PictureBox11.Image = Nothing
                PictureBox12.Image = Nothing
                PictureBox13.Image = Nothing
                PictureBox14.Image = Nothing
                PictureBox15.Image = Nothing

                PictureBox9.BorderStyle = BorderStyle.None
                PictureBox10.BorderStyle = BorderStyle.None
                PictureBox11.BorderStyle = BorderStyle.None
                PictureBox12.BorderStyle = BorderStyle.None
                PictureBox13.BorderStyle = BorderStyle.None
                PictureBox14.BorderStyle = BorderStyle.None
                PictureBox15.BorderStyle = BorderStyle.None

                PictureBox9.Text = ""
                PictureBox10.Text = ""
                PictureBox11.Text = ""
                PictureBox12.Text = ""
                PictureBox13.Text = ""
                PictureBox14.Text = ""
                PictureBox15.Text = ""
                Label9.Text = ""
                Label10.Text = ""
                Label11.Text = ""
                Label12.Text = ""
                Label13.Text = ""
                Label14.Text = ""
                Label15.Text = ""

            ' Any other AppSoftID value fills slots 9 to 15 with the アイウエオ順 versions of the
            ' reports in slots 2, 3, 4, 7, 5, 8 and 6, in that order, so slot numbers do not line
            ' up with the first row. Borders are not set in this branch, so they keep their
            ' existing style.
            Case Else

                PictureBox9.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\檀家カルテ.gif")
                PictureBox10.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\檀家カルテ2.gif")
                PictureBox11.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\檀家カルテ2.gif")
                PictureBox12.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\檀家カルテ4.gif")
                PictureBox13.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\家別過去帳A4.gif")
                PictureBox14.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\家別過去帳A4-2.gif")
                PictureBox15.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\家別現在帳A4.gif")

                PictureBox9.Text = ReportsFilePath & "\一覧表\檀家カルテ_アイウエオ順.rpt"
                PictureBox10.Text = ReportsFilePath & "\一覧表\檀家カルテ2_アイウエオ順.rpt"
                PictureBox11.Text = ReportsFilePath & "\一覧表\檀家カルテ3_アイウエオ順.rpt"
                PictureBox12.Text = ReportsFilePath & "\一覧表\檀家カルテ4_アイウエオ順.rpt"
                PictureBox13.Text = ReportsFilePath & "\一覧表\家別過去帳A4_アイウエオ順.rpt"
                PictureBox14.Text = ReportsFilePath & "\一覧表\家別過去帳A4-2_アイウエオ順.rpt"
                PictureBox15.Text = ReportsFilePath & "\一覧表\家別現在帳A4_アイウエオ順.rpt"

                Label9.Text = strCultType & "台帳アイウエオ順"
                Label10.Text = strCultType & "名簿1アイウエオ順"
                Label11.Text = strCultType & "名簿2アイウエオ順"
                Label12.Text = strCultType & "名簿3アイウエオ順"
                Label13.Text = "家別過去帳A4-1アイウエオ順"
                Label14.Text = "家別過去帳A4-2アイウエオ順"
                Label15.Text = "家別現在帳A4アイウエオ順"
        End Select
        ' GroupBox2 is hidden only after every FromFile call above has succeeded.
        GroupBox2.Visible = False

    End Sub

    ''' <summary>
    ''' Sets up the 年忌 list, with slots 1 to 10 filled and slots 11 to 24 blank whatever AppSoftID
    ''' holds. PrintfromFG becomes "Ichiran" instead of "IebetuIchiran".
    ''' </summary>
    Private Sub SetIchiranNenki()

        PrintfromFG = "Ichiran"

        GroupBox1.Text = "年忌一覧表"

        ' Several slots reuse one preview for different reports. Slots 1, 4 and 10 all show
        ' 年忌一覧表.gif but run 年忌一覧表.rpt, 家番号順命日順年忌.rpt and 年忌一覧表3.rpt, and slots 3 and 5 share
        ' 年忌一覧表横.gif.
        PictureBox1.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\年忌一覧表.gif")
        PictureBox2.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\年忌一覧表2.gif")
        PictureBox3.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\年忌一覧表横.gif")
        PictureBox4.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\年忌一覧表.gif")
        PictureBox5.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\年忌一覧表横.gif")
        PictureBox6.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\地区別年忌一覧表横.gif")
        PictureBox7.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\初盆読上用.gif")
        ' Slots 8 and 9 take their image from the 年忌関係 folder and their report from the 年忌 folder
        ' rather than from 一覧表.
        PictureBox8.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\年忌関係\年忌A5縦.gif")
        PictureBox9.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\年忌関係\年忌ハガキ縦.gif")
        PictureBox10.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\年忌一覧表.gif")
        ' Unlike SetIchiranBelcho2, this method always blanks slots 11 to 15, so switching modes
        ' clears any アイウエオ順 entries that were shown before.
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


        PictureBox1.Text = ReportsFilePath & "\一覧表\年忌一覧表.rpt"
        PictureBox2.Text = ReportsFilePath & "\一覧表\年忌一覧表2.rpt"
        PictureBox3.Text = ReportsFilePath & "\一覧表\年忌一覧表横.rpt"
        PictureBox4.Text = ReportsFilePath & "\一覧表\家番号順命日順年忌.rpt"
        PictureBox5.Text = ReportsFilePath & "\一覧表\年忌一覧表横2.rpt"
        PictureBox6.Text = ReportsFilePath & "\一覧表\地区別年忌一覧表横.rpt"
        PictureBox7.Text = ReportsFilePath & "\一覧表\初盆読上用.rpt"
        PictureBox8.Text = ReportsFilePath & "\年忌\年忌A5縦.rpt"
        PictureBox9.Text = ReportsFilePath & "\年忌\年忌ハガキ縦.rpt"
        PictureBox10.Text = ReportsFilePath & "\一覧表\年忌一覧表3.rpt"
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

        Label1.Text = "年忌一覧表"
        Label2.Text = "年忌一覧表2"
        Label3.Text = "年忌一覧表横"
        ' The middle of this caption comes from the MeinichiName setting, joined with &, so a
        ' value of Y gives 家番号順Y順年忌. The report path in PictureBox4 stays the same whatever the
        ' setting holds.
        Label4.Text = "家番号順" & InitialValues.IniOld_InitialValues("MeinichiName") & "順年忌"
        Label5.Text = "年忌一覧表横月日順"
        Label6.Text = "地区別年忌一覧表横"
        ' Label7's caption is built from the CultName setting, while the report behind slot 7 is
        ' always 初盆読上用.rpt.
        Label7.Text = InitialValues.IniOld_InitialValues("CultName").ToString + "俗名アイウエオ順"
        Label8.Text = "年忌A5縦"
        Label9.Text = "年忌ハガキ縦"
        Label10.Text = "年忌一覧表3"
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

        GroupBox2.Visible = False

    End Sub

    ''' <summary>
    ''' Clears every preview slot and disposes the image it held, releasing the file it was loaded from.
    ''' </summary>
    Private Sub DisposePreviewImages()
        ' This array lists all 24 slots, so any slot added to the form must also be added here for
        ' its image to be released.
        For Each box As System.Windows.Forms.PictureBox In New System.Windows.Forms.PictureBox() { _
                PictureBox1, PictureBox2, PictureBox3, PictureBox4, PictureBox5, PictureBox6, _
                PictureBox7, PictureBox8, PictureBox9, PictureBox10, PictureBox11, PictureBox12, _
                PictureBox13, PictureBox14, PictureBox15, PictureBox16, PictureBox17, PictureBox18, _
                PictureBox19, PictureBox20, PictureBox21, PictureBox22, PictureBox23, PictureBox24}
            ' The reference is kept before the slot is cleared, so the box stops painting the
            ' image before it is disposed. Disposing an image still assigned to a visible
            ' PictureBox would make its next repaint fail.
            Dim oldImage As System.Drawing.Image = box.Image
            box.Image = Nothing
            ' Blank slots hold Nothing and are skipped. Only images are cleared here; Text paths,
            ' captions and borders keep their values, so a setup method must run again before the
            ' slots show previews.
            If oldImage IsNot Nothing Then oldImage.Dispose()
        Next
    End Sub

End Class
