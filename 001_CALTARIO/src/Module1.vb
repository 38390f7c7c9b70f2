Imports System.Data.OleDb

''' <summary>
''' The program's shared state: the open connections, the folders, the edition flags and the values
''' one screen hands to the next. kanji, ChineseNumeralConversion, GetNenkiMei and
''' WritePrivateProfileString are VariableList's Module1, imported for the whole project.
''' </summary>
Partial Module Module1

    '■データベース接続
    Public objOleDbconnection As OleDbConnection
    ''' <summary>
    ''' Each connection field is Nothing until some other code assigns it, and module fields live
    ''' for the whole process, so every screen that uses one shares the same object and its open or
    ''' closed state.
    ''' </summary>
    Public GOleDbconnection As OleDbConnection
    Public KOleDbconnection As OleDbConnection
    Public FOleDbconnection As OleDbConnection
    Public AtenaOleDbconnection As OleDbConnection
    Public MiraiOleDbconnection As OleDbConnection
    Public ZOleDbconnection As OleDbConnection
    Public HOleDbconnection As OleDbConnection
    '出納帳のファイル（Data Source に入れるパス）
    Public KOleDbCon As String

    '■フォルダ
    Public ReadOnly Property SaraPath() As String
        Get
            ' Every folder property below is built from this value and is read again on each
            ' access, so a change to VariableList.ModuleInputData.SaraPath moves all of them at
            ' once.
            Return VariableList.ModuleInputData.SaraPath
        End Get
    End Property
    Public ReadOnly Property xlsFilePath() As String
        Get
            Return VariableList.ModuleInputData.xlsFilePath
        End Get
    End Property
    'caltario.ini のあるフォルダ
    Public Function GetAppPath() As String
        ' Returns exactly SaraPath, so the ini folder and the base of every derived folder are
        ' always the same directory.
        Return SaraPath
    End Function
    Public ReadOnly Property ReportsFilePath() As String
        Get
            ' Gives the same folder as ReportsxmlFilePath; for a SaraPath of C:\Sara both return
            ' C:\Sara\bin\Reports.
            Return SaraPath & "\bin\Reports"
        End Get
    End Property
    Public ReadOnly Property ReportsxmlFilePath() As String
        Get
            ' Same concatenation as ReportsFilePath, so report files and their xml share one
            ' folder.
            Return SaraPath & "\bin\Reports"
        End Get
    End Property
    Public ReadOnly Property ImagesFilePath() As String
        Get
            Return SaraPath & "\bin\Images"
        End Get
    End Property
    Public ReadOnly Property xlsUserFilePath() As String
        Get
            Return SaraPath & "\xls_user"
        End Get
    End Property
    Public ReadOnly Property picFilePath() As String
        Get
            Return SaraPath & "\pic"
        End Get
    End Property
    Public ReadOnly Property DelBackupFilePath() As String
        Get
            ' Unlike the other folder properties this one ends with a backslash, so callers append
            ' a file name directly rather than adding a separator.
            Return SaraPath & "\DelBackUp\"
        End Get
    End Property
    'エディションファイル（SaraConfig & AppSoftID & ".ini"）の前半
    Public ReadOnly Property SaraConfig() As String
        Get
            ' The trailing backslash lets SaraConfig & AppSoftID & ".ini" name a file inside
            ' SaraPath without another separator.
            Return SaraPath & "\"
        End Get
    End Property
    '機能限定版の購入申込ページ
    Public SaraOrderAddress As String = "http://www.vendor.example"

    '■エディション
    Public AppSoftID As String = ""
    Public AppSoftName As String = ""
    ''' <summary>
    ''' These edition flags are plain Booleans, so each one stays False until some code sets it.
    ''' </summary>
    Public AppHoshi As Boolean
    Public AppEidai As Boolean
    Public AppJiten As Boolean
    Public AppBonji As Boolean
    Public AppRokuyo As Boolean
    Public AppIhai As Boolean
    Public AppEcho As Boolean
    Public AppXmlConvert As Boolean
    Public Appfilelink As Boolean
    Public AppTanagyo As Boolean
    Public HoshiSexCompute As String

    '■出納帳の種類（clsCashbookDatabaseInformation.GetsTheDatabaseIdCashbook が入れる番号）
    Public SARASoftName As Integer
    ''' <summary>
    ''' SARASoftName holds the number that KaikeiIniNo maps to a KaikeiN key; its values line up
    ''' with the SARASoft members below.
    ''' </summary>
    Public MSummary As Boolean
    Public SuitouKaikeiName As String = ""
    Public intGridRow As Integer

    ''' <summary>
    ''' SystemType, eSoftCode and SARASoft use the same numbers for their shared values, for example
    ''' 25 in all three, but not the same gaps: SystemType has no 1, 5, 6, 7 or 15, and SARASoft
    ''' alone has 5.
    ''' </summary>
    Public Enum SystemType
        Keiri = 0
        E_Sire = 2
        Paperwork = 3
        Zaisan = 4
        Kanden = 8
        OverHaul = 9
        MoldCal = 10
        META = 11
        Gpal = 12
        TRC = 13
        UnCollecter = 14
        BlueMoon = 16
        Karihensai = 17
        YTC = 18
        KKCL = 19
        KNFS = 20
        KKN = 21
        HOPE = 22
        SQK = 23
        KFB = 24
        SHFD = 25
    End Enum

    Public Enum eSoftCode
        Kari = 0
        KeiriA = 2
        KeiriB = 3
        Zaisan = 4
        FileLink = 6
        KeiriC = 8
        KeiriD = 9
        KeiriE = 10
        KeiriF = 11
        KeiriG = 12
        KeiriH = 13
        KeiriI = 14
        KeiriJ = 16
        KeiriK = 17
        KeiriL = 18
        KeiriM = 19
        KeiriN = 20
        KeiriO = 21
        KeiriP = 22
        KeiriQ = 23
        KeiriR = 24
        KeiriS = 25
    End Enum

    Public Enum SARASoft
        Soumu = 0
        Keiri = 2
        Keiri_B = 3
        Zaisan = 4
        Kyousai = 5
        KOBE = 6
        Keiri_C = 8
        Keiri_D = 9
        Keiri_E = 10
        Keiri_F = 11
        Keiri_G = 12
        Keiri_H = 13
        Keiri_I = 14
        Keiri_J = 16
        Keiri_K = 17
        Keiri_L = 18
        Keiri_M = 19
        Keiri_N = 20
        Keiri_O = 21
        Keiri_P = 22
        Keiri_Q = 23
        Keiri_R = 24
        Keiri_S = 25
    End Enum

    '■画面間の受け渡し
    Public FormName As String = ""
    Public FormName2 As String = ""
    Public FormName3 As String = ""
    Public FormName4 As String = ""
    Public Schedule_ScreenName As String = ""
    Public SortFormName As String = ""
    Public ChikanFormName As String = ""
    Public KB As Boolean
    Public UpdateKB As Boolean
    Public UpdateKB_Believer As Boolean
    Public OldNewBelieverNew As Boolean
    Public ID As Long
    Public SearchMstNo As Integer
    Public SearchMstName As String = ""
    Public BikouFormID As Integer
    Public BikouNo As Integer
    Public ReferenceText As String = ""
    Public ReferenceText2 As String = ""
    Public CameraNo As String = ""
    Public PicId As String = ""
    Public LabelDate As String = ""
    ''' <summary>
    ''' Today is evaluated once, when the module's fields are initialized, so the default does not
    ''' move forward if the program runs past midnight.
    ''' </summary>
    Public CalendarBaseDate As Date = Today
    Public fromFG As Boolean
    Public MKamokuID As Long
    Public MKamokuKB As Boolean
    Public KaikeiMeisaiID As Long
    Public KaikeiHouseNo As String = ""
    Public KaikeiSetainushi As String = ""
    Public KRHouseNo As String = ""
    Public KRSetainushi As String = ""
    ''' <summary>
    ''' Declared As Object, so it can hold a value of any type and is Nothing until assigned.
    ''' </summary>
    Public KRKingaku As Object

    '■並べ替え
    Public SortSaveBel As String = ""
    Public SortSaveBiboroku As String = ""
    Public SortSaveGakki As String = ""
    Public SortSaveGenzai As String = ""
    Public SortSaveHoshi As String = ""
    Public SortSaveKeiri As String = ""
    Public SortSaveNenki As String = ""
    Public SortSaveOld As String = ""
    Public SortSaveOldCheck As String = ""
    Public SortSaveSchedule As String = ""

    '■寺院情報（INIFileRead が入れる）
    Public TeraPost As String = ""
    Public TeraAddress As String = ""
    Public Sangou As String = ""
    Public CultShuuha As String = ""
    Public TeraTel As String = ""
    Public TeraTel2 As String = ""
    Public TeraTel3 As String = ""
    Public TeraFax As String = ""
    Public JPTeraTel As String = ""
    Public JPTeraFax As String = ""

    '■印刷画面へ渡す値
    Public PrintfromFG As String = ""
    Public PrintfromFormName As String = ""
    Public PrintfromKana As Boolean
    Public PrintfromDate As String = ""
    Public PrintfromTekiyou As String = ""
    Public PrintfromKeisho As String = ""
    Public PrintfromRyoushuDate As String = ""
    Public PrintfromRyoushuTitle As String = ""
    Public PrintfromToubaKingaku As String = ""
    Public PrintStartDate As String = ""
    Public PrintEndDate As String = ""
    Public PrintTacHouseNo As String = ""
    Public PrintTacChiku As String = ""
    Public PrintPatternKB As Integer
    Public PrintChuuinFileName As String = ""
    '領収書
    Public RDate As String = ""
    Public RKingaku1 As String = ""
    Public RKingaku2 As String = ""
    Public RName As String = ""
    Public RUchiwake1 As String = ""
    Public RUchiwake2 As String = ""
    Public RUchiwake3 As String = ""
    Public RUchiwake4 As String = ""
    Public RUchiwake5 As String = ""
    Public RUchiwake6 As String = ""
    Public RYakushoku As String = ""
    Public RChiku As Boolean
    '所轄庁への書類
    Public SakuDaimusha As String = ""
    Public SakuJigyou As String = ""
    Public SakuKeidai As String = ""
    Public SakuMyouji As String = ""
    Public SakuName As String = ""
    Public SakuShuushi As String = ""
    Public SakuTeishutuDate As String = ""
    Public SakuTeishutusaki As String = ""
    Public SakuJyuushoku As String = ""
    Public SakuHoukatu As String = ""
    Public SakuStartDate As String = ""
    Public SakuEndDate As String = ""
    '年忌・中陰
    Public NenkiNendo As String = ""
    Public HouyouTaisho As String = ""
    Public HoshiNendoSeireki As String = ""
    Public HoshiNendoWareki As String = ""
    Public Kaimyou As String = ""
    Public KaimyouKana As String = ""
    Public Zokumyou As String = ""
    Public Zokugara As String = ""
    Public Seshu As String = ""
    Public Kyounen As String = ""
    Public Meinichi As String = ""
    Public MeinichiTukiHi As String = ""
    ''' <summary>
    ''' Until assigned, this holds the Date default of 1 January of year 1, not today.
    ''' </summary>
    Public MeinichiDate As Date
    Public ChuuinGappi As String = ""
    Public ChuuinWareki As String = ""
    Public NenDay As String = ""
    Public NenWeek As String = ""
    Public NYear As String = ""
    Public DeathTreatmentFg As Boolean
    Public OwnerSeireki As String = ""
    Public OwnerMonth As String = ""
    Public OwnerDay As String = ""
    Public OwnerJapanYear As String = ""
    ''' <summary>
    ''' The bound 9 gives ten elements, indexed 0 through 9.
    ''' </summary>
    Public dtSetMeiniti(9) As Date
    ''' <summary>
    ''' Both ArrayLists are Nothing until code creates them, so they must be assigned before items
    ''' are added.
    ''' </summary>
    Public clsChuuin As ArrayList
    Public clsNenki As ArrayList
    ''' <summary>
    ''' These three lines each declare fourteen String fields, suffixed 1 through 70, with no
    ''' initializer, so unlike most strings here they start as Nothing.
    ''' </summary>
    Public NName1, NName3, NName7, NName13, NName17, NName23, NName25, NName27, NName33, NName37, NName43, NName47, NName50, NName70 As String
    Public NDay1, NDay3, NDay7, NDay13, NDay17, NDay23, NDay25, NDay27, NDay33, NDay37, NDay43, NDay47, NDay50, NDay70 As String
    Public NYear1, NYear3, NYear7, NYear13, NYear17, NYear23, NYear25, NYear27, NYear33, NYear37, NYear43, NYear47, NYear50, NYear70 As String

    '■オリジナル伝票の設定（caltario.ini の KaikeiN… キー）
    ''' <summary>
    ''' The N of the KaikeiN… keys for the installed edition, as frmItemSetting.FormInitDataSet reads them: 1-3 as
    ''' they are, 8-14 give 4-10, 16-25 give 11-20; 0 for an edition with no original slip.
    ''' </summary>
    Public Function KaikeiIniNo() As Integer
        ' The three ranges skip 4 to 7 and 15, so the results run without gaps from 1 to 20.
        Select Case SARASoftName
            Case 1 To 3
                Return SARASoftName
            ' Subtracting 4 carries on after 3: a value of 8 gives 4 and 14 gives 10.
            Case 8 To 14
                Return SARASoftName - 4
            ' Subtracting 5 carries on after 10: a value of 16 gives 11, 20 gives 15 and 25 gives
            ' 20.
            Case 16 To 25
                Return SARASoftName - 5
            Case Else
                ' Reached for 0, 4 to 7, 15, negatives and anything above 25.
                Return 0
        End Select
    End Function
End Module
