' Fills a shared grid of 24 preview slots (PictureBox1–24 with matching Label1–24) with one family
' of print layouts at a time: memorial strips, memorial schedule tables, or memorial and service
' notices. Each Set routine records the family in PrintfromFG and titles GroupBox1. For every slot
' it loads a preview image from ImagesFilePath, stores the matching .rpt path under
' ReportsFilePath in the box's Text, and writes a caption to its label. Unused slots are cleared
' to no image, no border, empty Text and empty caption, and GroupBox2 is hidden. The values of
' PrintfromFormName, AppSoftID and AppSoftName decide some slot contents, so they must be set
' before a routine runs.
Partial Public Class frmPrintSelect
    Inherits System.Windows.Forms.Form


#Region "短冊印刷"
    ''' <summary>
    ''' Loads the strip layouts. Slots 1–8 are always B4 and B5 strips A–D, and slots 9 onward
    ''' depend on the calling form. For "frmKako" the two header-strip layouts are left out, so the
    ''' remaining items start two slots earlier: the B4 strip E preview sits in PictureBox11 there
    ''' but in PictureBox13 for any other caller.
    ''' </summary>
    Private Sub SetTanzaku()
        ' Records the layout family. SetNenki and SetNenkiAnnai both write "Nenki" to this field,
        ' so "Tanzaku" is the value that marks strip mode.
        PrintfromFG = "Tanzaku"
        GroupBox1.Text = "短冊"
        ' Image.FromFile throws FileNotFoundException when a preview file is absent, which ends
        ' the routine part-way and leaves the later slots with whatever they held before.
        PictureBox1.Image = Image.FromFile(ImagesFilePath & "\短冊\年忌短冊1.gif")
        PictureBox2.Image = Image.FromFile(ImagesFilePath & "\短冊\年忌短冊2.gif")
        PictureBox3.Image = Image.FromFile(ImagesFilePath & "\短冊\年忌短冊3.gif")
        PictureBox4.Image = Image.FromFile(ImagesFilePath & "\短冊\年忌短冊4.gif")

        PictureBox5.Image = Image.FromFile(ImagesFilePath & "\短冊\B5年忌短冊1.gif")
        PictureBox6.Image = Image.FromFile(ImagesFilePath & "\短冊\B5年忌短冊2.gif")
        PictureBox7.Image = Image.FromFile(ImagesFilePath & "\短冊\B5年忌短冊3.gif")
        PictureBox8.Image = Image.FromFile(ImagesFilePath & "\短冊\B5年忌短冊4.gif")

        ' The Text of each PictureBox carries the full .rpt path for its slot, so picture, caption
        ' and report stay tied together by slot number. The path is only built here, not checked
        ' for existence.
        PictureBox1.Text = ReportsFilePath & "\年忌短冊\年忌短冊1.rpt"
        PictureBox2.Text = ReportsFilePath & "\年忌短冊\年忌短冊2.rpt"
        PictureBox3.Text = ReportsFilePath & "\年忌短冊\年忌短冊3.rpt"
        PictureBox4.Text = ReportsFilePath & "\年忌短冊\年忌短冊4.rpt"

        PictureBox5.Text = ReportsFilePath & "\年忌短冊\B5年忌短冊1.rpt"
        PictureBox6.Text = ReportsFilePath & "\年忌短冊\B5年忌短冊2.rpt"
        PictureBox7.Text = ReportsFilePath & "\年忌短冊\B5年忌短冊3.rpt"
        PictureBox8.Text = ReportsFilePath & "\年忌短冊\B5年忌短冊4.rpt"

        Label1.Text = "B4短冊A"
        Label2.Text = "B4短冊B"
        Label3.Text = "B4短冊C"
        Label4.Text = "B4短冊D"
        Label5.Text = "B5短冊A"
        Label6.Text = "B5短冊B"
        Label7.Text = "B5短冊C"
        Label8.Text = "B5短冊D"
        ' Any form name other than "frmKako", including an empty one, takes the Case Else branch
        ' and gets the longer list in slots 9–19.
        Select Case PrintfromFormName
            Case "frmKako"
                PictureBox9.Image = Image.FromFile(ImagesFilePath & "\短冊\B5年忌短冊1.gif")
                PictureBox10.Image = Image.FromFile(ImagesFilePath & "\短冊\B5年忌短冊2.gif")
                PictureBox11.Image = Image.FromFile(ImagesFilePath & "\短冊\年忌短冊5.gif")
                PictureBox12.Image = Image.FromFile(ImagesFilePath & "\短冊\B5年忌短冊5.gif")
                PictureBox13.Image = Image.FromFile(ImagesFilePath & "\短冊\B5年忌短冊6.gif")
                PictureBox14.Image = Image.FromFile(ImagesFilePath & "\短冊\A4年忌短冊1.gif")
                PictureBox15.Image = Image.FromFile(ImagesFilePath & "\短冊\A4年忌短冊2.gif")
                PictureBox16.Image = Image.FromFile(ImagesFilePath & "\短冊\A46霊年忌短冊.gif")
                ' This caller has only eight extra layouts, so slots 17–19 are blanked: no image,
                ' no border, no report path and no caption.
                PictureBox17.Image = Nothing
                PictureBox18.Image = Nothing
                PictureBox19.Image = Nothing

                PictureBox17.BorderStyle = BorderStyle.None
                PictureBox18.BorderStyle = BorderStyle.None
                PictureBox19.BorderStyle = BorderStyle.None

                ' These two B5 variants occupy slots 9–10 here but slots 11–12 in the Case Else
                ' branch, because that branch puts the header strips first.
                PictureBox9.Text = ReportsFilePath & "\年忌短冊\B5年忌短冊俗名享年なし.rpt"
                PictureBox10.Text = ReportsFilePath & "\年忌短冊\B5年忌短冊俗名下.rpt"

                ' AppSoftID "JS", "OT" or "HG" switches B4 strip E to a separate report file while
                ' keeping the same preview. Every other ID, including an empty one, gets the
                ' default report. The same test is repeated for slot 13 in the other branch.
                Select Case AppSoftID
                    Case "JS", "OT", "HG"
                        PictureBox11.Text = ReportsFilePath & "\年忌短冊\年忌短冊5真宗.rpt"
                    Case Else
                        PictureBox11.Text = ReportsFilePath & "\年忌短冊\年忌短冊5.rpt"
                End Select
                PictureBox12.Text = ReportsFilePath & "\年忌短冊\B5年忌短冊5.rpt"
                PictureBox13.Text = ReportsFilePath & "\年忌短冊\B5年忌短冊6.rpt"
                PictureBox14.Text = ReportsFilePath & "\年忌短冊\A4年忌短冊1.rpt"
                PictureBox15.Text = ReportsFilePath & "\年忌短冊\A4年忌短冊2.rpt"
                PictureBox16.Text = ReportsFilePath & "\年忌短冊\A46霊年忌短冊.rpt"
                PictureBox17.Text = ""
                PictureBox18.Text = ""
                PictureBox19.Text = ""

                ' The caption is assembled at run time. The "KyounenName" setting is placed
                ' between the fixed prefix and the trailing なし, so the label follows whatever term
                ' that setting holds.
                Label9.Text = "B5年忌短冊俗名" & InitialValues.IniOld_InitialValues("KyounenName") & "なし"
                Label10.Text = "B5年忌短冊俗名下"
                Label11.Text = "B4短冊E"
                Label12.Text = "B5短冊E"
                Label13.Text = "B5短冊F"
                Label14.Text = "A4短冊A"
                Label15.Text = "A4短冊B"
                Label16.Text = "A46霊年忌短冊A"
                Label17.Text = ""
                Label18.Text = ""
                Label19.Text = ""
            ' Default caller layout. Slots 9–10 hold the B4 and B5 header strips, and the frmKako
            ' items follow from slot 11. One more layout, A4 vertical ten-column, fills slot 19.
            Case Else
                PictureBox9.Image = Image.FromFile(ImagesFilePath & "\短冊\頭短冊.gif")
                PictureBox10.Image = Image.FromFile(ImagesFilePath & "\短冊\B5頭短冊.gif")
                PictureBox11.Image = Image.FromFile(ImagesFilePath & "\短冊\B5年忌短冊1.gif")
                PictureBox12.Image = Image.FromFile(ImagesFilePath & "\短冊\B5年忌短冊2.gif")
                PictureBox13.Image = Image.FromFile(ImagesFilePath & "\短冊\年忌短冊5.gif")
                PictureBox14.Image = Image.FromFile(ImagesFilePath & "\短冊\B5年忌短冊5.gif")
                PictureBox15.Image = Image.FromFile(ImagesFilePath & "\短冊\B5年忌短冊6.gif")
                PictureBox16.Image = Image.FromFile(ImagesFilePath & "\短冊\A4年忌短冊1.gif")
                PictureBox17.Image = Image.FromFile(ImagesFilePath & "\短冊\A4年忌短冊2.gif")
                PictureBox18.Image = Image.FromFile(ImagesFilePath & "\短冊\A46霊年忌短冊.gif")
                PictureBox19.Image = Image.FromFile(ImagesFilePath & "\短冊\A4年忌短冊縦10列.gif")

                PictureBox9.Text = ReportsFilePath & "\年忌短冊\頭短冊.rpt"
                PictureBox10.Text = ReportsFilePath & "\年忌短冊\B5頭短冊.rpt"
                PictureBox11.Text = ReportsFilePath & "\年忌短冊\B5年忌短冊俗名享年なし.rpt"
                PictureBox12.Text = ReportsFilePath & "\年忌短冊\B5年忌短冊俗名下.rpt"

                Select Case AppSoftID
                    Case "JS", "OT", "HG"
                        PictureBox13.Text = ReportsFilePath & "\年忌短冊\年忌短冊5真宗.rpt"
                    Case Else
                        PictureBox13.Text = ReportsFilePath & "\年忌短冊\年忌短冊5.rpt"
                End Select
                PictureBox14.Text = ReportsFilePath & "\年忌短冊\B5年忌短冊5.rpt"
                PictureBox15.Text = ReportsFilePath & "\年忌短冊\B5年忌短冊6.rpt"
                PictureBox16.Text = ReportsFilePath & "\年忌短冊\A4年忌短冊1.rpt"
                PictureBox17.Text = ReportsFilePath & "\年忌短冊\A4年忌短冊2.rpt"
                PictureBox18.Text = ReportsFilePath & "\年忌短冊\A46霊年忌短冊.rpt"
                PictureBox19.Text = ReportsFilePath & "\年忌短冊\A4年忌短冊縦10列.rpt"

                Label9.Text = "B4頭短冊"
                Label10.Text = "B5頭短冊"
                Label11.Text = "B5年忌短冊俗名" & InitialValues.IniOld_InitialValues("KyounenName") & "なし"
                Label12.Text = "B5年忌短冊俗名下"
                Label13.Text = "B4短冊E"
                Label14.Text = "B5短冊E"
                Label15.Text = "B5短冊F"
                Label16.Text = "A4短冊A"
                Label17.Text = "A4短冊B"
                Label18.Text = "A46霊年忌短冊"
                Label19.Text = "A4年忌短冊縦10列"
        End Select
        ' Strip mode never uses slots 20–24, so they are cleared after either branch. This removes
        ' leftovers from an earlier SetNenki call, which fills slot 20.
        PictureBox20.Image = Nothing
        PictureBox21.Image = Nothing
        PictureBox22.Image = Nothing
        PictureBox23.Image = Nothing
        PictureBox24.Image = Nothing

        PictureBox20.BorderStyle = BorderStyle.None
        PictureBox21.BorderStyle = BorderStyle.None
        PictureBox22.BorderStyle = BorderStyle.None
        PictureBox23.BorderStyle = BorderStyle.None
        PictureBox24.BorderStyle = BorderStyle.None

        PictureBox20.Text = ""
        PictureBox21.Text = ""
        PictureBox22.Text = ""
        PictureBox23.Text = ""
        PictureBox24.Text = ""

        Label20.Text = ""
        Label21.Text = ""
        Label22.Text = ""
        Label23.Text = ""
        Label24.Text = ""

        ' All three Set routines hide GroupBox2, so none of these layout families shows it.
        GroupBox2.Visible = False
    End Sub
#End Region

#Region "年忌表印刷"
    ''' <summary>
    ''' Loads the memorial schedule tables into slots 1–20 and blanks 21–24. Unlike the strip
    ''' routine, the slot list does not depend on the calling form; only slot 2's report path
    ''' depends on AppSoftID.
    ''' </summary>
    Private Sub SetNenki()
        ' Same flag value as SetNenkiAnnai, so PrintfromFG alone does not tell schedule tables
        ' from notices.
        PrintfromFG = "Nenki"
        GroupBox1.Text = "年忌表"

        PictureBox1.Image = Image.FromFile(ImagesFilePath & "\年忌関係\月別年忌.gif")
        PictureBox2.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年回帳.gif")
        PictureBox3.Image = Image.FromFile(ImagesFilePath & "\年忌関係\地区別年忌チェック表.gif")
        PictureBox4.Image = Image.FromFile(ImagesFilePath & "\年忌関係\月別年忌横.gif")
        PictureBox5.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年回帳2列.gif")
        PictureBox6.Image = Image.FromFile(ImagesFilePath & "\otoba-1.gif")
        PictureBox7.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年回帳B42列.gif")
        PictureBox8.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年回帳B4.gif")
        PictureBox9.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年回帳B4枠付.gif")
        PictureBox10.Image = Image.FromFile(ImagesFilePath & "\年忌関係\日別年忌.gif")
        PictureBox11.Image = Image.FromFile(ImagesFilePath & "\年忌関係\地区別年回帳.gif")
        PictureBox12.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年回帳A4縦書.gif")
        ' Slots 13 and 14 reuse the two-column preview of slot 5. Only their report paths and
        ' captions (2列2, 2列3) tell them apart.
        PictureBox13.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年回帳2列.gif")
        PictureBox14.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年回帳2列.gif")
        PictureBox15.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年回表A4縦書2.gif")
        PictureBox16.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年回帳地区名なしB5.gif")
        PictureBox17.Image = Image.FromFile(ImagesFilePath & "\年忌関係\B4月日順年忌表.gif")
        PictureBox18.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年回表A4縦書3.gif")
        PictureBox19.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年回表A4縦書4.gif")
        PictureBox20.Image = Image.FromFile(ImagesFilePath & "\年忌関係\檀家別年忌表横.gif")
        PictureBox21.Image = Nothing
        PictureBox22.Image = Nothing
        PictureBox23.Image = Nothing
        PictureBox24.Image = Nothing

        PictureBox21.BorderStyle = BorderStyle.None
        PictureBox22.BorderStyle = BorderStyle.None
        PictureBox23.BorderStyle = BorderStyle.None
        PictureBox24.BorderStyle = BorderStyle.None

        PictureBox1.Text = ReportsFilePath & "\年忌\月別年忌.rpt"
        ' For AppSoftID "NR", "SG" or "HK", slot 2 points at the ZS variant of the register
        ' report. All other IDs use the standard file.
        Select Case AppSoftID
            Case "NR", "SG", "HK"
                PictureBox2.Text = ReportsFilePath & "\年忌\年回帳ZS.rpt"
            Case Else
                PictureBox2.Text = ReportsFilePath & "\年忌\年回帳.rpt"
        End Select

        PictureBox3.Text = ReportsFilePath & "\年忌\地区別年忌チェック表.rpt"
        PictureBox4.Text = ReportsFilePath & "\年忌\月別年忌横.rpt"
        PictureBox5.Text = ReportsFilePath & "\年忌\年回帳2列.rpt"
        ' Unlike every other filled slot, slot 6's Text is not built from ReportsFilePath. It is
        ' taken directly from the "otobaReName" setting, and its preview comes from the root of
        ' ImagesFilePath.
        PictureBox6.Text = InitialValues.IniSara_InitialValues("otobaReName")
        PictureBox7.Text = ReportsFilePath & "\年忌\年回帳B42列.rpt"
        PictureBox8.Text = ReportsFilePath & "\年忌\年回帳B4.rpt"
        PictureBox9.Text = ReportsFilePath & "\年忌\年回帳B4枠付.rpt"
        PictureBox10.Text = ReportsFilePath & "\年忌\日別年忌.rpt"
        PictureBox11.Text = ReportsFilePath & "\年忌\地区別年回帳.rpt"
        PictureBox12.Text = ReportsFilePath & "\年忌\年回表A4縦書.rpt"
        PictureBox13.Text = ReportsFilePath & "\年忌\年回帳2列2.rpt"
        PictureBox14.Text = ReportsFilePath & "\年忌\年回帳2列3.rpt"
        PictureBox15.Text = ReportsFilePath & "\年忌\年回表A4縦書2.rpt"
        PictureBox16.Text = ReportsFilePath & "\年忌\年回帳地区名なしB5.rpt"
        PictureBox17.Text = ReportsFilePath & "\年忌\B4月日順年忌表.rpt"
        PictureBox18.Text = ReportsFilePath & "\年忌\年回表A4縦書3.rpt"
        PictureBox19.Text = ReportsFilePath & "\年忌\年回表A4縦書4.rpt"
        PictureBox20.Text = ReportsFilePath & "\年忌\檀家別年忌表横.rpt"
        PictureBox21.Text = ""
        PictureBox22.Text = ""
        PictureBox23.Text = ""
        PictureBox24.Text = ""

        Label1.Text = "月別年忌表"
        Label2.Text = "年回帳"
        Label3.Text = "地区別年忌チェック表"
        Label4.Text = "月別年忌横"
        Label5.Text = "年回帳2列"
        Label6.Text = "おとば用人出力"
        Label7.Text = "年回帳B42列"
        Label8.Text = "年回帳B4"
        Label9.Text = "年回帳B4枠付"
        Label10.Text = "日別年忌"
        Label11.Text = "地区別年回帳"
        Label12.Text = "年回帳A4縦書1"
        Label13.Text = "年回帳2列2"
        Label14.Text = "年回帳2列3"
        Label15.Text = "年回帳A4縦書2"
        Label16.Text = "年回帳地区名なしB5"
        Label17.Text = "B4月日順年忌表"
        Label18.Text = "年回帳A4縦書3"
        Label19.Text = "年回帳A4縦書4"
        ' The caption prefix comes from the "CultType" setting, converted with ToString before the
        ' + concatenation. The label therefore reads that setting's text followed by 別A4年忌表横.
        Label20.Text = InitialValues.IniBeliever_InitialValues("CultType").ToString + "別A4年忌表横"
        Label21.Text = ""
        Label22.Text = ""
        Label23.Text = ""
        Label24.Text = ""

        GroupBox2.Visible = False
    End Sub
#End Region

#Region "年忌・法要案内印刷"
    ''' <summary>
    ''' Loads memorial and service notice layouts into slots 1–19 and blanks 20–24. As in SetNenki,
    ''' the list is the same for every calling form.
    ''' </summary>
    Private Sub SetNenkiAnnai()
        PrintfromFG = "Nenki"
        GroupBox1.Text = "年忌・法要案内"

        PictureBox1.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌A4窓明.gif")
        PictureBox2.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌A4縦.gif")
        PictureBox3.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌A4横.gif")
        PictureBox4.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌B5縦.gif")
        PictureBox5.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌B5横.gif")
        PictureBox6.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌A4縦.gif")
        PictureBox7.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌案内A4本文2行.gif")
        PictureBox8.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌案内A4枠付.gif")
        PictureBox9.Image = Image.FromFile(ImagesFilePath & "\年忌関係\法要案内A4縦.gif")
        PictureBox10.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌A4縦2.gif")

        ' This choice tests AppSoftName, whereas the other routines test AppSoftID; "JS" or "OT"
        ' selects the -JS preview for slot 11. Only the image varies: the report path written to
        ' PictureBox11.Text is the same for every name.
        Select Case AppSoftName
            Case "JS", "OT"
                PictureBox11.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌A4縦3-JS.gif")
            Case Else
                PictureBox11.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌A4縦3.gif")
        End Select
        PictureBox12.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌案内固定A4A.gif")
        PictureBox13.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌案内固定B5B.gif")
        PictureBox14.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌B5縦2.gif")
        PictureBox15.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌A4横4.gif")

        PictureBox16.Image = Image.FromFile(ImagesFilePath & "\年忌関係\月日家まとめA4窓明.gif")
        PictureBox17.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌案内B5短冊形式.gif")
        PictureBox18.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌案内A42列.gif")
        PictureBox19.Image = Image.FromFile(ImagesFilePath & "\年忌関係\年忌B5縦3.gif")

        PictureBox20.Image = Nothing
        PictureBox21.Image = Nothing
        PictureBox22.Image = Nothing
        PictureBox23.Image = Nothing
        PictureBox24.Image = Nothing

        PictureBox20.BorderStyle = BorderStyle.None
        PictureBox21.BorderStyle = BorderStyle.None
        PictureBox22.BorderStyle = BorderStyle.None
        PictureBox23.BorderStyle = BorderStyle.None
        PictureBox24.BorderStyle = BorderStyle.None

        ' Some report names differ from their preview names. Slot 6 reuses slot 2's preview but
        ' opens the ｱｲｳｴｵ順 report. Slots 7 and 8 open the A4横3 and A4横2 reports under the 本文2行 and
        ' 枠付 previews. The captions follow the previews, not the report file names.
        PictureBox1.Text = ReportsFilePath & "\年忌\年忌A4窓明.rpt"
        PictureBox2.Text = ReportsFilePath & "\年忌\年忌A4縦.rpt"
        PictureBox3.Text = ReportsFilePath & "\年忌\年忌A4横.rpt"
        PictureBox4.Text = ReportsFilePath & "\年忌\年忌案内B5縦.rpt"
        PictureBox5.Text = ReportsFilePath & "\年忌\年忌B5横.rpt"
        PictureBox6.Text = ReportsFilePath & "\年忌\年忌A4縦ｱｲｳｴｵ順.rpt"
        PictureBox7.Text = ReportsFilePath & "\年忌\年忌A4横3.rpt"
        PictureBox8.Text = ReportsFilePath & "\年忌\年忌A4横2.rpt"
        PictureBox9.Text = ReportsFilePath & "\年忌\法要案内A4縦.rpt"
        PictureBox10.Text = ReportsFilePath & "\年忌\年忌A4縦2.rpt"
        PictureBox11.Text = ReportsFilePath & "\年忌\年忌A4縦3.rpt"
        PictureBox12.Text = ReportsFilePath & "\年忌\年忌案内固定A4A.rpt"
        PictureBox13.Text = ReportsFilePath & "\年忌\年忌案内固定B5B.rpt"
        PictureBox14.Text = ReportsFilePath & "\年忌\年忌案内B5縦2.rpt"
        PictureBox15.Text = ReportsFilePath & "\年忌\年忌A4横4.rpt"
        PictureBox16.Text = ReportsFilePath & "\年忌\月日家まとめA4窓明.rpt"
        PictureBox17.Text = ReportsFilePath & "\年忌\年忌案内B5短冊形式.rpt"
        PictureBox18.Text = ReportsFilePath & "\年忌\年忌案内A42列.rpt"
        PictureBox19.Text = ReportsFilePath & "\年忌\年忌案内B5縦3.rpt"
        PictureBox20.Text = ""
        PictureBox21.Text = ""
        PictureBox22.Text = ""
        PictureBox23.Text = ""
        PictureBox24.Text = ""

        Label1.Text = "年忌A4窓明"
        Label2.Text = "年忌A4縦"
        Label3.Text = "年忌A4横"
        Label4.Text = "年忌B5縦1"
        Label5.Text = "年忌B5横"
        Label6.Text = "年忌A4縦ｱｲｳｴｵ順"
        Label7.Text = "年忌案内A4本文2行"
        Label8.Text = "年忌案内A4枠付"
        Label9.Text = "法要案内A4縦"
        Label10.Text = "年忌A4縦2"
        Label11.Text = "年忌A4縦3"
        Label12.Text = "年忌案内固定A4"
        Label13.Text = "年忌案内固定B5"
        Label14.Text = "年忌B5縦2"
        Label15.Text = "年忌A4横4"
        Label16.Text = "月日家まとめA4窓明"
        Label17.Text = "年忌案内B5短冊形式"
        Label18.Text = "年忌案内A42列"
        Label19.Text = "年忌B5縦3"
        Label20.Text = ""
        Label21.Text = ""
        Label22.Text = ""
        Label23.Text = ""
        Label24.Text = ""

        GroupBox2.Visible = False
    End Sub
#End Region
End Class
