Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtBuddhistName = New System.Windows.Forms.TextBox
        Me.txtBuddhistNameKana = New System.Windows.Forms.TextBox
        Me.txtJapanYear = New System.Windows.Forms.TextBox
        Me.txtFamilyName = New System.Windows.Forms.TextBox
        Me.txtSectionName = New System.Windows.Forms.TextBox
        Me.txtZokugara = New System.Windows.Forms.TextBox
        Me.txtBelieverName = New System.Windows.Forms.TextBox
        Me.btnSelectYear = New System.Windows.Forms.Button
        Me.txtMonth = New System.Windows.Forms.TextBox
        Me.btnSelectHuman = New System.Windows.Forms.Button
        Me.txtDeathAge = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtMemo = New System.Windows.Forms.TextBox
        Me.btnAllsche = New System.Windows.Forms.Button
        Me.btnTaiya = New System.Windows.Forms.Button
        Me.btnChuin = New System.Windows.Forms.Button
        Me.CB9 = New System.Windows.Forms.CheckBox
        Me.txtWeek9 = New System.Windows.Forms.TextBox
        Me.txtDay9 = New System.Windows.Forms.TextBox
        Me.CB8 = New System.Windows.Forms.CheckBox
        Me.txtWeek8 = New System.Windows.Forms.TextBox
        Me.txtDay8 = New System.Windows.Forms.TextBox
        Me.CB5 = New System.Windows.Forms.CheckBox
        Me.txtWeek5 = New System.Windows.Forms.TextBox
        Me.txtDay5 = New System.Windows.Forms.TextBox
        Me.CB7 = New System.Windows.Forms.CheckBox
        Me.txtWeek7 = New System.Windows.Forms.TextBox
        Me.txtDay7 = New System.Windows.Forms.TextBox
        Me.CB6 = New System.Windows.Forms.CheckBox
        Me.txtWeek6 = New System.Windows.Forms.TextBox
        Me.txtDay6 = New System.Windows.Forms.TextBox
        Me.CB4 = New System.Windows.Forms.CheckBox
        Me.txtWeek4 = New System.Windows.Forms.TextBox
        Me.txtDay4 = New System.Windows.Forms.TextBox
        Me.CB3 = New System.Windows.Forms.CheckBox
        Me.txtWeek3 = New System.Windows.Forms.TextBox
        Me.txtDay3 = New System.Windows.Forms.TextBox
        Me.CB2 = New System.Windows.Forms.CheckBox
        Me.txtWeek2 = New System.Windows.Forms.TextBox
        Me.txtDay2 = New System.Windows.Forms.TextBox
        Me.CB1 = New System.Windows.Forms.CheckBox
        Me.txtWeek1 = New System.Windows.Forms.TextBox
        Me.txtDay1 = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.btnSchedule = New System.Windows.Forms.Button
        Me.btnPrintNenki = New System.Windows.Forms.Button
        Me.btnPrintChuuin1 = New System.Windows.Forms.Button
        Me.chk90 = New System.Windows.Forms.CheckBox
        Me.txtYear90 = New System.Windows.Forms.TextBox
        Me.chk80 = New System.Windows.Forms.CheckBox
        Me.txtYear80 = New System.Windows.Forms.TextBox
        Me.chk60 = New System.Windows.Forms.CheckBox
        Me.txtYear60 = New System.Windows.Forms.TextBox
        Me.btnAllsche2 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.chk130 = New System.Windows.Forms.CheckBox
        Me.chk21 = New System.Windows.Forms.CheckBox
        Me.chk49 = New System.Windows.Forms.CheckBox
        Me.chk70 = New System.Windows.Forms.CheckBox
        Me.chk55 = New System.Windows.Forms.CheckBox
        Me.chk100 = New System.Windows.Forms.CheckBox
        Me.chk47 = New System.Windows.Forms.CheckBox
        Me.chk43 = New System.Windows.Forms.CheckBox
        Me.chk37 = New System.Windows.Forms.CheckBox
        Me.chk33 = New System.Windows.Forms.CheckBox
        Me.chk27 = New System.Windows.Forms.CheckBox
        Me.chk17 = New System.Windows.Forms.CheckBox
        Me.chk25 = New System.Windows.Forms.CheckBox
        Me.chk23 = New System.Windows.Forms.CheckBox
        Me.chk13 = New System.Windows.Forms.CheckBox
        Me.chk7 = New System.Windows.Forms.CheckBox
        Me.chk3 = New System.Windows.Forms.CheckBox
        Me.chk1 = New System.Windows.Forms.CheckBox
        Me.txtYear70 = New System.Windows.Forms.TextBox
        Me.txtYear130 = New System.Windows.Forms.TextBox
        Me.txtYear21 = New System.Windows.Forms.TextBox
        Me.txtYear49 = New System.Windows.Forms.TextBox
        Me.txtYear55 = New System.Windows.Forms.TextBox
        Me.txtYear100 = New System.Windows.Forms.TextBox
        Me.txtYear50 = New System.Windows.Forms.TextBox
        Me.txtYear47 = New System.Windows.Forms.TextBox
        Me.txtYear43 = New System.Windows.Forms.TextBox
        Me.txtYear37 = New System.Windows.Forms.TextBox
        Me.txtYear33 = New System.Windows.Forms.TextBox
        Me.txtYear27 = New System.Windows.Forms.TextBox
        Me.txtYear17 = New System.Windows.Forms.TextBox
        Me.txtYear25 = New System.Windows.Forms.TextBox
        Me.txtYear23 = New System.Windows.Forms.TextBox
        Me.txtYear13 = New System.Windows.Forms.TextBox
        Me.txtYear7 = New System.Windows.Forms.TextBox
        Me.txtYear3 = New System.Windows.Forms.TextBox
        Me.txtYear1 = New System.Windows.Forms.TextBox
        Me.txtAcreName = New System.Windows.Forms.TextBox
        Me.txtAcreLine = New System.Windows.Forms.TextBox
        Me.txtAcreNo = New System.Windows.Forms.TextBox
        Me.txtCharnelSpace = New System.Windows.Forms.TextBox
        Me.txtEver = New System.Windows.Forms.TextBox
        Me.txtHouseNo = New System.Windows.Forms.TextBox
        Me.txtSeireki = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtDay = New System.Windows.Forms.TextBox
        Me.txtWeek0 = New System.Windows.Forms.TextBox
        Me.txtDonorName = New System.Windows.Forms.TextBox
        Me.txtHholderName = New System.Windows.Forms.TextBox
        Me.btnRelationshipReflects1 = New System.Windows.Forms.Button
        Me.txtSectionNameOld = New System.Windows.Forms.TextBox
        Me.txtSectionCD = New System.Windows.Forms.TextBox
        Me.txtID = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.CheckKana = New System.Windows.Forms.CheckBox
        Me.lstZokugara = New System.Windows.Forms.ListBox
        Me.btnBuddhist = New System.Windows.Forms.Button
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.txt2Day1 = New System.Windows.Forms.TextBox
        Me.txt2Day6 = New System.Windows.Forms.TextBox
        Me.txt2Day2 = New System.Windows.Forms.TextBox
        Me.txt2Day7 = New System.Windows.Forms.TextBox
        Me.txt2Day3 = New System.Windows.Forms.TextBox
        Me.txt2Day8 = New System.Windows.Forms.TextBox
        Me.txt2Day4 = New System.Windows.Forms.TextBox
        Me.txt2Day9 = New System.Windows.Forms.TextBox
        Me.txt2Day5 = New System.Windows.Forms.TextBox
        Me.txtMemo2 = New System.Windows.Forms.TextBox
        Me.btnKazoe = New System.Windows.Forms.Button
        Me.btnMan = New System.Windows.Forms.Button
        Me.txtBYear = New System.Windows.Forms.TextBox
        Me.cmbJapanYear = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.btnHumei = New System.Windows.Forms.Button
        Me.btnBikou2 = New System.Windows.Forms.Button
        Me.btnBikou1 = New System.Windows.Forms.Button
        Me.btnTousai = New System.Windows.Forms.Button
        Me.txtBelieverNameKana = New System.Windows.Forms.TextBox
        Me.btnSetaiEdit = New System.Windows.Forms.Button
        Me.btnRegist = New System.Windows.Forms.Button
        Me.lblYear1 = New System.Windows.Forms.Label
        Me.lblYear3 = New System.Windows.Forms.Label
        Me.lblYear7 = New System.Windows.Forms.Label
        Me.lblYear13 = New System.Windows.Forms.Label
        Me.lblYear17 = New System.Windows.Forms.Label
        Me.lblYear21 = New System.Windows.Forms.Label
        Me.lblYear23 = New System.Windows.Forms.Label
        Me.lblYear25 = New System.Windows.Forms.Label
        Me.lblYear27 = New System.Windows.Forms.Label
        Me.lblYear31 = New System.Windows.Forms.Label
        Me.lblYear33 = New System.Windows.Forms.Label
        Me.lblYear37 = New System.Windows.Forms.Label
        Me.lblYear40 = New System.Windows.Forms.Label
        Me.lblYear43 = New System.Windows.Forms.Label
        Me.lblYear47 = New System.Windows.Forms.Label
        Me.lblYear49 = New System.Windows.Forms.Label
        Me.lblYear50 = New System.Windows.Forms.Label
        Me.lblYear55 = New System.Windows.Forms.Label
        Me.lblYear60 = New System.Windows.Forms.Label
        Me.btnBikou3 = New System.Windows.Forms.Button
        Me.txtMemo3 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.CB10 = New System.Windows.Forms.CheckBox
        Me.ckPostFg = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblShoutuki = New System.Windows.Forms.Label
        Me.btnTanzaku = New System.Windows.Forms.Button
        Me.lblAcreCD = New System.Windows.Forms.Label
        Me.btnDelMeinichi = New System.Windows.Forms.Button
        Me.lblYear61 = New System.Windows.Forms.Label
        Me.lblYear66 = New System.Windows.Forms.Label
        Me.lblYear70 = New System.Windows.Forms.Label
        Me.lblGenzaiID = New System.Windows.Forms.Label
        Me.lblBirthday = New System.Windows.Forms.Label
        Me.txtTeraShubetu = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel_BronzeStatue = New System.Windows.Forms.Panel
        Me.btnPrint_BronzeStatue = New System.Windows.Forms.Button
        Me.grboxIhai = New System.Windows.Forms.GroupBox
        Me.chkBonji9 = New System.Windows.Forms.CheckBox
        Me.chkBonji8 = New System.Windows.Forms.CheckBox
        Me.chkBonji7 = New System.Windows.Forms.CheckBox
        Me.chkBonji6 = New System.Windows.Forms.CheckBox
        Me.chkBonji5 = New System.Windows.Forms.CheckBox
        Me.chkBonji4 = New System.Windows.Forms.CheckBox
        Me.chkBonji3 = New System.Windows.Forms.CheckBox
        Me.chkBonji2 = New System.Windows.Forms.CheckBox
        Me.chkBonji1 = New System.Windows.Forms.CheckBox
        Me.lblChuuinYear10 = New System.Windows.Forms.Label
        Me.txtDay10 = New System.Windows.Forms.TextBox
        Me.CB11 = New System.Windows.Forms.CheckBox
        Me.txtWeek10 = New System.Windows.Forms.TextBox
        Me.lblDayName10 = New System.Windows.Forms.Label
        Me.lblChuuinYear4 = New System.Windows.Forms.Label
        Me.lblChuuinYear2 = New System.Windows.Forms.Label
        Me.lblChuuinYear9 = New System.Windows.Forms.Label
        Me.lblChuuinYear8 = New System.Windows.Forms.Label
        Me.lblChuuinYear7 = New System.Windows.Forms.Label
        Me.lblChuuinYear6 = New System.Windows.Forms.Label
        Me.lblChuuinYear5 = New System.Windows.Forms.Label
        Me.lblChuuinYear3 = New System.Windows.Forms.Label
        Me.lblChuuinYear1 = New System.Windows.Forms.Label
        Me.lblDayName1 = New System.Windows.Forms.Label
        Me.lblDayName2 = New System.Windows.Forms.Label
        Me.lblDayName3 = New System.Windows.Forms.Label
        Me.lblDayName4 = New System.Windows.Forms.Label
        Me.lblDayName5 = New System.Windows.Forms.Label
        Me.lblDayName6 = New System.Windows.Forms.Label
        Me.lblDayName7 = New System.Windows.Forms.Label
        Me.lblDayName8 = New System.Windows.Forms.Label
        Me.lblDayName9 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.chkNenki55 = New System.Windows.Forms.CheckBox
        Me.chkNenki75 = New System.Windows.Forms.CheckBox
        Me.chkNenki66 = New System.Windows.Forms.CheckBox
        Me.chkNenki40 = New System.Windows.Forms.CheckBox
        Me.chkNenki31 = New System.Windows.Forms.CheckBox
        Me.chkNenki61 = New System.Windows.Forms.CheckBox
        Me.chkNenki21 = New System.Windows.Forms.CheckBox
        Me.chkNenki70 = New System.Windows.Forms.CheckBox
        Me.chkNenki100 = New System.Windows.Forms.CheckBox
        Me.chkNenki50 = New System.Windows.Forms.CheckBox
        Me.chkNenki47 = New System.Windows.Forms.CheckBox
        Me.chkNenki43 = New System.Windows.Forms.CheckBox
        Me.chkNenki37 = New System.Windows.Forms.CheckBox
        Me.chkNenki33 = New System.Windows.Forms.CheckBox
        Me.chkNenki27 = New System.Windows.Forms.CheckBox
        Me.chkNenki17 = New System.Windows.Forms.CheckBox
        Me.chkNenki25 = New System.Windows.Forms.CheckBox
        Me.chkNenki23 = New System.Windows.Forms.CheckBox
        Me.chkNenki13 = New System.Windows.Forms.CheckBox
        Me.chkNenki7 = New System.Windows.Forms.CheckBox
        Me.chkNenki3 = New System.Windows.Forms.CheckBox
        Me.chkNenki1 = New System.Windows.Forms.CheckBox
        Me.chkNenki90 = New System.Windows.Forms.CheckBox
        Me.chkNenki80 = New System.Windows.Forms.CheckBox
        Me.chkNenki60 = New System.Windows.Forms.CheckBox
        Me.chkNenki49 = New System.Windows.Forms.CheckBox
        Me.chk75 = New System.Windows.Forms.CheckBox
        Me.txtYear75 = New System.Windows.Forms.TextBox
        Me.lblNName75 = New System.Windows.Forms.Label
        Me.chk66 = New System.Windows.Forms.CheckBox
        Me.txtYear66 = New System.Windows.Forms.TextBox
        Me.chk40 = New System.Windows.Forms.CheckBox
        Me.txtYear40 = New System.Windows.Forms.TextBox
        Me.chk31 = New System.Windows.Forms.CheckBox
        Me.txtYear31 = New System.Windows.Forms.TextBox
        Me.chk61 = New System.Windows.Forms.CheckBox
        Me.txtYear61 = New System.Windows.Forms.TextBox
        Me.chk50 = New System.Windows.Forms.CheckBox
        Me.lblNName130 = New System.Windows.Forms.Label
        Me.lblNName21 = New System.Windows.Forms.Label
        Me.lblNName55 = New System.Windows.Forms.Label
        Me.lblNName100 = New System.Windows.Forms.Label
        Me.lblNName90 = New System.Windows.Forms.Label
        Me.lblNName80 = New System.Windows.Forms.Label
        Me.lblNName70 = New System.Windows.Forms.Label
        Me.lblNName66 = New System.Windows.Forms.Label
        Me.lblNName61 = New System.Windows.Forms.Label
        Me.lblNName60 = New System.Windows.Forms.Label
        Me.lblNName50 = New System.Windows.Forms.Label
        Me.lblNName47 = New System.Windows.Forms.Label
        Me.lblNName43 = New System.Windows.Forms.Label
        Me.lblNName40 = New System.Windows.Forms.Label
        Me.lblNName37 = New System.Windows.Forms.Label
        Me.lblNName33 = New System.Windows.Forms.Label
        Me.lblNName31 = New System.Windows.Forms.Label
        Me.lblNName27 = New System.Windows.Forms.Label
        Me.lblNName25 = New System.Windows.Forms.Label
        Me.lblNName23 = New System.Windows.Forms.Label
        Me.lblNName17 = New System.Windows.Forms.Label
        Me.lblNName1 = New System.Windows.Forms.Label
        Me.lblNName3 = New System.Windows.Forms.Label
        Me.lblNName7 = New System.Windows.Forms.Label
        Me.lblNName13 = New System.Windows.Forms.Label
        Me.lblNName49 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.dtCharnelDate = New GrapeCity.Win.Input.Date
        Me.txtPlat = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblMapRegist2 = New System.Windows.Forms.Label
        Me.btnDeleteEver = New System.Windows.Forms.Button
        Me.lblEverID = New System.Windows.Forms.Label
        Me.btnEidaiType = New System.Windows.Forms.Button
        Me.lblKakoSuu3 = New System.Windows.Forms.Label
        Me.lblKakoSuu2 = New System.Windows.Forms.Label
        Me.lblKakoSuu1 = New System.Windows.Forms.Label
        Me.lblNoukotuDate = New System.Windows.Forms.Label
        Me.lblNoukotu = New System.Windows.Forms.Label
        Me.lblKakoMoji3 = New System.Windows.Forms.Label
        Me.lblKakoMoji2 = New System.Windows.Forms.Label
        Me.lblKakoMoji1 = New System.Windows.Forms.Label
        Me.lblEidai = New System.Windows.Forms.Label
        Me.btnBikou6 = New System.Windows.Forms.Button
        Me.btnBikou5 = New System.Windows.Forms.Button
        Me.btnBikou4 = New System.Windows.Forms.Button
        Me.txtKakoSuu2 = New System.Windows.Forms.TextBox
        Me.txtKakoSuu1 = New System.Windows.Forms.TextBox
        Me.txtKakoMoji2 = New System.Windows.Forms.TextBox
        Me.txtKakoSuu3 = New System.Windows.Forms.TextBox
        Me.txtKakoMoji1 = New System.Windows.Forms.TextBox
        Me.txtKakoMoji3 = New System.Windows.Forms.TextBox
        Me.ckKakoKubun3 = New System.Windows.Forms.CheckBox
        Me.ckKakoKubun2 = New System.Windows.Forms.CheckBox
        Me.ckKakoKubun1 = New System.Windows.Forms.CheckBox
        Me.lblBochi = New System.Windows.Forms.Label
        Me.lblBuddhistNameReceiptDate = New System.Windows.Forms.Label
        Me.dtBuddhistNameReceiptDate = New GrapeCity.Win.Input.Date
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.dtSougiDate = New GrapeCity.Win.Input.Date
        Me.btnBikou7 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSougiMemo = New System.Windows.Forms.TextBox
        Me.txtSougiKiroku = New System.Windows.Forms.TextBox
        Me.txtSougiDoshi = New System.Windows.Forms.TextBox
        Me.txtSougiTeraName = New System.Windows.Forms.TextBox
        Me.txtSougiPlace = New System.Windows.Forms.TextBox
        Me.btnEnd = New System.Windows.Forms.Button
        Me.btnNextRegister = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.XlsReportCtrl1 = New VBReport.XlsReportCtrl.XlsReportCtrl
        Me.lblYear75 = New System.Windows.Forms.Label
        Me.lblYear80 = New System.Windows.Forms.Label
        Me.lblYear90 = New System.Windows.Forms.Label
        Me.txtBMonth = New System.Windows.Forms.TextBox
        Me.txtBDay = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblBYear = New System.Windows.Forms.Label
        Me.lblYear100 = New System.Windows.Forms.Label
        Me.lblHoumyou = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblKyounenName = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblFamilyName = New System.Windows.Forms.Label
        Me.lblYear130 = New System.Windows.Forms.Label
        Me.lblMapRegist1 = New System.Windows.Forms.Label
        Me.btnPrintChuuin2 = New System.Windows.Forms.Button
        Me.btnHistory2 = New System.Windows.Forms.Button
        Me.btnHistory1 = New System.Windows.Forms.Button
        Me.ckKakoKubun4 = New System.Windows.Forms.CheckBox
        Me.XlsxReportCtrl1 = New VBReport6.XlsxReportCtrl
        Me.txt2Day10 = New System.Windows.Forms.TextBox
        Me.chklstSex = New System.Windows.Forms.CheckedListBox
        Me.btnUnknownHouse = New System.Windows.Forms.Button
        Me.btnRelationshipReflects2 = New System.Windows.Forms.Button
        Me.lblChangeBeforeFName = New System.Windows.Forms.Label
        Me.chkUndefinedDeathDateFg = New System.Windows.Forms.CheckBox
        Me.btnBirthClear = New System.Windows.Forms.Button
        Me.conYear = New System.Data.OleDb.OleDbConnection
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel_BronzeStatue.SuspendLayout()
        Me.grboxIhai.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.dtCharnelDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBuddhistNameReceiptDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.dtSougiDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtBuddhistName
        '
        Me.txtBuddhistName.BackColor = System.Drawing.Color.White
        Me.txtBuddhistName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtBuddhistName.ForeColor = System.Drawing.Color.Black
        Me.txtBuddhistName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBuddhistName.Location = New System.Drawing.Point(136, 8)
        Me.txtBuddhistName.Name = "txtBuddhistName"
        Me.txtBuddhistName.Size = New System.Drawing.Size(288, 23)
        Me.txtBuddhistName.TabIndex = 0
        Me.txtBuddhistName.Text = ""
        '
        'txtBuddhistNameKana
        '
        Me.txtBuddhistNameKana.BackColor = System.Drawing.Color.White
        Me.txtBuddhistNameKana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtBuddhistNameKana.ForeColor = System.Drawing.Color.Black
        Me.txtBuddhistNameKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtBuddhistNameKana.Location = New System.Drawing.Point(136, 32)
        Me.txtBuddhistNameKana.Name = "txtBuddhistNameKana"
        Me.txtBuddhistNameKana.Size = New System.Drawing.Size(288, 23)
        Me.txtBuddhistNameKana.TabIndex = 1
        Me.txtBuddhistNameKana.Text = ""
        '
        'txtJapanYear
        '
        Me.txtJapanYear.BackColor = System.Drawing.Color.SeaShell
        Me.txtJapanYear.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtJapanYear.ForeColor = System.Drawing.Color.Black
        Me.txtJapanYear.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtJapanYear.Location = New System.Drawing.Point(136, 88)
        Me.txtJapanYear.Name = "txtJapanYear"
        Me.txtJapanYear.ReadOnly = True
        Me.txtJapanYear.Size = New System.Drawing.Size(136, 23)
        Me.txtJapanYear.TabIndex = 109
        Me.txtJapanYear.Text = ""
        '
        'txtFamilyName
        '
        Me.txtFamilyName.BackColor = System.Drawing.Color.White
        Me.txtFamilyName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtFamilyName.ForeColor = System.Drawing.Color.Black
        Me.txtFamilyName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtFamilyName.Location = New System.Drawing.Point(136, 144)
        Me.txtFamilyName.Name = "txtFamilyName"
        Me.txtFamilyName.Size = New System.Drawing.Size(176, 23)
        Me.txtFamilyName.TabIndex = 5
        Me.txtFamilyName.Text = ""
        '
        'txtSectionName
        '
        Me.txtSectionName.BackColor = System.Drawing.Color.White
        Me.txtSectionName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtSectionName.ForeColor = System.Drawing.Color.Black
        Me.txtSectionName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSectionName.Location = New System.Drawing.Point(136, 192)
        Me.txtSectionName.Name = "txtSectionName"
        Me.txtSectionName.Size = New System.Drawing.Size(136, 23)
        Me.txtSectionName.TabIndex = 7
        Me.txtSectionName.Text = ""
        '
        'txtZokugara
        '
        Me.txtZokugara.BackColor = System.Drawing.Color.White
        Me.txtZokugara.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtZokugara.ForeColor = System.Drawing.Color.Black
        Me.txtZokugara.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtZokugara.Location = New System.Drawing.Point(408, 168)
        Me.txtZokugara.Name = "txtZokugara"
        Me.txtZokugara.Size = New System.Drawing.Size(136, 23)
        Me.txtZokugara.TabIndex = 12
        Me.txtZokugara.Text = ""
        '
        'txtBelieverName
        '
        Me.txtBelieverName.BackColor = System.Drawing.Color.White
        Me.txtBelieverName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtBelieverName.ForeColor = System.Drawing.Color.Black
        Me.txtBelieverName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBelieverName.Location = New System.Drawing.Point(408, 192)
        Me.txtBelieverName.Name = "txtBelieverName"
        Me.txtBelieverName.Size = New System.Drawing.Size(136, 23)
        Me.txtBelieverName.TabIndex = 13
        Me.txtBelieverName.Text = ""
        '
        'btnSelectYear
        '
        Me.btnSelectYear.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnSelectYear.Location = New System.Drawing.Point(136, 56)
        Me.btnSelectYear.Name = "btnSelectYear"
        Me.btnSelectYear.Size = New System.Drawing.Size(184, 32)
        Me.btnSelectYear.TabIndex = 2
        Me.btnSelectYear.Text = "命日入力キー"
        '
        'txtMonth
        '
        Me.txtMonth.BackColor = System.Drawing.Color.SeaShell
        Me.txtMonth.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMonth.ForeColor = System.Drawing.Color.Black
        Me.txtMonth.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMonth.Location = New System.Drawing.Point(320, 88)
        Me.txtMonth.Name = "txtMonth"
        Me.txtMonth.ReadOnly = True
        Me.txtMonth.Size = New System.Drawing.Size(24, 23)
        Me.txtMonth.TabIndex = 111
        Me.txtMonth.Text = ""
        '
        'btnSelectHuman
        '
        Me.btnSelectHuman.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnSelectHuman.Location = New System.Drawing.Point(136, 112)
        Me.btnSelectHuman.Name = "btnSelectHuman"
        Me.btnSelectHuman.Size = New System.Drawing.Size(240, 32)
        Me.btnSelectHuman.TabIndex = 4
        Me.btnSelectHuman.Text = "選択"
        '
        'txtDeathAge
        '
        Me.txtDeathAge.BackColor = System.Drawing.Color.White
        Me.txtDeathAge.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDeathAge.ForeColor = System.Drawing.Color.Black
        Me.txtDeathAge.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDeathAge.Location = New System.Drawing.Point(136, 312)
        Me.txtDeathAge.Name = "txtDeathAge"
        Me.txtDeathAge.Size = New System.Drawing.Size(56, 23)
        Me.txtDeathAge.TabIndex = 20
        Me.txtDeathAge.Text = ""
        Me.txtDeathAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label9.Location = New System.Drawing.Point(200, 320)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 24)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "歳"
        '
        'txtMemo
        '
        Me.txtMemo.BackColor = System.Drawing.Color.White
        Me.txtMemo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtMemo.ForeColor = System.Drawing.Color.Black
        Me.txtMemo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMemo.Location = New System.Drawing.Point(136, 408)
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo.Size = New System.Drawing.Size(448, 48)
        Me.txtMemo.TabIndex = 23
        Me.txtMemo.Text = ""
        '
        'btnAllsche
        '
        Me.btnAllsche.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.btnAllsche.Location = New System.Drawing.Point(176, 16)
        Me.btnAllsche.Name = "btnAllsche"
        Me.btnAllsche.Size = New System.Drawing.Size(144, 24)
        Me.btnAllsche.TabIndex = 46
        Me.btnAllsche.Text = "スケジュール全チェック"
        '
        'btnTaiya
        '
        Me.btnTaiya.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.btnTaiya.Location = New System.Drawing.Point(16, 16)
        Me.btnTaiya.Name = "btnTaiya"
        Me.btnTaiya.Size = New System.Drawing.Size(80, 24)
        Me.btnTaiya.TabIndex = 44
        Me.btnTaiya.Text = "逮夜"
        '
        'btnChuin
        '
        Me.btnChuin.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.btnChuin.Location = New System.Drawing.Point(96, 16)
        Me.btnChuin.Name = "btnChuin"
        Me.btnChuin.Size = New System.Drawing.Size(80, 24)
        Me.btnChuin.TabIndex = 45
        Me.btnChuin.Text = "中陰"
        '
        'CB9
        '
        Me.CB9.Location = New System.Drawing.Point(304, 288)
        Me.CB9.Name = "CB9"
        Me.CB9.Size = New System.Drawing.Size(16, 16)
        Me.CB9.TabIndex = 45
        '
        'txtWeek9
        '
        Me.txtWeek9.BackColor = System.Drawing.Color.White
        Me.txtWeek9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtWeek9.ForeColor = System.Drawing.Color.Black
        Me.txtWeek9.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtWeek9.Location = New System.Drawing.Point(232, 280)
        Me.txtWeek9.Name = "txtWeek9"
        Me.txtWeek9.Size = New System.Drawing.Size(64, 23)
        Me.txtWeek9.TabIndex = 44
        Me.txtWeek9.Text = ""
        '
        'txtDay9
        '
        Me.txtDay9.BackColor = System.Drawing.Color.White
        Me.txtDay9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDay9.ForeColor = System.Drawing.Color.Black
        Me.txtDay9.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtDay9.Location = New System.Drawing.Point(96, 280)
        Me.txtDay9.Name = "txtDay9"
        Me.txtDay9.Size = New System.Drawing.Size(136, 23)
        Me.txtDay9.TabIndex = 43
        Me.txtDay9.Text = ""
        '
        'CB8
        '
        Me.CB8.Location = New System.Drawing.Point(304, 240)
        Me.CB8.Name = "CB8"
        Me.CB8.Size = New System.Drawing.Size(16, 16)
        Me.CB8.TabIndex = 39
        '
        'txtWeek8
        '
        Me.txtWeek8.BackColor = System.Drawing.Color.White
        Me.txtWeek8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtWeek8.ForeColor = System.Drawing.Color.Black
        Me.txtWeek8.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtWeek8.Location = New System.Drawing.Point(232, 232)
        Me.txtWeek8.Name = "txtWeek8"
        Me.txtWeek8.Size = New System.Drawing.Size(64, 23)
        Me.txtWeek8.TabIndex = 38
        Me.txtWeek8.Text = ""
        '
        'txtDay8
        '
        Me.txtDay8.BackColor = System.Drawing.Color.White
        Me.txtDay8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDay8.ForeColor = System.Drawing.Color.Black
        Me.txtDay8.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtDay8.Location = New System.Drawing.Point(96, 232)
        Me.txtDay8.Name = "txtDay8"
        Me.txtDay8.Size = New System.Drawing.Size(136, 23)
        Me.txtDay8.TabIndex = 37
        Me.txtDay8.Text = ""
        '
        'CB5
        '
        Me.CB5.Location = New System.Drawing.Point(304, 168)
        Me.CB5.Name = "CB5"
        Me.CB5.Size = New System.Drawing.Size(16, 16)
        Me.CB5.TabIndex = 35
        '
        'txtWeek5
        '
        Me.txtWeek5.BackColor = System.Drawing.Color.White
        Me.txtWeek5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtWeek5.ForeColor = System.Drawing.Color.Black
        Me.txtWeek5.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtWeek5.Location = New System.Drawing.Point(232, 160)
        Me.txtWeek5.Name = "txtWeek5"
        Me.txtWeek5.Size = New System.Drawing.Size(64, 23)
        Me.txtWeek5.TabIndex = 34
        Me.txtWeek5.Text = ""
        '
        'txtDay5
        '
        Me.txtDay5.BackColor = System.Drawing.Color.White
        Me.txtDay5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDay5.ForeColor = System.Drawing.Color.Black
        Me.txtDay5.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtDay5.Location = New System.Drawing.Point(96, 160)
        Me.txtDay5.Name = "txtDay5"
        Me.txtDay5.Size = New System.Drawing.Size(136, 23)
        Me.txtDay5.TabIndex = 33
        Me.txtDay5.Text = ""
        '
        'CB7
        '
        Me.CB7.Location = New System.Drawing.Point(304, 216)
        Me.CB7.Name = "CB7"
        Me.CB7.Size = New System.Drawing.Size(16, 16)
        Me.CB7.TabIndex = 31
        '
        'txtWeek7
        '
        Me.txtWeek7.BackColor = System.Drawing.Color.White
        Me.txtWeek7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtWeek7.ForeColor = System.Drawing.Color.Black
        Me.txtWeek7.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtWeek7.Location = New System.Drawing.Point(232, 208)
        Me.txtWeek7.Name = "txtWeek7"
        Me.txtWeek7.Size = New System.Drawing.Size(64, 23)
        Me.txtWeek7.TabIndex = 30
        Me.txtWeek7.Text = ""
        '
        'txtDay7
        '
        Me.txtDay7.BackColor = System.Drawing.Color.White
        Me.txtDay7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDay7.ForeColor = System.Drawing.Color.Black
        Me.txtDay7.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtDay7.Location = New System.Drawing.Point(96, 208)
        Me.txtDay7.Name = "txtDay7"
        Me.txtDay7.Size = New System.Drawing.Size(136, 23)
        Me.txtDay7.TabIndex = 29
        Me.txtDay7.Text = ""
        '
        'CB6
        '
        Me.CB6.Location = New System.Drawing.Point(304, 192)
        Me.CB6.Name = "CB6"
        Me.CB6.Size = New System.Drawing.Size(16, 16)
        Me.CB6.TabIndex = 27
        '
        'txtWeek6
        '
        Me.txtWeek6.BackColor = System.Drawing.Color.White
        Me.txtWeek6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtWeek6.ForeColor = System.Drawing.Color.Black
        Me.txtWeek6.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtWeek6.Location = New System.Drawing.Point(232, 184)
        Me.txtWeek6.Name = "txtWeek6"
        Me.txtWeek6.Size = New System.Drawing.Size(64, 23)
        Me.txtWeek6.TabIndex = 26
        Me.txtWeek6.Text = ""
        '
        'txtDay6
        '
        Me.txtDay6.BackColor = System.Drawing.Color.White
        Me.txtDay6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDay6.ForeColor = System.Drawing.Color.Black
        Me.txtDay6.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtDay6.Location = New System.Drawing.Point(96, 184)
        Me.txtDay6.Name = "txtDay6"
        Me.txtDay6.Size = New System.Drawing.Size(136, 23)
        Me.txtDay6.TabIndex = 25
        Me.txtDay6.Text = ""
        '
        'CB4
        '
        Me.CB4.Location = New System.Drawing.Point(304, 144)
        Me.CB4.Name = "CB4"
        Me.CB4.Size = New System.Drawing.Size(16, 16)
        Me.CB4.TabIndex = 23
        '
        'txtWeek4
        '
        Me.txtWeek4.BackColor = System.Drawing.Color.White
        Me.txtWeek4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtWeek4.ForeColor = System.Drawing.Color.Black
        Me.txtWeek4.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtWeek4.Location = New System.Drawing.Point(232, 136)
        Me.txtWeek4.Name = "txtWeek4"
        Me.txtWeek4.Size = New System.Drawing.Size(64, 23)
        Me.txtWeek4.TabIndex = 22
        Me.txtWeek4.Text = ""
        '
        'txtDay4
        '
        Me.txtDay4.BackColor = System.Drawing.Color.White
        Me.txtDay4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDay4.ForeColor = System.Drawing.Color.Black
        Me.txtDay4.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtDay4.Location = New System.Drawing.Point(96, 136)
        Me.txtDay4.Name = "txtDay4"
        Me.txtDay4.Size = New System.Drawing.Size(136, 23)
        Me.txtDay4.TabIndex = 21
        Me.txtDay4.Text = ""
        '
        'CB3
        '
        Me.CB3.Location = New System.Drawing.Point(304, 120)
        Me.CB3.Name = "CB3"
        Me.CB3.Size = New System.Drawing.Size(16, 16)
        Me.CB3.TabIndex = 19
        '
        'txtWeek3
        '
        Me.txtWeek3.BackColor = System.Drawing.Color.White
        Me.txtWeek3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtWeek3.ForeColor = System.Drawing.Color.Black
        Me.txtWeek3.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtWeek3.Location = New System.Drawing.Point(232, 112)
        Me.txtWeek3.Name = "txtWeek3"
        Me.txtWeek3.Size = New System.Drawing.Size(64, 23)
        Me.txtWeek3.TabIndex = 18
        Me.txtWeek3.Text = ""
        '
        'txtDay3
        '
        Me.txtDay3.BackColor = System.Drawing.Color.White
        Me.txtDay3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDay3.ForeColor = System.Drawing.Color.Black
        Me.txtDay3.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtDay3.Location = New System.Drawing.Point(96, 112)
        Me.txtDay3.Name = "txtDay3"
        Me.txtDay3.Size = New System.Drawing.Size(136, 23)
        Me.txtDay3.TabIndex = 17
        Me.txtDay3.Text = ""
        '
        'CB2
        '
        Me.CB2.Location = New System.Drawing.Point(304, 96)
        Me.CB2.Name = "CB2"
        Me.CB2.Size = New System.Drawing.Size(16, 16)
        Me.CB2.TabIndex = 15
        '
        'txtWeek2
        '
        Me.txtWeek2.BackColor = System.Drawing.Color.White
        Me.txtWeek2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtWeek2.ForeColor = System.Drawing.Color.Black
        Me.txtWeek2.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtWeek2.Location = New System.Drawing.Point(232, 88)
        Me.txtWeek2.Name = "txtWeek2"
        Me.txtWeek2.Size = New System.Drawing.Size(64, 23)
        Me.txtWeek2.TabIndex = 14
        Me.txtWeek2.Text = ""
        '
        'txtDay2
        '
        Me.txtDay2.BackColor = System.Drawing.Color.White
        Me.txtDay2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDay2.ForeColor = System.Drawing.Color.Black
        Me.txtDay2.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtDay2.Location = New System.Drawing.Point(96, 88)
        Me.txtDay2.Name = "txtDay2"
        Me.txtDay2.Size = New System.Drawing.Size(136, 23)
        Me.txtDay2.TabIndex = 13
        Me.txtDay2.Text = ""
        '
        'CB1
        '
        Me.CB1.Location = New System.Drawing.Point(304, 72)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(16, 16)
        Me.CB1.TabIndex = 11
        '
        'txtWeek1
        '
        Me.txtWeek1.BackColor = System.Drawing.Color.White
        Me.txtWeek1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtWeek1.ForeColor = System.Drawing.Color.Black
        Me.txtWeek1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtWeek1.Location = New System.Drawing.Point(232, 64)
        Me.txtWeek1.Name = "txtWeek1"
        Me.txtWeek1.Size = New System.Drawing.Size(64, 23)
        Me.txtWeek1.TabIndex = 10
        Me.txtWeek1.Text = ""
        '
        'txtDay1
        '
        Me.txtDay1.BackColor = System.Drawing.Color.White
        Me.txtDay1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.txtDay1.ForeColor = System.Drawing.Color.Black
        Me.txtDay1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtDay1.Location = New System.Drawing.Point(96, 64)
        Me.txtDay1.Name = "txtDay1"
        Me.txtDay1.Size = New System.Drawing.Size(136, 23)
        Me.txtDay1.TabIndex = 9
        Me.txtDay1.Text = ""
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.Location = New System.Drawing.Point(224, 48)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(96, 16)
        Me.Label45.TabIndex = 51
        Me.Label45.Text = "スケジュールに転記"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSchedule
        '
        Me.btnSchedule.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnSchedule.Location = New System.Drawing.Point(8, 560)
        Me.btnSchedule.Name = "btnSchedule"
        Me.btnSchedule.Size = New System.Drawing.Size(152, 40)
        Me.btnSchedule.TabIndex = 29
        Me.btnSchedule.Text = "スケジュールに転記"
        '
        'btnPrintNenki
        '
        Me.btnPrintNenki.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnPrintNenki.Location = New System.Drawing.Point(536, 352)
        Me.btnPrintNenki.Name = "btnPrintNenki"
        Me.btnPrintNenki.Size = New System.Drawing.Size(88, 40)
        Me.btnPrintNenki.TabIndex = 33
        Me.btnPrintNenki.Text = "年忌表" & Global.Microsoft.VisualBasic.ChrW(12288) & Global.Microsoft.VisualBasic.ChrW(12288) & Global.Microsoft.VisualBasic.ChrW(12288) & "印刷"
        '
        'btnPrintChuuin1
        '
        Me.btnPrintChuuin1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnPrintChuuin1.Location = New System.Drawing.Point(400, 312)
        Me.btnPrintChuuin1.Name = "btnPrintChuuin1"
        Me.btnPrintChuuin1.Size = New System.Drawing.Size(136, 40)
        Me.btnPrintChuuin1.TabIndex = 30
        '
        'chk90
        '
        Me.chk90.Location = New System.Drawing.Point(240, 541)
        Me.chk90.Name = "chk90"
        Me.chk90.Size = New System.Drawing.Size(16, 16)
        Me.chk90.TabIndex = 116
        '
        'txtYear90
        '
        Me.txtYear90.BackColor = System.Drawing.Color.White
        Me.txtYear90.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear90.ForeColor = System.Drawing.Color.Black
        Me.txtYear90.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtYear90.Location = New System.Drawing.Point(104, 538)
        Me.txtYear90.Name = "txtYear90"
        Me.txtYear90.Size = New System.Drawing.Size(128, 22)
        Me.txtYear90.TabIndex = 115
        Me.txtYear90.Text = ""
        '
        'chk80
        '
        Me.chk80.Location = New System.Drawing.Point(240, 518)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

    Friend WithEvents txtBuddhistName As TextBox
    Friend WithEvents txtBuddhistNameKana As TextBox
    Friend WithEvents txtJapanYear As TextBox
    Friend WithEvents txtFamilyName As TextBox
    Friend WithEvents txtSectionName As TextBox
    Friend WithEvents txtZokugara As TextBox
    Friend WithEvents txtBelieverName As TextBox
    Friend WithEvents btnSelectYear As Button
    Friend WithEvents txtMonth As TextBox
    Friend WithEvents btnSelectHuman As Button
    Friend WithEvents txtDeathAge As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtMemo As TextBox
    Friend WithEvents btnAllsche As Button
    Friend WithEvents btnTaiya As Button
    Friend WithEvents btnChuin As Button
    Friend WithEvents CB9 As CheckBox
    Friend WithEvents txtWeek9 As TextBox
    Friend WithEvents txtDay9 As TextBox
    Friend WithEvents CB8 As CheckBox
    Friend WithEvents txtWeek8 As TextBox
    Friend WithEvents txtDay8 As TextBox
    Friend WithEvents CB5 As CheckBox
    Friend WithEvents txtWeek5 As TextBox
    Friend WithEvents txtDay5 As TextBox
    Friend WithEvents CB7 As CheckBox
    Friend WithEvents txtWeek7 As TextBox
    Friend WithEvents txtDay7 As TextBox
    Friend WithEvents CB6 As CheckBox
    Friend WithEvents txtWeek6 As TextBox
    Friend WithEvents txtDay6 As TextBox
    Friend WithEvents CB4 As CheckBox
    Friend WithEvents txtWeek4 As TextBox
    Friend WithEvents txtDay4 As TextBox
    Friend WithEvents CB3 As CheckBox
    Friend WithEvents txtWeek3 As TextBox
    Friend WithEvents txtDay3 As TextBox
    Friend WithEvents CB2 As CheckBox
    Friend WithEvents txtWeek2 As TextBox
    Friend WithEvents txtDay2 As TextBox
    Friend WithEvents CB1 As CheckBox
    Friend WithEvents txtWeek1 As TextBox
    Friend WithEvents txtDay1 As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents btnSchedule As Button
    Friend WithEvents btnPrintNenki As Button
    Friend WithEvents btnPrintChuuin1 As Button
    Friend WithEvents chk90 As CheckBox
    Friend WithEvents txtYear90 As TextBox
    Friend WithEvents chk80 As CheckBox
    Friend WithEvents txtYear80 As TextBox
    Friend WithEvents chk60 As CheckBox
    Friend WithEvents txtYear60 As TextBox
    Friend WithEvents btnAllsche2 As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents chk130 As CheckBox
    Friend WithEvents chk21 As CheckBox
    Friend WithEvents chk49 As CheckBox
    Friend WithEvents chk70 As CheckBox
    Friend WithEvents chk55 As CheckBox
    Friend WithEvents chk100 As CheckBox
    Friend WithEvents chk47 As CheckBox
    Friend WithEvents chk43 As CheckBox
    Friend WithEvents chk37 As CheckBox
    Friend WithEvents chk33 As CheckBox
    Friend WithEvents chk27 As CheckBox
    Friend WithEvents chk17 As CheckBox
    Friend WithEvents chk25 As CheckBox
    Friend WithEvents chk23 As CheckBox
    Friend WithEvents chk13 As CheckBox
    Friend WithEvents chk7 As CheckBox
    Friend WithEvents chk3 As CheckBox
    Friend WithEvents chk1 As CheckBox
    Friend WithEvents txtYear70 As TextBox
    Friend WithEvents txtYear130 As TextBox
    Friend WithEvents txtYear21 As TextBox
    Friend WithEvents txtYear49 As TextBox
    Friend WithEvents txtYear55 As TextBox
    Friend WithEvents txtYear100 As TextBox
    Friend WithEvents txtYear50 As TextBox
    Friend WithEvents txtYear47 As TextBox
    Friend WithEvents txtYear43 As TextBox
    Friend WithEvents txtYear37 As TextBox
    Friend WithEvents txtYear33 As TextBox
    Friend WithEvents txtYear27 As TextBox
    Friend WithEvents txtYear17 As TextBox
    Friend WithEvents txtYear25 As TextBox
    Friend WithEvents txtYear23 As TextBox
    Friend WithEvents txtYear13 As TextBox
    Friend WithEvents txtYear7 As TextBox
    Friend WithEvents txtYear3 As TextBox
    Friend WithEvents txtYear1 As TextBox
    Friend WithEvents txtAcreName As TextBox
    Friend WithEvents txtAcreLine As TextBox
    Friend WithEvents txtAcreNo As TextBox
    Friend WithEvents txtCharnelSpace As TextBox
    Friend WithEvents txtEver As TextBox
    Friend WithEvents txtHouseNo As TextBox
    Friend WithEvents txtSeireki As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents txtDay As TextBox
    Friend WithEvents txtWeek0 As TextBox
    Friend WithEvents txtDonorName As TextBox
    Friend WithEvents txtHholderName As TextBox
    Friend WithEvents btnRelationshipReflects1 As Button
    Friend WithEvents txtSectionNameOld As TextBox
    Friend WithEvents txtSectionCD As TextBox
    Friend WithEvents txtID As Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As MenuItem
    Friend WithEvents MenuItem2 As MenuItem
    Friend WithEvents MenuItem6 As MenuItem
    Friend WithEvents MenuItem10 As MenuItem
    Friend WithEvents MenuItem3 As MenuItem
    Friend WithEvents MenuItem11 As MenuItem
    Friend WithEvents MenuItem12 As MenuItem
    Friend WithEvents MenuItem13 As MenuItem
    Friend WithEvents MenuItem7 As MenuItem
    Friend WithEvents MenuItem9 As MenuItem
    Friend WithEvents MenuItem14 As MenuItem
    Friend WithEvents MenuItem15 As MenuItem
    Friend WithEvents MenuItem16 As MenuItem
    Friend WithEvents MenuItem17 As MenuItem
    Friend WithEvents MenuItem18 As MenuItem
    Friend WithEvents MenuItem4 As MenuItem
    Friend WithEvents MenuItem19 As MenuItem
    Friend WithEvents MenuItem20 As MenuItem
    Friend WithEvents MenuItem21 As MenuItem
    Friend WithEvents MenuItem5 As MenuItem
    Friend WithEvents CheckKana As CheckBox
    Friend WithEvents lstZokugara As ListBox
    Friend WithEvents btnBuddhist As Button
    Friend WithEvents Label47 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents txt2Day1 As TextBox
    Friend WithEvents txt2Day6 As TextBox
    Friend WithEvents txt2Day2 As TextBox
    Friend WithEvents txt2Day7 As TextBox
    Friend WithEvents txt2Day3 As TextBox
    Friend WithEvents txt2Day8 As TextBox
    Friend WithEvents txt2Day4 As TextBox
    Friend WithEvents txt2Day9 As TextBox
    Friend WithEvents txt2Day5 As TextBox
    Friend WithEvents txtMemo2 As TextBox
    Friend WithEvents btnKazoe As Button
    Friend WithEvents btnMan As Button
    Friend WithEvents cmbJapanYear As ComboBox
    Friend WithEvents Label49 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents btnHumei As Button
    Friend WithEvents btnBikou2 As Button
    Friend WithEvents btnBikou1 As Button
    Friend WithEvents btnTousai As Button
    Friend WithEvents txtBelieverNameKana As TextBox
    Friend WithEvents btnSetaiEdit As Button
    Friend WithEvents btnRegist As Button
    Friend WithEvents lblYear1 As Label
    Friend WithEvents lblYear3 As Label
    Friend WithEvents lblYear7 As Label
    Friend WithEvents lblYear13 As Label
    Friend WithEvents lblYear17 As Label
    Friend WithEvents lblYear21 As Label
    Friend WithEvents lblYear23 As Label
    Friend WithEvents lblYear25 As Label
    Friend WithEvents lblYear27 As Label
    Friend WithEvents lblYear31 As Label
    Friend WithEvents lblYear33 As Label
    Friend WithEvents lblYear37 As Label
    Friend WithEvents lblYear40 As Label
    Friend WithEvents lblYear43 As Label
    Friend WithEvents lblYear47 As Label
    Friend WithEvents lblYear49 As Label
    Friend WithEvents lblYear50 As Label
    Friend WithEvents lblYear55 As Label
    Friend WithEvents lblYear60 As Label
    Friend WithEvents btnBikou3 As Button
    Friend WithEvents txtMemo3 As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents CB10 As CheckBox
    Friend WithEvents ckPostFg As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents btnTanzaku As Button
    Friend WithEvents lblAcreCD As Label
    Friend WithEvents btnDelMeinichi As Button
    Friend WithEvents lblYear61 As Label
    Friend WithEvents lblYear66 As Label
    Friend WithEvents lblYear70 As Label
    Friend WithEvents lblGenzaiID As Label
    Friend WithEvents lblBirthday As Label
    Friend WithEvents txtTeraShubetu As TextBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Panel_BronzeStatue As Panel
    Friend WithEvents btnPrint_BronzeStatue As Button
    Friend WithEvents grboxIhai As GroupBox
    Friend WithEvents chkBonji9 As CheckBox
    Friend WithEvents chkBonji8 As CheckBox
    Friend WithEvents chkBonji7 As CheckBox
    Friend WithEvents chkBonji6 As CheckBox
    Friend WithEvents chkBonji5 As CheckBox
    Friend WithEvents chkBonji4 As CheckBox
    Friend WithEvents chkBonji3 As CheckBox
    Friend WithEvents chkBonji2 As CheckBox
    Friend WithEvents chkBonji1 As CheckBox
    Friend WithEvents lblChuuinYear10 As Label
    Friend WithEvents txtDay10 As TextBox
    Friend WithEvents CB11 As CheckBox
    Friend WithEvents txtWeek10 As TextBox
    Friend WithEvents lblDayName10 As Label
    Friend WithEvents lblChuuinYear4 As Label
    Friend WithEvents lblChuuinYear2 As Label
    Friend WithEvents lblChuuinYear9 As Label
    Friend WithEvents lblChuuinYear8 As Label
    Friend WithEvents lblChuuinYear7 As Label
    Friend WithEvents lblChuuinYear6 As Label
    Friend WithEvents lblChuuinYear5 As Label
    Friend WithEvents lblChuuinYear3 As Label
    Friend WithEvents lblChuuinYear1 As Label
    Friend WithEvents lblDayName1 As Label
    Friend WithEvents lblDayName2 As Label
    Friend WithEvents lblDayName3 As Label
    Friend WithEvents lblDayName4 As Label
    Friend WithEvents lblDayName5 As Label
    Friend WithEvents lblDayName6 As Label
    Friend WithEvents lblDayName7 As Label
    Friend WithEvents lblDayName8 As Label
    Friend WithEvents lblDayName9 As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents chkNenki55 As CheckBox
    Friend WithEvents chkNenki75 As CheckBox
    Friend WithEvents chkNenki66 As CheckBox
    Friend WithEvents chkNenki40 As CheckBox
    Friend WithEvents chkNenki31 As CheckBox
    Friend WithEvents chkNenki61 As CheckBox
    Friend WithEvents chkNenki21 As CheckBox
    Friend WithEvents chkNenki70 As CheckBox
    Friend WithEvents chkNenki100 As CheckBox
    Friend WithEvents chkNenki50 As CheckBox
    Friend WithEvents chkNenki47 As CheckBox
    Friend WithEvents chkNenki43 As CheckBox
    Friend WithEvents chkNenki37 As CheckBox
    Friend WithEvents chkNenki33 As CheckBox
    Friend WithEvents chkNenki27 As CheckBox
    Friend WithEvents chkNenki17 As CheckBox
    Friend WithEvents chkNenki25 As CheckBox
    Friend WithEvents chkNenki23 As CheckBox
    Friend WithEvents chkNenki13 As CheckBox
    Friend WithEvents chkNenki7 As CheckBox
    Friend WithEvents chkNenki3 As CheckBox
    Friend WithEvents chkNenki1 As CheckBox
    Friend WithEvents chkNenki90 As CheckBox
    Friend WithEvents chkNenki80 As CheckBox
    Friend WithEvents chkNenki60 As CheckBox
    Friend WithEvents chkNenki49 As CheckBox
    Friend WithEvents chk75 As CheckBox
    Friend WithEvents txtYear75 As TextBox
    Friend WithEvents lblNName75 As Label
    Friend WithEvents chk66 As CheckBox
    Friend WithEvents chk40 As CheckBox
    Friend WithEvents chk31 As CheckBox
    Friend WithEvents chk61 As CheckBox
    Friend WithEvents chk50 As CheckBox
    Friend WithEvents lblNName130 As Label
    Friend WithEvents lblNName21 As Label
    Friend WithEvents lblNName55 As Label
    Friend WithEvents lblNName49 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents dtCharnelDate As GrapeCity.Win.Input.Date
    Friend WithEvents txtPlat As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents lblMapRegist2 As Label
    Friend WithEvents btnDeleteEver As Button
    Friend WithEvents lblEverID As Label
    Friend WithEvents btnEidaiType As Button
    Friend WithEvents btnBikou4 As Button
    Friend WithEvents txtKakoSuu2 As TextBox
    Friend WithEvents txtKakoSuu1 As TextBox
    Friend WithEvents txtKakoMoji2 As TextBox
    Friend WithEvents txtKakoSuu3 As TextBox
    Friend WithEvents txtKakoMoji1 As TextBox
    Friend WithEvents txtKakoMoji3 As TextBox
    Friend WithEvents ckKakoKubun3 As CheckBox
    Friend WithEvents ckKakoKubun2 As CheckBox
    Friend WithEvents ckKakoKubun1 As CheckBox
    Friend WithEvents lblBuddhistNameReceiptDate As Label
    Friend WithEvents dtBuddhistNameReceiptDate As GrapeCity.Win.Input.Date
    Friend WithEvents dtSougiDate As GrapeCity.Win.Input.Date
    Friend WithEvents btnBikou7 As Button
    Friend WithEvents btnEnd As Button
    Friend WithEvents btnNextRegister As Button
    Friend WithEvents lblYear75 As Label
    Friend WithEvents lblYear80 As Label
    Friend WithEvents lblYear90 As Label
    Friend WithEvents lblYear100 As Label
    Friend WithEvents lblYear130 As Label
    Friend WithEvents lblMapRegist1 As Label
    Friend WithEvents btnPrintChuuin2 As Button
    Friend WithEvents btnHistory2 As Button
    Friend WithEvents btnHistory1 As Button
    Friend WithEvents ckKakoKubun4 As CheckBox
    Friend WithEvents XlsxReportCtrl1 As VBReport6.XlsxReportCtrl
    Friend WithEvents txt2Day10 As TextBox
    Friend WithEvents chklstSex As CheckedListBox
    Friend WithEvents btnUnknownHouse As Button
    Friend WithEvents btnRelationshipReflects2 As Button
    Friend WithEvents lblChangeBeforeFName As Label
    Friend WithEvents chkUndefinedDeathDateFg As CheckBox
    Friend WithEvents btnBirthClear As Button
    Friend WithEvents conYear As System.Data.OleDb.OleDbConnection
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem

End Class
