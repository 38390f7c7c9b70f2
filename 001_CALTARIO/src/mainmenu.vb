''' <summary>
''' The main window. Each menu entry opens one screen that nothing else opens, once for each
''' context its code handles, with the shared values set as its callers set them.
''' An entry is "menu|text|screen|context|context2"; OpenScreen reads it.
''' </summary>
Public Class mainmenu

    ''' <summary>
    ''' Each entry is "menu|text|screen|context|context2". The first field indexes Menus in New, the
    ''' text is the menu caption, and the screen goes to NewScreen. OpenScreen copies the context
    ''' into the shared form-name values, and context2 into PrintfromFormName or
    ''' PrintChuuinFileName. For example, "4|宛名|frmPrintSelect|Tac|frmSearchPrint" goes under
    ''' MenuItem5, opens frmPrintSelect with context Tac, and sets PrintfromFormName to
    ''' frmSearchPrint.
    ''' </summary>
    Private Shared ReadOnly Entries() As String = { _
        "0|過去帳の新規登録|frmOldEdit|frmKako", "0|過去帳の新規登録(年忌)|frmOldEdit|frmNenki", _
        "0|現在帳(家族帳)の新規登録|frmGenzaiEdit|frmGenzai", "0|世帯主の新規登録|frmBelcho3|frmSearchPrint", _
        "0|月参りの新規登録|frmGakkiEdit|frmGakkiList", "0|外部ファイルリンクの新規登録|frmFileLinkEdit|frmFileLinkEdit", _
        "0|世帯の削除・データの初期化|frmShori", _
        "1|並び替え(過去帳)|frmSort|frmKako", "1|並び替え(世帯)|frmSort|frmSearchPrint", "1|並び替え(現在帳)|frmSort|frmGenzai", _
        "1|並び替え(年忌)|frmSort|frmNenki", "1|並び替え(スケジュール)|frmSort|frmScheduleList", "1|並び替え(備忘録)|frmSort|frmBiborokuList", _
        "1|並び替え(月参り)|frmSort|frmGakkiList", "1|並び替え(星祭)|frmSort|frmHoshi", "1|並び替え(過去帳チェック)|frmSort|frmKakoCheck", _
        "1|置換(過去帳)|frmChikan|frmKako", "1|置換(世帯)|frmChikan|frmSearchPrint", "1|置換(現在帳)|frmChikan|frmGenzai", _
        "1|置換(出納帳)|frmChikan|frmKeiri", "1|置換(過去帳チェック)|frmChikan|frmKakoCheck", _
        "1|一括入力(過去帳)|frmIkkatuMoji|frmKako", "1|一括入力(世帯)|frmIkkatuMoji|frmSearchPrint", "1|一括入力(現在帳)|frmIkkatuMoji|frmGenzai", _
        "1|一括入力(出納帳)|frmIkkatuMoji|frmKeiri", "1|一括入力(過去帳チェック)|frmIkkatuMoji|frmKakoCheck", _
        "1|CSV書き出し(世帯)|frmCSV|1", "1|CSV書き出し(過去帳)|frmCSV|2", "1|CSV書き出し(年忌)|frmCSV|3", "1|CSV書き出し(現在帳)|frmCSV|4", _
        "1|CSV書き出し(宛名)|frmCSV|6", "1|CSV書き出し(月参り)|frmCSV|7", "1|CSV書き出し(星祭)|frmCSV|8", "1|CSV書き出し(過去帳チェック)|frmCSV|9", _
        "1|CSV書き出し(出納帳)|frmCSV|10", "1|CSV書き出し(スケジュール)|frmCSV|11", "1|CSV書き出し(メインスケジュール)|frmCSV|12", _
        "1|検索パターンの保存|frmSaveRef|", "1|検索パターンの保存(地区別預り金)|frmSaveRef|frmKeiriGeographicDeposit", _
        "2|週間スケジュール|frmScheduleWeek", "2|カレンダー一覧表(エクセル)|VariableList.frmCalendarXls", _
        "2|スケジュール印刷(rpt)|frmPrintFile|mainmenu_Schedule", "2|月参りスケジュール印刷(rpt)|frmPrintFile|mainmenu_GakkiSchedule", _
        "3|現金・口座別明細|frmKeiri", "3|オリジナル伝票|frmOriginalSlip", "3|オリジナル伝票項目設定|frmItemSetting", _
        "3|記帳しないデータの入力|frmMeisaiInput2", "3|勘定科目の新規登録|frmKamokuSettingEdit|frmMasterKoumokuInput", _
        "3|表示設定|frmDisplayPreferences", "3|伝票デザイン設定|VariableList.frmSlipDesignSetup", "3|収支計算書(エクセル)|VariableList.frmIncomeStatement", _
        "4|宛名|frmPrintSelect|Tac|frmSearchPrint", "4|はがき|frmPrintSelect|Hagaki|frmSearchPrint", "4|年忌|frmPrintSelect|Nenki|frmNenki", _
        "4|年忌案内|frmPrintSelect|NenkiAnnai|frmNenki", "4|今後の年忌|frmPrintSelect|KongonoNenki|frmNenki", "4|法要案内|frmPrintSelect|HouyouAnnai|frmNenki", _
        "4|一覧(過去帳)|frmPrintSelect|IchiranOld|frmKako", "4|一覧(世帯)|frmPrintSelect|IchiranBeliever|frmSearchPrint", _
        "4|一覧(現在帳)|frmPrintSelect|IchiranGenzai|frmGenzai", "4|一覧(家別)|frmPrintSelect|IebetuIchiran|frmBelcho2", _
        "4|一覧(年忌)|frmPrintSelect|IchiranNenki|frmNenki", "4|一覧(月参り)|frmPrintSelect|IchiranGakki|frmGakkiList", _
        "4|一覧(星祭)|frmPrintSelect|IchiranHoshi|frmHoshi", "4|一覧(スケジュール)|frmPrintSelect|frmScheduleList|frmScheduleList", _
        "4|スケジュール|frmPrintSelect|mainmenu_Schedule|mainmenu_Schedule", "4|月参りスケジュール|frmPrintSelect|GakkiSchedule|mainmenu_GakkiSchedule", _
        "4|収支計算書|frmPrintSelect|Shuushi|frmKeiri", "4|財産目録|frmPrintSelect|Zaisanmokuroku|frmKeiri", _
        "4|科目一覧|frmPrintSelect|IchiranKamoku|frmMasterKoumokuInput", "4|地区別預り金|frmPrintSelect|KeiriGeographicDeposit|frmKeiriGeographicDeposit", _
        "4|科目別明細|frmPrintSelect|SubjectsMeisai|frmKeiri", "4|rptファイル直接印刷|frmPrintFile|", _
        "4|檀信徒名簿(エクセル)|VariableList.frmBelieverList", "4|檀信徒名簿一覧表(エクセル)|VariableList.frmBelieverList2", _
        "4|過去帳短冊(エクセル)|VariableList.frmOldList1", "4|家別現在帳(エクセル)|VariableList.frmHousespecificFamilybook", _
        "4|家別過去帳(エクセル)|VariableList.frmOldByHouse", _
        "4|Excel自由設計(世帯)|frmPrintSara|frmSearchPrint|VariableList", "4|Excel差込印刷(世帯)|frmPrintSara|frmSearchPrint|ExcelSelect", _
        "5|バックアップ|SaraSave", "5|データの復元|frmFukugen", "5|データベースの最適化|clsDatabase_Utility", _
        "5|起動パスワードの設定|frmSetPwd|0", "5|管理者パスワードの設定|frmSetPwd|1"}

    ''' <summary>
    ''' Holds the Tag number of the checked cash book entry. It is 0 until MenuCashbook_Click runs,
    ''' and stays 0 when AccountingNoCount gives no entries.
    ''' </summary>
    Private Cashbook As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' An entry's first field is an index into this array, so its digit must be 0 to 5.
        Dim Menus() As MenuItem = {MenuItem1, MenuItem2, MenuItem3, MenuItem4, MenuItem5, MenuItem6}
        For Each Entry As String In Entries
            ' The whole entry string is kept in Tag, so MenuEntry_Click can pass it to OpenScreen
            ' as it is.
            Menus(CInt(Entry.Split("|"c)(0))).MenuItems.Add(Entry.Split("|"c)(1), AddressOf MenuEntry_Click).Tag = Entry
        Next
        ' One cash book entry for each book AccountingNoCount allows.
        For i As Integer = 1 To CInt(InitialValues.IniMDB_InitialValues("AccountingNoCount"))
            ' Each entry's Tag is its book number i. Its caption is the KaikeiName setting, or
            ' "会計" & i when the setting is absent; for example, AccountingNoCount 3 gives entries
            ' tagged 1, 2 and 3.
            MenuItem7.MenuItems.Add(InitialValues.IniSettingFile_InitialValues("String", "KaikeiName" & i, "会計" & i), AddressOf MenuCashbook_Click).Tag = i
        Next
    End Sub

    Private Sub mainmenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = AppSoftName
        ' The living members' and the file links' screens work on these shared connections.
        SetOleDbconnection.ConnectionText("Genzai")
        SetOleDbconnection.ConnectionText("FileLink")
        ' Choosing the first cash book sets Cashbook, SuitouKaikeiName, KOleDbCon and the Keiri
        ' connection before any accounting entry can open.
        If MenuItem7.MenuItems.Count <> 0 Then MenuCashbook_Click(MenuItem7.MenuItems(0), Nothing)
    End Sub

    ''' <summary>Chooses the cash book the accounting screens work on.</summary>
    Private Sub MenuCashbook_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only the clicked entry ends up checked, so the cash book entries act as a single choice.
        For Each Item As MenuItem In MenuItem7.MenuItems
            Item.Checked = (Item Is sender)
        Next
        ' The book number is set first, because KOleDbCon is looked up from it before the Keiri
        ' connection text is set.
        Cashbook = CInt(CType(sender, MenuItem).Tag)
        SuitouKaikeiName = CType(sender, MenuItem).Text
        KOleDbCon = clsCashbookDatabaseInformation.GetsTheDatabaseNameCashbook(Cashbook)
        SetOleDbconnection.ConnectionText("Keiri")
    End Sub

    Private Sub MenuEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' An exception raised while preparing or opening the screen is shown with the entry's
            ' caption as the title, and the main menu stays open.
            OpenScreen(CStr(CType(sender, MenuItem).Tag))
        Catch ex As Exception
            MessageBox.Show(ex.Message, CType(sender, MenuItem).Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub SetLabel(ByVal frm As Form, ByVal Name As String, ByVal Value As String)
        ' Find searches nested containers too; when no control has the name, nothing is set.
        For Each ctl As Control In frm.Controls.Find(Name, True)
            ctl.Text = Value
        Next
    End Sub

    ''' <summary>A new instance of the screen named (CALTARIO's, or VariableList.X), or Nothing when this build lacks it.</summary>
    Friend Shared Function NewScreen(ByVal Screen As String) As Object
        ' For example, "VariableList.frmCalendarXls" becomes the assembly-qualified
        ' "VariableList.frmCalendarXls, VariableList", while "frmKeiri" becomes
        ' "CALTARIO.frmKeiri". Type.GetType returns Nothing when the type is not found.
        Dim frmType As Type = Type.GetType(IIf(Screen.StartsWith("VariableList."), Screen & ", VariableList", "CALTARIO." & Screen))
        If frmType Is Nothing Then
            MessageBox.Show(Screen & " はこの版にありません。", "CALTARIO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return Nothing
        End If
        ' The type is built with its parameterless constructor.
        Return Activator.CreateInstance(frmType)
    End Function

    ''' <summary>Opens the screen of one entry, setting what its code reads.</summary>
    Friend Function OpenScreen(ByVal Entry As String, Optional ByVal Modal As Boolean = True) As Form
        ' The padding guarantees Part(3) and Part(4) exist: "5|バックアップ|SaraSave" becomes
        ' "5|バックアップ|SaraSave|||", so both are "".
        Dim Part() As String = (Entry & "|||").Split("|"c)
        Dim Screen As String = Part(2)
        Dim Obj As Object
        Dim frm As Form

        ' The shared transition values are cleared before this entry's values are set.
        Clear_Variable.ClearScreenTransitionVariable()
        ' The accounting screens and contexts work on the chosen cash book.
        If Part(0) = "3" Or Part(3) = "frmKeiri" Or Part(3) = "10" Then
            clsCashbookDatabaseInformation.GetsTheDatabaseIdCashbook(Cashbook)
        End If
        ' The same context is copied into each of these shared names.
        FormName = Part(3)
        FormName2 = Part(3)
        KB = False
        UpdateKB = False
        SortFormName = Part(3)
        ChikanFormName = Part(3)
        PrintfromFG = Part(3)
        ' For frmPrintFile the print context is Part(3), such as "mainmenu_Schedule", or "" for
        ' direct rpt printing; for every other screen it is Part(4).
        PrintfromFormName = IIf(Screen = "frmPrintFile", Part(3), Part(4))
        ' The XML is written before the screen exists, and a failure here stops the screen from
        ' opening.
        InitWriteXml(Screen)

        Obj = NewScreen(Screen)
        ' NewScreen has already told the user which screen is missing.
        If Obj Is Nothing Then Return Nothing
        frm = Obj
        Select Case Screen
            Case "clsDatabase_Utility"
                ' The call is late-bound because Obj is typed Object; the optimisation runs and no
                ' window is shown.
                Obj.MDB_Optimisation()
                frm.Dispose()
                Return Nothing
            Case "frmCSV"
                ' frmCSV receives its table number, for example "10" for 出納帳.
                SetLabel(frm, "lblFormID", Part(3))
            Case "frmSaveRef"
                ' frmSaveRef always receives "1", whatever the entry's context.
                SetLabel(frm, "lblFormID", "1")
            Case "frmPrintSara"
                ' The second context is "VariableList" or "ExcelSelect", depending on the entry.
                PrintChuuinFileName = Part(4)
            Case "VariableList.frmIncomeStatement"
                ' The workbook's 会計名: the chosen cash book's name, as 収支計算書 prints it.
                VariableList.ModuleData.AccountingName = SuitouKaikeiName
            Case "frmSetPwd"
                ' The context is "0" for the start-up password and "1" for the administrator
                ' password.
                SetLabel(frm, "lblPasswordType", Part(3))
            Case "frmShori"
                ' InputBox returns "" when cancelled, and the label then gets "".
                SetLabel(frm, "lblHouseNo", InputBox("家番号を入力して下さい。", "処理の選択"))
        End Select
        ' A modal screen is disposed after it closes, so the form returned is already disposed; a
        ' modeless screen is left to its owner.
        If Modal Then
            frm.ShowDialog(Me)
            frm.Dispose()
        Else
            frm.Show(Me)
        End If
        Return frm
    End Function

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Me.Close()
    End Sub

End Class
