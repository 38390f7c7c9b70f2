''' <summary>
''' Lets the user pick three sort keys for the list screen named in Module1.SortFormName, then saves
''' the resulting sort expression. On Load, FormInit clears the three list boxes, and
''' FormInitDataSet fills each one with label/key pairs for that screen. The keys come from the
''' Shared arrays below, and many labels come from InitialValues settings. When the sort button is
''' clicked, btnSort_Click turns the three selected keys into table-qualified column terms and joins
''' them with commas into that screen's Module1.SortSave* variable. RegisterInitialValues then
''' writes the same value to caltario.ini, and the form closes. SortFormName must be set before the
''' form loads, because it selects the list contents, the translation and the saved key.
''' </summary>
Public Class frmSort
    ''' <summary>
    ''' Column keys for the frmKako screen, paired by position with the iniText labels in
    ''' FormInitDataSet, so an entry added here needs a label at the same index and a larger loop
    ''' bound. ID1/ID2 and DeathDate1/DeathDate2 are not column names: btnSort_Click turns each pair
    ''' into the ascending and descending form of one column, and HouseholdKana becomes two Believer
    ''' kana columns.
    ''' </summary>
    Private Shared OldText() As String = {"ID1", "ID2", "BuddhistName", "BuddhistNameKana", "DeathDate1", "DeathDate2", "JapanYear", "HouseNo", "FamilyName", "HouseholdKana", "DonorName", "Zokugara", "BelieverName", "BelieverNameKana", "Sex", "DeathAge", "SectionCD", "SectionName", "SectionNameOld", "Memo1", "Memo2", "TYMemo", "EverID", "Ever", "CharnelSpace", "CharnelDate", "AcreCD", "AcreName", "Plat", "AcreLine", "AcreNo", "Birthday", "PostFG", "Memo3", "TeraShubetu", "Moji1", "Moji2", "Moji3", "Suu1", "Suu2", "Suu3", "Kubun1", "Kubun2", "Kubun3", "SougiDate", "SougiPlace", "SougiTeraName", "SougiDoshi", "SougiKiroku", "SougiMemo", "Assortment", "PostalCode", "Address1", "Address2", "Telephone", "Kubun4", "Yagou", "Jyunban1", "BuddhistNameReceiptDate", "UndefinedDeathDateFg"}
    ''' <summary>
    ''' Keys for frmSearchPrint, used unqualified by btnSort_Click, except HouseNo1/HouseNo2
    ''' (ascending/descending HouseNo) and FamilyName, FamilyNameKana and Frontage, which each
    ''' expand to two columns. The loop reads indices 0 to 86, so this array and its label array
    ''' must each hold at least 87 entries in matching order.
    ''' </summary>
    Private Shared BelieverText() As String = {"HouseNo1", "HouseNo2", "FamilyName", "FamilyNameKana", "PostalCode", "Address1", "Address2", "Telephone", "Fax", "PTelephone", "Assortment", "SectionCD", "SectionName", "AcreCD", "AcreName", "AcreFee", "TeraFee", "Yagou", "Memo1", "Memo2", "Memo3", "Bikou1", "Bikou2", "Bikou3", "Yakushoku1", "Yakushoku2", "Yakushoku3", "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "PostFG", "Jyunban1", "Renmei1", "Renmei2", "Renmei3", "RenmeiKB1", "RenmeiKB2", "RenmeiKB3", "TeraShubetu", "Koumoku7", "Koumoku8", "Koumoku9", "Koumoku10", "Koumoku11", "Koumoku12", "Koumoku13", "Koumoku14", "Koumoku15", "MailAddress", "MapUrl", "Kingaku1", "Kingaku2", "BirthDay", "Sex", "CompanyPostalCode", "CompanyAddress1", "CompanyAddress2", "CompanyTelephone", "CompanyFax", "AtenaKB", "LicenseNo", "Plat", "SacredGround", "Frontage", "ApplicationDate", "IssueDate", "AcreFee2", "AcreFee3", "AcreFee4", "AcreBikou1", "AcreBikou2", "AcreBikou3", "BankNo", "BankName", "BranchNo", "BranchName", "AccountType", "AccountNo", "AccountName", "AmountCharge", "ProcessingFg", "Bikou4", "Bikou5", "Renmei4"}
    ''' <summary>
    ''' Keys for frmGenzai; ID1/ID2 encode ascending/descending ID, and the loop reads indices 0 to
    ''' 39.
    ''' </summary>
    Private Shared GenzaiText() As String = {"ID1", "ID2", "FamilyName", "FamilyNameKana", "HouseNo", "Setainushi", "SectionCD", "SectionName", "Zokugara", "BirthDay", "Nenrei", "Seibetsu", "SeizenKaimyou", "SeizenKaimyouKana", "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "Koumoku7", "Koumoku8", "Koumoku9", "Bikou1", "Bikou2", "PostalCode", "Address1", "Address2", "Telephone", "Yakushoku1", "Yakushoku2", "Yakushoku3", "DankaNo", "Eto", "BirthNen", "BirthTuki", "BirthHi", "JapanYear", "Wareki", "PTelephone"}
    ''' <summary>
    ''' Keys for frmNenki when Module1.AppSoftID is not "K", 25 entries read by the 0 to 24 loop.
    ''' Seireki and Tuki expand to several OldPrint date terms, the Believer-side keys get a
    ''' Believer. prefix, and the rest, such as TYFg and Yagou, become OldPrint columns.
    ''' </summary>
    Private Shared NenkiText1() As String = {"Seireki", "Tuki", "HouseNo", "SectionCD", "SectionName", "FamilyNameKana", "TYFg", "Yagou", "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "Koumoku7", "Koumoku8", "Koumoku9", "Koumoku10", "Koumoku11", "Koumoku12", "Koumoku13", "Koumoku14", "Koumoku15", "Assortment", "UndefinedDeathDateFg"}
    ''' <summary>
    ''' Variant used when AppSoftID is "K": the same as NenkiText1 without TYFg and Yagou, 23
    ''' entries for the 0 to 22 loop.
    ''' </summary>
    Private Shared NenkiText2() As String = {"Seireki", "Tuki", "HouseNo", "SectionCD", "SectionName", "FamilyNameKana", "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "Koumoku7", "Koumoku8", "Koumoku9", "Koumoku10", "Koumoku11", "Koumoku12", "Koumoku13", "Koumoku14", "Koumoku15", "Assortment", "UndefinedDeathDateFg"}
    ''' <summary>
    ''' Schedule keys are stored in SortSaveSchedule exactly as they stand, with no prefix or
    ''' expansion.
    ''' </summary>
    Private Shared ScheduleText() As String = {"ID", "ScheDate", "StartTime", "EndTime", "Naiyou", "HouseNo", "HouseName", "Kaimyou", "Basyo", "Memo1"}
    ''' <summary>
    ''' Biboroku keys; Setainushi sorts by the Believer kana name columns, every other key by the
    ''' Biboroku column of the same name.
    ''' </summary>
    Private Shared BiborokuText() As String = {"ID", "HouseNo", "Setainushi", "BiboDate", "Shubetu", "Memo1", "Memo2"}
    ''' <summary>
    ''' Gakki keys; as with Biboroku, Setainushi maps to Believer kana columns and the rest get a
    ''' GakkiMeisai. prefix. The 0 to 26 loop reads 27 entries.
    ''' </summary>
    Private Shared GakkiText() As String = {"ID", "HouseNo", "Setainushi", "Tantou", "MonthOrder", "MonthFalse1", "MonthFalse2", "MonthFalse3", "MonthFalse4", "MonthFalse5", "MonthFalse6", "MonthFalse7", "MonthFalse8", "MonthFalse9", "MonthFalse10", "MonthFalse11", "MonthFalse12", "Kubun", "DayNo", "WeekNo", "WeekDayNo", "TimeKB", "HourNo", "MinuteNo", "Memo1", "Bikou1", "Bikou2"}
    ''' <summary>
    ''' Hoshi keys, used unqualified except FamilyName and FamilyNameKana, which each expand to a
    ''' family/given name pair; the loop reads 44 entries.
    ''' </summary>
    Private Shared HoshiText() As String = {"ID", "FamilyName", "FamilyNameKana", "HouseNo", "Setainushi", "SectionCD", "SectionName", "Zokugara", "BirthDay", "Nenrei", "Seibetsu", "SeizenKaimyou", "SeizenKaimyouKana", "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "Koumoku7", "Koumoku8", "Koumoku9", "Bikou1", "Bikou2", "PostalCode", "Address1", "Address2", "Telephone", "Yakushoku1", "Yakushoku2", "DankaNo", "BirthNen", "BirthTuki", "BirthHi", "JapanYear", "Wareki", "Eto", "KyuuSei", "Kuyou1", "Kuyou2", "ShichiSei", "Jyunban1", "Yakushoku3", "PTelephone"}
    ''' <summary>
    ''' Keys for frmKakoCheck. Unlike OldText it has a single DeathDate key, so that column sorts
    ''' only ascending here, and only ID1/ID2 carry a direction; every other key becomes
    ''' OLD.&lt;key&gt;.
    ''' </summary>
    Private Shared OldCheckText() As String = {"ID", "BuddhistName", "BuddhistNameKana", "DeathDate", "JapanYear", "HouseNo", "FamilyName", "DonorName", "Zokugara", "BelieverName", "BelieverNameKana", "Sex", "DeathAge", "SectionCD", "SectionName", "SectionNameOld", "Memo1", "Memo2", "TYMemo", "EverID", "Ever", "CharnelSpace", "CharnelDate", "AcreCD", "AcreName", "Plat", "AcreLine", "AcreNo", "Birthday", "PostFG", "Memo3", "TeraShubetu", "Moji1", "Moji2", "Moji3", "Suu1", "Suu2", "Suu3", "Kubun1", "Kubun2", "Kubun3", "SougiDate", "SougiPlace", "SougiTeraName", "SougiDoshi", "SougiKiroku", "SougiMemo", "BuddhistNameReceiptDate", "UndefinedDeathDateFg"}
    ''' <summary>
    ''' Anniversary column names, 26 entries indexed in step with Module1.UseNenki and
    ''' Module1.NenkiMark. An entry is offered in the lists only while the UseNenki flag at the same
    ''' index is True, and its label is the NenkiMark text at that index.
    ''' </summary>
    Private Shared NenkiFieldName() As String = {"Nenki1", "Nenki3", "Nenki7", "Nenki13", "Nenki17", "Nenki21", "Nenki23", "Nenki25", "Nenki27", "Nenki31", "Nenki33", "Nenki37", "Nenki40", "Nenki43", "Nenki47", "Nenki49", "Nenki50", "Nenki55", "Nenki60", "Nenki61", "Nenki66", "Nenki70", "Nenki75", "Nenki80", "Nenki90", "Nenki100"}

    ''' <summary>
    ''' Runs from the Load handler: clears old items, binds fresh data, then selects the first key
    ''' of the screen's array in each list. For frmKako that is ID1 in all three lists, so clicking
    ''' sort at once saves "OLD.ID, OLD.ID, OLD.ID".
    ''' </summary>
    Private Sub FormInit()
        Me.lstSort1.Items.Clear()
        Me.lstSort2.Items.Clear()
        Me.lstSort3.Items.Clear()

        FormInitDataSet()

        ' Setting index 0 needs each list to hold at least one item, which holds only when
        ' SortFormName matched a case in FormInitDataSet and binding completed.
        Me.lstSort1.SelectedIndex = 0
        Me.lstSort2.SelectedIndex = 0
        Me.lstSort3.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Builds three separate ArrayLists with the same label/key pairs, one per list box, each with
    ''' its own item class because the lists bind different property names (FName/FID, FName2/FID2,
    ''' FName3/FID3). Labels mix fixed Japanese text with InitialValues settings, so a changed
    ''' setting alters the shown text but not the key that btnSort_Click translates.
    ''' </summary>
    Private Sub FormInitDataSet()
        Try
            Dim dt1 As New ArrayList
            Dim dt2 As New ArrayList
            Dim dt3 As New ArrayList
            ' A SortFormName matching no case leaves all three ArrayLists empty, and they are
            ' still bound below.
            Select Case Module1.SortFormName
                Case "frmKako"
                    Dim iniText As String() = {"通番昇順", "通番降順", InitialValues.IniOld_InitialValues("CultName").ToString, InitialValues.IniOld_InitialValues("CultName").ToString & "カナ", InitialValues.IniOld_InitialValues("MeinichiName").ToString & "古い順", InitialValues.IniOld_InitialValues("MeinichiName").ToString & "新しい順", "和暦", "家番号", InitialValues.IniBeliever_InitialValues("CultType").ToString & "名", InitialValues.IniBeliever_InitialValues("CultType").ToString & "名カナ", InitialValues.IniOld_InitialValues("ChiefMourner").ToString, "続柄", "俗名", "俗名カナ", "性別", InitialValues.IniOld_InitialValues("KyounenName").ToString, "地区コード", "地区名", "過去帳記載地区名", "備考", "備考2", "年忌名", InitialValues.IniOld_InitialValues("KakoEidai").ToString & "番号", InitialValues.IniOld_InitialValues("KakoEidai").ToString, InitialValues.IniOld_InitialValues("KakoNoukotu").ToString, "納骨日", "墓地コード", InitialValues.IniOld_InitialValues("KakoBochi").ToString, "区", "列", "番号", "誕生日", "年忌等の案内をしない", "備考3", "寺種別", InitialValues.IniOld_InitialValues("KakoMoji1").ToString, InitialValues.IniOld_InitialValues("KakoMoji2").ToString, InitialValues.IniOld_InitialValues("KakoMoji3").ToString, InitialValues.IniOld_InitialValues("KakoSuu1").ToString, InitialValues.IniOld_InitialValues("KakoSuu2").ToString, InitialValues.IniOld_InitialValues("KakoSuu3").ToString, InitialValues.IniOld_InitialValues("KakoKubun1").ToString, InitialValues.IniOld_InitialValues("KakoKubun2").ToString, InitialValues.IniOld_InitialValues("KakoKubun3").ToString, "葬儀日付", "葬儀場所", "葬儀寺名", "葬儀導師", "葬儀記録", "葬儀メモ", "種別", "郵便番号", "住所上段", "住所下段", "電話番号", InitialValues.IniOld_InitialValues("KakoKubun4").ToString, InitialValues.IniBeliever_InitialValues("Bikou10").ToString, InitialValues.IniBeliever_InitialValues("BelSuu1").ToString(), InitialValues.IniOld_InitialValues("BuddhistNameReceiptDate").ToString, "命日未確定"}
                    ' iniText(i) and OldText(i) are matched by index. The bound 59 means 60 pairs,
                    ' so both arrays need at least 60 entries in the same order, or a label would
                    ' sort by another label's column.
                    For i As Long = 0 To 59
                        dt1.Add(New clsFieldNames(iniText(i).ToString, OldText(i).ToString))
                        dt2.Add(New clsFieldNames2(iniText(i).ToString, OldText(i).ToString))
                        dt3.Add(New clsFieldNames3(iniText(i).ToString, OldText(i).ToString))
                    Next
                    ' Anniversary columns are appended only when AppSoftID is not "K"; for "K" the
                    ' lists end after the 60 fixed pairs.
                    If Module1.AppSoftID <> "K" Then
                        ' ii runs from 60 to 85 and is shifted back by 60, so it indexes 0 to 25
                        ' of UseNenki, NenkiMark and NenkiFieldName. For ii = 62 the index is 2,
                        ' the key is Nenki7, and it is added only if UseNenki(2) is True. Skipped
                        ' entries leave no gap, so positions after the fixed pairs depend on the
                        ' flags.
                        For ii As Integer = 60 To 85
                            If Module1.UseNenki(ii - 60) = True Then
                                dt1.Add(New clsFieldNames(Module1.NenkiMark(ii - 60), NenkiFieldName(ii - 60)))
                                dt2.Add(New clsFieldNames2(Module1.NenkiMark(ii - 60), NenkiFieldName(ii - 60)))
                                dt3.Add(New clsFieldNames3(Module1.NenkiMark(ii - 60), NenkiFieldName(ii - 60)))
                            End If
                        Next
                    End If

                Case "frmSearchPrint"
                    Dim iniText As String() = {"家番号昇順", "家番号降順", InitialValues.IniBeliever_InitialValues("CultType").ToString & "名", InitialValues.IniBeliever_InitialValues("CultType").ToString & "名カナ", "郵便番号", "住所上段", "住所下段", "電話番号", "FAX", "携帯番号", "種別名", "コード", InitialValues.IniBeliever_InitialValues("BelChiku"), "墓地コード", InitialValues.IniBeliever_InitialValues("BelBochi"), InitialValues.IniBeliever_InitialValues("BelBochikanri"), "護持会費", InitialValues.IniBeliever_InitialValues("Bikou10").ToString, "メモ1", "メモ2", "メモ3", InitialValues.IniBeliever_InitialValues("Bikou1"), InitialValues.IniBeliever_InitialValues("Bikou2"), InitialValues.IniBeliever_InitialValues("Bikou3"), "役職1", "役職2", "役職3", InitialValues.IniBeliever_InitialValues("Koumoku1"), InitialValues.IniBeliever_InitialValues("Koumoku2"), InitialValues.IniBeliever_InitialValues("Koumoku3"), InitialValues.IniBeliever_InitialValues("Koumoku4"), InitialValues.IniBeliever_InitialValues("Koumoku5"), InitialValues.IniBeliever_InitialValues("Koumoku6"), "案内不要", InitialValues.IniBeliever_InitialValues("BelSuu1"), "連名1", "連名2", "連名3", "連名表示1", "連名表示2", "連名表示3", "寺種別", InitialValues.IniBeliever_InitialValues("Koumoku7"), InitialValues.IniBeliever_InitialValues("Koumoku8"), InitialValues.IniBeliever_InitialValues("Koumoku9"), InitialValues.IniBeliever_InitialValues("Koumoku10"), InitialValues.IniBeliever_InitialValues("Koumoku11"), InitialValues.IniBeliever_InitialValues("Koumoku12"), InitialValues.IniBeliever_InitialValues("Koumoku13"), InitialValues.IniBeliever_InitialValues("Koumoku14"), InitialValues.IniBeliever_InitialValues("Koumoku15"), "メールアドレス", "地図URL", InitialValues.IniBeliever_InitialValues("BKingaku1"), InitialValues.IniBeliever_InitialValues("BKingaku2"), "誕生日", "性別", "郵便番号2", "住所上段2", "住所下段2", "電話番号2", "FAX2", "郵送物送付先", "許可番号", "区", "聖地", "間口", "申込日", "発行日", InitialValues.IniBeliever_InitialValues("BKingaku3").ToString, InitialValues.IniBeliever_InitialValues("BKingaku4").ToString, InitialValues.IniBeliever_InitialValues("BKingaku5").ToString, InitialValues.IniBeliever_InitialValues("AcreBikou1").ToString, InitialValues.IniBeliever_InitialValues("AcreBikou2").ToString, InitialValues.IniBeliever_InitialValues("AcreBikou3").ToString, "自動引落銀行番号", "自動引落銀行名", "自動引落支店番号", "自動引落支店名", "自動引落口座種別", "自動引落口座番号", "自動引落名義人", "自動引落金額", "引落処理をする", InitialValues.IniBeliever_InitialValues("Bikou7").ToString, InitialValues.IniBeliever_InitialValues("Bikou8").ToString, InitialValues.IniBeliever_InitialValues("Bikou9").ToString}
                    ' Indices 0 to 86 pair labels with BelieverText; this screen gets no
                    ' anniversary columns.
                    For i As Long = 0 To 86
                        dt1.Add(New clsFieldNames(iniText(i).ToString, BelieverText(i).ToString))
                        dt2.Add(New clsFieldNames2(iniText(i).ToString, BelieverText(i).ToString))
                        dt3.Add(New clsFieldNames3(iniText(i).ToString, BelieverText(i).ToString))
                    Next

                Case "frmGenzai"
                    Dim iniText As String() = {"通番昇順", "通番降順", "氏名", "氏名カナ", "家番号", InitialValues.IniBeliever_InitialValues("CultType").ToString & "名", "地区コード", "地区名", "続柄", "誕生日", "年齢", "性別", InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString, InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString & "カナ", InitialValues.IniNow_InitialValues("GKoumoku1").ToString, InitialValues.IniNow_InitialValues("GKoumoku2").ToString, InitialValues.IniNow_InitialValues("GKoumoku3").ToString, InitialValues.IniNow_InitialValues("GKoumoku4").ToString, InitialValues.IniNow_InitialValues("GKoumoku5").ToString, InitialValues.IniNow_InitialValues("GKoumoku6").ToString, InitialValues.IniNow_InitialValues("GKoumoku7").ToString, InitialValues.IniNow_InitialValues("GKoumoku8").ToString, InitialValues.IniNow_InitialValues("GKoumoku9").ToString, InitialValues.IniNow_InitialValues("GBikou1").ToString, InitialValues.IniNow_InitialValues("GBikou2").ToString, "郵便番号", "住所上段", "住所下段", "電話番号", "役職1", "役職2", "役職3", InitialValues.IniNow_InitialValues("GDankaNo").ToString, "干支", "誕生年", "誕生月", "誕生日", "和暦年", "和暦", "携帯番号"}
                    ' Pairs 40 labels with GenzaiText by index.
                    For i As Long = 0 To 39
                        dt1.Add(New clsFieldNames(iniText(i).ToString, GenzaiText(i).ToString))
                        dt2.Add(New clsFieldNames2(iniText(i).ToString, GenzaiText(i).ToString))
                        dt3.Add(New clsFieldNames3(iniText(i).ToString, GenzaiText(i).ToString))
                    Next

                Case "frmNenki"
                    ' Two label sets depending on AppSoftID. The "K" set lacks the two labels at
                    ' positions 6 and 7 of the other set, which keeps it aligned with NenkiText2,
                    ' where TYFg and Yagou are absent.
                    If Module1.AppSoftID = "K" Then
                        Dim iniText As String() = {"年忌", "月日", "家番号", "地区コード", "地区名", InitialValues.IniBeliever_InitialValues("CultType").ToString & "名カナ", InitialValues.IniBeliever_InitialValues("Koumoku1"), InitialValues.IniBeliever_InitialValues("Koumoku2"), InitialValues.IniBeliever_InitialValues("Koumoku3"), InitialValues.IniBeliever_InitialValues("Koumoku4"), InitialValues.IniBeliever_InitialValues("Koumoku5"), InitialValues.IniBeliever_InitialValues("Koumoku6"), InitialValues.IniBeliever_InitialValues("Koumoku7"), InitialValues.IniBeliever_InitialValues("Koumoku8"), InitialValues.IniBeliever_InitialValues("Koumoku9"), InitialValues.IniBeliever_InitialValues("Koumoku10"), InitialValues.IniBeliever_InitialValues("Koumoku11"), InitialValues.IniBeliever_InitialValues("Koumoku12"), InitialValues.IniBeliever_InitialValues("Koumoku13"), InitialValues.IniBeliever_InitialValues("Koumoku14"), InitialValues.IniBeliever_InitialValues("Koumoku15"), "種別", "命日未確定"}
                        For i As Long = 0 To 22
                            dt1.Add(New clsFieldNames(iniText(i).ToString, NenkiText2(i).ToString))
                            dt2.Add(New clsFieldNames2(iniText(i).ToString, NenkiText2(i).ToString))
                            dt3.Add(New clsFieldNames3(iniText(i).ToString, NenkiText2(i).ToString))
                        Next
                    Else
                        Dim iniText As String() = {"年忌", "月日", "家番号", "地区コード", "地区名", InitialValues.IniBeliever_InitialValues("CultType").ToString & "名カナ", "法要済", InitialValues.IniBeliever_InitialValues("Bikou10").ToString, InitialValues.IniBeliever_InitialValues("Koumoku1"), InitialValues.IniBeliever_InitialValues("Koumoku2"), InitialValues.IniBeliever_InitialValues("Koumoku3"), InitialValues.IniBeliever_InitialValues("Koumoku4"), InitialValues.IniBeliever_InitialValues("Koumoku5"), InitialValues.IniBeliever_InitialValues("Koumoku6"), InitialValues.IniBeliever_InitialValues("Koumoku7"), InitialValues.IniBeliever_InitialValues("Koumoku8"), InitialValues.IniBeliever_InitialValues("Koumoku9"), InitialValues.IniBeliever_InitialValues("Koumoku10"), InitialValues.IniBeliever_InitialValues("Koumoku11"), InitialValues.IniBeliever_InitialValues("Koumoku12"), InitialValues.IniBeliever_InitialValues("Koumoku13"), InitialValues.IniBeliever_InitialValues("Koumoku14"), InitialValues.IniBeliever_InitialValues("Koumoku15"), "種別", "命日未確定"}
                        For i As Long = 0 To 24
                            dt1.Add(New clsFieldNames(iniText(i).ToString, NenkiText1(i).ToString))
                            dt2.Add(New clsFieldNames2(iniText(i).ToString, NenkiText1(i).ToString))
                            dt3.Add(New clsFieldNames3(iniText(i).ToString, NenkiText1(i).ToString))
                        Next
                    End If

                Case "frmScheduleList"
                    Dim iniText As String() = {"通番", "日付", "開始時間", "終了時間", "内容", "家番号", InitialValues.IniBeliever_InitialValues("CultType").ToString & "名", InitialValues.IniOld_InitialValues("CultName").ToString, "場所", "メモ"}
                    ' Ten schedule pairs; these keys later pass into the sort string unchanged.
                    For i As Long = 0 To 9
                        dt1.Add(New clsFieldNames(iniText(i).ToString, ScheduleText(i).ToString))
                        dt2.Add(New clsFieldNames2(iniText(i).ToString, ScheduleText(i).ToString))
                        dt3.Add(New clsFieldNames3(iniText(i).ToString, ScheduleText(i).ToString))
                    Next

                Case "frmBiborokuList"
                    Dim iniText As String() = {"通番", "家番号", InitialValues.IniBeliever_InitialValues("CultType").ToString & "名", "日付", "種別", "メモ1", "メモ2"}
                    ' Seven Biboroku pairs matched by index.
                    For i As Long = 0 To 6
                        dt1.Add(New clsFieldNames(iniText(i).ToString, BiborokuText(i).ToString))
                        dt2.Add(New clsFieldNames2(iniText(i).ToString, BiborokuText(i).ToString))
                        dt3.Add(New clsFieldNames3(iniText(i).ToString, BiborokuText(i).ToString))
                    Next

                Case "frmGakkiList"
                    Dim iniText As String() = {"通番", "家番号", InitialValues.IniBeliever_InitialValues("CultType").ToString & "名", "担当者", "指定月区分", "1月", "2月", "3月", "4月", "5月", "6月", "7月", "8月", "9月", "10月", "11月", "12月", "月参り区分", "指定日", "指定週", "指定曜日", "時間", "時", "分", "メモ", InitialValues.IniNow_InitialValues("GakkiBikou1").ToString, InitialValues.IniNow_InitialValues("GakkiBikou2").ToString}
                    ' 27 Gakki pairs, including the twelve monthly flags MonthFalse1 to
                    ' MonthFalse12.
                    For i As Long = 0 To 26
                        dt1.Add(New clsFieldNames(iniText(i).ToString, GakkiText(i).ToString))
                        dt2.Add(New clsFieldNames2(iniText(i).ToString, GakkiText(i).ToString))
                        dt3.Add(New clsFieldNames3(iniText(i).ToString, GakkiText(i).ToString))
                    Next

                Case "frmHoshi"
                    Dim iniText As String() = {"通番", "氏名", "氏名カナ", "家番号", InitialValues.IniBeliever_InitialValues("CultType").ToString & "名", "地区コード", "地区名", "続柄", "誕生日", "年齢", "性別", InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString, InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString & "カナ", InitialValues.IniNow_InitialValues("GKoumoku1").ToString, InitialValues.IniNow_InitialValues("GKoumoku2").ToString, InitialValues.IniNow_InitialValues("GKoumoku3").ToString, InitialValues.IniNow_InitialValues("GKoumoku4").ToString, InitialValues.IniNow_InitialValues("GKoumoku5").ToString, InitialValues.IniNow_InitialValues("GKoumoku6").ToString, InitialValues.IniNow_InitialValues("GKoumoku7").ToString, InitialValues.IniNow_InitialValues("GKoumoku8").ToString, InitialValues.IniNow_InitialValues("GKoumoku9").ToString, InitialValues.IniNow_InitialValues("GBikou1").ToString, InitialValues.IniNow_InitialValues("GBikou2").ToString, "郵便番号", "住所上段", "住所下段", "電話番号", "役職1", "役職2", InitialValues.IniNow_InitialValues("GDankaNo").ToString, "誕生年", "誕生月", "誕生日", "和暦年", "和暦", "干支", "九星", "九曜1", "九曜2", "七星", "世帯並び順", "役職3", "携帯番号"}
                    ' 44 Hoshi pairs matched by index with HoshiText.
                    For i As Long = 0 To 43
                        dt1.Add(New clsFieldNames(iniText(i).ToString, HoshiText(i).ToString))
                        dt2.Add(New clsFieldNames2(iniText(i).ToString, HoshiText(i).ToString))
                        dt3.Add(New clsFieldNames3(iniText(i).ToString, HoshiText(i).ToString))
                    Next

                Case "frmKakoCheck"
                    Dim iniText As String() = {"通番", InitialValues.IniOld_InitialValues("CultName").ToString, InitialValues.IniOld_InitialValues("CultName").ToString & "カナ", InitialValues.IniOld_InitialValues("MeinichiName").ToString, "和暦", "家番号", InitialValues.IniBeliever_InitialValues("CultType").ToString & "名", InitialValues.IniOld_InitialValues("ChiefMourner").ToString, "続柄", "俗名", "俗名フリガナ", "性別", InitialValues.IniOld_InitialValues("KyounenName").ToString, "地区コード", "地区名", "過去帳記載地区名", "備考", "備考2", "年忌名", InitialValues.IniOld_InitialValues("KakoEidai").ToString & "番号", InitialValues.IniOld_InitialValues("KakoEidai").ToString, InitialValues.IniOld_InitialValues("KakoNoukotu").ToString, "納骨日", "墓地コード", InitialValues.IniOld_InitialValues("KakoBochi").ToString, "区", "列", "番号", "誕生日", "年忌等の案内をしない", "備考3", "寺種別", InitialValues.IniOld_InitialValues("KakoMoji1").ToString, InitialValues.IniOld_InitialValues("KakoMoji2").ToString, InitialValues.IniOld_InitialValues("KakoMoji3").ToString, InitialValues.IniOld_InitialValues("KakoSuu1").ToString, InitialValues.IniOld_InitialValues("KakoSuu2").ToString, InitialValues.IniOld_InitialValues("KakoSuu3").ToString, InitialValues.IniOld_InitialValues("KakoKubun1").ToString, InitialValues.IniOld_InitialValues("KakoKubun2").ToString, InitialValues.IniOld_InitialValues("KakoKubun3").ToString, "葬儀日付", "葬儀場所", "葬儀寺名", "葬儀導師", "葬儀記録", "葬儀メモ", InitialValues.IniOld_InitialValues("BuddhistNameReceiptDate").ToString(), "命日未確定"}
                    ' 49 pairs matched with OldCheckText (indices 0 to 48) before the anniversary
                    ' tail.
                    For i As Long = 0 To 48
                        dt1.Add(New clsFieldNames(iniText(i).ToString, OldCheckText(i).ToString))
                        dt2.Add(New clsFieldNames2(iniText(i).ToString, OldCheckText(i).ToString))
                        dt3.Add(New clsFieldNames3(iniText(i).ToString, OldCheckText(i).ToString))
                    Next
                    If Module1.AppSoftID <> "K" Then
                        ' Same anniversary tail as frmKako but shifted by 49: ii from 49 to 73
                        ' gives indices 0 to 24, so for ii = 73 the key is NenkiFieldName(24),
                        ' Nenki90.
                        For ii As Integer = 49 To 73
                            If Module1.UseNenki(ii - 49) = True Then
                                dt1.Add(New clsFieldNames(Module1.NenkiMark(ii - 49), NenkiFieldName(ii - 49)))
                                dt2.Add(New clsFieldNames2(Module1.NenkiMark(ii - 49), NenkiFieldName(ii - 49)))
                                dt3.Add(New clsFieldNames3(Module1.NenkiMark(ii - 49), NenkiFieldName(ii - 49)))
                            End If
                        Next
                    End If
            End Select
            ' Each list shows the label and returns the key as SelectedValue; btnSort_Click relies
            ' on SelectedValue being that key string.
            With Me.lstSort1
                .DisplayMember = "FName"
                .ValueMember = "FID"
                .DataSource = dt1
            End With
            With Me.lstSort2
                .DisplayMember = "FName2"
                .ValueMember = "FID2"
                .DataSource = dt2
            End With
            With Me.lstSort3
                .DisplayMember = "FName3"
                .ValueMember = "FID3"
                .DataSource = dt3
            End With
        Catch ex As Exception
            ' Any exception while building labels or binding is shown under the title フィールド名設定 and
            ' not rethrown. If it happens before the binding, the lists stay unbound.
            MessageBox.Show(ex.Message, "フィールド名設定", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Writes only the sort string of the current SortFormName, under section Startup of
    ''' caltario.ini, with a key matching the Module1 variable name. It reads the value
    ''' btnSort_Click has just stored, so it must run after that assignment; an unmatched name
    ''' writes nothing.
    ''' </summary>
    Private Sub RegisterInitialValues()
        Try

            ' The settings file is caltario.ini in SaraPath.
            Dim path As Object = Module1.SaraPath & "\caltario.ini"
            Select Case Module1.SortFormName
                Case "frmKako"
                    VariableList.Module1.WritePrivateProfileString("Startup", "SortSaveOld", Module1.SortSaveOld, path.ToString)
                Case "frmSearchPrint"
                    VariableList.Module1.WritePrivateProfileString("Startup", "SortSaveBel", Module1.SortSaveBel, path.ToString)
                Case "frmGenzai"
                    VariableList.Module1.WritePrivateProfileString("Startup", "SortSaveGenzai", Module1.SortSaveGenzai, path.ToString)
                Case "frmNenki"
                    VariableList.Module1.WritePrivateProfileString("Startup", "SortSaveNenki", Module1.SortSaveNenki, path.ToString)
                Case "frmScheduleList"
                    VariableList.Module1.WritePrivateProfileString("Startup", "SortSaveSchedule", Module1.SortSaveSchedule, path.ToString)
                Case "frmBiborokuList"
                    VariableList.Module1.WritePrivateProfileString("Startup", "SortSaveBiboroku", Module1.SortSaveBiboroku, path.ToString)
                Case "frmGakkiList"
                    VariableList.Module1.WritePrivateProfileString("Startup", "SortSaveGakki", Module1.SortSaveGakki, path.ToString)
                Case "frmHoshi"
                    VariableList.Module1.WritePrivateProfileString("Startup", "SortSaveHoshi", Module1.SortSaveHoshi, path.ToString)
                Case "frmKakoCheck"
                    VariableList.Module1.WritePrivateProfileString("Startup", "SortSaveOldCheck", Module1.SortSaveOldCheck, path.ToString)
            End Select

        Catch ex As Exception
            ' Write failures show a warning and are not rethrown, so btnSort_Click still closes
            ' the form. The in-memory Module1 value stays set even if the file was not updated.
            MessageBox.Show(ex.Message, "INIファイル書出し", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' The lists are filled on Load, so Module1.SortFormName only has to be set before the form is
    ''' shown.
    ''' </summary>
    Private Sub frmSort_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        FormInit()
    End Sub

    ''' <summary>
    ''' Turns the three selected keys into one comma-separated, ORDER BY-style string for the
    ''' current screen, stores it in that screen's Module1.SortSave* variable, saves it and closes.
    ''' All three lists use the same translation rules. A key that expands to several terms adds all
    ''' of them, so the result can hold more than three terms, and picking the same key twice
    ''' repeats it.
    ''' </summary>
    Private Sub btnSort_Click(sender As System.Object, e As System.EventArgs) Handles btnSort.Click

        ' SelectedValue is the key from the screen's text array, not the displayed label.
        Dim wrCell1 As String = Me.lstSort1.SelectedValue
        Dim wrCell2 As String = Me.lstSort2.SelectedValue
        Dim wrCell3 As String = Me.lstSort3.SelectedValue

        Dim bunsyou1 As String = ""
        Dim bunsyou2 As String = ""
        Dim bunsyou3 As String = ""

        Select Case Module1.SortFormName
            Case "frmKako"
                ' Direction-coded keys (ID1/ID2, DeathDate1/DeathDate2) become ascending or
                ' descending terms, and the keys in the first Case are read from Believer.
                ' HouseholdKana expands to two Believer kana columns, and everything else,
                ' including Nenki keys, becomes an OLD column. Example: ID2 gives "OLD.ID DESC"
                ' and HouseholdKana gives "Believer.FamilyNameKana, Believer.NameKana".
                Select Case wrCell1
                    Case "Assortment", "PostalCode", "Address1", "Address2", "Telephone", "Yagou", "Jyunban1"
                        bunsyou1 = "Believer." & wrCell1
                    Case "HouseholdKana"
                        bunsyou1 = "Believer.FamilyNameKana, Believer.NameKana"
                    Case "ID1"
                        bunsyou1 = "OLD.ID"
                    Case "ID2"
                        bunsyou1 = "OLD.ID DESC"
                    Case "DeathDate1"
                        bunsyou1 = "OLD.DeathDate"
                    Case "DeathDate2"
                        bunsyou1 = "OLD.DeathDate DESC"
                    Case Else
                        bunsyou1 = "OLD." & wrCell1
                End Select

                ' Same rules for the second selection; for example DeathDate1 gives
                ' "OLD.DeathDate" and Nenki7 gives "OLD.Nenki7".
                Select Case wrCell2
                    Case "Assortment", "PostalCode", "Address1", "Address2", "Telephone", "Yagou", "Jyunban1"
                        bunsyou2 = "Believer." & wrCell2
                    Case "HouseholdKana"
                        bunsyou2 = "Believer.FamilyNameKana, Believer.NameKana"
                    Case "ID1"
                        bunsyou2 = "OLD.ID"
                    Case "ID2"
                        bunsyou2 = "OLD.ID DESC"
                    Case "DeathDate1"
                        bunsyou2 = "OLD.DeathDate"
                    Case "DeathDate2"
                        bunsyou2 = "OLD.DeathDate DESC"
                    Case Else
                        bunsyou2 = "OLD." & wrCell2
                End Select

                ' Same rules for the third selection, so each list can independently expand to two
                ' terms.
                Select Case wrCell3
                    Case "Assortment", "PostalCode", "Address1", "Address2", "Telephone", "Yagou", "Jyunban1"
                        bunsyou3 = "Believer." & wrCell3
                    Case "HouseholdKana"
                        bunsyou3 = "Believer.FamilyNameKana, Believer.NameKana"
                    Case "ID1"
                        bunsyou3 = "OLD.ID"
                    Case "ID2"
                        bunsyou3 = "OLD.ID DESC"
                    Case "DeathDate1"
                        bunsyou3 = "OLD.DeathDate"
                    Case "DeathDate2"
                        bunsyou3 = "OLD.DeathDate DESC"
                    Case Else
                        bunsyou3 = "OLD." & wrCell3
                End Select

                ' Joins three parts with ", ". Example: ID2, DeathDate1 and HouseholdKana give
                ' "OLD.ID DESC, OLD.DeathDate, Believer.FamilyNameKana, Believer.NameKana".
                Module1.SortSaveOld = bunsyou1 & ", " & bunsyou2 & ", " & bunsyou3

            Case "frmSearchPrint"
                ' Believer list columns are used unqualified; HouseNo1/HouseNo2 give the
                ' direction, and the name and frontage keys each expand to two columns.
                Select Case wrCell1
                    Case "HouseNo1"
                        bunsyou1 = "HouseNo"
                    Case "HouseNo2"
                        bunsyou1 = "HouseNo DESC"
                    Case "FamilyName"
                        bunsyou1 = "FamilyName, Name"
                    Case "FamilyNameKana"
                        bunsyou1 = "FamilyNameKana, NameKana"
                    Case "Frontage"
                        bunsyou1 = "Frontage1, Frontage2"
                    Case Else
                        bunsyou1 = wrCell1
                End Select

                ' Second selection, same mapping; Frontage gives "Frontage1, Frontage2".
                Select Case wrCell2
                    Case "HouseNo1"
                        bunsyou2 = "HouseNo"
                    Case "HouseNo2"
                        bunsyou2 = "HouseNo DESC"
                    Case "FamilyName"
                        bunsyou2 = "FamilyName, Name"
                    Case "FamilyNameKana"
                        bunsyou2 = "FamilyNameKana, NameKana"
                    Case "Frontage"
                        bunsyou2 = "Frontage1, Frontage2"
                    Case Else
                        bunsyou2 = wrCell2
                End Select

                ' Third selection, same mapping as the first two.
                Select Case wrCell3
                    Case "HouseNo1"
                        bunsyou3 = "HouseNo"
                    Case "HouseNo2"
                        bunsyou3 = "HouseNo DESC"
                    Case "FamilyName"
                        bunsyou3 = "FamilyName, Name"
                    Case "FamilyNameKana"
                        bunsyou3 = "FamilyNameKana, NameKana"
                    Case "Frontage"
                        bunsyou3 = "Frontage1, Frontage2"
                    Case Else
                        bunsyou3 = wrCell3
                End Select

                ' Example: FamilyNameKana, HouseNo2 and Telephone give "FamilyNameKana, NameKana,
                ' HouseNo DESC, Telephone".
                Module1.SortSaveBel = bunsyou1 & ", " & bunsyou2 & ", " & bunsyou3

            Case "frmGenzai"
                ' ID1/ID2 choose ascending or descending ID, and the name keys expand to family
                ' plus given name. Other keys, such as BirthDay or Nenrei, pass through
                ' unqualified.
                Select Case wrCell1
                    Case "ID1"
                        bunsyou1 = "ID"
                    Case "ID2"
                        bunsyou1 = "ID DESC"
                    Case "FamilyName"
                        bunsyou1 = "FamilyName, Name"
                    Case "FamilyNameKana"
                        bunsyou1 = "FamilyNameKana, NameKana"
                    Case Else
                        bunsyou1 = wrCell1
                End Select

                Select Case wrCell2
                    Case "ID1"
                        bunsyou2 = "ID"
                    Case "ID2"
                        bunsyou2 = "ID DESC"
                    Case "FamilyName"
                        bunsyou2 = "FamilyName, Name"
                    Case "FamilyNameKana"
                        bunsyou2 = "FamilyNameKana, NameKana"
                    Case Else
                        bunsyou2 = wrCell2
                End Select

                Select Case wrCell3
                    Case "ID1"
                        bunsyou3 = "ID"
                    Case "ID2"
                        bunsyou3 = "ID DESC"
                    Case "FamilyName"
                        bunsyou3 = "FamilyName, Name"
                    Case "FamilyNameKana"
                        bunsyou3 = "FamilyNameKana, NameKana"
                    Case Else
                        bunsyou3 = wrCell3
                End Select

                ' Example: ID2, FamilyName and Nenrei give "ID DESC, FamilyName, Name, Nenrei".
                Module1.SortSaveGenzai = bunsyou1 & ", " & bunsyou2 & ", " & bunsyou3

            Case "frmNenki"
                ' Seireki sorts the year descending and then month and day ascending, Tuki sorts
                ' month then day, and the listed keys are Believer columns. Keys not listed, such
                ' as FamilyNameKana, TYFg, Yagou and UndefinedDeathDateFg, become OldPrint
                ' columns.
                Select Case wrCell1
                    Case "Seireki"
                        bunsyou1 = "OldPrint.Seireki DESC, OldPrint.Tuki, OldPrint.Hi"
                    Case "Tuki"
                        bunsyou1 = "OldPrint.Tuki, OldPrint.Hi"
                    Case "HouseNo", "SectionCD", "SectionName", "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "Koumoku7", "Koumoku8", "Koumoku9", "Koumoku10", "Koumoku11", "Koumoku12", "Koumoku13", "Koumoku14", "Koumoku15", "Assortment"
                        bunsyou1 = "Believer." & wrCell1
                    Case Else
                        bunsyou1 = "OldPrint." & wrCell1
                End Select

                ' Second selection, same mapping; a second Seireki or Tuki choice repeats the
                ' OldPrint date terms.
                Select Case wrCell2
                    Case "Seireki"
                        bunsyou2 = "OldPrint.Seireki DESC, OldPrint.Tuki, OldPrint.Hi"
                    Case "Tuki"
                        bunsyou2 = "OldPrint.Tuki, OldPrint.Hi"
                    Case "HouseNo", "SectionCD", "SectionName", "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "Koumoku7", "Koumoku8", "Koumoku9", "Koumoku10", "Koumoku11", "Koumoku12", "Koumoku13", "Koumoku14", "Koumoku15", "Assortment"
                        bunsyou2 = "Believer." & wrCell2
                    Case Else
                        bunsyou2 = "OldPrint." & wrCell2
                End Select

                ' Third selection, same mapping.
                Select Case wrCell3
                    Case "Seireki"
                        bunsyou3 = "OldPrint.Seireki DESC, OldPrint.Tuki, OldPrint.Hi"
                    Case "Tuki"
                        bunsyou3 = "OldPrint.Tuki, OldPrint.Hi"
                    Case "HouseNo", "SectionCD", "SectionName", "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "Koumoku7", "Koumoku8", "Koumoku9", "Koumoku10", "Koumoku11", "Koumoku12", "Koumoku13", "Koumoku14", "Koumoku15", "Assortment"
                        bunsyou3 = "Believer." & wrCell3
                    Case Else
                        bunsyou3 = "OldPrint." & wrCell3
                End Select

                ' Example: Seireki, HouseNo and Tuki give "OldPrint.Seireki DESC, OldPrint.Tuki,
                ' OldPrint.Hi, Believer.HouseNo, OldPrint.Tuki, OldPrint.Hi".
                Module1.SortSaveNenki = bunsyou1 & ", " & bunsyou2 & ", " & bunsyou3

            Case "frmScheduleList"
                ' No translation: ScheDate, StartTime and ID give "ScheDate, StartTime, ID".
                Module1.SortSaveSchedule = wrCell1 & ", " & wrCell2 & ", " & wrCell3

            Case "frmBiborokuList"
                ' Setainushi is the only key sorted from Believer, by kana family and given name;
                ' others use the Biboroku column of the same name.
                Select Case wrCell1
                    Case "Setainushi"
                        bunsyou1 = "Believer.FamilyNameKana, Believer.NameKana"
                    Case Else
                        bunsyou1 = "Biboroku." & wrCell1
                End Select

                Select Case wrCell2
                    Case "Setainushi"
                        bunsyou2 = "Believer.FamilyNameKana, Believer.NameKana"
                    Case Else
                        bunsyou2 = "Biboroku." & wrCell2
                End Select

                Select Case wrCell3
                    Case "Setainushi"
                        bunsyou3 = "Believer.FamilyNameKana, Believer.NameKana"
                    Case Else
                        bunsyou3 = "Biboroku." & wrCell3
                End Select

                ' Example: BiboDate, Setainushi and ID give "Biboroku.BiboDate,
                ' Believer.FamilyNameKana, Believer.NameKana, Biboroku.ID".
                Module1.SortSaveBiboroku = bunsyou1 & ", " & bunsyou2 & ", " & bunsyou3

            Case "frmGakkiList"
                ' Same pattern as Biboroku with GakkiMeisai as the table, so a month flag such as
                ' MonthFalse3 sorts as GakkiMeisai.MonthFalse3.
                Select Case wrCell1
                    Case "Setainushi"
                        bunsyou1 = "Believer.FamilyNameKana, Believer.NameKana"
                    Case Else
                        bunsyou1 = "GakkiMeisai." & wrCell1
                End Select

                Select Case wrCell2
                    Case "Setainushi"
                        bunsyou2 = "Believer.FamilyNameKana, Believer.NameKana"
                    Case Else
                        bunsyou2 = "GakkiMeisai." & wrCell2
                End Select

                Select Case wrCell3
                    Case "Setainushi"
                        bunsyou3 = "Believer.FamilyNameKana, Believer.NameKana"
                    Case Else
                        bunsyou3 = "GakkiMeisai." & wrCell3
                End Select

                ' Example: Tantou, Setainushi and DayNo give "GakkiMeisai.Tantou,
                ' Believer.FamilyNameKana, Believer.NameKana, GakkiMeisai.DayNo".
                Module1.SortSaveGakki = bunsyou1 & ", " & bunsyou2 & ", " & bunsyou3

            Case "frmHoshi"
                ' There is no ID direction pair for this screen: ID sorts ascending and
                ' unqualified, and only the two name keys expand.
                Select Case wrCell1
                    Case "FamilyName"
                        bunsyou1 = "FamilyName, Name"
                    Case "FamilyNameKana"
                        bunsyou1 = "FamilyNameKana, NameKana"
                    Case Else
                        bunsyou1 = wrCell1
                End Select

                Select Case wrCell2
                    Case "FamilyName"
                        bunsyou2 = "FamilyName, Name"
                    Case "FamilyNameKana"
                        bunsyou2 = "FamilyNameKana, NameKana"
                    Case Else
                        bunsyou2 = wrCell2
                End Select

                Select Case wrCell3
                    Case "FamilyName"
                        bunsyou3 = "FamilyName, Name"
                    Case "FamilyNameKana"
                        bunsyou3 = "FamilyNameKana, NameKana"
                    Case Else
                        bunsyou3 = wrCell3
                End Select

                ' Example: FamilyNameKana, Eto and ID give "FamilyNameKana, NameKana, Eto, ID".
                Module1.SortSaveHoshi = bunsyou1 & ", " & bunsyou2 & ", " & bunsyou3

            Case "frmKakoCheck"
                ' Only ID1/ID2 are special; DeathDate and the Nenki keys pass through as
                ' OLD.<key>.
                Select Case wrCell1
                    Case "ID1"
                        bunsyou1 = "OLD.ID"
                    Case "ID2"
                        bunsyou1 = "OLD.ID DESC"
                    Case Else
                        bunsyou1 = "OLD." & wrCell1
                End Select

                Select Case wrCell2
                    Case "ID1"
                        bunsyou2 = "OLD.ID"
                    Case "ID2"
                        bunsyou2 = "OLD.ID DESC"
                    Case Else
                        bunsyou2 = "OLD." & wrCell2
                End Select

                Select Case wrCell3
                    Case "ID1"
                        bunsyou3 = "OLD.ID"
                    Case "ID2"
                        bunsyou3 = "OLD.ID DESC"
                    Case Else
                        bunsyou3 = "OLD." & wrCell3
                End Select

                ' Example: ID2, DeathDate and Nenki33 give "OLD.ID DESC, OLD.DeathDate,
                ' OLD.Nenki33".
                Module1.SortSaveOldCheck = bunsyou1 & ", " & bunsyou2 & ", " & bunsyou3

        End Select
        ' Saves after the Module1 variable is updated, because RegisterInitialValues reads it. For
        ' an unmatched SortFormName nothing is set or written, and the form closes either way.
        RegisterInitialValues()
        Me.Close()
    End Sub

End Class
