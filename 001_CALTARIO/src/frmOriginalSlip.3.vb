' Builds a form for entering a slip of up to seven amount lines, totalling them, registering the
' result and optionally printing it. On load the flags are cleared, the line arrays are built and
' the form is initialized, and only then does a change to any amount recompute the total. The
' register, register-next and discard buttons and the Closing handler share EditLineFlg to decide
' whether to ask about saving. Saving always runs ErrorChecked, then RegisterMeisai, then Printxls
' when chkPrint is ticked. SetData_xlsx copies the fields into named report cells and splits each
' amount into one digit per cell.
Option Strict Off
Option Explicit On 
Imports System
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualC
Imports System.Drawing.Imaging
Imports System.Math
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports VBReport
Imports GrapeCity.Win.Input

Partial Public Class frmOriginalSlip
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every instance of the form and True only after initialization finishes;
    ''' numKingaku_ValueChanged ignores events while it is False, so filling the controls during
    ''' load or reset does not recompute the total.
    ''' </summary>
    Shared FormloadFg As Boolean
    ''' <summary>
    ''' When True, btnRegister and the Closing handler skip the save prompt; the buttons set it just
    ''' before Me.Close so Closing does not ask a second time.
    ''' </summary>
    Shared EditLineFlg As Boolean

    Friend WithEvents MonthCalendar1 As Global.System.Windows.Forms.MonthCalendar
    Friend WithEvents lblBelChiku As Global.System.Windows.Forms.Label
    Friend WithEvents chkPrint As Global.System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Returns False on success and True on failure, the same convention ErrorChecked and
    ''' RegisterMeisai are tested with in the button handlers.
    ''' </summary>
    Private Function SetData_xlsx() As Boolean
        SetData_xlsx = False
        Dim Kingaku As String
        Dim Meisaidate As DateTime
        Dim Year As String
        Dim MojiCount As Integer

        Try
            ' Every digit cell is blanked first because the digit split below writes only as many
            ' positions as the amount has characters, so a shorter amount would otherwise leave
            ' digits from an earlier fill in the higher positions.
            XlsxReportCtrl1.Cell("**goukei1000000").Value = ""
            XlsxReportCtrl1.Cell("**goukei100000").Value = ""
            XlsxReportCtrl1.Cell("**goukei10000").Value = ""
            XlsxReportCtrl1.Cell("**goukei1000").Value = ""
            XlsxReportCtrl1.Cell("**goukei100").Value = ""
            XlsxReportCtrl1.Cell("**goukei10").Value = ""
            XlsxReportCtrl1.Cell("**goukei1").Value = ""

            i = 0
            For i = 0 To 6
                XlsxReportCtrl1.Cell("**k" & i + 1 & "-1000000").Value = ""
                XlsxReportCtrl1.Cell("**k" & i + 1 & "-100000").Value = ""
                XlsxReportCtrl1.Cell("**k" & i + 1 & "-10000").Value = ""
                XlsxReportCtrl1.Cell("**k" & i + 1 & "-1000").Value = ""
                XlsxReportCtrl1.Cell("**k" & i + 1 & "-100").Value = ""
                XlsxReportCtrl1.Cell("**k" & i + 1 & "-10").Value = ""
                XlsxReportCtrl1.Cell("**k" & i + 1 & "-1").Value = ""
            Next

            If txtMeisaiDate.Text <> "" Then
                Meisaidate = DateTime.Parse(txtMeisaiDate.Text)
                ' SARASoftName is saved and set to zero only for the MasterYear lookup; the inner
                ' Catch means it is restored whether the query succeeds or throws.
                Dim Save As Long = SARASoftName
                SARASoftName = 0
                Try
                    ' 取得する和暦年の取得　1.99.060317
                    Dim work_Year As String = CommandDataSet.FormInitSelectData( _
                                                  "SELECT Name FROM MasterYear WHERE Code=" & Meisaidate.Year & ";", "MasterYear", "Name").ToString()

                    ' When MasterYear has no row for this year or the lookup throws, Year stays
                    ' empty and the function reports failure.
                    If work_Year <> "" Then
                        ' Combines the Name found for the Gregorian year in MasterYear with the
                        ' slip date to produce the year text shown on the report.
                        Year = clsConversionJapaneseCalendar.Get_The_Correct_Year(CDate(Meisaidate), work_Year, False)
                    Else
                        SetData_xlsx = True
                    End If
                Catch ex As Exception
                    SetData_xlsx = True
                End Try
                SARASoftName = Save

                ' The date, month and day cells are filled even when the year lookup failed, in
                ' which case the year cell is left empty while the function still returns True.
                XlsxReportCtrl1.Cell("**meisaidate").Value = Meisaidate.ToShortDateString
                XlsxReportCtrl1.Cell("**year").Value = Year
                XlsxReportCtrl1.Cell("**month").Value = Meisaidate.Month
                XlsxReportCtrl1.Cell("**day").Value = Meisaidate.Day
            End If

            XlsxReportCtrl1.Cell("**sectionname").Value = txtSectionName.Text
            XlsxReportCtrl1.Cell("**setainushi").Value = txtSetainushi.Text
            XlsxReportCtrl1.Cell("**tekiyou").Value = txtTekiyou.Text
            i = 0
            For i = 0 To 6
                XlsxReportCtrl1.Cell("**item" & i + 1).Value = lblItem(i).Text
                XlsxReportCtrl1.Cell("**memo" & i + 1).Value = txtMemo(i).Text
                ' The amount is handled as the text of the Number control's value, so each
                ' character of that text becomes one digit cell.
                Kingaku = numKingaku(i).Value
                XlsxReportCtrl1.Cell("**kingaku" & i + 1).Value = Kingaku
                MojiCount = 0
                ' Each pass overwrites the positions it covers, so only the last pass (Case
                ' Len(Kingaku)) decides the result and the digits end up right-aligned; for
                ' "12345" the final pass, Case 5, writes 1 to -10000, 2 to -1000, 3 to -100, 4 to
                ' -10 and 5 to -1, and -100000 and -1000000 stay blank from the clearing above.
                For MojiCount = 1 To Len(Kingaku)
                    Select Case MojiCount
                        Case 1 '最後の１桁
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-1").Value = Mid(Kingaku, 1, 1)
                        Case 2 '２桁
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-10").Value = Mid(Kingaku, 1, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-1").Value = Mid(Kingaku, 2, 1)
                        Case 3 '３桁
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-100").Value = Mid(Kingaku, 1, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-10").Value = Mid(Kingaku, 2, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-1").Value = Mid(Kingaku, 3, 1)
                        Case 4 '４桁
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-1000").Value = Mid(Kingaku, 1, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-100").Value = Mid(Kingaku, 2, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-10").Value = Mid(Kingaku, 3, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-1").Value = Mid(Kingaku, 4, 1)
                        Case 5 '５桁
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-10000").Value = Mid(Kingaku, 1, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-1000").Value = Mid(Kingaku, 2, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-100").Value = Mid(Kingaku, 3, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-10").Value = Mid(Kingaku, 4, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-1").Value = Mid(Kingaku, 5, 1)
                        Case 6 '６桁
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-100000").Value = Mid(Kingaku, 1, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-10000").Value = Mid(Kingaku, 2, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-1000").Value = Mid(Kingaku, 3, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-100").Value = Mid(Kingaku, 4, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-10").Value = Mid(Kingaku, 5, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-1").Value = Mid(Kingaku, 6, 1)
                        Case 7 '７桁
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-1000000").Value = Mid(Kingaku, 1, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-100000").Value = Mid(Kingaku, 2, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-10000").Value = Mid(Kingaku, 3, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-1000").Value = Mid(Kingaku, 4, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-100").Value = Mid(Kingaku, 5, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-10").Value = Mid(Kingaku, 6, 1)
                            XlsxReportCtrl1.Cell("**k" & i + 1 & "-1").Value = Mid(Kingaku, 7, 1)
                    End Select
                Next
            Next

            ' The total goes through the same right-aligned digit split, writing into the goukei
            ' cells instead of the per-line k cells.
            Kingaku = numTotalKingaku.Value
            XlsxReportCtrl1.Cell("**goukei").Value = Kingaku
            i = 0
            ' i is declared outside this method, so this loop reuses the same variable as the line
            ' loop above and as numKingaku_ValueChanged.
            For i = 1 To Len(Kingaku)
                Select Case i
                    Case 1 '最後の１桁
                        XlsxReportCtrl1.Cell("**goukei1").Value = Mid(Kingaku, 1, 1)
                    Case 2 '２桁
                        XlsxReportCtrl1.Cell("**goukei10").Value = Mid(Kingaku, 1, 1)
                        XlsxReportCtrl1.Cell("**goukei1").Value = Mid(Kingaku, 2, 1)
                    Case 3 '３桁
                        XlsxReportCtrl1.Cell("**goukei100").Value = Mid(Kingaku, 1, 1)
                        XlsxReportCtrl1.Cell("**goukei10").Value = Mid(Kingaku, 2, 1)
                        XlsxReportCtrl1.Cell("**goukei1").Value = Mid(Kingaku, 3, 1)
                    Case 4 '４桁
                        XlsxReportCtrl1.Cell("**goukei1000").Value = Mid(Kingaku, 1, 1)
                        XlsxReportCtrl1.Cell("**goukei100").Value = Mid(Kingaku, 2, 1)
                        XlsxReportCtrl1.Cell("**goukei10").Value = Mid(Kingaku, 3, 1)
                        XlsxReportCtrl1.Cell("**goukei1").Value = Mid(Kingaku, 4, 1)
                    Case 5 '５桁
                        XlsxReportCtrl1.Cell("**goukei10000").Value = Mid(Kingaku, 1, 1)
                        XlsxReportCtrl1.Cell("**goukei1000").Value = Mid(Kingaku, 2, 1)
                        XlsxReportCtrl1.Cell("**goukei100").Value = Mid(Kingaku, 3, 1)
                        XlsxReportCtrl1.Cell("**goukei10").Value = Mid(Kingaku, 4, 1)
                        XlsxReportCtrl1.Cell("**goukei1").Value = Mid(Kingaku, 5, 1)
                    Case 6 '６桁
                        XlsxReportCtrl1.Cell("**goukei100000").Value = Mid(Kingaku, 1, 1)
                        XlsxReportCtrl1.Cell("**goukei10000").Value = Mid(Kingaku, 2, 1)
                        XlsxReportCtrl1.Cell("**goukei1000").Value = Mid(Kingaku, 3, 1)
                        XlsxReportCtrl1.Cell("**goukei100").Value = Mid(Kingaku, 4, 1)
                        XlsxReportCtrl1.Cell("**goukei10").Value = Mid(Kingaku, 5, 1)
                        XlsxReportCtrl1.Cell("**goukei1").Value = Mid(Kingaku, 6, 1)
                    Case 7 '７桁
                        XlsxReportCtrl1.Cell("**goukei1000000").Value = Mid(Kingaku, 1, 1)
                        XlsxReportCtrl1.Cell("**goukei100000").Value = Mid(Kingaku, 2, 1)
                        XlsxReportCtrl1.Cell("**goukei10000").Value = Mid(Kingaku, 3, 1)
                        XlsxReportCtrl1.Cell("**goukei1000").Value = Mid(Kingaku, 4, 1)
                        XlsxReportCtrl1.Cell("**goukei100").Value = Mid(Kingaku, 5, 1)
                        XlsxReportCtrl1.Cell("**goukei10").Value = Mid(Kingaku, 6, 1)
                        XlsxReportCtrl1.Cell("**goukei1").Value = Mid(Kingaku, 7, 1)
                End Select
            Next

            '印刷範囲中央
            XlsxReportCtrl1.Page.Attr.Center = VBReport6.xlPageCenter.xlPageCenterBoth
        Catch exp As System.Exception
            ' Any exception while writing cells ends the fill with True; cells already written
            ' keep their values.
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Hands a fixed support web address to Process.Start, which opens it with the system's default
    ''' handler.
    ''' </summary>
    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        '2016.11.28
        System.Diagnostics.Process.Start("http://support.vendor.example")
    End Sub

#Region " 遠隔サポート起動処理　0.00.181015 "
    Private Sub MenuItem4_Click(sender As Object, e As EventArgs) Handles MenuItem4.Click
        '遠隔サポートプログラム　ファイル
        Dim strAppName As String = "C:\CALTARIO\enkaku.exe"

        Dim strFullName As String
        strFullName = Path.GetFullPath(strAppName)
        ' When the remote support program is not at its fixed path, a warning is shown and nothing
        ' is launched; otherwise Shell starts it in a normal window that takes focus.
        If Not File.Exists(strAppName) Then
            ' 存在しない場合
            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", "遠隔サポートプログラム", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '起動（最初のフォームをアクティブ）
        Shell(strAppName, AppWinStyle.NormalFocus)
    End Sub
#End Region

    ''' <summary>
    ''' FormInitIndex runs first so the line arrays exist before FormInit and FormInitDataSet run,
    ''' and FormloadFg is set True last so amount changes made during initialization do not trigger
    ''' totalling.
    ''' </summary>
    Private Sub frmOriginalSlip_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormloadFg = False
        EditLineFlg = False
        lblBelChiku.Text = InitialValues.IniBeliever_InitialValues("BelChiku").ToString()
        Call FormInitIndex()
        Call FormInit()
        Call FormInitDataSet()
        txtMeisaiDate.Focus()
        FormloadFg = True
    End Sub

    ''' <summary>
    ''' Copies the start of the picked range into the date box as a short date string and moves
    ''' focus on to txtSetainushi.
    ''' </summary>
    Private Sub MonthCalendar1_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        txtMeisaiDate.Text = MonthCalendar1.SelectionRange.Start.ToShortDateString()
        txtSetainushi.Focus()
    End Sub

    ''' <summary>
    ''' Sums all seven lines into a Long; a line whose value cannot be converted by CLng is skipped
    ''' instead of stopping the sum, so for 1000, 250 and five blanks the total is 1250 if the
    ''' blanks fail conversion.
    ''' </summary>
    Private Sub numKingaku_ValueChanged(sender As Object, e As EventArgs) Handles numKingaku1.ValueChanged, numKingaku2.ValueChanged, numKingaku3.ValueChanged, numKingaku4.ValueChanged, numKingaku5.ValueChanged, numKingaku6.ValueChanged, numKingaku7.ValueChanged
        If FormloadFg = False Then
            Exit Sub
        End If
        Dim goukeikingaku As Long = 0
        i = 0
        For i = 0 To 6
            Try
                goukeikingaku += CLng(numKingaku(i).Value)
            Catch exp As System.Exception
            End Try
        Next i
        numTotalKingaku.Value = goukeikingaku
    End Sub

    ''' <summary>
    ''' Yes validates, registers and optionally prints before closing; No closes without saving;
    ''' Cancel leaves the form open. A failed check or registration also leaves the form open so the
    ''' entries can be corrected.
    ''' </summary>
    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        If EditLineFlg = True Then

        Else
            '保存確認-----
            Dim ret As DialogResult = MessageBox.Show("登録しますか？", "保存の確認",
                                                        MessageBoxButtons.YesNoCancel,
                                                        MessageBoxIcon.Question)

            'はい、保存して終了
            If ret = DialogResult.Yes Then
                If ErrorChecked() = True Then
                    Exit Sub
                Else
                    'データセットに登録
                    If RegisterMeisai() = True Then
                        Exit Sub
                    Else
                        If chkPrint.Checked = True Then
                            ' The result of Printxls is not checked here, so the form closes
                            ' whatever printing returns.
                            Printxls()
                        End If
                    End If
                End If
                'いいえ、保存しないで終了
            ElseIf ret = DialogResult.No Then
            Else
                Exit Sub
            End If
        End If

        ' Set before closing so the Closing handler sees the decision already made and does not
        ' prompt again.
        EditLineFlg = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same save prompt as btnRegister, but instead of closing it clears the form for the next
    ''' slip.
    ''' </summary>
    Private Sub btnNextRegister_Click(sender As Object, e As EventArgs) Handles btnNextRegister.Click
        If EditLineFlg = True Then

        Else
            '保存確認-----
            Dim ret As DialogResult = MessageBox.Show("登録しますか？", "保存の確認",
                                                        MessageBoxButtons.YesNoCancel,
                                                        MessageBoxIcon.Question)

            'はい、保存して終了
            If ret = DialogResult.Yes Then
                If ErrorChecked() = True Then
                    Exit Sub
                Else
                    'データセットに登録
                    If RegisterMeisai() = True Then
                        Exit Sub
                    Else
                        If chkPrint.Checked = True Then
                            ' Unlike btnRegister, a True result from Printxls stops here, so the
                            ' form is not reset and the entries remain.
                            If Printxls() = True Then Exit Sub
                        End If
                    End If
                End If
                'いいえ、保存しないで終了
            ElseIf ret = DialogResult.No Then
            Else
                Exit Sub
            End If
        End If
        FormName = "frmOriginalSlip"
        ' Lowered while FormInit and FormInitDataSet refill the controls so
        ' numKingaku_ValueChanged does not run on each reset value, then raised again once the
        ' form is ready.
        FormloadFg = False
        Call FormInit()
        Call FormInitDataSet()
        txtMeisaiDate.Focus()
        FormloadFg = True
    End Sub

    ''' <summary>
    ''' Discards the entries: the flag makes the Closing handler skip the save prompt, so nothing is
    ''' registered.
    ''' </summary>
    Private Sub btnNotRegister_Click(sender As Object, e As EventArgs) Handles btnNotRegister.Click
        EditLineFlg = True
        Me.Close()
    End Sub

    ''' <remarks>フォームクロージング時にRepoertの破棄を行うと再度入る　MDIのフォームはこれをするに関わらずクローズされない。親のMDIの処理？</remarks>
    Private Sub frmOriginalSlip_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        '明細入力画面
        If EditLineFlg = True Then

        Else
            ' Reached when the user closes the window directly rather than through one of the
            ' buttons; the same Yes, No or Cancel choices apply, with e.Cancel keeping the form
            ' open.
            Dim ret As DialogResult = MessageBox.Show("登録しますか？", "保存の確認",
                                                        MessageBoxButtons.YesNoCancel,
                                                        MessageBoxIcon.Question)

            'はい、保存して終了
            If ret = DialogResult.Yes Then

                If ErrorChecked() = True Then
                    ' Validation failed, so the close is cancelled and the user stays on the slip
                    ' to correct it.
                    e.Cancel = True
                    Exit Sub
                Else
                    If RegisterMeisai() = True Then
                        e.Cancel = True
                        Exit Sub
                    Else
                        If chkPrint.Checked = True Then
                            If Printxls() = True Then Exit Sub
                        End If
                    End If
                End If
            ElseIf ret = DialogResult.No Then
            Else
                ' Cancel on the prompt aborts the close entirely.
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' Both report controls are disposed when the form actually closes; any exception from
        ' disposal is swallowed so it cannot block closing.
        Try
            Me.XlsReportCtrl1.Dispose()
            Me.XlsxReportCtrl1.Dispose()
        Catch ex As Exception
        End Try
        FormloadFg = False
    End Sub

    ''' <summary>
    ''' Points the line arrays at the seven lines of controls, line 1 at index 0.
    ''' </summary>
    Private Sub FormInitIndex()
        ' The arrays are built once on load, and SetData_xlsx and numKingaku_ValueChanged index
        ' them 0 to 6, so any new line control must be added at the matching position in every
        ' array.
        lblItem = New Label() {lblItem1, lblItem2, lblItem3, lblItem4, lblItem5, lblItem6, lblItem7}
        lblKamokuID = New Label() {lblKamokuID1, lblKamokuID2, lblKamokuID3, lblKamokuID4, lblKamokuID5, lblKamokuID6, lblKamokuID7}
        lblKouzaID = New Label() {lblKouzaID1, lblKouzaID2, lblKouzaID3, lblKouzaID4, lblKouzaID5, lblKouzaID6, lblKouzaID7}
        numKingaku = New GrapeCity.Win.Input.Number() {numKingaku1, numKingaku2, numKingaku3, numKingaku4, numKingaku5, numKingaku6, numKingaku7}
        txtMemo = New TextBox() {txtMemo1, txtMemo2, txtMemo3, txtMemo4, txtMemo5, txtMemo6, txtMemo7}
    End Sub

End Class
