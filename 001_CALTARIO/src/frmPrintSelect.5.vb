' Fills the form's 24 slots, each a PictureBox preview paired with the Label of the same number,
' with one family of print layouts at a time. A slot's image is loaded from a .gif under
' ImagesFilePath and its caption goes into the Label. The path of the .rpt report that the slot
' stands for is stored in the PictureBox's own Text property. SetHagaki and SetSuitoucho each
' record the active family in PrintfromFG, retitle GroupBox1 and hide GroupBox2, and SetHagaki
' also varies slots 7 to 21 by PrintfromFormName and AppSoftID. Slots that a family does not use
' are blanked so they show no picture, border, caption or report path.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports VB = Microsoft.VisualBasic

Partial Public Class frmPrintSelect
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads the ハガキ／封筒 family. Slots 1 to 6 are the same for every caller, but slots from 7 onward
    ''' depend on which form opened this one, so one report can sit in a different slot number for
    ''' each caller. Example: ハガキタテ2.rpt is slot 9 for frmNenki, slot 7 for frmKako and the fallback
    ''' case, and slot 8 for frmSearchPrint. Nothing may assume a fixed report for a given slot
    ''' index.
    ''' </summary>
    Private Sub SetHagaki()

        ' The flag is set before any file is loaded, so it is already switched to this family even
        ' if a later FromFile call throws.
        PrintfromFG = "Hagaki"

        ' GroupBox1's caption names the family currently on offer.
        GroupBox1.Text = "ハガキ／封筒"


        ' Bitmap.FromFile throws if a .gif is missing or unreadable, which stops the method
        ' part-way and leaves the later slots holding whatever was there before. The file also
        ' stays locked for as long as its image is in use.
        PictureBox1.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\ハガキタテ.gif")
        PictureBox2.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\ハガキヨコ.gif")
        PictureBox3.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長3封筒.gif")
        PictureBox4.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長4封筒下空き.gif")
        PictureBox5.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長3封筒下空き.gif")
        PictureBox6.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長4封筒.gif")

        ' A PictureBox does not draw its Text. Here the Text carries the slot's report path, kept
        ' in step with the image above and the Label below by slot number.
        PictureBox1.Text = ReportsFilePath & "\はがき\ハガキタテ.rpt"
        PictureBox2.Text = ReportsFilePath & "\はがき\ハガキヨコ.rpt"
        PictureBox3.Text = ReportsFilePath & "\封筒\長3封筒.rpt"
        PictureBox4.Text = ReportsFilePath & "\封筒\長4封筒下空き.rpt"
        PictureBox5.Text = ReportsFilePath & "\封筒\長3封筒下空き.rpt"
        PictureBox6.Text = ReportsFilePath & "\封筒\長4封筒.rpt"

        ' Captions do not always mirror file names: slot 1 reads ハガキタテA while its report is
        ' ハガキタテ.rpt.
        Label1.Text = "ハガキタテA"
        Label2.Text = "ハガキヨコ"
        Label3.Text = "長3封筒"
        Label4.Text = "長4封筒下空き"
        Label5.Text = "長3封筒下空き"
        Label6.Text = "長4封筒"


        ' Branches on the calling form's name. An unlisted or empty name falls to Case Else, which
        ' fills only slots 7 to 12.
        Select Case PrintfromFormName
            ' frmNenki is the only caller that fills every slot from 7 to 21, which gives fifteen
            ' layouts beyond the shared six.
            Case "frmNenki"
                PictureBox7.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\年忌ハガキ.gif")
                PictureBox7.Text = ReportsFilePath & "\はがき\年忌ハガキ.rpt"
                Label7.Text = "年忌ハガキ"

                PictureBox8.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\法要案内ハガキ.gif")
                PictureBox8.Text = ReportsFilePath & "\はがき\法要案内ハガキ.rpt"
                Label8.Text = "法要案内ハガキ"

                PictureBox9.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\ハガキタテ寺院名付.gif")
                ' One preview image serves several reports (ハガキタテ.gif is also used by slots 1 and
                ' 12), so the picture cannot identify which report a slot prints; only the Text
                ' path does.
                PictureBox10.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\ハガキタテ.gif")
                PictureBox11.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長3封筒下空き.gif")
                PictureBox12.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\ハガキタテ.gif")
                PictureBox9.Text = ReportsFilePath & "\はがき\ハガキタテ2.rpt"
                PictureBox10.Text = ReportsFilePath & "\はがき\ハガキタテB.rpt"
                PictureBox11.Text = ReportsFilePath & "\封筒\長3封筒下空き2.rpt"
                PictureBox12.Text = ReportsFilePath & "\はがき\年忌案内両面印刷.rpt"

                Label9.Text = "ハガキタテ寺院名付"
                Label10.Text = "ハガキタテB"
                Label11.Text = "長3封筒下空きB"
                Label12.Text = "ハガキ年忌案内両面印刷"

                ' Slots 13 and 14 share the 長3封筒下空き2.gif preview but point at different reports.
                PictureBox13.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長3封筒下空き2.gif")
                PictureBox13.Text = ReportsFilePath & "\封筒\長3封筒下空き3.rpt"
                Label13.Text = "長3封筒下部寺院名付き"

                ' Slot 14 shows the 長3 preview but holds the 長4 report 長4封筒下空き2.rpt. The frmKako,
                ' frmSearchPrint and fallback branches repeat this pairing in their own slot
                ' numbers.
                PictureBox14.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長3封筒下空き2.gif")
                PictureBox14.Text = ReportsFilePath & "\封筒\長4封筒下空き2.rpt"
                Label14.Text = "長4封筒下部寺院名付き"

                PictureBox15.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\年忌ハガキ2.gif")
                PictureBox15.Text = ReportsFilePath & "\はがき\年忌ハガキ2.rpt"
                Label15.Text = "年忌ハガキ2"

                PictureBox16.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\年忌ハガキ3.gif")
                PictureBox16.Text = ReportsFilePath & "\はがき\年忌ハガキ3.rpt"
                Label16.Text = "年忌ハガキ3"

                PictureBox17.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\年忌ハガキ4.gif")
                PictureBox17.Text = ReportsFilePath & "\はがき\年忌ハガキ4.rpt"
                Label17.Text = "年忌ハガキ4"

                PictureBox18.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\角6封筒下空き1.gif")
                PictureBox18.Text = ReportsFilePath & "\封筒\角6封筒下空き1.rpt"
                Label18.Text = "角6封筒下空き1"


                ' Only slot 19 depends on the application ID. The four listed IDs get the 真宗1
                ' image and report, and every other ID, an empty one included, gets 年忌ハガキ5. Both
                ' branches show the caption 年忌ハガキ5, so the label alone does not reveal which
                ' report is loaded.
                Select Case AppSoftID
                    Case "JS", "OT", "TK", "HG"

                        PictureBox19.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\年忌ハガキ真宗1.gif")
                        PictureBox19.Text = ReportsFilePath & "\はがき\年忌ハガキ真宗1.rpt"
                        Label19.Text = "年忌ハガキ5"

                    Case Else

                        PictureBox19.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\年忌ハガキ5.gif")
                        PictureBox19.Text = ReportsFilePath & "\はがき\年忌ハガキ5.rpt"
                        Label19.Text = "年忌ハガキ5"

                End Select

                ' Slots 20 and 21 are filled for frmNenki whatever AppSoftID holds.
                PictureBox20.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\年忌年賀状1.gif")
                PictureBox20.Text = ReportsFilePath & "\はがき\年忌年賀状1.rpt"
                Label20.Text = "年忌年賀状1"

                PictureBox21.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\年忌ハガキ表面法名印字.gif")
                PictureBox21.Text = ReportsFilePath & "\はがき\年忌ハガキ表面法名印字.rpt"
                Label21.Text = "年忌ハガキ表面法名印字"

            ' frmKako fills slots 7 to 13 with the six shared layouts plus 永代経案内ハガキ2.rpt last, and
            ' it blanks slots 14 to 21.
            Case "frmKako"
                PictureBox7.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\ハガキタテ寺院名付.gif")
                PictureBox7.Text = ReportsFilePath & "\はがき\ハガキタテ2.rpt"
                Label7.Text = "ハガキタテ寺院名付"

                PictureBox8.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\ハガキタテ.gif")
                PictureBox8.Text = ReportsFilePath & "\はがき\ハガキタテB.rpt"
                Label8.Text = "ハガキタテB"

                PictureBox9.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長3封筒下空き.gif")
                PictureBox9.Text = ReportsFilePath & "\封筒\長3封筒下空き2.rpt"
                Label9.Text = "長3封筒下空きB"

                PictureBox10.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長3封筒下空き2.gif")
                PictureBox10.Text = ReportsFilePath & "\封筒\長3封筒下空き3.rpt"
                Label10.Text = "長3封筒下部寺院名付き"

                PictureBox11.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長3封筒下空き2.gif")
                PictureBox11.Text = ReportsFilePath & "\封筒\長4封筒下空き2.rpt"
                Label11.Text = "長4封筒下部寺院名付き"

                PictureBox12.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\角6封筒下空き1.gif")
                PictureBox12.Text = ReportsFilePath & "\封筒\角6封筒下空き1.rpt"
                Label12.Text = "角6封筒下空き1"

                PictureBox13.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\永代経案内ハガキ2.gif")
                PictureBox13.Text = ReportsFilePath & "\はがき\永代経案内ハガキ2.rpt"
                Label13.Text = "永代経案内ハガキ"

                ' Blanking a slot clears all four pieces together: no image, no border, an empty
                ' string as the report path and an empty caption.
                PictureBox14.Image = Nothing
                PictureBox14.BorderStyle = BorderStyle.None
                PictureBox14.Text = ""
                Label14.Text = ""

                PictureBox15.Image = Nothing
                PictureBox15.BorderStyle = BorderStyle.None
                PictureBox15.Text = ""
                Label15.Text = ""

                PictureBox16.Image = Nothing
                PictureBox16.BorderStyle = BorderStyle.None
                PictureBox16.Text = ""
                Label16.Text = ""

                PictureBox17.Image = Nothing
                PictureBox17.BorderStyle = BorderStyle.None
                PictureBox17.Text = ""
                Label17.Text = ""

                PictureBox18.Image = Nothing
                PictureBox18.BorderStyle = BorderStyle.None
                PictureBox18.Text = ""
                Label18.Text = ""

                PictureBox19.Image = Nothing
                PictureBox19.BorderStyle = BorderStyle.None
                PictureBox19.Text = ""
                Label19.Text = ""

                PictureBox20.Image = Nothing
                PictureBox20.BorderStyle = BorderStyle.None
                PictureBox20.Text = ""
                Label20.Text = ""

                PictureBox21.Image = Nothing
                PictureBox21.BorderStyle = BorderStyle.None
                PictureBox21.Text = ""
                Label21.Text = ""


            ' frmSearchPrint puts 永代経案内ハガキ.rpt first, in slot 7, which pushes each shared layout
            ' one slot later than for frmKako. Example: 角6封筒下空き1.rpt moves from slot 12 to slot
            ' 13. Slots 14 to 21 are blanked as for frmKako.
            Case "frmSearchPrint"
                PictureBox7.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\永代経案内ハガキ.gif")
                PictureBox7.Text = ReportsFilePath & "\はがき\永代経案内ハガキ.rpt"
                Label7.Text = "永代経案内ハガキ"

                PictureBox8.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\ハガキタテ寺院名付.gif")
                PictureBox9.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\ハガキタテ.gif")
                PictureBox10.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長3封筒下空き.gif")
                PictureBox8.Text = ReportsFilePath & "\はがき\ハガキタテ2.rpt"
                PictureBox9.Text = ReportsFilePath & "\はがき\ハガキタテB.rpt"
                PictureBox10.Text = ReportsFilePath & "\封筒\長3封筒下空き2.rpt"
                Label8.Text = "ハガキタテ寺院名付"
                Label9.Text = "ハガキタテB"
                Label10.Text = "長3封筒下空きB"

                PictureBox11.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長3封筒下空き2.gif")
                PictureBox11.Text = ReportsFilePath & "\封筒\長3封筒下空き3.rpt"
                Label11.Text = "長3封筒下部寺院名付き"

                PictureBox12.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長3封筒下空き2.gif")
                PictureBox12.Text = ReportsFilePath & "\封筒\長4封筒下空き2.rpt"
                Label12.Text = "長4封筒下部寺院名付き"

                PictureBox13.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\角6封筒下空き1.gif")
                PictureBox13.Text = ReportsFilePath & "\封筒\角6封筒下空き1.rpt"
                Label13.Text = "角6封筒下空き1"

                PictureBox14.Image = Nothing
                PictureBox14.BorderStyle = BorderStyle.None
                PictureBox14.Text = ""
                Label14.Text = ""

                PictureBox15.Image = Nothing
                PictureBox15.BorderStyle = BorderStyle.None
                PictureBox15.Text = ""
                Label15.Text = ""

                PictureBox16.Image = Nothing
                PictureBox16.BorderStyle = BorderStyle.None
                PictureBox16.Text = ""
                Label16.Text = ""

                PictureBox17.Image = Nothing
                PictureBox17.BorderStyle = BorderStyle.None
                PictureBox17.Text = ""
                Label17.Text = ""

                PictureBox18.Image = Nothing
                PictureBox18.BorderStyle = BorderStyle.None
                PictureBox18.Text = ""
                Label18.Text = ""

                PictureBox19.Image = Nothing
                PictureBox19.BorderStyle = BorderStyle.None
                PictureBox19.Text = ""
                Label19.Text = ""

                PictureBox20.Image = Nothing
                PictureBox20.BorderStyle = BorderStyle.None
                PictureBox20.Text = ""
                Label20.Text = ""

                PictureBox21.Image = Nothing
                PictureBox21.BorderStyle = BorderStyle.None
                PictureBox21.Text = ""
                Label21.Text = ""

            ' Every other caller gets the six shared layouts in slots 7 to 12, in the same order
            ' frmKako uses but without a 永代経 layout, and slots 13 to 21 are blanked.
            Case Else
                PictureBox7.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\ハガキタテ寺院名付.gif")
                PictureBox8.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\はがき\ハガキタテ.gif")
                PictureBox9.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長3封筒下空き.gif")

                PictureBox7.Text = ReportsFilePath & "\はがき\ハガキタテ2.rpt"
                PictureBox8.Text = ReportsFilePath & "\はがき\ハガキタテB.rpt"
                PictureBox9.Text = ReportsFilePath & "\封筒\長3封筒下空き2.rpt"
                Label7.Text = "ハガキタテ寺院名付"
                Label8.Text = "ハガキタテB"
                Label9.Text = "長3封筒下空きB"

                PictureBox10.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長3封筒下空き2.gif")
                PictureBox10.Text = ReportsFilePath & "\封筒\長3封筒下空き3.rpt"
                Label10.Text = "長3封筒下部寺院名付き"

                PictureBox11.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\長3封筒下空き2.gif")
                PictureBox11.Text = ReportsFilePath & "\封筒\長4封筒下空き2.rpt"
                Label11.Text = "長4封筒下部寺院名付き"

                PictureBox12.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\封筒\角6封筒下空き1.gif")
                PictureBox12.Text = ReportsFilePath & "\封筒\角6封筒下空き1.rpt"
                Label12.Text = "角6封筒下空き1"

                PictureBox13.Image = Nothing
                PictureBox13.BorderStyle = BorderStyle.None
                PictureBox13.Text = ""
                Label13.Text = ""

                PictureBox14.Image = Nothing
                PictureBox14.BorderStyle = BorderStyle.None
                PictureBox14.Text = ""
                Label14.Text = ""

                PictureBox15.Image = Nothing
                PictureBox15.BorderStyle = BorderStyle.None
                PictureBox15.Text = ""
                Label15.Text = ""

                PictureBox16.Image = Nothing
                PictureBox16.BorderStyle = BorderStyle.None
                PictureBox16.Text = ""
                Label16.Text = ""

                PictureBox17.Image = Nothing
                PictureBox17.BorderStyle = BorderStyle.None
                PictureBox17.Text = ""
                Label17.Text = ""

                PictureBox18.Image = Nothing
                PictureBox18.BorderStyle = BorderStyle.None
                PictureBox18.Text = ""
                Label18.Text = ""

                PictureBox19.Image = Nothing
                PictureBox19.BorderStyle = BorderStyle.None
                PictureBox19.Text = ""
                Label19.Text = ""

                PictureBox20.Image = Nothing
                PictureBox20.BorderStyle = BorderStyle.None
                PictureBox20.Text = ""
                Label20.Text = ""

                PictureBox21.Image = Nothing
                PictureBox21.BorderStyle = BorderStyle.None
                PictureBox21.Text = ""
                Label21.Text = ""

        End Select

        ' Slots 22 to 24 are blanked for every caller, so at most 21 slots hold a ハガキ／封筒 report.
        PictureBox22.Image = Nothing
        PictureBox23.Image = Nothing
        PictureBox24.Image = Nothing
        PictureBox22.BorderStyle = BorderStyle.None
        PictureBox23.BorderStyle = BorderStyle.None
        PictureBox24.BorderStyle = BorderStyle.None
        PictureBox22.Text = ""
        PictureBox23.Text = ""
        PictureBox24.Text = ""
        Label22.Text = ""
        Label23.Text = ""
        Label24.Text = ""
        ' GroupBox2 is hidden here, and neither method in this file makes it visible again.
        GroupBox2.Visible = False

    End Sub

    ''' <summary>
    ''' Loads the 出納帳 family, which ignores PrintfromFormName and AppSoftID and always fills slots 1
    ''' to 20. Slots 1–5, 6–10 and 11–15 are three runs of the same five ledgers in the same order
    ''' (現金, 預金, 総勘定元帳, 総勘定補助元帳, 現金2), plain, 月別ページ and 改ページなし. Example: slot 8 is the second run's
    ''' third entry, 月別ページ総勘定元帳.rpt.
    ''' </summary>
    Private Sub SetSuitoucho()

        ' As in SetHagaki, the flag is set first, so a failed image load still leaves it on this
        ' family.
        PrintfromFG = "Suitoucho"

        GroupBox1.Text = "出納帳一覧表"

        PictureBox1.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\現金出納帳.gif")
        PictureBox2.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\預金出納帳.gif")
        PictureBox3.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\総勘定元帳.gif")
        PictureBox4.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\総勘定補助元帳.gif")

        ' Previews repeat in each run, and slots 5, 10 and 15 reuse the plain 現金出納帳 picture for
        ' the 現金出納帳2 reports. So here too only the Text path tells those reports apart.
        PictureBox5.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\現金出納帳.gif")
        PictureBox6.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\現金出納帳.gif")
        PictureBox7.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\預金出納帳.gif")
        PictureBox8.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\総勘定元帳.gif")
        PictureBox9.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\総勘定補助元帳.gif")
        PictureBox10.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\現金出納帳.gif")
        PictureBox11.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\現金出納帳.gif")
        PictureBox12.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\預金出納帳.gif")
        PictureBox13.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\総勘定元帳.gif")
        PictureBox14.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\総勘定補助元帳.gif")
        PictureBox15.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\現金出納帳.gif")

        ' Slots 16 and 17 borrow the 総勘定補助元帳 preview for the 科目別入金明細 reports.
        PictureBox16.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\総勘定補助元帳.gif")
        PictureBox17.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\総勘定補助元帳.gif")

        ' Slots 18 to 20 are single layouts with their own previews, outside the three runs.
        PictureBox18.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\出納帳横.gif")
        PictureBox19.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\日計表縦.gif")
        PictureBox20.Image = System.Drawing.Bitmap.FromFile(ImagesFilePath & "\出納帳\【収入】小科目別明細書.gif")

        ' Only the image and border of slots 21 to 24 are cleared here; their empty paths and
        ' captions are set further down.
        PictureBox21.Image = Nothing
        PictureBox22.Image = Nothing
        PictureBox23.Image = Nothing
        PictureBox24.Image = Nothing
        PictureBox21.BorderStyle = BorderStyle.None
        PictureBox22.BorderStyle = BorderStyle.None
        PictureBox23.BorderStyle = BorderStyle.None
        PictureBox24.BorderStyle = BorderStyle.None

        ' The path order must match the image order above slot for slot, since the number alone
        ' links a preview to its report.
        PictureBox1.Text = ReportsFilePath & "\出納帳\現金出納帳.rpt"
        PictureBox2.Text = ReportsFilePath & "\出納帳\預金出納帳.rpt"
        PictureBox3.Text = ReportsFilePath & "\出納帳\総勘定元帳.rpt"
        PictureBox4.Text = ReportsFilePath & "\出納帳\総勘定補助元帳.rpt"

        PictureBox5.Text = ReportsFilePath & "\出納帳\現金出納帳2.rpt"
        PictureBox6.Text = ReportsFilePath & "\出納帳\月別ページ現金出納帳.rpt"
        PictureBox7.Text = ReportsFilePath & "\出納帳\月別ページ預金出納帳.rpt"
        PictureBox8.Text = ReportsFilePath & "\出納帳\月別ページ総勘定元帳.rpt"
        PictureBox9.Text = ReportsFilePath & "\出納帳\月別ページ総勘定補助元帳.rpt"
        PictureBox10.Text = ReportsFilePath & "\出納帳\月別ページ現金出納帳2.rpt"
        PictureBox11.Text = ReportsFilePath & "\出納帳\改ページなし現金出納帳.rpt"
        PictureBox12.Text = ReportsFilePath & "\出納帳\改ページなし預金出納帳.rpt"
        PictureBox13.Text = ReportsFilePath & "\出納帳\改ページなし総勘定元帳.rpt"
        PictureBox14.Text = ReportsFilePath & "\出納帳\改ページなし総勘定補助元帳.rpt"
        PictureBox15.Text = ReportsFilePath & "\出納帳\改ページなし現金出納帳2.rpt"

        ' Slot 16 holds the 改ページなし variant and slot 17 the 月別ページ one, the reverse of slots 6 to
        ' 15, where the 月別ページ run comes first.
        PictureBox16.Text = ReportsFilePath & "\出納帳\改ページなし科目別入金明細.rpt"
        PictureBox17.Text = ReportsFilePath & "\出納帳\月別ページ科目別入金明細.rpt"

        PictureBox18.Text = ReportsFilePath & "\出納帳\出納帳横.rpt"
        PictureBox19.Text = ReportsFilePath & "\出納帳\日計表縦.rpt"
        PictureBox20.Text = ReportsFilePath & "\出納帳\【収入】小科目別明細書.rpt"

        ' Empty paths leave slots 21 to 24 with no report, the same state as the blanked slots in
        ' SetHagaki.
        PictureBox21.Text = ""
        PictureBox22.Text = ""
        PictureBox23.Text = ""
        PictureBox24.Text = ""


        ' Every caption here starts with A4, a prefix that appears only in the labels and not in
        ' the report file names.
        Label1.Text = "A4現金出納帳"
        Label2.Text = "A4預金出納帳"
        Label3.Text = "A4総勘定元帳"
        Label4.Text = "A4総勘定補助元帳"
        Label5.Text = "A4現金出納帳2"
        Label6.Text = "A4月別ページ現金出納帳"
        Label7.Text = "A4月別ページ預金出納帳"
        Label8.Text = "A4月別ページ総勘定元帳"
        Label9.Text = "A4月別ページ総勘定補助元帳"
        Label10.Text = "A4月別ページ現金出納帳2"
        Label11.Text = "A4改ページなし現金出納帳"
        Label12.Text = "A4改ページなし預金出納帳"
        Label13.Text = "A4改ページなし総勘定元帳"
        Label14.Text = "A4改ページなし総勘定補助元帳"
        Label15.Text = "A4改ページなし現金出納帳2"

        Label16.Text = "A4改ページなし科目別入金明細"
        Label17.Text = "A4月別ページ科目別入金明細"

        Label18.Text = "A4出納帳横"
        Label19.Text = "A4日計表縦"
        Label20.Text = "A4【収入】小科目別明細書横"

        ' Clearing these captions completes the blanking of slots 21 to 24 that began with their
        ' images and borders.
        Label21.Text = ""
        Label22.Text = ""
        Label23.Text = ""
        Label24.Text = ""
        ' GroupBox2 is hidden for this family as well.
        GroupBox2.Visible = False

    End Sub

End Class
