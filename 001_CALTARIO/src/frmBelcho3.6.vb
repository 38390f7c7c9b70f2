' Closes the form with an optional save, and opens the photo dialog for one of four camera slots.
' While EditLineFlg is False, closing asks whether to register. Yes runs three registration
' routines and then copies name, house number, section and related fields back to the owner edit
' form chosen by FormName2. Cancel keeps the form open, and No closes without saving. Each of the
' four label click handlers sets the shared values FormName4, CameraNo and PicId, shows frmMap
' modally, and then reloads the picture data.
Option Strict Off
Option Explicit On 

Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.FileIO
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.ComponentModel

Partial Public Class frmBelcho3
    Inherits System.Windows.Forms.Form

#Disable Warning BC40000 ' 型またはメンバーが古い形式です
#Enable Warning BC40000 ' 型またはメンバーが古い形式です

    '2018/08/14 他サブシステム向け軽減_全体_R01 ------------------------ADD------------------------_S
    '2018/08/14 他サブシステム向け軽減_全体_R01 ------------------------ADD------------------------_E

    '2019/08/02 R01 写真機能専用システム作成_S
    '2019/08/02 R01 写真機能専用システム作成_E

    Private Sub frmBelcho3_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        '2018/08/14 他サブシステム向け軽減_全体_R01 ------------------------ADD------------------------_S
        If EditLineFlg = False Then
            '2018/08/14 他サブシステム向け軽減_全体_R01 ------------------------ADD------------------------_E

            Select Case MessageBox.Show("登録しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                ' Yes path: save first, then copy the entered values back into the owner form.
                Case Windows.Forms.DialogResult.Yes

                    Try

                        ' A True result ends the handler here, before the other two registrations
                        ' and the copy-back, and keeps the form open. The flag, disposal and
                        ' FormLoadFg steps below are skipped.
                        If RegisterBelcho3() = True Then

                            e.Cancel = True
                            Exit Sub

                        End If

                        ' Reached only when RegisterBelcho3 returned False, and always in this
                        ' order. If either call throws, the Catch cancels the close, so the
                        ' copy-back never runs on a failed save.
                        RegisterOldChange()
                        RegisterGenzaiChange()

                        ' FormName2 decides which owner type is cast. If Owner is not that type,
                        ' CType throws and the Catch keeps the form open without copying. Any
                        ' other name copies nothing.
                        Select Case FormName2
                            Case "frmOldEdit"
                                Dim OldEditForm As frmOldEdit = CType(Owner, frmOldEdit)
                                OldEditForm.txtFamilyName.Text = txtFamilyName.Text.ToString + "　" + txtName.Text.ToString '2017/01/23
                                OldEditForm.txtHholderName.Text = txtName.Text.ToString
                                ' StrConv with vbNarrow turns full-width characters into
                                ' half-width, so a house number typed as "１２３" is stored as "123".
                                OldEditForm.txtHouseNo.Text = StrConv(txtHouseNo.Text.ToString, vbNarrow)
                                ' The donor name is filled only when empty, so a donor name
                                ' already present in the owner is kept.
                                If OldEditForm.txtDonorName.Text = "" Then '新しく追加する際にデフォルト値として、入れておく
                                    OldEditForm.txtDonorName.Text = txtFamilyName.Text.ToString + "　" + txtName.Text.ToString
                                End If
                                OldEditForm.txtSectionName.Text = txtSectionName.Text.ToString '2018/08/14 他サブシステム向け軽減_全体_R01 -------ADD-------
                                ' The section code is narrowed the same way as the house number.
                                OldEditForm.txtSectionCD.Text = StrConv(lblSectionCD.Text.ToString, vbNarrow) '2018/08/14 他サブシステム向け軽減_全体_R01 -------ADD-------
                                ' Like the donor name, the old section name is a default that is
                                ' written only when the owner's field is blank.
                                If OldEditForm.txtSectionNameOld.Text = "" Then '新しく追加する際にデフォルト値として、入れておく '2018/08/14 他サブシステム向け軽減_全体_R01 -------ADD-------
                                    OldEditForm.txtSectionNameOld.Text = txtSectionName.Text.ToString
                                End If
                                OldEditForm.lblAcreCD.Text = lblAcreCD.Text
                                OldEditForm.txtAcreName.Text = txtAcreName.Text
                                ' The acre line and number are trimmed of surrounding spaces,
                                ' while the acre code and name are copied as they are.
                                OldEditForm.txtAcreLine.Text = txtAcreLine.Text.Trim
                                OldEditForm.txtAcreNo.Text = txtAcreNo.Text.Trim
                                '2019/02/04_S
                                OldEditForm.txtDonorName.Focus()
                                '2019/02/04_E
                            Case "frmGenzaiEdit"
                                Dim GenzaiEditForm As frmGenzaiEdit = CType(Owner, frmGenzaiEdit)
                                ' Unlike the frmOldEdit branch, every field here is overwritten
                                ' unconditionally.
                                GenzaiEditForm.txtSetainushi.Text = txtFamilyName.Text + "　" + txtName.Text
                                GenzaiEditForm.txtHholderName.Text = txtName.Text
                                GenzaiEditForm.txtHouseNo.Text = StrConv(txtHouseNo.Text, vbNarrow)
                                GenzaiEditForm.txtSectionName.Text = txtSectionName.Text
                                GenzaiEditForm.lblSectionCD.Text = StrConv(lblSectionCD.Text, vbNarrow)
                                GenzaiEditForm.txtPostalCode.Text = txtPostalCode.Text
                                ' Addresses go the other way from the house number: vbWide makes
                                ' them full-width, so "1-2" becomes "１－２".
                                GenzaiEditForm.txtAddress1.Text = StrConv(txtAddress1.Text, vbWide)
                                GenzaiEditForm.txtAddress2.Text = StrConv(txtAddress2.Text, vbWide)
                                GenzaiEditForm.txtTelephone.Text = txtTelephone.Text
                                GenzaiEditForm.txtFamilyName.Text = txtFamilyName.Text
                                GenzaiEditForm.txtFamilyNameKana.Text = txtFamilyNameKana.Text
                        End Select

                    Catch ex As Exception

                        ' Any exception during saving or copy-back is shown and the close is
                        ' cancelled. The flag, disposal and FormLoadFg steps below are
                        ' skipped.
                        MessageBox.Show(ex.Message, "保存の確認", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub

                    End Try

                ' Cancel keeps the form open. No matches neither case, so it falls through to the
                ' cleanup below without saving.
                Case Windows.Forms.DialogResult.Cancel

                    e.Cancel = True
                    Exit Sub
            End Select

            '2018/08/14 他サブシステム向け軽減_全体_R01 ------------------------ADD------------------------_S
        End If
        ' Set on every path that gets this far, including No. While it stays True, a later Closing
        ' event on this form skips the prompt and goes straight to cleanup.
        EditLineFlg = True
        '2018/08/14 他サブシステム向け軽減_全体_R01 ------------------------ADD------------------------_E
        Try
            ' A failure while disposing the report control is swallowed so that it cannot stop the
            ' form from closing.
            XlsReportCtrl1.Dispose()
        Catch ex As Exception
            Exit Try
        End Try
        '2019/08/02 R01 写真機能専用システム作成_S
        FormLoadFg = False
        '2019/08/02 R01 写真機能専用システム作成_E
    End Sub

    ''' <summary>
    ''' 写真撮影を行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Label31_Click(sender As Object, e As EventArgs) Handles Label31.Click
        ' The four photo handlers differ only in CameraNo, "1" to "4". These three shared values
        ' are assigned before frmMap is shown, and PicId takes the house number exactly as typed,
        ' without narrowing.
        FormName4 = "Believer"
        CameraNo = "1"
        PicId = txtHouseNo.Text
        Dim CameraForm As New frmMap
        With CameraForm
            ' ShowDialog blocks until frmMap closes, and the form is then disposed at once.
            .ShowDialog(Me)
            .Dispose()
        End With
        ' Runs after the dialog closes, whatever its result, so the picture data is reloaded every
        ' time.
        FormInitPicData()
    End Sub

    ''' <summary>
    ''' 写真撮影を行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Label32_Click(sender As Object, e As EventArgs) Handles Label32.Click
        FormName4 = "Believer"
        ' Same flow as Label31_Click, for camera slot 2.
        CameraNo = "2"
        PicId = txtHouseNo.Text
        Dim CameraForm As New frmMap
        With CameraForm
            .ShowDialog(Me)
            .Dispose()
        End With
        FormInitPicData()
    End Sub

    ''' <summary>
    ''' 写真撮影を行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Label33_Click(sender As Object, e As EventArgs) Handles Label33.Click
        FormName4 = "Believer"
        ' Same flow as Label31_Click, for camera slot 3.
        CameraNo = "3"
        PicId = txtHouseNo.Text
        Dim CameraForm As New frmMap
        With CameraForm
            .ShowDialog(Me)
            .Dispose()
        End With
        FormInitPicData()
    End Sub

    ''' <summary>
    ''' 写真撮影を行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Label34_Click(sender As Object, e As EventArgs) Handles Label34.Click
        FormName4 = "Believer"
        ' Same flow as Label31_Click, for camera slot 4.
        CameraNo = "4"
        PicId = txtHouseNo.Text
        Dim CameraForm As New frmMap
        With CameraForm
            .ShowDialog(Me)
            .Dispose()
        End With
        FormInitPicData()
    End Sub

End Class
