' Lets the user pick and print a report. On load, the value of PrintfromFG selects one Set routine
' that fills the tiles in GroupBox1. A click on a tile or on its caption passes that tile's report
' path to frmPrintSara. SetPrintSettings always runs before the print form is created, so the form
' finds the common options already in the shared fields. The receipt button also copies its own
' fields into shared R values and saves them to caltario.ini before printing a fixed receipt
' report. Closing resets the common options and calls DisposePreviewImages.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports CALTARIO.Module1
Imports CALTARIO.basDocuWorks

Partial Public Class frmPrintSelect
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SetPrintSettings copies this box's text to PrintfromTekiyou, and the closing handler leaves
    ''' it unchanged.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These receipt inputs are read only by Button7, which copies each one to a shared R field and
    ''' to caltario.ini. The closing handler does not clear them.
    ''' </summary>
    Friend WithEvents txtKingaku1 As System.Windows.Forms.TextBox
    Friend WithEvents txtKingaku2 As System.Windows.Forms.TextBox
    Friend WithEvents txtUchiwake1 As System.Windows.Forms.TextBox
    Friend WithEvents txtUchiwake2 As System.Windows.Forms.TextBox
    Friend WithEvents txtUchiwake3 As System.Windows.Forms.TextBox
    Friend WithEvents txtUchiwake6 As System.Windows.Forms.TextBox
    Friend WithEvents txtUchiwake5 As System.Windows.Forms.TextBox
    Friend WithEvents txtUchiwake4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents txtYakushoku As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents chkChiku As System.Windows.Forms.CheckBox
    Friend WithEvents chkTacHouseNo As System.Windows.Forms.CheckBox
    Friend WithEvents chkTacChiku As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These common print options are copied by SetPrintSettings before every print, and the
    ''' closing handler resets them.
    ''' </summary>
    Friend WithEvents txtPrintDate As System.Windows.Forms.TextBox
    Friend WithEvents txtRyoushuDate As System.Windows.Forms.TextBox
    Friend WithEvents txtToubaKingaku As System.Windows.Forms.TextBox
    Friend WithEvents ckKeisho As System.Windows.Forms.CheckBox
    Friend WithEvents txtRyoushuTitle As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Fills the tiles with the layouts of the print the caller asked for in PrintfromFG.
    ''' </summary>
    Private Sub frmPrintSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PrintfromFG is set by whoever opens this form. A value that matches no Case runs no
        ' layout routine, so the tiles are not filled.
        Select Case PrintfromFG
            Case "Tac"
                SetTac()
            Case "Hagaki"
                SetHagaki()
            Case "Tanzaku"
                SetTanzaku()
            Case "TanzakuIkai"
                SetChuuinTanzakuIhai()
            Case "Nenki"
                SetNenki()
            Case "NenkiAnnai"
                SetNenkiAnnai()
            Case "KongonoNenki"
                SetKongonoNenki()
            Case "ChuuinNenki"
                SetChuuinNenki()
            Case "HouyouAnnai"
                SetHouyouAnnai()
            Case "Ryoushu"
                SetRyoushu()
            Case "IchiranOld"
                SetIchiranOld()
            Case "IchiranBeliever"
                SetIchiranBeliever()
            Case "IchiranGenzai"
                SetIchiranGenzai()
            Case "IebetuIchiran"
                SetIchiranBelcho2()
            Case "IchiranNenki"
                SetIchiranNenki()
            Case "IchiranGakki"
                SetIchiranGakki()
            Case "IchiranHoshi"
                SetIchiranHoshi()
            Case "IchiranKamoku"
                SetIchiranKamoku()
            Case "frmScheduleList"
                SetIchiran_ScheduleList()
            Case "mainmenu_Schedule"
                SetIchiran_Schedule()
            Case "GakkiSchedule"
                SetIchiran_GakkiSchedule()
            Case "Suitoucho"
                SetSuitoucho()
            Case "Shuushi"
                SetShuushi()
            Case "Zaisanmokuroku"
                SetZaisanmokuroku()
            Case "KeiriGeographicDeposit"
                SetKeiriGeographicDeposit()
            Case "SubjectsMeisai"
                SetSubjectsMeisai()
        End Select
    End Sub

    '領収書印刷
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim tmpFrm As frmPrintSara

        ' The wait cursor stays on while the modal print form is open and is reset only after it
        ' returns.
        Me.Cursor = Cursors.WaitCursor

        ' The R fields take the raw text without any parsing, so an empty or non-numeric amount is
        ' passed on as it is. RChiku keeps the check state as a Boolean, while the ini copy below
        ' stores it as "True" or "False".
        RDate = txtDate.Text
        RKingaku1 = txtKingaku1.Text
        RKingaku2 = txtKingaku2.Text
        RName = txtName.Text
        RUchiwake1 = txtUchiwake1.Text
        RUchiwake2 = txtUchiwake2.Text
        RUchiwake3 = txtUchiwake3.Text
        RUchiwake4 = txtUchiwake4.Text
        RUchiwake5 = txtUchiwake5.Text
        RUchiwake6 = txtUchiwake6.Text
        RYakushoku = txtYakushoku.Text
        RChiku = chkChiku.Checked

        ' Each value is written to the Startup section of caltario.ini beside the application. The
        ' file path is rebuilt on every call.
        WritePrivateProfileString("Startup", "RDate", txtDate.Text.ToString(), GetAppPath + "\caltario.ini")
        WritePrivateProfileString("Startup", "RKingaku1", txtKingaku1.Text.ToString(), GetAppPath + "\caltario.ini")
        WritePrivateProfileString("Startup", "RKingaku2", txtKingaku2.Text.ToString(), GetAppPath + "\caltario.ini")
        WritePrivateProfileString("Startup", "RName", txtName.Text.ToString(), GetAppPath + "\caltario.ini")
        WritePrivateProfileString("Startup", "RUchiwake1", txtUchiwake1.Text.ToString(), GetAppPath + "\caltario.ini")
        WritePrivateProfileString("Startup", "RUchiwake2", txtUchiwake2.Text.ToString(), GetAppPath + "\caltario.ini")
        WritePrivateProfileString("Startup", "RUchiwake3", txtUchiwake3.Text.ToString(), GetAppPath + "\caltario.ini")
        WritePrivateProfileString("Startup", "RUchiwake4", txtUchiwake4.Text.ToString(), GetAppPath + "\caltario.ini")
        WritePrivateProfileString("Startup", "RUchiwake5", txtUchiwake5.Text.ToString(), GetAppPath + "\caltario.ini")
        WritePrivateProfileString("Startup", "RUchiwake6", txtUchiwake6.Text.ToString(), GetAppPath + "\caltario.ini")
        WritePrivateProfileString("Startup", "RYakushoku", txtYakushoku.Text.ToString(), GetAppPath + "\caltario.ini")
        WritePrivateProfileString("Startup", "RChiku", chkChiku.Checked.ToString(), GetAppPath + "\caltario.ini")


        ' The report path and the common settings, TextBox1's text among them, are set before frmPrintSara is constructed and
        ' shown.
        PrintChuuinFileName = ReportsFilePath + "\領収書\領収興禅.rpt"

        SetPrintSettings()

        ' ShowDialog blocks until the print form closes, so the cursor reset and the hiding of
        ' GroupBox4 below happen only after printing ends.
        tmpFrm = New frmPrintSara
        With tmpFrm
            .ShowDialog()
            .Dispose()
            .Close()
        End With

        '領収書印刷終了後はカーソルを元に戻す
        Me.Cursor = Cursors.Default

        '---共通設定クリア---
        GroupBox4.Visible = False

    End Sub

    ''' <summary>
    ''' A click on a tile or on its caption prints the tile's report (the tile's Text) through
    ''' frmPrintSara, for the layouts PrintfromFG names. A tile with no report does nothing.
    ''' </summary>
    Private Sub PicPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            PictureBox1.Click, PictureBox2.Click, PictureBox3.Click, PictureBox4.Click, PictureBox5.Click, _
            PictureBox6.Click, PictureBox7.Click, PictureBox8.Click, PictureBox9.Click, PictureBox10.Click, _
            PictureBox11.Click, PictureBox12.Click, PictureBox13.Click, PictureBox14.Click, PictureBox15.Click, _
            PictureBox16.Click, PictureBox17.Click, PictureBox18.Click, PictureBox19.Click, PictureBox20.Click, _
            PictureBox21.Click, PictureBox22.Click, PictureBox23.Click, PictureBox24.Click, _
            Label1.Click, Label2.Click, Label3.Click, Label4.Click, Label5.Click, Label6.Click, Label7.Click, _
            Label8.Click, Label9.Click, Label10.Click, Label11.Click, Label12.Click, Label13.Click, Label14.Click, _
            Label15.Click, Label16.Click, Label17.Click, Label18.Click, Label19.Click, Label20.Click, Label21.Click, _
            Label22.Click, Label23.Click, Label24.Click
        ' A Label's name is turned into the matching PictureBox name, so Label7 gives PictureBox7,
        ' while a PictureBox keeps its own name. Both controls of a tile therefore look up the
        ' same PictureBox in GroupBox1 and read the report path from its Text.
        Dim FileName As String = GroupBox1.Controls(CType(sender, Control).Name.Replace("Label", "PictureBox")).Text
        If FileName = "" Then Exit Sub
        ' Any exception raised while setting up or showing the print form is caught and dropped,
        ' so a failed print ends the click with no message.
        Try
            ' The path is stored before SetPrintSettings and before the new frmPrintSara is
            ' created. Button7 uses the same order.
            PrintChuuinFileName = FileName
            SetPrintSettings()
            Dim frmPrint As New frmPrintSara
            ' The dialog is shown modally with this form as its owner, and it is disposed once the
            ' dialog returns.
            frmPrint.ShowDialog(Me)
            frmPrint.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hands the common settings (GroupBox4, TextBox1's text among them) to the shared fields frmPrintSara
    ''' reads, a check state as the text "True" or "False".
    ''' </summary>
    Private Sub SetPrintSettings()
        ' Each call overwrites all eight shared fields, so a later print always uses the controls'
        ' current values, not those of an earlier print.
        PrintTacHouseNo = chkTacHouseNo.Checked.ToString()
        PrintTacChiku = chkTacChiku.Checked.ToString()
        PrintfromDate = txtPrintDate.Text
        PrintfromRyoushuDate = txtRyoushuDate.Text
        PrintfromToubaKingaku = txtToubaKingaku.Text
        PrintfromKeisho = ckKeisho.Checked.ToString()
        PrintfromRyoushuTitle = txtRyoushuTitle.Text
        PrintfromTekiyou = TextBox1.Text
    End Sub

    Private Sub chkChiku_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkChiku.CheckedChanged
        ' Checking the box fills the name with a fixed caption. Unchecking it leaves whatever text
        ' is there, so the caption stays until the user edits it.
        If chkChiku.Checked = True Then
            txtName.Text = "地区備考欄"
        End If
    End Sub

    ''' <summary>
    ''' This clears only the print targets, dates, amount, honorific and title. The receipt date,
    ''' amounts, name and breakdown fields keep their values. The tiles' pictures are released here.
    ''' </summary>
    Private Sub frmPrintSelect_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        '印刷対象クリア
        chkTacChiku.Checked = False
        chkTacHouseNo.Checked = False
        chkTacChiku.Text = ""

        ' Clearing these fields means the next use of the form starts with blank dates, amount and
        ' title, while TextBox1 keeps its text.
        txtPrintDate.Text = ""
        txtRyoushuDate.Text = ""
        txtToubaKingaku.Text = ""
        ckKeisho.Checked = False
        txtRyoushuTitle.Text = ""
        DisposePreviewImages()


    End Sub
End Class
