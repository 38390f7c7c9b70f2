' Lets the user pick, order and tick the columns of a CSV export for one of several record lists,
' then writes the file. On load the form reads its form ID from lblFormID and checks that the
' Believer field names in user settings are filled in. FormInit then fills CheckedListBox1 with
' column labels and builds the matching SELECT statement in ConStr, adding the shared
' ReferenceText as a WHERE clause and a saved sort as ORDER BY. The write buttons dispatch on the
' same form ID, so each writer reads the ConStr built for its list. For the Believer list, a
' second button writes a contacts CSV laid out by clsGoogle's header list and offers to open
' Gmail.
Imports System.IO
Imports System.Text

Public Class frmCSV
    ''' <summary>
    ''' Holds the complete SELECT statement built by the Init method that FormInit chose for the
    ''' form ID, including any WHERE and ORDER BY. It is public, so other code can read or replace
    ''' it. BelieverWriteGoogleCSV passes it unchanged to the data adapter.
    ''' </summary>
    Public ConStr As String
    Public SelectCom As String
    Dim objDataSet As New DataSet("NewDataSet")

    ''' <summary>
    ''' InitializeComponent must run first so that lblFormID, CheckedListBox1 and the buttons exist
    ''' before Load reads or fills them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    ''' <summary>
    ''' Hands the support web page address to the shell, which opens it with the default handler for
    ''' web addresses; nothing on the form changes.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        System.Diagnostics.Process.Start("http://jp.support-site.example")
    End Sub

    ''' <summary>
    ''' Starts an external remote-support program from a fixed path when the file exists; otherwise
    ''' it shows a warning that the program must be installed.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim loc As String
        loc = "C:\CALTARIO\enkaku.exe"
        System.IO.Path.GetFullPath(loc)

        ' File.Exists also returns False when the path cannot be checked, for example because
        ' access is denied, so that case shows the same warning.
        If (System.IO.File.Exists(loc) = False) Then
            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", "遠隔サポートプログラム", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' Shell starts the program without waiting for it to end and gives its window the
            ' focus.
            Shell(loc, AppWinStyle.NormalFocus)
        End If
    End Sub
    ''' <summary>
    ''' Runs when the form is first shown. It sizes the form to the screen, sets the Google button's
    ''' visibility, has FormInit fill the list and build ConStr, and then applies the saved display
    ''' settings to the list. lblFormID must already hold the form ID before Load, because both the
    ''' button rule and FormInit read it.
    ''' </summary>
    Private Sub frmCSV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dwSize As Integer
        Dim strSoftID As String
        Dim strFormID As String

        '作業領域の高さの取得
        dwSize = Screen.GetWorkingArea(Me).Height
        '画面の高さがフォームの高さより高かったらフォームは最大
        'もし低ければ、フォームの高さを、画面の高さと同じにする
        Select Case dwSize
            ' The form is never taller than 712 pixels or than the screen's working area. A
            ' 680-pixel working area gives a height of 680; a 900-pixel one gives 712.
            Case Is < 712
                Me.Height = dwSize
            Case Else
                Me.Height = 712
        End Select

        ' For software IDs N, K and S the Google button keeps the visibility set in the designer.
        ' For any other software ID it is shown only on form ID 1, the Believer list, because that
        ' form is the only one its click handler acts on.
        strSoftID = AppSoftID
        Select Case strSoftID
            Case "N"
            Case "K"
            Case "S"
            Case Else
                ' The form ID is compared as text, as in FormInit and both write handlers, so the
                ' value "1" and the value " 1" are different IDs.
                strFormID = Me.lblFormID.Text.ToString()
                Select Case strFormID
                    Case "1"
                        btnWriteGoogleCSV.Visible = True
                    Case Else
                        btnWriteGoogleCSV.Visible = False

                End Select
        End Select

        ' The option to save the export pattern starts unticked each time the form loads, whatever
        ' was chosen last time.
        chkSaveExportPattern.Checked = False
        'CSV書き出し項目の選択肢を表示する
        FormInit()

        'チェックリストボックスのプロパティを表示画面の設定値に合わせる
        DisplayCheckedProperty()
    End Sub

    ''' <summary>
    ''' Checks the Believer field names from user settings, then fills CheckedListBox1 and builds
    ''' ConStr by calling the Init method for the form ID. The check matters because these names are
    ''' pasted into the SQL right after AS as column aliases. A blank name would leave AS with
    ''' nothing after it, and the statement would fail when run. A form ID with no case below leaves
    ''' the list empty and ConStr as it was.
    ''' </summary>
    Private Sub FormInit()
        'この画面に入る前にフォーム読込時にユーザー設定の値をグローバル変数にセットしておいて下さい。
        '全項目に名前を設定しないといけない ヌルを許可しない
        '未設定のまま、この関数に来てガッカリしてエラーになったお客様がいたとの事。
        If InitialValues.IniBeliever_InitialValues("BelChiku").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("BelBochi").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku1").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku2").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku3").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku4").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku5").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku6").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku7").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku8").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku9").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku10").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku11").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku12").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku13").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku14").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Koumoku15").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Bikou1").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Bikou2").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Bikou3").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Bikou4").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Bikou5").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Bikou6").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Bikou7").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Bikou8").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Bikou9").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("Bikou10").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("BelSuu1").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("BelBochikanri").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("BKingaku1").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("BKingaku2").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("BKingaku3").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("BKingaku4").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("BKingaku5").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("AcreBikou1").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("AcreBikou2").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("AcreBikou3").ToString() = "" Or
          InitialValues.IniBeliever_InitialValues("BelBochi").ToString() = "" Then


            ' The message asks the user to give every item a name in the user settings screen and
            ' says blank names are not allowed. Me.Close then asks the form to close so that the
            ' user returns to the menu.
            MessageBox.Show("CSV書き出しの場合はユーザー設定で全ての項目名に " & vbCrLf & "名前を付ける必要があります。（空白設定は不可）" & vbCrLf &
                "例：世帯主情報の項目名、備考項目名など" & vbCrLf & vbCrLf &
                "ユーザー設定画面にてご確認下さい。", "ユーザー設定を確認して下さい。", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            '設定不満ならメニューに返す
            Me.Close()
        End If

        'フォームID確認して初期化開始
        Select Case Me.lblFormID.Text.ToString()
            ' Each case fills the list with ticked labels and sets ConStr for one source: 1
            ' Believer, 2 Old joined to Believer, 3 Oldprint, 4 Genzai, 6 Atena, 7 the
            ' monthly-visit source, 8 GenzaiPrint, 9 Old alone, 10 Meisai, 11 ScheduleInputDate
            ' and 12 Schedule.
            Case "1"
                BelieverInit()
            Case "2"
                OldInit()
            Case "3"
                NenkiInit()
            Case "4"
                GenzaiInit()
            Case "6"
                AtenaInit()
            Case "7"
                GakkiInit()
            Case "8"
                HoshiInit()
            Case "9"
                OldCheckInit()
            Case "10"
                KeiriInit()
            Case "11"
                ScheduleInit()
            Case "12"
                MainScheduleInit()
        End Select
    End Sub

    ''' <summary>
    ''' Fills the list for the Believer table and builds ConStr from it. The labels are either fixed
    ''' Japanese names or the user's names from IniBeliever_InitialValues. The same strings appear
    ''' as AS aliases in the SELECT, so a ticked label can be matched to a result column by its
    ''' text. The order of the list is only the starting column order, which the user can change
    ''' with the up and down buttons; the SELECT order does not have to follow it.
    ''' </summary>
    Private Sub BelieverInit()
        '選択項目の設定
        With CheckedListBox1
            ' The second argument True adds the item already ticked, so every column is exported
            ' until the user clears it.
            .Items.Add("家番号", True)
            .Items.Add("氏名", True)
            .Items.Add("氏名カナ", True)
            .Items.Add("性別", True)
            .Items.Add("郵送物送付先", True)
            .Items.Add("郵便番号1", True)
            .Items.Add("住所上段1", True)
            .Items.Add("住所下段1", True)
            .Items.Add("電話番号1", True)
            .Items.Add("FAX1", True)
            .Items.Add("携帯番号", True)
            .Items.Add("郵便番号2", True)
            .Items.Add("住所上段2", True)
            .Items.Add("住所下段2", True)
            .Items.Add("電話番号2", True)
            .Items.Add("FAX2", True)
            .Items.Add("種別", True)
            .Items.Add("コード", True)
            'ユーザー設定
            .Items.Add(InitialValues.IniBeliever_InitialValues("BelChiku").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("BelSuu1").ToString(), True)
            .Items.Add("誕生日", True)
            'ユーザー設定
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou10").ToString(), True)
            .Items.Add("寺種別", True)
            .Items.Add("メールアドレス", True)
            .Items.Add("地図URL", True)
            .Items.Add("案内不要", True)
            'ユーザー設定
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku1").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku2").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku3").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku4").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku5").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku6").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku7").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku8").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku9").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku10").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku11").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku12").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku13").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku14").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku15").ToString(), True)
            ' The grave code has a fixed label, while the grave name just below uses the user's
            ' BelBochi name, which is also its alias in the SELECT.
            .Items.Add("墓地コード", True)
            'ユーザー設定
            .Items.Add(InitialValues.IniBeliever_InitialValues("BelBochi").ToString(), True)
            ' The permit number, 区, 列, 番号, 聖地 and 間口 are plot fields. 間口 is not stored in one
            ' column; the SELECT builds it from Frontage1 and Frontage2.
            .Items.Add("許可番号", True)
            .Items.Add("区", True)
            .Items.Add("列", True)
            .Items.Add("番号", True)
            .Items.Add("聖地", True)
            .Items.Add("間口", True)
            ' The application and issue dates are exported as stored, without formatting in SQL.
            .Items.Add("申込日", True)
            .Items.Add("発行日", True)
            'ユーザー設定
            .Items.Add(InitialValues.IniBeliever_InitialValues("BelBochikanri").ToString(), True)
            ' The fee and amount labels that follow use user names from BelBochikanri and
            ' BKingaku1 to BKingaku5. In the SELECT, AcreFee goes under BelBochikanri, Kingaku1
            ' and Kingaku2 under BKingaku1 and BKingaku2, and AcreFee2 to AcreFee4 under BKingaku3
            ' to BKingaku5.
            .Items.Add("護持会費", True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("BKingaku1").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("BKingaku2").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("BKingaku3").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("BKingaku4").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("BKingaku5").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("AcreBikou1").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("AcreBikou2").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("AcreBikou3").ToString(), True)
            ' Automatic debit fields: bank and branch numbers, names and kana names, account type,
            ' number, holder, amount and the flag that says whether to process the debit.
            .Items.Add("自動引落銀行番号", True)
            .Items.Add("自動引落銀行名", True)
            .Items.Add("自動引落銀行名カナ", True)
            .Items.Add("自動引落支店番号", True)
            .Items.Add("自動引落支店名", True)
            .Items.Add("自動引落支店名カナ", True)
            .Items.Add("自動引落預金種別", True)
            .Items.Add("自動引落口座番号", True)
            .Items.Add("自動引落名義人", True)
            .Items.Add("自動引落金額", True)
            .Items.Add("引落処理をする", True)
            ' 連名1 to 連名3 come from Renmei1 to Renmei3. Renmei4 is exported under the user's Bikou9
            ' name, which is the last label added below.
            .Items.Add("連名1", True)
            .Items.Add("連名2", True)
            .Items.Add("連名3", True)
            .Items.Add("役職1", True)
            .Items.Add("役職2", True)
            .Items.Add("役職3", True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou1").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou2").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou3").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou4").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou5").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou6").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou7").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou8").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou9").ToString(), True)
            ' These two extra columns are listed only when AppTanagyo is set, in step with the two
            ' aliases added to ConStr under the same flag further down.
            If AppTanagyo Then
                .Items.Add("初盆計算月", True)
                .Items.Add("要望日", True)
            End If
        End With
        ' Believer.* comes first, so every raw column is in the result as well as the aliased
        ' ones. BelieverWriteGoogleCSV relies on this and reads raw names such as FamilyName,
        ' Name, Memo1 and Address1. The full name joins the family and given names with a
        ' full-width space, while the kana name uses a half-width space. Jet's & treats Null as an
        ' empty string, so a missing part does not blank the whole name.
        ConStr = "SELECT " & _
        "Believer.* " & _
        ",HouseNo AS 家番号" & _
        ",(FamilyName & '　' & Name) AS 氏名" & _
        ",(FamilyNameKana & ' ' & NameKana) AS 氏名カナ" & _
        ",Trim(Sex) AS 性別" & _
        ",PostalCode AS 郵便番号1" & _
        ",Address1 AS 住所上段1" & _
        ",Address2 AS 住所下段1" & _
        ",Telephone AS 電話番号1" & _
        ",Fax AS FAX1" & _
        ",PTelephone AS 携帯番号" & _
        ",Assortment AS 種別" & _
        ",SectionCD AS コード" & _
        ",Trim(SectionName) AS " & InitialValues.IniBeliever_InitialValues("BelChiku").ToString() & _
        ",BirthDay AS 誕生日" & _
        ",AcreCD AS 墓地コード" & _
        ",Trim(AcreName) AS " & InitialValues.IniBeliever_InitialValues("BelBochi").ToString() & _
        ",AcreFee AS " & InitialValues.IniBeliever_InitialValues("BelBochikanri").ToString()
        ' The memo columns take user names out of order: Memo1 to Memo3 are aliased with the
        ' Bikou4 to Bikou6 names, while Bikou1 to Bikou3 keep names of the same number. The Google
        ' export depends on this, because it matches the Bikou4 to Bikou6 labels to Memo1 to
        ' Memo3.
        ConStr = ConStr & _
        ",TeraFee AS 護持会費" & _
        ",Trim(Yagou) AS " & InitialValues.IniBeliever_InitialValues("Bikou10").ToString() & _
        ",Trim(Memo1) AS " & InitialValues.IniBeliever_InitialValues("Bikou4").ToString() & _
        ",Trim(Memo2) AS " & InitialValues.IniBeliever_InitialValues("Bikou5").ToString() & _
        ",Trim(Memo3) AS " & InitialValues.IniBeliever_InitialValues("Bikou6").ToString() & _
        ",Trim(Bikou1) AS " & InitialValues.IniBeliever_InitialValues("Bikou1").ToString() & _
        ",Trim(Bikou2) AS " & InitialValues.IniBeliever_InitialValues("Bikou2").ToString() & _
        ",Trim(Bikou3) AS " & InitialValues.IniBeliever_InitialValues("Bikou3").ToString()
        ' Jyunban1 is exported under the BelSuu1 name and Renmei4 under the Bikou9 name. Those two
        ' labels in the list therefore refer to these columns, not to anything with a matching
        ' number.
        ConStr = ConStr & _
        ",Trim(Yakushoku1) AS 役職1" & _
        ",Trim(Yakushoku2) AS 役職2" & _
        ",Trim(Yakushoku3) AS 役職3" & _
        ",Koumoku1 AS " & InitialValues.IniBeliever_InitialValues("Koumoku1").ToString() & _
        ",Koumoku2 AS " & InitialValues.IniBeliever_InitialValues("Koumoku2").ToString() & _
        ",Koumoku3 AS " & InitialValues.IniBeliever_InitialValues("Koumoku3").ToString() & _
        ",Koumoku4 AS " & InitialValues.IniBeliever_InitialValues("Koumoku4").ToString() & _
        ",Koumoku5 AS " & InitialValues.IniBeliever_InitialValues("Koumoku5").ToString() & _
        ",Koumoku6 AS " & InitialValues.IniBeliever_InitialValues("Koumoku6").ToString() & _
        ",PostFG AS 案内不要" & _
        ",Jyunban1 AS " & InitialValues.IniBeliever_InitialValues("BelSuu1").ToString() & _
        ",Trim(Renmei1) AS 連名1" & _
        ",Trim(Renmei2) AS 連名2" & _
        ",Trim(Renmei3) AS 連名3" & _
        ",Trim(Renmei4) AS " & InitialValues.IniBeliever_InitialValues("Bikou9").ToString()
        ' Koumoku7 to Koumoku11, the mail address, the map URL and the first two amount columns
        ' come next. Koumoku12 to Koumoku15 are appended in a later step.
        ConStr = ConStr & _
        ",Trim(AcreLine) AS 列" & _
        ",Trim(AcreNo) AS 番号" & _
        ",Trim(TeraShubetu) AS 寺種別" & _
        ",Koumoku7 AS " & InitialValues.IniBeliever_InitialValues("Koumoku7").ToString() & _
        ",Koumoku8 AS " & InitialValues.IniBeliever_InitialValues("Koumoku8").ToString() & _
        ",Koumoku9 AS " & InitialValues.IniBeliever_InitialValues("Koumoku9").ToString() & _
        ",Koumoku10 AS " & InitialValues.IniBeliever_InitialValues("Koumoku10").ToString() & _
        ",Koumoku11 AS " & InitialValues.IniBeliever_InitialValues("Koumoku11").ToString() & _
        ",Trim(MailAddress) AS メールアドレス" & _
        ",Trim(MapUrl) AS 地図URL" & _
        ",Kingaku1 AS " & InitialValues.IniBeliever_InitialValues("BKingaku1").ToString() & _
        ",Kingaku2 AS " & InitialValues.IniBeliever_InitialValues("BKingaku2").ToString()
        ' 間口 is computed in SQL. When Frontage1 is Null or blank it is an empty string. Otherwise
        ' it is Frontage1 and Frontage2, both trimmed, joined by an X, so 3 and 4 give 3X4. The
        ' second address set comes from the Company columns, and AtenaKB becomes 郵送物送付先.
        ConStr = ConStr & _
        ",Trim(CompanyPostalCode) AS 郵便番号2" & _
        ",CompanyAddress1 AS 住所上段2" & _
        ",CompanyAddress2 AS 住所下段2" & _
        ",Trim(CompanyTelephone) AS 電話番号2" & _
        ",Trim(CompanyFax) AS FAX2" & _
        ",AtenaKB AS 郵送物送付先" & _
        ",Trim(LicenseNo) AS 許可番号" & _
        ",Trim(Plat) AS 区" & _
        ",Trim(SacredGround) AS 聖地" & _
        ",iif(Len(Trim(Frontage1))=0 OR Frontage1 Is Null,'',Trim(Frontage1) & 'X' & Trim(Frontage2)) as 間口" & _
        ",ApplicationDate AS 申込日" & _
        ",IssueDate AS 発行日" & _
        ",AcreFee2 AS " & InitialValues.IniBeliever_InitialValues("BKingaku3").ToString() & _
        ",AcreFee3 AS " & InitialValues.IniBeliever_InitialValues("BKingaku4").ToString() & _
        ",AcreFee4 AS " & InitialValues.IniBeliever_InitialValues("BKingaku5").ToString() & _
        ",Trim(AcreBikou1) AS " & InitialValues.IniBeliever_InitialValues("AcreBikou1").ToString() & _
        ",Trim(AcreBikou2) AS " & InitialValues.IniBeliever_InitialValues("AcreBikou2").ToString() & _
        ",Trim(AcreBikou3) AS " & InitialValues.IniBeliever_InitialValues("AcreBikou3").ToString()
        ' The table's own Bikou4 and Bikou5 columns are exported under the user's Bikou7 and
        ' Bikou8 names, so their numbers differ from the labels that name them.
        ConStr = ConStr & _
        ",Trim(BankName) AS 自動引落銀行名" & _
        ",Trim(BranchName) AS 自動引落支店名" & _
        ",Trim(AccountType) AS 自動引落預金種別" & _
        ",Trim(AccountNo) AS 自動引落口座番号" & _
        ",Trim(AccountName) AS 自動引落名義人" & _
        ",AmountCharge AS 自動引落金額" & _
        ",ProcessingFg AS 引落処理をする" & _
        ",BankNo AS 自動引落銀行番号" & _
        ",BranchNo AS 自動引落支店番号" & _
        ",Trim(BankNameKana) AS 自動引落銀行名カナ" & _
        ",Trim(BranchNameKana) AS 自動引落支店名カナ" & _
        ",Trim(Bikou4) AS " & InitialValues.IniBeliever_InitialValues("Bikou7").ToString() & _
        ",Trim(Bikou5) AS " & InitialValues.IniBeliever_InitialValues("Bikou8").ToString()
        ConStr = ConStr & _
        ",Koumoku12 AS " & InitialValues.IniBeliever_InitialValues("Koumoku12").ToString() & _
        ",Koumoku13 AS " & InitialValues.IniBeliever_InitialValues("Koumoku13").ToString() & _
        ",Koumoku14 AS " & InitialValues.IniBeliever_InitialValues("Koumoku14").ToString() & _
        ",Koumoku15 AS " & InitialValues.IniBeliever_InitialValues("Koumoku15").ToString() & _
        ""
        ' This uses the same AppTanagyo test as the list, so the label and the column are either
        ' both present or both absent.
        If AppTanagyo = True Then
            ConStr = ConStr & _
            ",HCalculationM AS 初盆計算月" & _
            ",Trim(RequestDate) AS 要望日"
        End If
        ' ReferenceText and SortSaveBel are shared strings set outside this form. In VB, Nothing
        ' and an empty string both compare equal to vbNullString, so either one skips its clause.
        ' The text is placed into the SQL as it is, so it must already be valid Jet SQL for the
        ' Believer columns.
        ConStr = ConStr & _
        " FROM Believer"
        '出力条件
        If ReferenceText <> vbNullString Then ConStr = ConStr & " WHERE " & ReferenceText
        'ソート項目の設定
        If SortSaveBel <> vbNullString Then ConStr = ConStr & " ORDER BY " & SortSaveBel
    End Sub
    ''' <summary>
    ''' Builds the list and query for records in Old, with the household's kana name, address, type
    ''' and two user fields taken from Believer. Columns are prefixed with their table because both
    ''' tables have columns with the same names, such as HouseNo, SectionName and AcreName.
    ''' </summary>
    Private Sub OldInit()
        ' Holds the SQL text for the selected anniversary columns. It is built in the same steps
        ' that add their list items, so the labels and the columns are created together.
        Dim wkNenkihanni As String = ""
        '選択項目の設定
        With CheckedListBox1
            .Items.Add("通番", True)
            ' Labels built from IniOld_InitialValues use the Old names in user settings. Adding カナ
            ' to a name gives the kana label, and the alias in the SELECT adds the same suffix, so
            ' the two still match.
            .Items.Add(InitialValues.IniOld_InitialValues("CultName").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("CultName").ToString() & "カナ", True)
            .Items.Add(InitialValues.IniOld_InitialValues("MeinichiName").ToString(), True)
            .Items.Add("和暦", True)
            .Items.Add("西暦", True)
            .Items.Add("月", True)
            .Items.Add("日", True)
            .Items.Add("命日未確定", True)
            .Items.Add(InitialValues.IniOld_InitialValues("BuddhistNameReceiptDate").ToString(), True)
            .Items.Add("家番号", True)
            ' The household name labels are built from the CultType setting plus 名 and 名カナ. The
            ' aliases in the SELECT build the same strings.
            .Items.Add(InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名", True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名カナ", True)
            ' ChiefMourner, KyounenName, KakoBochi and the other IniOld names used here are not
            ' part of the check in FormInit; they are read at the moment each label is built.
            .Items.Add(InitialValues.IniOld_InitialValues("ChiefMourner").ToString(), True)
            .Items.Add("続柄", True)
            .Items.Add("俗名", True)
            .Items.Add("俗名カナ", True)
            .Items.Add("性別", True)
            .Items.Add(InitialValues.IniOld_InitialValues("KyounenName").ToString(), True)
            .Items.Add("地区コード", True)
            .Items.Add("地区名", True)
            .Items.Add("旧地区名", True)
            .Items.Add("種別", True)
            .Items.Add("郵便番号", True)
            .Items.Add("住所上段", True)
            .Items.Add("住所下段", True)
            .Items.Add("電話番号", True)
            'ユーザー設定
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou10").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("BelSuu1").ToString(), True)
            .Items.Add("墓地コード", True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoBochi").ToString(), True)
            .Items.Add("区", True)
            .Items.Add("列", True)
            .Items.Add("番号", True)
            '案内から含まれます。
            .Items.Add("年忌等の案内をしない", True)
            ' 年忌名 is taken from TYMemo. The next two labels are the KakoEidai name with 番号 added,
            ' which comes from EverID, and the plain KakoEidai name, which comes from Ever.
            .Items.Add("年忌名", True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoEidai").ToString & "番号", True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoEidai").ToString, True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoNoukotu").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("NoukotuDate").ToString(), True)
            .Items.Add("備考1", True)
            .Items.Add("備考2", True)
            .Items.Add("備考3", True)
            .Items.Add("寺種別", True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoMoji1").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoMoji2").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoMoji3").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoSuu1").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoSuu2").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoSuu3").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoKubun1").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoKubun2").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoKubun3").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoKubun4").ToString(), True)
            ' The birth date is available both as a single date and split into era, era year,
            ' year, month and day. The split values are stored columns, not computed in SQL.
            .Items.Add("誕生日付", True)
            .Items.Add("誕生和暦年", True)
            .Items.Add("誕生和暦", True)
            .Items.Add("誕生年", True)
            .Items.Add("誕生月", True)
            .Items.Add("誕生日", True)
            ' Funeral fields: date, place, temple name, officiant, record and memo.
            .Items.Add("葬儀日付", True)
            .Items.Add("葬儀場所", True)
            .Items.Add("葬儀寺名", True)
            .Items.Add("葬儀導師", True)
            .Items.Add("葬儀記録", True)
            .Items.Add("葬儀メモ", True)
            ' For software ID K no anniversary columns are added at all. For other IDs, each of
            ' the 26 UseNenki flags, indexes 0 to 25, adds a list item named by NenkiMark and a
            ' column Old.NenkiN under the same name. For example, with only flags 0 and 2 on, the
            ' text becomes ",Old.Nenki1 AS" the first mark, then ",Old.Nenki7 AS" the third mark.
            If AppSoftID <> "K" Then
                If UseNenki(0) Then
                    ' Index 0 assigns rather than appends. Because wkNenkihanni starts empty, the
                    ' result is the same either way.
                    .Items.Add(NenkiMark(0), True)
                    wkNenkihanni = ",Old.Nenki1 AS " & NenkiMark(0)
                End If
                If UseNenki(1) Then
                    .Items.Add(NenkiMark(1), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki3 AS " & NenkiMark(1)
                End If
                If UseNenki(2) Then
                    .Items.Add(NenkiMark(2), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki7 AS " & NenkiMark(2)
                End If

                If UseNenki(3) Then
                    .Items.Add(NenkiMark(3), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki13 AS " & NenkiMark(3)
                End If

                If UseNenki(4) Then
                    .Items.Add(NenkiMark(4), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki17 AS " & NenkiMark(4)
                End If

                If UseNenki(5) Then
                    .Items.Add(NenkiMark(5), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki21 AS " & NenkiMark(5)
                End If

                If UseNenki(6) Then
                    .Items.Add(NenkiMark(6), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki23 AS " & NenkiMark(6)
                End If

                If UseNenki(7) Then
                    .Items.Add(NenkiMark(7), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki25 AS " & NenkiMark(7)
                End If

                If UseNenki(8) Then
                    .Items.Add(NenkiMark(8), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki27 AS " & NenkiMark(8)
                End If

                If UseNenki(9) Then
                    .Items.Add(NenkiMark(9), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki31 AS " & NenkiMark(9)
                End If

                If UseNenki(10) Then
                    .Items.Add(NenkiMark(10), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki33 AS " & NenkiMark(10)
                End If

                If UseNenki(11) Then
                    .Items.Add(NenkiMark(11), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki37 AS " & NenkiMark(11)
                End If

                ' The index and the column number do not follow a formula. For example, index 12
                ' maps to Nenki40 and index 16 to Nenki50. OldCheckInit repeats the same fixed
                ' table, so a change here should be made there too.
                If UseNenki(12) Then
                    .Items.Add(NenkiMark(12), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki40 AS " & NenkiMark(12)
                End If

                If UseNenki(13) Then
                    .Items.Add(NenkiMark(13), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki43 AS " & NenkiMark(13)
                End If
                If UseNenki(14) Then
                    .Items.Add(NenkiMark(14), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki47 AS " & NenkiMark(14)
                End If

                If UseNenki(15) Then
                    .Items.Add(NenkiMark(15), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki49 AS " & NenkiMark(15)
                End If

                If UseNenki(16) Then
                    .Items.Add(NenkiMark(16), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki50 AS " & NenkiMark(16)
                End If
                If UseNenki(17) Then
                    .Items.Add(NenkiMark(17), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki55 AS " & NenkiMark(17)
                End If
                If UseNenki(18) Then
                    .Items.Add(NenkiMark(18), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki60 AS " & NenkiMark(18)
                End If
                If UseNenki(19) Then
                    .Items.Add(NenkiMark(19), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki61 AS " & NenkiMark(19)
                End If

                If UseNenki(20) Then
                    .Items.Add(NenkiMark(20), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki66 AS " & NenkiMark(20)
                End If
                If UseNenki(21) Then
                    .Items.Add(NenkiMark(21), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki70 AS " & NenkiMark(21)
                End If

                If UseNenki(22) Then
                    .Items.Add(NenkiMark(22), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki75 AS " & NenkiMark(22)
                End If
                If UseNenki(23) Then
                    .Items.Add(NenkiMark(23), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki80 AS " & NenkiMark(23)
                End If
                If UseNenki(24) Then
                    .Items.Add(NenkiMark(24), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki90 AS " & NenkiMark(24)
                End If
                If UseNenki(25) Then
                    .Items.Add(NenkiMark(25), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki100 AS " & NenkiMark(25)
                End If
            End If
        End With

        'SQL文の作成に使うか否かは設定によります
        ConStr = "SELECT " & _
        "Old.* " & _
        ",Old.ID AS 通番" & _
        ",Old.BuddhistName AS " & InitialValues.IniOld_InitialValues("CultName").ToString() & _
        ",Old.BuddhistNameKana AS " & InitialValues.IniOld_InitialValues("CultName").ToString() & "カナ" & _
        ",Old.DeathDate AS " & InitialValues.IniOld_InitialValues("MeinichiName").ToString() & _
        ",Trim(Old.JapanYear) AS 和暦" & _
        ",Old.UndefinedDeathDateFg AS 命日未確定" & _
        ",Old.BuddhistNameReceiptDate AS " & InitialValues.IniOld_InitialValues("BuddhistNameReceiptDate").ToString() & _
        ",Old.HouseNo AS 家番号" & _
        ",Old.FamilyName AS " & InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名" & _
        ",Trim(Believer.FamilyNameKana & ' ' & Believer.NameKana) AS " & InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名カナ" & _
        ",Trim(Old.DonorName) AS " & InitialValues.IniOld_InitialValues("ChiefMourner").ToString() & _
        ",Trim(Old.Zokugara) AS 続柄" & _
        ",Trim(Old.BelieverName) AS 俗名" & _
        ",Trim(Old.BelieverNameKana) AS 俗名カナ" & _
        ",Trim(Old.Sex) AS 性別" & _
        ",Old.DeathAge AS " & InitialValues.IniOld_InitialValues("KyounenName").ToString() & _
        ",Old.SectionCD AS 地区コード" & _
        ",Trim(Old.SectionName) AS 地区名" & _
        ",Trim(Old.SectionNameOld) AS 旧地区名" & _
        ",Trim(Old.Memo1) AS 備考1" & _
        ",Trim(Old.Memo2) AS 備考2" & _
        ",Trim(Old.TYMemo) AS 年忌名" & _
        ",Trim(Old.Ever) AS " & InitialValues.IniOld_InitialValues("KakoEidai").ToString() & _
        ",Trim(Old.CharnelSpace) AS " & InitialValues.IniOld_InitialValues("KakoNoukotu").ToString() & _
        ",Old.CharnelDate AS " & InitialValues.IniOld_InitialValues("NoukotuDate").ToString() & _
        ",Old.AcreCD AS 墓地コード" & _
        ",Trim(Old.AcreName) AS " & InitialValues.IniOld_InitialValues("KakoBochi").ToString() & _
        ",Trim(Old.Plat) AS 区" & _
        ",Trim(Old.AcreLine) AS 列" & _
        ",Trim(Old.AcreNo) AS 番号" & _
        ",Old.Birthday AS 誕生日付" & _
        ",Old.Seireki AS 西暦" & _
        ",Trim(Old.Memo3) AS 備考3" & _
        ",Old.PostFG AS 年忌等の案内をしない" & _
        ",Old.Tuki AS 月" & _
        ",Old.Hi AS 日" & _
        ",Trim(Old.TeraShubetu) AS 寺種別" & _
        ",Trim(Old.Moji1) AS " & InitialValues.IniOld_InitialValues("KakoMoji1").ToString() & _
        ",Trim(Old.Moji2) AS " & InitialValues.IniOld_InitialValues("KakoMoji2").ToString() & _
        ",Trim(Old.Moji3) AS " & InitialValues.IniOld_InitialValues("KakoMoji3").ToString() & _
        ",Old.Suu1 AS " & InitialValues.IniOld_InitialValues("KakoSuu1").ToString() & _
        ",Old.Suu2 AS " & InitialValues.IniOld_InitialValues("KakoSuu2").ToString() & _
        ",Old.Suu3 AS " & InitialValues.IniOld_InitialValues("KakoSuu3").ToString() & _
        ",Old.Kubun1 AS " & InitialValues.IniOld_InitialValues("KakoKubun1").ToString() & _
        ",Old.Kubun2 AS " & InitialValues.IniOld_InitialValues("KakoKubun2").ToString() & _
        ",Old.Kubun3 AS " & InitialValues.IniOld_InitialValues("KakoKubun3").ToString() & _
        "" & _
        ",Trim(Believer.Assortment) AS 種別" & _
        ",Trim(Believer.PostalCode) AS 郵便番号" & _
        ",Trim(Believer.Address1) AS 住所上段" & _
        ",Trim(Believer.Address2) AS 住所下段" & _
        ",Trim(Believer.Telephone) AS 電話番号" & _
        ",Trim(Believer.Yagou) AS " & InitialValues.IniBeliever_InitialValues("Bikou10").ToString() & _
        ",Believer.Jyunban1 AS " & InitialValues.IniBeliever_InitialValues("BelSuu1").ToString() & _
        ",Old.BirthNen AS 誕生年" & _
        ",Old.BirthTuki AS 誕生月" & _
        ",Old.BirthHi AS 誕生日" & _
        ",Trim(Old.BirthJapanYear) AS 誕生和暦年" & _
        ",Trim(Old.BirthWareki) AS 誕生和暦" & _
        ",Old.SougiDate AS 葬儀日付" & _
        ",Trim(Old.SougiPlace) AS 葬儀場所" & _
        ",Trim(Old.SougiTeraName) AS 葬儀寺名" & _
        ",Trim(Old.SougiDoshi) AS 葬儀導師" & _
        ",Trim(Old.SougiKiroku) AS 葬儀記録" & _
        ",Trim(Old.SougiMemo) AS 葬儀メモ" & _
        ",Old.EverID AS " & InitialValues.IniOld_InitialValues("KakoEidai").ToString() & "番号" & _
        ",Old.Kubun4 AS " & InitialValues.IniOld_InitialValues("KakoKubun4").ToString() & _
        ""

        ' The anniversary columns go last in the SELECT and are added only when they were
        ' collected above, that is, for software IDs other than K.
        If AppSoftID <> "K" Then
            ConStr = ConStr & wkNenkihanni
        End If
        ' The LEFT JOIN on HouseNo keeps every Old row. An Old row whose house is not in Believer
        ' gets Null in the type, address, telephone, Yagou and Jyunban1 columns and in the kana
        ' household name.
        ConStr = ConStr & _
         " FROM Old LEFT JOIN Believer ON Old.HouseNo = Believer.HouseNo"

        '出力条件
        If ReferenceText <> vbNullString Then ConStr = ConStr & " WHERE " & ReferenceText
        'ソート項目の設定()
        If SortSaveOld <> vbNullString Then ConStr = ConStr & " ORDER BY " & SortSaveOld
    End Sub

    ''' <summary>
    ''' Builds the list and query for Oldprint. Oldprint already carries the address, household and
    ''' funeral columns, so no join is needed. Labels for the date parts add a suffix such as 年, 月
    ''' or 日 to the MeinichiName setting, and the aliases add the same suffixes. Unlike most of the
    ''' other lists, ReferenceText is not added as a WHERE clause here.
    ''' </summary>
    Private Sub NenkiInit()
        '選択項目の設定
        With CheckedListBox1
            .Items.Add("ID", True)
            .Items.Add(InitialValues.IniOld_InitialValues("CultName").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("CultName").ToString() & "カナ", True)
            .Items.Add(InitialValues.IniOld_InitialValues("MeinichiName").ToString(), True)
            .Items.Add("和暦", True)
            ' The year label is MeinichiName plus 年, but the SELECT fills it from Seireki, so this
            ' list's year column is the Western-calendar year.
            .Items.Add(InitialValues.IniOld_InitialValues("MeinichiName").ToString() & "年", True)
            .Items.Add(InitialValues.IniOld_InitialValues("MeinichiName").ToString() & "月", True)
            .Items.Add(InitialValues.IniOld_InitialValues("MeinichiName").ToString() & "日", True)

            ' 最初の法要予定日 comes from FirstDate, a column of Oldprint that OldInit and OldCheckInit do
            ' not export.
            .Items.Add("最初の法要予定日", True)
            .Items.Add("命日未確定", True)
            .Items.Add("家番号", True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名", True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名カナ", True)

            .Items.Add(InitialValues.IniOld_InitialValues("ChiefMourner").ToString(), True)
            .Items.Add("続柄", True)
            .Items.Add("俗名", True)
            .Items.Add("俗名カナ", True)
            .Items.Add("性別", True)
            .Items.Add(InitialValues.IniOld_InitialValues("KyounenName").ToString(), True)
            .Items.Add("地区コード", True)
            .Items.Add("地区名", True)
            .Items.Add("旧地区名", True)

            ' In this list the household kana name comes from FamilyNameKana alone, without the
            ' given-name kana that OldInit joins in from Believer.
            .Items.Add("年忌名", True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoEidai").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoNoukotu").ToString(), True)
            .Items.Add("墓地コード", True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoBochi").ToString(), True)
            .Items.Add("区", True)
            .Items.Add("列", True)
            .Items.Add("番号", True)
            .Items.Add("誕生日", True)
            .Items.Add("年忌等の案内をしない", True)
            .Items.Add("寺種別", True)
            ' The 郵送物送付先 address, phone, fax and mobile labels are filled from the plain
            ' PostalCode, Address1, Address2, Telephone, Fax and PTelephone columns of Oldprint.
            .Items.Add("郵送物送付先郵便番号", True)
            .Items.Add("郵送物送付先住所上段", True)
            .Items.Add("郵送物送付先住所下段", True)
            .Items.Add("郵送物送付先電話番号", True)
            .Items.Add("郵送物送付先FAX", True)
            .Items.Add("郵送物送付先携帯番号", True)
            .Items.Add("種別", True)
            .Items.Add("葬儀日付", True)
            .Items.Add("葬儀場所", True)
            .Items.Add("葬儀寺名", True)
            .Items.Add("葬儀導師", True)
            .Items.Add("葬儀記録", True)
            .Items.Add("葬儀メモ", True)
            .Items.Add("備考1", True)
            .Items.Add("備考2", True)
            .Items.Add("備考3", True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoMoji1").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoMoji2").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoMoji3").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoSuu1").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoSuu2").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoSuu3").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoKubun1").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoKubun2").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoKubun3").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoKubun4").ToString(), True)

            ' The three kanji labels come from DeathAgeJP, Gappi and Pi in the SELECT. The last
            ' two labels add a suffix to MeinichiName.
            .Items.Add("享年（漢字）", True)
            .Items.Add(InitialValues.IniOld_InitialValues("MeinichiName").ToString() & "月日（漢字）", True)
            .Items.Add(InitialValues.IniOld_InitialValues("MeinichiName").ToString() & "日（漢字）", True)

            ' Outside software ID K, two more labels are listed, in step with the TYFg and Yagou
            ' columns added to ConStr under the same test.
            If AppSoftID <> "K" Then
                .Items.Add("法要済", True) '合算のため追加
                .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou10").ToString(), True) 'ユーザー設定によって項目名が異なる
            End If
        End With

        ConStr = "SELECT " & _
                "oldprint.* " & _
                ",ID AS 通番" & _
                ",BuddhistName as " & InitialValues.IniOld_InitialValues("CultName").ToString() & _
                ",BuddhistNameKana as " & InitialValues.IniOld_InitialValues("CultName").ToString() & "カナ" & _
                ",DeathDate as " & InitialValues.IniOld_InitialValues("MeinichiName").ToString() & _
                ",JapanYear AS 和暦" & _
                ",UndefinedDeathDateFg AS 命日未確定" & _
                ",HouseNo AS 家番号" & _
                ",FamilyName as " & InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名" & _
                ",DonorName AS " & InitialValues.IniOld_InitialValues("ChiefMourner").ToString() & _
                ",Zokugara AS 続柄" & _
                ",BelieverName AS 俗名" & _
                ",BelieverNameKana AS 俗名カナ" & _
                ",trim(Sex) AS 性別" & _
                ",DeathAge as " & InitialValues.IniOld_InitialValues("KyounenName").ToString() & _
                ",SectionCD AS 地区コード" & _
                ",trim(SectionName) AS 地区名" & _
                ",trim(SectionNameOld) AS 旧地区名" & _
                ",trim(Memo1) AS 備考1" & _
                ",trim(Memo2) AS 備考2" & _
                ",trim(TYMemo) AS 年忌名" & _
                ",trim(Ever) as " & InitialValues.IniOld_InitialValues("KakoEidai").ToString() & _
                ",trim(CharnelSpace) as " & InitialValues.IniOld_InitialValues("KakoNoukotu").ToString() & _
                ",AcreCD AS 墓地コード" & _
                ",trim(AcreName) as " & InitialValues.IniOld_InitialValues("KakoBochi").ToString() & _
                ",trim(Plat) AS 区" & _
                ",trim(AcreLine) AS 列" & _
                ",trim(AcreNo) AS 番号" & _
                ",Birthday AS 誕生日" & _
                ",trim(Memo3) AS 備考3" & _
                ",PostFG AS 年忌等の案内をしない" & _
                ",Tuki AS " & InitialValues.IniOld_InitialValues("MeinichiName").ToString() & "月" & _
                ",Hi AS " & InitialValues.IniOld_InitialValues("MeinichiName").ToString() & "日" & _
                ",Gappi AS " & InitialValues.IniOld_InitialValues("MeinichiName").ToString() & "月日（漢字）" & _
                ",DeathAgeJP AS 享年（漢字）" & _
                ",Pi AS " & InitialValues.IniOld_InitialValues("MeinichiName").ToString() & "日（漢字）" & _
                ",Seireki AS " & InitialValues.IniOld_InitialValues("MeinichiName").ToString() & "年" & _
                ",trim(TeraShubetu) AS 寺種別" & _
                ",trim(Moji1) as " & InitialValues.IniOld_InitialValues("KakoMoji1").ToString() & _
                ",trim(Moji2) as " & InitialValues.IniOld_InitialValues("KakoMoji2").ToString() & _
                ",trim(Moji3) as " & InitialValues.IniOld_InitialValues("KakoMoji3").ToString() & _
                ",Suu1 as " & InitialValues.IniOld_InitialValues("KakoSuu1").ToString() & _
                ",Suu2 as " & InitialValues.IniOld_InitialValues("KakoSuu2").ToString() & _
                ",Suu3 as " & InitialValues.IniOld_InitialValues("KakoSuu3").ToString() & _
                ",Kubun1 as " & InitialValues.IniOld_InitialValues("KakoKubun1").ToString() & _
                ",Kubun2 as " & InitialValues.IniOld_InitialValues("KakoKubun2").ToString() & _
                ",Kubun3 as " & InitialValues.IniOld_InitialValues("KakoKubun3").ToString() & _
                ",trim(PostalCode) AS 郵送物送付先郵便番号" & _
                ",trim(Address1) AS 郵送物送付先住所上段" & _
                ",trim(Address2) AS 郵送物送付先住所下段" & _
                ",trim(Telephone) AS 郵送物送付先電話番号" & _
                ",trim(Fax) AS 郵送物送付先FAX" & _
                ",trim(PTelephone) AS 郵送物送付先携帯番号" & _
                ",FirstDate AS 最初の法要予定日" & _
                ",trim(Assortment) AS 種別" & _
                ",trim(FamilyNameKana) as " & InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名カナ" & _
                ",Kubun4 as " & InitialValues.IniOld_InitialValues("KakoKubun4").ToString() & _
                ",SougiDate AS 葬儀日付" & _
                ",trim(SougiPlace) AS 葬儀場所" & _
                ",trim(SougiTeraName) AS 葬儀寺名" & _
                ",trim(SougiDoshi) AS 葬儀導師" & _
                ",trim(SougiKiroku) AS 葬儀記録" & _
                ",trim(SougiMemo) AS 葬儀メモ"
        ' TYFg is exported as 法要済 and Yagou under the Bikou10 name, but only for software IDs
        ' other than K.
        If AppSoftID <> "K" Then
            ConStr = ConStr & _
            ",TYFg AS 法要済" & _
            ",trim(Yagou) AS " & InitialValues.IniBeliever_InitialValues("Bikou10").ToString()
        End If
        ConStr = ConStr & _
                " FROM Oldprint"
        'ソート項目の設定
        Dim wkS As String
        Dim wkOldTable As String
        Dim wkBelTable As String


        ' The sort comes from SortSaveNenki. When that is empty, it comes from the saved sort
        ' setting, which is also stored back into SortSaveNenki for later use. Either way, the
        ' prefixes Old., Believer. and OldPrint. are removed, because this query names only
        ' Oldprint in FROM. For example, "Old.DeathDate, Believer.HouseNo" becomes "DeathDate,
        ' HouseNo".
        If SortSaveNenki = vbNullString Then
            Try
                ' If reading the saved setting throws, the empty Catch leaves the query without an
                ' ORDER BY.
                SortSaveNenki = InitialValues.IniSort_InitialValues("SortSaveNenki").ToString()

                ' An empty saved setting adds no ORDER BY, and SortSaveNenki stays empty, so the
                ' next call reads the setting again.
                If SortSaveNenki.ToString() <> "" Then
                    wkS = Replace(SortSaveNenki, "Old.", "")
                    wkOldTable = Replace(wkS, "Believer.", "")
                    ConStr = ConStr & " ORDER BY " & Replace(wkOldTable, "OldPrint.", "")
                End If

            Catch ex As Exception

            End Try
        Else
            'テーブル語句の削除
            wkS = Replace(SortSaveNenki, "Old.", "")
            wkBelTable = Replace(wkS, "Believer.", "")
            ConStr = ConStr & " ORDER BY " & Replace(wkBelTable, "OldPrint.", "")
        End If

    End Sub

    ''' <summary>
    ''' Builds the list and query for current members in Genzai. It exports the names, the birth
    ''' date split into era, era year, year, month and day, the zodiac sign and the age, plus
    ''' user-named fields from IniNow_InitialValues. The household name comes from Setainushi under
    ''' the CultType name. ReferenceText filters the rows and SortSaveGenzai orders them.
    ''' </summary>
    Private Sub GenzaiInit()
        '選択項目の設定【名簿印刷】
        With CheckedListBox1
            .Items.Add("通番", True)
            .Items.Add("氏名", True)
            .Items.Add("氏名カナ", True)
            .Items.Add("家番号", True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名", True)
            .Items.Add("地区コード", True)
            .Items.Add("地区名", True)
            .Items.Add("続柄", True)
            '生年月日 誕生和暦 誕生年 誕生月 誕生日 干支 満年齢
            .Items.Add("生年月日", True)
            .Items.Add("誕生和暦", True)
            .Items.Add("誕生和暦年", True)
            .Items.Add("誕生年", True)
            .Items.Add("誕生月", True)
            .Items.Add("誕生日", True)
            .Items.Add("干支", True)
            .Items.Add("年齢", True)
            .Items.Add("性別", True)
            .Items.Add("郵便番号", True)
            .Items.Add("住所上段", True)
            .Items.Add("住所下段", True)
            .Items.Add("電話番号", True)
            .Items.Add("携帯番号", True)
            'ユーザー設定
            .Items.Add(InitialValues.IniNow_InitialValues("GDankaNo").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku1").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku2").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku3").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku4").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku5").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku6").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku7").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku8").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku9").ToString(), True)
            ' The kana variant adds カナ to the configured SeizenKaimyou name, and its alias in the
            ' SELECT adds the same suffix.
            .Items.Add(InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString() & "カナ", True)
            .Items.Add(InitialValues.IniNow_InitialValues("SeizenKaimyouDate").ToString(), True)
            .Items.Add("役職1", True)
            .Items.Add("役職2", True)
            .Items.Add("役職3", True)
            .Items.Add(InitialValues.IniNow_InitialValues("GBikou1").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GBikou2").ToString(), True)
        End With
        ' Genzai.* comes first so the raw columns are available too. In the full name, the family
        ' and given names are joined with a full-width space, and the kana names with a half-width
        ' space.
        ConStr = "SELECT " & _
        "Genzai.* " & _
        ",ID as 通番" & _
        ",FamilyName & '　' & Name as 氏名" & _
        ",FamilyNameKana & ' ' & NameKana as 氏名カナ" & _
        ",HouseNo as 家番号" & _
        ",Trim(Setainushi) as " & InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名" & _
        ",SectionCD as 地区コード" & _
        ",Trim(SectionName) as 地区名" & _
        ",Trim(Zokugara) as 続柄" & _
        ",BirthDay as 生年月日" & _
        ",Trim(Wareki) as 誕生和暦" & _
        ",JapanYear as 誕生和暦年" & _
        ",BirthNen as 誕生年" & _
        ",BirthTuki as 誕生月" & _
        ",BirthHi as 誕生日" & _
        ",Trim(Eto) as 干支" & _
        ",Nenrei as 年齢" & _
        ",Trim(Seibetsu) as 性別" & _
        ",Trim(PostalCode) as 郵便番号" & _
        ",Trim(Address1) as 住所上段" & _
        ",Trim(Address2) as 住所下段" & _
        ",Trim(Telephone) as 電話番号" & _
        ",Trim(PTelephone) as 携帯番号" & _
        ",DankaNo as " & InitialValues.IniNow_InitialValues("GDankaNo").ToString() & _
        ",Koumoku1 as " & InitialValues.IniNow_InitialValues("GKoumoku1").ToString() & _
        ",Koumoku2 as " & InitialValues.IniNow_InitialValues("GKoumoku2").ToString() & _
        ",Koumoku3 as " & InitialValues.IniNow_InitialValues("GKoumoku3").ToString() & _
        ",Koumoku4 as " & InitialValues.IniNow_InitialValues("GKoumoku4").ToString() & _
        ",Koumoku5 as " & InitialValues.IniNow_InitialValues("GKoumoku5").ToString() & _
        ",Koumoku6 as " & InitialValues.IniNow_InitialValues("GKoumoku6").ToString() & _
        ",Koumoku7 as " & InitialValues.IniNow_InitialValues("GKoumoku7").ToString() & _
        ",Koumoku8 as " & InitialValues.IniNow_InitialValues("GKoumoku8").ToString() & _
        ",Koumoku9 as " & InitialValues.IniNow_InitialValues("GKoumoku9").ToString() & _
        ",Trim(SeizenKaimyou) as " & InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString() & _
        ",Trim(SeizenKaimyouKana) as " & InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString() & _
        "カナ" & _
        ",Trim(Yakushoku1) as 役職1" & _
        ",Trim(Yakushoku2) as 役職2" & _
        ",Trim(Yakushoku3) as 役職3" & _
        ",Trim(Bikou1) as " & InitialValues.IniNow_InitialValues("GBikou1").ToString() & _
        ",Trim(Bikou2) as " & InitialValues.IniNow_InitialValues("GBikou2").ToString() & _
        ",SeizenKaimyouDate as " & InitialValues.IniNow_InitialValues("SeizenKaimyouDate").ToString() & _
        " FROM Genzai"
        '出力条件
        If ReferenceText <> vbNullString Then ConStr = ConStr & " WHERE " & ReferenceText
        'ソート項目の設定()
        If SortSaveGenzai <> vbNullString Then ConStr = ConStr & " ORDER BY " & SortSaveGenzai
    End Sub
    ''' <summary>
    ''' Lists the same labels as BelieverInit and builds the same column set, but reads from Atena
    ''' instead of Believer. ReferenceText is not added as a WHERE clause here; only the SortSaveBel
    ''' order, which BelieverInit also uses, is applied.
    ''' </summary>
    Private Sub AtenaInit()
        '選択項目の設定
        With CheckedListBox1
            .Items.Add("家番号", True)
            .Items.Add("氏名", True)
            .Items.Add("氏名カナ", True)
            .Items.Add("性別", True)
            .Items.Add("郵送物送付先", True)
            .Items.Add("郵便番号1", True)
            .Items.Add("住所上段1", True)
            .Items.Add("住所下段1", True)
            .Items.Add("電話番号1", True)
            .Items.Add("FAX1", True)
            .Items.Add("携帯番号", True)
            .Items.Add("郵便番号2", True)
            .Items.Add("住所上段2", True)
            .Items.Add("住所下段2", True)
            .Items.Add("電話番号2", True)
            .Items.Add("FAX2", True)
            .Items.Add("種別", True)
            .Items.Add("コード", True)
            'ユーザー設定
            .Items.Add(InitialValues.IniBeliever_InitialValues("BelChiku").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("BelSuu1").ToString(), True)
            .Items.Add("誕生日", True)
            'ユーザー設定
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou10").ToString(), True)
            .Items.Add("寺種別", True)
            .Items.Add("メールアドレス", True)
            .Items.Add("地図URL", True)
            .Items.Add("案内不要", True)
            'ユーザー設定
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku1").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku2").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku3").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku4").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku5").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku6").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku7").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku8").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku9").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku10").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku11").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku12").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku13").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku14").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Koumoku15").ToString(), True)
            .Items.Add("墓地コード", True)
            'ユーザー設定
            .Items.Add(InitialValues.IniBeliever_InitialValues("BelBochi").ToString(), True)
            .Items.Add("許可番号", True)
            .Items.Add("区", True)
            .Items.Add("列", True)
            .Items.Add("番号", True)
            .Items.Add("聖地", True)
            .Items.Add("間口", True)
            .Items.Add("申込日", True)
            .Items.Add("発行日", True)
            'ユーザー設定
            .Items.Add(InitialValues.IniBeliever_InitialValues("BelBochikanri").ToString(), True)
            .Items.Add("護持会費", True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("BKingaku1").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("BKingaku2").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("BKingaku3").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("BKingaku4").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("BKingaku5").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("AcreBikou1").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("AcreBikou2").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("AcreBikou3").ToString(), True)
            .Items.Add("自動引落銀行番号", True)
            .Items.Add("自動引落銀行名", True)
            .Items.Add("自動引落銀行名カナ", True)
            .Items.Add("自動引落支店番号", True)
            .Items.Add("自動引落支店名", True)
            .Items.Add("自動引落支店名カナ", True)
            .Items.Add("自動引落預金種別", True)
            .Items.Add("自動引落口座番号", True)
            .Items.Add("自動引落名義人", True)
            .Items.Add("自動引落金額", True)
            .Items.Add("引落処理をする", True)
            .Items.Add("連名1", True)
            .Items.Add("連名2", True)
            .Items.Add("連名3", True)
            .Items.Add("役職1", True)
            .Items.Add("役職2", True)
            .Items.Add("役職3", True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou1").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou2").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou3").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou4").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou5").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou6").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou7").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou8").ToString(), True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("Bikou9").ToString(), True)
            ' This uses the same AppTanagyo test as the SELECT below, so 初盆計算月 and 要望日 appear as a
            ' pair or not at all.
            If AppTanagyo = True Then
                .Items.Add("初盆計算月", True)
                .Items.Add("要望日", True)
            End If
        End With

        ' Apart from Atena.* and the FROM clause, this SELECT matches BelieverInit's text. Keeping
        ' the two exports alike means making a column change in both places.
        ConStr = "SELECT " & _
        "Atena.* " & _
        ",HouseNo AS 家番号" & _
        ",(FamilyName & '　' & Name) AS 氏名" & _
        ",(FamilyNameKana & ' ' & NameKana) AS 氏名カナ" & _
        ",Trim(Sex) AS 性別" & _
        ",PostalCode AS 郵便番号1" & _
        ",Address1 AS 住所上段1" & _
        ",Address2 AS 住所下段1" & _
        ",Telephone AS 電話番号1" & _
        ",Fax AS FAX1" & _
        ",PTelephone AS 携帯番号" & _
        ",Assortment AS 種別" & _
        ",SectionCD AS コード" & _
        ",Trim(SectionName) AS " & InitialValues.IniBeliever_InitialValues("BelChiku").ToString() & _
        ",BirthDay AS 誕生日" & _
        ",AcreCD AS 墓地コード" & _
        ",Trim(AcreName) AS " & InitialValues.IniBeliever_InitialValues("BelBochi").ToString() & _
        ",AcreFee AS " & InitialValues.IniBeliever_InitialValues("BelBochikanri").ToString()
        ConStr = ConStr & _
        ",TeraFee AS 護持会費" & _
        ",Trim(Yagou) AS " & InitialValues.IniBeliever_InitialValues("Bikou10").ToString() & _
        ",Trim(Memo1) AS " & InitialValues.IniBeliever_InitialValues("Bikou4").ToString() & _
        ",Trim(Memo2) AS " & InitialValues.IniBeliever_InitialValues("Bikou5").ToString() & _
        ",Trim(Memo3) AS " & InitialValues.IniBeliever_InitialValues("Bikou6").ToString() & _
        ",Trim(Bikou1) AS " & InitialValues.IniBeliever_InitialValues("Bikou1").ToString() & _
        ",Trim(Bikou2) AS " & InitialValues.IniBeliever_InitialValues("Bikou2").ToString() & _
        ",Trim(Bikou3) AS " & InitialValues.IniBeliever_InitialValues("Bikou3").ToString()
        ConStr = ConStr & _
        ",Trim(Yakushoku1) AS 役職1" & _
        ",Trim(Yakushoku2) AS 役職2" & _
        ",Trim(Yakushoku3) AS 役職3" & _
        ",Koumoku1 AS " & InitialValues.IniBeliever_InitialValues("Koumoku1").ToString() & _
        ",Koumoku2 AS " & InitialValues.IniBeliever_InitialValues("Koumoku2").ToString() & _
        ",Koumoku3 AS " & InitialValues.IniBeliever_InitialValues("Koumoku3").ToString() & _
        ",Koumoku4 AS " & InitialValues.IniBeliever_InitialValues("Koumoku4").ToString() & _
        ",Koumoku5 AS " & InitialValues.IniBeliever_InitialValues("Koumoku5").ToString() & _
        ",Koumoku6 AS " & InitialValues.IniBeliever_InitialValues("Koumoku6").ToString() & _
        ",PostFG AS 案内不要" & _
        ",Jyunban1 AS " & InitialValues.IniBeliever_InitialValues("BelSuu1").ToString() & _
        ",Trim(Renmei1) AS 連名1" & _
        ",Trim(Renmei2) AS 連名2" & _
        ",Trim(Renmei3) AS 連名3" & _
        ",Trim(Renmei4) AS " & InitialValues.IniBeliever_InitialValues("Bikou9").ToString()
        ConStr = ConStr & _
        ",Trim(AcreLine) AS 列" & _
        ",Trim(AcreNo) AS 番号" & _
        ",Trim(TeraShubetu) AS 寺種別" & _
        ",Koumoku7 AS " & InitialValues.IniBeliever_InitialValues("Koumoku7").ToString() & _
        ",Koumoku8 AS " & InitialValues.IniBeliever_InitialValues("Koumoku8").ToString() & _
        ",Koumoku9 AS " & InitialValues.IniBeliever_InitialValues("Koumoku9").ToString() & _
        ",Koumoku10 AS " & InitialValues.IniBeliever_InitialValues("Koumoku10").ToString() & _
        ",Koumoku11 AS " & InitialValues.IniBeliever_InitialValues("Koumoku11").ToString() & _
        ",Trim(MailAddress) AS メールアドレス" & _
        ",Trim(MapUrl) AS 地図URL" & _
        ",Kingaku1 AS " & InitialValues.IniBeliever_InitialValues("BKingaku1").ToString() & _
        ",Kingaku2 AS " & InitialValues.IniBeliever_InitialValues("BKingaku2").ToString()
        ConStr = ConStr & _
        ",Trim(CompanyPostalCode) AS 郵便番号2" & _
        ",CompanyAddress1 AS 住所上段2" & _
        ",CompanyAddress2 AS 住所下段2" & _
        ",Trim(CompanyTelephone) AS 電話番号2" & _
        ",Trim(CompanyFax) AS FAX2" & _
        ",AtenaKB AS 郵送物送付先" & _
        ",Trim(LicenseNo) AS 許可番号" & _
        ",Trim(Plat) AS 区" & _
        ",Trim(SacredGround) AS 聖地" & _
        ",iif(Len(Trim(Frontage1))=0 OR Frontage1 Is Null,'',Trim(Frontage1) & 'X' & Trim(Frontage2)) as 間口" & _
        ",ApplicationDate AS 申込日" & _
        ",IssueDate AS 発行日" & _
        ",AcreFee2 AS " & InitialValues.IniBeliever_InitialValues("BKingaku3").ToString() & _
        ",AcreFee3 AS " & InitialValues.IniBeliever_InitialValues("BKingaku4").ToString() & _
        ",AcreFee4 AS " & InitialValues.IniBeliever_InitialValues("BKingaku5").ToString() & _
        ",Trim(AcreBikou1) AS " & InitialValues.IniBeliever_InitialValues("AcreBikou1").ToString() & _
        ",Trim(AcreBikou2) AS " & InitialValues.IniBeliever_InitialValues("AcreBikou2").ToString() & _
        ",Trim(AcreBikou3) AS " & InitialValues.IniBeliever_InitialValues("AcreBikou3").ToString()
        ConStr = ConStr & _
        ",Trim(BankName) AS 自動引落銀行名" & _
        ",Trim(BranchName) AS 自動引落支店名" & _
        ",Trim(AccountType) AS 自動引落預金種別" & _
        ",Trim(AccountNo) AS 自動引落口座番号" & _
        ",Trim(AccountName) AS 自動引落名義人" & _
        ",AmountCharge AS 自動引落金額" & _
        ",ProcessingFg AS 引落処理をする" & _
        ",BankNo AS 自動引落銀行番号" & _
        ",BranchNo AS 自動引落支店番号" & _
        ",Trim(BankNameKana) AS 自動引落銀行名カナ" & _
        ",Trim(BranchNameKana) AS 自動引落支店名カナ" & _
        ",Trim(Bikou4) AS " & InitialValues.IniBeliever_InitialValues("Bikou7").ToString() & _
        ",Trim(Bikou5) AS " & InitialValues.IniBeliever_InitialValues("Bikou8").ToString()
        ConStr = ConStr & _
        ",Koumoku12 AS " & InitialValues.IniBeliever_InitialValues("Koumoku12").ToString() & _
        ",Koumoku13 AS " & InitialValues.IniBeliever_InitialValues("Koumoku13").ToString() & _
        ",Koumoku14 AS " & InitialValues.IniBeliever_InitialValues("Koumoku14").ToString() & _
        ",Koumoku15 AS " & InitialValues.IniBeliever_InitialValues("Koumoku15").ToString() & _
        ""
        If AppTanagyo = True Then
            ConStr = ConStr & _
            ",HCalculationM AS 初盆計算月" & _
            ",Trim(RequestDate) AS 要望日"
        End If
        ' Because the ORDER BY uses SortSaveBel, a sort saved for the Believer list also orders
        ' this list.
        ConStr = ConStr & _
        " FROM Atena"
        'ソート項目の設定
        If SortSaveBel <> vbNullString Then ConStr = ConStr & " ORDER BY " & SortSaveBel
    End Sub
    ''' <summary>
    ''' Builds the list and query for the monthly-visit source named 月参り基礎情報CSV. MonthFalse1 to
    ''' MonthFalse12 are exported as the columns 1月 to 12月, one per month. The two note columns take
    ''' their names from GakkiBikou1 and GakkiBikou2 in IniNow_InitialValues. The rows are filtered
    ''' by ReferenceText and ordered by SortSaveGakki.
    ''' </summary>
    Private Sub GakkiInit()
        '選択項目の設定
        With CheckedListBox1
            .Items.Add("通番", True)
            .Items.Add("家番号", True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名", True)
            .Items.Add("担当者", True)
            ' 指定月区分 comes from MonthOrder and 月参り区分 from Kubun. They are exported as stored codes,
            ' not as readable text.
            .Items.Add("指定月区分", True)
            .Items.Add("1月", True)
            .Items.Add("2月", True)
            .Items.Add("3月", True)
            .Items.Add("4月", True)
            .Items.Add("5月", True)
            .Items.Add("6月", True)
            .Items.Add("7月", True)
            .Items.Add("8月", True)
            .Items.Add("9月", True)
            .Items.Add("10月", True)
            .Items.Add("11月", True)
            .Items.Add("12月", True)
            ' Day, week, weekday, time kind, hour and minute come from DayNo, WeekNo, WeekDayNo,
            ' TimeKB, HourNo and MinuteNo, as numbers or codes without conversion.
            .Items.Add("月参り区分", True)
            .Items.Add("指定日", True)
            .Items.Add("指定週", True)
            .Items.Add("指定曜日", True)
            .Items.Add("時間", True)
            .Items.Add("時", True)
            .Items.Add("分", True)
            .Items.Add(InitialValues.IniNow_InitialValues("GakkiBikou1").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GakkiBikou2").ToString(), True)
            .Items.Add("メモ", True)

        End With
        ' Memo1 is exported as メモ and Bikou1 and Bikou2 under the user names, so the free-text
        ' columns are separate from the fixed schedule columns.
        ConStr = "SELECT " & _
            "月参り基礎情報CSV.* " & _
            ",ID AS 通番" & _
            ",HouseNo AS 家番号" & _
            ",Setainushi AS " & InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名" & _
            ",Tantou AS 担当者" & _
            ",MonthOrder AS 指定月区分" & _
            ",MonthFalse1 AS 1月" & _
            ",MonthFalse2 AS 2月" & _
            ",MonthFalse3 AS 3月" & _
            ",MonthFalse4 AS 4月" & _
            ",MonthFalse5 AS 5月" & _
            ",MonthFalse6 AS 6月" & _
            ",MonthFalse7 AS 7月" & _
            ",MonthFalse8 AS 8月" & _
            ",MonthFalse9 AS 9月" & _
            ",MonthFalse10 AS 10月" & _
            ",MonthFalse11 AS 11月" & _
            ",MonthFalse12 AS 12月" & _
            ",Kubun AS 月参り区分" & _
            ",DayNo AS 指定日" & _
            ",WeekNo AS 指定週" & _
            ",WeekDayNo AS 指定曜日" & _
            ",TimeKB AS 時間" & _
            ",HourNo AS 時" & _
            ",MinuteNo AS 分" & _
            ",Memo1 AS メモ" & _
            ",Bikou1 AS " & InitialValues.IniNow_InitialValues("GakkiBikou1").ToString() & _
            ",Bikou2 AS " & InitialValues.IniNow_InitialValues("GakkiBikou2").ToString() & _
            " FROM 月参り基礎情報CSV"
        '出力条件
        If ReferenceText <> vbNullString Then ConStr = ConStr & " WHERE " & ReferenceText
        'ソート項目の設定()
        If SortSaveGakki <> vbNullString Then ConStr = ConStr & " ORDER BY " & SortSaveGakki
    End Sub
    ''' <summary>
    ''' Builds the list and query for GenzaiPrint. It has the same member data as GenzaiInit plus
    ''' the 九星, 九曜1, 九曜2 and 七星 columns, and it uses 和暦年 and 和暦 as the era labels. Sorting uses
    ''' SortSaveHoshi, which is separate from SortSaveGenzai.
    ''' </summary>
    Private Sub HoshiInit()
        '選択項目の設定【名簿印刷】
        With CheckedListBox1
            .Items.Add("通番", True)
            .Items.Add("氏名", True)
            .Items.Add("氏名カナ", True)
            .Items.Add("家番号", True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名", True)
            .Items.Add("生年月日", True)
            .Items.Add("和暦年", True)
            .Items.Add("和暦", True)
            .Items.Add("誕生年", True)
            .Items.Add("誕生月", True)
            .Items.Add("誕生日", True)
            .Items.Add("干支", True)
            ' The four extra columns come from KyuuSei, Kuyou1, Kuyou2 and ShichiSei in
            ' GenzaiPrint, trimmed.
            .Items.Add("九星", True)
            .Items.Add("九曜1", True)
            .Items.Add("九曜2", True)
            .Items.Add("七星", True)
            .Items.Add("年齢", True)
            .Items.Add("郵便番号", True)
            .Items.Add("住所上段", True)
            .Items.Add("住所下段", True)
            .Items.Add("電話番号", True)
            .Items.Add("携帯番号", True)
            .Items.Add("性別", True)
            .Items.Add("続柄", True)
            .Items.Add("地区コード", True)
            .Items.Add("地区名", True)
            'ユーザー設定
            .Items.Add(InitialValues.IniNow_InitialValues("GDankaNo").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku1").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku2").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku3").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku4").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku5").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku6").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku7").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku8").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GKoumoku9").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString() & "カナ", True)
            .Items.Add(InitialValues.IniNow_InitialValues("SeizenKaimyouDate").ToString(), True)
            .Items.Add("役職1", True)
            .Items.Add("役職2", True)
            .Items.Add("役職3", True)

            .Items.Add(InitialValues.IniNow_InitialValues("GBikou1").ToString(), True)
            .Items.Add(InitialValues.IniNow_InitialValues("GBikou2").ToString(), True)
        End With
        ' Most of these values are exported without Trim, unlike GenzaiInit; only Zokugara,
        ' Wareki, Eto and the four extra columns are trimmed.
        ConStr = "SELECT " & _
           "GenzaiPrint.* " & _
           ",ID AS 通番" & _
           ",(FamilyName & '　' & Name) AS 氏名" & _
           ",(FamilyNamekana & ' ' & Namekana) AS 氏名カナ" & _
           ",HouseNo AS 家番号" & _
           ",Setainushi AS " & InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名" & _
           ",SectionCD AS 地区コード" & _
           ",SectionName AS 地区名" & _
           ",Trim(Zokugara) AS 続柄" & _
           ",BirthDay AS 生年月日" & _
           ",Nenrei AS 年齢" & _
           ",Seibetsu AS 性別" & _
           ",SeizenKaimyou AS " & InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString() & _
           ",SeizenKaimyouKana AS " & InitialValues.IniNow_InitialValues("SeizenKaimyou").ToString() & "カナ" & _
           ",Koumoku1 AS " & InitialValues.IniNow_InitialValues("GKoumoku1").ToString() & _
           ",Koumoku2 AS " & InitialValues.IniNow_InitialValues("GKoumoku2").ToString() & _
           ",Koumoku3 AS " & InitialValues.IniNow_InitialValues("GKoumoku3").ToString() & _
           ",Koumoku4 AS " & InitialValues.IniNow_InitialValues("GKoumoku4").ToString() & _
           ",Koumoku5 AS " & InitialValues.IniNow_InitialValues("GKoumoku5").ToString() & _
           ",Koumoku6 AS " & InitialValues.IniNow_InitialValues("GKoumoku6").ToString() & _
           ",Koumoku7 AS " & InitialValues.IniNow_InitialValues("GKoumoku7").ToString() & _
           ",Koumoku8 AS " & InitialValues.IniNow_InitialValues("GKoumoku8").ToString() & _
           ",Koumoku9 AS " & InitialValues.IniNow_InitialValues("GKoumoku9").ToString() & _
           ",Bikou1 AS " & InitialValues.IniNow_InitialValues("GBikou1").ToString() & _
           ",Bikou2 AS " & InitialValues.IniNow_InitialValues("GBikou2").ToString() & _
           ",PostalCode AS 郵便番号" & _
           ",Address1 AS 住所上段" & _
           ",Address2 AS 住所下段" & _
           ",Telephone AS 電話番号" & _
           ",PTelephone AS 携帯番号" & _
           ",Yakushoku1 AS 役職1" & _
           ",Yakushoku2 AS 役職2" & _
           ",Yakushoku3 AS 役職3" & _
           ",DankaNo AS " & InitialValues.IniNow_InitialValues("GDankaNo").ToString() & _
           ",BirthNen AS 誕生年" & _
           ",BirthTuki AS 誕生月" & _
           ",BirthHi AS 誕生日" & _
           ",JapanYear AS 和暦年" & _
           ",Trim(Wareki) AS 和暦" & _
           ",Trim(Eto) AS 干支" & _
           ",Trim(KyuuSei) AS 九星" & _
           ",Trim(Kuyou1) AS 九曜1" & _
           ",Trim(Kuyou2) AS 九曜2" & _
           ",Trim(ShichiSei) AS 七星" & _
           ",SeizenKaimyouDate AS " & InitialValues.IniNow_InitialValues("SeizenKaimyouDate").ToString() & _
            " FROM GenzaiPrint"
        '出力条件
        If ReferenceText <> vbNullString Then ConStr = ConStr & " WHERE " & ReferenceText
        'ソート項目の設定()
        If SortSaveHoshi <> vbNullString Then ConStr = ConStr & " ORDER BY " & SortSaveHoshi
    End Sub
    ''' <summary>
    ''' Builds the same labels and anniversary columns as OldInit, but reads Old alone, without the
    ''' Believer join. There is therefore no household kana name, address, type or Believer user
    ''' field. Column names need no prefix because only Old is in FROM, and the Old. prefix on the
    ''' anniversary columns is valid for the same reason.
    ''' </summary>
    Private Sub OldCheckInit()
        Dim wkNenkihanni As String = ""
        '選択項目の設定
        With CheckedListBox1
            .Items.Add("通番", True)
            .Items.Add(InitialValues.IniOld_InitialValues("CultName").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("CultName").ToString() & "カナ", True)
            .Items.Add(InitialValues.IniOld_InitialValues("MeinichiName").ToString(), True)
            .Items.Add("和暦", True)
            .Items.Add("西暦", True)
            .Items.Add("月", True)
            .Items.Add("日", True)
            .Items.Add("命日未確定", True)
            .Items.Add(InitialValues.IniOld_InitialValues("BuddhistNameReceiptDate").ToString(), True)
            .Items.Add("家番号", True)
            ' Only the household name is listed here. The kana version that OldInit adds would
            ' need Believer, and this query does not join it.
            .Items.Add(InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名", True)
            .Items.Add(InitialValues.IniOld_InitialValues("ChiefMourner").ToString(), True)
            .Items.Add("続柄", True)
            .Items.Add("俗名", True)
            .Items.Add("俗名カナ", True)
            .Items.Add("性別", True)
            .Items.Add(InitialValues.IniOld_InitialValues("KyounenName").ToString(), True)
            .Items.Add("地区コード", True)
            .Items.Add("地区名", True)
            .Items.Add("旧地区名", True)
            .Items.Add("寺種別", True)
            .Items.Add("墓地コード", True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoBochi").ToString(), True)
            .Items.Add("区", True)
            .Items.Add("列", True)
            .Items.Add("番号", True)
            '案内から含まれます。
            .Items.Add("年忌等の案内をしない", True)
            .Items.Add("年忌名", True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoEidai").ToString & "番号", True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoEidai").ToString, True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoNoukotu").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("NoukotuDate").ToString(), True)
            .Items.Add("備考1", True)
            .Items.Add("備考2", True)
            .Items.Add("備考3", True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoMoji1").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoMoji2").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoMoji3").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoSuu1").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoSuu2").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoSuu3").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoKubun1").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoKubun2").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoKubun3").ToString(), True)
            .Items.Add(InitialValues.IniOld_InitialValues("KakoKubun4").ToString(), True)
            .Items.Add("誕生日付", True)
            .Items.Add("誕生和暦", True)
            .Items.Add("誕生和暦年", True)
            .Items.Add("誕生年", True)
            .Items.Add("誕生月", True)
            .Items.Add("誕生日", True)
            .Items.Add("葬儀日付", True)
            .Items.Add("葬儀場所", True)
            .Items.Add("葬儀寺名", True)
            .Items.Add("葬儀導師", True)
            .Items.Add("葬儀記録", True)
            .Items.Add("葬儀メモ", True)
            ' This is the same index-to-column table as in OldInit, and it is likewise skipped for
            ' software ID K.
            If AppSoftID <> "K" Then
                If UseNenki(0) Then
                    .Items.Add(NenkiMark(0), True)
                    wkNenkihanni = ",Old.Nenki1 AS " & NenkiMark(0)
                End If
                If UseNenki(1) Then
                    .Items.Add(NenkiMark(1), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki3 AS " & NenkiMark(1)
                End If
                If UseNenki(2) Then
                    .Items.Add(NenkiMark(2), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki7 AS " & NenkiMark(2)
                End If

                If UseNenki(3) Then
                    .Items.Add(NenkiMark(3), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki13 AS " & NenkiMark(3)
                End If

                If UseNenki(4) Then
                    .Items.Add(NenkiMark(4), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki17 AS " & NenkiMark(4)
                End If

                If UseNenki(5) Then
                    .Items.Add(NenkiMark(5), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki21 AS " & NenkiMark(5)
                End If

                If UseNenki(6) Then
                    .Items.Add(NenkiMark(6), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki23 AS " & NenkiMark(6)
                End If

                If UseNenki(7) Then
                    .Items.Add(NenkiMark(7), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki25 AS " & NenkiMark(7)
                End If

                If UseNenki(8) Then
                    .Items.Add(NenkiMark(8), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki27 AS " & NenkiMark(8)
                End If

                If UseNenki(9) Then
                    .Items.Add(NenkiMark(9), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki31 AS " & NenkiMark(9)
                End If

                If UseNenki(10) Then
                    .Items.Add(NenkiMark(10), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki33 AS " & NenkiMark(10)
                End If

                If UseNenki(11) Then
                    .Items.Add(NenkiMark(11), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki37 AS " & NenkiMark(11)
                End If

                If UseNenki(12) Then
                    .Items.Add(NenkiMark(12), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki40 AS " & NenkiMark(12)
                End If

                If UseNenki(13) Then
                    .Items.Add(NenkiMark(13), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki43 AS " & NenkiMark(13)
                End If
                If UseNenki(14) Then
                    .Items.Add(NenkiMark(14), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki47 AS " & NenkiMark(14)
                End If

                If UseNenki(15) Then
                    .Items.Add(NenkiMark(15), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki49 AS " & NenkiMark(15)
                End If

                If UseNenki(16) Then
                    .Items.Add(NenkiMark(16), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki50 AS " & NenkiMark(16)
                End If
                If UseNenki(17) Then
                    .Items.Add(NenkiMark(17), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki55 AS " & NenkiMark(17)
                End If
                If UseNenki(18) Then
                    .Items.Add(NenkiMark(18), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki60 AS " & NenkiMark(18)
                End If
                If UseNenki(19) Then
                    .Items.Add(NenkiMark(19), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki61 AS " & NenkiMark(19)
                End If

                If UseNenki(20) Then
                    .Items.Add(NenkiMark(20), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki66 AS " & NenkiMark(20)
                End If
                If UseNenki(21) Then
                    .Items.Add(NenkiMark(21), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki70 AS " & NenkiMark(21)
                End If

                If UseNenki(22) Then
                    .Items.Add(NenkiMark(22), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki75 AS " & NenkiMark(22)
                End If
                If UseNenki(23) Then
                    .Items.Add(NenkiMark(23), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki80 AS " & NenkiMark(23)
                End If
                If UseNenki(24) Then
                    .Items.Add(NenkiMark(24), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki90 AS " & NenkiMark(24)
                End If
                If UseNenki(25) Then
                    .Items.Add(NenkiMark(25), True)
                    wkNenkihanni = wkNenkihanni & ",Old.Nenki100 AS " & NenkiMark(25)
                End If
            End If
        End With


        ' Old.* comes first, then the aliased columns. Many values here, such as AcreName, Memo1
        ' and Sex, are not trimmed, unlike in OldInit.
        ConStr = "SELECT Old.*" & _
        ",ID AS 通番" & _
        ",BuddhistName AS " & InitialValues.IniOld_InitialValues("CultName").ToString() & _
        ",BuddhistNameKana AS " & InitialValues.IniOld_InitialValues("CultName").ToString() & "カナ" & _
        ",DeathDate AS " & InitialValues.IniOld_InitialValues("MeinichiName").ToString() & _
        ",JapanYear AS 和暦" & _
        ",UndefinedDeathDateFg AS 命日未確定" & _
        ",BuddhistNameReceiptDate AS " & InitialValues.IniOld_InitialValues("BuddhistNameReceiptDate").ToString() & _
        ",HouseNo AS 家番号" & _
        ",FamilyName AS " & InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名" & _
        ",DonorName AS " & InitialValues.IniOld_InitialValues("ChiefMourner").ToString() & _
        ",Zokugara AS 続柄" & _
        ",BelieverName AS 俗名" & _
        ",BelieverNameKana AS 俗名カナ" & _
        ",Sex AS 性別" & _
        ",DeathAge AS " & InitialValues.IniOld_InitialValues("KyounenName").ToString() & _
        ",SectionCD AS 地区コード" & _
        ",SectionName AS 地区名" & _
        ",SectionNameOld AS 旧地区名" & _
        ",Memo1 AS 備考1" & _
        ",Memo2 AS 備考2" & _
        ",TYMemo AS 年忌名" & _
        ",Ever AS " & InitialValues.IniOld_InitialValues("KakoEidai").ToString() & _
        ",CharnelSpace AS " & InitialValues.IniOld_InitialValues("KakoNoukotu").ToString() & _
        ",CharnelDate AS " & InitialValues.IniOld_InitialValues("NoukotuDate").ToString() & _
        ",AcreCD AS 墓地コード" & _
        ",AcreName AS " & InitialValues.IniOld_InitialValues("KakoBochi").ToString() & _
        ",Trim(Plat) AS 区" & _
        ",Trim(AcreLine) AS 列" & _
        ",Trim(AcreNo) AS 番号" & _
        ",Birthday AS 誕生日付" & _
        ",Seireki AS 西暦" & _
        ",Memo3 AS 備考3" & _
        ",PostFG AS 年忌等の案内をしない" & _
        ",Tuki AS 月" & _
        ",Hi AS 日" & _
        ",Trim(TeraShubetu) AS 寺種別" & _
        ",Trim(Moji1) AS " & InitialValues.IniOld_InitialValues("KakoMoji1").ToString() & _
        ",Trim(Moji2) AS " & InitialValues.IniOld_InitialValues("KakoMoji2").ToString() & _
        ",Trim(Moji3) AS " & InitialValues.IniOld_InitialValues("KakoMoji3").ToString() & _
        ",Suu1 AS " & InitialValues.IniOld_InitialValues("KakoSuu1").ToString() & _
        ",Suu2 AS " & InitialValues.IniOld_InitialValues("KakoSuu2").ToString() & _
        ",Suu3 AS " & InitialValues.IniOld_InitialValues("KakoSuu3").ToString() & _
        ",Kubun1 AS " & InitialValues.IniOld_InitialValues("KakoKubun1").ToString() & _
        ",Kubun2 AS " & InitialValues.IniOld_InitialValues("KakoKubun2").ToString() & _
        ",Kubun3 AS " & InitialValues.IniOld_InitialValues("KakoKubun3").ToString() & _
        ",BirthNen AS 誕生年" & _
        ",BirthTuki AS 誕生月" & _
        ",BirthHi AS 誕生日" & _
        ",BirthJapanYear AS 誕生和暦年" & _
        ",Trim(BirthWareki) AS 誕生和暦" & _
        ",SougiDate AS 葬儀日付" & _
        ",Trim(SougiPlace) AS 葬儀場所" & _
        ",Trim(SougiTeraName) AS 葬儀寺名" & _
        ",Trim(SougiDoshi) AS 葬儀導師" & _
        ",Trim(SougiKiroku) AS 葬儀記録" & _
        ",Trim(SougiMemo) AS 葬儀メモ" & _
        ",EverID AS " & InitialValues.IniOld_InitialValues("KakoEidai").ToString() & "番号" & _
        ",Kubun4 AS " & InitialValues.IniOld_InitialValues("KakoKubun4").ToString() & _
        ""

        ' The anniversary columns collected above are added last, before FROM, only for software
        ' IDs other than K.
        If AppSoftID <> "K" Then
            ConStr = ConStr & wkNenkihanni
        End If
        ' The rows are filtered by ReferenceText and ordered by SortSaveOldCheck, which is
        ' separate from SortSaveOld.
        ConStr = ConStr & _
        " FROM Old"

        '出力条件
        If ReferenceText <> vbNullString Then ConStr = ConStr & " WHERE " & ReferenceText

        'ソート項目の設定()
        If SortSaveOldCheck <> vbNullString Then ConStr = ConStr & " ORDER BY " & SortSaveOldCheck
    End Sub

    ''' <summary>
    ''' Builds the list and query for ledger entries in Meisai. The household kana name and the
    ''' district are fetched for each row by two correlated subqueries into Believer, so an entry
    ''' whose house is missing gets Null in those two columns. The order is fixed to entry date,
    ''' display order and ID; no saved sort is used.
    ''' </summary>
    Private Sub KeiriInit()
        With CheckedListBox1
            ' 仕訳日 is the entry date. The three subject levels are listed both as numbers and as
            ' names, followed by the income and expense amounts.
            .Items.Add("通番", True)
            .Items.Add("仕訳日", True)
            .Items.Add("科目ID", True)
            .Items.Add("大科目番号", True)
            .Items.Add("中科目番号", True)
            .Items.Add("小科目番号", True)
            .Items.Add("大科目", True)
            .Items.Add("中科目", True)
            .Items.Add("小科目", True)
            .Items.Add("収入金額", True)
            .Items.Add("支出金額", True)
            .Items.Add("相手先番号", True)
            .Items.Add("相手先名", True)
            ' The kana label is the CultType name plus 名カナ, like the other lists, but its value
            ' comes from the subquery, not from a Meisai column.
            .Items.Add(InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名カナ", True)
            .Items.Add("地区名", True)
            .Items.Add("表示順", True)
            .Items.Add("取扱番号", True)
            .Items.Add("取扱", True)
            .Items.Add("汎用番号", True)
            .Items.Add("整理番号", True)
            .Items.Add("連名1", True)
            .Items.Add("連名2", True)
            .Items.Add("連名3", True)
            .Items.Add("連名4", True)
            .Items.Add("連名5", True)
            .Items.Add("連名6", True)
            .Items.Add("備考1", True)
            .Items.Add("備考2", True)
            .Items.Add("備考3", True)
        End With

        ' The household's kana name and district are read from Believer in the register (the Sara file).
        Dim Household As String = "FROM Believer IN '" & InitialValues.IniMDB_InitialValues("SaraFileName").ToString() & "' WHERE Believer.HouseNo & '' = Meisai.HouseNo)"
        ' Household holds the FROM, the IN clause for the register file, the WHERE test and the
        ' closing parenthesis of each subquery, so it is pasted right after each opening
        ' "(SELECT". Adding '' to Believer.HouseNo turns the house number into text before it is
        ' compared with Meisai.HouseNo.
        ConStr = "SELECT Meisai.*,ID AS 通番,MeisaiDate AS 仕訳日,KamokuID AS 科目ID,DkamokuNo AS 大科目番号,CkamokuNo AS 中科目番号,SkamokuNo AS 小科目番号,DkamokuName AS 大科目,CkamokuName AS 中科目,SkoumokuName AS 小科目,Shuunyuukingaku AS 収入金額,Shishutukingaku AS 支出金額,HouseNo AS 相手先番号,Trim(Setainushi) AS 相手先名,(SELECT Trim(FamilyNameKana & ' ' & NameKana) " & Household & " AS " & InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名カナ,(SELECT Trim(SectionName) " & Household & " AS 地区名,Hyouzijun AS 表示順,KouzaID AS 取扱番号,Trim(Kouza) AS 取扱,HanyouNo AS 汎用番号,SeiriNo AS 整理番号,Trim(Renmei1) AS 連名1,Trim(Renmei2) AS 連名2,Trim(Renmei3) AS 連名3,Trim(Renmei4) AS 連名4,Trim(Renmei5) AS 連名5,Trim(Renmei6) AS 連名6,Trim(Memo1) AS 備考1,Trim(Memo2) AS 備考2,Trim(Memo3) AS 備考3 FROM Meisai"

        '出力条件
        If ReferenceText <> vbNullString Then ConStr = ConStr & " WHERE " & ReferenceText
        ' Putting ID last gives entries with the same date and display order a fixed order between
        ' them.
        ConStr = ConStr & " ORDER BY Meisai.Meisaidate, Meisai.Hyouzijun, Meisai.ID"
    End Sub

    ''' <summary>
    ''' Builds the list and query for ScheduleInputDate. HouseName is exported under the CultType
    ''' name plus 名, and Kaimyou under the CultName name. MainScheduleInit does the same for the
    ''' Schedule table. Both use SortSaveSchedule, so a saved schedule sort applies to either list.
    ''' </summary>
    Private Sub ScheduleInit()
        With CheckedListBox1
            .Items.Add("通番", True)
            .Items.Add("日付", True)
            .Items.Add("開始時間", True)
            .Items.Add("終了時間", True)
            .Items.Add("内容", True)
            .Items.Add("家番号", True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名", True)
            .Items.Add(InitialValues.IniOld_InitialValues("CultName").ToString(), True)
            .Items.Add("場所", True)
            .Items.Add("メモ", True)
        End With

        ' The date and the start and end times are exported as stored, so their format depends on
        ' the column types in the database.
        ConStr = "SELECT ScheduleInputDate.*,ID AS 通番,ScheDate AS 日付,StartTime AS 開始時間,EndTime AS 終了時間,Naiyou AS 内容,HouseNo AS 家番号,HouseName AS " & InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名,Kaimyou AS " & InitialValues.IniOld_InitialValues("CultName").ToString() & ",Basyo AS 場所,Memo1 AS メモ FROM ScheduleInputDate"
        '出力条件
        If ReferenceText <> vbNullString Then ConStr = ConStr & " WHERE " & ReferenceText
        ' Only a non-empty SortSaveSchedule adds an ORDER BY; otherwise the rows come in whatever
        ' order the database returns them.
        If SortSaveSchedule <> vbNullString Then ConStr = ConStr & " ORDER BY " & SortSaveSchedule
    End Sub

    ''' <summary>
    ''' Same labels and columns as ScheduleInit, but the rows come from the Schedule table.
    ''' </summary>
    Private Sub MainScheduleInit()
        With CheckedListBox1
            .Items.Add("通番", True)
            .Items.Add("日付", True)
            .Items.Add("開始時間", True)
            .Items.Add("終了時間", True)
            .Items.Add("内容", True)
            .Items.Add("家番号", True)
            .Items.Add(InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名", True)
            .Items.Add(InitialValues.IniOld_InitialValues("CultName").ToString(), True)
            .Items.Add("場所", True)
            .Items.Add("メモ", True)
        End With

        ConStr = "SELECT Schedule.*,ID AS 通番,ScheDate AS 日付,StartTime AS 開始時間,EndTime AS 終了時間,Naiyou AS 内容,HouseNo AS 家番号,HouseName AS " & InitialValues.IniBeliever_InitialValues("CultType").ToString() & "名,Kaimyou AS " & InitialValues.IniOld_InitialValues("CultName").ToString() & ",Basyo AS 場所,Memo1 AS メモ FROM Schedule"
        '出力条件
        If ReferenceText <> vbNullString Then ConStr = ConStr & " WHERE " & ReferenceText
        If SortSaveSchedule <> vbNullString Then ConStr = ConStr & " ORDER BY " & SortSaveSchedule
    End Sub
    ''' <summary>
    ''' Dispatches on the same form IDs that FormInit used, so each writer works with the ConStr and
    ''' the list that were built for that form. An ID with no case here does nothing.
    ''' </summary>
    Private Sub btnWriteCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteCSV.Click

        Select Case Me.lblFormID.Text.ToString()

            Case "1"
                BelieverWriteCSV()
            Case "2"
                OldWriteCSV()
            Case "3"
                NenkiWriteCSV()
            Case "4"
                GenzaiWriteCSV()
            Case "6"
                AtenaWriteCSV()
            Case "7"
                GakkiWriteCSV()
            Case "8"
                HoshiWriteCSV()
            Case "9"
                OldCheckWriteCSV()
            Case "10"
                KeiriWriteCSV()
            Case "11"
                ScheduleWriteCSV()
            Case "12"
                MainScheduleWriteCSV()
        End Select

    End Sub
    ''' <summary>
    ''' Only form ID 1 has a Google writer; for any other ID the click does nothing. Load hides this
    ''' button on other form IDs, except under software IDs N, K and S.
    ''' </summary>
    Private Sub btnWriteGoogleCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteGoogleCSV.Click
        Select Case Me.lblFormID.Text.ToString()
            Case "1"
                BelieverWriteGoogleCSV()
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Quotes the field in every case by handing it to EncloseDoubleQuotes; it makes no test of the
    ''' content.
    ''' </summary>
    Private Shared Function EncloseDoubleQuotesIfNeed(ByVal field As String) As String

        Return EncloseDoubleQuotes(field)

    End Function
    ''' <summary>
    ''' Doubles each double quote inside the field and then wraps the whole value in quotes. This is
    ''' how a CSV value can hold commas, quotes or line breaks. For example, ab"c becomes "ab""c".
    ''' </summary>
    Private Shared Function EncloseDoubleQuotes(ByVal field As String) As String
        field = field.Replace("""", """""")
        Return """" & field & """"
    End Function
    ''' <summary>
    ''' The address that is opened after a Google export if the user answers Yes.
    ''' </summary>
    Private Shared GmailLoginAddress As String = "https://mail.google.com"

    ''' <summary>
    ''' Writes the Believer rows from ConStr as a contacts CSV. The columns and their order come
    ''' from the header list that clsGoogle.swHearder_Contacts puts into hArray. The labels the user
    ''' ticked are turned into Product entries in gArray, with fixed ids from 1 to 26, and these
    ''' choose which source fields are used. For each row, each header entry's Id selects what to
    ''' write. ConStr must come from BelieverInit, because raw Believer columns such as FamilyName
    ''' and Memo1 are read by name.
    ''' </summary>
    Private Sub BelieverWriteGoogleCSV()
        Dim strCultType As String
        Dim sfdSaveFileDialog As SaveFileDialog
        Dim streamCSV As StreamWriter = Nothing
        Dim gArray As ArrayList
        Dim hArray As ArrayList
        Dim wkAddress1 As String
        ' The prefecture, the municipality and the remaining address text are found in case 40 or
        ' case 49, and later cases in the same row read them.
        Dim strTodouhuken As String
        Dim strSikuchouson As String '市区町村
        Dim wkS2 As String
        ' Collects the non-empty memo lines of the current row. It is cleared at the start of each
        ' row.
        Dim wkProduct As String
        Dim i As Integer
        Dim i2 As Integer

        Try
            strCultType = InitialValues.IniBeliever_InitialValues("CultType").ToString()

            sfdSaveFileDialog = New SaveFileDialog

            '*****************************************************
            '保存先をどこにするのか、どんな名前にするのか
            '*****************************************************
            sfdSaveFileDialog.FileName = "新しいファイル.CSV"
            'フォルダ名
            sfdSaveFileDialog.InitialDirectory = "C:\"

            sfdSaveFileDialog.Filter = "CSVファイル(*.csv)|*.csv"

            'ダイアログタイトルを指定する
            sfdSaveFileDialog.Title = "保存先のファイルを選択してください"

            '前回のディレクトリを復元する
            sfdSaveFileDialog.RestoreDirectory = True

            '上書きの確認とパスの存在確認をする
            sfdSaveFileDialog.OverwritePrompt = True
            ' With OverwritePrompt the user must confirm before an existing file is replaced.
            ' CheckPathExists rejects a folder that does not exist.
            sfdSaveFileDialog.CheckPathExists = True

            'ファイル名を付けて保存ダイアログボックスを表示する
            'OKボタンがクリックされたとき
            If (sfdSaveFileDialog.ShowDialog() = DialogResult.OK) Then

                ' The wait cursor stays on while the export runs. The catch blocks and the normal
                ' end set it back to Default.
                Me.Cursor = Cursors.WaitCursor

                ' The UNICODE encoding is UTF-16 little-endian, and the writer puts its byte-order
                ' mark at the start of the file. False means an existing file is overwritten
                ' rather than appended to.
                streamCSV = New StreamWriter(sfdSaveFileDialog.FileName, False, System.Text.Encoding.GetEncoding("UNICODE"))
                Dim targetConnection As New System.Data.OleDb.OleDbConnection
                Dim dsBeliever As New DataSet
                Dim objAdapter As System.Data.OleDb.OleDbDataAdapter

                Dim dtableBel As DataTable

                ' Connects to the register file named by the SaraFileName setting through the Jet
                ' 4.0 OLE DB provider.
                targetConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("SaraFileName").ToString() & _
                ";Persist Security Info=False"

                ' Fill opens and closes the connection itself, so the code never calls Open. The
                ' rows go into a table named Believer whatever the source of ConStr is.
                objAdapter = New System.Data.OleDb.OleDbDataAdapter(Me.ConStr, targetConnection)

                objAdapter.Fill(dsBeliever, "Believer")

                dtableBel = dsBeliever.Tables("Believer")

                ' gArray receives the source fields the user ticked, and hArray receives the
                ' header columns.
                gArray = New ArrayList
                hArray = New ArrayList
                Try
                    ' After this call, hArray holds the header entries. Each entry's Name is
                    ' written as a header cell, and its Id chooses the value written under that
                    ' header in every row.
                    clsGoogle.swHearder_Contacts(hArray)

                    ' CheckedIndices contains only the ticked items, in list order. The order does
                    ' not matter here, because gArray is only searched later.
                    For i = 0 To CheckedListBox1.CheckedIndices.Count - 1

                        ' Labels are matched by their text. User-named labels such as Bikou4 to
                        ' Bikou6, BelChiku and BelBochi are compared with the current settings. If
                        ' a user name equals a fixed label, only the first case that matches is
                        ' taken.
                        Select Case CheckedListBox1.Items(CheckedListBox1.CheckedIndices(i)).ToString()
                            '+GoogleCSV
                            Case "氏名"
                                ' Later cases test the id, not the field name. Id 1, added when 氏名
                                ' is ticked, controls the full name, given name and family name
                                ' columns.
                                gArray.Add(New Product(1, "FamilyName"))
                            Case "氏名カナ"
                                gArray.Add(New Product(2, "FamilyNameKana"))
                            Case "誕生日"
                                gArray.Add(New Product(3, "BirthDay"))
                            ' Memo1 to Memo3 are reached through the Bikou4 to Bikou6 labels,
                            ' matching the aliases BelieverInit gives them.
                            Case InitialValues.IniBeliever_InitialValues("Bikou4").ToString()
                                gArray.Add(New Product(4, "Memo1"))
                            Case InitialValues.IniBeliever_InitialValues("Bikou5").ToString()

                                gArray.Add(New Product(5, "Memo2"))
                            Case InitialValues.IniBeliever_InitialValues("Bikou6").ToString()

                                gArray.Add(New Product(6, "Memo3"))
                            Case "メールアドレス"
                                gArray.Add(New Product(7, "MailAddress"))
                            Case "電話番号1"
                                gArray.Add(New Product(8, "Telephone"))
                            Case "FAX1"
                                gArray.Add(New Product(9, "Fax"))
                            Case "携帯番号"
                                gArray.Add(New Product(10, "PTelephone"))
                            Case "電話番号2"
                                gArray.Add(New Product(11, "CompanyTelephone"))
                            Case "FAX2"
                                gArray.Add(New Product(12, "CompanyFax"))
                            Case "住所下段1"
                                gArray.Add(New Product(13, "Address2"))
                            Case "住所上段1"
                                gArray.Add(New Product(14, "Address1"))
                            Case "郵便番号1"
                                gArray.Add(New Product(15, "PostalCode"))
                            Case "住所下段2"
                                gArray.Add(New Product(16, "CompanyAddress2"))
                            Case "住所上段2"
                                gArray.Add(New Product(17, "CompanyAddress1"))
                            Case "郵便番号2"
                                gArray.Add(New Product(18, "CompanyPostalCode"))
                            Case "地図URL"
                                gArray.Add(New Product(19, "MapUrl"))
                            Case "家番号"
                                gArray.Add(New Product(20, "HouseNo"))
                            Case "種別"
                                gArray.Add(New Product(21, "Assortment"))

                            ' The district and grave names are reached through the user's BelChiku
                            ' and BelBochi labels, so renaming those settings still finds them.
                            Case InitialValues.IniBeliever_InitialValues("BelChiku").ToString()
                                gArray.Add(New Product(22, "SectionName"))
                            Case InitialValues.IniBeliever_InitialValues("BelBochi").ToString()
                                gArray.Add(New Product(23, "AcreName"))

                            ' 区, 列 and 番号 add ids 24 to 26. Later cases write those values
                            ' together with a fixed label.
                            Case "区"
                                gArray.Add(New Product(24, "Plat"))
                            Case "列"
                                gArray.Add(New Product(25, "AcreLine"))
                            Case "番号"
                                gArray.Add(New Product(26, "AcreNo"))
                        End Select
                    Next
                    ' The header is written in hArray's sorted order, and the row loop walks the
                    ' same sorted list, so header cells and row values line up. Header names are
                    ' written without quotes.
                    hArray.Sort()
                    For i = 0 To hArray.Count - 1

                        streamCSV.Write("" & DirectCast(hArray.Item(i), Product).Name & "")
                        ' No comma is written after the last header cell; vbNewLine then ends the
                        ' header line.
                        If i <> hArray.Count - 1 Then

                            streamCSV.Write(",")

                        End If
                    Next
                    streamCSV.Write(vbNewLine)

                Catch ex As Exception
                    ' If the header fails, the file is closed, the cursor is reset and the error
                    ' is shown.
                    streamCSV.Close()
                    Me.Cursor = Cursors.Default
                    MessageBox.Show(ex.Message, "ヘッダ書き出し", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
                ' i is reset before it is reused as the column index in the row loop; the For loop
                ' below also sets it.
                i = 0

                ' gArray is only searched with IndexOf, which scans the list from the start.
                gArray.Sort()
                Try

                    ' One output line is written per row of the default view. No filter or sort is
                    ' set on the view, so the rows keep the order from ConStr's ORDER BY.
                    For i2 = 0 To dsBeliever.Tables("Believer").DefaultView.Count - 1
                        wkProduct = ""
                        For i = 0 To hArray.Count - 1

                            ' A case that writes only when a field is ticked leaves its column
                            ' empty otherwise. Empty cases such as 3 and 5 are columns this export
                            ' never fills. Membership is tested by IndexOf with a new Product
                            ' holding only the id, so it finds a match only if Product treats
                            ' entries with equal ids as equal.
                            Select Case DirectCast(hArray.Item(i), Product).Id
                                Case 1
                                    ' This column receives the family name and given name run
                                    ' together, without the space that the SELECT puts between
                                    ' them.
                                    If gArray.IndexOf(New Product(1)) <> -1 Then
                                        streamCSV.Write("" & dsBeliever.Tables("Believer").DefaultView(i2)("FamilyName").ToString() & dsBeliever.Tables("Believer").DefaultView(i2)("Name").ToString() & "")
                                    End If
                                ' This case also checks id 1, so the given name alone appears only
                                ' when 氏名 is ticked.
                                Case 2
                                    If gArray.IndexOf(New Product(1)) <> -1 Then
                                        streamCSV.Write("" & dsBeliever.Tables("Believer").DefaultView(i2)("Name").ToString() & "")
                                    End If
                                Case 3
                                ' The family name alone, again only when 氏名 is ticked.
                                Case 4
                                    If gArray.IndexOf(New Product(1)) <> -1 Then
                                        streamCSV.Write("" & dsBeliever.Tables("Believer").DefaultView(i2)("FamilyName").ToString() & "")
                                    End If
                                Case 5
                                ' The given-name kana, written when 氏名カナ is ticked, which adds id
                                ' 2.
                                Case 6
                                    If gArray.IndexOf(New Product(2)) <> -1 Then
                                        streamCSV.Write("" & dsBeliever.Tables("Believer").DefaultView(i2)("NameKana").ToString() & "")
                                    End If
                                Case 7
                                ' The family-name kana, also controlled by id 2.
                                Case 8
                                    If gArray.IndexOf(New Product(2)) <> -1 Then
                                        streamCSV.Write("" & dsBeliever.Tables("Believer").DefaultView(i2)("FamilyNameKana").ToString() & "")
                                    End If
                                ' Ids 9 to 14 fall into empty cases, so those columns stay blank
                                ' in every row.
                                Case 9
                                Case 10
                                Case 11
                                Case 12
                                Case 13
                                Case 14
                                ' Date.Parse reads the stored value using the current culture, and
                                ' ToShortDateString writes it back in that culture's short date
                                ' format. An empty BirthDay leaves the column blank.
                                Case 15
                                    '生年月日
                                    If gArray.IndexOf(New Product(3)) <> -1 Then
                                        If dsBeliever.Tables("Believer").DefaultView(i2)("BirthDay").ToString() <> "" Then
                                            streamCSV.Write("" & Date.Parse(dsBeliever.Tables("Believer").DefaultView(i2)("BirthDay").ToString()).ToShortDateString() & "")
                                        End If
                                    End If
                                Case 16
                                Case 17
                                Case 18
                                Case 19
                                Case 20
                                Case 21
                                Case 22
                                Case 23
                                Case 24
                                Case 25
                                ' Memo1 to Memo3 are joined with line breaks into one value when
                                ' they were ticked through their Bikou4 to Bikou6 labels and are
                                ' not blank after trimming. Example: Memo1 is A, Memo2 is blank
                                ' and Memo3 is C; the value is A, a line break, then C.
                                Case 26
                                    '備考
                                    If gArray.IndexOf(New Product(4)) <> -1 Then
                                        If Trim(dsBeliever.Tables("Believer").DefaultView(i2)("Memo1").ToString()) <> "" Then
                                            If wkProduct <> "" Then wkProduct = wkProduct & vbNewLine
                                            wkProduct = wkProduct & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("Memo1").ToString())
                                        End If
                                    End If
                                    If gArray.IndexOf(New Product(5)) <> -1 Then
                                        If Trim(dsBeliever.Tables("Believer").DefaultView(i2)("Memo2").ToString()) <> "" Then
                                            If wkProduct <> "" Then wkProduct = wkProduct & vbNewLine
                                            wkProduct = wkProduct & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("Memo2").ToString())
                                        End If
                                    End If
                                    If gArray.IndexOf(New Product(6)) <> -1 Then
                                        If Trim(dsBeliever.Tables("Believer").DefaultView(i2)("Memo3").ToString()) <> "" Then
                                            If wkProduct <> "" Then wkProduct = wkProduct & vbNewLine
                                            wkProduct = wkProduct & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("Memo3").ToString())
                                        End If
                                    End If

                                    ' The quotes are needed because the joined value can contain
                                    ' line breaks. Without them, a CSV reader would split the row
                                    ' at each break.
                                    If wkProduct <> "" Then
                                        streamCSV.Write(EncloseDoubleQuotes(wkProduct))
                                    End If
                                ' In the column with Id 27, every row gets the same group text,
                                ' whatever the user ticked.
                                Case 27
                                    '属性
                                    streamCSV.Write("* My Contacts")
                                ' From here, pairs of cases write a type label and then the value,
                                ' each only when its field is ticked: 28 and 29 for mail, 30 and
                                ' 31 home phone, 32 and 33 home fax, 34 and 35 mobile, 36 and 37
                                ' work phone, 38 and 39 work fax.
                                Case 28
                                    If gArray.IndexOf(New Product(7)) <> -1 Then
                                        '属性
                                        streamCSV.Write("Home")
                                    End If
                                Case 29
                                    If gArray.IndexOf(New Product(7)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("MailAddress").ToString()) & "")
                                    End If
                                Case 30
                                    If gArray.IndexOf(New Product(8)) <> -1 Then
                                        streamCSV.Write("Home")
                                    End If
                                Case 31
                                    If gArray.IndexOf(New Product(8)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("Telephone").ToString()) & "")
                                    End If
                                Case 32
                                    If gArray.IndexOf(New Product(9)) <> -1 Then
                                        streamCSV.Write("Home Fax")
                                    End If
                                Case 33
                                    If gArray.IndexOf(New Product(9)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("Fax").ToString()) & "")
                                    End If
                                Case 34
                                    '属性
                                    If gArray.IndexOf(New Product(10)) <> -1 Then
                                        streamCSV.Write("Mobile")
                                    End If
                                Case 35
                                    If gArray.IndexOf(New Product(10)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("PTelephone").ToString()) & "")
                                    End If
                                Case 36
                                    '属性
                                    If gArray.IndexOf(New Product(11)) <> -1 Then
                                        streamCSV.Write("Work")
                                    End If
                                Case 37
                                    If gArray.IndexOf(New Product(11)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("CompanyTelephone").ToString()) & "")
                                    End If
                                Case 38
                                    '属性
                                    If gArray.IndexOf(New Product(12)) <> -1 Then
                                        streamCSV.Write("Work Fax")
                                    End If
                                Case 39
                                    If gArray.IndexOf(New Product(12)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("CompanyFax").ToString()) & "")
                                    End If
                                ' Splits the first address line into prefecture, municipality and
                                ' the rest, stored in strTodouhuken, strSikuchouson and wkS2 for
                                ' cases 42, 43 and 45 in the same row. The three are cleared
                                ' first, so a row without an address does not reuse the previous
                                ' row's parts. Home is written if the postal code or either
                                ' address line is ticked.
                                Case 40
                                    '住所上段1を都道府県・市区町村・番地に分解する
                                    strTodouhuken = ""
                                    strSikuchouson = ""
                                    wkS2 = ""
                                    If gArray.IndexOf(New Product(13)) <> -1 Or gArray.IndexOf(New Product(14)) <> -1 Or gArray.IndexOf(New Product(15)) <> -1 Then
                                        '属性
                                        streamCSV.Write("Home")
                                        If gArray.IndexOf(New Product(14)) <> -1 Then
                                            wkAddress1 = dsBeliever.Tables("Believer").DefaultView(i2)("Address1").ToString()

                                            If (wkAddress1 <> "") Then
                                                ' Tokyo and Hokkaido are matched by their full
                                                ' names; otherwise the prefecture runs up to the
                                                ' first 府 or 県. Mid counts from 1 and IndexOf from
                                                ' 0, so IndexOf plus 1 is the length up to and
                                                ' including the mark. In 大阪府大阪市北区梅田1-1, 府 is at
                                                ' index 2, so Mid takes the first 3 characters, 大阪府.
                                                If wkAddress1.IndexOf("東京都") >= 0 Then
                                                    strTodouhuken = "東京都"
                                                ElseIf wkAddress1.IndexOf("北海道") >= 0 Then
                                                    strTodouhuken = "北海道"
                                                ElseIf wkAddress1.IndexOf("府") >= 0 Then
                                                    strTodouhuken = Mid(wkAddress1, 1, wkAddress1.IndexOf("府") + 1)
                                                ElseIf wkAddress1.IndexOf("県") >= 0 Then
                                                    strTodouhuken = Mid(wkAddress1, 1, wkAddress1.IndexOf("県") + 1)
                                                End If

                                                ' The municipality runs from the start of the line
                                                ' up to the first 市, or else 区, or else 郡, so at
                                                ' first it includes the prefecture. In the example
                                                ' it is 大阪府大阪市, and removing 大阪府 leaves 大阪市. For
                                                ' 東京都新宿区西新宿 there is no 市, so it ends at 区 and
                                                ' becomes 新宿区.
                                                If wkAddress1.IndexOf("市") >= 0 Then
                                                    strSikuchouson = Mid(wkAddress1, 1, wkAddress1.IndexOf("市") + 1)
                                                ElseIf wkAddress1.IndexOf("区") >= 0 Then
                                                    strSikuchouson = Mid(wkAddress1, 1, wkAddress1.IndexOf("区") + 1)
                                                ElseIf wkAddress1.IndexOf("郡") >= 0 Then
                                                    strSikuchouson = Mid(wkAddress1, 1, wkAddress1.IndexOf("郡") + 1)
                                                End If
                                                If strTodouhuken <> "" Then
                                                    strSikuchouson = Replace(strSikuchouson, strTodouhuken, "")
                                                End If
                                                ' Removing prefecture and municipality from the line
                                                ' leaves the rest: 北区梅田1-1 in the first example and
                                                ' 西新宿 in the second. When neither part was found,
                                                ' Replace with an empty search string returns the
                                                ' line unchanged.
                                                wkS2 = Replace(wkAddress1, strTodouhuken & strSikuchouson, "")
                                            End If
                                        End If
                                    End If

                                ' Writes the rest of the first address line, followed by Address2
                                ' after a space when Address2 is ticked and not blank. With the
                                ' earlier example and Address2 ビル3F, the value is 北区梅田1-1 ビル3F.
                                ' Nothing is written unless the first address line is ticked.
                                Case 42
                                    '番地と住所下段1を出力します
                                    If gArray.IndexOf(New Product(14)) <> -1 Then
                                        If gArray.IndexOf(New Product(13)) <> -1 Then
                                            If Trim(dsBeliever.Tables("Believer").DefaultView(i2)("Address2").ToString()) <> "" Then
                                                If wkS2 <> "" Then wkS2 = wkS2 & " "
                                                wkS2 = wkS2 & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("Address2").ToString())
                                            End If
                                            streamCSV.Write("" & wkS2 & "")
                                        Else
                                            ' When the second address line is not ticked, only the
                                            ' rest of the first line is written.
                                            streamCSV.Write("" & wkS2 & "")
                                        End If
                                    End If
                                ' Writes the municipality found in case 40 for this row, only when
                                ' the first address line is ticked.
                                Case 43
                                    '市・区・町村を出力します
                                    If gArray.IndexOf(New Product(14)) <> -1 Then
                                        streamCSV.Write("" & strSikuchouson & "")
                                    End If
                                Case 44
                                ' Writes the prefecture from case 40; if none was found, the
                                ' column is blank.
                                Case 45
                                    '都道府県・州
                                    If gArray.IndexOf(New Product(14)) <> -1 Then
                                        streamCSV.Write("" & strTodouhuken & "")
                                    End If
                                Case 46
                                ' The home postal code, trimmed, is written only when 郵便番号1 is
                                ' ticked.
                                Case 47
                                    '郵便番号
                                    If gArray.IndexOf(New Product(15)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("PostalCode").ToString()) & "")
                                    End If
                                Case 48
                                ' The same split as case 40, applied to CompanyAddress1 when the
                                ' work address fields are ticked, with Work as the type. The three
                                ' variables are cleared first, and cases 51, 52 and 54 read the
                                ' results.
                                Case 49
                                    '住所上段2を都道府県・市区町村・番地に分解する
                                    strTodouhuken = ""
                                    strSikuchouson = ""
                                    wkS2 = ""
                                    If gArray.IndexOf(New Product(16)) <> -1 Or gArray.IndexOf(New Product(17)) <> -1 Or gArray.IndexOf(New Product(18)) <> -1 Then
                                        '属性
                                        streamCSV.Write("Work")
                                        If gArray.IndexOf(New Product(17)) <> -1 Then
                                            wkAddress1 = dsBeliever.Tables("Believer").DefaultView(i2)("CompanyAddress1").ToString()

                                            If (wkAddress1 <> "") Then
                                                If wkAddress1.IndexOf("東京都") >= 0 Then
                                                    strTodouhuken = "東京都"
                                                ElseIf wkAddress1.IndexOf("北海道") >= 0 Then
                                                    strTodouhuken = "北海道"
                                                ElseIf wkAddress1.IndexOf("府") >= 0 Then
                                                    strTodouhuken = Mid(wkAddress1, 1, wkAddress1.IndexOf("府") + 1)
                                                ElseIf wkAddress1.IndexOf("県") >= 0 Then
                                                    strTodouhuken = Mid(wkAddress1, 1, wkAddress1.IndexOf("県") + 1)
                                                End If

                                                If wkAddress1.IndexOf("市") >= 0 Then
                                                    strSikuchouson = Mid(wkAddress1, 1, wkAddress1.IndexOf("市") + 1)
                                                ElseIf wkAddress1.IndexOf("区") >= 0 Then
                                                    strSikuchouson = Mid(wkAddress1, 1, wkAddress1.IndexOf("区") + 1)
                                                ElseIf wkAddress1.IndexOf("郡") >= 0 Then
                                                    strSikuchouson = Mid(wkAddress1, 1, wkAddress1.IndexOf("郡") + 1)
                                                End If
                                                If strTodouhuken <> "" Then
                                                    strSikuchouson = Replace(strSikuchouson, strTodouhuken, "")
                                                End If
                                                wkS2 = Replace(wkAddress1, strTodouhuken & strSikuchouson, "")
                                            End If
                                        End If
                                    End If
                                Case 50
                                ' The same as case 42 for the work address: the rest of
                                ' CompanyAddress1, plus CompanyAddress2 after a space when it is
                                ' ticked and not blank.
                                Case 51
                                    If gArray.IndexOf(New Product(17)) <> -1 Then
                                        If gArray.IndexOf(New Product(16)) <> -1 Then
                                            If Trim(dsBeliever.Tables("Believer").DefaultView(i2)("CompanyAddress2").ToString()) <> "" Then
                                                If wkS2 <> "" Then wkS2 = wkS2 & " "
                                                wkS2 = wkS2 & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("CompanyAddress2").ToString())
                                            End If
                                            streamCSV.Write("" & wkS2 & "")
                                        Else
                                            streamCSV.Write("" & wkS2 & "")
                                        End If
                                    End If

                                ' The work municipality from case 49, only when 住所上段2 is ticked.
                                Case 52
                                    If gArray.IndexOf(New Product(17)) <> -1 Then
                                        '市・区・町村を出力します
                                        streamCSV.Write("" & strSikuchouson & "")
                                    End If
                                Case 53
                                ' The work prefecture from case 49, under the same condition.
                                Case 54
                                    '都道府県・州
                                    If gArray.IndexOf(New Product(17)) <> -1 Then
                                        streamCSV.Write("" & strTodouhuken & "")
                                    End If
                                Case 55
                                ' The work postal code, trimmed, only when 郵便番号2 is ticked.
                                Case 56
                                    '郵便番号
                                    If gArray.IndexOf(New Product(18)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("CompanyPostalCode").ToString()) & "")
                                    End If
                                Case 57
                                ' From 58 onwards, pairs write a fixed label and then the value
                                ' for the map URL, house number, type, district, grave and the 区,
                                ' 列 and 番号 fields. The district and grave labels are the user's
                                ' BelChiku and BelBochi names rather than fixed text.
                                Case 58
                                    '属性
                                    If gArray.IndexOf(New Product(19)) <> -1 Then
                                        streamCSV.Write("地図URL")
                                    End If
                                Case 59
                                    If gArray.IndexOf(New Product(19)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("MapUrl").ToString()) & "")
                                    End If
                                Case 60
                                    '属性
                                    If gArray.IndexOf(New Product(20)) <> -1 Then
                                        streamCSV.Write("家番号")
                                    End If
                                Case 61
                                    If gArray.IndexOf(New Product(20)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("HouseNo").ToString()) & "")
                                    End If
                                Case 62
                                    '属性
                                    If gArray.IndexOf(New Product(21)) <> -1 Then
                                        streamCSV.Write("種別")
                                    End If
                                Case 63
                                    If gArray.IndexOf(New Product(21)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("Assortment").ToString()) & "")
                                    End If
                                Case 64
                                    '属性
                                    If gArray.IndexOf(New Product(22)) <> -1 Then
                                        streamCSV.Write("" & InitialValues.IniBeliever_InitialValues("BelChiku").ToString() & "")
                                    End If
                                Case 65
                                    If gArray.IndexOf(New Product(22)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("SectionName").ToString()) & "")
                                    End If
                                Case 66
                                    '属性
                                    If gArray.IndexOf(New Product(23)) <> -1 Then
                                        streamCSV.Write("" & InitialValues.IniBeliever_InitialValues("BelBochi").ToString() & "")
                                    End If
                                Case 67
                                    If gArray.IndexOf(New Product(23)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("AcreName").ToString()) & "")
                                    End If
                                Case 68
                                    '属性
                                    If gArray.IndexOf(New Product(24)) <> -1 Then
                                        streamCSV.Write("区")
                                    End If
                                Case 69
                                    If gArray.IndexOf(New Product(24)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("Plat").ToString()) & "")
                                    End If
                                Case 70
                                    '属性
                                    If gArray.IndexOf(New Product(25)) <> -1 Then
                                        streamCSV.Write("列")
                                    End If
                                Case 71
                                    If gArray.IndexOf(New Product(25)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("AcreLine").ToString()) & "")
                                    End If
                                Case 72
                                    '属性
                                    If gArray.IndexOf(New Product(26)) <> -1 Then
                                        streamCSV.Write("番号")
                                    End If
                                Case 73
                                    If gArray.IndexOf(New Product(26)) <> -1 Then
                                        streamCSV.Write("" & Trim(dsBeliever.Tables("Believer").DefaultView(i2)("AcreNo").ToString()) & "")
                                    End If
                            End Select
                            ' A comma is written after every column but the last, whether
                            ' anything was written into it or not. This keeps each value in its
                            ' header column even when earlier columns are empty.
                            If i <> hArray.Count - 1 Then
                                streamCSV.Write(",")
                            End If

                        Next
                        ' Ends the row. vbNewLine is a carriage return followed by a line feed.
                        streamCSV.Write(vbNewLine)
                    Next
                Catch ex As Exception
                    streamCSV.Close()
                    Me.Cursor = Cursors.Default
                    MessageBox.Show(ex.Message, "GoogleCSV形式で書き出し", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
                ' Closes the file, which flushes what has been written, whether or not the row
                ' loop failed.
                streamCSV.Close()

                ' Only the references are dropped here; the adapter already closed the connection
                ' when Fill finished.
                targetConnection = Nothing
                objAdapter = Nothing
                dsBeliever = Nothing

                dtableBel = Nothing
                Me.Cursor = Cursors.Default
                ' If the user answers Yes, the Gmail address is opened with the default handler
                ' for web addresses.
                If MessageBox.Show("終了しました。Gmailを開きますか？", "CSVファイルの書き出し", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    Process.Start(GmailLoginAddress)
                End If

            End If


        Catch ex As Exception
            ' This catch covers the dialog, the connection and Fill. The stream is still Nothing
            ' if the failure happened before the file was opened.
            If streamCSV IsNot Nothing Then streamCSV.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "GoogleCSV形式で書き出しエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Ticks every item, so every listed column is selected for export.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'すべて選択
        Dim i As Integer
        For i = 0 To (CheckedListBox1.Items.Count - 1)
            CheckedListBox1.SetItemChecked(i, True)
        Next
    End Sub

    ''' <summary>
    ''' Clears every tick; the items stay in the list in their current order.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'すべて解除
        Dim i As Integer
        For i = 0 To (CheckedListBox1.Items.Count - 1)
            CheckedListBox1.SetItemChecked(i, False)
        Next
    End Sub

    ''' <summary>
    ''' Moves the selected item up one place by inserting a copy above it and removing the original.
    ''' With 5 items and index 2 selected, the copy goes in at 1, the original shifts to 3 and is
    ''' removed, and the copy at 1 is ticked and selected. The first item, or no selection, exits
    ''' early. The moved item always ends up ticked, whatever its state was before.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '上へ
        Dim strSelectItem As String
        Dim intSelectItemIndex As Integer
        If CheckedListBox1.SelectedIndex <= 0 Then
            Exit Sub
        End If

        intSelectItemIndex = CheckedListBox1.SelectedIndex - 1
        ' The items are plain strings, so the inserted copy is equal to the original.
        strSelectItem = CheckedListBox1.SelectedItem.ToString

        CheckedListBox1.Items.Insert(intSelectItemIndex, strSelectItem)

        CheckedListBox1.Items.RemoveAt(intSelectItemIndex + 2)
        CheckedListBox1.SetItemChecked(intSelectItemIndex, True)
        CheckedListBox1.SetSelected(intSelectItemIndex, True)
    End Sub

    ''' <summary>
    ''' Moves the selected item down one place, the mirror of Button3. As there, the moved item ends
    ''' up ticked.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        '下へ
        Dim strSelectItem As String
        Dim intSelectItemIndex As Integer
        If CheckedListBox1.SelectedIndex < 0 OrElse CheckedListBox1.SelectedIndex = CheckedListBox1.Items.Count - 1 Then
            Exit Sub
        End If

        ' Moving down inserts the copy two places below, after the next item, then removes the
        ' original. Example with 5 items at index 3: the copy goes in at 5, the end of the
        ' list, index 3 is removed, and the copy, now at 4, is ticked and selected. The last item, or no
        ' selection, exits early.
        intSelectItemIndex = CheckedListBox1.SelectedIndex + 2
        strSelectItem = CheckedListBox1.SelectedItem.ToString

        CheckedListBox1.Items.Insert(intSelectItemIndex, strSelectItem)

        CheckedListBox1.Items.RemoveAt(intSelectItemIndex - 2)
        CheckedListBox1.SetItemChecked(intSelectItemIndex - 1, True)
        CheckedListBox1.SetSelected(intSelectItemIndex - 1, True)
    End Sub

    ''' <summary>
    ''' Clears lblFormID when the form closes, so a later Load on the same instance finds no form ID
    ''' until one is set again. dtSeizenKaimyouDate's value is set to Nothing as well.
    ''' </summary>
    Private Sub frmCSV_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.lblFormID.Text = ""

        Me.dtSeizenKaimyouDate.Value = Nothing

    End Sub


End Class
