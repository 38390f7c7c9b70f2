' Shows one Monday-to-Sunday week of schedule entries in seven label/text-box pairs: each label
' carries the day number, weekday, rokuyou and any holiday name, and each text box lists that
' day's entries. The shared date tm_ptr is the week anchor; Load sets it, the navigation buttons
' shift it by a week or a month, and every change ends with Set_CalenderWeek redrawing from it.
' Clicking a day stores that day's date in the shared LabelDate, opens the modal edit form, then
' redraws. The print button fills a spreadsheet template from the controls as currently shown and
' previews it.
Option Strict Off
Option Explicit On 
Imports System.IO
Imports VB = Microsoft.VisualBasic
Public Class frmScheduleWeek

    ''' <summary>
    ''' Index 0 is Monday and index 6 is Sunday, both here and in lblCal; Set_CalenderWeek relies on
    ''' that fixed order when it places rows.
    ''' </summary>
    Private TxtCal(6) As TextBox                        ' ペイン用テキストボックスコントロール配列
    ''' <summary>
    ''' Each label's Tag holds the Date of its pane, and the click handlers read the clicked day
    ''' from it.
    ''' </summary>
    Private lblCal(6) As Label                          ' ペインラベルコントロール配列
    ''' <summary>
    ''' Shared, so all instances of this form use one value; it is set True before the edit form
    ''' opens and is read by the Activated handler.
    ''' </summary>
    Private Shared EditLineFlg As Boolean = False       ' スケール設定行クリック時処理用フラグ

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

    End Sub

    '--------------------------------------------------------------------------------
    '　機能：オンラインヘルプメニュークリックイベントプロシージャー
    '　引数：sender　：イベントソース
    '　　　：e　　　 ：イベントパラメータ
    '　説明：
    '--------------------------------------------------------------------------------
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' ブラウザを起動する
        System.Diagnostics.Process.Start("http://help.example")
    End Sub

    '------------------------------------------------------------------------------------
    '　機能：遠隔サポートプログラムの起動
    '　引数：sender　：イベントソース
    '　　　：e　　　 ：イベントパラメータ
    '　説明：
    '------------------------------------------------------------------------------------
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

        Dim ExePath As String
        Dim FullPath As String
        '遠隔サポートプログラムの存在がチェック
        ExePath = "C:\CALTARIO\enkaku.exe"
        FullPath = IO.Path.GetFullPath(ExePath)
        If Not IO.File.Exists(ExePath) Then
            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", "遠隔サポートプログラム", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Shell(ExePath, AppWinStyle.NormalFocus)
        End If

    End Sub

    Private Sub frmScheduleWeek_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim td As Date                  ' 二次処理＞奇数月暦日付変数

        ' td is assigned again from CalendarBaseDate below, so that later value is the one handed
        ' to tm_ptr.
        td = CDate(kijundate.ToShortDateString)
        ' The week shown starts from CalendarBaseDate too (td, handed on through tm_ptr below).
        targetYear = CalendarBaseDate.Year
        td = CalendarBaseDate.ToShortDateString


        ' ペインラベルコントロール配列の設定
        lblCal(0) = Label1
        ' The arrays are filled before handlers are attached and before the first redraw, since
        ' both index into them.
        lblCal(1) = Label2
        lblCal(2) = Label3
        lblCal(3) = Label4
        lblCal(4) = Label5
        lblCal(5) = Label6
        lblCal(6) = Label7

        ' ペイン用テキストボックスコントロール配列の設定
        TxtCal(0) = TextBox1
        TxtCal(1) = TextBox2
        TxtCal(2) = TextBox3
        TxtCal(3) = TextBox4
        TxtCal(4) = TextBox5
        TxtCal(5) = TextBox6
        TxtCal(6) = TextBox7

        Dim Index As Integer
        ' ペインコントロールイベントの設定
        For Index = 0 To 6
            ' Labels and text boxes share one handler per kind; the clicked day is found from the
            ' sender, not from which control raised the event.
            AddHandler lblCal(Index).Click, AddressOf lblCal_Click
            AddHandler TxtCal(Index).Click, AddressOf TxtCal_Click
        Next

        ' カレンダー設定
        tm_ptr = td
        ' tm_ptr is kept as the week anchor so that navigation and redraw after editing reuse it.
        Set_CalenderWeek(tm_ptr)

    End Sub

    '--------------------------------------------------------------------------------
    '　機能：カレンダー設定
    '　引数：
    '　戻値：
    '　機能：カレンダー設定
    '--------------------------------------------------------------------------------
    Private Sub Set_CalenderWeek(ByVal BaseDate As Date)

        ' Builds the whole week view from BaseDate: computes the Monday-start week, labels each
        ' day, loads entries for those seven days from the Schedule table, then marks holidays.
        Dim adp As System.Data.OleDb.OleDbDataAdapter
        Dim DateStart As Date
        Dim nCalendarWeek As Long               ' カレンダー曜日
        Dim nCalendarDay As Long                ' カレンダー日
        Dim SelectWeekDays As Integer
        Dim dDay As Long
        Dim Index As Long
        Dim JN As Long
        Dim ZenDate As Date
        Dim ws_Date As String
        Dim strErr As String
        Dim K_Date As String
        Dim yyyy As Integer
        Dim DateEnd As Date
        Dim ds As DataSet
        Dim lngIndex As Integer
        Dim Naiyou_Str() As String

        Dim ii1 As Integer                      ' 期間用ループカウンタ
        Dim sd1 As Date                         ' 期間用開始日付
        Dim sd2 As Date                         ' 期間用開始日付
        Dim sd3 As Date                         ' 期間用終了日付
        Dim sd4 As Date
        Dim sd5 As Date
        Dim sd6 As Date
        Dim sd7 As Date                         ' 期間用終了日付
        Dim Youbi As Integer
        Dim Temp_D As Date
        Dim ENG As String                       ' 元号
        Dim EngNen As Integer                   ' 元号用年
        Dim wStart As Date
        Dim wBase As Date
        Dim wEndDate As Date


        ' The era year is the calendar year minus the offset for the range BaseDate falls in, so a
        ' base year one past the offset gives era year 1; a date before the first range matches no
        ' case and leaves ENG unset.
        Select Case BaseDate
            Case CDate("1868/10/23") To CDate("1912/07/29")
                ENG = "明治"
                EngNen = BaseDate.Year - 1867
            Case CDate("1912/07/30") To CDate("1926/12/24")
                ENG = "大正"
                EngNen = BaseDate.Year - 1911
            Case CDate("1926/12/25") To CDate("1989/01/07")
                ENG = "昭和"
                EngNen = BaseDate.Year - 1925
            Case CDate("1989/01/08") To CDate("2019/04/30")
                ENG = "平成"
                EngNen = BaseDate.Year - 1988
            Case Is >= CDate("2019/05/01")
                ENG = "令和"
                EngNen = BaseDate.Year - 2018
        End Select

        ' カレンダーの開始日付を求める
        Select Case Weekday(BaseDate, FirstDayOfWeek.Sunday)
            ' Weekday with Sunday as first day returns 1 for Sunday up to 7 for Saturday, the same
            ' numbers as the FirstDayOfWeek members, so each case moves back to Monday. For
            ' example a Thursday goes back 3 days to start and forward 3 days to end, and a Sunday
            ' goes back 6 days and is itself the end.
            Case FirstDayOfWeek.Monday
                wStart = BaseDate
                wEndDate = DateAdd("d", 6, BaseDate)
            Case FirstDayOfWeek.Tuesday
                wStart = DateAdd("d", -1, BaseDate)
                wEndDate = DateAdd("d", 5, BaseDate)
            Case FirstDayOfWeek.Wednesday
                wStart = DateAdd("d", -2, BaseDate)
                wEndDate = DateAdd("d", 4, BaseDate)
            Case FirstDayOfWeek.Thursday
                wStart = DateAdd("d", -3, BaseDate)
                wEndDate = DateAdd("d", 3, BaseDate)
            Case FirstDayOfWeek.Friday
                wStart = DateAdd("d", -4, BaseDate)
                wEndDate = DateAdd("d", 2, BaseDate)
            Case FirstDayOfWeek.Saturday
                wStart = DateAdd("d", -5, BaseDate)
                wEndDate = DateAdd("d", 1, BaseDate)
            Case FirstDayOfWeek.Sunday
                wStart = DateAdd("d", -6, BaseDate)
                wEndDate = BaseDate
        End Select

        ' sd1 to sd7 are the Monday to Sunday dates of the shown week, built from wStart rather
        ' than BaseDate, so every base date in the same week gives the same seven days.
        sd1 = wStart
        sd2 = DateAdd("d", 1, wStart)
        sd3 = DateAdd("d", 2, wStart)
        sd4 = DateAdd("d", 3, wStart)
        sd5 = DateAdd("d", 4, wStart)
        sd6 = DateAdd("d", 5, wStart)
        sd7 = DateAdd("d", 6, wStart)

        ' マウスカーソル砂時計表示
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Blanks the text, the Tag and the label colours, so entries from the previous week are
        ' not appended to below.
        CalanderClear()

        yyyy = BaseDate.Year

        ' 開始曜日位置を取得
        nCalendarWeek = Weekday(BaseDate, FirstDayOfWeek.Sunday) - 1
        ' nCalendarWeek is Weekday minus 1, so it falls in the range 0 to 6.
        If nCalendarWeek = 7 Then
            nCalendarWeek = 0
        End If
        ' 月末を取得
        ZenDate = DateAdd("m", 1, DateSerial(BaseDate.Year, BaseDate.Month, (1)))
        ' The month end is found as the first day of the next month minus one day, which also
        ' covers leap-year February.
        DateStart = CDate(ZenDate.ToShortDateString)
        ZenDate = DateAdd("d", -1, DateStart)

        ' 月末の日付を取得
        nCalendarDay = ZenDate.Day + nCalendarWeek - 1

        ' Weekdays Monday to Friday (indices 0 to 4) are drawn white; Saturday and Sunday get
        ' their own label colours just after.
        Index = 0

        ' カレンダー項目用軜一色設定
        Do While Index <> 5        ' 2004/03/13 月曜始まり
            lblCal(Index).BackColor = System.Drawing.Color.White                '日付ラベル
            TxtCal(Index).BackColor = System.Drawing.Color.White                '内容テキストボックス
            lblCal(Index).ForeColor = System.Drawing.Color.Black                '日付ラベル文字色
            Index = Index + 1
        Loop

        lblCal(5).BackColor = System.Drawing.Color.CadetBlue        '土曜日
        TxtCal(5).BackColor = System.Drawing.Color.White    ' 2004/03/13
        lblCal(5).ForeColor = System.Drawing.Color.Black
        lblCal(6).BackColor = System.Drawing.Color.LightCoral           '日曜日
        TxtCal(6).BackColor = System.Drawing.Color.White     ' 2004/03/13
        lblCal(6).ForeColor = System.Drawing.Color.Black

        ' Same steps for every pane: store the Date in Tag for the click handlers, look up the
        ' rokuyou, turn the text red for 友引, then write day number, weekday and rokuyou.
        lblCal(0).Tag = sd1
        ws_Date = sd1.ToShortDateString
        ' The range test compares strings, so it holds only while the short-date format is year
        ' first with zero-padded month and day. Dates inside it take the rokuyou from
        ' InitialValues, and all others are computed by getRokuyou.
        Select Case ws_Date
            '2015/10/30 -懺悔滅罪諸宗得脱法会開闢式法要日- 連続庚申の日 AddStart
            Case "2017/02/01" To "2017/03/31"
                K_Date = InitialValues.IniRokuyo_InitialValues(ws_Date)
            Case Else
                K_Date = getRokuyou(DateSerial(Year(sd1), Month(sd1), sd1.Day))
                '2015/10/30 -懺悔滅罪諸宗得脱法会開闢式法要日- 連続庚申の日 AddEnd
        End Select
        ' The red set here stays only until the holiday check below, which changes the back colour
        ' but not this fore colour.
        If K_Date = "友引" Then
            lblCal(0).ForeColor = System.Drawing.Color.Red
        End If
        lblCal(0).Text = sd1.Day.ToString + "日(月)" + K_Date

        lblCal(1).Tag = sd2
        ws_Date = sd2.ToShortDateString
        Select Case ws_Date
            '2015/10/30 -懺悔滅罪諸宗得脱法会開闢式法要日- 連続庚申の日 AddStart
            Case "2017/02/01" To "2017/03/31"
                K_Date = InitialValues.IniRokuyo_InitialValues(ws_Date)
            Case Else
                K_Date = getRokuyou(DateSerial(Year(sd2), Month(sd2), sd2.Day))
                '2015/10/30 -懺悔滅罪諸宗得脱法会開闢式法要日- 連続庚申の日 AddEnd
        End Select
        If K_Date = "友引" Then
            lblCal(1).ForeColor = System.Drawing.Color.Red
        End If
        lblCal(1).Text = sd2.Day.ToString + "日(火)" + K_Date

        lblCal(2).Tag = sd3
        ws_Date = sd3.ToShortDateString
        Select Case ws_Date
            '2015/10/30 -懺悔滅罪諸宗得脱法会開闢式法要日- 連続庚申の日 AddStart
            Case "2017/02/01" To "2017/03/31"
                K_Date = InitialValues.IniRokuyo_InitialValues(ws_Date)
            Case Else
                K_Date = getRokuyou(DateSerial(Year(sd3), Month(sd3), sd3.Day))
                '2015/10/30 -懺悔滅罪諸宗得脱法会開闢式法要日- 連続庚申の日 AddEnd
        End Select
        If K_Date = "友引" Then
            lblCal(2).ForeColor = System.Drawing.Color.Red
        End If
        lblCal(2).Text = sd3.Day.ToString + "日(水)" + K_Date

        lblCal(3).Tag = sd4
        ws_Date = sd4.ToShortDateString
        Select Case ws_Date
            '2015/10/30 -懺悔滅罪諸宗得脱法会開闢式法要日- 連続庚申の日 AddStart
            Case "2017/02/01" To "2017/03/31"
                K_Date = InitialValues.IniRokuyo_InitialValues(ws_Date)
            Case Else
                K_Date = getRokuyou(DateSerial(Year(sd4), Month(sd4), sd4.Day))
                '2015/10/30 -懺悔滅罪諸宗得脱法会開闢式法要日- 連続庚申の日 AddEnd
        End Select
        If K_Date = "友引" Then
            lblCal(3).ForeColor = System.Drawing.Color.Red
        End If
        lblCal(3).Text = sd4.Day.ToString + "日(木)" + K_Date

        lblCal(4).Tag = sd5
        ws_Date = sd5.ToShortDateString
        Select Case ws_Date
            '2015/10/30 -懺悔滅罪諸宗得脱法会開闢式法要日- 連続庚申の日 AddStart
            Case "2017/02/01" To "2017/03/31"
                K_Date = InitialValues.IniRokuyo_InitialValues(ws_Date)
            Case Else
                K_Date = getRokuyou(DateSerial(Year(sd5), Month(sd5), sd5.Day))
                '2015/10/30 -懺悔滅罪諸宗得脱法会開闢式法要日- 連続庚申の日 AddEnd
        End Select
        If K_Date = "友引" Then
            lblCal(4).ForeColor = System.Drawing.Color.Red
        End If
        lblCal(4).Text = sd5.Day.ToString + "日(金)" + K_Date

        lblCal(5).Tag = sd6
        ws_Date = sd6.ToShortDateString
        Select Case ws_Date
            '2015/10/30 -懺悔滅罪諸宗得脱法会開闢式法要日- 連続庚申の日 AddStart
            Case "2017/02/01" To "2017/03/31"
                K_Date = InitialValues.IniRokuyo_InitialValues(ws_Date)
            Case Else
                K_Date = getRokuyou(DateSerial(Year(sd6), Month(sd6), sd6.Day))
                '2015/10/30 -懺悔滅罪諸宗得脱法会開闢式法要日- 連続庚申の日 AddEnd
        End Select
        If K_Date = "友引" Then
            lblCal(5).ForeColor = System.Drawing.Color.Red
        End If
        lblCal(5).Text = sd6.Day.ToString + "日(土)" + K_Date

        lblCal(6).Tag = sd7
        ws_Date = sd7.ToShortDateString
        Select Case ws_Date
            '2015/10/30 -懺悔滅罪諸宗得脱法会開闢式法要日- 連続庚申の日 AddStart
            Case "2017/02/01" To "2017/03/31"
                K_Date = InitialValues.IniRokuyo_InitialValues(ws_Date)
            Case Else
                K_Date = getRokuyou(DateSerial(Year(sd7), Month(sd7), sd7.Day))
                '2015/10/30 -懺悔滅罪諸宗得脱法会開闢式法要日- 連続庚申の日 AddEnd
        End Select
        If K_Date = "友引" Then
            lblCal(6).ForeColor = System.Drawing.Color.Red
        End If
        lblCal(6).Text = sd7.Day.ToString + "日(日)" + K_Date

        ' データベースオープン
        ds = New DataSet

        ' データベース内容取り出し
        Try
            ' OleDb parameters are matched by position, not by name, so the start parameter must
            ' be added before the end parameter. Ordering by date, start and end time lists each
            ' day's entries in time order.
            adp = New System.Data.OleDb.OleDbDataAdapter("SELECT * from Schedule WHERE ScheDate Between ? And ? ORDER BY Schedate, StartTime, EndTime", objOleDbconnection)
            adp.SelectCommand.Parameters.Add("@StartDate", System.Data.OleDb.OleDbType.Date).Value = sd1.Date
            ' The end bound is the last second of Sunday, so entries with a time part on that day
            ' are still inside the range.
            adp.SelectCommand.Parameters.Add("@EndDate", System.Data.OleDb.OleDbType.Date).Value = sd7.Date.AddDays(1).AddSeconds(-1)
            adp.Fill(ds, "Schedule")

            With ds.Tables("Schedule")
                If .DefaultView.Count <> 0 Then


                    For Index = 0 To .DefaultView.Count - 1

                        ' Rows with empty content are skipped, so a house name with no content
                        ' adds no line.
                        If Len(.DefaultView(Index).Item("Naiyou").ToString) <> 0 Then
                            ' The pane is chosen from the row's weekday, Monday to pane 0 and
                            ' Sunday to pane 6. Each entry adds "・", the house name, the content
                            ' and a line break to the pane's text.
                            Select Case Weekday(CDate(.DefaultView(Index).Item("ScheDate").ToString), FirstDayOfWeek.Sunday)
                                ' 2004/03/13 ペイン位置変更
                                Case FirstDayOfWeek.Monday      ' 月曜日
                                    TxtCal(0).Text = TxtCal(0).Text.ToString _
                                        + "・" + .DefaultView(Index).Item("HouseName").ToString _
                                        + .DefaultView(Index).Item("Naiyou").ToString + vbCrLf
                                Case FirstDayOfWeek.Tuesday     ' 火曜日
                                    TxtCal(1).Text = TxtCal(1).Text.ToString _
                                        + "・" + .DefaultView(Index).Item("HouseName").ToString _
                                        + .DefaultView(Index).Item("Naiyou").ToString + vbCrLf
                                Case FirstDayOfWeek.Wednesday       ' 水曜日
                                    TxtCal(2).Text = TxtCal(2).Text.ToString _
                                        + "・" + .DefaultView(Index).Item("HouseName").ToString _
                                        + .DefaultView(Index).Item("Naiyou").ToString + vbCrLf
                                Case FirstDayOfWeek.Thursday        ' 木曜日
                                    TxtCal(3).Text = TxtCal(3).Text.ToString _
                                        + "・" + .DefaultView(Index).Item("HouseName").ToString _
                                        + .DefaultView(Index).Item("Naiyou").ToString + vbCrLf
                                Case FirstDayOfWeek.Friday      ' 金曜日
                                    TxtCal(4).Text = TxtCal(4).Text.ToString _
                                        + "・" + .DefaultView(Index).Item("HouseName").ToString _
                                        + .DefaultView(Index).Item("Naiyou").ToString + vbCrLf
                                Case FirstDayOfWeek.Saturday        ' 土曜日
                                    TxtCal(5).Text = TxtCal(5).Text.ToString _
                                        + "・" + .DefaultView(Index).Item("HouseName").ToString _
                                        + .DefaultView(Index).Item("Naiyou").ToString + vbCrLf
                                Case FirstDayOfWeek.Sunday      ' 日曜日
                                    TxtCal(6).Text = TxtCal(6).Text.ToString _
                                        + "・" + .DefaultView(Index).Item("HouseName").ToString _
                                        + .DefaultView(Index).Item("Naiyou").ToString + vbCrLf
                            End Select

                        End If
                    Next Index
                End If
            End With
        Catch exp As Exception
            ' On failure the rest of the method (holiday marking and the header date) is skipped,
            ' and the cursor is reset here because the last lines are not reached; Finally still
            ' runs after Exit Sub.
            MessageBox.Show(exp.Message, "データ設定")
            objOleDbconnection.Close()
            adp.Dispose()
            ds.Dispose()
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        Finally
            ' The shared connection is closed after every load, so any other use of it must open
            ' it again.
            If Not objOleDbconnection Is Nothing Then
                objOleDbconnection.Close()
            End If
            adp.Dispose()
            ds.Dispose()
        End Try


        ' 休日をカレンダーラベルに設定する
        K_Date = chkHollyday(sd1)
        ' chkHollyday returns a non-empty name for a holiday; that day's label turns light coral
        ' like Sunday, even on Saturday, and the name goes on a second line.
        If Len(K_Date) > 0 Then
            lblCal(0).BackColor = System.Drawing.Color.LightCoral  '日曜日
            lblCal(0).Text = lblCal(0).Text + vbCrLf + K_Date
        End If
        K_Date = chkHollyday(sd2)
        If Len(K_Date) > 0 Then
            lblCal(1).BackColor = System.Drawing.Color.LightCoral  '日曜日
            lblCal(1).Text = lblCal(1).Text + vbCrLf + K_Date
        End If
        K_Date = chkHollyday(sd3)
        If Len(K_Date) > 0 Then
            lblCal(2).BackColor = System.Drawing.Color.LightCoral  '日曜日
            lblCal(2).Text = lblCal(2).Text + vbCrLf + K_Date
        End If
        K_Date = chkHollyday(sd4)
        If Len(K_Date) > 0 Then
            lblCal(3).BackColor = System.Drawing.Color.LightCoral  '日曜日
            lblCal(3).Text = lblCal(3).Text + vbCrLf + K_Date
        End If
        K_Date = chkHollyday(sd5)
        If Len(K_Date) > 0 Then
            lblCal(4).BackColor = System.Drawing.Color.LightCoral  '日曜日
            lblCal(4).Text = lblCal(4).Text + vbCrLf + K_Date
        End If
        K_Date = chkHollyday(sd6)
        If Len(K_Date) > 0 Then
            lblCal(5).BackColor = System.Drawing.Color.LightCoral  '日曜日
            lblCal(5).Text = lblCal(5).Text + vbCrLf + K_Date
        End If
        K_Date = chkHollyday(sd7)
        If Len(K_Date) > 0 Then
            lblCal(6).BackColor = System.Drawing.Color.LightCoral  '日曜日
            lblCal(6).Text = lblCal(6).Text + vbCrLf + K_Date
        End If

        ' マウスカーソル砂時計消去
        Cursor = System.Windows.Forms.Cursors.Default

        ' Shows the Monday date; the print routines copy this text as the report title.
        lblYear.Text = Format(sd1, "yyyy/MM/dd")
    End Sub

    '--------------------------------------------------------------------------------
    '　機能：カレンダークリア
    '　引数：無し
    '　戻値：無し
    '　機能：カレンダーを見た目クリアする
    '--------------------------------------------------------------------------------
    Private Sub CalanderClear()

        ' Clears the seven panes to a blank look; Set_CalenderWeek calls it itself, so the
        ' navigation handlers' extra call only clears the panes one more time.
        Dim Index As Integer

        '見た目の曜日、日、内容をクリアする
        For Index = 0 To 6
            ' Tag becomes Integer 0 here and gets a Date again only when Set_CalenderWeek runs.
            lblCal(Index).Tag = 0
            lblCal(Index).Text = ""
            TxtCal(Index).Text = ""
            lblCal(Index).BackColor = System.Drawing.Color.White        ' 日付欄背景色
            lblCal(Index).ForeColor = System.Drawing.Color.Black        ' 日付欄前景色
        Next

    End Sub

    '--------------------------------------------------------------------------------
    '　機能：スケジュール設定ラベルクリックイベントプロシージャー
    '　引数：sender　：イベントソース
    '　　　：e　　　 ：イベントパラメータ
    '　説明：
    '--------------------------------------------------------------------------------
    Private Sub lblCal_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' ペイン設定対象の日をグローバル変数にセット(ラベルのTagがその日)
        LabelDate = CType(CType(sender, Label).Tag, Date).ToShortDateString

        ' スケール設定行クリック時処理用フラグをTRUEにセット
        EditLineFlg = True

        ' スケール設定用(スケジュール設定専用)フォームを起動
        Dim wkfrmScheduleEdit As New frmScheduleEdit()
        ' The dialog is modal, so the redraw after Dispose runs only once editing has finished and
        ' shows what was saved.
        wkfrmScheduleEdit.ShowDialog(Me)
        wkfrmScheduleEdit.Dispose()
        ' 編集後の週を再表示する
        Set_CalenderWeek(tm_ptr)

    End Sub

    '--------------------------------------------------------------------------------
    '　機能：スケジュール設定ラベルクリックイベントプロシージャー
    '　引数：sender　：イベントソース
    '　　　：e　　　 ：イベントパラメータ
    '　説明：
    '--------------------------------------------------------------------------------
    Private Sub TxtCal_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Finds the clicked day from the text box's name instead of from a Tag, then opens the
        ' same edit flow as a label click.
        Dim controlName As String
        Dim index As Integer

        ' The name must follow the pattern TextBox1 to TextBox7 for the index below: character 8
        ' of "TextBox3" is "3", giving index 2, Wednesday.
        controlName = CType(sender, TextBox).Name.ToString

        ' If the name does not parse or the label Tag is not a Date, the error is ignored and
        ' LabelDate keeps its previous value, yet the edit form still opens.
        Try
            ' ペイン用テキストボックスコントロールのインデックスを取得
            index = CType(Mid(controlName, 8, 1), Integer) - 1

            ' ペイン設定対象の日をグローバル変数にセット(スケジュール設定専用)フォームから参照する為)
            LabelDate = (CType(lblCal(index).Tag, Date).ToShortDateString)

        Catch ex As Exception

        End Try

        ' スケール設定行クリック時処理用フラグをTRUEにセット
        EditLineFlg = True

        ' スケール設定用(スケジュール設定専用)フォームを起動
        Dim wkfrmScheduleEdit As New frmScheduleEdit()
        ' The form is disposed right after closing, and the week is read again from tm_ptr.
        wkfrmScheduleEdit.ShowDialog(Me)
        wkfrmScheduleEdit.Dispose()
        ' 編集後の週を再表示する
        Set_CalenderWeek(tm_ptr)

    End Sub

    '--------------------------------------------------------------------------------
    '　機能：前の週へクリックイベントプロシージャー
    '　引数：sender　：イベントソース
    '　　　：e　　　 ：イベントパラメータ
    '　説明：
    '--------------------------------------------------------------------------------
    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' The Click handlers put back the normal image after the MouseDown handlers showed the
        ' pressed one.
        SetButtonImage(PictureBox2, ImagesFilePath & "\pre-1.gif")

        ' カレンダークリア
        CalanderClear()

        ' 前週にする
        tm_ptr = DateAdd(DateInterval.Day, -7, tm_ptr)

        ' カレンダー設定
        Set_CalenderWeek(tm_ptr)

    End Sub

    '--------------------------------------------------------------------------------
    '　機能：次の週へクリックイベントプロシージャー
    '　引数：sender　：イベントソース
    '　　　：e　　　 ：イベントパラメータ
    '　説明：
    '--------------------------------------------------------------------------------
    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' Moves the anchor seven days ahead; the shown week always starts from the Monday of the
        ' new anchor.
        SetButtonImage(PictureBox3, ImagesFilePath & "\next-1.gif")

        ' カレンダークリア
        CalanderClear()

        ' 翌週にする
        tm_ptr = DateAdd(DateInterval.Day, 7, tm_ptr)

        ' カレンダー設定
        Set_CalenderWeek(tm_ptr)

    End Sub

    '--------------------------------------------------------------------------------
    '　機能：当日へクリックイベントプロシージャー
    '　引数：sender　：イベントソース
    '　　　：e　　　 ：イベントパラメータ
    '　説明：
    '--------------------------------------------------------------------------------
    Private Sub PictureBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        ' Midnight today, without the time part, becomes the anchor, so the week holding today is
        ' shown.
        SetButtonImage(PictureBox4, ImagesFilePath & "\today-1.gif")

        ' カレンダークリア
        CalanderClear()

        ' 当月にする
        tm_ptr = DateSerial(Year(Now), Month(Now), Microsoft.VisualBasic.Day(Now))

        ' カレンダー設定
        Set_CalenderWeek(tm_ptr)

    End Sub

    ''' <summary>
    ''' DateAdd by month clamps the day to the end of a shorter month, for example day 31 becomes
    ''' 30, and the shown week is the one holding that date.
    ''' </summary>
    Private Sub PictureBox6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        SetButtonImage(PictureBox6, ImagesFilePath & "\prey-1.gif")

        ' カレンダークリア
        CalanderClear()

        ' 前月にする
        tm_ptr = DateAdd(DateInterval.Month, -1, tm_ptr)

        ' カレンダー設定
        Set_CalenderWeek(tm_ptr)
    End Sub

    ''' <summary>
    ''' Moves the anchor one month ahead with the same end-of-month clamping as the previous-month
    ''' button.
    ''' </summary>
    Private Sub PictureBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        SetButtonImage(PictureBox5, ImagesFilePath & "\nexty-1.gif")

        ' カレンダークリア
        CalanderClear()

        ' 翌月にする
        tm_ptr = DateAdd(DateInterval.Month, 1, tm_ptr)

        ' カレンダー設定
        Set_CalenderWeek(tm_ptr)

    End Sub

    '--------------------------------------------------------------------------------
    '　機能：ボタンマウスダウンイベントプロシージャー
    '　引数：sender　：イベントソース
    '　　　：e　　　 ：イベントパラメータ
    '　説明：
    '--------------------------------------------------------------------------------
    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        ' Each MouseDown swaps in the "-2" image as the pressed state until the matching Click
        ' puts back the "-1" image.
        SetButtonImage(PictureBox3, ImagesFilePath & "\next-2.gif")
    End Sub

    '--------------------------------------------------------------------------------
    '　機能：ボタンマウスダウンイベントプロシージャー
    '　引数：sender　：イベントソース
    '　　　：e　　　 ：イベントパラメータ
    '　説明：
    '--------------------------------------------------------------------------------
    Private Sub PictureBox4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseDown
        SetButtonImage(PictureBox4, ImagesFilePath & "\today-2.gif")
    End Sub

    '--------------------------------------------------------------------------------
    '　機能：ボタンマウスダウンイベントプロシージャー
    '　引数：sender　：イベントソース
    '　　　：e　　　 ：イベントパラメータ
    '　説明：
    '--------------------------------------------------------------------------------
    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        SetButtonImage(PictureBox2, ImagesFilePath & "\pre-2.gif")
    End Sub

    '--------------------------------------------------------------------------------
    '　機能：ボタンマウスダウンイベントプロシージャー
    '　引数：sender　：イベントソース
    '　　　：e　　　 ：イベントパラメータ
    '　説明：
    '--------------------------------------------------------------------------------
    Private Sub PictureBox6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseDown
        SetButtonImage(PictureBox6, ImagesFilePath & "\prey-2.gif")
    End Sub

    '--------------------------------------------------------------------------------
    '　機能：ボタンマウスダウンイベントプロシージャー
    '　引数：sender　：イベントソース
    '　　　：e　　　 ：イベントパラメータ
    '　説明：
    '--------------------------------------------------------------------------------
    Private Sub PictureBox5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseDown
        SetButtonImage(PictureBox5, ImagesFilePath & "\nexty-2.gif")
    End Sub

    ''' <summary>
    ''' Image.FromFile keeps the file open while the image lives, so the image it replaces is
    ''' disposed here after the new one is set; an error loading the file leaves the old image in
    ''' place.
    ''' </summary>
    Private Sub SetButtonImage(ByVal pb As PictureBox, ByVal filePath As String)
        Dim oldImage As System.Drawing.Image = pb.Image
        pb.Image = System.Drawing.Image.FromFile(filePath)
        If Not oldImage Is Nothing Then
            oldImage.Dispose()
        End If
    End Sub

    '--------------------------------------------------------------------------------
    '　機能：週間スケジュール表示にフォーカスが移った場合に再描画
    '　引数：
    '　戻値：
    '　機能：
    '--------------------------------------------------------------------------------
    Private Sub frmScheduleWeek_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' The edit flow sets EditLineFlg and nothing in this class sets it back, so after the
        ' first edit each activation of this form reloads the week.
        Dim Index As Integer

        ' スケジュール設定用(スケジュール設定専用)フォームにてスケジュールが確定されたかを
        ' スケール設定行クリック時処理用フラグで判定
        If EditLineFlg Then
            ' 確定された場合はスケールをクリアして再表示する
            For Index = 0 To 6
                ' Set_CalenderWeek clears the panes as well, so these text-box resets are done a
                ' second time there.
                TxtCal(Index).Text = ""
            Next Index

            ' データベース鮮度を確認して再表示
            Set_CalenderWeek(tm_ptr)
        End If
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The .xls template is used first; the .xlsx one only when no .xls exists, and if neither
    ''' exists nothing happens.
    ''' </summary>
    Private Sub btnCalenderPrint_Click(sender As Object, e As EventArgs) Handles btnCalenderPrint.Click
        Try
            If File.Exists(xlsFilePath + "\週間.xls") Then
                '旧帳票週間エクセル（*.xls ）プレビュー
                PreView_Xls(xlsFilePath & "\週間.xls")
            ElseIf File.Exists(xlsFilePath + "\週間.xlsx") Then
                '帳票週間エクセル（*.xlsx）プレビュー
                PreView_Xlsx(xlsFilePath & "\週間.xlsx")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "週間スケジュール印刷", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the report control in a fixed order: set the template, load it, begin the sheet, fill
    ''' cells, end the page, set view options, then preview. Cell writes must stay between
    ''' Page.Begin and Page.End.
    ''' </summary>
    Private Sub PreView_Xls(ByVal strSelectFilePath As String)
        Try
            'エクセル帳票指定
            XlsReportCtrl1.FileName = strSelectFilePath

            '帳票ワーク制御
            XlsReportCtrl1.Name = Path.GetFileNameWithoutExtension(strSelectFilePath)

            'ドキュメント取込
            XlsReportCtrl1.Start.File()

            'ページの開始文
            XlsReportCtrl1.Page.Begin("sheet1", "1")

            'データセット処理呼出し
            Call SetData_xls()

            'ページの終了文
            XlsReportCtrl1.Page.End()

            'オプションの設定（初期値のままでも可）
            'viewZoomは初期値を-2としています(ウィンドウサイズに合わせる）
            XlsReportCtrl1.Option.ViewZoom = VBReport.XlsReportCtrl.xlViewZoom.zmFit
            XlsReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"

            'プレビュー明示
            XlsReportCtrl1.Out.PreView()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "沙羅.NET エクセルプレビュー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Same order as PreView_Xls, using the second report control and its own enum types for zoom
    ''' and centring.
    ''' </summary>
    Private Sub PreView_Xlsx(ByVal strSelectFilePath As String)
        Try
            'エクセル帳票指定
            XlsxReportCtrl1.FileName = strSelectFilePath

            '帳票ワーク制御
            XlsxReportCtrl1.Name = Path.GetFileNameWithoutExtension(strSelectFilePath)

            'ドキュメント取込
            XlsxReportCtrl1.Start.File()

            'ページの開始文
            XlsxReportCtrl1.Page.Begin("sheet1", "1")

            'データセット処理呼出し
            Call SetData_xlsx()

            'ページの終了文
            XlsxReportCtrl1.Page.End()

            'オプションの設定（初期値のままでも可）
            'viewZoomは初期値を-2としています(ウィンドウサイズに合わせる）
            XlsxReportCtrl1.Option.ViewZoom = VBReport6.xlViewZoom.zmFit
            XlsxReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"

            'プレビュー明示
            XlsxReportCtrl1.Out.PreView()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "沙羅.NET エクセルプレビュー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Copies what is shown on screen, not fresh database data, into placeholder cells: the header
    ''' date, the name from InitialValues, and for pane n the "**日付(n)" and "**内容(n)" cells.
    ''' </summary>
    Private Sub SetData_xls()
        Try
            ' Any error, such as a missing placeholder, is swallowed and stops the remaining
            ' writes, while the preview still goes ahead.
            Dim Index As Integer
            'タイトル部
            XlsReportCtrl1.Cell("**YearMonthDay").Value = lblYear.Text
            XlsReportCtrl1.Cell("**寺院名").Value = InitialValues.IniSara_InitialValues("TeraName").ToString

            For Index = 0 To 6
                '日付
                XlsReportCtrl1.Cell("**日付(" & Index & ")").Value = lblCal(Index).Text.ToString
                '内容
                XlsReportCtrl1.Cell("**内容(" & Index & ")").Value = TxtCal(Index).Text.ToString & " "
            Next Index

            'オプションの設定（本帳票のみ適用）
            '水平位置を固定(xlHCenter)
            XlsReportCtrl1.Page.Attr.Center = VBReport.XlsReportCtrl.xlPageCenter.xlHCenter

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the .xlsx template exactly as SetData_xls does, with the same placeholder names and
    ''' the same trailing space after each pane's text.
    ''' </summary>
    Private Sub SetData_xlsx()
        Try
            Dim Index As Integer
            'タイトル部
            XlsxReportCtrl1.Cell("**YearMonthDay").Value = lblYear.Text
            XlsxReportCtrl1.Cell("**寺院名").Value = InitialValues.IniSara_InitialValues("TeraName").ToString

            For Index = 0 To 6
                '日付
                XlsxReportCtrl1.Cell("**日付(" & Index & ")").Value = lblCal(Index).Text.ToString
                '内容
                XlsxReportCtrl1.Cell("**内容(" & Index & ")").Value = TxtCal(Index).Text.ToString & " "
            Next Index

            'オプションの設定（本帳票のみ適用）
            '水平位置を固定(xlHCenter)
            XlsxReportCtrl1.Page.Attr.Center = VBReport6.xlPageCenter.xlHCenter

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Both report controls are disposed when the form closes, whichever one was used, and errors
    ''' while disposing are ignored.
    ''' </summary>
    Private Sub frmScheduleWeek_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            '旧帳票ドキュメント解放
            XlsReportCtrl1.Dispose()

            'ドキュメント解放
            XlsxReportCtrl1.Dispose()
        Catch ex As Exception
        End Try
    End Sub
End Class
