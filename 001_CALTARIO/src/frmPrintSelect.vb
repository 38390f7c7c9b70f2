' Holds four setup routines for a print-selection form that fill a grid of 24 thumbnail slots,
' each slot being a picture box paired with the label of the same number. Every routine first sets
' the shared PrintfromFG mode and the GroupBox1 caption. It then loads each thumbnail from a
' subfolder of ImagesFilePath and stores the matching report file path under ReportsFilePath in
' that picture box's Text property. Last, it writes the label captions, so the image, report path
' and caption of a slot always come from the same number. The three list routines blank any slots
' they do not use and hide GroupBox2, while the sticker routine fills all 24 slots and leaves
' GroupBox2 alone.
Option Strict Off
Option Explicit On

Imports VBReport
Imports VBReport.XlsReportCtrl
Imports VBReport.XlsCrt
Imports VBReport.XlsPDF
Imports VBReport.XlsxCrt
Imports VBReport.XlsxPDF
Imports VBReport.XlsxReportCtrl

Partial Public Class frmPrintSelect
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches the grid to the label-sheet layouts and fills all 24 slots, so it needs no blanking
    ''' step. It never sets BorderStyle or GroupBox2.Visible, so if a list routine ran earlier on
    ''' the same form instance, those keep whatever state that routine left.
    ''' </summary>
    Private Sub SetTac()

        ' Sets the mode flag to "Tac" for sticker sheets, while all three list routines set
        ' "Ichiran", so this value is what tells the two families apart after setup.
        PrintfromFG = "Tac"

        GroupBox1.Text = "タックシール"
        ' Image.FromFile throws if the file is missing or is not a readable image, so one absent
        ' thumbnail stops the rest of this routine. In that case the later slots, report paths and
        ' labels are never assigned. The loaded file stays open for as long as the Image object
        ' lives.
        PictureBox1.Image = Image.FromFile(ImagesFilePath & "\宛名書\RZ12.gif")
        PictureBox2.Image = Image.FromFile(ImagesFilePath & "\宛名書\RZ12.gif")
        ' From slot 1 to slot 18, each odd slot and the next even slot share one thumbnail. The
        ' two differ only in report path and caption, for example slots 3 and 4 both show
        ' WGB984[18].gif.
        PictureBox3.Image = Image.FromFile(ImagesFilePath & "\宛名書\WGB984[18].gif")
        PictureBox4.Image = Image.FromFile(ImagesFilePath & "\宛名書\WGB984[18].gif")
        PictureBox5.Image = Image.FromFile(ImagesFilePath & "\宛名書\RZ12.gif")
        PictureBox6.Image = Image.FromFile(ImagesFilePath & "\宛名書\RZ12.gif")
        PictureBox7.Image = Image.FromFile(ImagesFilePath & "\宛名書\kokuyoLBP-7163.gif")
        PictureBox8.Image = Image.FromFile(ImagesFilePath & "\宛名書\kokuyoLBP-7163.gif")
        PictureBox9.Image = Image.FromFile(ImagesFilePath & "\宛名書\エーワン28262.gif")
        PictureBox10.Image = Image.FromFile(ImagesFilePath & "\宛名書\エーワン28262.gif")
        PictureBox11.Image = Image.FromFile(ImagesFilePath & "\宛名書\エーワン31334.gif")
        PictureBox12.Image = Image.FromFile(ImagesFilePath & "\宛名書\エーワン31334.gif")
        PictureBox13.Image = Image.FromFile(ImagesFilePath & "\宛名書\エーワン28916.gif")
        PictureBox14.Image = Image.FromFile(ImagesFilePath & "\宛名書\エーワン28916.gif")
        PictureBox15.Image = Image.FromFile(ImagesFilePath & "\宛名書\maxellJ8361-20.gif")
        PictureBox16.Image = Image.FromFile(ImagesFilePath & "\宛名書\maxellJ8361-20.gif")
        PictureBox17.Image = Image.FromFile(ImagesFilePath & "\宛名書\エーワン28315.gif")
        PictureBox18.Image = Image.FromFile(ImagesFilePath & "\宛名書\エーワン28315.gif")
        ' Slot 19 breaks the pairing because it has a single layout with no "-t" twin. The pairs
        ' then resume at 20–21 and 22–23, and slot 24 stands alone again, so the odd/even rule
        ' does not hold past slot 18.
        PictureBox19.Image = Image.FromFile(ImagesFilePath & "\宛名書\A4窓明封筒用宛名.gif")
        PictureBox20.Image = Image.FromFile(ImagesFilePath & "\宛名書\エーワン28370.gif")
        PictureBox21.Image = Image.FromFile(ImagesFilePath & "\宛名書\エーワン28370.gif")
        PictureBox22.Image = Image.FromFile(ImagesFilePath & "\宛名書\エーワン28182.gif")
        PictureBox23.Image = Image.FromFile(ImagesFilePath & "\宛名書\エーワン28182.gif")
        ' This is the only thumbnail here with a .jpg extension. Image.FromFile detects the format
        ' from the file content, so the mixed extensions need no special handling.
        PictureBox24.Image = Image.FromFile(ImagesFilePath & "\宛名書\averymaxellL7160-21.jpg")

        ' A PictureBox never draws its Text, so the property is used here only to store the full
        ' report file path for the slot. The path is ReportsFilePath plus a fixed subfolder and
        ' file name, with no check that the file exists.
        PictureBox1.Text = ReportsFilePath & "\宛名\b2tac.rpt"
        ' Within each pair, the report name with the "-t" suffix goes with the caption ending 縦書
        ' and the plain name with 横書. For example, slot 1 gets b2tac.rpt and slot 2 gets
        ' b2tac-t.rpt.
        PictureBox2.Text = ReportsFilePath & "\宛名\b2tac-t.rpt"
        PictureBox3.Text = ReportsFilePath & "\宛名\WGB984.rpt"
        PictureBox4.Text = ReportsFilePath & "\宛名\WGB984-t.rpt"
        PictureBox5.Text = ReportsFilePath & "\宛名\OD-45404.rpt"
        PictureBox6.Text = ReportsFilePath & "\宛名\OD-45404-t.rpt"
        PictureBox7.Text = ReportsFilePath & "\宛名\kokuyoLBP-7163.rpt"
        PictureBox8.Text = ReportsFilePath & "\宛名\kokuyoLBP-7163-t.rpt"
        PictureBox9.Text = ReportsFilePath & "\宛名\エーワン28262.rpt"
        PictureBox10.Text = ReportsFilePath & "\宛名\エーワン28262-t.rpt"
        PictureBox11.Text = ReportsFilePath & "\宛名\エーワン31334.rpt"
        PictureBox12.Text = ReportsFilePath & "\宛名\エーワン31334-t.rpt"
        PictureBox13.Text = ReportsFilePath & "\宛名\エーワン28916.rpt"
        PictureBox14.Text = ReportsFilePath & "\宛名\エーワン28916-t.rpt"
        PictureBox15.Text = ReportsFilePath & "\宛名\maxellJ8361-20.rpt"
        PictureBox16.Text = ReportsFilePath & "\宛名\maxellJ8361-20-t.rpt"
        PictureBox17.Text = ReportsFilePath & "\宛名\エーワン28315.rpt"
        PictureBox18.Text = ReportsFilePath & "\宛名\エーワン28315-t.rpt"
        PictureBox19.Text = ReportsFilePath & "\宛名\A4窓明封筒用宛名.rpt"
        PictureBox20.Text = ReportsFilePath & "\宛名\エーワン28370.rpt"
        PictureBox21.Text = ReportsFilePath & "\宛名\エーワン28370-t.rpt"
        PictureBox22.Text = ReportsFilePath & "\宛名\エーワン28182.rpt"
        PictureBox23.Text = ReportsFilePath & "\宛名\エーワン28182-t.rpt"
        PictureBox24.Text = ReportsFilePath & "\宛名\averymaxellL7160-21.rpt"


        ' Captions must stay in step with the report paths above by slot number, because a caption
        ' edited without its matching Text line would show one layout and hold another's path.
        Label1.Text = "リゾーム[12面]横書"
        Label2.Text = "リゾーム[12面]縦書"
        Label3.Text = "ヒサゴWGB984[18面]横書"
        Label4.Text = "ヒサゴWGB984[18面]縦書"
        Label5.Text = "OD-45404[12面]横書"
        Label6.Text = "OD-45404[12面]縦書"
        Label7.Text = "コクヨLBP-7163N-14面横書"
        Label8.Text = "コクヨLBP-7163N-14面縦書"
        Label9.Text = "エーワン28262-20面横書"
        Label10.Text = "エーワン28262-20面縦書"
        Label11.Text = "エーワン31334-12面横書"
        Label12.Text = "エーワン31334-12面縦書"
        Label13.Text = "エーワン28183/28916-12面横書"
        Label14.Text = "エーワン28183/28916-12面縦書"
        Label15.Text = "maxellJ8361-20-18面横書"
        Label16.Text = "maxellJ8361-20-18面縦書"
        Label17.Text = "エーワン28315,28316-21面横書"
        Label18.Text = "エーワン28315,28316-21面縦書"
        Label19.Text = "A4窓明封筒用宛名"
        Label20.Text = "エーワン28370-18面横書"
        Label21.Text = "エーワン28370-18面縦書"
        Label22.Text = "エーワン28182-14面横書"
        Label23.Text = "エーワン28182-14面縦書"
        Label24.Text = "averymaxellL7160-21面横書"

    End Sub

    ''' <summary>
    ''' Switches the grid to the past-register lists. Slots 1–19 are filled and slots 20–24 are
    ''' cleared, because the sticker layout may have filled all 24 earlier.
    ''' </summary>
    Private Sub SetIchiranOld()

        ' Setting the caption before the mode flag has no effect on the result, since neither
        ' assignment reads the other.
        GroupBox1.Text = "過去帳一覧表"
        PrintfromFG = "Ichiran"

        PictureBox1.Image = Image.FromFile(ImagesFilePath & "\一覧表\過去.gif")
        PictureBox2.Image = Image.FromFile(ImagesFilePath & "\一覧表\縦書過去帳.gif")
        PictureBox3.Image = Image.FromFile(ImagesFilePath & "\一覧表\過去2.gif")
        PictureBox4.Image = Image.FromFile(ImagesFilePath & "\一覧表\地区別過去.gif")
        PictureBox5.Image = Image.FromFile(ImagesFilePath & "\一覧表\日別過去帳.gif")
        PictureBox6.Image = Image.FromFile(ImagesFilePath & "\一覧表\過去帳罫線影付A4表題付.gif")
        ' Slot 7 reuses slot 6's thumbnail but points to a different report (年度付 rather than 表題付).
        ' Which report a slot opens is set by its Text line, not by the image file name.
        PictureBox7.Image = Image.FromFile(ImagesFilePath & "\一覧表\過去帳罫線影付A4表題付.gif")
        PictureBox8.Image = Image.FromFile(ImagesFilePath & "\一覧表\鳴門.gif")
        PictureBox9.Image = Image.FromFile(ImagesFilePath & "\一覧表\地区別過去.gif")
        PictureBox10.Image = Image.FromFile(ImagesFilePath & "\一覧表\地区別過去yoko.gif")
        PictureBox11.Image = Image.FromFile(ImagesFilePath & "\一覧表\過去帳罫線影付A4表題付.gif")
        PictureBox12.Image = Image.FromFile(ImagesFilePath & "\一覧表\過去帳罫線影付A4年度付3.gif")
        PictureBox13.Image = Image.FromFile(ImagesFilePath & "\一覧表\祥月命日罫線影付A4.gif")
        PictureBox14.Image = Image.FromFile(ImagesFilePath & "\一覧表\月年順日別過去帳罫線影付A4.gif")
        PictureBox15.Image = Image.FromFile(ImagesFilePath & "\一覧表\月忌過去帳住所付き.gif")
        PictureBox16.Image = Image.FromFile(ImagesFilePath & "\一覧表\祥月命日過去帳住所付き.gif")
        PictureBox17.Image = Image.FromFile(ImagesFilePath & "\一覧表\過去帳アイウエオ順.gif")
        PictureBox18.Image = Image.FromFile(ImagesFilePath & "\一覧表\過去帳アイウエオ順2.gif")
        PictureBox19.Image = Image.FromFile(ImagesFilePath & "\一覧表\縦書過去帳住所世帯主.gif")
        ' Assigning Nothing clears any thumbnail left from a previous setup call, so a slot
        ' cleared here shows no picture.
        PictureBox20.Image = Nothing
        PictureBox21.Image = Nothing
        PictureBox22.Image = Nothing
        PictureBox23.Image = Nothing
        PictureBox24.Image = Nothing

        ' Removing the border stops an unused slot from showing as an empty framed box. Nothing in
        ' this file sets the border back, including SetTac.
        PictureBox20.BorderStyle = BorderStyle.None
        PictureBox21.BorderStyle = BorderStyle.None
        PictureBox22.BorderStyle = BorderStyle.None
        PictureBox23.BorderStyle = BorderStyle.None
        PictureBox24.BorderStyle = BorderStyle.None

        PictureBox1.Text = ReportsFilePath & "\一覧表\過去.rpt"
        PictureBox2.Text = ReportsFilePath & "\一覧表\縦書過去帳.rpt"
        PictureBox3.Text = ReportsFilePath & "\一覧表\過去2.rpt"
        PictureBox4.Text = ReportsFilePath & "\一覧表\地区別過去帳.rpt"
        PictureBox5.Text = ReportsFilePath & "\一覧表\日別過去帳.rpt"
        PictureBox6.Text = ReportsFilePath & "\一覧表\過去帳罫線影付A4表題付.rpt"
        PictureBox7.Text = ReportsFilePath & "\一覧表\過去帳罫線影付A4年度付.rpt"
        PictureBox8.Text = ReportsFilePath & "\一覧表\鳴門結衆過去帳用紙B4.rpt"
        PictureBox9.Text = ReportsFilePath & "\一覧表\地区別過去帳2.rpt"
        PictureBox10.Text = ReportsFilePath & "\一覧表\地区別過去帳A4ヨコ住所付き.rpt"
        PictureBox11.Text = ReportsFilePath & "\一覧表\過去帳罫線影付A4年度付2.rpt"
        PictureBox12.Text = ReportsFilePath & "\一覧表\過去帳罫線影付A4年度付3.rpt"
        PictureBox13.Text = ReportsFilePath & "\一覧表\祥月命日罫線影付A4.rpt"
        PictureBox14.Text = ReportsFilePath & "\一覧表\月年順日別過去帳罫線影付A4.rpt"
        PictureBox15.Text = ReportsFilePath & "\一覧表\月忌過去帳住所付き.rpt"
        PictureBox16.Text = ReportsFilePath & "\一覧表\祥月命日過去帳住所付き.rpt"
        PictureBox17.Text = ReportsFilePath & "\一覧表\過去帳アイウエオ順.rpt"
        PictureBox18.Text = ReportsFilePath & "\一覧表\過去帳アイウエオ順2.rpt"
        PictureBox19.Text = ReportsFilePath & "\一覧表\縦書過去帳住所世帯主.rpt"
        ' An empty path, together with the empty caption and the missing image below, marks the
        ' slot as unused. Any stale report path from an earlier mode is overwritten rather than
        ' left behind.
        PictureBox20.Text = ""
        PictureBox21.Text = ""
        PictureBox22.Text = ""
        PictureBox23.Text = ""
        PictureBox24.Text = ""

        Label1.Text = "過去帳"
        Label2.Text = "縦書過去帳"
        Label3.Text = "過去帳2"
        Label4.Text = "地区別過去帳"
        Label5.Text = "日別過去帳"
        Label6.Text = "A4過去帳罫線影付表題付"
        Label7.Text = "年度別過去帳枠付10列1"
        Label8.Text = "B4鳴門結衆過去帳用紙"
        Label9.Text = "地区別過去帳2"
        Label10.Text = "地区別過去帳A4横住所付"
        Label11.Text = "年度別過去帳枠付10列2"
        Label12.Text = "年度別過去帳枠付10列3"
        Label13.Text = "A4祥月命日罫線影付"
        Label14.Text = "A4月年順日別過去帳罫線影付"
        Label15.Text = "A4月忌過去帳住所付き"
        Label16.Text = "A4祥月命日過去帳住所付き"
        Label17.Text = "A4過去帳アイウエオ順"
        Label18.Text = "A4過去帳アイウエオ順2"
        Label19.Text = "A4縦書過去帳住所世帯主"
        Label20.Text = ""
        Label21.Text = ""
        Label22.Text = ""
        Label23.Text = ""
        Label24.Text = ""

        ' GroupBox2 is hidden in all three list modes, and only SetTac leaves its visibility as it
        ' was.
        GroupBox2.Visible = False

    End Sub

    ''' <summary>
    ''' Switches the grid to the household-head lists. Slots 1–17 are filled and slots 18–24 are
    ''' cleared, following the same blanking pattern as the past-register routine.
    ''' </summary>
    Private Sub SetIchiranBeliever()

        PrintfromFG = "Ichiran"

        ' The "CultType" entry is read once and turned into text, and it is used only to build
        ' captions below. The image and report file names stay fixed whatever this value is.
        Dim CultTypeName As String = InitialValues.IniBeliever_InitialValues("CultType").ToString

        GroupBox1.Text = "世帯主一覧表"
        PictureBox1.Image = Image.FromFile(ImagesFilePath & "\一覧表\護持名簿.gif")
        PictureBox2.Image = Image.FromFile(ImagesFilePath & "\一覧表\檀家名簿縦.gif")
        PictureBox3.Image = Image.FromFile(ImagesFilePath & "\一覧表\檀家名簿横.gif")
        PictureBox4.Image = Image.FromFile(ImagesFilePath & "\一覧表\地区別檀家名簿.gif")
        ' Slot 5 reuses the 護持名簿 thumbnail but is paired with 墓地名簿.rpt. Slots 10, 11 and 17 also
        ' share images with other slots while opening their own reports.
        PictureBox5.Image = Image.FromFile(ImagesFilePath & "\一覧表\護持名簿.gif")
        PictureBox6.Image = Image.FromFile(ImagesFilePath & "\一覧表\棚経表住所付.gif")
        PictureBox7.Image = Image.FromFile(ImagesFilePath & "\一覧表\地区別棚経表住所付.gif")
        PictureBox8.Image = Image.FromFile(ImagesFilePath & "\一覧表\檀家名簿縦墓地付.gif")
        PictureBox9.Image = Image.FromFile(ImagesFilePath & "\一覧表\奉納名簿縦.gif")
        PictureBox10.Image = Image.FromFile(ImagesFilePath & "\一覧表\護持名簿.gif")
        PictureBox11.Image = Image.FromFile(ImagesFilePath & "\一覧表\檀家名簿縦.gif")
        PictureBox12.Image = Image.FromFile(ImagesFilePath & "\一覧表\檀家名簿横2.gif")
        PictureBox13.Image = Image.FromFile(ImagesFilePath & "\一覧表\棚経名簿横.gif")
        PictureBox14.Image = Image.FromFile(ImagesFilePath & "\一覧表\護持会会員名簿縦.gif")
        PictureBox15.Image = Image.FromFile(ImagesFilePath & "\一覧表\回覧名簿案内A4縦.gif")
        PictureBox16.Image = Image.FromFile(ImagesFilePath & "\一覧表\護持会会員名簿縦.gif")
        PictureBox17.Image = Image.FromFile(ImagesFilePath & "\一覧表\檀家名簿縦.gif")
        PictureBox18.Image = Nothing
        PictureBox19.Image = Nothing
        PictureBox20.Image = Nothing
        PictureBox21.Image = Nothing
        PictureBox22.Image = Nothing
        PictureBox23.Image = Nothing
        PictureBox24.Image = Nothing

        PictureBox18.BorderStyle = BorderStyle.None
        PictureBox19.BorderStyle = BorderStyle.None
        PictureBox20.BorderStyle = BorderStyle.None
        PictureBox21.BorderStyle = BorderStyle.None
        PictureBox22.BorderStyle = BorderStyle.None
        PictureBox23.BorderStyle = BorderStyle.None
        PictureBox24.BorderStyle = BorderStyle.None

        PictureBox1.Text = ReportsFilePath & "\一覧表\護持名簿.rpt"
        PictureBox2.Text = ReportsFilePath & "\一覧表\檀家名簿縦.rpt"
        PictureBox3.Text = ReportsFilePath & "\一覧表\檀家名簿横.rpt"
        PictureBox4.Text = ReportsFilePath & "\一覧表\地区別檀家名簿.rpt"
        PictureBox5.Text = ReportsFilePath & "\一覧表\墓地名簿.rpt"
        PictureBox6.Text = ReportsFilePath & "\一覧表\棚経表住所付.rpt"
        PictureBox7.Text = ReportsFilePath & "\一覧表\地区別棚経表住所付.rpt"
        PictureBox8.Text = ReportsFilePath & "\一覧表\檀家名簿縦墓地名付.rpt"
        PictureBox9.Text = ReportsFilePath & "\一覧表\奉納名簿縦.rpt"
        PictureBox10.Text = ReportsFilePath & "\一覧表\護持会費チェック表.rpt"
        PictureBox11.Text = ReportsFilePath & "\一覧表\檀家名簿縦墓地番号付.rpt"
        PictureBox12.Text = ReportsFilePath & "\一覧表\檀家名簿横2.rpt"
        PictureBox13.Text = ReportsFilePath & "\一覧表\棚経名簿横.rpt"
        PictureBox14.Text = ReportsFilePath & "\一覧表\護持会会員名簿縦.rpt"
        PictureBox15.Text = ReportsFilePath & "\一覧表\回覧名簿案内A4縦.rpt"
        PictureBox16.Text = ReportsFilePath & "\一覧表\護持会会員名簿縦2.rpt"
        PictureBox17.Text = ReportsFilePath & "\一覧表\檀家名簿縦2.rpt"
        PictureBox18.Text = ""
        PictureBox19.Text = ""
        PictureBox20.Text = ""
        PictureBox21.Text = ""
        PictureBox22.Text = ""
        PictureBox23.Text = ""
        PictureBox24.Text = ""

        Label1.Text = "護持名簿"
        ' Captions prefix or embed the CultType text, so if that value is "X" the caption here
        ' becomes "X名簿縦". The report opened is still the fixed 檀家名簿縦.rpt set for slot 2 above.
        Label2.Text = CultTypeName & "名簿縦"
        Label3.Text = CultTypeName & "名簿横"
        Label4.Text = "地区別" & CultTypeName & "名簿"
        Label5.Text = "墓地名簿"
        Label6.Text = "棚経表住所付"
        Label7.Text = "地区別棚経表住所付"
        Label8.Text = CultTypeName & "名簿縦墓地名付"
        Label9.Text = "奉納名簿縦"
        Label10.Text = "護持会費チェック表"
        Label11.Text = CultTypeName & "名簿縦墓地番号付"
        Label12.Text = CultTypeName & "名簿横2"
        Label13.Text = "棚経名簿横"
        Label14.Text = "護持会会員名簿縦"
        Label15.Text = "回覧名簿案内A4縦"
        Label16.Text = "護持会会員名簿縦2"
        Label17.Text = CultTypeName & "名簿縦2"
        Label18.Text = ""
        Label19.Text = ""
        Label20.Text = ""
        Label21.Text = ""
        Label22.Text = ""
        Label23.Text = ""
        Label24.Text = ""

        ' The list modes keep GroupBox2 hidden here as well.
        GroupBox2.Visible = False

    End Sub

    ''' <summary>
    ''' Switches the grid to the current-register family lists, which fill only slots 1–5. The
    ''' remaining 19 slots are blanked in images, borders, paths and captions.
    ''' </summary>
    Private Sub SetIchiranGenzai()

        PrintfromFG = "Ichiran"

        GroupBox1.Text = "現在帳一覧表"
        PictureBox1.Image = Image.FromFile(ImagesFilePath & "\一覧表\家族名簿縦.gif")
        PictureBox2.Image = Image.FromFile(ImagesFilePath & "\一覧表\家族名簿横.gif")
        PictureBox3.Image = Image.FromFile(ImagesFilePath & "\一覧表\地区別家族名簿.gif")
        ' Slots 4 and 5 reuse the thumbnails of slots 1 and 2, while their reports are the "2"
        ' variants set in slots 4 and 5 of the path block.
        PictureBox4.Image = Image.FromFile(ImagesFilePath & "\一覧表\家族名簿縦.gif")
        PictureBox5.Image = Image.FromFile(ImagesFilePath & "\一覧表\家族名簿横.gif")
        ' Clearing every slot from 6 to 24 is needed because SetTac fills all 24 slots. Otherwise
        ' its thumbnails would still show after switching to this mode.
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

        ' Only these five paths are non-empty in this mode, and slots 6–24 are set to "" below.
        PictureBox1.Text = ReportsFilePath & "\一覧表\家族名簿縦.rpt"
        PictureBox2.Text = ReportsFilePath & "\一覧表\家族名簿横.rpt"
        PictureBox3.Text = ReportsFilePath & "\一覧表\地区別家族名簿.rpt"
        PictureBox4.Text = ReportsFilePath & "\一覧表\家族名簿縦2.rpt"
        PictureBox5.Text = ReportsFilePath & "\一覧表\家族名簿横2.rpt"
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

        Label1.Text = "家族名簿縦"
        Label2.Text = "家族名簿横"
        Label3.Text = "地区別家族名簿"
        Label4.Text = "家族名簿縦2"
        Label5.Text = "家族名簿横2"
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

        ' GroupBox2 is hidden in this mode too, matching the other list routines.
        GroupBox2.Visible = False

    End Sub

End Class
