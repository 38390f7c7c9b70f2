Option Strict Off
Option Explicit On

Partial Public Class frmOriginalSlip

    '初期処理：日付は今日、相手先・摘要・7行の金額と備考を空にする
    Private Sub FormInit()
        txtMeisaiDate.Text = System.DateTime.Now.ToShortDateString
        lblHouseNo.Text = ""
        txtSetainushi.Text = ""
        txtSectionName.Text = ""
        txtTekiyou.Text = ""
        For i = 0 To 6
            numKingaku(i).Value = 0
            txtMemo(i).Text = ""
        Next i
        numTotalKingaku.Value = 0
    End Sub

    ''' <summary>
    ''' Fills the seven lines with the item name, account ID and bank-account ID that
    ''' frmItemSetting stored for this edition (KaikeiNItem1…7, KaikeiNKamokuID1…7,
    ''' KaikeiNKouzaID1…7 in caltario.ini).
    ''' </summary>
    Private Sub FormInitDataSet()
        Dim strKaikei As String = "Kaikei" & CStr(KaikeiIniNo())
        For i = 0 To 6
            lblItem(i).Text = InitialValues.IniKeiri_InitialValues(strKaikei & "Item" & CStr(i + 1)).ToString()
            lblKamokuID(i).Text = InitialValues.IniKeiri_InitialValues(strKaikei & "KamokuID" & CStr(i + 1)).ToString()
            lblKouzaID(i).Text = InitialValues.IniKeiri_InitialValues(strKaikei & "KouzaID" & CStr(i + 1)).ToString()
        Next i
    End Sub

    ''' <summary>
    ''' Returns True when an error was shown and focus moved to the field: a date that is not a
    ''' date, an amount that is not a number or is negative, an amount on a line with no account, or a
    ''' note over 255 characters.
    ''' </summary>
    Private Function ErrorChecked() As Boolean
        ErrorChecked = True
        '日付チェック
        If txtMeisaiDate.Text <> "" Then
            If Not IsDate(txtMeisaiDate.Text) Then
                System.Windows.Forms.MessageBox.Show(ERRORMSG.InitErrorMsg(1), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtMeisaiDate.Focus()
                Exit Function
            End If
        End If
        For i = 0 To 6
            If Not (numKingaku(i).Value Is Nothing) Then
                '金額チェック
                If Not IsNumeric(numKingaku(i).Value) Then
                    System.Windows.Forms.MessageBox.Show(ERRORMSG.InitErrorMsg(2), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    numKingaku(i).Focus()
                    Exit Function
                End If
                If Microsoft.VisualBasic.Left(numKingaku(i).Value.ToString, 1) = "-" Then
                    System.Windows.Forms.MessageBox.Show(ERRORMSG.InitErrorMsg(3), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    numKingaku(i).Focus()
                    Exit Function
                End If
                If CLng(numKingaku(i).Value) <> 0 Then
                    '科目チェック
                    If lblKamokuID(i).Text = "" Then
                        System.Windows.Forms.MessageBox.Show(ERRORMSG.InitErrorMsg(9), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        numKingaku(i).Focus()
                        Exit Function
                    End If
                End If
            End If
            '備考チェック
            If Len(txtMemo(i).Text) > 255 Then
                System.Windows.Forms.MessageBox.Show(ERRORMSG.InitErrorMsg(4), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtMemo(i).Focus()
                Exit Function
            End If
        Next i
        ErrorChecked = False
    End Function

    ' The counterpart buttons, as frmMeisaiInput2's: the chosen household, company or 役僧 goes into
    ' lblHouseNo and txtSetainushi, and lblButtonKB keeps its kind (1, 2 or 3) for SetainushiKB.
    Private Sub btnSelectHuman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectHuman.Click
        '世帯主選択処理
        Dim objfrm As New frmSearchHome
        FormName = "frmOriginalSlip"
        objfrm.ShowDialog(Me)
        objfrm.Dispose()
        '取得したHouseNoによりButtonKBを決める
        If lblHouseNo.Text <> "" Then
            lblButtonKB.Text = "1"
        End If
        numKingaku1.Focus()
    End Sub

    Private Sub btnCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompany.Click
        SearchMstName = "Company"
        Dim objFrm As New frmSearchMaster
        FormName = "frmOriginalSlip"
        objFrm.ShowDialog(Me)
        objFrm.Dispose()
        If lblHouseNo.Text <> "" Then
            lblButtonKB.Text = "2"
        End If
        numKingaku1.Focus()
    End Sub

    Private Sub btnYakusou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYakusou.Click
        SearchMstName = "Yakusou"
        Dim objFrm As New frmSearchMaster
        FormName = "frmOriginalSlip"
        objFrm.ShowDialog(Me)
        objFrm.Dispose()
        If lblHouseNo.Text <> "" Then
            lblButtonKB.Text = "3"
        End If
        numKingaku1.Focus()
    End Sub

    '次のID（最大値＋1、空なら1）を会計データから求める
    Private Function InitMaxNo(ByVal strSQL As String) As Long
        Return CommandDataSet.FormInitRMaxID(strSQL, "Meisai", "")
    End Function

End Class
