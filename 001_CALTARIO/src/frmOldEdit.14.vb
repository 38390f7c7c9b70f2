' Handles the events of a form for editing a record of a deceased person: date entry, saving,
' moving on to the next record, closing, picture dialogs and an Excel report preview. Typing in
' the year, month and day boxes re-runs the death-day calculations. Saving goes through
' RegisterOldEdit, then InitDeleteGenzaiData and Delete_Household_Birthday_Information when
' DeathTreatmentFg is set. The Shared FormLoad flag gates the date and name handlers while the
' form is being reinitialised. EditLineFlg tells the Closing handler whether a button has already
' dealt with the save prompt.
Imports System.IO
Imports System.Data.OleDb

Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every instance of the form. btnNextRegister sets it False around FormInit and True
    ''' afterwards, and closing sets it False; the family-name check runs only while it is True.
    ''' </summary>
    Private Shared FormLoad As Boolean 'フォームロードフラグ

    Private Sub txtSeireki_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSeireki.TextChanged
        ' Not binds tighter than And, so this exits only when FormLoad is False and dethdateloadfg
        ' is True; in any other case the recalculation goes ahead.
        If Not FormLoad And dethdateloadfg Then Exit Sub
        If txtSeireki.Text <> "" Then
            AnniversaryOfTheDeathOfTheCalculation()
            If txtMonth.Text <> "" And txtDay.Text <> "" Then
                Try
                    ' DateSerial rolls over out-of-range parts instead of failing, so month 2 with
                    ' day 30 becomes a day in March and month 13 becomes January of the next year.
                    MeinitiKeisan(DateSerial(Integer.Parse(txtSeireki.Text), Integer.Parse(txtMonth.Text), Integer.Parse(txtDay.Text)))
                Catch ex As Exception
                    ' Integer.Parse throws on non-numeric text such as a lone "-" typed mid-entry,
                    ' so the error box can appear on a keystroke.
                    MessageBox.Show(ex.Message, "命日入力", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same logic as the year handler, so a change to any of the three boxes recomputes the same
    ''' way.
    ''' </summary>
    Private Sub txtMonth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMonth.TextChanged
        If Not FormLoad And dethdateloadfg Then Exit Sub
        If txtSeireki.Text <> "" Then
            AnniversaryOfTheDeathOfTheCalculation()
            If txtMonth.Text <> "" And txtDay.Text <> "" Then
                Try
                    MeinitiKeisan(DateSerial(Integer.Parse(txtSeireki.Text), Integer.Parse(txtMonth.Text), Integer.Parse(txtDay.Text)))
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "命日入力", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    Private Sub txtDay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDay.TextChanged
        If Not FormLoad And dethdateloadfg Then Exit Sub
        If txtSeireki.Text <> "" Then
            AnniversaryOfTheDeathOfTheCalculation()
            If txtMonth.Text <> "" And txtDay.Text <> "" Then
                Try
                    MeinitiKeisan(DateSerial(Integer.Parse(txtSeireki.Text), Integer.Parse(txtMonth.Text), Integer.Parse(txtDay.Text)))
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "命日入力", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the state changes, so CurrentValue Unchecked means this item is being
    ''' checked; every other checked item is then cleared and at most one stays checked.
    ''' </summary>
    Private Sub chklstSex_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chklstSex.ItemCheck
        If e.CurrentValue = CheckState.Unchecked Then
            Dim i As Integer
            With chklstSex
                For i = 0 To .Items.Count - 1
                    ' SetItemChecked raises ItemCheck again for the cleared item, but its
                    ' CurrentValue is Checked, so that nested call does nothing.
                    If .GetItemCheckState(i) = CheckState.Checked AndAlso i <> e.Index Then .SetItemChecked(i, False)
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Once a house number is set, direct typing in the family name is rejected and the previous
    ''' text is put back.
    ''' </summary>
    Private Sub txtFamilyName_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFamilyName.Validating
        If Not FormLoad Then Exit Sub
        Dim CultName As String
        Select Case txtHouseNo.Text
            ' A blank or "0" house number leaves the name free to edit.
            Case "", "0"
            Case Else
                CultName = InitialValues.IniBeliever_InitialValues("CultType").ToString()
                MessageBox.Show(CultName & "名を変更する場合は、[編集]ボタン又は[家不明・未確定]ボタンにて変更して下さい。", CultName & "名入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtFamilyName.Text = lblChangeBeforeFName.Text
                ' Clearing Modified keeps the restored text from counting as a user change.
                txtFamilyName.Modified = False
        End Select
    End Sub

    ''' <summary>
    ''' A False return from RegisterOldEdit is the path that runs the follow-up steps; on Yes or No
    ''' the form closes.
    ''' </summary>
    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click
        Dim FormName2 As String
        Select Case MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes   ' "はい"が選択された時
                If RegisterOldEdit() = False Then
                    FormName2 = Module1.FormName2 '実行するフォーム名
                    Select Case FormName2
                        Case "frmNenki"
                            ' Only this handler and the Closing handler pass values back for
                            ' "frmNenki"; btnNextRegister does not.
                            PassValue_Nenki()
                    End Select

                    If DeathTreatmentFg = True Then   '忌日の日付が変更あったか、なかったか。
                        ' A True return from either deletion stops the handler, so the form stays
                        ' open and EditLineFlg is left as it was.
                        If InitDeleteGenzaiData() = True Then
                            Exit Sub
                        End If
                        If Delete_Household_Birthday_Information() = True Then
                            Exit Sub
                        End If
                        ' For "frmBelcho2" the flag stays set after the save.
                        If Module1.FormName2 <> "frmBelcho2" Then
                            DeathTreatmentFg = False
                        End If
                    End If
                End If
                EditLineFlg = True  'エントリーボタンフラグ

            Case Windows.Forms.DialogResult.Cancel    ' "キャンセル"が選択された時
                Exit Sub

        End Select

        ' No also reaches here and closes without saving; EditLineFlg True keeps the Closing
        ' handler from asking again.
        EditLineFlg = True

        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves like btnRegist, then clears the form for another entry instead of closing.
    ''' </summary>
    Private Sub btnNextRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextRegister.Click
        Dim FormName2 As String

        Select Case MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes   ' "はい"が選択された時

                ' Unlike btnRegist, an exception during the save is shown and stops the reset.
                Try
                    If RegisterOldEdit() = False Then
                        If DeathTreatmentFg = True Then   '忌日の日付が変更あったか、なかったか。
                            If InitDeleteGenzaiData() = True Then
                                Exit Sub
                            End If
                            If Delete_Household_Birthday_Information() = True Then
                                Exit Sub
                            End If
                            If Module1.FormName2 <> "frmBelcho2" Then
                                DeathTreatmentFg = False
                            End If
                        End If
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "保存の確認", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try

            Case Windows.Forms.DialogResult.Cancel    ' "キャンセル"が選択された時
                Exit Sub

        End Select

        ' Runs after either Yes or No; which flag is cleared depends on the calling form's name.
        FormName2 = Module1.FormName2 '実行するフォーム名
        Select Case FormName2
            Case "frmBelcho2", "frmGenzai", "frmBelcho2Genzai", "frmSearchHome"
                UpdateKB = False
            Case Else
                KB = False
        End Select

        'ボタンのフォーム内変数指定の変換
        Call VarButtonNameDesignationConversion(0, 0, btnRegist, btnNextRegister, btnEnd)

        'エントリーボタンフラグ
        EditLineFlg = False
        ' Held False while FormInit runs, so the family-name check stays off.
        FormLoad = False
        ' Keeps the date fields so the next entry starts with the same death date.
        OwnerSeireki = txtSeireki.Text   '西暦
        OwnerMonth = txtMonth.Text       '月
        OwnerDay = txtDay.Text           '日
        OwnerJapanYear = txtJapanYear.Text   '元号

        Call FormInit()
        FormInitPicData()

        ' Set True before the fields are restored, so their TextChanged handlers pass the guard
        ' and recompute.
        FormLoad = True

        '2002/05/17　保存後4つの退避項目を再転記
        txtSeireki.Text = OwnerSeireki
        txtMonth.Text = OwnerMonth
        txtDay.Text = OwnerDay
        txtJapanYear.Text = OwnerJapanYear

        txtBuddhistName.Focus()

    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click

        EditLineFlg = True

        Me.Close()
    End Sub

    ''' <summary>
    ''' Recomputes on each activation, for example after returning from a dialog.
    ''' </summary>
    Private Sub frmOldEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'V2.1.0.1追加　ここから─────
        '2003/02/07()
        If txtSeireki.Text <> "" And txtMonth.Text <> "" And txtDay.Text <> "" Then
            ' IsDate rejects impossible combinations such as month 13, so unlike the TextChanged
            ' path nothing rolls over and bad input is skipped without a message.
            If IsDate(String.Concat(txtSeireki.Text, "/", txtMonth.Text, "/", txtDay.Text)) Then
                Call MeinitiKeisan(CDate(String.Concat(txtSeireki.Text, "/", txtMonth.Text, "/", txtDay.Text)))
            End If
        End If
        'V2.1.0.1追加　ここまで─────
    End Sub

    ''' <summary>
    ''' When EditLineFlg is False, the form was closed without a button, so the save prompt is shown
    ''' here.
    ''' </summary>
    Private Sub frmOldEdit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim i As Integer
        Dim ues As Exception
        Dim FormName2 As String

        If EditLineFlg = False Then
            Select Case MessageBox.Show("登録しますか？", "保存の確認", _
               MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Yes   ' "はい"が選択された時
                    If RegisterOldEdit() = False Then
                        FormName2 = Module1.FormName2 '実行するフォーム名
                        Select Case FormName2
                            Case "frmNenki"
                                PassValue_Nenki()
                        End Select

                        If DeathTreatmentFg = True Then   '忌日の日付が変更あったか、なかったか。
                            If InitDeleteGenzaiData() = True Then
                                ' Cancelling the close keeps the form open after a deletion step
                                ' returns True.
                                e.Cancel = True
                                Exit Sub
                            End If
                            If Delete_Household_Birthday_Information() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            If Module1.FormName2 <> "frmBelcho2" Then
                                DeathTreatmentFg = False
                            End If
                        End If
                    End If

                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub

            End Select
            ' Reached on Yes or No, clearing the date fields saved by btnNextRegister.
            OwnerJapanYear = ""
            OwnerSeireki = ""
            OwnerMonth = ""
            OwnerDay = ""
        End If

        If Not clsChuuin Is Nothing Then
            clsChuuin.Clear()
        End If
        ' Any exception from these releases is swallowed so the close still proceeds.
        Try
            '追加 2007/05/14
            XlsReportCtrl1.Dispose()

            '追加 20090612
            XlsxReportCtrl1.Dispose()

            ' Clears the nine entries at indices 0 to 8.
            For i = 0 To 8
                dtSetMeiniti(i) = Nothing
            Next
            conYear.Dispose()
        Catch ues
        End Try
        ' Resetting these Shared values means the next opening starts from a clean state.
        PrintPatternKB = 0
        FormLoad = False

    End Sub

    ''' <summary>
    ''' Opens frmMap modally for picture slot "1" of this house number, then reloads the picture
    ''' data so the form shows any change made in the dialog.
    ''' </summary>
    Private Sub Label31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label31.Click
        FormName4 = "Kako"
        CameraNo = "1"
        PicId = txtHouseNo.Text
        Dim frmMap As frmMap = New frmMap
        frmMap.ShowDialog(Me)
        frmMap.Dispose()
        FormInitPicData()

    End Sub

    ''' <summary>
    ''' Same as Label31_Click but for picture slot "2".
    ''' </summary>
    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        FormName4 = "Kako"
        CameraNo = "2"
        PicId = txtHouseNo.Text
        Dim frmMap As frmMap = New frmMap
        frmMap.ShowDialog(Me)
        frmMap.Dispose()
        FormInitPicData()

    End Sub


    '追加 2009/06/12 Excel2007
    Private Sub Printxls()
        ' Lets the user pick a template workbook and sends it to the preview routine that matches
        ' its extension.
        Dim ofd As New OpenFileDialog()
        ofd.InitialDirectory = xlsFilePath
        ofd.Filter = "エクセルファイル(*.xls;*.xlsx)|*.xls;*.xlsx"
        '[ダイアログのタイトル]を指定する
        ofd.Title = "あらかじめ設計された中陰表Excelファイルを選択してください。"
        'ダイアログを表示する
        If ofd.ShowDialog() = DialogResult.OK Then
            ' ToLower makes the match case-insensitive; any other extension typed into the dialog
            ' does nothing.
            Select Case Path.GetExtension(ofd.FileName).ToLower
                Case ".xls"
                    PreView_Xls(ofd.FileName)
                Case ".xlsx"
                    PreView_Xlsx(ofd.FileName)
            End Select
        End If
        ofd.Dispose()

    End Sub


    '追加 2009/06/12 Excel2007
    Private Sub PreView_Xls(ByVal strFileName As String)

        ' Fills sheet1 of the chosen workbook with data and shows it in the report control's
        ' preview; any failure is shown as a warning.
        Try
            Me.XlsReportCtrl1.FileName = strFileName
            Me.XlsReportCtrl1.Name = System.IO.Path.GetFileNameWithoutExtension(strFileName)
            Me.XlsReportCtrl1.Start.File()

            ' SetData_xls writes between Page.Begin and Page.End, and the preview is opened only
            ' after the page is closed.
            Me.XlsReportCtrl1.Page.Begin("sheet1", "1")
            'データセット（追追加（中陰表）
            Call SetData_xls()

            Me.XlsReportCtrl1.Page.End()

            Me.XlsReportCtrl1.Option.ViewZoom = VBReport.XlsReportCtrl.xlViewZoom.vrzAutomatic
            Me.XlsReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"

            Me.XlsReportCtrl1.Out.PreView()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "沙羅.NET エクセルプレビュー", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub


    '追加 2009/06/12 Excel2007
    Private Sub PreView_Xlsx(ByVal strFileName As String)

        ' Same sequence as PreView_Xls, using the xlsx report control and SetData_xlsx.
        Try
            Me.XlsxReportCtrl1.FileName = strFileName
            Me.XlsxReportCtrl1.Name = System.IO.Path.GetFileNameWithoutExtension(strFileName)
            Me.XlsxReportCtrl1.Start.File()

            Me.XlsxReportCtrl1.Page.Begin("sheet1", "1")
            'データセット（追追加（中陰表）
            Call SetData_xlsx()

            Me.XlsxReportCtrl1.Page.End()

            Me.XlsxReportCtrl1.Option.ViewZoom = VBReport6.xlViewZoom.vrzAutomatic
            Me.XlsxReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"

            Me.XlsxReportCtrl1.Out.PreView()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "沙羅.NET エクセルプレビュー", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

End Class
