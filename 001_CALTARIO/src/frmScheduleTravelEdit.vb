' Takes a description, place and memo for a date range and writes one row per day into the
' ScheduleInputDate table through an OleDb data adapter. Saving happens only when KB is False, and
' the button caption also depends on KB. Both the end button and the form's closing handler ask
' before saving. The shared EditLineFlg stops the closing handler from asking again after the
' button has already asked.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class frmScheduleTravelEdit

    ''' <summary>
    ''' The adapter runs this query only to fill the dataset with the table's columns and rows. New
    ''' rows are added to that dataset and sent back with Update.
    ''' </summary>
    Private Shared UpdateText As String = "SELECT * FROM ScheduleInputDate ORDER BY ID;"
    ''' <summary>
    ''' Shared, so the value carries over between form instances, and Load resets it. True means the
    ''' end button has already shown the save prompt.
    ''' </summary>
    Private Shared EditLineFlg As Boolean = False

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します

    End Sub

    Private Sub FormInit()

        txtBasho.Text = ""
        txtMemo.Text = ""
        txtNaiyou.Text = ""
        lblID.Text = ""

    End Sub

    ''' <summary>
    ''' Inserts one row per day from dpStartDate through dpEndDate inclusive, giving each day the
    ''' first ID plus its offset. For example, with lblID "10" and an end date three days after the
    ''' start, the loop runs from 0 to 3 and inserts IDs 10 to 13 dated from the start to start plus
    ''' 3. If the end date is before the start, the loop never runs and nothing is inserted.
    ''' </summary>
    Private Sub RegisterOldEdit()

        Dim objADP As OleDbDataAdapter
        Dim objDS As New DataSet
        Dim objRow As DataRow
        Dim dblcntS As Long
        Dim dblcntE As Long

        Try
            objADP = New OleDbDataAdapter(UpdateText, objOleDbconnection)
            If KB = False Then
                lblID.Text = FormInitRMaxID("SELECT Max(ID) AS TotalCount FROM ScheduleInputDate;", "ScheduleInputDate", "").ToString
                ' A result of "0" stops the save before any row is built, and the Finally block
                ' still runs.
                If lblID.Text = "0" Then Exit Sub
                objADP.InsertCommand = New System.Data.OleDb.OleDbCommand("INSERT INTO ScheduleInputDate " & _
                                "(ID, ScheDate, StartTime, EndTime, Naiyou, HouseNo, HouseName, Kaimyou, Basyo, Memo1, GoogleUpdate) " & _
                                "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?);", objOleDbconnection)
                objADP.InsertCommand.CommandType = CommandType.Text

                objADP.InsertCommand.Parameters.Add("@ID", OleDbType.Numeric, 38, "ID")
                objADP.InsertCommand.Parameters.Add("@ScheDate", OleDbType.Date, 30, "ScheDate")
                objADP.InsertCommand.Parameters.Add("@StartTime", OleDbType.VarChar, 50, "StartTime")
                objADP.InsertCommand.Parameters.Add("@EndTime", OleDbType.VarChar, 50, "EndTime")
                objADP.InsertCommand.Parameters.Add("@Naiyou", OleDbType.VarChar, 50, "Naiyou")
                objADP.InsertCommand.Parameters.Add("@HouseNo", OleDbType.VarChar, 50, "HouseNo")
                objADP.InsertCommand.Parameters.Add("@HouseName", OleDbType.VarChar, 50, "HouseName")
                objADP.InsertCommand.Parameters.Add("@Kaimyou", OleDbType.VarChar, 50, "Kaimyou")
                objADP.InsertCommand.Parameters.Add("@Basyo", OleDbType.VarChar, 50, "Basyo")
                objADP.InsertCommand.Parameters.Add("@Memo1", OleDbType.VarChar, 50, "Memo1")
                objADP.InsertCommand.Parameters.Add("@GoogleUpdate", OleDbType.Boolean, 5, "GoogleUpdate")

                objOleDbconnection.Open()
                objADP.Fill(objDS, "ScheduleInputDate")
                ' .Date drops the time of day, so the difference counts calendar days only.
                dblcntE = DateDiff(DateInterval.Day, dpStartDate.Value.Date, dpEndDate.Value.Date)
                For dblcntS = 0 To dblcntE
                    '旅行・休み・会議データの挿入
                    objRow = objDS.Tables("ScheduleInputDate").NewRow
                    If dblcntS = 0 Then
                        objRow("ID") = lblID.Text
                        objRow("ScheDate") = Format(CDate(dpStartDate.Value), "yyyy/MM/dd")
                    Else
                        objRow("ID") = CLng(lblID.Text) + dblcntS
                        objRow("ScheDate") = Format(DateAdd("d", CDbl(dblcntS), CDate(dpStartDate.Value)), "yyyy/MM/dd")
                    End If

                    ' Every day gets fixed 08:00 to 18:00 times and empty house fields.
                    objRow("StartTime") = "08:00"
                    objRow("EndTime") = "18:00"
                    objRow("Naiyou") = txtNaiyou.Text.ToString
                    objRow("HouseNo") = "0"
                    objRow("HouseName") = ""
                    objRow("Kaimyou") = ""
                    objRow("Basyo") = txtBasho.Text.ToString
                    objRow("Memo1") = txtMemo.Text.ToString
                    ' -1 is the value VB uses for True, stored in the Boolean column.
                    objRow("GoogleUpdate") = -1

                    objDS.Tables("ScheduleInputDate").Rows.Add(objRow)

                Next

                ' Update sends each added row through InsertCommand, whose parameters take their
                ' values from the DataTable columns of the same names.
                objADP.Update(objDS, "ScheduleInputDate")
            End If
        Catch ex As Exception
            ' A failure is only shown to the user, so the caller goes on and closes the form
            ' anyway.
            MessageBox.Show(ex.Message, "登録処理", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            objOleDbconnection.Close()
            objDS.Dispose()
            objADP.Dispose()
        End Try

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem2.Click
        System.Diagnostics.Process.Start("http://jp.support.example")
    End Sub

    ''' <summary>
    ''' Shows a warning instead of launching when the program file is absent.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem4.Click
        Dim exePath As String = "C:\CALTARIO\enkaku.exe"
        Dim FullPath As String = System.IO.Path.GetFullPath(exePath)
        If Not System.IO.File.Exists(exePath) Then
            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", _
             "遠隔サポートプログラム", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Shell(exePath, AppWinStyle.NormalFocus)
        End If
    End Sub

    Private Sub frmScheduleTravelEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If KB = False Then
            btnEnd.Text = "登録して閉じる"
        Else
            btnEnd.Text = "上書きして閉じる"
        End If
        EditLineFlg = False
        FormInit()
        txtNaiyou.Focus()

    End Sub

    ''' <summary>
    ''' Setting the flag first stops the Closing handler from prompting again when Me.Close runs.
    ''' Cancel clears the flag so that a later close prompts as normal.
    ''' </summary>
    Private Sub btnEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnEnd.Click
        Dim myDialogResult As System.Windows.Forms.DialogResult

        EditLineFlg = True
        myDialogResult = MessageBox.Show("登録しますか？", "保存の確認", _
             MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

        Select Case myDialogResult
            Case Windows.Forms.DialogResult.Yes
                '< データの更新処理 >
                RegisterOldEdit()
                Me.Close()
            Case Windows.Forms.DialogResult.No
                Me.Close()
            Case Windows.Forms.DialogResult.Cancel
                EditLineFlg = False
        End Select
    End Sub

    ''' <summary>
    ''' Prompts only when the end button has not already asked, for example when the window's close
    ''' box is used. Yes saves and closes, No closes without saving, and Cancel keeps the form open.
    ''' </summary>
    Private Sub frmScheduleTravelEdit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Dim myDialogResult As System.Windows.Forms.DialogResult

        If EditLineFlg = False Then
            myDialogResult = MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case myDialogResult
                Case Windows.Forms.DialogResult.Yes
                    '< データの更新処理 >
                    RegisterOldEdit()
                Case Windows.Forms.DialogResult.No
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
            End Select

        End If
    End Sub
End Class
