''' <summary>
''' This is the print preview form. Each Print* routine builds the ParameterFields one family of
''' reports expects and puts them on CrystalReportViewer1. Load chooses a routine from the caller
''' flag PrintfromFG and from text in the report file name, then opens that file in the viewer.
''' </summary>
Public Class frmPrintSara

    ''' <summary>
    ''' Designer constructor. The base Form is built first, then InitializeComponent creates the
    ''' form's controls, CrystalReportViewer1 among them. Every Print* routine and frmPrintSara_Load
    ''' write to that viewer, so none of them may run before this constructor has finished.
    ''' </summary>
    Public Sub New()
        ' The base constructor has to run before InitializeComponent, because the designer code
        ' sets properties on, and adds controls to, the Form that this call creates.
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' This routine builds the 47 parameters used by the 中陰年忌表 reports. They are the deceased's
    ''' details; the fourteen NDay dates and fourteen NName labels, from 一七日 through 七十回忌; the
    ''' temple's post code, address, name, phone and 山号; and title and option strings from the
    ''' settings. Every parameter takes the same steps: a ParameterField, a ParameterFieldName equal
    ''' to the report's parameter name, one discrete value added to CurrentValues, and an Add into
    ''' cr. Leaving out any step means the report gets no value under that name. The values come
    ''' from shared fields that the calling screen fills before this form opens.
    ''' </summary>
    Private Sub PrintChuuinNenki()
        ' The whole build sits in one Try, and the viewer is assigned only on the last lines. So
        ' any exception on the way, such as ToString on a Nothing shared field, leaves
        ' ParameterFieldInfo exactly as it was before this call, and only the message below is
        ' shown.
        Try
            ' A new local collection on every call, so nothing from an earlier preview or from
            ' another Print* routine is carried into it. It is filled with all 47 fields and only
            ' then handed to the viewer.
            Dim cr As New CrystalDecisions.Shared.ParameterFields()                 'パラメータフィールドコレクション
            ' Each report parameter gets one ParameterField here and one ParameterDiscreteValue of
            ' the same stem further down, for example KaimyouValue with KaimyouDiscreteValue. The
            ' pairing is made only by hand, so adding a parameter means six edits: both
            ' declarations, the name, the value, the CurrentValues.Add and the cr.Add.
            Dim KaimyouValue As New CrystalDecisions.Shared.ParameterField()        '回目の値
            Dim ZokumyouValue As New CrystalDecisions.Shared.ParameterField()       '続柄回目の値
            Dim MeinichiValue As New CrystalDecisions.Shared.ParameterField()       '命日
            Dim SeshuValue As New CrystalDecisions.Shared.ParameterField()          '施主
            Dim ZokugaraValue As New CrystalDecisions.Shared.ParameterField()       '続柄
            Dim KyounenValue As New CrystalDecisions.Shared.ParameterField()          '教暦設定 共通項目
            ' The fourteen NDay fields use the numbers 1, 3, 7, 13, 17, 23, 25, 27, 33, 37, 43,
            ' 47, 50 and 70. The NName group that follows uses the same numbers in the same order,
            ' and every later block keeps that order, so the nth date and the nth label share a
            ' number.
            Dim NDay1Value As New CrystalDecisions.Shared.ParameterField()          '一七日
            Dim NDay3Value As New CrystalDecisions.Shared.ParameterField()          '三七日
            Dim NDay7Value As New CrystalDecisions.Shared.ParameterField()          '七七日
            Dim NDay13Value As New CrystalDecisions.Shared.ParameterField()          '十三回忌
            Dim NDay17Value As New CrystalDecisions.Shared.ParameterField()          '十七回忌
            Dim NDay23Value As New CrystalDecisions.Shared.ParameterField()          '二十三回忌
            Dim NDay25Value As New CrystalDecisions.Shared.ParameterField()          '二十五回忌
            Dim NDay27Value As New CrystalDecisions.Shared.ParameterField()          '二十七回忌
            Dim NDay33Value As New CrystalDecisions.Shared.ParameterField()          '三十三回忌
            Dim NDay37Value As New CrystalDecisions.Shared.ParameterField()          '三十七回忌
            Dim NDay43Value As New CrystalDecisions.Shared.ParameterField()          '四十三回忌
            Dim NDay47Value As New CrystalDecisions.Shared.ParameterField()          '四十七回忌
            Dim NDay50Value As New CrystalDecisions.Shared.ParameterField()          '五十回忌
            Dim NDay70Value As New CrystalDecisions.Shared.ParameterField()          '七十回忌
            ' The label fields. A label is tied to its date only through the number both parameter
            ' names share, for example 13Name with 13Day; nothing else links them.
            Dim NName1Value As New CrystalDecisions.Shared.ParameterField()          '一七日
            Dim NName3Value As New CrystalDecisions.Shared.ParameterField()          '三七日
            Dim NName7Value As New CrystalDecisions.Shared.ParameterField()          '七七日
            Dim NName13Value As New CrystalDecisions.Shared.ParameterField()          '十三回忌
            Dim NName17Value As New CrystalDecisions.Shared.ParameterField()          '十七回忌
            Dim NName23Value As New CrystalDecisions.Shared.ParameterField()          '二十三回忌
            Dim NName25Value As New CrystalDecisions.Shared.ParameterField()          '二十五回忌
            Dim NName27Value As New CrystalDecisions.Shared.ParameterField()          '二十七回忌
            Dim NName33Value As New CrystalDecisions.Shared.ParameterField()          '三十三回忌
            Dim NName37Value As New CrystalDecisions.Shared.ParameterField()          '三十七回忌
            Dim NName43Value As New CrystalDecisions.Shared.ParameterField()          '四十三回忌
            Dim NName47Value As New CrystalDecisions.Shared.ParameterField()          '四十七回忌
            Dim NName50Value As New CrystalDecisions.Shared.ParameterField()          '五十回忌
            Dim NName70Value As New CrystalDecisions.Shared.ParameterField()          '七十回忌

            ' The temple fields. Their sources differ: TeraPost, TeraAddress and Sangou come from
            ' shared fields, TeraName from the IniSara settings and TeraTel from JPTeraTel.
            Dim TeraPostValue As New CrystalDecisions.Shared.ParameterField()       '寺郵便番号
            Dim TeraAddressValue As New CrystalDecisions.Shared.ParameterField()    '寺住所
            Dim TeraNameValue As New CrystalDecisions.Shared.ParameterField()       '寺名
            Dim TeraTelValue As New CrystalDecisions.Shared.ParameterField()        '寺電話番号
            Dim SangouValue As New CrystalDecisions.Shared.ParameterField()         '山号
            ' Three distinct report parameters despite the identical Japanese comments; the value
            ' block decides what each of them holds.
            Dim CultNameValue As New CrystalDecisions.Shared.ParameterField()       '元号年教団
            Dim CultShuuhaValue As New CrystalDecisions.Shared.ParameterField()       '元号年教団
            Dim CultValue As New CrystalDecisions.Shared.ParameterField()       '元号年教団
            ' ChuuinTitleValue and MouValue share a Japanese comment but map to two different
            ' report parameters, ChuuinTitle and Mou, each filled from its own setting key.
            Dim ChuuinTitleValue As New CrystalDecisions.Shared.ParameterField()       '中陰別頭題名
            Dim MouValue As New CrystalDecisions.Shared.ParameterField()       '中陰別頭題名
            ' PrintImg is fed the text of the PrintImgboolean setting, so the report receives a
            ' string, not a Boolean.
            Dim PrintImgValue As New CrystalDecisions.Shared.ParameterField()       '中陰出力画像
            Dim KaimyouKanaValue As New CrystalDecisions.Shared.ParameterField()       '中陰回目カナふりがな出力
            Dim ChuuinNenkiTitleValue As New CrystalDecisions.Shared.ParameterField()       '中陰年忌題名

            ' The discrete values follow in the same order as the fields. Each one holds exactly
            ' one value for one field and is attached to that field in the CurrentValues block.
            Dim KaimyouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()    '回目の取得値
            Dim ZokumyouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '続柄回目の取得値
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '命日
            Dim SeshuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '施主
            Dim ZokugaraDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '続柄
            Dim KyounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()    '教暦設定 共通項目
            ' Discrete values for the fourteen dates; their numbers line up one for one with
            ' NDay1Value through NDay70Value above.
            Dim NDay1DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '一七日
            Dim NDay3DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '三七日
            Dim NDay7DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '七七日
            Dim NDay13DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '十三回忌
            Dim NDay17DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '十七回忌
            Dim NDay23DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '二十三回忌
            Dim NDay25DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '二十五回忌
            Dim NDay27DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '二十七回忌
            Dim NDay33DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '三十三回忌
            Dim NDay37DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '三十七回忌
            Dim NDay43DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '四十三回忌
            Dim NDay47DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()       '四十七回忌
            Dim NDay50DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '五十回忌
            Dim NDay70DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()           '七十回忌
            Dim NName1DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '一七日
            Dim NName3DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '三七日
            Dim NName7DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '七七日
            Dim NName13DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '十三回忌
            Dim NName17DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()        '十七回忌
            Dim NName23DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()        '二十三回忌
            Dim NName25DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()        '二十五回忌
            Dim NName27DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()        '二十七回忌
            Dim NName33DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '三十三回忌
            Dim NName37DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '三十七回忌
            Dim NName43DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '四十三回忌
            Dim NName47DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()       '四十七回忌
            Dim NName50DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '五十回忌
            Dim NName70DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()           '七十回忌

            ' The remaining discrete values cover the temple details and the settings-based
            ' fields, one for each field declared in the matching block above.
            Dim TeraPostDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '寺郵便番号
            Dim TeraAddressDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()  '寺住所
            Dim TeraNameDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '寺名
            Dim TeraTelDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '寺電話番号
            Dim SangouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()       '山号
            Dim CultNameDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '元号年教団
            Dim CultShuuhaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '元号年教団
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '元号年教団
            Dim ChuuinTitleDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '中陰別頭題名
            Dim MouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '中陰別頭題名
            Dim PrintImgDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '中陰出力画像
            Dim KaimyouKanaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '回目のカナふりがな
            Dim ChuuinNenkiTitleDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '中陰年忌題名
            ' These strings must match the parameter names in the .rpt file exactly. In the
            ' numbered ones, such as 1Day and 13Name, the leading number is the memorial the field
            ' belongs to, matching the Japanese comment on each declaration.
            KaimyouValue.ParameterFieldName = "Kaimyou"
            ' Zokumyou, Meinichi, Seshu and Zokugara use the same report names as the shared
            ' fields that fill them. Only Seshu is changed on the way, by the TanzakuAtena suffix.
            ZokumyouValue.ParameterFieldName = "Zokumyou"
            MeinichiValue.ParameterFieldName = "Meinichi"
            SeshuValue.ParameterFieldName = "Seshu"
            ZokugaraValue.ParameterFieldName = "Zokugara"
            KyounenValue.ParameterFieldName = "Kyounen"
            ' The Day parameters take dates and the Name parameters below take labels. For each
            ' memorial number the report gets one of each, for example 7Day and 7Name.
            NDay1Value.ParameterFieldName = "1Day"
            NDay3Value.ParameterFieldName = "3Day"
            NDay7Value.ParameterFieldName = "7Day"
            NDay13Value.ParameterFieldName = "13Day"
            NDay17Value.ParameterFieldName = "17Day"
            NDay23Value.ParameterFieldName = "23Day"
            NDay25Value.ParameterFieldName = "25Day"
            NDay27Value.ParameterFieldName = "27Day"
            NDay33Value.ParameterFieldName = "33Day"
            NDay37Value.ParameterFieldName = "37Day"
            NDay43Value.ParameterFieldName = "43Day"
            NDay47Value.ParameterFieldName = "47Day"
            NDay50Value.ParameterFieldName = "50Day"
            NDay70Value.ParameterFieldName = "70Day"
            NName1Value.ParameterFieldName = "1Name"
            NName3Value.ParameterFieldName = "3Name"
            NName7Value.ParameterFieldName = "7Name"
            NName13Value.ParameterFieldName = "13Name"
            NName17Value.ParameterFieldName = "17Name"
            NName23Value.ParameterFieldName = "23Name"
            NName25Value.ParameterFieldName = "25Name"
            NName27Value.ParameterFieldName = "27Name"
            NName33Value.ParameterFieldName = "33Name"
            NName37Value.ParameterFieldName = "37Name"
            NName43Value.ParameterFieldName = "43Name"
            NName47Value.ParameterFieldName = "47Name"
            NName50Value.ParameterFieldName = "50Name"
            NName70Value.ParameterFieldName = "70Name"
            ' These temple names are reused by PrintChuuinNenki2 and PrintChuuin, and
            ' PrintSakuHyoushi also sends TeraAddress, TeraName and TeraTel. A layout can
            ' therefore expect the same names whichever of those routines fills it.
            TeraPostValue.ParameterFieldName = "TeraPost"
            TeraAddressValue.ParameterFieldName = "TeraAddress"
            TeraNameValue.ParameterFieldName = "TeraName"
            TeraTelValue.ParameterFieldName = "TeraTel"
            SangouValue.ParameterFieldName = "Sangou"
            CultNameValue.ParameterFieldName = "CultName"
            CultShuuhaValue.ParameterFieldName = "CultShuuha"
            CultValue.ParameterFieldName = "Cult"
            ChuuinTitleValue.ParameterFieldName = "ChuuinTitle"
            MouValue.ParameterFieldName = "Mou"
            PrintImgValue.ParameterFieldName = "PrintImg"
            KaimyouKanaValue.ParameterFieldName = "KaimyouKana"
            ' ChuuinNenkiTitle belongs to this family only; PrintChuuin sends ChuuinTitle but no
            ' ChuuinNenkiTitle.
            ChuuinNenkiTitleValue.ParameterFieldName = "ChuuinNenkiTitle"
            ' If any source value here is Nothing, its ToString call throws. The Catch then shows
            ' the message, and this call assigns no ParameterFieldInfo.
            KaimyouDiscreteValue.Value = Kaimyou.ToString()
            ' Values that are not already strings are converted by their own ToString. The text
            ' the report prints therefore depends on the shared field's type, and nothing here
            ' reformats a date or a number.
            ZokumyouDiscreteValue.Value = Zokumyou.ToString()
            MeinichiDiscreteValue.Value = Meinichi.ToString()
            ' The TanzakuAtena setting is appended with no separator, so the report receives one
            ' string. For example, a Seshu of A with a TanzakuAtena of 様 gives A様.
            SeshuDiscreteValue.Value = Seshu.ToString() & InitialValues.IniOld_InitialValues("TanzakuAtena").ToString()
            ' Kyounen here is the per-record shared value. Several other routines, PrintNenkiAnnai
            ' among them, send the KyounenName setting under the same parameter name Kyounen.
            ZokugaraDiscreteValue.Value = Zokugara.ToString()
            KyounenDiscreteValue.Value = Kyounen.ToString()
            ' The fourteen dates go as plain text. PrintChuuinNenki2 sends the same fields with
            ' MeinichiTukiHi appended, and Load picks that routine only for names containing
            ' 中陰年忌表縦.
            NDay1DiscreteValue.Value = NDay1.ToString()
            NDay3DiscreteValue.Value = NDay3.ToString()
            NDay7DiscreteValue.Value = NDay7.ToString()
            NDay13DiscreteValue.Value = NDay13.ToString()
            NDay17DiscreteValue.Value = NDay17.ToString()
            NDay23DiscreteValue.Value = NDay23.ToString()
            NDay25DiscreteValue.Value = NDay25.ToString()
            NDay27DiscreteValue.Value = NDay27.ToString()
            NDay33DiscreteValue.Value = NDay33.ToString()
            NDay37DiscreteValue.Value = NDay37.ToString()
            NDay43DiscreteValue.Value = NDay43.ToString()
            NDay47DiscreteValue.Value = NDay47.ToString()
            NDay50DiscreteValue.Value = NDay50.ToString()
            NDay70DiscreteValue.Value = NDay70.ToString()
            ' The fourteen labels are passed unchanged, with no empty check. An empty NName gives
            ' the report an empty string, while a Nothing one throws into the Catch.
            NName1DiscreteValue.Value = NName1.ToString()
            NName3DiscreteValue.Value = NName3.ToString()
            NName7DiscreteValue.Value = NName7.ToString()
            NName13DiscreteValue.Value = NName13.ToString()
            NName17DiscreteValue.Value = NName17.ToString()
            NName23DiscreteValue.Value = NName23.ToString()
            NName25DiscreteValue.Value = NName25.ToString()
            NName27DiscreteValue.Value = NName27.ToString()
            NName33DiscreteValue.Value = NName33.ToString()
            NName37DiscreteValue.Value = NName37.ToString()
            NName43DiscreteValue.Value = NName43.ToString()
            NName47DiscreteValue.Value = NName47.ToString()
            NName50DiscreteValue.Value = NName50.ToString()
            NName70DiscreteValue.Value = NName70.ToString()
            ' TeraPost and TeraAddress come from shared fields, while TeraName is read from the
            ' IniSara settings on the next line; the two sources are filled independently.
            TeraPostDiscreteValue.Value = TeraPost.ToString()
            TeraAddressDiscreteValue.Value = TeraAddress.ToString()
            TeraNameDiscreteValue.Value = InitialValues.IniSara_InitialValues("TeraName").ToString()
            ' JPTeraTel is assigned as it is, with no ToString, so the discrete value holds the
            ' shared field's own object. Every other temple value here is converted to text first.
            TeraTelDiscreteValue.Value = JPTeraTel
            ' Sangou comes from a shared field, like TeraPost, not from the settings.
            SangouDiscreteValue.Value = Sangou.ToString()
            ' CultName is read from the IniOld group, the same lookup most routines in this form
            ' use for CultName and Houmyo.
            CultNameDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            ' The Cult and CultShuuha parameters both get CultShuuha. The CultName setting goes
            ' only to the CultName parameter, on the line above.
            CultShuuhaDiscreteValue.Value = CultShuuha.ToString()
            CultDiscreteValue.Value = CultShuuha.ToString()
            ' ChuuinTitle, Mou and PrintImgboolean are each an IniOld key looked up on every call.
            ' A key that yields Nothing makes its ToString throw, and the Catch reports it.
            ChuuinTitleDiscreteValue.Value = InitialValues.IniOld_InitialValues("ChuuinTitle").ToString()
            MouDiscreteValue.Value = InitialValues.IniOld_InitialValues("Mou").ToString()
            PrintImgDiscreteValue.Value = InitialValues.IniOld_InitialValues("PrintImgboolean").ToString()
            ' The KaimyouKana parameter always gets a value. With PrintfromKana off the value is
            ' the empty string, so the report still finds the parameter and prints no reading.
            If PrintfromKana = True Then
                KaimyouKanaDiscreteValue.Value = KaimyouKana.ToString()
            Else
                KaimyouKanaDiscreteValue.Value = ""
            End If
            ' The ChuuinNenkiTitle setting supplies this family's heading and is read the same way
            ' as ChuuinTitle.
            ChuuinNenkiTitleDiscreteValue.Value = InitialValues.IniOld_InitialValues("ChuuinNenkiTitle").ToString()
            ' Each field gets exactly one discrete value, so every parameter here is
            ' single-valued.
            KaimyouValue.CurrentValues.Add(KaimyouDiscreteValue)
            ' A field whose discrete value is never added here would reach the viewer with an
            ' empty CurrentValues collection, even though its name is set.
            ZokumyouValue.CurrentValues.Add(ZokumyouDiscreteValue)
            MeinichiValue.CurrentValues.Add(MeinichiDiscreteValue)
            SeshuValue.CurrentValues.Add(SeshuDiscreteValue)
            ZokugaraValue.CurrentValues.Add(ZokugaraDiscreteValue)
            KyounenValue.CurrentValues.Add(KyounenDiscreteValue)
            NDay1Value.CurrentValues.Add(NDay1DiscreteValue)
            NDay3Value.CurrentValues.Add(NDay3DiscreteValue)
            NDay7Value.CurrentValues.Add(NDay7DiscreteValue)
            NDay13Value.CurrentValues.Add(NDay13DiscreteValue)
            NDay17Value.CurrentValues.Add(NDay17DiscreteValue)
            NDay23Value.CurrentValues.Add(NDay23DiscreteValue)
            NDay25Value.CurrentValues.Add(NDay25DiscreteValue)
            NDay27Value.CurrentValues.Add(NDay27DiscreteValue)
            NDay33Value.CurrentValues.Add(NDay33DiscreteValue)
            NDay37Value.CurrentValues.Add(NDay37DiscreteValue)
            NDay43Value.CurrentValues.Add(NDay43DiscreteValue)
            NDay47Value.CurrentValues.Add(NDay47DiscreteValue)
            NDay50Value.CurrentValues.Add(NDay50DiscreteValue)
            NDay70Value.CurrentValues.Add(NDay70DiscreteValue)
            NName1Value.CurrentValues.Add(NName1DiscreteValue)
            NName3Value.CurrentValues.Add(NName3DiscreteValue)
            NName7Value.CurrentValues.Add(NName7DiscreteValue)
            NName13Value.CurrentValues.Add(NName13DiscreteValue)
            NName17Value.CurrentValues.Add(NName17DiscreteValue)
            NName23Value.CurrentValues.Add(NName23DiscreteValue)
            NName25Value.CurrentValues.Add(NName25DiscreteValue)
            NName27Value.CurrentValues.Add(NName27DiscreteValue)
            NName33Value.CurrentValues.Add(NName33DiscreteValue)
            NName37Value.CurrentValues.Add(NName37DiscreteValue)
            NName43Value.CurrentValues.Add(NName43DiscreteValue)
            NName47Value.CurrentValues.Add(NName47DiscreteValue)
            NName50Value.CurrentValues.Add(NName50DiscreteValue)
            NName70Value.CurrentValues.Add(NName70DiscreteValue)
            TeraPostValue.CurrentValues.Add(TeraPostDiscreteValue)
            TeraAddressValue.CurrentValues.Add(TeraAddressDiscreteValue)
            TeraNameValue.CurrentValues.Add(TeraNameDiscreteValue)
            TeraTelValue.CurrentValues.Add(TeraTelDiscreteValue)
            SangouValue.CurrentValues.Add(SangouDiscreteValue)
            CultNameValue.CurrentValues.Add(CultNameDiscreteValue)
            CultShuuhaValue.CurrentValues.Add(CultShuuhaDiscreteValue)
            CultValue.CurrentValues.Add(CultDiscreteValue)
            ChuuinTitleValue.CurrentValues.Add(ChuuinTitleDiscreteValue)
            MouValue.CurrentValues.Add(MouDiscreteValue)
            PrintImgValue.CurrentValues.Add(PrintImgDiscreteValue)
            KaimyouKanaValue.CurrentValues.Add(KaimyouKanaDiscreteValue)
            ChuuinNenkiTitleValue.CurrentValues.Add(ChuuinNenkiTitleDiscreteValue)
            ' The Add order need not follow the declarations; Cult is added before CultShuuha
            ' here. Each field is looked up by its ParameterFieldName.
            cr.Add(KaimyouValue)
            cr.Add(ZokumyouValue)
            cr.Add(MeinichiValue)
            cr.Add(SeshuValue)
            cr.Add(ZokugaraValue)
            cr.Add(KyounenValue)
            ' The fourteen Day fields go in first and the fourteen Name fields next, following the
            ' declaration order.
            cr.Add(NDay1Value)
            cr.Add(NDay3Value)
            cr.Add(NDay7Value)
            cr.Add(NDay13Value)
            cr.Add(NDay17Value)
            cr.Add(NDay23Value)
            cr.Add(NDay25Value)
            cr.Add(NDay27Value)
            cr.Add(NDay33Value)
            cr.Add(NDay37Value)
            cr.Add(NDay43Value)
            cr.Add(NDay47Value)
            cr.Add(NDay50Value)
            cr.Add(NDay70Value)
            cr.Add(NName1Value)
            cr.Add(NName3Value)
            cr.Add(NName7Value)
            cr.Add(NName13Value)
            cr.Add(NName17Value)
            cr.Add(NName23Value)
            cr.Add(NName25Value)
            cr.Add(NName27Value)
            cr.Add(NName33Value)
            cr.Add(NName37Value)
            cr.Add(NName43Value)
            cr.Add(NName47Value)
            cr.Add(NName50Value)
            cr.Add(NName70Value)
            cr.Add(TeraPostValue)
            cr.Add(TeraAddressValue)
            cr.Add(TeraNameValue)
            cr.Add(TeraTelValue)
            cr.Add(SangouValue)
            cr.Add(CultNameValue)
            cr.Add(CultValue)
            cr.Add(CultShuuhaValue)
            cr.Add(ChuuinTitleValue)
            cr.Add(MouValue)
            cr.Add(PrintImgValue)
            cr.Add(KaimyouKanaValue)
            ' After this Add, cr holds all 47 fields, one for each name set above.
            cr.Add(ChuuinNenkiTitleValue)
            ' This replaces in full any parameter collection the viewer held before.
            CrystalReportViewer1.ParameterFieldInfo = cr
            ' Hides the viewer's group tree pane; every parameter routine in this form does the
            ' same.
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            ' Any failure while the collection is built ends here. frmPrintSara_Load still opens
            ' the report afterwards.
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds the same 47 fields as PrintChuuinNenki plus KyounenName, MeinichiYear
    ''' and fourteen NYear fields, 63 in all. Load uses it for file names containing 中陰年忌表縦. Its
    ''' values differ in two ways: each NDay date gets the month and day appended, and the years go
    ''' in the separate Year parameters.
    ''' </summary>
    Private Sub PrintChuuinNenki2()
        ' As in PrintChuuinNenki, one Try covers the whole build. ParameterFieldInfo is assigned
        ' only at the end, so a failure leaves the viewer's previous collection in place and shows
        ' the message.
        Try
            ' cr2 is a fresh collection for this call only; nothing is shared with the cr that
            ' PrintChuuinNenki builds.
            Dim cr2 As New CrystalDecisions.Shared.ParameterFields()                 'パラメータフィールドコレクション
            Dim KaimyouValue As New CrystalDecisions.Shared.ParameterField()        '回目の値
            Dim ZokumyouValue As New CrystalDecisions.Shared.ParameterField()       '続柄回目の値
            Dim MeinichiValue As New CrystalDecisions.Shared.ParameterField()       '命日
            Dim SeshuValue As New CrystalDecisions.Shared.ParameterField()          '施主
            Dim ZokugaraValue As New CrystalDecisions.Shared.ParameterField()       '続柄
            Dim KyounenValue As New CrystalDecisions.Shared.ParameterField()          '教暦設定 共通項目
            ' The report names here are the same, 1Day to 70Day, but their values will carry
            ' MeinichiTukiHi after the date text.
            Dim NDay1Value As New CrystalDecisions.Shared.ParameterField()          '一七日
            Dim NDay3Value As New CrystalDecisions.Shared.ParameterField()          '三七日
            Dim NDay7Value As New CrystalDecisions.Shared.ParameterField()          '七七日
            Dim NDay13Value As New CrystalDecisions.Shared.ParameterField()          '十三回忌
            Dim NDay17Value As New CrystalDecisions.Shared.ParameterField()          '十七回忌
            Dim NDay23Value As New CrystalDecisions.Shared.ParameterField()          '二十三回忌
            Dim NDay25Value As New CrystalDecisions.Shared.ParameterField()          '二十五回忌
            Dim NDay27Value As New CrystalDecisions.Shared.ParameterField()          '二十七回忌
            Dim NDay33Value As New CrystalDecisions.Shared.ParameterField()          '三十三回忌
            Dim NDay37Value As New CrystalDecisions.Shared.ParameterField()          '三十七回忌
            Dim NDay43Value As New CrystalDecisions.Shared.ParameterField()          '四十三回忌
            Dim NDay47Value As New CrystalDecisions.Shared.ParameterField()          '四十七回忌
            Dim NDay50Value As New CrystalDecisions.Shared.ParameterField()          '五十回忌
            Dim NDay70Value As New CrystalDecisions.Shared.ParameterField()          '七十回忌
            ' The NName fields match PrintChuuinNenki in both name and value.
            Dim NName1Value As New CrystalDecisions.Shared.ParameterField()          '一七日
            Dim NName3Value As New CrystalDecisions.Shared.ParameterField()          '三七日
            Dim NName7Value As New CrystalDecisions.Shared.ParameterField()          '七七日
            Dim NName13Value As New CrystalDecisions.Shared.ParameterField()          '十三回忌
            Dim NName17Value As New CrystalDecisions.Shared.ParameterField()          '十七回忌
            Dim NName23Value As New CrystalDecisions.Shared.ParameterField()          '二十三回忌
            Dim NName25Value As New CrystalDecisions.Shared.ParameterField()          '二十五回忌
            Dim NName27Value As New CrystalDecisions.Shared.ParameterField()          '二十七回忌
            Dim NName33Value As New CrystalDecisions.Shared.ParameterField()          '三十三回忌
            Dim NName37Value As New CrystalDecisions.Shared.ParameterField()          '三十七回忌
            Dim NName43Value As New CrystalDecisions.Shared.ParameterField()          '四十三回忌
            Dim NName47Value As New CrystalDecisions.Shared.ParameterField()          '四十七回忌
            Dim NName50Value As New CrystalDecisions.Shared.ParameterField()          '五十回忌
            Dim NName70Value As New CrystalDecisions.Shared.ParameterField()          '七十回忌
            ' The temple and settings fields match PrintChuuinNenki in names and sources.
            Dim TeraPostValue As New CrystalDecisions.Shared.ParameterField()       '寺郵便番号
            Dim TeraAddressValue As New CrystalDecisions.Shared.ParameterField()    '寺住所
            Dim TeraNameValue As New CrystalDecisions.Shared.ParameterField()       '寺名
            Dim TeraTelValue As New CrystalDecisions.Shared.ParameterField()        '寺電話番号
            Dim SangouValue As New CrystalDecisions.Shared.ParameterField()         '山号
            Dim CultNameValue As New CrystalDecisions.Shared.ParameterField()       '元号年教団
            Dim CultShuuhaValue As New CrystalDecisions.Shared.ParameterField()       '元号年教団
            Dim CultValue As New CrystalDecisions.Shared.ParameterField()       '元号年教団
            Dim ChuuinTitleValue As New CrystalDecisions.Shared.ParameterField()       '中陰別頭題名
            Dim MouValue As New CrystalDecisions.Shared.ParameterField()       '中陰別頭題名
            Dim PrintImgValue As New CrystalDecisions.Shared.ParameterField()       '中陰出力画像
            Dim KaimyouKanaValue As New CrystalDecisions.Shared.ParameterField()       '中陰回目カナふりがな出力
            Dim ChuuinNenkiTitleValue As New CrystalDecisions.Shared.ParameterField()       '中陰年忌題名
            ' KyounenName and MeinichiYear have no Japanese comment. KyounenName takes the
            ' KyounenName setting, and MeinichiYear takes the shared NYear.
            Dim KyounenNameValue As New CrystalDecisions.Shared.ParameterField()
            Dim MeinichiYearValue As New CrystalDecisions.Shared.ParameterField()
            ' Fourteen NYear fields in the same number order as NDay and NName, so for any
            ' memorial number n the report gets nDay, nName and nYear.
            Dim NYear1Value As New CrystalDecisions.Shared.ParameterField()
            Dim NYear3Value As New CrystalDecisions.Shared.ParameterField()
            Dim NYear7Value As New CrystalDecisions.Shared.ParameterField()
            Dim NYear13Value As New CrystalDecisions.Shared.ParameterField()
            Dim NYear17Value As New CrystalDecisions.Shared.ParameterField()
            Dim NYear23Value As New CrystalDecisions.Shared.ParameterField()
            Dim NYear25Value As New CrystalDecisions.Shared.ParameterField()
            Dim NYear27Value As New CrystalDecisions.Shared.ParameterField()
            Dim NYear33Value As New CrystalDecisions.Shared.ParameterField()
            Dim NYear37Value As New CrystalDecisions.Shared.ParameterField()
            Dim NYear43Value As New CrystalDecisions.Shared.ParameterField()
            Dim NYear47Value As New CrystalDecisions.Shared.ParameterField()
            Dim NYear50Value As New CrystalDecisions.Shared.ParameterField()
            Dim NYear70Value As New CrystalDecisions.Shared.ParameterField()
            Dim KaimyouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()    '回目の取得値
            Dim ZokumyouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '続柄回目の取得値
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '命日
            Dim SeshuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '施主
            Dim ZokugaraDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '続柄
            Dim KyounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()    '教暦設定 共通項目
            Dim NDay1DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '一七日
            Dim NDay3DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '三七日
            Dim NDay7DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '七七日
            Dim NDay13DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '十三回忌
            Dim NDay17DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '十七回忌
            Dim NDay23DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '二十三回忌
            Dim NDay25DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '二十五回忌
            Dim NDay27DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '二十七回忌
            Dim NDay33DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '三十三回忌
            Dim NDay37DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '三十七回忌
            Dim NDay43DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '四十三回忌
            Dim NDay47DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()       '四十七回忌
            Dim NDay50DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '五十回忌
            Dim NDay70DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()           '七十回忌
            Dim NName1DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '一七日
            Dim NName3DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '三七日
            Dim NName7DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '七七日
            Dim NName13DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '十三回忌
            Dim NName17DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()        '十七回忌
            Dim NName23DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()        '二十三回忌
            Dim NName25DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()        '二十五回忌
            Dim NName27DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()        '二十七回忌
            Dim NName33DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '三十三回忌
            Dim NName37DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '三十七回忌
            Dim NName43DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '四十三回忌
            Dim NName47DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()       '四十七回忌
            Dim NName50DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()         '五十回忌
            Dim NName70DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()           '七十回忌
            Dim TeraPostDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '寺郵便番号
            Dim TeraAddressDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()  '寺住所
            Dim TeraNameDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '寺名
            Dim TeraTelDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '寺電話番号
            Dim SangouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()       '山号
            Dim CultNameDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '元号年教団
            Dim CultShuuhaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '元号年教団
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '元号年教団
            Dim ChuuinTitleDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '中陰別頭題名
            Dim MouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '中陰別頭題名
            Dim PrintImgDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '中陰出力画像
            Dim KaimyouKanaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '回目のカナふりがな
            Dim ChuuinNenkiTitleDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '中陰年忌題名
            ' KyounenNameDiscreteValue and the fifteen year values after it are created without
            ' parentheses; in VB that is the same parameterless constructor call.
            Dim KyounenNameDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue      '教暦名
            Dim MeinichiYearDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim NYear1DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim NYear3DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim NYear7DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim NYear13DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim NYear17DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim NYear23DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim NYear25DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim NYear27DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim NYear33DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim NYear37DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim NYear43DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim NYear47DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim NYear50DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim NYear70DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            ' The names from Kaimyou through ChuuinNenkiTitle repeat PrintChuuinNenki exactly, so
            ' the two report families share those parameter names.
            KaimyouValue.ParameterFieldName = "Kaimyou"
            ZokumyouValue.ParameterFieldName = "Zokumyou"
            MeinichiValue.ParameterFieldName = "Meinichi"
            SeshuValue.ParameterFieldName = "Seshu"
            ZokugaraValue.ParameterFieldName = "Zokugara"
            KyounenValue.ParameterFieldName = "Kyounen"
            NDay1Value.ParameterFieldName = "1Day"
            NDay3Value.ParameterFieldName = "3Day"
            NDay7Value.ParameterFieldName = "7Day"
            NDay13Value.ParameterFieldName = "13Day"
            NDay17Value.ParameterFieldName = "17Day"
            NDay23Value.ParameterFieldName = "23Day"
            NDay25Value.ParameterFieldName = "25Day"
            NDay27Value.ParameterFieldName = "27Day"
            NDay33Value.ParameterFieldName = "33Day"
            NDay37Value.ParameterFieldName = "37Day"
            NDay43Value.ParameterFieldName = "43Day"
            NDay47Value.ParameterFieldName = "47Day"
            NDay50Value.ParameterFieldName = "50Day"
            NDay70Value.ParameterFieldName = "70Day"
            NName1Value.ParameterFieldName = "1Name"
            NName3Value.ParameterFieldName = "3Name"
            NName7Value.ParameterFieldName = "7Name"
            NName13Value.ParameterFieldName = "13Name"
            NName17Value.ParameterFieldName = "17Name"
            NName23Value.ParameterFieldName = "23Name"
            NName25Value.ParameterFieldName = "25Name"
            NName27Value.ParameterFieldName = "27Name"
            NName33Value.ParameterFieldName = "33Name"
            NName37Value.ParameterFieldName = "37Name"
            NName43Value.ParameterFieldName = "43Name"
            NName47Value.ParameterFieldName = "47Name"
            NName50Value.ParameterFieldName = "50Name"
            NName70Value.ParameterFieldName = "70Name"
            TeraPostValue.ParameterFieldName = "TeraPost"
            TeraAddressValue.ParameterFieldName = "TeraAddress"
            TeraNameValue.ParameterFieldName = "TeraName"
            TeraTelValue.ParameterFieldName = "TeraTel"
            SangouValue.ParameterFieldName = "Sangou"
            CultNameValue.ParameterFieldName = "CultName"
            CultShuuhaValue.ParameterFieldName = "CultShuuha"
            CultValue.ParameterFieldName = "Cult"
            ChuuinTitleValue.ParameterFieldName = "ChuuinTitle"
            MouValue.ParameterFieldName = "Mou"
            PrintImgValue.ParameterFieldName = "PrintImg"
            KaimyouKanaValue.ParameterFieldName = "KaimyouKana"
            ChuuinNenkiTitleValue.ParameterFieldName = "ChuuinNenkiTitle"
            ' These two names are parameters that this layout expects and PrintChuuinNenki does
            ' not send.
            KyounenNameValue.ParameterFieldName = "KyounenName"
            MeinichiYearValue.ParameterFieldName = "MeinichiYear"
            ' The Year names follow the Day and Name pattern, with the leading number picking the
            ' memorial. For example, 13Year pairs with 13Day and 13Name.
            NYear1Value.ParameterFieldName = "1Year"
            NYear3Value.ParameterFieldName = "3Year"
            NYear7Value.ParameterFieldName = "7Year"
            NYear13Value.ParameterFieldName = "13Year"
            NYear17Value.ParameterFieldName = "17Year"
            NYear23Value.ParameterFieldName = "23Year"
            NYear25Value.ParameterFieldName = "25Year"
            NYear27Value.ParameterFieldName = "27Year"
            NYear33Value.ParameterFieldName = "33Year"
            NYear37Value.ParameterFieldName = "37Year"
            NYear43Value.ParameterFieldName = "43Year"
            NYear47Value.ParameterFieldName = "47Year"
            NYear50Value.ParameterFieldName = "50Year"
            NYear70Value.ParameterFieldName = "70Year"
            ' The deceased's fields are filled exactly as in PrintChuuinNenki, from the same
            ' shared fields.
            KaimyouDiscreteValue.Value = Kaimyou.ToString()
            ZokumyouDiscreteValue.Value = Zokumyou.ToString()
            MeinichiDiscreteValue.Value = Meinichi.ToString()
            ' The suffix rule is the same as in PrintChuuinNenki: TanzakuAtena follows Seshu with
            ' no separator.
            SeshuDiscreteValue.Value = Seshu.ToString() & InitialValues.IniOld_InitialValues("TanzakuAtena").ToString()
            ' Zokugara and Kyounen go unchanged, as in PrintChuuinNenki.
            ZokugaraDiscreteValue.Value = Zokugara.ToString()
            KyounenDiscreteValue.Value = Kyounen.ToString()
            ' Each NDay value becomes the date text, one half-width space, then MeinichiTukiHi.
            ' For example, an NDay1 of X and a MeinichiTukiHi of Y give "X Y". The same
            ' MeinichiTukiHi is appended to all fourteen dates.
            NDay1DiscreteValue.Value = NDay1.ToString() & " " & MeinichiTukiHi.ToString()
            NDay3DiscreteValue.Value = NDay3.ToString() & " " & MeinichiTukiHi.ToString()
            NDay7DiscreteValue.Value = NDay7.ToString() & " " & MeinichiTukiHi.ToString()
            NDay13DiscreteValue.Value = NDay13.ToString() & " " & MeinichiTukiHi.ToString()
            NDay17DiscreteValue.Value = NDay17.ToString() & " " & MeinichiTukiHi.ToString()
            NDay23DiscreteValue.Value = NDay23.ToString() & " " & MeinichiTukiHi.ToString()
            NDay25DiscreteValue.Value = NDay25.ToString() & " " & MeinichiTukiHi.ToString()
            NDay27DiscreteValue.Value = NDay27.ToString() & " " & MeinichiTukiHi.ToString()
            NDay33DiscreteValue.Value = NDay33.ToString() & " " & MeinichiTukiHi.ToString()
            NDay37DiscreteValue.Value = NDay37.ToString() & " " & MeinichiTukiHi.ToString()
            NDay43DiscreteValue.Value = NDay43.ToString() & " " & MeinichiTukiHi.ToString()
            NDay47DiscreteValue.Value = NDay47.ToString() & " " & MeinichiTukiHi.ToString()
            NDay50DiscreteValue.Value = NDay50.ToString() & " " & MeinichiTukiHi.ToString()
            NDay70DiscreteValue.Value = NDay70.ToString() & " " & MeinichiTukiHi.ToString()
            ' This routine does not change the labels; among the shared fields only the dates
            ' differ from PrintChuuinNenki.
            NName1DiscreteValue.Value = NName1.ToString()
            NName3DiscreteValue.Value = NName3.ToString()
            NName7DiscreteValue.Value = NName7.ToString()
            NName13DiscreteValue.Value = NName13.ToString()
            NName17DiscreteValue.Value = NName17.ToString()
            NName23DiscreteValue.Value = NName23.ToString()
            NName25DiscreteValue.Value = NName25.ToString()
            NName27DiscreteValue.Value = NName27.ToString()
            NName33DiscreteValue.Value = NName33.ToString()
            NName37DiscreteValue.Value = NName37.ToString()
            NName43DiscreteValue.Value = NName43.ToString()
            NName47DiscreteValue.Value = NName47.ToString()
            NName50DiscreteValue.Value = NName50.ToString()
            NName70DiscreteValue.Value = NName70.ToString()
            ' Temple and settings values are read exactly as in PrintChuuinNenki, with JPTeraTel
            ' again assigned without ToString.
            TeraPostDiscreteValue.Value = TeraPost.ToString()
            TeraAddressDiscreteValue.Value = TeraAddress.ToString()
            TeraNameDiscreteValue.Value = InitialValues.IniSara_InitialValues("TeraName").ToString()
            TeraTelDiscreteValue.Value = JPTeraTel
            SangouDiscreteValue.Value = Sangou.ToString()
            CultNameDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            CultShuuhaDiscreteValue.Value = CultShuuha.ToString()
            ' Cult again receives the CultShuuha value, so in this set too Cult and CultShuuha
            ' carry the same text.
            CultDiscreteValue.Value = CultShuuha.ToString()
            ChuuinTitleDiscreteValue.Value = InitialValues.IniOld_InitialValues("ChuuinTitle").ToString()
            MouDiscreteValue.Value = InitialValues.IniOld_InitialValues("Mou").ToString()
            PrintImgDiscreteValue.Value = InitialValues.IniOld_InitialValues("PrintImgboolean").ToString()
            ' As in PrintChuuinNenki, the reading is sent only when PrintfromKana is on, and the
            ' empty string otherwise.
            If PrintfromKana = True Then
                KaimyouKanaDiscreteValue.Value = KaimyouKana.ToString()
            Else
                KaimyouKanaDiscreteValue.Value = ""
            End If
            ChuuinNenkiTitleDiscreteValue.Value = InitialValues.IniOld_InitialValues("ChuuinNenkiTitle").ToString()
            ' KyounenName is assigned without ToString, so the discrete value holds whatever
            ' object the lookup returns, while almost every other setting in this routine is
            ' converted to text.
            KyounenNameDiscreteValue.Value = InitialValues.IniOld_InitialValues("KyounenName")
            ' MeinichiYear receives NYear, the year of the death. The numbered Year parameters
            ' receive NYear1 to NYear70, in the same order as the Day and Name fields.
            MeinichiYearDiscreteValue.Value = NYear.ToString()
            ' NYear1 goes to 1Year, NYear3 to 3Year, and so on. Each is converted with ToString,
            ' and a Nothing one throws into the Catch.
            NYear1DiscreteValue.Value = NYear1.ToString()
            NYear3DiscreteValue.Value = NYear3.ToString()
            NYear7DiscreteValue.Value = NYear7.ToString()
            NYear13DiscreteValue.Value = NYear13.ToString()
            NYear17DiscreteValue.Value = NYear17.ToString()
            NYear23DiscreteValue.Value = NYear23.ToString()
            NYear25DiscreteValue.Value = NYear25.ToString()
            NYear27DiscreteValue.Value = NYear27.ToString()
            NYear33DiscreteValue.Value = NYear33.ToString()
            NYear37DiscreteValue.Value = NYear37.ToString()
            NYear43DiscreteValue.Value = NYear43.ToString()
            NYear47DiscreteValue.Value = NYear47.ToString()
            NYear50DiscreteValue.Value = NYear50.ToString()
            NYear70DiscreteValue.Value = NYear70.ToString()
            ' Each field gets exactly one discrete value, the same rule as in PrintChuuinNenki.
            KaimyouValue.CurrentValues.Add(KaimyouDiscreteValue)
            ZokumyouValue.CurrentValues.Add(ZokumyouDiscreteValue)
            MeinichiValue.CurrentValues.Add(MeinichiDiscreteValue)
            SeshuValue.CurrentValues.Add(SeshuDiscreteValue)
            ZokugaraValue.CurrentValues.Add(ZokugaraDiscreteValue)
            KyounenValue.CurrentValues.Add(KyounenDiscreteValue)
            NDay1Value.CurrentValues.Add(NDay1DiscreteValue)
            NDay3Value.CurrentValues.Add(NDay3DiscreteValue)
            NDay7Value.CurrentValues.Add(NDay7DiscreteValue)
            NDay13Value.CurrentValues.Add(NDay13DiscreteValue)
            NDay17Value.CurrentValues.Add(NDay17DiscreteValue)
            NDay23Value.CurrentValues.Add(NDay23DiscreteValue)
            NDay25Value.CurrentValues.Add(NDay25DiscreteValue)
            NDay27Value.CurrentValues.Add(NDay27DiscreteValue)
            NDay33Value.CurrentValues.Add(NDay33DiscreteValue)
            NDay37Value.CurrentValues.Add(NDay37DiscreteValue)
            NDay43Value.CurrentValues.Add(NDay43DiscreteValue)
            NDay47Value.CurrentValues.Add(NDay47DiscreteValue)
            NDay50Value.CurrentValues.Add(NDay50DiscreteValue)
            NDay70Value.CurrentValues.Add(NDay70DiscreteValue)
            NName1Value.CurrentValues.Add(NName1DiscreteValue)
            NName3Value.CurrentValues.Add(NName3DiscreteValue)
            NName7Value.CurrentValues.Add(NName7DiscreteValue)
            NName13Value.CurrentValues.Add(NName13DiscreteValue)
            NName17Value.CurrentValues.Add(NName17DiscreteValue)
            NName23Value.CurrentValues.Add(NName23DiscreteValue)
            NName25Value.CurrentValues.Add(NName25DiscreteValue)
            NName27Value.CurrentValues.Add(NName27DiscreteValue)
            NName33Value.CurrentValues.Add(NName33DiscreteValue)
            NName37Value.CurrentValues.Add(NName37DiscreteValue)
            NName43Value.CurrentValues.Add(NName43DiscreteValue)
            NName47Value.CurrentValues.Add(NName47DiscreteValue)
            NName50Value.CurrentValues.Add(NName50DiscreteValue)
            NName70Value.CurrentValues.Add(NName70DiscreteValue)
            TeraPostValue.CurrentValues.Add(TeraPostDiscreteValue)
            TeraAddressValue.CurrentValues.Add(TeraAddressDiscreteValue)
            TeraNameValue.CurrentValues.Add(TeraNameDiscreteValue)
            TeraTelValue.CurrentValues.Add(TeraTelDiscreteValue)
            SangouValue.CurrentValues.Add(SangouDiscreteValue)
            CultNameValue.CurrentValues.Add(CultNameDiscreteValue)
            CultShuuhaValue.CurrentValues.Add(CultShuuhaDiscreteValue)
            CultValue.CurrentValues.Add(CultDiscreteValue)
            ChuuinTitleValue.CurrentValues.Add(ChuuinTitleDiscreteValue)
            MouValue.CurrentValues.Add(MouDiscreteValue)
            PrintImgValue.CurrentValues.Add(PrintImgDiscreteValue)
            KaimyouKanaValue.CurrentValues.Add(KaimyouKanaDiscreteValue)
            ChuuinNenkiTitleValue.CurrentValues.Add(ChuuinNenkiTitleDiscreteValue)
            ' The sixteen extra fields receive their values last, in declaration order.
            KyounenNameValue.CurrentValues.Add(KyounenNameDiscreteValue)
            MeinichiYearValue.CurrentValues.Add(MeinichiYearDiscreteValue)
            NYear1Value.CurrentValues.Add(NYear1DiscreteValue)
            NYear3Value.CurrentValues.Add(NYear3DiscreteValue)
            NYear7Value.CurrentValues.Add(NYear7DiscreteValue)
            NYear13Value.CurrentValues.Add(NYear13DiscreteValue)
            NYear17Value.CurrentValues.Add(NYear17DiscreteValue)
            NYear23Value.CurrentValues.Add(NYear23DiscreteValue)
            NYear25Value.CurrentValues.Add(NYear25DiscreteValue)
            NYear27Value.CurrentValues.Add(NYear27DiscreteValue)
            NYear33Value.CurrentValues.Add(NYear33DiscreteValue)
            NYear37Value.CurrentValues.Add(NYear37DiscreteValue)
            NYear43Value.CurrentValues.Add(NYear43DiscreteValue)
            NYear47Value.CurrentValues.Add(NYear47DiscreteValue)
            NYear50Value.CurrentValues.Add(NYear50DiscreteValue)
            NYear70Value.CurrentValues.Add(NYear70DiscreteValue)
            ' cr2 gets the common fields in the same order as PrintChuuinNenki, with Cult again
            ' before CultShuuha. The report looks each field up by name.
            cr2.Add(KaimyouValue)
            cr2.Add(ZokumyouValue)
            cr2.Add(MeinichiValue)
            cr2.Add(SeshuValue)
            cr2.Add(ZokugaraValue)
            cr2.Add(KyounenValue)
            cr2.Add(NDay1Value)
            cr2.Add(NDay3Value)
            cr2.Add(NDay7Value)
            cr2.Add(NDay13Value)
            cr2.Add(NDay17Value)
            cr2.Add(NDay23Value)
            cr2.Add(NDay25Value)
            cr2.Add(NDay27Value)
            cr2.Add(NDay33Value)
            cr2.Add(NDay37Value)
            cr2.Add(NDay43Value)
            cr2.Add(NDay47Value)
            cr2.Add(NDay50Value)
            cr2.Add(NDay70Value)
            cr2.Add(NName1Value)
            cr2.Add(NName3Value)
            cr2.Add(NName7Value)
            cr2.Add(NName13Value)
            cr2.Add(NName17Value)
            cr2.Add(NName23Value)
            cr2.Add(NName25Value)
            cr2.Add(NName27Value)
            cr2.Add(NName33Value)
            cr2.Add(NName37Value)
            cr2.Add(NName43Value)
            cr2.Add(NName47Value)
            cr2.Add(NName50Value)
            cr2.Add(NName70Value)
            cr2.Add(TeraPostValue)
            cr2.Add(TeraAddressValue)
            cr2.Add(TeraNameValue)
            cr2.Add(TeraTelValue)
            cr2.Add(SangouValue)
            cr2.Add(CultNameValue)
            cr2.Add(CultValue)
            cr2.Add(CultShuuhaValue)
            cr2.Add(ChuuinTitleValue)
            cr2.Add(MouValue)
            cr2.Add(PrintImgValue)
            cr2.Add(KaimyouKanaValue)
            cr2.Add(ChuuinNenkiTitleValue)
            ' The extra fields go in at the end: KyounenName, MeinichiYear and the fourteen Year
            ' fields.
            cr2.Add(KyounenNameValue)
            cr2.Add(MeinichiYearValue)
            cr2.Add(NYear1Value)
            cr2.Add(NYear3Value)
            cr2.Add(NYear7Value)
            cr2.Add(NYear13Value)
            cr2.Add(NYear17Value)
            cr2.Add(NYear23Value)
            cr2.Add(NYear25Value)
            cr2.Add(NYear27Value)
            cr2.Add(NYear33Value)
            cr2.Add(NYear37Value)
            cr2.Add(NYear43Value)
            cr2.Add(NYear47Value)
            cr2.Add(NYear50Value)
            cr2.Add(NYear70Value)
            ' This assignment replaces any earlier collection on the viewer with all 63 fields at
            ' once.
            CrystalReportViewer1.ParameterFieldInfo = cr2
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            ' Only the message is shown. Load still goes on to open the report afterwards.
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds eight fields for the 位牌 strip report (Load's TanzakuIkai case): the
    ''' deceased's name fields, the death date, the 教暦 value, the CultName and Mou settings, the
    ''' reading and the KyounenName setting.
    ''' </summary>
    Private Sub PrintTanzakuIhai()
        ' Any failure before the assignment at the end leaves the viewer's collection unchanged
        ' and shows the message.
        Try
            ' A fresh collection of eight fields. No temple fields, dates or titles are sent for
            ' this layout.
            Dim cr As New CrystalDecisions.Shared.ParameterFields()                 'パラメータフィールドコレクション
            Dim KaimyouValue As New CrystalDecisions.Shared.ParameterField()        '回目の値
            Dim ZokumyouValue As New CrystalDecisions.Shared.ParameterField()       '続柄回目の値
            Dim MeinichiValue As New CrystalDecisions.Shared.ParameterField()       '命日
            Dim KyounenValue As New CrystalDecisions.Shared.ParameterField()          '教暦設定 共通項目
            Dim CultValue As New CrystalDecisions.Shared.ParameterField()       '元号年教団
            Dim MouValue As New CrystalDecisions.Shared.ParameterField()       '中陰別頭題名
            Dim KaimyouKanaValue As New CrystalDecisions.Shared.ParameterField()       '回目のカナふりがな
            Dim KyounenNameValue As New CrystalDecisions.Shared.ParameterField()
            Dim KaimyouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()    '回目の取得値
            Dim ZokumyouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '続柄回目の取得値
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '命日
            Dim KyounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()    '教暦設定 共通項目
            ' CultNameDiscreteValue is paired with CultValue in the Add block below; the two
            ' variable names differ, but they are one field and its value.
            Dim CultNameDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '元号年教団
            Dim MouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '中陰別頭題名
            Dim KaimyouKanaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '回目のカナふりがな
            Dim KyounenNameDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue     '教暦名
            KaimyouValue.ParameterFieldName = "Kaimyou"
            ZokumyouValue.ParameterFieldName = "Zokumyou"
            MeinichiValue.ParameterFieldName = "Meinichi"
            KyounenValue.ParameterFieldName = "Kyounen"
            ' The variable is named CultValue, but the report parameter is CultName and receives
            ' the CultName setting. This set has no parameter named Cult.
            CultValue.ParameterFieldName = "CultName"
            MouValue.ParameterFieldName = "Mou"
            KaimyouKanaValue.ParameterFieldName = "KaimyouKana"
            KyounenNameValue.ParameterFieldName = "KyounenName"
            ' These four come from the same shared fields as in the 中陰 routines, so the calling
            ' screen has to set them. A Nothing one throws, and the Catch reports it.
            KaimyouDiscreteValue.Value = Kaimyou.ToString()
            ZokumyouDiscreteValue.Value = Zokumyou.ToString()
            MeinichiDiscreteValue.Value = Meinichi.ToString()
            KyounenDiscreteValue.Value = Kyounen.ToString()
            ' CultName and Mou are read from the IniOld settings, the same keys the 中陰 routines
            ' use.
            CultNameDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            MouDiscreteValue.Value = InitialValues.IniOld_InitialValues("Mou").ToString()
            ' The reading rule is the same as in PrintChuuinNenki: KaimyouKana is empty unless
            ' PrintfromKana is on.
            If PrintfromKana = True Then
                KaimyouKanaDiscreteValue.Value = KaimyouKana.ToString()
            Else
                KaimyouKanaDiscreteValue.Value = ""
            End If
            ' KyounenName is assigned without ToString, so the discrete value holds the object the
            ' lookup returns.
            KyounenNameDiscreteValue.Value = InitialValues.IniOld_InitialValues("KyounenName")
            KaimyouValue.CurrentValues.Add(KaimyouDiscreteValue)
            ZokumyouValue.CurrentValues.Add(ZokumyouDiscreteValue)
            MeinichiValue.CurrentValues.Add(MeinichiDiscreteValue)
            KyounenValue.CurrentValues.Add(KyounenDiscreteValue)
            ' CultValue receives CultNameDiscreteValue, which holds the CultName setting.
            CultValue.CurrentValues.Add(CultNameDiscreteValue)
            MouValue.CurrentValues.Add(MouDiscreteValue)
            KaimyouKanaValue.CurrentValues.Add(KaimyouKanaDiscreteValue)
            KyounenNameValue.CurrentValues.Add(KyounenNameDiscreteValue)
            ' The eight fields go into cr in declaration order, and the report matches them by
            ' name.
            cr.Add(KaimyouValue)
            cr.Add(ZokumyouValue)
            cr.Add(MeinichiValue)
            cr.Add(KyounenValue)
            cr.Add(CultValue)
            cr.Add(MouValue)
            cr.Add(KaimyouKanaValue)
            cr.Add(KyounenNameValue)
            ' This set replaces whatever the viewer held, so the report gets only these eight
            ' fields.
            CrystalReportViewer1.ParameterFieldInfo = cr
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine sets one field, chosen by PrintfromFormName. frmKako gets a fixed report title.
    ''' frmScheduleList gets the CultName setting under the lowercase name kaimyou. Any other form
    ''' name leaves ParameterFieldInfo untouched. Unlike the other routines it has no Try, so an
    ''' exception here reaches the caller.
    ''' </summary>
    Private Sub PrintHyou()     'すでに終了したため未使用
        ' Each Case builds its own collection. A form name other than the two listed falls out of
        ' the Select with no change to the viewer.
        Select Case PrintfromFormName
            Case "frmKako"
                ' cr6 holds only the ReportTitle field, and assigning it replaces the viewer's
                ' entire collection.
                Dim cr6 As New CrystalDecisions.Shared.ParameterFields()                 'パラメータフィールドコレクション
                Dim Title As New CrystalDecisions.Shared.ParameterField()
                Dim TitleDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()

                ' ReportTitle has to match the parameter name in the .rpt for the title to reach
                ' the report.
                Title.ParameterFieldName = "ReportTitle"

                ' The title is fixed text here rather than a setting, so every report opened
                ' through this branch gets the same heading.
                TitleDiscreteValue.Value = "過去帳一覧"
                Title.CurrentValues.Add(TitleDiscreteValue)
                cr6.Add(Title)

                CrystalReportViewer1.ParameterFieldInfo = cr6
            Case "frmScheduleList"
                ' cr7 again holds a single field.
                Dim cr7 As New CrystalDecisions.Shared.ParameterFields()                 'パラメータフィールドコレクション
                Dim Title As New CrystalDecisions.Shared.ParameterField()
                Dim TitleDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()

                ' The parameter name here is lowercase kaimyou, unlike the Kaimyou used in the 中陰
                ' routines.
                Title.ParameterFieldName = "kaimyou"

                ' The value is the CultName setting from IniOld. A Nothing setting throws, and
                ' with no Try here the exception leaves this routine.
                TitleDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
                Title.CurrentValues.Add(TitleDiscreteValue)
                cr7.Add(Title)

                ' Neither branch sets DisplayGroupTree, so the viewer keeps whatever group-tree
                ' setting it already had.
                CrystalReportViewer1.ParameterFieldInfo = cr7

        End Select
    End Sub

    ''' <summary>
    ''' This routine builds thirteen fields for the 領収興禅 receipt layout. They come from the R*
    ''' values set by the receipt screen and from the Yobina setting.
    ''' </summary>
    Private Sub PrintRyoushuuKouzen()
        ' One Try covers all thirteen fields. A failure shows the message and leaves the viewer's
        ' collection as it was.
        Try
            ' cr5 is local to this call and collects the thirteen receipt fields.
            Dim cr5 As New CrystalDecisions.Shared.ParameterFields()                 'パラメータフィールドコレクション
            ' The field variables here are named after the report parameters themselves, with no
            ' Value suffix.
            Dim Hizuke As New CrystalDecisions.Shared.ParameterField()
            Dim Kingaku1 As New CrystalDecisions.Shared.ParameterField()
            Dim Kingaku2 As New CrystalDecisions.Shared.ParameterField()
            Dim Shimei As New CrystalDecisions.Shared.ParameterField()
            Dim Tekiyou1 As New CrystalDecisions.Shared.ParameterField()
            Dim Tekiyou2 As New CrystalDecisions.Shared.ParameterField()
            Dim Tekiyou3 As New CrystalDecisions.Shared.ParameterField()
            Dim Tekiyou4 As New CrystalDecisions.Shared.ParameterField()
            Dim Tekiyou5 As New CrystalDecisions.Shared.ParameterField()
            Dim Tekiyou6 As New CrystalDecisions.Shared.ParameterField()
            Dim Yakushoku As New CrystalDecisions.Shared.ParameterField()
            Dim Chiku As New CrystalDecisions.Shared.ParameterField()
            Dim Yobina As New CrystalDecisions.Shared.ParameterField()

            ' One discrete value per field, in the same order as the fields.
            Dim HizukeDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Kingaku1DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Kingaku2DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim ShimeiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Tekiyou1DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Tekiyou2DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Tekiyou3DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Tekiyou4DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Tekiyou5DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Tekiyou6DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim YakushokuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim ChikuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim YobinaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()

            ' The parameter names equal the variable names; Tekiyou1 to Tekiyou6 are the six
            ' detail lines.
            Hizuke.ParameterFieldName = "Hizuke"
            Kingaku1.ParameterFieldName = "Kingaku1"
            Kingaku2.ParameterFieldName = "Kingaku2"
            Shimei.ParameterFieldName = "Shimei"
            Tekiyou1.ParameterFieldName = "Tekiyou1"
            Tekiyou2.ParameterFieldName = "Tekiyou2"
            Tekiyou3.ParameterFieldName = "Tekiyou3"
            Tekiyou4.ParameterFieldName = "Tekiyou4"
            Tekiyou5.ParameterFieldName = "Tekiyou5"
            Tekiyou6.ParameterFieldName = "Tekiyou6"
            Yakushoku.ParameterFieldName = "Yakushoku"
            Chiku.ParameterFieldName = "Chiku"
            Yobina.ParameterFieldName = "Yobina"

            ' RDate goes in as the text of its own ToString, so any date format has to be in the
            ' shared value already.
            HizukeDiscreteValue.Value = RDate.ToString()
            ' An empty amount stays empty, so that line of the receipt prints blank. Any other
            ' text is wrapped; for example, 10,000 becomes 一、金10,000円也. The amount is used as
            ' text, so digit grouping and the like come from the caller.
            If RKingaku1.ToString = "" Then
                ' If RKingaku1 is Nothing, the ToString in the test above throws before either
                ' branch runs, and the Catch reports it.
                Kingaku1DiscreteValue.Value = RKingaku1.ToString()
            Else
                ' Without the empty test, a blank amount would print as 一、金円也 on the receipt.
                Kingaku1DiscreteValue.Value = "一、金" & RKingaku1.ToString() & "円也"
            End If
            ' The second amount follows the same rule as the first.
            If RKingaku2.ToString = "" Then
                Kingaku2DiscreteValue.Value = RKingaku2.ToString()
            Else
                ' For example, an RKingaku2 of 3,000 becomes 一、金3,000円也.
                Kingaku2DiscreteValue.Value = "一、金" & RKingaku2.ToString() & "円也"
            End If
            ' RName goes to the Shimei parameter unchanged.
            ShimeiDiscreteValue.Value = RName.ToString()
            ' RUchiwake1 to RUchiwake6 map one to one onto Tekiyou1 to Tekiyou6, in order. No
            ' wrapping is applied, so a blank line stays blank.
            Tekiyou1DiscreteValue.Value = RUchiwake1.ToString()
            Tekiyou2DiscreteValue.Value = RUchiwake2.ToString()
            Tekiyou3DiscreteValue.Value = RUchiwake3.ToString()
            Tekiyou4DiscreteValue.Value = RUchiwake4.ToString()
            Tekiyou5DiscreteValue.Value = RUchiwake5.ToString()
            Tekiyou6DiscreteValue.Value = RUchiwake6.ToString()
            ' Chiku here is the receipt screen's RChiku, not the BelChiku setting that PrintChiku
            ' sends under the same parameter name.
            YakushokuDiscreteValue.Value = RYakushoku.ToString()
            ChikuDiscreteValue.Value = RChiku.ToString()
            ' Yobina is the only value in this set taken from the settings rather than from the
            ' receipt screen.
            YobinaDiscreteValue.Value = InitialValues.IniOld_InitialValues("Yobina").ToString()

            Hizuke.CurrentValues.Add(HizukeDiscreteValue)
            Kingaku1.CurrentValues.Add(Kingaku1DiscreteValue)
            Kingaku2.CurrentValues.Add(Kingaku2DiscreteValue)
            Shimei.CurrentValues.Add(ShimeiDiscreteValue)
            Tekiyou1.CurrentValues.Add(Tekiyou1DiscreteValue)
            Tekiyou2.CurrentValues.Add(Tekiyou2DiscreteValue)
            Tekiyou3.CurrentValues.Add(Tekiyou3DiscreteValue)
            Tekiyou4.CurrentValues.Add(Tekiyou4DiscreteValue)
            Tekiyou5.CurrentValues.Add(Tekiyou5DiscreteValue)
            Tekiyou6.CurrentValues.Add(Tekiyou6DiscreteValue)
            Yakushoku.CurrentValues.Add(YakushokuDiscreteValue)
            Chiku.CurrentValues.Add(ChikuDiscreteValue)
            Yobina.CurrentValues.Add(YobinaDiscreteValue)

            ' The fields go into cr5 in declaration order, and the report finds each by name.
            cr5.Add(Hizuke)
            cr5.Add(Kingaku1)
            cr5.Add(Kingaku2)
            cr5.Add(Shimei)
            cr5.Add(Tekiyou1)
            cr5.Add(Tekiyou2)
            cr5.Add(Tekiyou3)
            cr5.Add(Tekiyou4)
            cr5.Add(Tekiyou5)
            cr5.Add(Tekiyou6)
            cr5.Add(Yakushoku)
            cr5.Add(Chiku)
            cr5.Add(Yobina)

            ' The whole receipt set replaces the viewer's collection in one assignment.
            CrystalReportViewer1.ParameterFieldInfo = cr5
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds two fields for the 推移帳 report: the account name from SuitouKaikeiName
    ''' and the print date from PrintfromDate.
    ''' </summary>
    Private Sub PrintSuitoucho()    '推移帳 
        ' A failure here shows the message and, unlike most routines in this form, also closes the
        ' shared connection.
        Try
            ' crSuitoucho holds just the account name and the print date.
            Dim crSuitoucho As New CrystalDecisions.Shared.ParameterFields()                 'パラメータフィールドコレクション
            Dim KaikeiName As New CrystalDecisions.Shared.ParameterField()
            Dim PrintDateName As New CrystalDecisions.Shared.ParameterField()
            Dim KaikeiNameDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim PrintDateDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' PrintShuushiKei and PrintKamokuSetting use the same names KaikeiName and PrintDate,
            ' so those layouts share these two parameters.
            KaikeiName.ParameterFieldName = "KaikeiName"
            PrintDateName.ParameterFieldName = "PrintDate"
            ' ToString without parentheses is the same call. A Nothing SuitouKaikeiName or
            ' PrintfromDate throws and runs the Catch, which then closes the connection.
            KaikeiNameDiscreteValue.Value = SuitouKaikeiName.ToString
            PrintDateDiscreteValue.Value = PrintfromDate.ToString
            KaikeiName.CurrentValues.Add(KaikeiNameDiscreteValue)
            PrintDateName.CurrentValues.Add(PrintDateDiscreteValue)
            crSuitoucho.Add(KaikeiName)
            crSuitoucho.Add(PrintDateName)

            ' The two fields replace whatever collection the viewer held.
            CrystalReportViewer1.ParameterFieldInfo = crSuitoucho
            CrystalReportViewer1.DisplayGroupTree = False

        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Besides the message, this handler closes the shared objOleDbconnection, so code that
            ' uses the connection afterwards must open it again.
            objOleDbconnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds fourteen fields for the cover sheet. Its local ParameterFields named
    ''' TeraAddress, TeraName and TeraTel hide members with the same names. That is why the values
    ''' come from Module1.TeraAddress, the TeraName setting and TeraTel2.
    ''' </summary>
    Private Sub PrintSakuHyoushi()  '作表紙
        ' One Try covers all fourteen fields; on failure the viewer keeps its previous collection.
        Try
            ' crSakuHyoushi is local and gathers the fourteen cover-sheet fields.
            Dim crSakuHyoushi As New CrystalDecisions.Shared.ParameterFields()                 'パラメータフィールドコレクション
            ' Fourteen fields, each named exactly like its report parameter, followed by the
            ' discrete values of the same stems.
            Dim Daimusha As New CrystalDecisions.Shared.ParameterField()     '代務者
            Dim Jigyou As New CrystalDecisions.Shared.ParameterField()     '事業
            Dim Keidai As New CrystalDecisions.Shared.ParameterField()     '啓台
            Dim Shimei As New CrystalDecisions.Shared.ParameterField()     '氏名
            Dim Shuushi As New CrystalDecisions.Shared.ParameterField()     'しゅうし
            Dim TeishutuDate As New CrystalDecisions.Shared.ParameterField()     '提出日
            Dim Teishutusaki As New CrystalDecisions.Shared.ParameterField()     '提出先
            Dim TeraAddress As New CrystalDecisions.Shared.ParameterField()     '寺住所
            Dim TeraName As New CrystalDecisions.Shared.ParameterField()     '寺名
            Dim Jyuushoku As New CrystalDecisions.Shared.ParameterField()     '住職
            Dim Houkatu As New CrystalDecisions.Shared.ParameterField()     '包括
            Dim StartDate As New CrystalDecisions.Shared.ParameterField()     '開始年月
            Dim EndDate As New CrystalDecisions.Shared.ParameterField()     '終了年月
            Dim TeraTel As New CrystalDecisions.Shared.ParameterField()     '寺電話
            Dim DaimushaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '代務者
            Dim JigyouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '事業
            Dim KeidaiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '啓台
            Dim ShimeiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     '氏名
            Dim ShuushiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()     'しゅうし
            Dim TeishutuDateDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '提出日
            Dim TeishutusakiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '提出先
            Dim TeraAddressDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()    '寺住所
            Dim TeraNameDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '寺名
            Dim JyuushokuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '住職
            Dim HoukatuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '包括
            Dim StartDateDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '開始年月
            Dim EndDateDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '終了年月
            Dim TeraTelDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()      '寺電話

            ' The parameter names repeat the variable names. Renaming a variable does not change
            ' what the report receives, but changing a string does.
            Daimusha.ParameterFieldName = "Daimusha"
            Jigyou.ParameterFieldName = "Jigyou"
            Keidai.ParameterFieldName = "Keidai"
            Shimei.ParameterFieldName = "Shimei"
            Shuushi.ParameterFieldName = "Shuushi"
            TeishutuDate.ParameterFieldName = "TeishutuDate"
            Teishutusaki.ParameterFieldName = "Teishutusaki"
            ' TeraAddress, TeraName and TeraTel are the same report names the 中陰 routines use.
            TeraAddress.ParameterFieldName = "TeraAddress"
            TeraName.ParameterFieldName = "TeraName"
            Jyuushoku.ParameterFieldName = "Jyuushoku"
            Houkatu.ParameterFieldName = "Houkatu"
            StartDate.ParameterFieldName = "StartDate"
            EndDate.ParameterFieldName = "EndDate"
            TeraTel.ParameterFieldName = "TeraTel"

            ' Most values come from the shared Saku* fields, each converted with ToString.
            DaimushaDiscreteValue.Value = SakuDaimusha.ToString()
            JigyouDiscreteValue.Value = SakuJigyou.ToString()
            KeidaiDiscreteValue.Value = SakuKeidai.ToString()
            ShimeiDiscreteValue.Value = SakuMyouji.ToString() & "　" & SakuName
            ShuushiDiscreteValue.Value = SakuShuushi.ToString()
            TeishutuDateDiscreteValue.Value = SakuTeishutuDate.ToString()
            TeishutusakiDiscreteValue.Value = SakuTeishutusaki.ToString()
            ' Module1 must be written out here because, inside this method, TeraAddress alone
            ' means the local ParameterField declared above.
            TeraAddressDiscreteValue.Value = Module1.TeraAddress.ToString()
            ' TeraName is read from the IniSara settings, as in PrintChuuinNenki.
            TeraNameDiscreteValue.Value = InitialValues.IniSara_InitialValues("TeraName").ToString()
            ' The remaining Saku* values go in unchanged, as text.
            JyuushokuDiscreteValue.Value = SakuJyuushoku.ToString()
            HoukatuDiscreteValue.Value = SakuHoukatu.ToString()
            StartDateDiscreteValue.Value = SakuStartDate.ToString()
            EndDateDiscreteValue.Value = SakuEndDate.ToString()
            ' TeraTel2 is used because TeraTel is the local ParameterField in this method.
            TeraTelDiscreteValue.Value = TeraTel2.ToString()

            Daimusha.CurrentValues.Add(DaimushaDiscreteValue)
            Jigyou.CurrentValues.Add(JigyouDiscreteValue)
            Keidai.CurrentValues.Add(KeidaiDiscreteValue)
            Shimei.CurrentValues.Add(ShimeiDiscreteValue)
            Shuushi.CurrentValues.Add(ShuushiDiscreteValue)
            TeishutuDate.CurrentValues.Add(TeishutuDateDiscreteValue)
            Teishutusaki.CurrentValues.Add(TeishutusakiDiscreteValue)
            TeraAddress.CurrentValues.Add(TeraAddressDiscreteValue)
            TeraName.CurrentValues.Add(TeraNameDiscreteValue)
            Jyuushoku.CurrentValues.Add(JyuushokuDiscreteValue)
            Houkatu.CurrentValues.Add(HoukatuDiscreteValue)
            StartDate.CurrentValues.Add(StartDateDiscreteValue)
            EndDate.CurrentValues.Add(EndDateDiscreteValue)
            TeraTel.CurrentValues.Add(TeraTelDiscreteValue)

            ' The fields go in declaration order, and the report matches them by name.
            crSakuHyoushi.Add(Daimusha)
            crSakuHyoushi.Add(Jigyou)
            crSakuHyoushi.Add(Keidai)
            crSakuHyoushi.Add(Shimei)
            crSakuHyoushi.Add(Shuushi)
            crSakuHyoushi.Add(TeishutuDate)
            crSakuHyoushi.Add(Teishutusaki)
            crSakuHyoushi.Add(TeraAddress)
            crSakuHyoushi.Add(TeraName)
            crSakuHyoushi.Add(Jyuushoku)
            crSakuHyoushi.Add(Houkatu)
            crSakuHyoushi.Add(StartDate)
            crSakuHyoushi.Add(EndDate)
            crSakuHyoushi.Add(TeraTel)

            CrystalReportViewer1.ParameterFieldInfo = crSakuHyoushi
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds a single field, the submission date, for the 財産目録 report.
    ''' </summary>
    Private Sub PrintZKamokuSetting() '財産目録
        ' A failure shows the message and then closes the shared connection.
        Try
            ' This collection holds the one TeishutuDate field.
            Dim crZKamokuSetting As New CrystalDecisions.Shared.ParameterFields()                 'パラメータフィールドコレクション
            Dim TeishutuDate As New CrystalDecisions.Shared.ParameterField()     '提出日
            Dim TeishutuDateDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '提出日
            ' TeishutuDate is the same name PrintSakuHyoushi uses for its submission date.
            TeishutuDate.ParameterFieldName = "TeishutuDate"
            ' SakuTeishutuDate is the shared value the cover sheet also sends, so both reports
            ' print the date the caller last set there.
            TeishutuDateDiscreteValue.Value = SakuTeishutuDate.ToString()
            TeishutuDate.CurrentValues.Add(TeishutuDateDiscreteValue)
            crZKamokuSetting.Add(TeishutuDate)
            CrystalReportViewer1.ParameterFieldInfo = crZKamokuSetting
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' As in PrintSuitoucho, a failure also closes objOleDbconnection.
            objOleDbconnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds the start and end dates, the account name and the print date. Load also
    ''' uses it for KeiriGeographicDeposit and SubjectsMeisai, so those callers must set
    ''' PrintStartDate, PrintEndDate, SuitouKaikeiName and PrintfromDate too.
    ''' </summary>
    Private Sub PrintShuushiKei()   '終始啓
        ' A failure shows the message and closes the shared connection.
        Try
            ' Four fields: StartDate, EndDate, KaikeiName and PrintDate.
            Dim crShuushiKei As New CrystalDecisions.Shared.ParameterFields()                 'パラメータフィールドコレクション
            Dim StartDate As New CrystalDecisions.Shared.ParameterField()     '開始年月
            Dim EndDate As New CrystalDecisions.Shared.ParameterField()     '終了年月
            Dim KaikeiName As New CrystalDecisions.Shared.ParameterField()
            Dim PrintDateName As New CrystalDecisions.Shared.ParameterField()
            Dim StartDateDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '開始年月
            Dim EndDateDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '開始年月
            Dim KaikeiNameDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim PrintDateDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' PrintSakuHyoushi also uses the names StartDate and EndDate, but here they take
            ' PrintStartDate and PrintEndDate instead of the Saku* values.
            StartDate.ParameterFieldName = "StartDate"
            EndDate.ParameterFieldName = "EndDate"
            KaikeiName.ParameterFieldName = "KaikeiName"
            PrintDateName.ParameterFieldName = "PrintDate"
            ' Both dates are sent as text through ToString, and a Nothing one throws into the
            ' Catch.
            StartDateDiscreteValue.Value = PrintStartDate.ToString()
            EndDateDiscreteValue.Value = PrintEndDate.ToString()
            ' KaikeiName and PrintDate come from the same shared fields as in PrintSuitoucho.
            KaikeiNameDiscreteValue.Value = SuitouKaikeiName.ToString
            PrintDateDiscreteValue.Value = PrintfromDate.ToString
            StartDate.CurrentValues.Add(StartDateDiscreteValue)
            EndDate.CurrentValues.Add(EndDateDiscreteValue)
            KaikeiName.CurrentValues.Add(KaikeiNameDiscreteValue)
            PrintDateName.CurrentValues.Add(PrintDateDiscreteValue)
            crShuushiKei.Add(StartDate)
            crShuushiKei.Add(EndDate)
            crShuushiKei.Add(KaikeiName)
            crShuushiKei.Add(PrintDateName)
            CrystalReportViewer1.ParameterFieldInfo = crShuushiKei
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' A failure here also closes objOleDbconnection.
            objOleDbconnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' This is the default 短冊 set, TanzakuAtena and Mou, both from the settings. Load uses it for
    ''' every Tanzaku file except A4年忌短冊1 and 2.
    ''' </summary>
    Private Sub PrintTanzaku()  '短冊
        ' A failure shows the message, and the viewer's collection stays as it was.
        Try
            Dim crTanzaku As New CrystalDecisions.Shared.ParameterFields()                'パラメータフィールドコレクション
            Dim TanzakuAtena As New CrystalDecisions.Shared.ParameterField()          '短冊宛名
            Dim TanzakuAtenaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '短冊宛名
            Dim MouValue As New CrystalDecisions.Shared.ParameterField()       '中陰別頭題名
            Dim MouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' TanzakuAtena here is the IniOld setting of that name. PrintHagaki, PrintTac and
            ' PrintAtena send the believer setting BelAtena under the same parameter name instead.
            TanzakuAtena.ParameterFieldName = "TanzakuAtena"
            TanzakuAtenaDiscreteValue.Value = InitialValues.IniOld_InitialValues("TanzakuAtena").ToString()
            ' Mou is the same IniOld setting the 中陰 routines send.
            MouValue.ParameterFieldName = "Mou"
            MouDiscreteValue.Value = InitialValues.IniOld_InitialValues("Mou").ToString()
            TanzakuAtena.CurrentValues.Add(TanzakuAtenaDiscreteValue)
            MouValue.CurrentValues.Add(MouDiscreteValue)
            crTanzaku.Add(TanzakuAtena)
            crTanzaku.Add(MouValue)
            ' These two fields replace the viewer's collection.
            CrystalReportViewer1.ParameterFieldInfo = crTanzaku
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This is the set for A4年忌短冊1.rpt. The Meinichi parameter receives the MeinichiName setting,
    ''' not the per-record Meinichi value that the 中陰 routines send.
    ''' </summary>
    Private Sub PrintTanzaku2()  '短冊２
        ' The same Try pattern as PrintTanzaku: a failure shows the message and assigns nothing.
        Try
            Dim crTanzaku As New CrystalDecisions.Shared.ParameterFields()                'パラメータフィールドコレクション
            Dim TanzakuAtena As New CrystalDecisions.Shared.ParameterField()          '短冊宛名
            Dim TanzakuAtenaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '短冊宛名
            ' MeinichiValue is the field for the report parameter Meinichi.
            Dim MeinichiValue As New CrystalDecisions.Shared.ParameterField()       '中陰別頭題名
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            TanzakuAtena.ParameterFieldName = "TanzakuAtena"
            TanzakuAtenaDiscreteValue.Value = InitialValues.IniOld_InitialValues("TanzakuAtena").ToString()
            MeinichiValue.ParameterFieldName = "Meinichi"
            ' MeinichiName is assigned without ToString, so the discrete value holds the lookup's
            ' own object.
            MeinichiDiscreteValue.Value = InitialValues.IniOld_InitialValues("MeinichiName")
            TanzakuAtena.CurrentValues.Add(TanzakuAtenaDiscreteValue)
            MeinichiValue.CurrentValues.Add(MeinichiDiscreteValue)
            crTanzaku.Add(TanzakuAtena)
            crTanzaku.Add(MeinichiValue)
            CrystalReportViewer1.ParameterFieldInfo = crTanzaku
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This is the set for A4年忌短冊2.rpt: PrintTanzaku's two fields plus the KyounenName setting.
    ''' </summary>
    Private Sub PrintTanzaku3()  '短冊３
        Try
            Dim crTanzaku As New CrystalDecisions.Shared.ParameterFields()                'パラメータフィールドコレクション
            Dim TanzakuAtena As New CrystalDecisions.Shared.ParameterField()          '短冊宛名
            Dim TanzakuAtenaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()   '短冊宛名
            Dim MouValue As New CrystalDecisions.Shared.ParameterField()       '中陰別頭題名
            Dim MouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim KyounenNameValue As New CrystalDecisions.Shared.ParameterField()       '教暦名
            Dim KyounenNameDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' TanzakuAtena and Mou are filled exactly as in PrintTanzaku.
            TanzakuAtena.ParameterFieldName = "TanzakuAtena"
            TanzakuAtenaDiscreteValue.Value = InitialValues.IniOld_InitialValues("TanzakuAtena").ToString()
            MouValue.ParameterFieldName = "Mou"
            MouDiscreteValue.Value = InitialValues.IniOld_InitialValues("Mou").ToString()
            KyounenNameValue.ParameterFieldName = "KyounenName"
            ' Here KyounenName goes through ToString, unlike the routines that assign it directly;
            ' a Nothing setting therefore throws into the Catch.
            KyounenNameDiscreteValue.Value = InitialValues.IniOld_InitialValues("KyounenName").ToString
            TanzakuAtena.CurrentValues.Add(TanzakuAtenaDiscreteValue)
            MouValue.CurrentValues.Add(MouDiscreteValue)
            KyounenNameValue.CurrentValues.Add(KyounenNameDiscreteValue)
            crTanzaku.Add(TanzakuAtena)
            crTanzaku.Add(MouValue)
            crTanzaku.Add(KyounenNameValue)
            CrystalReportViewer1.ParameterFieldInfo = crTanzaku
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds four fields for the postcard reports. TanzakuAtena comes from the
    ''' believer setting BelAtena, whereas PrintTanzaku reads the TanzakuAtena setting. Houmyo and
    ''' CultName both receive the CultName setting.
    ''' </summary>
    Private Sub PrintHagaki()
        ' A failure shows the message, and the viewer's collection stays as it was.
        Try
            ' cr11 holds the four postcard fields.
            Dim cr11 As New CrystalDecisions.Shared.ParameterFields()

            Dim TanzakuAtena As New CrystalDecisions.Shared.ParameterField()
            Dim Houmyo As New CrystalDecisions.Shared.ParameterField()
            Dim Meinichi As New CrystalDecisions.Shared.ParameterField()
            Dim Cult As New CrystalDecisions.Shared.ParameterField()

            Dim TanzakuAtenaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim HoumyoDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()

            ' The report names are TanzakuAtena, Houmyo, Meinichi and CultName.
            TanzakuAtena.ParameterFieldName = "TanzakuAtena"
            Houmyo.ParameterFieldName = "Houmyo"
            Meinichi.ParameterFieldName = "Meinichi"
            ' The variable is named Cult, but the report parameter is CultName.
            Cult.ParameterFieldName = "CultName"

            ' TanzakuAtena comes from the believer settings here; a Nothing BelAtena throws into
            ' the Catch.
            TanzakuAtenaDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelAtena").ToString()
            ' Houmyo and CultName both get the CultName setting, so the report can print it under
            ' either parameter.
            HoumyoDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            ' MeinichiName is assigned without ToString.
            MeinichiDiscreteValue.Value = InitialValues.IniOld_InitialValues("MeinichiName")
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()

            TanzakuAtena.CurrentValues.Add(TanzakuAtenaDiscreteValue)
            Houmyo.CurrentValues.Add(HoumyoDiscreteValue)
            Meinichi.CurrentValues.Add(MeinichiDiscreteValue)
            Cult.CurrentValues.Add(CultDiscreteValue)

            cr11.Add(TanzakuAtena)
            cr11.Add(Houmyo)
            cr11.Add(Meinichi)
            cr11.Add(Cult)
            CrystalReportViewer1.ParameterFieldInfo = cr11
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds PrintHagaki's four fields plus a house number and a district, taken from
    ''' PrintTacHouseNo and PrintTacChiku. Load uses it for Tac files other than A4窓明封筒用宛名.rpt.
    ''' </summary>
    Private Sub PrintTac()
        ' The same Try pattern as PrintHagaki.
        Try
            Dim cr11 As New CrystalDecisions.Shared.ParameterFields()

            Dim TanzakuAtena As New CrystalDecisions.Shared.ParameterField()
            Dim Houmyo As New CrystalDecisions.Shared.ParameterField()
            Dim Meinichi As New CrystalDecisions.Shared.ParameterField()
            Dim Cult As New CrystalDecisions.Shared.ParameterField()
            ' TacHouseNo and TacChiku are the two fields that PrintHagaki does not send.
            Dim TacHouseNo As New CrystalDecisions.Shared.ParameterField()
            Dim TacChiku As New CrystalDecisions.Shared.ParameterField()

            Dim TanzakuAtenaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim HoumyoDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim TacHouseNoDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim TacChikuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue

            ' The first four names and their values are identical to PrintHagaki.
            TanzakuAtena.ParameterFieldName = "TanzakuAtena"
            Houmyo.ParameterFieldName = "Houmyo"
            Meinichi.ParameterFieldName = "Meinichi"
            Cult.ParameterFieldName = "CultName"
            TacHouseNo.ParameterFieldName = "TacHouseNo"
            TacChiku.ParameterFieldName = "TacChiku"

            ' The believer and IniOld settings are read exactly as in PrintHagaki.
            TanzakuAtenaDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelAtena").ToString()
            HoumyoDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            MeinichiDiscreteValue.Value = InitialValues.IniOld_InitialValues("MeinichiName")
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            ' These two values are assigned as the caller left them, without ToString.
            TacHouseNoDiscreteValue.Value = PrintTacHouseNo
            TacChikuDiscreteValue.Value = PrintTacChiku

            TanzakuAtena.CurrentValues.Add(TanzakuAtenaDiscreteValue)
            Houmyo.CurrentValues.Add(HoumyoDiscreteValue)
            Meinichi.CurrentValues.Add(MeinichiDiscreteValue)
            Cult.CurrentValues.Add(CultDiscreteValue)
            TacHouseNo.CurrentValues.Add(TacHouseNoDiscreteValue)
            TacChiku.CurrentValues.Add(TacChikuDiscreteValue)

            ' The two Tac fields go in last.
            cr11.Add(TanzakuAtena)
            cr11.Add(Houmyo)
            cr11.Add(Meinichi)
            cr11.Add(Cult)
            cr11.Add(TacHouseNo)
            cr11.Add(TacChiku)
            CrystalReportViewer1.ParameterFieldInfo = cr11
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds seven fields for the 年忌案内 reports. Kyounen and Meinichi take the
    ''' KyounenName and MeinichiName settings. Houmyo and CultName both take the CultName setting.
    ''' Taishonen takes HouyouTaisho.
    ''' </summary>
    Private Sub PrintNenkiAnnai()  '年忌案内
        ' A failure shows the message, and the viewer keeps its previous collection.
        Try
            ' cr12 holds seven fields.
            Dim cr12 As New CrystalDecisions.Shared.ParameterFields()

            Dim Kyounen As New CrystalDecisions.Shared.ParameterField()
            Dim Cult As New CrystalDecisions.Shared.ParameterField()
            Dim Meinichi As New CrystalDecisions.Shared.ParameterField()
            Dim TanzakuAtena As New CrystalDecisions.Shared.ParameterField()
            Dim Houmyo As New CrystalDecisions.Shared.ParameterField()
            Dim Taishonen As New CrystalDecisions.Shared.ParameterField()
            Dim Bonji As New CrystalDecisions.Shared.ParameterField()

            Dim KyounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim TanzakuAtenaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim HoumyoDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim TaishounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim BonjiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()

            ' Kyounen here is filled from the KyounenName setting, not from the per-record shared
            ' Kyounen that the 中陰 routines send under the same name.
            Kyounen.ParameterFieldName = "Kyounen"
            Cult.ParameterFieldName = "CultName"
            Meinichi.ParameterFieldName = "Meinichi"
            TanzakuAtena.ParameterFieldName = "TanzakuAtena"
            Houmyo.ParameterFieldName = "Houmyo"
            Taishonen.ParameterFieldName = "Taishonen"
            Bonji.ParameterFieldName = "Bonji"

            ' KyounenName is assigned without ToString, so the value is the lookup's own object.
            KyounenDiscreteValue.Value = InitialValues.IniOld_InitialValues("KyounenName")
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            ' Meinichi receives the MeinichiName setting, again without ToString.
            MeinichiDiscreteValue.Value = InitialValues.IniOld_InitialValues("MeinichiName")
            ' TanzakuAtena comes from IniOld, as in PrintTanzaku.
            TanzakuAtenaDiscreteValue.Value = InitialValues.IniOld_InitialValues("TanzakuAtena").ToString()
            HoumyoDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            ' HouyouTaisho is the only shared-field value in this set; the rest are settings.
            TaishounenDiscreteValue.Value = HouyouTaisho.ToString()
            ' When AppBonji is off, the Bonji parameter still gets a value, the fixed text 印字しない,
            ' instead of the PrintBonji setting.
            If AppBonji = True Then
                BonjiDiscreteValue.Value = InitialValues.IniOld_InitialValues("PrintBonji").ToString()
            Else
                BonjiDiscreteValue.Value = "印字しない"
            End If

            Kyounen.CurrentValues.Add(KyounenDiscreteValue)
            Cult.CurrentValues.Add(CultDiscreteValue)
            Meinichi.CurrentValues.Add(MeinichiDiscreteValue)
            TanzakuAtena.CurrentValues.Add(TanzakuAtenaDiscreteValue)
            Houmyo.CurrentValues.Add(HoumyoDiscreteValue)
            Taishonen.CurrentValues.Add(TaishounenDiscreteValue)
            Bonji.CurrentValues.Add(BonjiDiscreteValue)

            cr12.Add(Kyounen)
            cr12.Add(Cult)
            cr12.Add(Meinichi)
            cr12.Add(TanzakuAtena)
            cr12.Add(Houmyo)
            cr12.Add(Taishonen)
            cr12.Add(Bonji)

            CrystalReportViewer1.ParameterFieldInfo = cr12
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' This routine builds four fields. ToubaKingaku is sent as the text form of
    ''' PrintfromToubaKingaku.
    ''' </summary>
    Private Sub PrintNenkiAnnai2()  '年忌案内
        ' The same Try pattern; a failure leaves the viewer's collection unchanged.
        Try
            Dim cr3 As New CrystalDecisions.Shared.ParameterFields()
            Dim Cult As New CrystalDecisions.Shared.ParameterField()
            Dim Meinichi As New CrystalDecisions.Shared.ParameterField()
            Dim TanzakuAtena As New CrystalDecisions.Shared.ParameterField()
            ' The variable is Toubakingaku, but the parameter name set below has a capital K,
            ' ToubaKingaku.
            Dim Toubakingaku As New CrystalDecisions.Shared.ParameterField()

            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim TanzakuAtenaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim ToubakingakuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()

            Cult.ParameterFieldName = "CultName"
            Meinichi.ParameterFieldName = "Meinichi"
            TanzakuAtena.ParameterFieldName = "TanzakuAtena"
            Toubakingaku.ParameterFieldName = "ToubaKingaku"

            ' CultName, Meinichi and TanzakuAtena come from the same settings as in
            ' PrintNenkiAnnai.
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            MeinichiDiscreteValue.Value = InitialValues.IniOld_InitialValues("MeinichiName")
            TanzakuAtenaDiscreteValue.Value = InitialValues.IniOld_InitialValues("TanzakuAtena").ToString()
            ' The amount goes as plain text with no 円 or other wrapping, unlike the receipt
            ' amounts in PrintRyoushuuKouzen.
            ToubakingakuDiscreteValue.Value = PrintfromToubaKingaku.ToString()

            Cult.CurrentValues.Add(CultDiscreteValue)
            Meinichi.CurrentValues.Add(MeinichiDiscreteValue)
            TanzakuAtena.CurrentValues.Add(TanzakuAtenaDiscreteValue)
            Toubakingaku.CurrentValues.Add(ToubakingakuDiscreteValue)

            cr3.Add(Cult)
            cr3.Add(Meinichi)
            cr3.Add(TanzakuAtena)
            cr3.Add(Toubakingaku)

            CrystalReportViewer1.ParameterFieldInfo = cr3
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' This routine builds three fields. Nendo is the text of NenkiNendo.
    ''' </summary>
    Private Sub PrintNenkiAnnai3()  '年忌案内
        ' The same Try pattern; a failure assigns nothing.
        Try
            Dim cr9 As New CrystalDecisions.Shared.ParameterFields()

            Dim Cult As New CrystalDecisions.Shared.ParameterField()
            Dim TanzakuAtena As New CrystalDecisions.Shared.ParameterField()
            Dim Nendo As New CrystalDecisions.Shared.ParameterField()

            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim TanzakuAtenaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim NendoDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()

            Cult.ParameterFieldName = "CultName"
            TanzakuAtena.ParameterFieldName = "TanzakuAtena"
            ' PrintNendo and PrintNenkiAnnai5 use the same parameter name Nendo.
            Nendo.ParameterFieldName = "Nendo"

            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            TanzakuAtenaDiscreteValue.Value = InitialValues.IniOld_InitialValues("TanzakuAtena").ToString()
            ' NenkiNendo is sent through ToString, and a Nothing value throws into the Catch.
            NendoDiscreteValue.Value = NenkiNendo.ToString

            Cult.CurrentValues.Add(CultDiscreteValue)
            TanzakuAtena.CurrentValues.Add(TanzakuAtenaDiscreteValue)
            Nendo.CurrentValues.Add(NendoDiscreteValue)

            cr9.Add(Cult)
            cr9.Add(TanzakuAtena)
            cr9.Add(Nendo)

            CrystalReportViewer1.ParameterFieldInfo = cr9
            CrystalReportViewer1.DisplayGroupTree = False

        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds PrintNenkiAnnai's seven fields plus Reii from the settings. In the Nenki
    ''' case it runs after PrintNenkiAnnai for three file names and replaces that set.
    ''' </summary>
    Private Sub PrintNenkiAnnai4()  '法要案内（法要）
        ' A failure shows the message. When Load ran PrintNenkiAnnai first, the seven-field
        ' collection from that call then stays on the viewer.
        Try
            Dim cr10 As New CrystalDecisions.Shared.ParameterFields()

            Dim Kyounen As New CrystalDecisions.Shared.ParameterField()
            Dim Cult As New CrystalDecisions.Shared.ParameterField()
            Dim Meinichi As New CrystalDecisions.Shared.ParameterField()
            Dim TanzakuAtena As New CrystalDecisions.Shared.ParameterField()
            Dim Houmyo As New CrystalDecisions.Shared.ParameterField()
            Dim Taishonen As New CrystalDecisions.Shared.ParameterField()
            Dim Bonji As New CrystalDecisions.Shared.ParameterField()
            ' Reii is the one field this set adds to PrintNenkiAnnai's seven.
            Dim Reii As New CrystalDecisions.Shared.ParameterField()

            Dim KyounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim TanzakuAtenaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim HoumyoDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim TaishounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim BonjiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim ReiiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()

            Kyounen.ParameterFieldName = "Kyounen"
            Cult.ParameterFieldName = "CultName"
            Meinichi.ParameterFieldName = "Meinichi"
            TanzakuAtena.ParameterFieldName = "TanzakuAtena"
            Houmyo.ParameterFieldName = "Houmyo"
            Taishonen.ParameterFieldName = "Taishonen"
            Bonji.ParameterFieldName = "Bonji"
            Reii.ParameterFieldName = "Reii"

            ' The first seven values are filled exactly as in PrintNenkiAnnai.
            KyounenDiscreteValue.Value = InitialValues.IniOld_InitialValues("KyounenName")
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            MeinichiDiscreteValue.Value = InitialValues.IniOld_InitialValues("MeinichiName")
            TanzakuAtenaDiscreteValue.Value = InitialValues.IniOld_InitialValues("TanzakuAtena").ToString()
            HoumyoDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            TaishounenDiscreteValue.Value = HouyouTaisho.ToString()
            ' The Bonji rule is the same as in PrintNenkiAnnai: 印字しない when AppBonji is off.
            If AppBonji = True Then
                BonjiDiscreteValue.Value = InitialValues.IniOld_InitialValues("PrintBonji").ToString()
            Else
                BonjiDiscreteValue.Value = "印字しない"
            End If
            ' Reii comes from the IniOld settings and goes through ToString.
            ReiiDiscreteValue.Value = InitialValues.IniOld_InitialValues("Reii").ToString()


            Kyounen.CurrentValues.Add(KyounenDiscreteValue)
            Cult.CurrentValues.Add(CultDiscreteValue)
            Meinichi.CurrentValues.Add(MeinichiDiscreteValue)
            TanzakuAtena.CurrentValues.Add(TanzakuAtenaDiscreteValue)
            Houmyo.CurrentValues.Add(HoumyoDiscreteValue)
            Taishonen.CurrentValues.Add(TaishounenDiscreteValue)
            Bonji.CurrentValues.Add(BonjiDiscreteValue)
            Reii.CurrentValues.Add(ReiiDiscreteValue)

            cr10.Add(Kyounen)
            cr10.Add(Cult)
            cr10.Add(Meinichi)
            cr10.Add(TanzakuAtena)
            cr10.Add(Houmyo)
            cr10.Add(Taishonen)
            cr10.Add(Bonji)
            cr10.Add(Reii)

            CrystalReportViewer1.ParameterFieldInfo = cr10
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' In this set the report parameter names are KyounenName and MeinichiName, not the Kyounen and
    ''' Meinichi used by the other 年忌 routines, though the values come from the same settings.
    ''' </summary>
    Private Sub PrintNenkiAnnai5()  '檀家別年忌表（法要）
        ' The same Try pattern; a failure assigns nothing.
        Try
            Dim cr10 As New CrystalDecisions.Shared.ParameterFields()

            ' Seven fields: the year, two believer settings and four IniOld settings.
            Dim Nendo As New CrystalDecisions.Shared.ParameterField()
            Dim CultType As New CrystalDecisions.Shared.ParameterField()
            Dim BelChiku As New CrystalDecisions.Shared.ParameterField()
            Dim Cult As New CrystalDecisions.Shared.ParameterField()
            Dim Kyounen As New CrystalDecisions.Shared.ParameterField()
            Dim Meinichi As New CrystalDecisions.Shared.ParameterField()
            Dim Mou As New CrystalDecisions.Shared.ParameterField()

            Dim NendoDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultTypeDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim BelChikuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim KyounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()

            Nendo.ParameterFieldName = "Nendo"
            CultType.ParameterFieldName = "CultType"
            BelChiku.ParameterFieldName = "BelChiku"
            Cult.ParameterFieldName = "CultName"
            ' These two report names differ from the variable names Kyounen and Meinichi.
            Kyounen.ParameterFieldName = "KyounenName"
            Meinichi.ParameterFieldName = "MeinichiName"
            Mou.ParameterFieldName = "Mou"

            ' NenkiNendo is the same shared year that PrintNendo sends.
            NendoDiscreteValue.Value = NenkiNendo.ToString()
            ' CultType and BelChiku come from the believer settings group, not from IniOld.
            CultTypeDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("CultType").ToString
            BelChikuDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelChiku").ToString
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString
            ' KyounenName and MeinichiName are assigned without ToString.
            KyounenDiscreteValue.Value = InitialValues.IniOld_InitialValues("KyounenName")
            MeinichiDiscreteValue.Value = InitialValues.IniOld_InitialValues("MeinichiName")
            MouDiscreteValue.Value = InitialValues.IniOld_InitialValues("Mou").ToString

            Nendo.CurrentValues.Add(NendoDiscreteValue)
            CultType.CurrentValues.Add(CultTypeDiscreteValue)
            BelChiku.CurrentValues.Add(BelChikuDiscreteValue)
            Cult.CurrentValues.Add(CultDiscreteValue)
            Kyounen.CurrentValues.Add(KyounenDiscreteValue)
            Meinichi.CurrentValues.Add(MeinichiDiscreteValue)
            Mou.CurrentValues.Add(MouDiscreteValue)

            cr10.Add(Nendo)
            cr10.Add(CultType)
            cr10.Add(BelChiku)
            cr10.Add(Cult)
            cr10.Add(Kyounen)
            cr10.Add(Meinichi)
            cr10.Add(Mou)

            CrystalReportViewer1.ParameterFieldInfo = cr10
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds four fields for Hagaki file names containing 法要案内.
    ''' </summary>
    Private Sub PrintHouyou()  '法要
        ' The same Try pattern; a failure assigns nothing.
        Try
            Dim cr11 As New CrystalDecisions.Shared.ParameterFields()

            ' Four fields: Taishonen, Houmyo, Meinichi and TanzakuAtena.
            Dim Taishonen As New CrystalDecisions.Shared.ParameterField()
            Dim Houmyo As New CrystalDecisions.Shared.ParameterField()
            Dim Meinichi As New CrystalDecisions.Shared.ParameterField()
            Dim TanzakuAtena As New CrystalDecisions.Shared.ParameterField()

            Dim TaishounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim HoumyoDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim TanzakuAtenaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()

            Taishonen.ParameterFieldName = "Taishonen"
            Houmyo.ParameterFieldName = "Houmyo"
            Meinichi.ParameterFieldName = "Meinichi"
            TanzakuAtena.ParameterFieldName = "TanzakuAtena"

            ' HouyouTaisho goes to Taishonen, as in PrintNenkiAnnai.
            TaishounenDiscreteValue.Value = HouyouTaisho.ToString()
            ' Houmyo gets the CultName setting.
            HoumyoDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            ' MeinichiName is assigned without ToString.
            MeinichiDiscreteValue.Value = InitialValues.IniOld_InitialValues("MeinichiName")
            TanzakuAtenaDiscreteValue.Value = InitialValues.IniOld_InitialValues("TanzakuAtena").ToString()

            Taishonen.CurrentValues.Add(TaishounenDiscreteValue)
            Houmyo.CurrentValues.Add(HoumyoDiscreteValue)
            Meinichi.CurrentValues.Add(MeinichiDiscreteValue)
            TanzakuAtena.CurrentValues.Add(TanzakuAtenaDiscreteValue)

            cr11.Add(Taishonen)
            cr11.Add(Houmyo)
            cr11.Add(Meinichi)
            cr11.Add(TanzakuAtena)

            CrystalReportViewer1.ParameterFieldInfo = cr11
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine sends one field, Houmyo, filled with the CultName setting. Load's Case Else
    ''' uses it for names containing 家族名簿横.
    ''' </summary>
    Private Sub PrintHoumyo()  '過去帳法名
        Try
            Dim cr13 As New CrystalDecisions.Shared.ParameterFields()
            Dim Houmyo As New CrystalDecisions.Shared.ParameterField()
            Dim HoumyoDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' Houmyo is the only field, carrying the CultName setting under another name.
            Houmyo.ParameterFieldName = "Houmyo"
            HoumyoDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            Houmyo.CurrentValues.Add(HoumyoDiscreteValue)
            cr13.Add(Houmyo)
            ' A single-field collection replaces the viewer's earlier one.
            CrystalReportViewer1.ParameterFieldInfo = cr13
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' This routine sends the CultName setting under the parameter name CultName.
    ''' </summary>
    Private Sub PrintHoumyo2()  '家族名簿などの宗教法名
        Try
            Dim crh2 As New CrystalDecisions.Shared.ParameterFields()    '家族名簿
            Dim Cult As New CrystalDecisions.Shared.ParameterField()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' The same value as PrintHoumyo, sent as CultName instead of Houmyo. The name a report
            ' expects decides which of the two routines Load has to call.
            Cult.ParameterFieldName = "CultName"
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            Cult.CurrentValues.Add(CultDiscreteValue)
            crh2.Add(Cult)
            CrystalReportViewer1.ParameterFieldInfo = crh2
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' This routine sends one field, SeizenKaimyou, read from the IniNow settings rather than
    ''' IniOld.
    ''' </summary>
    Private Sub PrintSeizenKaimyou()    '生前回目
        Try
            Dim cr21 As New CrystalDecisions.Shared.ParameterFields()                'パラメータフィールドコレクション
            Dim SeizenKaimyouValue As New CrystalDecisions.Shared.ParameterField()
            Dim SeizenKaimyouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' SeizenKaimyou is the only field in this set.
            SeizenKaimyouValue.ParameterFieldName = "SeizenKaimyou"
            ' The key is read from IniNow, a different settings group from the IniOld group most
            ' routines here use.
            SeizenKaimyouDiscreteValue.Value = InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString()
            SeizenKaimyouValue.CurrentValues.Add(SeizenKaimyouDiscreteValue)
            cr21.Add(SeizenKaimyouValue)
            CrystalReportViewer1.ParameterFieldInfo = cr21
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds CultName plus Meinichi, the latter filled with the MeinichiName setting.
    ''' Several 年忌一覧 and チェック表 reports use it.
    ''' </summary>
    Private Sub PrintKaimyoMeinichi() '回忌の他命日

        ' The same Try pattern; a failure assigns nothing.
        Try
            Dim cr14 As New CrystalDecisions.Shared.ParameterFields()
            Dim CultVar As New CrystalDecisions.Shared.ParameterField()
            Dim MeinichiVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            CultVar.ParameterFieldName = "CultName"
            MeinichiVar.ParameterFieldName = "Meinichi"
            ' The second ToString is applied to a String and gives the same text, so the value is
            ' the CultName setting.
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString().ToString()
            ' MeinichiName is assigned without ToString.
            MeinichiDiscreteValue.Value = InitialValues.IniOld_InitialValues("MeinichiName")
            CultVar.CurrentValues.Add(CultDiscreteValue)
            MeinichiVar.CurrentValues.Add(MeinichiDiscreteValue)
            cr14.Add(CultVar)
            cr14.Add(MeinichiVar)

            CrystalReportViewer1.ParameterFieldInfo = cr14
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds Kyounen, CultName and Meinichi, all from the settings.
    ''' </summary>
    Private Sub PrintKaimyoMeinichiKyounen()    '回忌の他命日

        ' The same Try pattern; a failure assigns nothing.
        Try
            Dim cr01 As New CrystalDecisions.Shared.ParameterFields()
            Dim KyounenVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultVar As New CrystalDecisions.Shared.ParameterField()
            Dim MeinichiVar As New CrystalDecisions.Shared.ParameterField()
            Dim KyounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' Kyounen, CultName and Meinichi are the report names; their values come from the
            ' KyounenName, CultName and MeinichiName settings.
            KyounenVar.ParameterFieldName = "Kyounen"
            CultVar.ParameterFieldName = "CultName"
            MeinichiVar.ParameterFieldName = "Meinichi"
            ' KyounenName and MeinichiName go in without ToString, while CultName is converted.
            KyounenDiscreteValue.Value = InitialValues.IniOld_InitialValues("KyounenName")
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            MeinichiDiscreteValue.Value = InitialValues.IniOld_InitialValues("MeinichiName")
            KyounenVar.CurrentValues.Add(KyounenDiscreteValue)
            CultVar.CurrentValues.Add(CultDiscreteValue)
            MeinichiVar.CurrentValues.Add(MeinichiDiscreteValue)
            cr01.Add(KyounenVar)
            cr01.Add(CultVar)
            cr01.Add(MeinichiVar)

            CrystalReportViewer1.ParameterFieldInfo = cr01
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds the Kyounen and CultName settings only.
    ''' </summary>
    Private Sub PrintKaimyoKyounen()    '回忌の他命日

        ' The same Try pattern; a failure assigns nothing.
        Try
            Dim cr01 As New CrystalDecisions.Shared.ParameterFields()
            Dim KyounenVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultVar As New CrystalDecisions.Shared.ParameterField()
            Dim KyounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' The same pair as the first two fields of PrintKaimyoMeinichiKyounen, with no
            ' Meinichi.
            KyounenVar.ParameterFieldName = "Kyounen"
            CultVar.ParameterFieldName = "CultName"
            KyounenDiscreteValue.Value = InitialValues.IniOld_InitialValues("KyounenName")
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            KyounenVar.CurrentValues.Add(KyounenDiscreteValue)
            CultVar.CurrentValues.Add(CultDiscreteValue)
            cr01.Add(KyounenVar)
            cr01.Add(CultVar)

            CrystalReportViewer1.ParameterFieldInfo = cr01
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds CultName, Meinichi and Mou from the settings.
    ''' </summary>
    Private Sub PrintKaimyoMeinichiMou() '回忌の他命日

        Try
            Dim cr22 As New CrystalDecisions.Shared.ParameterFields()
            Dim CultVar As New CrystalDecisions.Shared.ParameterField()
            Dim MeinichiVar As New CrystalDecisions.Shared.ParameterField()
            Dim MouVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            CultVar.ParameterFieldName = "CultName"
            MeinichiVar.ParameterFieldName = "Meinichi"
            MouVar.ParameterFieldName = "Mou"
            ' As in PrintKaimyoMeinichi, the second ToString leaves the text unchanged.
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString().ToString()
            MeinichiDiscreteValue.Value = InitialValues.IniOld_InitialValues("MeinichiName")
            ' Mou is assigned as the setting returns it, without ToString.
            MouDiscreteValue.Value = InitialValues.IniOld_InitialValues("Mou")
            CultVar.CurrentValues.Add(CultDiscreteValue)
            MeinichiVar.CurrentValues.Add(MeinichiDiscreteValue)
            MouVar.CurrentValues.Add(MouDiscreteValue)
            cr22.Add(CultVar)
            cr22.Add(MeinichiVar)
            cr22.Add(MouVar)

            CrystalReportViewer1.ParameterFieldInfo = cr22
            CrystalReportViewer1.DisplayGroupTree = False

        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine sends the year NenkiNendo as Nendo. It is used by the 年回帳 family of reports.
    ''' </summary>
    Private Sub PrintNendo()    '年度
        ' A failure shows the message and closes the shared connection.
        Try
            Dim cr03 As New CrystalDecisions.Shared.ParameterFields()
            Dim NendoVar As New CrystalDecisions.Shared.ParameterField()
            Dim NendoDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' Nendo is the only field in this set.
            NendoVar.ParameterFieldName = "Nendo"
            ' NenkiNendo is converted with ToString, and a Nothing value throws into the Catch.
            NendoDiscreteValue.Value = NenkiNendo.ToString
            NendoVar.CurrentValues.Add(NendoDiscreteValue)
            cr03.Add(NendoVar)

            CrystalReportViewer1.ParameterFieldInfo = cr03
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' A failure here also closes objOleDbconnection.
            objOleDbconnection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' This routine builds the three-field Kyounen, CultName and Meinichi set plus Nendo.
    ''' </summary>
    Private Sub PrintKaimyoMeinichiKyounenNendo()    '回忌の他命日年度

        Try
            Dim cr02 As New CrystalDecisions.Shared.ParameterFields()
            Dim KyounenVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultVar As New CrystalDecisions.Shared.ParameterField()
            Dim MeinichiVar As New CrystalDecisions.Shared.ParameterField()
            Dim NendoVar As New CrystalDecisions.Shared.ParameterField()
            Dim KyounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' Created without parentheses, which is the same constructor call.
            Dim NendoDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            KyounenVar.ParameterFieldName = "Kyounen"
            CultVar.ParameterFieldName = "CultName"
            MeinichiVar.ParameterFieldName = "Meinichi"
            NendoVar.ParameterFieldName = "Nendo"
            ' The three settings are read as in PrintKaimyoMeinichiKyounen.
            KyounenDiscreteValue.Value = InitialValues.IniOld_InitialValues("KyounenName")
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            MeinichiDiscreteValue.Value = InitialValues.IniOld_InitialValues("MeinichiName")
            ' Nendo is the same shared year that PrintNendo sends.
            NendoDiscreteValue.Value = NenkiNendo.ToString()
            KyounenVar.CurrentValues.Add(KyounenDiscreteValue)
            CultVar.CurrentValues.Add(CultDiscreteValue)
            MeinichiVar.CurrentValues.Add(MeinichiDiscreteValue)
            NendoVar.CurrentValues.Add(NendoDiscreteValue)
            cr02.Add(KyounenVar)
            cr02.Add(CultVar)
            cr02.Add(MeinichiVar)
            cr02.Add(NendoVar)

            CrystalReportViewer1.ParameterFieldInfo = cr02
            CrystalReportViewer1.DisplayGroupTree = False

        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine sends the BelChiku setting under the report name Chiku.
    ''' </summary>
    Private Sub PrintChiku()    '地区
        Try
            Dim cr8 As New CrystalDecisions.Shared.ParameterFields()                '地区
            Dim ChikuVar As New CrystalDecisions.Shared.ParameterField()
            Dim ChikuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' Chiku is the report name, and the value is the BelChiku believer setting.
            ChikuVar.ParameterFieldName = "Chiku"
            ChikuDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelChiku").ToString()
            ChikuVar.CurrentValues.Add(ChikuDiscreteValue)
            cr8.Add(ChikuVar)
            CrystalReportViewer1.ParameterFieldInfo = cr8
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds Kyounen, CultName and Chiku. In Load it is not called.
    ''' </summary>
    Private Sub PrintKaimyoKyounenChiku()    '回忌の他命日

        Try
            Dim cr01 As New CrystalDecisions.Shared.ParameterFields()
            Dim KyounenVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultVar As New CrystalDecisions.Shared.ParameterField()
            Dim ChikuVar As New CrystalDecisions.Shared.ParameterField()
            Dim KyounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim ChikuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' The same three names as in PrintKaimyoMeinichiKyounen, with Chiku in place of
            ' Meinichi.
            KyounenVar.ParameterFieldName = "Kyounen"
            CultVar.ParameterFieldName = "CultName"
            ChikuVar.ParameterFieldName = "Chiku"
            KyounenDiscreteValue.Value = InitialValues.IniOld_InitialValues("KyounenName")
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            ' BelChiku is read from the believer settings, as in PrintChiku.
            ChikuDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelChiku").ToString()
            KyounenVar.CurrentValues.Add(KyounenDiscreteValue)
            CultVar.CurrentValues.Add(CultDiscreteValue)
            ChikuVar.CurrentValues.Add(ChikuDiscreteValue)
            cr01.Add(KyounenVar)
            cr01.Add(CultVar)
            cr01.Add(ChikuVar)

            CrystalReportViewer1.ParameterFieldInfo = cr01
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds Kyounen, CultName, Meinichi and Chiku. It is used for 今後の年忌予定1.rpt and
    ''' for names containing 家kako.
    ''' </summary>
    Private Sub PrintKaimyoMeinichiKyounenChiku()    '回忌の他命日

        Try
            Dim cr01 As New CrystalDecisions.Shared.ParameterFields()
            Dim KyounenVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultVar As New CrystalDecisions.Shared.ParameterField()
            Dim ChikuVar As New CrystalDecisions.Shared.ParameterField()
            Dim MeinichiVar As New CrystalDecisions.Shared.ParameterField()
            Dim KyounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim ChikuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            KyounenVar.ParameterFieldName = "Kyounen"
            CultVar.ParameterFieldName = "CultName"
            MeinichiVar.ParameterFieldName = "Meinichi"
            ' Chiku is declared before Meinichi but gets its name after it; the order has no
            ' effect, since each field is found by name.
            ChikuVar.ParameterFieldName = "Chiku"
            KyounenDiscreteValue.Value = InitialValues.IniOld_InitialValues("KyounenName")
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            MeinichiDiscreteValue.Value = InitialValues.IniOld_InitialValues("MeinichiName")
            ChikuDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelChiku").ToString()
            KyounenVar.CurrentValues.Add(KyounenDiscreteValue)
            CultVar.CurrentValues.Add(CultDiscreteValue)
            MeinichiVar.CurrentValues.Add(MeinichiDiscreteValue)
            ChikuVar.CurrentValues.Add(ChikuDiscreteValue)
            ' Meinichi goes into cr01 before Chiku, the reverse of the declaration order; the
            ' report still finds each by name.
            cr01.Add(KyounenVar)
            cr01.Add(CultVar)
            cr01.Add(MeinichiVar)
            cr01.Add(ChikuVar)

            CrystalReportViewer1.ParameterFieldInfo = cr01
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine passes memorial data to the external grave-tablet program instead of showing a
    ''' report. It first checks that the program's files exist. For frmNenki it refills the
    ''' program's おとばマスタ table from OldPrint. It then starts the program minimized and closes this
    ''' form.
    ''' </summary>
    Private Sub ExportsOtoba3()
        Dim fotoba3 As String
        Dim fotoba3ReName As String
        ' otobaReName is read from the IniSara settings and is used both in the existence test and
        ' as the command that Shell runs.
        fotoba3ReName = InitialValues.IniSara_InitialValues("otobaReName")
        ' GetFullPath resolves a relative otobaReName against the process's current directory and
        ' throws for an empty or malformed path. Nothing here or in Load catches that.
        fotoba3 = System.IO.Path.GetFullPath(fotoba3ReName)
        ' The message appears when either the otobaReName file or the otobaFileName file is
        ' missing; both must exist for the method to continue. File.Exists returns False, rather
        ' than throwing, for an empty or malformed path.
        If System.IO.File.Exists(fotoba3ReName) = False Or System.IO.File.Exists(InitialValues.IniSara_InitialValues("otobaFileName")) = False Then
            ' The text says that the おとば用人 program has to be installed.
            MessageBox.Show("おとば用人がインストールされている必要があります。", "おとば用人へ出力", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' With either file missing the preview closes at once.
            Close()
        Else
            ' ExportsOtoba3 branches on PrintfromFormName, a different shared field from the
            ' PrintfromFG that Load uses. For any form name other than the two listed, nothing is
            ' launched and the form stays open.
            Select Case PrintfromFormName
                Case "frmKako"
                    ' From frmKako the program is started only when the flag is Chuuin. Any other
                    ' PrintfromFG does nothing here, and the form stays open.
                    If PrintfromFG = "Chuuin" Then

                        ' Shell starts the program minimized with focus and returns without
                        ' waiting for it to finish, so this form closes while the program is still
                        ' running.
                        Shell(fotoba3ReName, AppWinStyle.MinimizedFocus)
                        Close()
                    End If
                ' When this is called from Load's Nenki case, Load closes the form after this
                ' method returns, so every early return below still ends with the form closed.
                Case "frmNenki"
                    Dim SelectSQL As String
                    Dim DeleteSQL As String
                    Dim InsertSQL As String
                    ' おとばマスタ is emptied first so that, after the insert below, it holds only the
                    ' rows taken from OldPrint this time. If DeleteSearchCreate returns True, the
                    ' method stops here and nothing is inserted or launched.
                    SelectSQL = "SELECT * FROM おとばマスタ"
                    ' The Jet form DELETE table.* FROM table, with no WHERE, removes every row of
                    ' おとばマスタ.
                    DeleteSQL = "DELETE おとばマスタ.* FROM おとばマスタ;"
                    If CommandDataSet.DeleteSearchCreate(DeleteSQL, SelectSQL, "おとばマスタ", "otoba") = True Then
                        ' Exit Sub here leaves this form open; the only close is the one the
                        ' caller makes.
                        Exit Sub
                    Else

                        ' This Try covers only the insert step; the delete above runs outside it.
                        Try


                            ' SelectSQL now names OldPrint and is passed together with the insert
                            ' to RegisterSearchCreate.
                            SelectSQL = "SELECT * FROM OldPrint"

                            ' This is Jet SQL. The IN 'path' clause sends the INSERT to the おとばマスタ
                            ' table inside the database file named by otobaFileName, not to the
                            ' database of the current connection. The path is placed between
                            ' single quotes, so it must not contain a single quote. The LEFT JOIN
                            ' keeps every OldPrint row even when no Believer row shares its
                            ' HouseNo; for such rows all Believer columns are Null.
                            InsertSQL = "INSERT INTO おとばマスタ ( ID, 法名, 命日, 施主名, 施主名カナ, その他１, その他２ ) IN '" _
                                        & InitialValues.IniSara_InitialValues("otobaFileName") _
                                        & "' SELECT OldPrint.ID, OldPrint.BuddhistName, [OldPrint.JapanYear]+Trim([OldPrint.Gappi]), IIf(OldPrint.FamilyName='','施主名なし',OldPrint.FamilyName), " _
                                        & "IIf(Len([Believer.FamilyNameKana]+[Believer.NameKana])=0 Or [Believer.FamilyNameKana]+[Believer.NameKana] Is Null,'ｶﾅﾅｼ',[Believer.FamilyNameKana]+' '+[Believer.NameKana]), " _
                                        & "OldPrint.DeathAgeJP, iif(OldPrint.BelieverName='','',Believer.FamilyName+' '+OldPrint.BelieverName) " _
                                        & "FROM OldPrint LEFT JOIN Believer ON OldPrint.HouseNo = Believer.HouseNo;"

                            ' Only a False result starts the external program and closes this
                            ' form. A True result leaves this form open with nothing launched.
                            If CommandDataSet.RegisterSearchCreate(InsertSQL, SelectSQL, "OldPrint", "") = True Then
                                Exit Sub
                            Else
                                ' Shell runs the same otobaReName path that was checked for
                                ' existence above.
                                Shell(fotoba3ReName, AppWinStyle.MinimizedFocus)
                                Close()
                            End If

                        Catch ex As Exception
                            ' Any exception while the insert is built or run shows its message,
                            ' and the form closes without starting the program.
                            MessageBox.Show(ex.Message, "更新", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            ' The form closes after the message, so nothing is left waiting on
                            ' this preview.
                            Close()
                        End Try
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' This routine converts BelieverPrint.xml with BelieverPrint.xsl into a Shift-JIS CSV named
    ''' 檀信徒名簿.csv. It writes a file and does not use the viewer.
    ''' </summary>
    Private Sub PrintCSV()  '未確認用。脱退者対応。
        ' xmlDoc1 is created first, but it is loaded only after the stylesheet.
        Dim xmlDoc1 As New System.Xml.XmlDocument
        Dim doc1 As String

        ' The XML and XSL files are taken from bin\Reports under SaraPath, while the CSV is
        ' written directly under SaraPath.
        doc1 = SaraPath & "\bin\Reports\BelieverPrint.xml"

        'XSLT構成ファイル読み込み
        Dim xslt1 As New System.Xml.Xsl.XslTransform
        ' The stylesheet is loaded before the XML, so a missing or invalid .xsl throws first. This
        ' routine has no Try, so the exception goes to its caller.
        xslt1.Load(SaraPath & "\bin\Reports\BelieverPrint.xsl")

        'XMLファイル読み込み
        Dim xmlNav1 As System.Xml.XPath.XPathNavigator
        ' With XmlResolver set to Nothing, Load does not fetch external entities or DTDs
        ' referenced by the XML file.
        xmlDoc1.XmlResolver = Nothing
        ' Load reads the whole document into memory before the navigator is created.
        xmlDoc1.Load(doc1)
        ' The navigator gives the transform read access to the loaded document.
        xmlNav1 = xmlDoc1.CreateNavigator()

        'XSLT変換と結果出力
        Dim xmlTextWriter1 As New System.Xml.XmlTextWriter(SaraPath & "\檀信徒名簿.csv", System.Text.Encoding.GetEncoding("Shift-JIS"))
        ' Transform writes straight into the writer, and the CSV is complete only after the Close
        ' below. It is encoded in Shift-JIS, so a reader of the file must use that code page.
        xslt1.Transform(xmlNav1, Nothing, xmlTextWriter1, Nothing)

        'ファイルクローズ
        xmlTextWriter1.Close()
    End Sub

    ''' <summary>
    ''' This routine sends the BelAtena setting under the parameter name TanzakuAtena, as the
    ''' setting returns it, without ToString.
    ''' </summary>
    Private Sub PrintAtena() '宛名ラベル出力用
        Try
            Dim cr13 As New CrystalDecisions.Shared.ParameterFields()
            Dim TanzakuAtena As New CrystalDecisions.Shared.ParameterField()
            Dim TanzakuAtenaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' The report name is TanzakuAtena, although the value is the believer setting
            ' BelAtena.
            TanzakuAtena.ParameterFieldName = "TanzakuAtena"
            ' The setting is assigned without ToString, so the discrete value holds the lookup's
            ' own object; PrintBelieverAtena sends the same setting as text.
            TanzakuAtenaDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelAtena")
            TanzakuAtena.CurrentValues.Add(TanzakuAtenaDiscreteValue)
            cr13.Add(TanzakuAtena)
            CrystalReportViewer1.ParameterFieldInfo = cr13
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds three fields for receipts. The date parameter's name in the report is
    ''' 発行日.
    ''' </summary>
    Private Sub PrintRyoushu() '領収書出力用
        ' The same Try pattern; a failure assigns nothing.
        Try
            Dim cr As New CrystalDecisions.Shared.ParameterFields()
            Dim Tekiyou As New CrystalDecisions.Shared.ParameterField()
            Dim HakkouDate As New CrystalDecisions.Shared.ParameterField()
            Dim Title As New CrystalDecisions.Shared.ParameterField()
            Dim TekiyouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim HakkouDateDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim TitleDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Tekiyou.ParameterFieldName = "Tekiyou"
            ' The date parameter has a Japanese name, and this string has to match the .rpt
            ' character for character.
            HakkouDate.ParameterFieldName = "発行日"
            Title.ParameterFieldName = "Title"
            ' PrintfromTekiyou, PrintfromRyoushuDate and PrintfromRyoushuTitle come from the
            ' calling screen, each sent as text; a Nothing one throws into the Catch.
            TekiyouDiscreteValue.Value = PrintfromTekiyou.ToString()
            HakkouDateDiscreteValue.Value = PrintfromRyoushuDate.ToString()
            TitleDiscreteValue.Value = PrintfromRyoushuTitle.ToString()
            Tekiyou.CurrentValues.Add(TekiyouDiscreteValue)
            HakkouDate.CurrentValues.Add(HakkouDateDiscreteValue)
            Title.CurrentValues.Add(TitleDiscreteValue)
            cr.Add(Tekiyou)
            cr.Add(HakkouDate)
            cr.Add(Title)
            CrystalReportViewer1.ParameterFieldInfo = cr
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds Tekiyou and Keisho. Load uses it for Ryoushu file names containing 〒.
    ''' </summary>
    Private Sub PrintYuubin() '領収書出力用
        Try
            Dim cr As New CrystalDecisions.Shared.ParameterFields()
            Dim Tekiyou As New CrystalDecisions.Shared.ParameterField()
            Dim Keisho As New CrystalDecisions.Shared.ParameterField()
            Dim TekiyouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim KeishoDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' Tekiyou has the same name and source as in PrintRyoushu.
            Tekiyou.ParameterFieldName = "Tekiyou"
            Keisho.ParameterFieldName = "Keisho"
            TekiyouDiscreteValue.Value = PrintfromTekiyou.ToString()
            ' PrintfromKeisho is assigned without ToString, so the discrete value holds it
            ' unconverted.
            KeishoDiscreteValue.Value = PrintfromKeisho
            Tekiyou.CurrentValues.Add(TekiyouDiscreteValue)
            Keisho.CurrentValues.Add(KeishoDiscreteValue)
            cr.Add(Tekiyou)
            cr.Add(Keisho)
            CrystalReportViewer1.ParameterFieldInfo = cr
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds Kyounen, CultName, Chiku and CultType for the 檀家カルテ2 reports.
    ''' </summary>
    Private Sub PrintKaimyoKyounenChikuCultType()    '回忌の他命日

        Try
            Dim cr01 As New CrystalDecisions.Shared.ParameterFields()
            Dim KyounenVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultVar As New CrystalDecisions.Shared.ParameterField()
            Dim ChikuVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultTypeVar As New CrystalDecisions.Shared.ParameterField()
            Dim KyounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim ChikuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultTypeDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            KyounenVar.ParameterFieldName = "Kyounen"
            CultVar.ParameterFieldName = "CultName"
            ChikuVar.ParameterFieldName = "Chiku"
            CultTypeVar.ParameterFieldName = "CultType"
            ' KyounenName goes in without ToString; CultName, BelChiku and CultType are converted.
            KyounenDiscreteValue.Value = InitialValues.IniOld_InitialValues("KyounenName")
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            ChikuDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelChiku").ToString()
            CultTypeDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("CultType").ToString()
            KyounenVar.CurrentValues.Add(KyounenDiscreteValue)
            CultVar.CurrentValues.Add(CultDiscreteValue)
            ChikuVar.CurrentValues.Add(ChikuDiscreteValue)
            CultTypeVar.CurrentValues.Add(CultTypeDiscreteValue)
            cr01.Add(KyounenVar)
            cr01.Add(CultVar)
            cr01.Add(ChikuVar)
            cr01.Add(CultTypeVar)
            CrystalReportViewer1.ParameterFieldInfo = cr01
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds five fields for 檀家カルテ. The grave field is named BelBochi here, whereas
    ''' PrintChikuCultTypeBochi names it Bochi.
    ''' </summary>
    Private Sub PrintKaimyoSeizenKaimyouKyounenChiku()    '回忌の他命日

        Try
            Dim cr01 As New CrystalDecisions.Shared.ParameterFields()
            Dim KyounenVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultVar As New CrystalDecisions.Shared.ParameterField()
            Dim ChikuVar As New CrystalDecisions.Shared.ParameterField()
            Dim SeizenKaimyouVar As New CrystalDecisions.Shared.ParameterField()
            Dim BochiVar As New CrystalDecisions.Shared.ParameterField()
            Dim KyounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim ChikuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim SeizenKaimyouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim BochiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            KyounenVar.ParameterFieldName = "Kyounen"
            CultVar.ParameterFieldName = "CultName"
            ChikuVar.ParameterFieldName = "Chiku"
            SeizenKaimyouVar.ParameterFieldName = "SeizenKaimyou"
            ' The report name here is BelBochi. PrintChikuCultTypeBochi sends the same setting
            ' under Bochi, and PrintIebetu under BelBochi.
            BochiVar.ParameterFieldName = "BelBochi"
            KyounenDiscreteValue.Value = InitialValues.IniOld_InitialValues("KyounenName")
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            ChikuDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelChiku").ToString()
            ' SeizenKaimyou comes from IniNow, as in PrintSeizenKaimyou.
            SeizenKaimyouDiscreteValue.Value = InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString()
            ' BelBochi goes through ToString here, unlike PrintChikuCultTypeBochi.
            BochiDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelBochi").ToString()
            KyounenVar.CurrentValues.Add(KyounenDiscreteValue)
            CultVar.CurrentValues.Add(CultDiscreteValue)
            ChikuVar.CurrentValues.Add(ChikuDiscreteValue)
            SeizenKaimyouVar.CurrentValues.Add(SeizenKaimyouDiscreteValue)
            BochiVar.CurrentValues.Add(BochiDiscreteValue)
            cr01.Add(KyounenVar)
            cr01.Add(CultVar)
            cr01.Add(ChikuVar)
            cr01.Add(SeizenKaimyouVar)
            cr01.Add(BochiVar)

            CrystalReportViewer1.ParameterFieldInfo = cr01
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds Chiku and CultType from the believer settings.
    ''' </summary>
    Private Sub PrintChikuCultType()    '地区教団種別

        Try
            Dim cr8 As New CrystalDecisions.Shared.ParameterFields()         '地区
            Dim ChikuVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultTypeVar As New CrystalDecisions.Shared.ParameterField()
            Dim ChikuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultTypeDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()

            ChikuVar.ParameterFieldName = "Chiku"
            CultTypeVar.ParameterFieldName = "CultType"
            ' Both values are believer settings converted with ToString.
            ChikuDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelChiku").ToString()
            CultTypeDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("CultType").ToString()
            ChikuVar.CurrentValues.Add(ChikuDiscreteValue)
            CultTypeVar.CurrentValues.Add(CultTypeDiscreteValue)
            cr8.Add(ChikuVar)
            cr8.Add(CultTypeVar)
            CrystalReportViewer1.ParameterFieldInfo = cr8
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds four fields. Bochi and Bochikanri take the BelBochi and BelBochikanri
    ''' settings as returned, without ToString.
    ''' </summary>
    Private Sub PrintChikuCultTypeBochi()   '地区、教団種別、墓地、墓地管理

        Try
            Dim cr8 As New CrystalDecisions.Shared.ParameterFields()         '地区
            Dim ChikuVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultTypeVar As New CrystalDecisions.Shared.ParameterField()
            Dim BochiVar As New CrystalDecisions.Shared.ParameterField()
            Dim BochikanriVar As New CrystalDecisions.Shared.ParameterField()
            Dim ChikuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultTypeDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim BochiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim BochikanriDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()

            ChikuVar.ParameterFieldName = "Chiku"
            CultTypeVar.ParameterFieldName = "CultType"
            BochiVar.ParameterFieldName = "Bochi"
            BochikanriVar.ParameterFieldName = "Bochikanri"
            ChikuDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelChiku").ToString()
            CultTypeDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("CultType").ToString()
            ' BelBochi and BelBochikanri are assigned without ToString, while Chiku and CultType
            ' are converted.
            BochiDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelBochi")
            BochikanriDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelBochikanri")
            ChikuVar.CurrentValues.Add(ChikuDiscreteValue)
            CultTypeVar.CurrentValues.Add(CultTypeDiscreteValue)
            BochiVar.CurrentValues.Add(BochiDiscreteValue)
            BochikanriVar.CurrentValues.Add(BochikanriDiscreteValue)
            cr8.Add(ChikuVar)
            cr8.Add(CultTypeVar)
            cr8.Add(BochiVar)
            cr8.Add(BochikanriVar)
            CrystalReportViewer1.ParameterFieldInfo = cr8
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds Chiku and Bochikanri for 墓地名簿.rpt.
    ''' </summary>
    Private Sub PrintChikuBochi()   '地区、墓地管理

        Try
            Dim cr8 As New CrystalDecisions.Shared.ParameterFields()         '地区
            Dim ChikuVar As New CrystalDecisions.Shared.ParameterField()
            Dim BochikanriVar As New CrystalDecisions.Shared.ParameterField()
            Dim ChikuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim BochikanriDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()

            ChikuVar.ParameterFieldName = "Chiku"
            BochikanriVar.ParameterFieldName = "Bochikanri"
            ChikuDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelChiku").ToString()
            ' BelBochikanri is assigned without ToString.
            BochikanriDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelBochikanri")
            ChikuVar.CurrentValues.Add(ChikuDiscreteValue)
            BochikanriVar.CurrentValues.Add(BochikanriDiscreteValue)
            cr8.Add(ChikuVar)
            cr8.Add(BochikanriVar)
            CrystalReportViewer1.ParameterFieldInfo = cr8
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' This routine builds CultType and Bochi for 檀家名簿縦墓地名付.rpt.
    ''' </summary>
    Private Sub PrintCultTypeBochi()    '教団種別、墓地

        Try
            Dim cr8 As New CrystalDecisions.Shared.ParameterFields()        '地区
            Dim CultTypeVar As New CrystalDecisions.Shared.ParameterField()
            Dim BochiVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultTypeDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim BochiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            CultTypeVar.ParameterFieldName = "CultType"
            BochiVar.ParameterFieldName = "Bochi"
            CultTypeDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("CultType").ToString()
            ' BelBochi is assigned without ToString, as in PrintChikuCultTypeBochi.
            BochiDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelBochi")

            CultTypeVar.CurrentValues.Add(CultTypeDiscreteValue)
            BochiVar.CurrentValues.Add(BochiDiscreteValue)
            cr8.Add(CultTypeVar)
            cr8.Add(BochiVar)
            CrystalReportViewer1.ParameterFieldInfo = cr8
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' This routine sends CultType alone.
    ''' </summary>
    Private Sub PrintCultType() '教団種別
        Try
            Dim cr8 As New CrystalDecisions.Shared.ParameterFields()        '地区
            Dim CultTypeVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultTypeDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            CultTypeVar.ParameterFieldName = "CultType"
            ' The CultType believer setting, converted with ToString.
            CultTypeDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("CultType").ToString()
            CultTypeVar.CurrentValues.Add(CultTypeDiscreteValue)
            cr8.Add(CultTypeVar)
            CrystalReportViewer1.ParameterFieldInfo = cr8
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds Houmyo, filled with the CultName setting, and CultType.
    ''' </summary>
    Private Sub PrintHoumyoCultType()   '教団別法名

        Try
            Dim cr8 As New CrystalDecisions.Shared.ParameterFields()        '地区
            Dim HoumyoVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultTypeVar As New CrystalDecisions.Shared.ParameterField()
            Dim HoumyoDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultTypeDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            HoumyoVar.ParameterFieldName = "Houmyo"
            CultTypeVar.ParameterFieldName = "CultType"
            ' Houmyo carries the CultName setting from IniOld, and CultType the believer setting.
            HoumyoDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            CultTypeDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("CultType").ToString()
            HoumyoVar.CurrentValues.Add(HoumyoDiscreteValue)
            CultTypeVar.CurrentValues.Add(CultTypeDiscreteValue)
            cr8.Add(HoumyoVar)
            cr8.Add(CultTypeVar)
            CrystalReportViewer1.ParameterFieldInfo = cr8
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds four fields. The report name Bikou receives the Bikou1 setting, and
    ''' Bikou2 receives Bikou2.
    ''' </summary>
    Private Sub PrintChikuBikou12() '地区備考1,2

        Try
            Dim cr8 As New CrystalDecisions.Shared.ParameterFields()            '地区
            Dim ChikuVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultTypeVar As New CrystalDecisions.Shared.ParameterField()
            Dim BikouVar As New CrystalDecisions.Shared.ParameterField()
            Dim Bikou2Var As New CrystalDecisions.Shared.ParameterField()
            Dim ChikuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultTypeDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim BikouDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Bikou2DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()

            ChikuVar.ParameterFieldName = "Chiku"
            ' CultType is sent as well, alongside Chiku and the two notes.
            CultTypeVar.ParameterFieldName = "CultType"
            BikouVar.ParameterFieldName = "Bikou"
            Bikou2Var.ParameterFieldName = "Bikou2"
            ChikuDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelChiku").ToString()
            CultTypeDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("CultType").ToString()
            ' Bikou1 goes to the report name Bikou; this first note is the only one whose names
            ' differ.
            BikouDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Bikou1").ToString()
            Bikou2DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Bikou2").ToString()

            ChikuVar.CurrentValues.Add(ChikuDiscreteValue)
            CultTypeVar.CurrentValues.Add(CultTypeDiscreteValue)
            BikouVar.CurrentValues.Add(BikouDiscreteValue)
            Bikou2Var.CurrentValues.Add(Bikou2DiscreteValue)

            cr8.Add(ChikuVar)
            cr8.Add(CultTypeVar)
            cr8.Add(BikouVar)
            cr8.Add(Bikou2Var)

            CrystalReportViewer1.ParameterFieldInfo = cr8
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' This routine builds eleven fields: Kyounen, CultName, Chiku, CultType and the seven Koumoku
    ''' settings, for the 檀家カルテ3 reports.
    ''' </summary>
    Private Sub PrintKaimyoKyounenChikuCultTypeKoumoku()    'カルテ項目項目
        Try
            Dim cr01 As New CrystalDecisions.Shared.ParameterFields()
            Dim KyounenVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultVar As New CrystalDecisions.Shared.ParameterField()
            Dim ChikuVar As New CrystalDecisions.Shared.ParameterField()
            Dim CultTypeVar As New CrystalDecisions.Shared.ParameterField()
            ' Koumoku1 to Koumoku7 map one to one onto the believer settings of the same names.
            Dim Koumoku1Var As New CrystalDecisions.Shared.ParameterField()
            Dim Koumoku2Var As New CrystalDecisions.Shared.ParameterField()
            Dim Koumoku3Var As New CrystalDecisions.Shared.ParameterField()
            Dim Koumoku4Var As New CrystalDecisions.Shared.ParameterField()
            Dim Koumoku5Var As New CrystalDecisions.Shared.ParameterField()
            Dim Koumoku6Var As New CrystalDecisions.Shared.ParameterField()
            Dim Koumoku7Var As New CrystalDecisions.Shared.ParameterField()
            Dim KyounenDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim ChikuDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultTypeDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Koumoku1DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Koumoku2DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Koumoku3DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Koumoku4DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Koumoku5DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Koumoku6DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Koumoku7DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            KyounenVar.ParameterFieldName = "Kyounen"
            CultVar.ParameterFieldName = "CultName"
            ChikuVar.ParameterFieldName = "Chiku"
            CultTypeVar.ParameterFieldName = "CultType"
            Koumoku1Var.ParameterFieldName = "Koumoku1"
            Koumoku2Var.ParameterFieldName = "Koumoku2"
            Koumoku3Var.ParameterFieldName = "Koumoku3"
            Koumoku4Var.ParameterFieldName = "Koumoku4"
            Koumoku5Var.ParameterFieldName = "Koumoku5"
            Koumoku6Var.ParameterFieldName = "Koumoku6"
            Koumoku7Var.ParameterFieldName = "Koumoku7"
            ' KyounenName goes in without ToString; all the other values in this set are
            ' converted.
            KyounenDiscreteValue.Value = InitialValues.IniOld_InitialValues("KyounenName")
            CultDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            ChikuDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelChiku").ToString()
            CultTypeDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("CultType").ToString()
            Koumoku1DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Koumoku1").ToString()
            Koumoku2DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Koumoku2").ToString()
            Koumoku3DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Koumoku3").ToString()
            Koumoku4DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Koumoku4").ToString()
            Koumoku5DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Koumoku5").ToString()
            Koumoku6DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Koumoku6").ToString()
            Koumoku7DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Koumoku7").ToString()
            KyounenVar.CurrentValues.Add(KyounenDiscreteValue)
            CultVar.CurrentValues.Add(CultDiscreteValue)
            ChikuVar.CurrentValues.Add(ChikuDiscreteValue)
            CultTypeVar.CurrentValues.Add(CultTypeDiscreteValue)
            Koumoku1Var.CurrentValues.Add(Koumoku1DiscreteValue)
            Koumoku2Var.CurrentValues.Add(Koumoku2DiscreteValue)
            Koumoku3Var.CurrentValues.Add(Koumoku3DiscreteValue)
            Koumoku4Var.CurrentValues.Add(Koumoku4DiscreteValue)
            Koumoku5Var.CurrentValues.Add(Koumoku5DiscreteValue)
            Koumoku6Var.CurrentValues.Add(Koumoku6DiscreteValue)
            Koumoku7Var.CurrentValues.Add(Koumoku7DiscreteValue)
            cr01.Add(KyounenVar)
            cr01.Add(CultVar)
            cr01.Add(ChikuVar)
            cr01.Add(CultTypeVar)
            cr01.Add(Koumoku1Var)
            cr01.Add(Koumoku2Var)
            cr01.Add(Koumoku3Var)
            cr01.Add(Koumoku4Var)
            cr01.Add(Koumoku5Var)
            cr01.Add(Koumoku6Var)
            cr01.Add(Koumoku7Var)
            CrystalReportViewer1.ParameterFieldInfo = cr01
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' A PgID of 2 opens frmExcelSelect, and any other value opens frmVariableList.
    ''' </summary>
    Private Sub PrintVBReports(ByVal PgID As Integer)
        ' rpt is typed as the base Form, so either list form can be held in it.
        Dim rpt As System.Windows.Forms.Form
        ' Only 2 is special. Load passes 0 in its other calls, and 0 or any other number gives
        ' frmVariableList.
        Select Case PgID
            Case 2
                rpt = New VariableList.frmExcelSelect
            Case Else
                rpt = New VariableList.frmVariableList
        End Select
        ' ShowDialog blocks until the user closes the form. A form shown with ShowDialog is not
        ' disposed when it closes, so Dispose is called here.
        rpt.ShowDialog(Me)
        rpt.Dispose()
    End Sub

    ''' <summary>
    ''' This routine sends the BelAtena setting, as text, under the parameter name TanzakuAtena.
    ''' </summary>
    Private Sub PrintBelieverAtena() '宛名ラベル出力用
        Try
            Dim cr13 As New CrystalDecisions.Shared.ParameterFields()
            Dim TanzakuAtena As New CrystalDecisions.Shared.ParameterField()
            Dim TanzakuAtenaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            TanzakuAtena.ParameterFieldName = "TanzakuAtena"
            ' Unlike PrintAtena, the value goes through ToString, so the report gets text and a
            ' Nothing setting throws into the Catch.
            TanzakuAtenaDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelAtena").ToString()
            TanzakuAtena.CurrentValues.Add(TanzakuAtenaDiscreteValue)
            cr13.Add(TanzakuAtena)
            CrystalReportViewer1.ParameterFieldInfo = cr13
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine sends the same two fields as PrintSuitoucho, for the 収支予算書 reports.
    ''' </summary>
    Private Sub PrintKamokuSetting() '勘定科目項目用
        Try
            Dim crKamokuSetting As New CrystalDecisions.Shared.ParameterFields()                 'パラメータフィールドコレクション
            Dim KaikeiName As New CrystalDecisions.Shared.ParameterField()
            Dim PrintDateName As New CrystalDecisions.Shared.ParameterField()
            Dim KaikeiNameDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim PrintDateDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' The names and sources match PrintSuitoucho; a failure here also closes the
            ' connection.
            KaikeiName.ParameterFieldName = "KaikeiName"
            PrintDateName.ParameterFieldName = "PrintDate"
            KaikeiNameDiscreteValue.Value = SuitouKaikeiName.ToString
            PrintDateDiscreteValue.Value = PrintfromDate.ToString
            KaikeiName.CurrentValues.Add(KaikeiNameDiscreteValue)
            PrintDateName.CurrentValues.Add(PrintDateDiscreteValue)
            crKamokuSetting.Add(KaikeiName)
            crKamokuSetting.Add(PrintDateName)
            CrystalReportViewer1.ParameterFieldInfo = crKamokuSetting
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' A failure here also closes objOleDbconnection.
            objOleDbconnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds Kyounen, TanzakuAtena and Meinichi. TanzakuAtena comes from BelAtena,
    ''' and the other two from the KyounenName and MeinichiName settings.
    ''' </summary>
    Private Sub PrintSamaMeinichiKyounen()  'さまの命日と教暦
        Try
            Dim crSamaMeinichiKyounen As New CrystalDecisions.Shared.ParameterFields()                'パラメータフィールドコレクション
            Dim Kyounen As New CrystalDecisions.Shared.ParameterField()
            Dim TanzakuAtena As New CrystalDecisions.Shared.ParameterField()
            Dim Meinichi As New CrystalDecisions.Shared.ParameterField()
            ' The discrete values use the suffix Variable here, but each is still paired by stem
            ' with its field.
            Dim KyounenVariable As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim TanzakuAtenaVariable As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MeinichiVariable As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Kyounen.ParameterFieldName = "Kyounen"
            TanzakuAtena.ParameterFieldName = "TanzakuAtena"
            Meinichi.ParameterFieldName = "Meinichi"
            ' KyounenName and MeinichiName go in without ToString, and BelAtena is converted.
            KyounenVariable.Value = InitialValues.IniOld_InitialValues("KyounenName")
            TanzakuAtenaVariable.Value = InitialValues.IniBeliever_InitialValues("BelAtena").ToString()
            MeinichiVariable.Value = InitialValues.IniOld_InitialValues("MeinichiName")
            Kyounen.CurrentValues.Add(KyounenVariable)
            TanzakuAtena.CurrentValues.Add(TanzakuAtenaVariable)
            Meinichi.CurrentValues.Add(MeinichiVariable)
            crSamaMeinichiKyounen.Add(Kyounen)
            crSamaMeinichiKyounen.Add(TanzakuAtena)
            crSamaMeinichiKyounen.Add(Meinichi)
            CrystalReportViewer1.ParameterFieldInfo = crSamaMeinichiKyounen
            CrystalReportViewer1.DisplayGroupTree = False


        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds ten fields for the 家別 reports. Only Bikou 2, 4, 5 and 6 are sent; this
    ''' set has no Bikou1 or Bikou3.
    ''' </summary>
    Private Sub PrintIebetu()   '家別帳
        Try
            Dim crIebetu As New CrystalDecisions.Shared.ParameterFields()                'パラメータフィールドコレクション
            Dim CultType As New CrystalDecisions.Shared.ParameterField()
            Dim Koumoku1 As New CrystalDecisions.Shared.ParameterField()
            Dim Koumoku2 As New CrystalDecisions.Shared.ParameterField()
            Dim Koumoku3 As New CrystalDecisions.Shared.ParameterField()
            Dim Koumoku4 As New CrystalDecisions.Shared.ParameterField()
            ' Only the notes Bikou2, Bikou4, Bikou5 and Bikou6 get fields here.
            Dim Bikou2 As New CrystalDecisions.Shared.ParameterField()
            Dim Bikou4 As New CrystalDecisions.Shared.ParameterField()
            Dim Bikou5 As New CrystalDecisions.Shared.ParameterField()
            Dim Bikou6 As New CrystalDecisions.Shared.ParameterField()
            Dim BelBochi As New CrystalDecisions.Shared.ParameterField()
            Dim CultTypeDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Koumoku1DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Koumoku2DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Koumoku3DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Koumoku4DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Bikou2DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Bikou4DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Bikou5DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim Bikou6DiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim BelBochiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            CultType.ParameterFieldName = "CultType"
            Koumoku1.ParameterFieldName = "Koumoku1"
            Koumoku2.ParameterFieldName = "Koumoku2"
            Koumoku3.ParameterFieldName = "Koumoku3"
            Koumoku4.ParameterFieldName = "Koumoku4"
            Bikou2.ParameterFieldName = "Bikou2"
            Bikou4.ParameterFieldName = "Bikou4"
            Bikou5.ParameterFieldName = "Bikou5"
            Bikou6.ParameterFieldName = "Bikou6"
            BelBochi.ParameterFieldName = "BelBochi"
            CultTypeDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("CultType").ToString()
            Koumoku1DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Koumoku1").ToString()
            Koumoku2DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Koumoku2").ToString()
            Koumoku3DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Koumoku3").ToString()
            Koumoku4DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Koumoku4").ToString()
            Bikou2DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Bikou2").ToString()
            Bikou4DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Bikou4").ToString()
            Bikou5DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Bikou5").ToString()
            Bikou6DiscreteValue.Value = InitialValues.IniBeliever_InitialValues("Bikou6").ToString()
            ' BelBochi goes through ToString here and keeps its own name, BelBochi.
            BelBochiDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("BelBochi").ToString()
            CultType.CurrentValues.Add(CultTypeDiscreteValue)
            Koumoku1.CurrentValues.Add(Koumoku1DiscreteValue)
            Koumoku2.CurrentValues.Add(Koumoku2DiscreteValue)
            Koumoku3.CurrentValues.Add(Koumoku3DiscreteValue)
            Koumoku4.CurrentValues.Add(Koumoku4DiscreteValue)
            Bikou2.CurrentValues.Add(Bikou2DiscreteValue)
            Bikou4.CurrentValues.Add(Bikou4DiscreteValue)
            Bikou5.CurrentValues.Add(Bikou5DiscreteValue)
            Bikou6.CurrentValues.Add(Bikou6DiscreteValue)
            BelBochi.CurrentValues.Add(BelBochiDiscreteValue)
            crIebetu.Add(CultType)
            crIebetu.Add(Koumoku1)
            crIebetu.Add(Koumoku2)
            crIebetu.Add(Koumoku3)
            crIebetu.Add(Koumoku4)
            crIebetu.Add(Bikou2)
            crIebetu.Add(Bikou4)
            crIebetu.Add(Bikou5)
            crIebetu.Add(Bikou6)
            crIebetu.Add(BelBochi)
            CrystalReportViewer1.ParameterFieldInfo = crIebetu
            CrystalReportViewer1.DisplayGroupTree = False


        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds CultName, CultType and Meinichi. Meinichi is the MeinichiName setting.
    ''' </summary>
    Private Sub PrintCultNameTypeMeinichi() 'exパッケージ用
        Try
            Dim cr20 As New CrystalDecisions.Shared.ParameterFields()
            Dim CultName As New CrystalDecisions.Shared.ParameterField()
            Dim CultType As New CrystalDecisions.Shared.ParameterField()
            Dim Meinichi As New CrystalDecisions.Shared.ParameterField()
            Dim CultNameDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim CultTypeDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim MeinichiDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            CultName.ParameterFieldName = "CultName"
            CultType.ParameterFieldName = "CultType"
            Meinichi.ParameterFieldName = "Meinichi"
            CultNameDiscreteValue.Value = InitialValues.IniOld_InitialValues("CultName").ToString()
            CultTypeDiscreteValue.Value = InitialValues.IniBeliever_InitialValues("CultType").ToString()
            ' MeinichiName goes through ToString here, unlike most routines that send it.
            MeinichiDiscreteValue.Value = InitialValues.IniOld_InitialValues("MeinichiName").ToString()
            CultName.CurrentValues.Add(CultNameDiscreteValue)
            CultType.CurrentValues.Add(CultTypeDiscreteValue)
            Meinichi.CurrentValues.Add(MeinichiDiscreteValue)
            cr20.Add(CultName)
            cr20.Add(CultType)
            cr20.Add(Meinichi)
            CrystalReportViewer1.ParameterFieldInfo = cr20
            CrystalReportViewer1.DisplayGroupTree = False

        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This routine builds two fields, both with Japanese parameter names: the Western-calendar
    ''' year and the Japanese-era year, each assigned as held.
    ''' </summary>
    Private Sub PrintHoshiTargetYear()  '星まつり性別年齢一覧表
        Try
            Dim crHoshiTargetYear As New CrystalDecisions.Shared.ParameterFields()
            Dim SeirekiYear As New CrystalDecisions.Shared.ParameterField()
            Dim WarekiYear As New CrystalDecisions.Shared.ParameterField()
            Dim SeirekiYearDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            Dim WarekiYearDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
            ' The two report names are Japanese, and these strings have to match the .rpt exactly.
            SeirekiYear.ParameterFieldName = "対象年度西暦"
            WarekiYear.ParameterFieldName = "対象年度"
            ' HoshiNendoSeireki and HoshiNendoWareki are assigned without ToString, so the
            ' discrete values hold them unconverted.
            SeirekiYearDiscreteValue.Value = HoshiNendoSeireki
            WarekiYearDiscreteValue.Value = HoshiNendoWareki
            SeirekiYear.CurrentValues.Add(SeirekiYearDiscreteValue)
            WarekiYear.CurrentValues.Add(WarekiYearDiscreteValue)
            crHoshiTargetYear.Add(SeirekiYear)
            crHoshiTargetYear.Add(WarekiYear)
            CrystalReportViewer1.ParameterFieldInfo = crHoshiTargetYear
            CrystalReportViewer1.DisplayGroupTree = False

        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Load sets the window state from the settings and puts the report name in the title. It then
    ''' runs the parameter routine for this caller and file, and finally opens the report.
    ''' </summary>
    ''' <summary>
    ''' This routine builds the 中陰表 parameters from what frmOldEdit.PrintChuuin prepares: the
    ''' deceased's fields under the names PrintChuuinNenki gives them, the temple's details, the
    ''' date of death (ChuuinGappi, ChuuinWareki) and of the first year (NenDay, NenWeek), each
    ''' ticked 中陰 row of clsChuuin under its Day*int suffix (ChuuinDayName7, ChuuinDay7,
    ''' ChuuinWeek7 … ChuuinWeekHG; a row not ticked sends empty strings) and each anniversary year
    ''' of clsNenki under its number (1Year … 130Year). intKB 0 is for the layouts that print the
    ''' first monthly day (月命日翌月枠付, 中陰枠付4); with 1 the HG row is sent empty.
    ''' </summary>
    Private Sub PrintChuuin(ByVal intKB As Integer)
        ' The ten 中陰 row suffixes. Position i is the row whose clsChuuin entry has FID i, so index
        ' 9, HG, is the row that intKB controls.
        Dim strChuuin() As String = {"7", "27", "37", "47", "57", "67", "77", "87", "100", "HG"}
        ' The 27 anniversary numbers. Position i is used for a clsNenki entry with ID i; for
        ' example, ID 3 gives 13 and so the name 13Year.
        Dim strNenki() As String = {"1", "3", "7", "13", "17", "21", "23", "25", "27", "31", "33", "37", "40", "43", "47", "49", "50", "55", "60", "61", "66", "70", "75", "80", "90", "100", "130"}
        ' Everything that builds the collection is inside this Try; the two arrays above are
        ' outside it.
        Try
            Dim cr As New CrystalDecisions.Shared.ParameterFields()                 'パラメータフィールドコレクション
            ' strKana starts empty and takes KaimyouKana only when PrintfromKana is on, the same
            ' rule as in the other 中陰 routines.
            Dim strKana As String = ""
            If PrintfromKana = True Then
                strKana = KaimyouKana.ToString()
            End If
            ' strNames and strValues are parallel lists: entry i of one names the parameter whose
            ' value is entry i of the other. The two initializers must therefore keep the same
            ' twenty entries in the same order.
            Dim strNames As New List(Of String)(New String() {"Kaimyou", "Zokumyou", "Meinichi", "Seshu", "Zokugara", "Kyounen", "KaimyouKana", "ChuuinGappi", "ChuuinWareki", "NenDay", "NenWeek", "TeraPost", "TeraAddress", "TeraName", "TeraTel", "Sangou", "CultName", "ChuuinTitle", "Mou", "PrintImg"})
            ' The twenty values line up with the names. For example, index 3, Seshu, gets Seshu
            ' with the TanzakuAtena setting appended, and index 6, KaimyouKana, gets strKana.
            Dim strValues As New List(Of String)(New String() {Kaimyou.ToString(), Zokumyou.ToString(), Meinichi.ToString(), Seshu.ToString() & InitialValues.IniOld_InitialValues("TanzakuAtena").ToString(), Zokugara.ToString(), Kyounen.ToString(), strKana, ChuuinGappi.ToString(), ChuuinWareki.ToString(), NenDay.ToString(), NenWeek.ToString(), TeraPost.ToString(), TeraAddress.ToString(), InitialValues.IniSara_InitialValues("TeraName").ToString(), JPTeraTel, Sangou.ToString(), InitialValues.IniOld_InitialValues("CultName").ToString(), InitialValues.IniOld_InitialValues("ChuuinTitle").ToString(), InitialValues.IniOld_InitialValues("Mou").ToString(), InitialValues.IniOld_InitialValues("PrintImgboolean").ToString()})
            '中陰（チェックのない行は空欄）
            For i As Integer = 0 To 9
                ' Each pass adds the three names of one row. After the loop, row i's names sit at
                ' 20 + 3i, 21 + 3i and 22 + 3i; row 0 gives ChuuinDayName7, ChuuinDay7 and
                ' ChuuinWeek7 at 20 to 22, and row 9 gives the HG names at 47 to 49.
                strNames.AddRange(New String() {"ChuuinDayName" & strChuuin(i), "ChuuinDay" & strChuuin(i), "ChuuinWeek" & strChuuin(i)})
                ' Three empty values keep strValues the same length as strNames, so a row with no
                ' clsChuuin entry reaches the report as empty strings.
                strValues.AddRange(New String() {"", "", ""})
            Next
            ' Only rows present in clsChuuin overwrite their empty slots.
            For Each fn As clsFieldNames4 In clsChuuin
                ' The HG row, FID 9, is copied only when intKB is 0; with intKB 1 its three slots
                ' stay empty. Rows with FID 0 to 8 are copied for either value.
                If fn.FID <> 9 Or intKB = 0 Then
                    ' The slots are found from FID alone; FID 4, for example, writes indexes 32,
                    ' 33 and 34. FID is expected to be 0 to 9, and a larger value indexes past the
                    ' end of the list, which throws into the Catch.
                    strValues(20 + fn.FID * 3) = fn.ChuuinDayName
                    strValues(21 + fn.FID * 3) = fn.ChuuinDay
                    strValues(22 + fn.FID * 3) = fn.ChuuinWeek
                End If
            Next
            '年忌
            For Each da As clsDeathAnniversary In clsNenki
                ' Year names are appended after the 中陰 block, from index 50 on, one per clsNenki
                ' entry in the collection's order. An ID outside 0 to 26 throws into the Catch,
                ' and two entries with the same ID add two fields with the same name.
                strNames.Add(strNenki(da.ID) & "Year")
                ' da.Year goes into a List(Of String), so it is stored as text.
                strValues.Add(da.Year)
            Next
            ' One ParameterField and one discrete value for each name; strValues(i) is the value
            ' for strNames(i).
            For i As Integer = 0 To strNames.Count - 1
                Dim ChuuinValue As New CrystalDecisions.Shared.ParameterField()
                Dim ChuuinDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
                ChuuinValue.ParameterFieldName = strNames(i)
                ChuuinDiscreteValue.Value = strValues(i)
                ChuuinValue.CurrentValues.Add(ChuuinDiscreteValue)
                cr.Add(ChuuinValue)
            Next
            ' The full set replaces the viewer's collection, and PrintChuuin4 later reads it back
            ' from there to add to it.
            CrystalReportViewer1.ParameterFieldInfo = cr
            CrystalReportViewer1.DisplayGroupTree = False
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The 別名 layouts (中陰別名付B5, 中陰枠付, A4中陰別名天蓋付…): PrintChuuin's set, plus each 中陰
    ''' row's alternate name DName7 … DNameHG and its reading DNameKana7 … DNameKanaHG, the reading
    ''' empty where its DNameKanaboolean setting is off.
    ''' </summary>
    Private Sub PrintChuuin4(ByVal intKB As Integer)
        ' The same ten suffixes as in PrintChuuin, so DName7 to DNameHG follow the same row order.
        Dim strChuuin() As String = {"7", "27", "37", "47", "57", "67", "77", "87", "100", "HG"}
        ' PrintChuuin runs first and puts its collection on the viewer. This routine then extends
        ' that collection instead of building a new one.
        PrintChuuin(intKB)
        Try
            ' cr refers to the collection PrintChuuin has just assigned, so the fields added below
            ' join the common set.
            Dim cr As CrystalDecisions.Shared.ParameterFields = CrystalReportViewer1.ParameterFieldInfo
            ' Two fields for each suffix, twenty in all.
            For i As Integer = 0 To 9
                Dim DNameValue As New CrystalDecisions.Shared.ParameterField()
                Dim DNameKanaValue As New CrystalDecisions.Shared.ParameterField()
                Dim DNameDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
                Dim DNameKanaDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
                DNameValue.ParameterFieldName = "DName" & strChuuin(i)
                DNameKanaValue.ParameterFieldName = "DNameKana" & strChuuin(i)
                ' For suffix 7 the keys are DName7, DNameKanaboolean7 and DNameKana7 in the
                ' IniChuuin settings.
                DNameDiscreteValue.Value = InitialValues.IniChuuin_InitialValues("DName" & strChuuin(i)).ToString()
                ' Boolean.Parse accepts only True or False, in any letter case and with
                ' surrounding spaces. Any other text, an empty string included, throws
                ' FormatException, and the Catch shows the message, so the remaining suffixes are
                ' not added.
                If Boolean.Parse(InitialValues.IniChuuin_InitialValues("DNameKanaboolean" & strChuuin(i)).ToString()) = True Then
                    DNameKanaDiscreteValue.Value = InitialValues.IniChuuin_InitialValues("DNameKana" & strChuuin(i)).ToString()
                Else
                    ' With the flag off, the reading is sent as an empty string, so the parameter
                    ' still exists in the set.
                    DNameKanaDiscreteValue.Value = ""
                End If
                DNameValue.CurrentValues.Add(DNameDiscreteValue)
                DNameKanaValue.CurrentValues.Add(DNameKanaDiscreteValue)
                cr.Add(DNameValue)
                cr.Add(DNameKanaValue)
            Next
            ' The extended collection is assigned back to the viewer.
            CrystalReportViewer1.ParameterFieldInfo = cr
        Catch parEx As Exception
            MessageBox.Show(parEx.Message, "パラメータ異常", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' 葬儀当日に済み2, 中陰枠付5/6, 中陰枠付8 and 中陰横書枠付 take PrintChuuin's set without the
    ''' first monthly day.
    ''' </summary>
    Private Sub PrintChuuin2()
        PrintChuuin(1)
    End Sub

    ''' <summary>
    ''' Load calls this for 中陰枠付5.rpt and 中陰枠付6.rpt; like PrintChuuin2, it sends PrintChuuin(1).
    ''' </summary>
    Private Sub PrintChuuin3()
        PrintChuuin(1)
    End Sub

    ''' <summary>
    ''' Load calls this for 中陰枠付8.rpt; the set is PrintChuuin(1).
    ''' </summary>
    Private Sub PrintChuuin5()
        PrintChuuin(1)
    End Sub

    ''' <summary>
    ''' Load calls this for 中陰横書枠付.rpt; the set is PrintChuuin(1).
    ''' </summary>
    Private Sub PrintChuuin6()
        PrintChuuin(1)
    End Sub

    ''' <summary>
    ''' Runs when the form loads. It sets the window state and the title, lets PrintfromFG and
    ''' PrintChuuinFileName choose the parameter routines, and ends by handing the file to the
    ''' viewer unless a branch leaves early with Exit Sub.
    ''' </summary>
    Private Sub frmPrintSara_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sWinSta As String
        sWinSta = InitialValues.IniSara_InitialValues("WindowState").ToString
        ' The setting is compared as text. Only "1" maximizes; any other value, including an empty
        ' one, gives a normal window. This runs outside any Try, so a Nothing setting throws from
        ' Load.
        If sWinSta = "1" Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Normal
        End If

        ' For example, a PrintChuuinFileName ending in \年回帳.rpt gives the title 印刷 (年回帳). An empty
        ' or Nothing name gives 印刷 ().
        Me.Text = "印刷 (" & System.IO.Path.GetFileNameWithoutExtension(PrintChuuinFileName) & ")"

        ' Any PrintfromFG value not listed goes to Case Else at the end.
        Select Case PrintfromFG
            ' frmMasterUser shares this branch, so it gets the same file-name tests and the same
            ' otoba3 hand-off as Chuuin.
            Case "Chuuin", "frmMasterUser"
                ' InStr returns the 1-based position of the first match, or 0 when the text is
                ' absent. Here "= 0" means the name does not contain otoba3, and "<> 0" elsewhere
                ' in this method means it does. All report selection in this method searches the
                ' whole PrintChuuinFileName string, folder part included, so a folder name holding
                ' one of these strings also counts as a match.
                If InStr(PrintChuuinFileName, "otoba3") = 0 Then
                    ' In this ElseIf chain the first match wins. Any Chuuin file name not listed
                    ' falls through to PrintChuuin(1).
                    If InStr(PrintChuuinFileName, "葬儀当日に済み2.rpt") <> 0 Then
                        ' PrintChuuin2 sends PrintChuuin(1), the set without the first monthly
                        ' day.
                        PrintChuuin2()
                    ElseIf InStr(PrintChuuinFileName, "中陰枠付5.rpt") <> 0 Or InStr(PrintChuuinFileName, "中陰枠付6.rpt") <> 0 Then
                        ' 中陰枠付5.rpt and 中陰枠付6.rpt do not contain 中陰枠付.rpt, so they cannot be taken
                        ' by the later 別名 test either.
                        PrintChuuin3()
                    ElseIf InStr(PrintChuuinFileName, "中陰別名付B5.rpt") <> 0 Then
                        ' 中陰別名付B5.rpt gets the alternate names and the first monthly day, through
                        ' PrintChuuin4(0).
                        PrintChuuin4(0)
                    ElseIf InStr(PrintChuuinFileName, "中陰枠付.rpt") <> 0 Or InStr(PrintChuuinFileName, "A4中陰別名天蓋付.rpt") <> 0 Or InStr(PrintChuuinFileName, "中陰枠付7.rpt") <> 0 Or InStr(PrintChuuinFileName, "A4中陰別名天蓋付2.rpt") <> 0 Then
                        ' Four more alternate-name layouts get the same PrintChuuin4(0) set.
                        PrintChuuin4(0)
                    ElseIf InStr(PrintChuuinFileName, "中陰枠付8.rpt") <> 0 Then
                        ' PrintChuuin5 sends PrintChuuin(1).
                        PrintChuuin5()
                    ElseIf InStr(PrintChuuinFileName, "中陰横書枠付.rpt") <> 0 Then
                        ' PrintChuuin6 sends PrintChuuin(1).
                        PrintChuuin6()
                    ElseIf InStr(PrintChuuinFileName, "月命日翌月枠付.rpt") <> 0 Or InStr(PrintChuuinFileName, "中陰枠付4.rpt") <> 0 Then
                        ' These two layouts print the first monthly day without alternate names,
                        ' so PrintChuuin(0) is called directly.
                        PrintChuuin(0)
                    Else
                        ' The default: the common fields, the 中陰 rows except HG, and every
                        ' anniversary year.
                        PrintChuuin(1)
                    End If
                Else
                    ' Names containing otoba3 skip the viewer and go to the external program
                    ' instead.
                    ExportsOtoba3()
                    ' Exit Sub here skips the ReportSource assignment at the end of Load.
                    Exit Sub
                End If

            ' Every test here is a separate If, as in the Nenki case. A name that contains two
            ' listed strings runs both routines, and the later one decides the parameters. The
            ' tests are substrings, so a new file whose name contains one of these strings picks
            ' up that routine as well.
            Case "Ichiran"
                ' Seven past-register layouts take Kyounen, CultName and Meinichi; a later If in
                ' this case runs the same routine for five more names.
                If InStr(PrintChuuinFileName, "過去.rpt") <> 0 Or InStr(PrintChuuinFileName, "縦書過去帳.rpt") <> 0 Or InStr(PrintChuuinFileName, "過去2.rpt") <> 0 Or InStr(PrintChuuinFileName, "地区別過去帳.rpt") <> 0 Or InStr(PrintChuuinFileName, "地区別過去帳2.rpt") <> 0 Or InStr(PrintChuuinFileName, "地区別過去帳A4ヨコ住所付き.rpt") <> 0 Or InStr(PrintChuuinFileName, "縦書過去帳住所世帯主.rpt") <> 0 Then
                    PrintKaimyoMeinichiKyounen()
                End If
                ' This test runs after the first If, so a name that matched above and also
                ' contains otoba3 still ends in ExportsOtoba3.
                If InStr(PrintChuuinFileName, "otoba3") <> 0 Then
                    ' The same early exit as in the Chuuin branch: the otoba3 name is handed to
                    ' ExportsOtoba3, and the later tests and the viewer load are skipped.
                    ExportsOtoba3()
                    Exit Sub
                End If
                ' Both 家族名簿横 files take SeizenKaimyou. Outside the Ichiran case, Case Else sends
                ' any name containing 家族名簿横 to PrintHoumyo instead.
                If InStr(PrintChuuinFileName, "家族名簿横.rpt") <> 0 Or InStr(PrintChuuinFileName, "家族名簿横2.rpt") <> 0 Then
                    PrintSeizenKaimyou()
                End If
                If InStr(PrintChuuinFileName, "護持名簿.rpt") <> 0 Then
                    ' 護持名簿.rpt takes Chiku alone.
                    PrintChiku()
                End If
                If InStr(PrintChuuinFileName, "檀家名簿横.rpt") <> 0 Or InStr(PrintChuuinFileName, "檀家名簿横2.rpt") <> 0 Then
                    ' Both 檀家名簿横 files take Chiku, CultType, Bochi and Bochikanri.
                    PrintChikuCultTypeBochi()
                End If
                If InStr(PrintChuuinFileName, "檀家名簿縦.rpt") <> 0 Or InStr(PrintChuuinFileName, "地区別檀家名簿.rpt") <> 0 Or InStr(PrintChuuinFileName, "護持会会員名簿縦.rpt") <> 0 Then
                    ' These three layouts take Chiku and CultType.
                    PrintChikuCultType()
                End If
                If InStr(PrintChuuinFileName, "墓地名簿.rpt") <> 0 Then
                    ' 墓地名簿.rpt takes Chiku and Bochikanri.
                    PrintChikuBochi()
                End If
                ' Five more ruled layouts take the same three-field set as the first test of this
                ' case.
                If InStr(PrintChuuinFileName, "過去帳罫線影付A4表題付.rpt") <> 0 Or InStr(PrintChuuinFileName, "過去帳罫線影付A4年度付.rpt") <> 0 Or InStr(PrintChuuinFileName, "過去帳罫線影付A4年度付2.rpt") <> 0 Or InStr(PrintChuuinFileName, "祥月命日罫線影付A4.rpt") <> 0 Or InStr(PrintChuuinFileName, "月年順日別過去帳罫線影付A4.rpt") <> 0 Then
                    PrintKaimyoMeinichiKyounen()
                End If
                ' For example, 地区別年忌一覧表横.rpt also contains 年忌一覧表横.rpt, but both strings are in
                ' this one test, so PrintKaimyoMeinichi runs once.
                If InStr(PrintChuuinFileName, "家番号順命日順年忌.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌一覧表.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌一覧表横.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌一覧表横2.rpt") <> 0 Or InStr(PrintChuuinFileName, "地区別年忌一覧表横.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌一覧表3.rpt") <> 0 Then
                    PrintKaimyoMeinichi()
                End If
                ' 年忌一覧表2.rpt does not contain 年忌一覧表.rpt, so it gets only PrintKaimyoMeinichiMou.
                If InStr(PrintChuuinFileName, "年忌一覧表2.rpt") <> 0 Then
                    PrintKaimyoMeinichiMou()
                End If
                ' 檀家名簿縦墓地名付.rpt does not contain 檀家名簿縦.rpt, so it does not also run
                ' PrintChikuCultType.
                If InStr(PrintChuuinFileName, "檀家名簿縦墓地名付.rpt") <> 0 Then
                    PrintCultTypeBochi()
                End If
                ' 檀家名簿縦2.rpt does not contain 檀家名簿縦.rpt either; it gets CultType alone.
                If InStr(PrintChuuinFileName, "檀家名簿縦墓地番号付.rpt") <> 0 Or InStr(PrintChuuinFileName, "檀家名簿縦2.rpt") <> 0 Then
                    PrintCultType()
                End If
                ' 棚経名簿横 has no .rpt, so any file name containing it matches, whatever follows.
                If InStr(PrintChuuinFileName, "棚経名簿横") <> 0 Or InStr(PrintChuuinFileName, "護持会会員名簿縦2.rpt") <> 0 Then
                    PrintChikuBikou12()
                End If
                ' These two layouts reuse the two-field CultName and Meinichi set.
                If InStr(PrintChuuinFileName, "年忌A5縦.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌ハガキ縦.rpt") <> 0 Then
                    PrintKaimyoMeinichi()
                End If
                ' 回覧名簿案内A4縦.rpt takes only the BelAtena setting, as TanzakuAtena.
                If InStr(PrintChuuinFileName, "回覧名簿案内A4縦.rpt") <> 0 Then
                    PrintBelieverAtena()
                End If
                ' Both budget layouts take KaikeiName and PrintDate; a failure there also closes
                ' the shared connection.
                If InStr(PrintChuuinFileName, "収支予算書1.rpt") <> 0 Or InStr(PrintChuuinFileName, "収支予算書2.rpt") <> 0 Then
                    PrintKamokuSetting()
                End If
                ' This layout takes CultType alone, like the 檀家名簿縦2 test.
                If InStr(PrintChuuinFileName, "月参り基礎情報一覧横.rpt") <> 0 Then
                    PrintCultType()
                End If
                ' This past-register layout takes CultName alone.
                If InStr(PrintChuuinFileName, "過去帳アイウエオ順2.rpt") <> 0 Then
                    PrintHoumyo2()     'frmmasteruser用
                End If
                ' This layout takes the two target-year fields.
                If InStr(PrintChuuinFileName, "星まつり性別年齢一覧表地区別アイウエオ順.rpt") <> 0 Then
                    PrintHoshiTargetYear()
                End If

            ' The tests run in order: 領収興禅, then VariableList, then 〒. Any other name gets the
            ' three-field receipt set.
            Case "Ryoushu"
                ' 領収興禅 has no .rpt suffix, so any receipt name containing it takes the
                ' thirteen-field set.
                If InStr(PrintChuuinFileName, "領収興禅") <> 0 Then
                    PrintRyoushuuKouzen()
                ElseIf InStr(PrintChuuinFileName, "VariableList") <> 0 Then
                    ' The preview is minimized before the modal list form opens.
                    Me.WindowState = FormWindowState.Minimized
                    ' PrintVBReports(0) opens frmVariableList modally and returns only when it is
                    ' closed.
                    PrintVBReports(0)
                    ' The preview then closes, and Exit Sub skips the ReportSource assignment.
                    Me.Close()
                    Exit Sub
                ElseIf InStr(PrintChuuinFileName, "〒") <> 0 Then
                    ' A name containing 〒 gets Tekiyou and Keisho instead of the three receipt
                    ' fields.
                    PrintYuubin()
                Else
                    ' Tekiyou, 発行日 and Title.
                    PrintRyoushu()
                End If

            ' The cover-sheet caller gets the fourteen-field set whatever the file name is.
            Case "frmPrintSakuHyoushi"
                PrintSakuHyoushi()

            Case "Tanzaku"
                ' Only these two short-strip files get their own sets; every other Tanzaku file
                ' gets the default TanzakuAtena and Mou.
                If InStr(PrintChuuinFileName, "A4年忌短冊1.rpt") <> 0 Then
                    ' A4年忌短冊1.rpt takes TanzakuAtena plus the MeinichiName setting as Meinichi.
                    PrintTanzaku2()
                ElseIf InStr(PrintChuuinFileName, "A4年忌短冊2.rpt") <> 0 Then
                    ' A4年忌短冊2.rpt adds KyounenName to the default two fields.
                    PrintTanzaku3()
                Else
                    PrintTanzaku()
                End If
            ' The 財産目録 caller gets only TeishutuDate, whatever the file name is.
            Case "Zaisanmokuroku"
                PrintZKamokuSetting()

            Case "ChuuinNenki"
                ' Only names containing 中陰年忌表縦 need the extra year fields of PrintChuuinNenki2.
                If InStr(PrintChuuinFileName, "中陰年忌表縦") <> 0 Then
                    ' The 63-field set.
                    PrintChuuinNenki2()
                Else
                    ' The 47-field set.
                    PrintChuuinNenki()
                End If

            ' Suitoucho always gets KaikeiName and PrintDate.
            Case "Suitoucho"
                PrintSuitoucho()

            ' Shuushi always gets the four-field date-range set.
            Case "Shuushi"
                PrintShuushiKei()

            ' The Hagaki tests form one ElseIf chain, so the first match wins. For example, a name
            ' containing both 法要案内 and 封筒 gets PrintHouyou, never PrintAtena.
            Case "Hagaki"
                If InStr(PrintChuuinFileName, "年忌案内両面印刷.rpt") <> 0 Then
                    PrintNenkiAnnai()
                ElseIf InStr(PrintChuuinFileName, "法要案内") <> 0 Then
                    PrintHouyou()
                ElseIf InStr(PrintChuuinFileName, "封筒") <> 0 Then
                    PrintAtena()
                ElseIf InStr(PrintChuuinFileName, "年忌ハガキ5.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌ハガキ真宗1.rpt") <> 0 Then
                    ' 年忌ハガキ5.rpt and 年忌ハガキ真宗1.rpt take Kyounen, TanzakuAtena and Meinichi.
                    PrintSamaMeinichiKyounen()
                ElseIf InStr(PrintChuuinFileName, "年忌年賀状1.rpt") = 0 And InStr(PrintChuuinFileName, "年忌ハガキ表面.rpt") = 0 Then
                    ' This runs only when neither 年忌年賀状1.rpt nor 年忌ハガキ表面.rpt is in the name; those
                    ' two open with no parameters from this form.
                    PrintHagaki()
                End If

            Case "Tac"
                ' Only the window-envelope address file uses BelAtena alone; every other Tac file
                ' also gets the house number and district.
                If InStr(PrintChuuinFileName, "A4窓明封筒用宛名.rpt") <> 0 Then
                    PrintBelieverAtena()
                Else
                    PrintTac()
                End If

            ' Every test in this case is its own If, so one file name can run several routines.
            ' Each routine assigns a new collection to ParameterFieldInfo, so only the last
            ' routine that matched reaches the report. When adding a name, check it against the
            ' substrings already listed, because a name can contain another name from a different
            ' test.
            Case "Nenki"
                ' 法要案内A4縦.rpt takes the seven-field 年忌案内 set.
                If InStr(PrintChuuinFileName, "法要案内A4縦.rpt") <> 0 Then
                    PrintNenkiAnnai()
                End If
                ' 年忌A4窓明.rpt takes the same set. 月日家まとめA4窓明.rpt does not contain this string and
                ' is listed in the next test.
                If InStr(PrintChuuinFileName, "年忌A4窓明.rpt") <> 0 Then
                    PrintNenkiAnnai()
                End If
                ' Eleven layouts take PrintNenkiAnnai; three of them are taken up again by the
                ' PrintNenkiAnnai4 test below.
                If InStr(PrintChuuinFileName, "年忌A4横2.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌A4横3.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌A4縦3.rpt") <> 0 _
                Or InStr(PrintChuuinFileName, "年忌案内B5縦.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌A4横ｱｲｳｴｵ順.rpt") <> 0 _
                Or InStr(PrintChuuinFileName, "年忌A4縦.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌A4縦ｱｲｳｴｵ順.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌B5横.rpt") <> 0 _
                Or InStr(PrintChuuinFileName, "年忌案内固定A4A.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌案内固定B5B.rpt") <> 0 _
                Or InStr(PrintChuuinFileName, "月日家まとめA4窓明.rpt") <> 0 Then
                    PrintNenkiAnnai()
                End If
                ' These two take ToubaKingaku instead of the seven-field set. 年忌A4縦2.rpt does not
                ' contain 年忌A4縦.rpt, so it runs nothing else.
                If InStr(PrintChuuinFileName, "年忌A4縦2.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌A4横4.rpt") <> 0 Then
                    PrintNenkiAnnai2()
                End If
                ' This is a separate If, not an ElseIf. 年忌A4縦3.rpt, 年忌案内固定A4A.rpt and
                ' 年忌案内固定B5B.rpt have already matched the long test above and run PrintNenkiAnnai.
                ' This call replaces that collection, so those reports receive PrintNenkiAnnai4's
                ' eight fields, Reii included, rather than seven.
                If InStr(PrintChuuinFileName, "年忌A4縦3.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌案内固定A4A.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌案内固定B5B.rpt") <> 0 Then
                    PrintNenkiAnnai4()
                End If
                ' otoba3 is tested after the 年忌案内 tests, so a name that matched one of those and
                ' also contains otoba3 still goes to ExportsOtoba3.
                If InStr(PrintChuuinFileName, "otoba3") <> 0 Then
                    ExportsOtoba3()
                    ' Load closes the form after ExportsOtoba3 returns, whichever path that method
                    ' took.
                    Me.Close()
                    ' Exit Sub skips the later tests and the ReportSource assignment.
                    Exit Sub
                End If
                ' These two 年回帳 files also receive Kyounen, CultName and Meinichi in addition to
                ' Nendo.
                If InStr(PrintChuuinFileName, "年回帳B4枠付.rpt") <> 0 Or InStr(PrintChuuinFileName, "年回帳2列3.rpt") <> 0 Then
                    ' 年回帳B4枠付.rpt does not contain 年回帳B4.rpt, so it does not also run PrintNendo.
                    PrintKaimyoMeinichiKyounenNendo()
                End If
                ' For example, 地区別年回帳.rpt also contains 年回帳.rpt, but both strings are in this one
                ' test, so PrintNendo runs once.
                If InStr(PrintChuuinFileName, "年回帳2列.rpt") <> 0 Or InStr(PrintChuuinFileName, "年回帳B42列.rpt") <> 0 _
                Or InStr(PrintChuuinFileName, "月別年忌.rpt") <> 0 Or InStr(PrintChuuinFileName, "月別年忌横.rpt") <> 0 _
                Or InStr(PrintChuuinFileName, "地区別年回帳.rpt") <> 0 Or InStr(PrintChuuinFileName, "日別年忌.rpt") <> 0 _
                Or InStr(PrintChuuinFileName, "年回帳.rpt") <> 0 Or InStr(PrintChuuinFileName, "年回帳B4.rpt") <> 0 _
                Or InStr(PrintChuuinFileName, "年回表A4縦書.rpt") <> 0 Or InStr(PrintChuuinFileName, "年回帳2列2.rpt") <> 0 _
                Or InStr(PrintChuuinFileName, "年回帳地区名なしB5.rpt") <> 0 Then
                    PrintNendo()
                End If
                ' These five take only BelAtena, as TanzakuAtena. 年忌A4横.rpt does not occur inside
                ' 年忌A4横2.rpt, 年忌A4横3.rpt or 年忌A4横4.rpt, so those layouts do not match here.
                If InStr(PrintChuuinFileName, "年忌A4横.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌案内B5縦2.rpt") <> 0 _
                Or InStr(PrintChuuinFileName, "永代経A4横書.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌案内B5短冊形式.rpt") <> 0 Or InStr(PrintChuuinFileName, "年忌案内B5縦3.rpt") <> 0 Then
                    PrintAtena()
                End If
                If InStr(PrintChuuinFileName, "年忌案内A42列.rpt") <> 0 Then
                    PrintNenkiAnnai3()
                End If
                ' 年回表A4縦書2.rpt does not contain 年回表A4縦書.rpt, so it gets only CultName, Meinichi
                ' and Mou.
                If InStr(PrintChuuinFileName, "年回表A4縦書2.rpt") <> 0 Then
                    PrintKaimyoMeinichiMou()
                End If
                ' 年回表A4縦書3 and 年回表A4縦書4 take CultName, CultType and Meinichi.
                If InStr(PrintChuuinFileName, "年回表A4縦書3.rpt") <> 0 Or InStr(PrintChuuinFileName, "年回表A4縦書4.rpt") <> 0 Then
                    PrintCultNameTypeMeinichi()
                End If
                ' This layout takes the seven-field set with the report names KyounenName and
                ' MeinichiName.
                If InStr(PrintChuuinFileName, "檀家別年忌表横.rpt") <> 0 Then
                    PrintNenkiAnnai5()
                End If
                ' The two check-sheet layouts take CultName and Meinichi.
                If InStr(PrintChuuinFileName, "地区別年忌チェック表.rpt") <> 0 Or InStr(PrintChuuinFileName, "地区別年忌チェック表2.rpt") <> 0 Then
                    PrintKaimyoMeinichi()
                End If

            ' frmScheduleList gets Houmyo and CultType, whatever the file name is.
            Case "frmScheduleList"
                PrintHoumyoCultType()   'firstpackagelist用

            Case "KongonoNenki"    '年回帳用
                ' 今後の年忌予定1.rpt adds Chiku; every other file here gets the three-field Kyounen,
                ' CultName and Meinichi set.
                If InStr(PrintChuuinFileName, "今後の年忌予定1.rpt") <> 0 Then
                    PrintKaimyoMeinichiKyounenChiku()
                Else
                    PrintKaimyoMeinichiKyounen()
                End If

            Case "IebetuIchiran"
                ' In this case too the Ifs are independent. A name containing 家kako also runs the
                ' routine at the end of the case after any earlier match.
                If InStr(PrintChuuinFileName, "檀家カルテ.rpt") <> 0 Or InStr(PrintChuuinFileName, "檀家カルテ_アイウエオ順.rpt") <> 0 Then
                    ' The two base 檀家カルテ layouts take five fields, including SeizenKaimyou and
                    ' BelBochi.
                    PrintKaimyoSeizenKaimyouKyounenChiku()
                End If
                If InStr(PrintChuuinFileName, "檀家カルテ2.rpt") <> 0 Or InStr(PrintChuuinFileName, "檀家カルテ2_アイウエオ順.rpt") <> 0 Then
                    ' 檀家カルテ2 takes Kyounen, CultName, Chiku and CultType.
                    PrintKaimyoKyounenChikuCultType()
                End If
                If InStr(PrintChuuinFileName, "檀家カルテ3.rpt") <> 0 Or InStr(PrintChuuinFileName, "檀家カルテ3_アイウエオ順.rpt") <> 0 Then
                    ' 檀家カルテ3 adds the seven Koumoku settings.
                    PrintKaimyoKyounenChikuCultTypeKoumoku()
                End If
                If InStr(PrintChuuinFileName, "家別過去帳A4.rpt") <> 0 Or InStr(PrintChuuinFileName, "家別現在帳A4.rpt") <> 0 Or InStr(PrintChuuinFileName, "檀家カルテ4.rpt") <> 0 _
                Or InStr(PrintChuuinFileName, "家別過去帳A4_アイウエオ順.rpt") <> 0 Or InStr(PrintChuuinFileName, "家別現在帳A4_アイウエオ順.rpt") <> 0 Or InStr(PrintChuuinFileName, "檀家カルテ4_アイウエオ順.rpt") <> 0 Then
                    ' The six 家別 and 檀家カルテ4 layouts take the ten-field set.
                    PrintIebetu()
                End If

                ' This matches on a name fragment, so any file name containing 家kako gets Chiku as
                ' well.
                If InStr(PrintChuuinFileName, "家kako") <> 0 Then
                    PrintKaimyoMeinichiKyounenChiku()
                End If

            Case "TanzakuIkai"
                PrintTanzakuIhai()

            ' Both schedule menus get Houmyo and CultType.
            Case "mainmenu_GakkiSchedule", "mainmenu_Schedule"      '法名＆命日用
                PrintHoumyoCultType()

            ' From frmKako the report gets BelAtena as TanzakuAtena.
            Case "frmKako"      '単一用の宛名
                PrintBelieverAtena()

            ' A frmSearchPrint name that contains neither ExcelSelect nor VariableList falls
            ' through and opens with no parameters from this form.
            Case "frmSearchPrint"
                ' ExcelSelect is tested first, so a name containing both strings opens
                ' frmExcelSelect.
                If InStr(PrintChuuinFileName, "ExcelSelect") <> 0 Then
                    ' This follows the same pattern as the Ryoushu VariableList branch, but PgID 2
                    ' opens frmExcelSelect. Neither this branch nor the next reaches the viewer.
                    Me.WindowState = FormWindowState.Minimized
                    PrintVBReports(2)
                    Me.Close()
                    Exit Sub
                ElseIf InStr(PrintChuuinFileName, "VariableList") <> 0 Then
                    Me.WindowState = FormWindowState.Minimized
                    PrintVBReports(0)
                    Me.Close()
                    Exit Sub
                End If


            ' This reuses the 収支 set, so the caller must set the start and end dates, the account
            ' name and the print date.
            Case "KeiriGeographicDeposit"   '経理四月の際の、前年度の集金台帳印刷
                PrintShuushiKei()

            ' SubjectsMeisai also reuses the 収支 set.
            Case "SubjectsMeisai"
                PrintShuushiKei()

            ' The fallback for any PrintfromFG not listed. The tests are independent Ifs, and a
            ' name matching none of them opens with no parameters from this form.
            Case Else       '重複ループ防止用に使用
                ' 領収興禅 also matches here, so a receipt opened under an unlisted flag still gets
                ' its thirteen fields.
                If InStr(PrintChuuinFileName, "領収興禅") <> 0 Then
                    PrintRyoushuuKouzen()
                End If
                ' 年忌A4横2 has no .rpt, so 年忌A4横2.rpt and any other name containing that text match.
                If InStr(PrintChuuinFileName, "年忌A4横2") <> 0 Then
                    PrintKaimyoMeinichi()
                End If
                ' 家族名簿横 matches both 家族名簿横.rpt and 家族名簿横2.rpt here.
                If InStr(PrintChuuinFileName, "家族名簿横") <> 0 Then
                    PrintHoumyo()
                End If
        End Select

        ' Every branch above ends here unless it left with Exit Sub. The parameter routine it
        ' chose has already put its collection on ParameterFieldInfo, so the viewer has those
        ' values when it opens the file. A branch that matched no routine opens the report with no
        ' parameter values from this form. A routine whose Try failed also reaches this line,
        ' after its パラメータ異常 message, without having assigned anything.
        CrystalReportViewer1.ReportSource = PrintChuuinFileName

    End Sub

End Class
