' Sets up the old-record edit form's appearance and its indexed control groups, and reads the
' highest ID in the Old table. FormInit_EnvironmentalSetting shows or hides the anniversary check
' boxes by AppSoftID, then sets button and label captions from the IniBeliever_InitialValues,
' IniNow_InitialValues and IniOld_InitialValues lookups. FormInit_IndexSetting creates the
' form-level control arrays and fills them, so the arrays exist only after it runs. Each group of
' Chuuin arrays uses one shared slot order, so index i names the same row everywhere.
' FormInitMaxID passes a fixed SQL query to FormInitRMaxID and returns the result as text.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports System.Transactions
Imports Microsoft.VisualBasic.Compatibility
Imports GrapeCity.Win.Input
Imports System.Linq
Imports VB = Microsoft.VisualBasic
Imports CALTARIO.MultipleCode

Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Both branches set the same Label8 and 26 chkNenki check boxes, each to a fixed value. The
    ''' result therefore never depends on their designer defaults. The captions below are set the
    ''' same way for every AppSoftID.
    ''' </summary>
    Private Sub FormInit_EnvironmentalSetting()
        ' Only the exact value "K" hides the group; the match is case-sensitive under the default
        ' Option Compare Binary.
        Select Case AppSoftID
            Case "K"
                Me.Label8.Visible = False
                Me.chkNenki1.Visible = False
                Me.chkNenki100.Visible = False
                Me.chkNenki13.Visible = False
                Me.chkNenki17.Visible = False
                Me.chkNenki21.Visible = False
                Me.chkNenki23.Visible = False
                Me.chkNenki25.Visible = False
                Me.chkNenki27.Visible = False
                Me.chkNenki3.Visible = False
                Me.chkNenki31.Visible = False
                Me.chkNenki33.Visible = False
                Me.chkNenki37.Visible = False
                Me.chkNenki40.Visible = False
                Me.chkNenki43.Visible = False
                Me.chkNenki47.Visible = False
                Me.chkNenki49.Visible = False
                Me.chkNenki50.Visible = False
                Me.chkNenki60.Visible = False
                Me.chkNenki61.Visible = False
                Me.chkNenki66.Visible = False
                Me.chkNenki7.Visible = False
                Me.chkNenki70.Visible = False
                Me.chkNenki75.Visible = False
                Me.chkNenki80.Visible = False
                Me.chkNenki90.Visible = False
                Me.chkNenki55.Visible = False

            ' Every other AppSoftID, including an empty one, shows the whole group again.
            Case Else
                Me.Label8.Visible = True
                Me.chkNenki1.Visible = True
                Me.chkNenki100.Visible = True
                Me.chkNenki13.Visible = True
                Me.chkNenki17.Visible = True
                Me.chkNenki21.Visible = True
                Me.chkNenki23.Visible = True
                Me.chkNenki25.Visible = True
                Me.chkNenki27.Visible = True
                Me.chkNenki3.Visible = True
                Me.chkNenki31.Visible = True
                Me.chkNenki33.Visible = True
                Me.chkNenki37.Visible = True
                Me.chkNenki40.Visible = True
                Me.chkNenki43.Visible = True
                Me.chkNenki47.Visible = True
                Me.chkNenki49.Visible = True
                Me.chkNenki50.Visible = True
                Me.chkNenki60.Visible = True
                Me.chkNenki61.Visible = True
                Me.chkNenki66.Visible = True
                Me.chkNenki7.Visible = True
                Me.chkNenki70.Visible = True
                Me.chkNenki75.Visible = True
                Me.chkNenki80.Visible = True
                Me.chkNenki90.Visible = True
                Me.chkNenki55.Visible = True
        End Select
        '名称の置換、OLDの祥月命日名変更
        Me.btnSelectHuman.Text = IniBeliever_InitialValues("CultType").ToString & "選択"
        Me.Label43.Text = IniBeliever_InitialValues("CultType").ToString & "名"
        Me.lblHoumyou.Text = IniNow_InitialValues("SeizenKaimyou").ToString
        Me.Label25.Text = IniOld_InitialValues("MeinichiName").ToString
        Me.btnDelMeinichi.Text = IniOld_InitialValues("MeinichiName").ToString & "削除"
        Me.btnSelectYear.Text = IniOld_InitialValues("MeinichiName").ToString & "入力キー"
        ' The same MeinichiName value is used four times: as a plain label, with "削除" after it,
        ' with "入力キー" after it, and here with "祥月" before it.
        Me.lblShoutuki.Text = "祥月" & IniOld_InitialValues("MeinichiName").ToString
        Me.lblBochi.Text = IniOld_InitialValues("KakoBochi").ToString
        Me.lblNoukotu.Text = IniOld_InitialValues("KakoNoukotu").ToString
        Me.lblEidai.Text = IniOld_InitialValues("KakoEidai").ToString
        Me.lblKakoSuu1.Text = IniOld_InitialValues("KakoSuu1").ToString
        Me.lblKakoSuu2.Text = IniOld_InitialValues("KakoSuu2").ToString
        Me.lblKakoSuu3.Text = IniOld_InitialValues("KakoSuu3").ToString
        Me.lblKakoMoji1.Text = IniOld_InitialValues("KakoMoji1").ToString
        Me.lblKakoMoji2.Text = IniOld_InitialValues("KakoMoji2").ToString
        Me.lblKakoMoji3.Text = IniOld_InitialValues("KakoMoji3").ToString
        Me.ckKakoKubun1.Text = IniOld_InitialValues("KakoKubun1").ToString
        Me.ckKakoKubun2.Text = IniOld_InitialValues("KakoKubun2").ToString
        Me.ckKakoKubun3.Text = IniOld_InitialValues("KakoKubun3").ToString
        Me.lblNoukotuDate.Text = IniOld_InitialValues("NoukotuDate").ToString
        Me.ckKakoKubun4.Text = IniOld_InitialValues("KakoKubun4").ToString
        Me.btnPrintChuuin1.Text = IniOld_InitialValues("PrintButtonName1").ToString
        Me.btnPrintChuuin2.Text = IniOld_InitialValues("PrintButtonName2").ToString
        ' ChiefMourner supplies both the reflect-to-relationship button caption (with a suffix)
        ' and the bare Label27 text.
        Me.btnRelationshipReflects2.Text = IniOld_InitialValues("ChiefMourner").ToString & "名より続柄へ反映"
        Me.Label27.Text = IniOld_InitialValues("ChiefMourner").ToString
        Me.lblBuddhistNameReceiptDate.Text = IniOld_InitialValues("BuddhistNameReceiptDate").ToString
        ' Boolean.Parse accepts only "True" or "False", ignoring case and surrounding spaces. Any
        ' other stored text throws FormatException and stops this setup, so the
        ' BronzeStatuePrinting entry must hold one of those two words.
        Panel_BronzeStatue.Visible = Boolean.Parse(IniOld_InitialValues("BronzeStatuePrinting").ToString)

    End Sub

    ''' <summary>
    ''' This must run before any code indexes lblChuuinName, txtUseDay, txtUseWeek, ckScheduleKB,
    ''' lblChuuinYear, boolUseChuuin, txtScheduleDay, lblNenkiYear or txtNenkiYear. Until then those
    ''' arrays are not created.
    ''' </summary>
    Private Sub FormInit_IndexSetting()
        '検索番号と記録

        ' The control arrays are made here, before they are filled: ten Chuuin rows and 27
        ' anniversary rows.
        lblChuuinName = New Label(9) {}
        ' In Visual Basic the bound given is the upper index, so (9) gives slots 0 to 9 and (26)
        ' gives slots 0 to 26.
        txtUseDay = New System.Windows.Forms.TextBox(9) {}
        txtUseWeek = New System.Windows.Forms.TextBox(9) {}
        ckScheduleKB = New System.Windows.Forms.CheckBox(9) {}
        lblChuuinYear = New System.Windows.Forms.Label(9) {}
        boolUseChuuin = New Boolean(9) {}
        txtScheduleDay = New System.Windows.Forms.TextBox(9) {}
        lblNenkiYear = New Label(26) {}
        txtNenkiYear = New TextBox(26) {}
        ' Slots 0 to 3 hold controls numbered 1 to 4. Slots 4 to 7 hold 6, 7, 8 and 10, slot 8
        ' holds 9, and slot 9 holds 5. The text box, label and Boolean arrays below follow this
        ' same mapping, so code that walks index i reads one row across all of them.
        lblChuuinName(0) = lblDayName1
        lblChuuinName(1) = lblDayName2
        lblChuuinName(2) = lblDayName3
        lblChuuinName(3) = lblDayName4
        lblChuuinName(4) = lblDayName6
        lblChuuinName(5) = lblDayName7
        lblChuuinName(6) = lblDayName8
        lblChuuinName(7) = lblDayName10
        lblChuuinName(8) = lblDayName9
        lblChuuinName(9) = lblDayName5

        txtUseDay(0) = txtDay1
        txtUseDay(1) = txtDay2
        txtUseDay(2) = txtDay3
        txtUseDay(3) = txtDay4
        txtUseDay(4) = txtDay6
        txtUseDay(5) = txtDay7
        txtUseDay(6) = txtDay8
        txtUseDay(7) = txtDay10
        txtUseDay(8) = txtDay9
        txtUseDay(9) = txtDay5

        txtUseWeek(0) = txtWeek1
        txtUseWeek(1) = txtWeek2
        txtUseWeek(2) = txtWeek3
        txtUseWeek(3) = txtWeek4
        txtUseWeek(4) = txtWeek6
        txtUseWeek(5) = txtWeek7
        txtUseWeek(6) = txtWeek8
        txtUseWeek(7) = txtWeek10
        txtUseWeek(8) = txtWeek9
        txtUseWeek(9) = txtWeek5
        ' The check boxes follow the same slot order, except that slot 7 holds CB11 where the
        ' other arrays hold control 10.
        ckScheduleKB(0) = CB1
        ckScheduleKB(1) = CB2
        ckScheduleKB(2) = CB3
        ckScheduleKB(3) = CB4
        ckScheduleKB(4) = CB6
        ckScheduleKB(5) = CB7
        ckScheduleKB(6) = CB8
        ckScheduleKB(7) = CB11
        ckScheduleKB(8) = CB9
        ckScheduleKB(9) = CB5

        lblChuuinYear(0) = lblChuuinYear1
        lblChuuinYear(1) = lblChuuinYear2
        lblChuuinYear(2) = lblChuuinYear3
        lblChuuinYear(3) = lblChuuinYear4
        lblChuuinYear(4) = lblChuuinYear6
        lblChuuinYear(5) = lblChuuinYear7
        lblChuuinYear(6) = lblChuuinYear8
        lblChuuinYear(7) = lblChuuinYear10
        lblChuuinYear(8) = lblChuuinYear9
        lblChuuinYear(9) = lblChuuinYear5

        ' The keys are read in slot order: Day7 through Day87 for slots 0 to 7, Day100 for slot 8
        ' and HG for slot 9. So the Day100 flag pairs with the controls numbered 9, and the HG
        ' flag with those numbered 5. Each entry must parse as True or False, or Boolean.Parse
        ' throws.
        boolUseChuuin(0) = Boolean.Parse(IniChuuin_InitialValues("Day7boolean").ToString)
        boolUseChuuin(1) = Boolean.Parse(IniChuuin_InitialValues("Day27boolean").ToString)
        boolUseChuuin(2) = Boolean.Parse(IniChuuin_InitialValues("Day37boolean").ToString)
        boolUseChuuin(3) = Boolean.Parse(IniChuuin_InitialValues("Day47boolean").ToString)
        boolUseChuuin(4) = Boolean.Parse(IniChuuin_InitialValues("Day57boolean").ToString)
        boolUseChuuin(5) = Boolean.Parse(IniChuuin_InitialValues("Day67boolean").ToString)
        boolUseChuuin(6) = Boolean.Parse(IniChuuin_InitialValues("Day77boolean").ToString)
        boolUseChuuin(7) = Boolean.Parse(IniChuuin_InitialValues("Day87boolean").ToString)
        boolUseChuuin(8) = Boolean.Parse(IniChuuin_InitialValues("Day100boolean").ToString)
        boolUseChuuin(9) = Boolean.Parse(IniChuuin_InitialValues("HGboolean").ToString)

        ' The second day column uses the same slot mapping as txtUseDay, so txtScheduleDay(i) and
        ' txtUseDay(i) belong to the same row.
        txtScheduleDay(0) = txt2Day1
        txtScheduleDay(1) = txt2Day2
        txtScheduleDay(2) = txt2Day3
        txtScheduleDay(3) = txt2Day4
        txtScheduleDay(4) = txt2Day6
        txtScheduleDay(5) = txt2Day7
        txtScheduleDay(6) = txt2Day8
        txtScheduleDay(7) = txt2Day10
        txtScheduleDay(8) = txt2Day9
        txtScheduleDay(9) = txt2Day5

        ' Each anniversary label gets the text that VarNenkiDesignationConversionDigits returns
        ' for its kanji name. This covers 27 labels, from the first anniversary up to the one
        ' hundred thirtieth.
        Me.lblNName1.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("一周忌")
        Me.lblNName3.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("三回忌")
        Me.lblNName7.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("七回忌")
        Me.lblNName13.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("十三回忌")
        Me.lblNName17.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("十七回忌")
        Me.lblNName21.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("二十一回忌")
        Me.lblNName23.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("二十三回忌")
        Me.lblNName25.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("二十五回忌")
        Me.lblNName27.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("二十七回忌")
        Me.lblNName31.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("三十一回忌")
        Me.lblNName33.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("三十三回忌")
        Me.lblNName37.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("三十七回忌")
        Me.lblNName40.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("四十回忌")
        Me.lblNName43.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("四十三回忌")
        Me.lblNName47.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("四十七回忌")
        Me.lblNName49.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("四十九回忌")
        Me.lblNName50.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("五十回忌")
        Me.lblNName55.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("五十五回忌")
        Me.lblNName60.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("六十回忌")
        Me.lblNName61.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("六十一回忌")
        Me.lblNName66.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("六十六回忌")
        Me.lblNName70.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("七十回忌")
        Me.lblNName75.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("七十五回忌")
        Me.lblNName80.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("八十回忌")
        Me.lblNName90.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("九十回忌")
        Me.lblNName100.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("百回忌")
        Me.lblNName130.Text = NenkiDesignationConversion.VarNenkiDesignationConversionDigits("百三十回忌")

        ' Anniversary slots run in ascending order of the number in the control name, so slot 0 is
        ' 1 and slot 26 is 130. Slot 25 is 100, and slot 17 is 55, which sits between 50 and 60
        ' here.
        lblNenkiYear(0) = lblYear1
        lblNenkiYear(1) = lblYear3
        lblNenkiYear(2) = lblYear7
        lblNenkiYear(3) = lblYear13
        lblNenkiYear(4) = lblYear17
        lblNenkiYear(5) = lblYear21
        lblNenkiYear(6) = lblYear23
        lblNenkiYear(7) = lblYear25
        lblNenkiYear(8) = lblYear27
        lblNenkiYear(9) = lblYear31
        lblNenkiYear(10) = lblYear33
        lblNenkiYear(11) = lblYear37
        lblNenkiYear(12) = lblYear40
        lblNenkiYear(13) = lblYear43
        lblNenkiYear(14) = lblYear47
        lblNenkiYear(15) = lblYear49
        lblNenkiYear(16) = lblYear50
        lblNenkiYear(17) = lblYear55
        lblNenkiYear(18) = lblYear60
        lblNenkiYear(19) = lblYear61
        lblNenkiYear(20) = lblYear66
        lblNenkiYear(21) = lblYear70
        lblNenkiYear(22) = lblYear75
        lblNenkiYear(23) = lblYear80
        lblNenkiYear(24) = lblYear90
        lblNenkiYear(25) = lblYear100
        lblNenkiYear(26) = lblYear130

        ' txtNenkiYear uses exactly the same order as lblNenkiYear, so lblNenkiYear(i) and
        ' txtNenkiYear(i) are the label and input for one anniversary.
        txtNenkiYear(0) = txtYear1
        txtNenkiYear(1) = txtYear3
        txtNenkiYear(2) = txtYear7
        txtNenkiYear(3) = txtYear13
        txtNenkiYear(4) = txtYear17
        txtNenkiYear(5) = txtYear21
        txtNenkiYear(6) = txtYear23
        txtNenkiYear(7) = txtYear25
        txtNenkiYear(8) = txtYear27
        txtNenkiYear(9) = txtYear31
        txtNenkiYear(10) = txtYear33
        txtNenkiYear(11) = txtYear37
        txtNenkiYear(12) = txtYear40
        txtNenkiYear(13) = txtYear43
        txtNenkiYear(14) = txtYear47
        txtNenkiYear(15) = txtYear49
        txtNenkiYear(16) = txtYear50
        txtNenkiYear(17) = txtYear55
        txtNenkiYear(18) = txtYear60
        txtNenkiYear(19) = txtYear61
        txtNenkiYear(20) = txtYear66
        txtNenkiYear(21) = txtYear70
        txtNenkiYear(22) = txtYear75
        txtNenkiYear(23) = txtYear80
        txtNenkiYear(24) = txtYear90
        txtNenkiYear(25) = txtYear100
        txtNenkiYear(26) = txtYear130

    End Sub
    ''' <summary>
    ''' Maxに採番されているID取得
    ''' </summary>
    ''' <returns>IDを取得</returns>
    Private Function FormInitMaxID() As String
        ' The value is text because FormInitRMaxID's result is converted with ToString before it
        ' is returned, whatever type it comes back as.
        Dim strMaxID As String
        Try
            ' FormInitRMaxID receives the aggregate query, the table name "Old" and an empty third
            ' argument. The highest ID is read from the column aliased TotalCount.
            strMaxID = FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM Old;", "Old", "").ToString
        Catch ex As Exception
            ' A bare Throw passes the original exception and its stack trace to the caller
            ' unchanged. The Try block therefore neither handles nor changes a failure from the
            ' query.
            Throw
        End Try
        Return strMaxID
    End Function

End Class
