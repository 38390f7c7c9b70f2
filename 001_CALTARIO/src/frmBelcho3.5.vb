' Drives the detail window for a household record: moving to neighbouring or last records, saving,
' and copying edits into related tables and into the form that opened it. The navigation handlers
' get a key from HouseNoSearchManager.HouseNoSearch, store it in ID with KB set, and reload
' through FormInitEdit. A "*" result leaves the form unchanged. Every save path calls
' RegisterBelcho3 first and stops if it returns True. It then calls RegisterOldChange and
' RegisterGenzaiChange, which copy the householder name and section into the Old and Genzai
' tables, matched by house number. New-entry versus overwrite mode is held in KB or in
' UpdateKB_Believer, chosen by FormName2, and the button captions are switched to match.
Option Strict Off
Option Explicit On
Imports System.Drawing
Imports System.IO
Imports System.Data
Imports System.Data.Oledb
Imports CALTARIO.IMEComp

Partial Public Class frmBelcho3
    Inherits System.Windows.Forms.Form

#Region "全般的な表示設定"

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        '詳細表示ボタン（前へ）

        'プライマリキー繰上げ
        Dim strRet As String = HouseNoSearchManager.HouseNoSearch(txtHouseNo.Text, 1)

        ' HouseNoSearch returns "*" when there is no record to move to; any other result must be a
        ' numeric key, or Long.Parse throws.
        Select Case strRet
            Case "*"

                '項目の表示がない場合はなにもしない
                Exit Sub

            Case Else

                ' KB = True marks the form as showing an existing record, so FormInitEdit loads
                ' the record whose key was just stored in ID.
                KB = True
                ID = Long.Parse(strRet)

                FormInitEdit()

        End Select

    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        '詳細表示ボタン（次へ）

        'プライマリキー繰上げ
        Dim strRet As String = HouseNoSearchManager.HouseNoSearch(txtHouseNo.Text, 2)

        Select Case strRet
            Case "*"

                '項目の表示がない場合はなにもしない
                Exit Sub

            Case Else

                KB = True
                ID = Long.Parse(strRet)

                FormInitEdit()

        End Select

    End Sub

    ''' <summary>
    ''' Unlike Previous and Next, this passes an empty house number with mode 3, so the target does
    ''' not depend on the record currently shown.
    ''' </summary>
    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click
        '詳細表示ボタン（最後へ）

        'プライマリキー繰上げ
        Dim strRet As String = HouseNoSearchManager.HouseNoSearch("", 3)

        Select Case strRet
            Case "*"

                '項目の表示がない場合はなにもしない
                Exit Sub

            Case Else

                KB = True
                ID = Long.Parse(strRet)

                FormInitEdit()

        End Select

    End Sub

    Private Sub btnPreviousRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviousRegister.Click
        'ボタン機能変更

        Try
            ' A True result from RegisterBelcho3 aborts before the Old and Genzai updates and
            ' before navigating. Any exception from these three calls also silently stops the
            ' handler, so the form stays on the current record.
            If RegisterBelcho3() Then Exit Sub
            RegisterOldChange()
            RegisterGenzaiChange()
        Catch ex As Exception

            Exit Sub

        End Try

        'プライマリキー繰上げ
        Dim strRet As String = HouseNoSearchManager.HouseNoSearch(txtHouseNo.Text, 1)

        Select Case strRet
            Case "*"

                '項目の表示がない場合はなにもしない
                Exit Sub

            Case Else

                ' The record just reached already exists, so the buttons are switched to overwrite
                ' mode, with mode 1 and the "上書き" captions, before FormInitEdit reloads.
                KB = True
                ID = Long.Parse(strRet)

                VarButtonNameDesignationConversion(1, 0, btnRegister, btnNextRegister, btnEnd)
                btnPreviousRegister.Text = ("上書きして前へ")
                btnNextRegister2.Text = ("上書きして次へ")

                FormInitEdit()

        End Select

    End Sub

    ''' <summary>
    ''' Same save-then-move sequence as btnPreviousRegister_Click, but HouseNoSearch is called with
    ''' mode 2 instead of 1.
    ''' </summary>
    Private Sub btnNextRegister2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextRegister2.Click
        'ボタン機能変更

        Try
            If RegisterBelcho3() Then Exit Sub
            RegisterOldChange()
            RegisterGenzaiChange()
        Catch ex As Exception

            Exit Sub

        End Try

        'プライマリキー繰上げ
        Dim strRet As String = HouseNoSearchManager.HouseNoSearch(txtHouseNo.Text, 2)

        Select Case strRet
            Case "*"

                '項目の表示がない場合はなにもしない
                Exit Sub

            Case Else

                KB = True
                ID = Long.Parse(strRet)

                VarButtonNameDesignationConversion(1, 0, btnRegister, btnNextRegister, btnEnd)

                btnPreviousRegister.Text = ("上書きして前へ")
                btnNextRegister2.Text = ("上書きして次へ")

                FormInitEdit()

        End Select

    End Sub

    ''' <summary>
    ''' Hands a fixed web page to the shell, which opens it in the default browser.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        'ブラウザ起動

        System.Diagnostics.Process.Start("http://jp.supportsite.example")

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        'パソコン遠隔サポートソフト起動

        'アプリケーションのパス
        Dim strAppPath As String = "C:\CALTARIO\enkaku.exe"
        Dim strFullPath As String = Path.GetFullPath(strAppPath)

        ' The existence check and the Shell call both use the fixed path as written. Shell is
        ' called with Wait = False, so it returns at once and the helper runs independently of
        ' this form.
        If File.Exists(strAppPath) = False Then

            MessageBox.Show("遠隔サポートプログラムがインストールされている必要があります。", _
                   "遠隔サポートプログラム", _
                   MessageBoxButtons.OK, _
                   MessageBoxIcon.Exclamation)

        Else

            Shell(strAppPath, AppWinStyle.NormalFocus, False)

        End If

    End Sub

    ''' <summary>
    ''' A house number is required because it is the only value handed to frmBochimap.
    ''' </summary>
    Private Sub btnFileRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileRegistration.Click
        '墓地ファイル登録ボタン

        If txtHouseNo.Text = "" Then

            MessageBox.Show("家情報が登録されていません。", _
                      "墓地ファイル登録", _
                      MessageBoxButtons.OK, _
                      MessageBoxIcon.Error)

            Exit Sub

        End If

        Dim objBochimap As New frmBochimap

        objBochimap.lblHouseNo.Text = txtHouseNo.Text
        ' The dialog is modal. After it closes, it is disposed and FormInitEdit reloads the
        ' record, so anything changed in the dialog is reflected here.
        objBochimap.ShowDialog(Me)

        objBochimap.Dispose()

        FormInitEdit()


    End Sub

    Private Sub btnFileDisplay1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileDisplay1.Click
        'ファイル表示ボタン１

        Dim strAppPath As String
        Dim strFullPath As String

        ' The file path is whatever the user typed into the text box. File.Exists returns False
        ' for an empty or missing path, so the button then does nothing. An existing file is
        ' opened with the application associated with its type.
        strAppPath = txtAcreBikou1.Text

        If File.Exists(strAppPath) = True Then

            strFullPath = Path.GetFullPath(strAppPath)

            System.Diagnostics.Process.Start(strAppPath)

        End If


    End Sub

    Private Sub btnFileDisplay2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileDisplay2.Click
        'ファイル表示ボタン２

        Dim strAppPath As String
        Dim strFullPath As String

        ' Same behaviour as btnFileDisplay1, using txtAcreBikou2 as the path.
        strAppPath = txtAcreBikou2.Text

        If File.Exists(strAppPath) = True Then

            strFullPath = Path.GetFullPath(strAppPath)

            System.Diagnostics.Process.Start(strAppPath)

        End If


    End Sub

    Private Sub btnFileDisplay3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileDisplay3.Click
        'ファイル表示ボタン３

        Dim strAppPath As String
        Dim strFullPath As String

        ' Same behaviour as btnFileDisplay1, using txtAcreBikou3 as the path.
        strAppPath = txtAcreBikou3.Text

        If File.Exists(strAppPath) = True Then

            strFullPath = Path.GetFullPath(strAppPath)

            System.Diagnostics.Process.Start(strAppPath)

        End If


    End Sub

#End Region

#Region "フォーム＿ロード"
    ''' <summary>
    ''' These fields are created in frmBelcho3_Load around txtFamilyName and txtName. WithEvents
    ''' lets the form handle events raised by each Furigana instance.
    ''' </summary>
    Private WithEvents clsTextBox1Furi1 As Furigana
    Private WithEvents clsTextBox1Furi2 As Furigana

    Private Sub frmBelcho3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'フォームの高さ
        Dim Height As Integer

        'Windows のタスクバーを除いたデスクトップの領域を取得する
        Height = Screen.GetWorkingArea(Me).Height

        '各解像度ごとにフォームサイズの高さを調節する
        Select Case Height

            ' The height is capped at 712 but shrunk to fit smaller work areas. For example, a
            ' 680-pixel work area gives a 680-pixel form, while a 900-pixel one gives 712.
            Case Is >= 712

                Me.Height = 712

            Case Else

                Me.Height = Height

        End Select


        '分割画面（プレビュー、期間指定、バーコード）
        Panel3.Visible = AppTanagyo

        Select Case AppSoftID

            ' Only these twelve AppSoftID codes show the image-file group box; every other code
            ' hides it.
            Case "JD", "RZ", "ST", "NR", "SG", "TD", "F", "JS", "OT", "HG", "OB", "HK"

                grpboxForImageFiles.Visible = True

            Case Else

                grpboxForImageFiles.Visible = False

        End Select

        ' FormLoadFg stays False while controls are being filled. This stops
        ' cmbHCalculationM_SelectedIndexChanged from moving focus during initialisation. It is set
        ' back to True at the end of Load.
        FormLoadFg = False

        ' Window title, labels and check-box captions come from the IniBeliever_InitialValues
        ' settings rather than being fixed in the designer.
        Me.Text = IniBeliever_InitialValues("CultType").ToString + "詳細情報"
        Label36.Text = IniBeliever_InitialValues("CultType").ToString & "名"

        chkKoumoku1.Text = IniBeliever_InitialValues("Koumoku1").ToString
        chkKoumoku2.Text = IniBeliever_InitialValues("Koumoku2").ToString
        chkKoumoku3.Text = IniBeliever_InitialValues("Koumoku3").ToString
        chkKoumoku4.Text = IniBeliever_InitialValues("Koumoku4").ToString
        chkKoumoku5.Text = IniBeliever_InitialValues("Koumoku5").ToString
        chkKoumoku6.Text = IniBeliever_InitialValues("Koumoku6").ToString
        chkKoumoku7.Text = IniBeliever_InitialValues("Koumoku7").ToString
        chkKoumoku8.Text = IniBeliever_InitialValues("Koumoku8").ToString
        chkKoumoku9.Text = IniBeliever_InitialValues("Koumoku9").ToString
        chkKoumoku10.Text = IniBeliever_InitialValues("Koumoku10").ToString
        chkKoumoku11.Text = IniBeliever_InitialValues("Koumoku11").ToString
        chkKoumoku12.Text = IniBeliever_InitialValues("Koumoku12").ToString
        chkKoumoku13.Text = IniBeliever_InitialValues("Koumoku13").ToString
        chkKoumoku14.Text = IniBeliever_InitialValues("Koumoku14").ToString
        chkKoumoku15.Text = IniBeliever_InitialValues("Koumoku15").ToString

        Bikou1.Text = IniBeliever_InitialValues("Bikou1").ToString
        Bikou2.Text = IniBeliever_InitialValues("Bikou2").ToString
        Bikou3.Text = IniBeliever_InitialValues("Bikou3").ToString

        lblBKingaku1.Text = IniBeliever_InitialValues("BKingaku1").ToString
        lblBKingaku2.Text = IniBeliever_InitialValues("BKingaku2").ToString
        lblBochi.Text = IniBeliever_InitialValues("BelBochi")
        lblBochikanri.Text = IniBeliever_InitialValues("BelBochikanri")
        lblBelChiku.Text = IniBeliever_InitialValues("BelChiku")
        lblBelSuu1.Text = IniBeliever_InitialValues("BelSuu1")

        Bikou4.Text = IniBeliever_InitialValues("Bikou4").ToString
        Bikou5.Text = IniBeliever_InitialValues("Bikou5").ToString
        Bikou6.Text = IniBeliever_InitialValues("Bikou6").ToString

        lblBKingaku3.Text = IniBeliever_InitialValues("BKingaku3").ToString
        lblBKingaku4.Text = IniBeliever_InitialValues("BKingaku4").ToString
        lblBKingaku5.Text = IniBeliever_InitialValues("BKingaku5").ToString

        lblAcreBikou1.Text = IniBeliever_InitialValues("AcreBikou1").ToString
        lblAcreBikou2.Text = IniBeliever_InitialValues("AcreBikou2").ToString
        lblAcreBikou3.Text = IniBeliever_InitialValues("AcreBikou3").ToString

        lblBikou7.Text = IniBeliever_InitialValues("Bikou7").ToString
        lblBikou8.Text = IniBeliever_InitialValues("Bikou8").ToString
        lblBikou9.Text = IniBeliever_InitialValues("Bikou9").ToString
        lblYagou.Text = IniBeliever_InitialValues("Bikou10").ToString

        clsTextBox1Furi1 = New Furigana(txtFamilyName)
        clsTextBox1Furi2 = New Furigana(txtName)

        ' When opened from frmOldEdit, frmGenzaiEdit or frmSearchHome, the new-versus-existing
        ' decision reads UpdateKB_Believer. Otherwise it reads KB. btnNextRegister_Click clears
        ' the same flag using the same rule.
        Select Case FormName2

            Case "frmOldEdit", "frmGenzaiEdit", "frmSearchHome"

                ' False means a new entry: mode 0 and "登録" captions, with FormInit for blank
                ' fields. True means an existing record: mode 1 and "上書き" captions, with
                ' FormInitEdit to load it.
                If UpdateKB_Believer = False Then

                    '登録ボタンへ変更
                    VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnEnd)

                    btnPreviousRegister.Text = ("登録して前へ")
                    btnNextRegister2.Text = ("登録して次へ")

                    FormInit()

                Else

                    'ボタン機能変更
                    VarButtonNameDesignationConversion(1, 0, btnRegister, btnNextRegister, btnEnd)

                    btnPreviousRegister.Text = ("上書きして前へ")
                    btnNextRegister2.Text = ("上書きして次へ")

                    '変更更新ボタンでの遷移かつ登録データなしの場合
                    FormInitEdit()

                End If

            Case Else

                If KB = False Then

                    '登録ボタンへ変更
                    VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnEnd)

                    btnPreviousRegister.Text = ("登録して前へ")
                    btnNextRegister2.Text = ("登録して次へ")

                    FormInit()

                Else

                    'ボタン機能変更
                    VarButtonNameDesignationConversion(1, 0, btnRegister, btnNextRegister, btnEnd)

                    btnPreviousRegister.Text = ("上書きして前へ")
                    btnNextRegister2.Text = ("上書きして次へ")

                    '変更更新ボタンでの遷移かつ登録データなしの場合
                    FormInitEdit()

                End If

        End Select

        EditLineFlg = False
        FormLoadFg = True

    End Sub


#End Region

#Region "性別の選択"
    Private Sub chklstSex_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chklstSex.ItemCheck

        ' ItemCheck fires before the state changes, so CurrentValue Unchecked means this item is
        ' about to become checked. Every other checked item is then cleared, leaving at most one
        ' sex selected.
        If e.CurrentValue = System.Windows.Forms.CheckState.Unchecked Then

            Dim i As Integer

            With chklstSex

                For i = 0 To .Items.Count - 1

                    If .GetItemCheckState(i) = System.Windows.Forms.CheckState.Checked Then

                        If i <> e.Index Then
                            ' SetItemChecked raises ItemCheck again for the other item. That
                            ' item's CurrentValue is Checked, so the nested call does nothing and
                            ' there is no recursion.
                            .SetItemChecked(i, False)
                        End If

                    End If

                Next

            End With

        End If

    End Sub

#End Region

#Region "ヘッドエレメントのナビゲート"
    Private Sub cmbHCalculationM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbHCalculationM.KeyDown

        ' Delete is marked handled, so the key is not processed any further for this combo box.
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbHCalculationM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHCalculationM.SelectedIndexChanged

        ' Focus jumps to txtRequestDate only for selections made after loading, not for values set
        ' during frmBelcho3_Load.
        If FormLoadFg = True Then

            txtRequestDate.Focus()

        End If

    End Sub

#End Region

#Region "登録ボタン"
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        '詳細表示ボタン（登録）

        Select Case MessageBox.Show("登録しますか？", _
                                      "保存の確認", _
                                      MessageBoxButtons.YesNoCancel, _
                                      MessageBoxIcon.Question)
            ' MessageBox result 6 is DialogResult.Yes and 2 is Cancel. Choosing No (7) skips
            ' saving but still falls through to close the form.
            Case 6

                Try
                    If RegisterBelcho3() Then Exit Sub
                    RegisterOldChange()
                    RegisterGenzaiChange()

                    '呼び出し元フォームに修正された家情報を反映する
                    Select Case FormName2

                        ' Me.Owner is assigned to a typed variable with Option Strict Off. If the
                        ' owner is not that form type, the cast throws, the Catch exits, and this
                        ' form stays open.
                        Case "frmOldEdit"

                            Dim objFrmOldEdit As frmOldEdit
                            objFrmOldEdit = Me.Owner
                            ' The family and given names are joined with a full-width space.
                            ' StrConv Narrow turns full-width digits in the house number and
                            ' section code into half-width.
                            objFrmOldEdit.txtFamilyName.Text = txtFamilyName.Text + "　" + txtName.Text
                            objFrmOldEdit.txtHholderName.Text = txtName.Text.ToString
                            objFrmOldEdit.txtHouseNo.Text = StrConv(txtHouseNo.Text.ToString, VbStrConv.Narrow, 0)
                            ' The donor name, and below it the old section name, are filled only
                            ' when empty, so values already entered in the owner form are kept.
                            If objFrmOldEdit.txtDonorName.Text = "" Then
                                objFrmOldEdit.txtDonorName.Text = txtFamilyName.Text + "　" + txtName.Text
                            End If
                            objFrmOldEdit.txtSectionName.Text = txtSectionName.Text
                            objFrmOldEdit.txtSectionCD.Text = StrConv(lblSectionCD.Text, VbStrConv.Narrow, 0)
                            If objFrmOldEdit.txtSectionNameOld.Text = "" Then
                                objFrmOldEdit.txtSectionNameOld.Text = txtSectionName.Text
                            End If
                            objFrmOldEdit.lblAcreCD.Text = lblAcreCD.Text
                            objFrmOldEdit.txtAcreName.Text = txtAcreName.Text
                            objFrmOldEdit.txtAcreLine.Text = txtAcreLine.Text.Trim
                            objFrmOldEdit.txtAcreNo.Text = txtAcreNo.Text.Trim

                            objFrmOldEdit.txtDonorName.Focus()

                        Case "frmGenzaiEdit"

                            Dim objFrmGenzaiEdit As frmGenzaiEdit
                            objFrmGenzaiEdit = Me.Owner
                            objFrmGenzaiEdit.txtSetainushi.Text = txtFamilyName.Text + "　" + txtName.Text
                            objFrmGenzaiEdit.txtHholderName.Text = txtName.Text
                            objFrmGenzaiEdit.txtHouseNo.Text = StrConv(txtHouseNo.Text, VbStrConv.Narrow, 0)
                            objFrmGenzaiEdit.txtSectionName.Text = txtSectionName.Text
                            objFrmGenzaiEdit.lblSectionCD.Text = StrConv(lblSectionCD.Text, VbStrConv.Narrow, 0)
                            objFrmGenzaiEdit.txtPostalCode.Text = txtPostalCode.Text
                            ' Addresses are widened to full-width with StrConv Wide before being
                            ' copied to frmGenzaiEdit.
                            objFrmGenzaiEdit.txtAddress1.Text = StrConv(txtAddress1.Text, VbStrConv.Wide, 0)
                            objFrmGenzaiEdit.txtAddress2.Text = StrConv(txtAddress2.Text, VbStrConv.Wide, 0)
                            objFrmGenzaiEdit.txtTelephone.Text = txtTelephone.Text
                            objFrmGenzaiEdit.txtFamilyName.Text = txtFamilyName.Text
                            objFrmGenzaiEdit.txtFamilyNameKana.Text = txtFamilyNameKana.Text

                            objFrmGenzaiEdit.lblSetainushiName.Text = txtName.Text

                    End Select

                Catch ex As Exception

                    Exit Sub

                End Try

            Case 2

                Exit Sub

        End Select

        ' Reached after a successful save or after a No answer. Cancel and failed saves return
        ' earlier without closing.
        EditLineFlg = True


        Me.Close()


    End Sub
    ''' <summary>
    ''' This method catches its own exceptions and shows them. A failure here therefore does not
    ''' reach the caller's Catch, and RegisterGenzaiChange still runs afterwards.
    ''' </summary>
    Sub RegisterOldChange()
        'Oldテーブルの修正された家情報を反映する
        Dim objCmd As OleDbDataAdapter
        Dim dsCmd As New DataSet
        Dim strStr1 As String

        Try

            objCmd = New OleDbDataAdapter("SELECT * FROM Old", objOleDbconnection)

            strStr1 = "UPDATE Old SET " & _
                     "FamilyName = ?, " & _
                     "SectionCD = ?, " & _
                     "SectionName = ? " & _
                     "WHERE HouseNo = ?"

            ' OLE DB parameters bind by position, not by name. The four AddWithValue calls must
            ' stay in the same order as the "?" markers: name, section code, section name, house
            ' number.
            objCmd.UpdateCommand = New OleDbCommand(strStr1, objOleDbconnection)
            objCmd.UpdateCommand.CommandType = CommandType.Text
            objCmd.UpdateCommand.Parameters.AddWithValue("@FamilyName", txtFamilyName.Text + "　" + txtName.Text)
            ' An empty section code is stored as 0. A non-numeric house number or section code
            ' makes CDbl throw, which is reported in this method's message box.
            objCmd.UpdateCommand.Parameters.AddWithValue("@SectionCD", If(lblSectionCD.Text = "", 0, CDbl(lblSectionCD.Text)))
            objCmd.UpdateCommand.Parameters.AddWithValue("@SectionName", txtSectionName.Text)
            objCmd.UpdateCommand.Parameters.AddWithValue("@HouseNo", CDbl(txtHouseNo.Text))

            ' The connection is opened before Fill. Fill leaves an already-open connection open,
            ' so ExecuteNonQuery can run on it. Finally then closes it.
            objOleDbconnection.Open()

            objCmd.Fill(dsCmd, "OLD")

            objCmd.UpdateCommand.ExecuteNonQuery()

        Catch ex As Exception

            MessageBox.Show(ex.Message, "世帯主情報を変更_OLD", _
                       MessageBoxButtons.OK, _
                       MessageBoxIcon.Exclamation)

        Finally

            If objOleDbconnection IsNot Nothing Then
                objOleDbconnection.Close()
            End If

            objCmd.Dispose()
            dsCmd.Dispose()

        End Try

    End Sub
    Sub RegisterGenzaiChange()
        'Genzaiテーブルの修正された家情報を反映する
        Try

            Dim strSort As String = "SELECT * FROM Genzai"
            ' Values are concatenated into the SQL. Single quotes in text fields are doubled, so a
            ' name such as O'Neil becomes O''Neil. The house number goes through CDbl, and the
            ' section code is inserted as typed, or 0 when empty.
            Dim strUpdate As String = "UPDATE Genzai SET Setainushi='" & Replace(txtFamilyName.Text + "　" + txtName.Text, "'", "''") & "', " & _
                  "SectionCD=" & IIf(Me.lblSectionCD.Text = "", 0, Me.lblSectionCD.Text) & ", " & _
                  "SectionName='" & Replace(Me.txtSectionName.Text, "'", "''") & "' " & _
                  "WHERE (HouseNo=" & CDbl(txtHouseNo.Text) & ");"

            ' A True result from UpdateSearchCreate ends the method and skips the
            ' personal-information sync below.
            If UpdateSearchCreate(strUpdate, strSort, "Genzai", "Genzai") = True Then Exit Sub

        Catch ex As Exception

            MessageBox.Show(ex.Message, "世帯主情報を変更_Genzai", _
                       MessageBoxButtons.OK, _
                       MessageBoxIcon.Exclamation)

        End Try

        ' This second block runs even when the first Try showed an error, because that Catch does
        ' not exit.
        Try

            ' RegisterGenzaiSet(True) runs only when lblGenzaiID holds a non-zero ID and a Genzai
            ' row with that ID still exists. An empty or "0" lookup result means no such row.
            If Me.lblGenzaiID.Text = "" Or Me.lblGenzaiID.Text = "0" Then
                Exit Sub
            End If

            Dim strTemp As String = FormInitSelectData("SELECT ID FROM Genzai WHERE ID=" & lblGenzaiID.Text & "", "Genzai", "ID")

            If strTemp = "" Or strTemp = "0" Then
                Exit Sub
            End If

            RegisterGenzaiSet(True)

        Catch ex As Exception

            MessageBox.Show(ex.Message, "世帯主個人情報を変更_Genzai", _
                         MessageBoxButtons.OK, _
                         MessageBoxIcon.Exclamation)

        End Try

    End Sub
    Private Sub btnNextRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextRegister.Click
        '詳細表示ボタン（登録して新規）

        If EditLineFlg = False Then

            Select Case MessageBox.Show("登録しますか？", _
                                      "保存の確認", _
                                      MessageBoxButtons.YesNoCancel, _
                                      MessageBoxIcon.Question)

                Case 6

                    Try
                        If RegisterBelcho3() Then Exit Sub
                        RegisterOldChange()
                        RegisterGenzaiChange()
                    Catch ex As Exception

                        Exit Sub

                    End Try

                ' Cancel keeps the current record. No falls through and clears the form without
                ' saving.
                Case 2

                    Exit Sub

            End Select

        End If

        ' The same caller-based rule as frmBelcho3_Load decides which flag returns the form to
        ' new-entry mode.
        If FormName2 = "frmOldEdit" Or FormName2 = "frmGenzaiEdit" Or FormName2 = "frmSearchHome" Then

            UpdateKB_Believer = False

        Else

            KB = False

        End If

        '登録ボタンへ変更
        VarButtonNameDesignationConversion(0, 0, btnRegister, btnNextRegister, btnEnd)

        btnPreviousRegister.Text = ("登録して前へ")
        btnNextRegister2.Text = ("登録して次へ")

        EditLineFlg = False
        ' FormInit clears the fields and FormInitPicData resets picture data, then focus is placed
        ' on the family name for the next entry.
        FormInit()
        FormInitPicData()
        txtFamilyName.Focus()

    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        '閉じるボタン

        EditLineFlg = True

        Me.Close()

    End Sub


#End Region

End Class
