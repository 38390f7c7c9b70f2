' Sets up the report picker of frmPrintSelect for one report group at a time, using a fixed grid
' of 24 slots, each made of PictureBox n and Label n. Each Set method writes a string key into
' PrintfromFG and captions GroupBox1. It then fills the first few slots with a preview GIF from
' ImagesFilePath, a report path under ReportsFilePath stored in the PictureBox's Text, and a Label
' caption. Every other slot gets no image, no border, an empty Text and an empty caption, and
' GroupBox2 is hidden. Because every slot is rewritten on each call, switching groups leaves
' nothing behind from the group shown before, except the borders of the filled slots, which are
' never touched.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmPrintSelect
    Inherits System.Windows.Forms.Form

#Region "一覧表"
    ''' <summary>
    ''' Builds the star-festival list group: slots 1 and 2 are always filled, while slots 3 and 4
    ''' are filled only for the AppSoftID values listed in the Select blocks below.
    ''' </summary>
    Private Sub SetIchiranHoshi()
        ' Each Set method writes its own distinct key here, so PrintfromFG always names the group
        ' currently on screen.
        PrintfromFG = "Ichiran"
        GroupBox1.Text = "星祭り一覧"
        ' Image.FromFile throws if the GIF is missing or is not a valid image, so a missing
        ' preview file aborts the setup partway and leaves the slots half updated.
        PictureBox1.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\縦書星まつり一覧表.gif")
        PictureBox2.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\縦書星まつり短冊.gif")
        ' The same eleven-ID list is repeated in four Select blocks, for images, borders, report
        ' paths and labels, and all four copies must stay identical. For example, AppSoftID "JD"
        ' fills four slots, while any unlisted ID such as "XX" leaves slots 3 and 4 blank.
        Select Case (AppSoftID)
            Case "JD", "RZ", "ST", "NR", "SG", "TD", "F", "JS", "OT", "HG", "OB"
                PictureBox3.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\星まつり地区別家別年齢のみ一覧.gif")
                PictureBox4.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\一覧表\星まつり家別一覧表.gif")
            Case Else
                ' For unlisted IDs, slots 3 and 4 are cleared rather than skipped, so previews
                ' from an earlier group cannot remain visible.
                PictureBox3.Image = Nothing
                PictureBox4.Image = Nothing
        End Select
        ' Slots 5 to 24 are never used by this group and are cleared whatever the AppSoftID is.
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
        ' The empty Case leaves the borders of slots 3 and 4 as they are when those slots hold
        ' reports. Only the blanked slots lose their frame, so an empty slot draws no outline.
        Select Case (AppSoftID)
            Case "JD", "RZ", "ST", "NR", "SG", "TD", "F", "JS", "OT", "HG", "OB"
            Case Else
                PictureBox3.BorderStyle = BorderStyle.None
                PictureBox4.BorderStyle = BorderStyle.None
        End Select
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
        ' The PictureBox Text property holds the full path of the Crystal Reports file for its
        ' slot, so slot n's preview, its report path and Label n must all refer to the same
        ' report.
        PictureBox1.Text = ReportsFilePath & "\一覧表\縦書星まつり一覧表.rpt"
        PictureBox2.Text = ReportsFilePath & "\一覧表\縦書星まつり短冊.rpt"
        Select Case (AppSoftID)
            Case "JD", "RZ", "ST", "NR", "SG", "TD", "F", "JS", "OT", "HG", "OB"
                ' These report file names do not match the preview GIF names, so renaming either
                ' file means editing both strings by hand.
                PictureBox3.Text = ReportsFilePath & "\一覧表\星まつり性別年齢一覧表地区別アイウエオ順.rpt"
                PictureBox4.Text = ReportsFilePath & "\一覧表\星まつり一覧表世帯主アイウエオ順.rpt"
            Case Else
                ' Unused slots get an empty path, which keeps them consistent with their cleared
                ' image and caption.
                PictureBox3.Text = ""
                PictureBox4.Text = ""
        End Select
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
        ' The captions pair with the slots by number: Label1 describes PictureBox1, Label2
        ' describes PictureBox2, and so on.
        Label1.Text = "B4縦書星まつり一覧"
        Label2.Text = "A4縦書星まつり短冊"
        ' This is the fourth copy of the ID list, and it must match the three above so that a
        ' caption never appears under an empty slot or goes missing under a filled one.
        Select Case (AppSoftID)
            Case "JD", "RZ", "ST", "NR", "SG", "TD", "F", "JS", "OT", "HG", "OB"
                Label3.Text = "A4地区別家別年齢のみ一覧"
                Label4.Text = "A4家別一覧表"
            Case Else
                Label3.Text = ""
                Label4.Text = ""
        End Select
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
        ' GroupBox2 is hidden in every setup in this file.
        GroupBox2.Visible = False
    End Sub
#End Region

#Region "出納帳"
    '141111
    Private Sub SetKeiriGeographicDeposit()
        ' Builds the single-report group for the district deposit detail list, which uses only
        ' slot 1.
        PrintfromFG = "KeiriGeographicDeposit"
        GroupBox1.Text = "地区別入金明細一覧表"
        ' As in the list group, a missing GIF makes FromFile throw before any of the remaining
        ' slots are reset.
        PictureBox1.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\出納帳\地区別入金明細.gif")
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
        ' The border reset starts at slot 2, so slot 1 keeps whatever border it already had while
        ' every empty slot shows no frame.
        PictureBox2.BorderStyle = BorderStyle.None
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
        ' Slot 1's Text becomes the report path that pairs with the preview loaded above, and
        ' slots 2 to 24 get an empty string.
        PictureBox1.Text = ReportsFilePath & "\出納帳\地区別入金明細.rpt"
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
        ' Only Label1 gets a caption, which matches the one filled slot.
        Label1.Text = "A4地区別入金明細"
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
        ' GroupBox2 is hidden here as well, so no setup in this file leaves it showing.
        GroupBox2.Visible = False
    End Sub
    ''' <summary>
    ''' Builds the single-report group for the per-account detail, following the same one-slot
    ''' pattern as the deposit setup. Only the key, the caption, the GIF, the report path and the
    ''' label text differ.
    ''' </summary>
    Private Sub SetSubjectsMeisai()
        PrintfromFG = "SubjectsMeisai"
        GroupBox1.Text = "科目別明細"
        ' A missing or unreadable GIF makes FromFile throw here, leaving PrintfromFG and the
        ' caption already set to the new group while slots 2 to 24 still hold the old group's
        ' contents.
        PictureBox1.Image = System.Drawing.Image.FromFile(ImagesFilePath & "\出納帳\科目別明細.gif")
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
        ' Slot 1's border is left as it is, and slots 2 to 24 lose theirs so that they read as
        ' empty.
        PictureBox2.BorderStyle = BorderStyle.None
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
        ' The per-account report path goes into slot 1's Text. A new report would need its
        ' preview, its path and its caption added at the same slot number.
        PictureBox1.Text = ReportsFilePath & "\出納帳\科目別明細.rpt"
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
        ' This caption is the only visible text in the grid for this group.
        Label1.Text = "A4科目別明細"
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
        GroupBox2.Visible = False
    End Sub
#End Region

End Class
