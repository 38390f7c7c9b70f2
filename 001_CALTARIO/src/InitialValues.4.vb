' Reads program settings from caltario.ini, in the folder held by Module1.SaraPath, for forms that
' need label captions, print switches and a few numeric options. Both shared functions take a key
' name and match it in a Select Case. Each key is read from the Startup section through
' modSystem.GetPrivateProfileString or modSystem.GetPrivateProfileInt, so the caller gets the
' file's value or a built-in default when the key is missing. The two functions share no state:
' each call builds the path and a fresh 256-character buffer, so every call reads the file again
' and sees edits made since the previous call. Neither function declares a return type, so results
' come back as Object holding a String, Boolean or Integer depending on the key, and an unlisted
' key yields Nothing.
Partial Public Class InitialValues


    ''' <summary>
    ''' caltario.ini読込処理
    ''' </summary>
    ''' <w_param name="IniName">呼ばれた　コントロール　Name</w_param>
    ''' <returns>処理結果</returns>
    Public Shared Function IniOld_InitialValues(ByVal IniName As String)
        '作成日  ：  2010/08/20（金）
        '機能    ：　caltario.ini読込処理
        '戻り値  :　ini読込結果

        'caltario.iniがあるフォルダー名
        Dim strOldIniFileName As String

        '設定するiniの内容
        Dim strOldtemp As String = ""
        ' IniOld_InitialValues gets its result from the one key named by IniName. Most keys return
        ' the buffer text, while PrintImgboolean, PrintfromKana, PrintfromKana2 and
        ' BronzeStatuePrinting turn that text into a Boolean. boolOldtemp starts at False, and
        ' TryParse also writes False on failure before the PrintImgboolean case replaces it with
        ' True.
        Dim boolOldtemp As Boolean = False

        'iniの読込結果
        Dim intOldR As UInt32

        'caltario.iniの読込結果格納変数
        Dim sboldbuffer As New System.Text.StringBuilder(256)


        '作成日  ：  2010/08/20（金）
        '機能    ：　SaraPathの入ったcaltario.ini読込
        'caltario.iniの読込
        strOldIniFileName = Module1.SaraPath + "\caltario.ini"


        '作成日  ：  2010/10/22（金）
        '機能    ：　caltario.iniメソッドを追加
        '各項目のiniファイルの読込で名前

        Select Case IniName
            'caltario.iniの設定読込項目

            'ラベルCultName　プロパティ：Text　取得　フォームname[FrmTouroku]
            '取得値：str
            Case "CultName"
                ' The key sent to the file matches the IniName case, and the third argument is the
                ' default text copied into the buffer when the key is absent. The capacity of 256
                ' caps the result, so a longer entry comes back cut to 255 characters, because the
                ' API keeps room for the terminating null.
                intOldR = modSystem.GetPrivateProfileString("Startup", "CultName", "", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                ' Only the buffer text is returned, so a missing file, a missing key and an entry
                ' with an empty value all give the caller the same empty string.
                Return strOldtemp

            'ラベルYobina　プロパティ：Text　取得　フォームname[FrmTouroku]
            '取得値：str
            Case "Yobina"
                intOldR = modSystem.GetPrivateProfileString("Startup", "Yobina", "", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            'ワード墓地データ塔婆表書きデータをどちらから取り込むか　フォームname[Form1]
            '0:カレンダー 1:施主
            '取得値：str 
            Case "ChuuinTitle"
                ' Returned as text: an entry of 0 or 1 comes back as the string 0 or 1 and a
                ' missing key as an empty string, so callers compare strings, not numbers.
                intOldR = modSystem.GetPrivateProfileString("Startup", "ChuuinTitle", "", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '墓状態　プロパティ：Text　取得　フォームname[FrmChuuin]
            '取得値：str 
            Case "Mou"
                ' Unlike CultName and Yobina, this key has a non-empty default, so a file with no
                ' Mou entry still yields 寂.
                intOldR = modSystem.GetPrivateProfileString("Startup", "Mou", "寂", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '中陰表印字設定 画像を印字するかしないかのチェックボックス　フォームname[FrmSeikyuuList]
            '取得値：boolean 
            Case "PrintImgboolean"
                ' The default here is a Boolean, not text; when the key is absent it reaches the
                ' buffer as True, so the parse below succeeds and the result is True.
                intOldR = modSystem.GetPrivateProfileString("Startup", "PrintImgboolean", True, sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                ' Boolean.TryParse only accepts True or False, in any case and with surrounding
                ' spaces. A value such as 1, yes, or an empty entry in the file falls back to
                ' the default.
                If Not Boolean.TryParse(sboldbuffer.ToString, boolOldtemp) Then boolOldtemp = True
                ' The result is a Boolean held in the Object return value, not a String like most
                ' other cases, so a caller must treat it as a Boolean.
                Return boolOldtemp

            'ラベルTanzakuAtena　プロパティ：Text　取得　フォームname[FrmTouroku]
            '取得値：str
            Case "TanzakuAtena"
                intOldR = modSystem.GetPrivateProfileString("Startup", "TanzakuAtena", "", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp


            'ラベルKyounenName　プロパティ：Text　取得　フォームname[Form1]
            '取得値：str
            Case "KyounenName"
                ' Worked default: with no KyounenName key under Startup, the buffer receives 享年
                ' and that text is returned unchanged; an entry present in the file replaces it
                ' word for word.
                intOldR = modSystem.GetPrivateProfileString("Startup", "KyounenName", "享年", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            'ワードタイトル　フォームname[Form1]
            '取得値：str
            Case "ChuuinNenkiTitle"
                intOldR = modSystem.GetPrivateProfileString("Startup", "ChuuinNenkiTitle", "年忌表", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            'ラベルMeinichiName　プロパティ：Text　取得　フォームname[Form1]
            '取得値：str
            Case "MeinichiName"
                intOldR = modSystem.GetPrivateProfileString("Startup", "MeinichiName", "命日", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            'ラベルKakoBochi　プロパティ：Text　取得　フォームname[FrmKako]
            '取得値：str
            Case "KakoBochi"
                ' The Kako keys that follow all use this same string read and differ only in key
                ' name and default caption, so adding one means a new Case with its own key and
                ' default.
                intOldR = modSystem.GetPrivateProfileString("Startup", "KakoBochi", "墓地名", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '過去帳納骨場所ラベルName　フォームname[FrmKako]
            '取得値：str
            Case "KakoNoukotu"
                intOldR = modSystem.GetPrivateProfileString("Startup", "KakoNoukotu", "納骨場所", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp


            '作成日  ：  2010/09/06（月）
            '機能    ：　ラベル名の設定
            '過去帳永代供養ラベルName　フォームname[FrmKako]
            '取得値：str
            Case "KakoEidai"
                intOldR = modSystem.GetPrivateProfileString("Startup", "KakoEidai", "永代供養", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '作成日  ：  2011/01/07（金）
            '機能    ： チェックボックスによる画面の更新を追加
            'isPrintfromKana2 追加　　よみかな表示　
            'PrintfromKana PrintfromKana2　チェックの状態
            '取得値：boolean
            Case "PrintfromKana"
                intOldR = modSystem.GetPrivateProfileString("Startup", "PrintfromKana", False, sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                ' Boolean.Parse accepts only True or False, ignoring case and surrounding spaces.
                ' An entry such as 1, or a key present with an empty value, makes it throw
                ' FormatException, which leaves this function and reaches the caller, whereas
                ' PrintImgboolean falls back through TryParse.
                boolOldtemp = Boolean.Parse(sboldbuffer.ToString)
                Return boolOldtemp

            ' Reads its own key with the same False default and the same Parse rule, so the two
            ' check states are stored and restored independently of each other.
            Case "PrintfromKana2"
                intOldR = modSystem.GetPrivateProfileString("Startup", "PrintfromKana2", False, sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                boolOldtemp = Boolean.Parse(sboldbuffer.ToString)
                Return boolOldtemp


            'タブカントリー　タブページ本寺分　フォームname[FrmTouroku]
            '取得値：str
            Case "PrintBonji"
                ' Read as text, not parsed, so whatever the file holds is returned as written, and
                ' an absent key gives an empty string.
                intOldR = modSystem.GetPrivateProfileString("Startup", "PrintBonji", "", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '作成日  ：  2010/11/13（土）
            '機能    ：　テキスト名の設定
            '過去帳区分（テキスト１）テキストName　フォームname[FrmKako]
            '取得値：str
            Case "KakoKubun1"
                ' Worked default: a missing KakoKubun1 returns 区分1, and the same pattern gives 区分2
                ' and 区分3 for the next two keys.
                intOldR = modSystem.GetPrivateProfileString("Startup", "KakoKubun1", "区分1", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '過去帳区分（テキスト２）テキストname　フォームname[FrmKako]
            '取得値：str
            Case "KakoKubun2"
                intOldR = modSystem.GetPrivateProfileString("Startup", "KakoKubun2", "区分2", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '過去帳区分（テキスト３）テキストname　フォームname[FrmKako]
            '取得値：str
            Case "KakoKubun3"
                intOldR = modSystem.GetPrivateProfileString("Startup", "KakoKubun3", "区分3", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '過去帳数値（テキスト1）テキストname　フォームname[FrmKako]
            '取得値：str
            Case "KakoSuu1"
                intOldR = modSystem.GetPrivateProfileString("Startup", "KakoSuu1", "数値1", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '過去帳数値（テキスト２）テキストname　フォームname[FrmKako]
            '取得値：str
            Case "KakoSuu2"
                intOldR = modSystem.GetPrivateProfileString("Startup", "KakoSuu2", "数値2", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '過去帳数値（テキスト３）テキストname　フォームname[FrmKako]
            '取得値：str
            Case "KakoSuu3"
                intOldR = modSystem.GetPrivateProfileString("Startup", "KakoSuu3", "数値3", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '過去帳文字（テキスト1）テキストname　フォームname[FrmKako]
            '取得値：str
            Case "KakoMoji1"
                intOldR = modSystem.GetPrivateProfileString("Startup", "KakoMoji1", "文字4", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '過去帳文字（テキスト2）テキストname　フォームname[FrmKako]
            '取得値：str
            Case "KakoMoji2"
                intOldR = modSystem.GetPrivateProfileString("Startup", "KakoMoji2", "文字5", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '過去帳文字（テキスト3）テキストname　フォームname[FrmKako]
            '取得値：str
            Case "KakoMoji3"
                intOldR = modSystem.GetPrivateProfileString("Startup", "KakoMoji3", "文字6", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '作成日  ：  2011/01/19（月）
            '機能    ：　文字変更　「納骨日」
            '過去帳文字（どこから取得するか）テキストname　フォームname[FrmKako]
            '取得値：   str
            Case "NoukotuDate"
                intOldR = modSystem.GetPrivateProfileString("Startup", "NoukotuDate", "納骨日", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '作成日  ：  2011/01/20（火）
            '機能    ：　スプレットシートに「Reii」を追加
            '過去帳Reiiのテキスト表示　　'取得値：str
            Case "Reii"
                intOldR = modSystem.GetPrivateProfileString("Startup", "Reii", "霊位", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '作成日  ：  2011/06/16（月）
            '機能    ：　テキスト名の設定
            '過去帳区分（テキスト4）テキストname　フォームname[FrmKako] 
            Case "KakoKubun4"
                intOldR = modSystem.GetPrivateProfileString("Startup", "KakoKubun4", "区分4", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            'FrmSeikyuuListのパターン1印刷ボタンのName　フォームname[FrmSeikyuuList]
            '取得値：str
            Case "PrintButtonName1"
                ' The two print button captions have different defaults, so even without these
                ' keys in the file the pattern 1 and pattern 2 buttons stay distinguishable.
                intOldR = modSystem.GetPrivateProfileString("Startup", "PrintButtonName1", "中陰表パターン1印刷", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            'FrmSeikyuuListのパターン2印刷ボタンのName　フォームname[FrmSeikyuuList]
            '取得値：str
            Case "PrintButtonName2"
                intOldR = modSystem.GetPrivateProfileString("Startup", "PrintButtonName2", "中陰表パターン2印刷", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            '作成日  ：  2011/08/26（金）
            '機能    ： ○　中陰に「施主」欄とラベルを追加
            '設定するラベルのname　Form1
            '取得値：str
            Case "ChiefMourner"
                intOldR = modSystem.GetPrivateProfileString("Startup", "ChiefMourner", "施主", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp


            '作成日  ：  2011/10/16（火）
            '機能    ：　中陰表に「仏像の印字」追加（今回は印字しない）
            'PrintImg　boolean　'取得値：boolean
            Case "BronzeStatuePrinting"
                ' Same rule as PrintfromKana: a missing key gives False, while a present entry
                ' that is not True or False throws from Boolean.Parse.
                intOldR = modSystem.GetPrivateProfileString("Startup", "BronzeStatuePrinting", False, sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                boolOldtemp = Boolean.Parse(sboldbuffer.ToString)
                Return boolOldtemp

            '作成日  ：  2012/02/14（火）
            '機能    ：　文言の変更(逆修日)
            '設定するラベルのname
            '取得値：str
            Case "BuddhistNameReceiptDate"
                ' Returns 逆修日 when the key is missing; a file entry replaces this caption for
                ' whatever reads this key.
                intOldR = modSystem.GetPrivateProfileString("Startup", "BuddhistNameReceiptDate", "逆修日", sboldbuffer, sboldbuffer.Capacity(), strOldIniFileName)
                strOldtemp = sboldbuffer.ToString
                Return strOldtemp

            ' An IniName not listed above reaches here, and the function then ends without a
            ' Return, so the Object result is Nothing and callers must handle that value.
            Case Else
                sboldbuffer = Nothing
                Dim IntR As UInt32
                intOldR = IntR

        End Select

    End Function

    ''' <summary>
    ''' caltario.ini読込　現在
    ''' </summary>
    Public Shared Function IniNow_InitialValues(ByVal IniName As String)
        '作成日  ：  2012/02/20（月）
        '機能    ：　caltario.ini読込

        'caltario.iniがあるフォルダー名
        Dim strNowIniFileName As String = Module1.SaraPath + "\caltario.ini"

        '設定するiniの内容
        Dim strNowtemp As String = ""
        ' IniNow_InitialValues works on the same file and section as IniOld_InitialValues, but
        ' besides text keys it has three keys read as integers. intNow carries those Integer
        ' results, so this function returns either a String or an Integer inside an Object.
        Dim intNow As Integer = 0
        Dim boolNowtemp As Boolean = False


        'iniの読込結果
        Dim intNowR As UInt32

        'caltario.iniの読込結果格納変数
        Dim sbNowbuffer As New System.Text.StringBuilder(256)


        '作成日  ：  2012/02/20（月）
        '機能    ：　caltario.iniメソッドを追加

        Dim NowAPKey As String
        ' NowAPKey, NowKey and NowDef hold the section, key and default only for the
        ' GetPrivateProfileInt reads; the string reads pass literals directly.
        Dim NowKey As String
        Dim NowDef As Integer
        Dim NowR As Integer

        '各項目のiniファイルの読込

        'caltario.iniの設定読込項目

        'レポートグリッドの表示コントロール名 [frmRenkeiFileShutoku]
        Select Case IniName
            ' GKoumoku1 to GKoumoku9 each fall back to a caption numbered like the key; for
            ' example, a missing GKoumoku3 returns 区分3.
            Case "GKoumoku1"
                intNowR = modSystem.GetPrivateProfileString("Startup", "GKoumoku1", "区分1", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp
            Case "GKoumoku2"
                intNowR = modSystem.GetPrivateProfileString("Startup", "GKoumoku2", "区分2", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp
            Case "GKoumoku3"
                intNowR = modSystem.GetPrivateProfileString("Startup", "GKoumoku3", "区分3", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp
            Case "GKoumoku4"
                intNowR = modSystem.GetPrivateProfileString("Startup", "GKoumoku4", "区分4", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp
            Case "GKoumoku5"
                intNowR = modSystem.GetPrivateProfileString("Startup", "GKoumoku5", "区分5", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp
            Case "GKoumoku6"
                intNowR = modSystem.GetPrivateProfileString("Startup", "GKoumoku6", "区分6", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp
            Case "GKoumoku7"
                intNowR = modSystem.GetPrivateProfileString("Startup", "GKoumoku7", "区分7", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp
            Case "GKoumoku8"
                intNowR = modSystem.GetPrivateProfileString("Startup", "GKoumoku8", "区分8", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp
            Case "GKoumoku9"
                intNowR = modSystem.GetPrivateProfileString("Startup", "GKoumoku9", "区分9", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp
            Case "GBikou1"
                intNowR = modSystem.GetPrivateProfileString("Startup", "GBikou1", "備考1", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp
            Case "GBikou2"
                intNowR = modSystem.GetPrivateProfileString("Startup", "GBikou2", "備考2", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp

            Case "HoshiTargeted"                                                        '星小坊会単位で1単位のみ対象とする (0:複数対象者対応 1:対象2単位未満時に設定可)
                NowAPKey = "Startup"                                                    'セクション'
                NowKey = "HoshiTargeted"                                                'キー'
                NowDef = 0                                                              '取得値：初期値'
                ' GetPrivateProfileInt returns NowDef, here 0, when the key is missing, so an
                ' absent HoshiTargeted means the 0 setting. The value goes back as an Integer, not
                ' as text.
                NowR = modSystem.GetPrivateProfileInt(NowAPKey, NowKey, NowDef, strNowIniFileName)
                intNow = NowR
                Return intNow

            ' TargetedMonth and TargetedDay are returned as raw text with an empty default.
            ' Nothing here checks the 1 to 12 or 1 to 28 ranges, so a caller must convert and
            ' check the value and must expect an empty string when the key is absent.
            Case "TargetedMonth"                                                         '星小坊会対象とする月 (1～12で指定、1月～12月)
                intNowR = modSystem.GetPrivateProfileString("Startup", "TargetedMonth", "", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp
            Case "TargetedDay"                                                           '星小坊会対象とする日 (1～28で指定、1日～28日)
                intNowR = modSystem.GetPrivateProfileString("Startup", "TargetedDay", "", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp

            ' Read as text rather than through GetPrivateProfileInt: an entry of 1 returns the
            ' string 1, and an absent key returns 生前戒名 instead of 0.
            Case "SeizenKaimyou"                                                         '生前戒名を逆修戒名でチェック(0:逆修戒名でチェック 1:生前戒名でチェック)
                intNowR = modSystem.GetPrivateProfileString("Startup", "SeizenKaimyou", "生前戒名", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp

            ' SexCompute and AgeCompute follow the HoshiTargeted pattern: an integer read with
            ' default 0, with the result returned as an Integer.
            Case "SexCompute"
                NowAPKey = "Startup"
                NowKey = "SexCompute"
                NowDef = 0
                NowR = modSystem.GetPrivateProfileInt(NowAPKey, NowKey, NowDef, strNowIniFileName)
                intNow = NowR
                Return intNow

            Case "AgeCompute"
                NowAPKey = "Startup"
                NowKey = "AgeCompute"
                NowDef = 0
                NowR = modSystem.GetPrivateProfileInt(NowAPKey, NowKey, NowDef, strNowIniFileName)
                intNow = NowR
                Return intNow
            ' GakkiBikou1 and GakkiBikou2 are keys separate from GBikou1 and GBikou2 but share
            ' their default captions, so when neither pair is in the file both pairs return 備考1
            ' and 備考2.
            Case "GakkiBikou1"
                intNowR = modSystem.GetPrivateProfileString("Startup", "GakkiBikou1", "備考1", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp
            Case "GakkiBikou2"
                intNowR = modSystem.GetPrivateProfileString("Startup", "GakkiBikou2", "備考2", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp

            ' The default 檀家番号 applies only when the key is absent; a key present with an empty
            ' value returns an empty string instead.
            Case "GDankaNo"                                                              '檀家番号の表記 「特記」か「囲われ込み」で変わるケースがあり
                intNowR = modSystem.GetPrivateProfileString("Startup", "GDankaNo", "檀家番号", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp

            Case "SeizenKaimyouDate"                                                     '生前戒名の受式年月日'
                intNowR = modSystem.GetPrivateProfileString("Startup", "SeizenKaimyouDate", "生前戒名受式年月日", sbNowbuffer, sbNowbuffer.Capacity(), strNowIniFileName)
                strNowtemp = sbNowbuffer.ToString
                Return strNowtemp

            ' Unknown names end here; with no Return on this path the Object result is Nothing, as
            ' in IniOld_InitialValues.
            Case Else
                sbNowbuffer = Nothing
                Dim IntR As UInt32
                intNowR = IntR

        End Select

    End Function

End Class
