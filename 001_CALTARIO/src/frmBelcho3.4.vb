' Handles the secondary buttons and input checks of a record-edit form for a Believer table:
' clearing the third joint name, copying and swapping fields, opening map and encyclopedia
' lookups, picking positions from a master search dialog, checking plot duplicates and jumping to
' the first record. Most handlers only move values between controls on this form. Database work
' goes through CommandDataSet or an OleDbDataAdapter built on the shared objOleDbconnection. The
' licence printout runs in a fixed order: Printxls picks a template file, PreView_Xls or
' PreView_Xlsx opens a page on the matching report control, SetData_xls or SetData_xlsx fills the
' named cells, and then the page is closed and previewed.
Imports System
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports C1.C1PrintDocument
Imports C1.Win.C1Preview
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Web
Imports System.Text
Imports KeiriRenumber
Imports GrapeCity.Win.Input.v30
Imports Paperwork
Imports System.Runtime.InteropServices
Imports VariableList

Partial Public Class frmBelcho3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the third joint name and its print flag in the database, then on the form, for the
    ''' house number shown in txtHouseNo.
    ''' </summary>
    Private Sub btnRenmeiDel3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRenmeiDel3.Click
        ' An empty name means there is nothing to delete, so no confirmation is shown and no SQL
        ' runs.
        If txtRenmei3.Text = "" Then
            Exit Sub
        End If

        ' Any answer other than Yes, including closing the box, cancels the deletion.
        If MessageBox.Show("連名:　" & txtRenmei3.Text & ERRORMSG.InitErrorMsg(16), "連名削除", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        ' A non-numeric or empty house number makes Long.Parse throw inside this Try, so the error
        ' text is shown and no update is sent.
        Try
            Dim SearchStr As String
            Dim UpdateStr As String
            Dim strInsertData As String

            '更新用SQL文作成
            SearchStr = "SELECT * FROM Believer"

            ' The name and its print flag are cleared.
            UpdateStr = "UPDATE Believer SET Renmei3='', "
            ' Both columns are cleared in one statement, so the stored name and its flag cannot
            ' end up out of step.
            UpdateStr = UpdateStr & "RenmeiKB3=False"
            ' Parsing and re-serialising the number puts only digits into the SQL text; for
            ' example " 0012 " becomes "12".
            UpdateStr = UpdateStr & " WHERE (HouseNo=" & Long.Parse(txtHouseNo.Text.Trim).ToString & ");"

            '新規データ の更新
            strInsertData = UpdateStr

            'データベース更新実行
            If CommandDataSet.UpdateSearchCreate(strInsertData, SearchStr, "Believer", "") = True Then
                ' On a True result the handler returns before touching the controls, so the form
                ' clears the name only when the call returns False.
                Exit Sub
            End If
            ' The on-screen fields are cleared last, so they match the database only after the
            ' update path has finished.
            txtRenmei3.Text = ""
            ckRHyouji3.Checked = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "削除", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Copies the family name into the first joint-name box and moves the cursor there for editing.
    ''' </summary>
    Private Sub btnFTenki1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFTenki1.Click
        txtRenmei1.Text = txtFamilyName.Text
        txtRenmei1.Focus()
    End Sub

    ''' <summary>
    ''' Same as the first copy button, but fills the second joint-name box.
    ''' </summary>
    Private Sub btnFTenki2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFTenki2.Click
        txtRenmei2.Text = txtFamilyName.Text
        txtRenmei2.Focus()
    End Sub

    ''' <summary>
    ''' Same as the first copy button, but fills the third joint-name box.
    ''' </summary>
    Private Sub btnFTenki3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFTenki3.Click
        txtRenmei3.Text = txtFamilyName.Text
        txtRenmei3.Focus()
    End Sub

    ''' <summary>
    ''' Joins the two home address lines with no separator, URL-encodes them as UTF-8 so Japanese
    ''' text survives in the query string, and opens the map search in the default browser.
    ''' </summary>
    Private Sub btnAddressMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddressMap.Click
        Dim Address As String = HttpUtility.UrlEncode(txtAddress1.Text & txtAddress2.Text, Encoding.UTF8)
        Process.Start("http://maps.google.co.jp/maps?q=" & Address & "")
    End Sub

    ''' <summary>
    ''' Same as the home map button, but uses the two company address lines.
    ''' </summary>
    Private Sub btnCompanyMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompanyMap.Click
        Dim Address As String = HttpUtility.UrlEncode(txtCompanyAddress1.Text & txtCompanyAddress2.Text, Encoding.UTF8)
        Process.Start("http://maps.google.co.jp/maps?q=" & Address & "")
    End Sub

    '生年月日エリアクリア処理
    Private Sub btnBirthClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBirthClear.Click
        ' Empties the day, month and year boxes and resets the era list to its first entry.
        txtBDay.Text = ""
        txtBMonth.Text = ""
        txtBYear.Text = ""
        cmbJapanYear.SelectedIndex = 0
    End Sub

    '節削除
    Private Sub btnDeleteSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteSection.Click
        ' The section name and its code label are reset together, with the code set back to "0",
        ' so the name and code stay consistent.
        txtSectionName.Text = ""
        lblSectionCD.Text = "0"
    End Sub

    '碑削除
    Private Sub btnDeleteAcre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAcre.Click
        ' Same reset as the section button, applied to the acre name and its code label.
        txtAcreName.Text = ""
        lblAcreCD.Text = "0"
    End Sub

    'コピー行為
    Private Sub btnCopy1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy1.Click
        ' Each copy button overwrites numAmountCharge with one fee field; this one takes
        ' numTeraFee and discards the previous amount.
        numAmountCharge.Value = numTeraFee.Value
    End Sub

    'コピー行為
    Private Sub btnCopy2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy2.Click
        ' Overwrites the charge amount with numAcreFee.
        numAmountCharge.Value = numAcreFee.Value
    End Sub

    'コピー行為
    Private Sub btnCopy3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy3.Click
        ' Overwrites the charge amount with numKingaku1.
        numAmountCharge.Value = numKingaku1.Value
    End Sub

    'コピー行為
    Private Sub btnCopy4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy4.Click
        ' Overwrites the charge amount with numKingaku2.
        numAmountCharge.Value = numKingaku2.Value
    End Sub

    'コピー行為
    Private Sub btnCopy5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy5.Click
        ' Overwrites the charge amount with numAcreFee2.
        numAmountCharge.Value = numAcreFee2.Value
    End Sub

    'コピー行為
    Private Sub btnCopy6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy6.Click
        ' Overwrites the charge amount with numAcreFee3.
        numAmountCharge.Value = numAcreFee3.Value
    End Sub

    'コピー行為
    Private Sub btnCopy7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy7.Click
        ' Overwrites the charge amount with numAcreFee4.
        numAmountCharge.Value = numAcreFee4.Value
    End Sub

    'インターネット接続が利用可能かどうかを調べる
    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click

        ' The three guards below need an era, a year and a non-zero year before a page title can
        ' be built.
        If cmbJapanYear.Text = "" Then '開始年がない場合処理を抜ける
            Exit Sub
        End If

        If txtBYear.Text = "" Then
            Exit Sub
        End If

        ' Only the exact text "0" is rejected; values such as "00" pass through.
        If txtBYear.Text = "0" Then
            Exit Sub
        End If

        Try
            Dim IAreturn As Integer

            ' Checks connectivity first so an offline machine shows a message instead of a browser
            ' error; the flags written to IAreturn are not read afterwards.
            If InternetGetConnectedState(IAreturn, 0) Then

                ' The page title is era text plus year plus the year character; for example, era
                ' "X" and year "50" give "X50年".
                Dim Address As String = cmbJapanYear.Text & txtBYear.Text & "年"

                ' Encoding as UTF-8 turns the Japanese title into percent-escapes before it is
                ' appended to the address.
                Address = HttpUtility.UrlEncode(Address, Encoding.GetEncoding("UTF-8")) 'ウイルスバスター警告回避
                Process.Start("http://ja.wikipedia.org/wiki/" & Address & "")

            Else

                MessageBox.Show("インターネットに接続されていない為、表示できません。", "ウィキペディア表示", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

        Catch ex As Exception
            ' Any failure to start the browser is shown as an error message rather than ending the
            ' program.
            MessageBox.Show(ex.Message, "ウィキペディア表示", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnReplacementAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplacementAddress.Click
        ' Swaps the home and company contact blocks (postal code, two address lines, phone and
        ' fax).
        Dim strNowPostCode As String                                                '現自宅郵便番号
        Dim strNowAddress1 As String                                                '現自宅住所1
        Dim strNowAddress2 As String                                                '現自宅住所2
        Dim strNowTelephone As String                                               '現自宅電話番号
        Dim strNowFAX As String                                                     '現自宅FAX番号
        Dim strNowCompanyPostCode As String                                         '現会社郵便番号
        Dim strNowCompanyAddress1 As String                                         '現会社住所1
        Dim strNowCompanyAddress2 As String                                         '現会社住所2
        Dim strNowCompanyTelephone As String                                        '現会社電話番号
        Dim strNowCompanyFAX As String                                              '現会社FAX番号

        ' All ten values are captured before any box is written; writing first would copy
        ' already-overwritten values and lose one side of the swap.
        strNowPostCode = txtPostalCode.Text.Trim                                    '現自宅郵便番号
        strNowAddress1 = txtAddress1.Text.Trim                                      '現自宅住所1
        strNowAddress2 = txtAddress2.Text.Trim                                      '現自宅住所2
        strNowTelephone = txtTelephone.Text.Trim                                    '現自宅電話番号
        strNowFAX = txtFax.Text.Trim                                                '現自宅FAX番号
        strNowCompanyPostCode = txtCompanyPostalCode.Text.Trim                      '現会社郵便番号
        strNowCompanyAddress1 = txtCompanyAddress1.Text.Trim                        '現会社住所1
        strNowCompanyAddress2 = txtCompanyAddress2.Text.Trim                        '現会社住所2
        strNowCompanyTelephone = txtCompanyTelephone.Text.Trim                      '現会社電話番号
        strNowCompanyFAX = txtCompanyFax.Text.Trim                                  '現会社FAX番号

        '自宅住所と会社住所を入れ替える処理
        txtPostalCode.Text = strNowCompanyPostCode
        ' Because the captured values were trimmed, the swap also strips leading and trailing
        ' spaces from every moved field.
        txtAddress1.Text = strNowCompanyAddress1
        txtAddress2.Text = strNowCompanyAddress2
        txtTelephone.Text = strNowCompanyTelephone
        txtFax.Text = strNowCompanyFAX
        txtCompanyPostalCode.Text = strNowPostCode
        txtCompanyAddress1.Text = strNowAddress1
        txtCompanyAddress2.Text = strNowAddress2
        txtCompanyTelephone.Text = strNowTelephone
        txtCompanyFax.Text = strNowFAX

        ' Focus then moves to the next input field after the address area.
        txtTeraShubetu.Focus()
    End Sub

    ''' <summary>
    ''' Opens the master search dialog on the "Post" table for position slot 1.
    ''' </summary>
    Private Sub btnOfficialPosition1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOfficialPosition1.Click
        '役職検索
        SearchMstName = "Post"                                          '検索マスタテーブル名セット
        ' The table name, slot number and caller form name are module-level values set before the
        ' dialog is created and shown, so the search form's state is fixed before it opens.
        SearchMstNo = 1                                                 '検索マスタ名セット
        Dim frmSearch As New frmSearchMaster
        FormName = "frmBelcho3"
        ' ShowDialog blocks until the search form closes, so the dispose and focus lines run only
        ' after a choice or a cancel.
        frmSearch.ShowDialog(Me) 'Modal
        frmSearch.Dispose()
        txtYakushoku2.Focus()
    End Sub

    ''' <summary>
    ''' Same flow as the first position button, but with slot number 2.
    ''' </summary>
    Private Sub btnOfficialPosition2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOfficialPosition2.Click
        '役職検索
        SearchMstName = "Post"                                          '検索マスタテーブル名セット
        ' The slot number is the only value that differs between the three position buttons.
        SearchMstNo = 2                                                 '検索マスタ名セット
        ' The dialog is created fresh on each click and disposed after it closes.
        Dim frmSearch As New frmSearchMaster
        FormName = "frmBelcho3"
        frmSearch.ShowDialog(Me) 'Modal
        frmSearch.Dispose()
        ' Focus goes to the next field, which differs from the first button's target.
        txtYakushoku3.Focus()
    End Sub

    ''' <summary>
    ''' Same flow as the first position button, but with slot number 3.
    ''' </summary>
    Private Sub btnOfficialPosition3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOfficialPosition3.Click
        '役職検索
        SearchMstName = "Post"                                          '検索マスタテーブル名セット
        ' Slot 3 belongs to this button, and afterwards focus moves on to the remarks box.
        SearchMstNo = 3                                                 '検索マスタ名セット
        ' A new search dialog is created for each click and disposed after it closes, as in the
        ' other two position buttons.
        Dim frmSearch As New frmSearchMaster
        FormName = "frmBelcho3"
        frmSearch.ShowDialog(Me) 'Modal
        frmSearch.Dispose()
        ' After the third position, focus moves on to the fourth remarks box.
        txtBikou4.Focus()
    End Sub

    ''' <summary>
    ''' Looks for Believer rows whose plot fields equal the values typed on the form and lists them
    ''' in one message.
    ''' </summary>
    Private Sub btnCheckDuplicate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckDuplicate.Click
        Dim strSQL As String
        Dim cnt As Integer
        Dim mydataadapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim RecordCount As Integer
        Dim DupMsg As String

        ' With all three plot fields empty there is no condition to search on, so the check is
        ' skipped.
        If txtPlat.Text = "" And txtAcreLine.Text = "" And txtAcreNo.Text = "" Then
            Return
        End If

        ' Only the fields that have text become conditions; for example, empty Plat, AcreLine "A"
        ' and AcreNo "3" give " WHERE AcreLine='A' AND AcreNo='3'".
        strSQL = "SELECT * FROM Believer"
        If Not txtPlat.Text = "" Then
            ' Doubling single quotes keeps a value such as O'Neil inside its SQL string literal.
            strSQL = strSQL & " WHERE Plat='" & txtPlat.Text.Replace("'", "''") & "'"
        End If
        If Not txtAcreLine.Text = "" Then
            ' InStr returns 0 while no WHERE has been added yet, so the first present field opens
            ' the clause and later ones are joined with AND.
            If InStr(strSQL, "WHERE") = 0 Then
                strSQL = strSQL & " WHERE AcreLine='" & txtAcreLine.Text.Replace("'", "''") & "'"
            Else
                strSQL = strSQL & " AND AcreLine='" & txtAcreLine.Text.Replace("'", "''") & "'"
            End If
        End If
        If Not txtAcreNo.Text = "" Then
            If InStr(strSQL, "WHERE") = 0 Then
                strSQL = strSQL & " WHERE AcreNo='" & txtAcreNo.Text.Replace("'", "''") & "'"
            Else
                strSQL = strSQL & " AND AcreNo='" & txtAcreNo.Text.Replace("'", "''") & "'"
            End If
        End If

        ' DupMsg starts empty so the text is built only from this search's rows.
        DupMsg = ""
        ' Any failure in the query or the loop lands in the empty Catch, so no message and no
        ' error are shown.
        Try
            'データアダプタ
            mydataadapter = New OleDbDataAdapter(strSQL & " ORDER BY HouseNo", objOleDbconnection)
            'データセット
            myDataSet = New DataSet
            ' Ordering by HouseNo makes the listed matches appear in ascending house-number order.
            mydataadapter.Fill(myDataSet, "Believer")
            RecordCount = myDataSet.Tables("Believer").DefaultView.Count
            ' A message is shown only when at least one row matches; zero rows end the handler
            ' silently.
            If Not RecordCount = 0 Then
                For cnt = 0 To RecordCount - 1
                    ' Each line reads as house number followed by family name and given name in
                    ' brackets.
                    DupMsg = DupMsg & "家番号： " & myDataSet.Tables("Believer").DefaultView(cnt)("HouseNo").ToString() & " [" & myDataSet.Tables("Believer").DefaultView(cnt)("FamilyName").ToString() & " " & myDataSet.Tables("Believer").DefaultView(cnt)("Name").ToString() & "]"
                    ' A carriage return goes between lines but not after the last, so two matches
                    ' give exactly one separator.
                    If cnt < RecordCount - 1 Then
                        DupMsg = DupMsg & vbCr
                    End If
                Next
                ' The count leads the message, followed by a blank line and then the list of
                ' matching rows.
                MessageBox.Show(RecordCount & "件重複しています。" & "" & vbCr & vbCr & DupMsg, "墓地重複チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Checks the family name for the characters ( ) ? + - / and warns when one is found.
    ''' </summary>
    Private Sub txtFamilyName_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFamilyName.Validating
        ' A non-zero InStr position counts as True, so any occurrence anywhere in the text
        ' triggers the check.
        If InStr(txtFamilyName.Text, "(") Then
            ' Each check exits after its warning, so only the first offending character found is
            ' reported per validation.
            MessageBox.Show(ERRORMSG.InitErrorMsg(6), "入力文字チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFamilyName.Focus()
            Exit Sub
        End If
        ' The closing bracket is checked only after the opening one has passed.
        If InStr(txtFamilyName.Text, ")") Then
            MessageBox.Show(ERRORMSG.InitErrorMsg(6), "入力文字チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFamilyName.Focus()
            Exit Sub
        End If
        ' The question mark check follows the two bracket checks.
        If InStr(txtFamilyName.Text, "?") Then
            MessageBox.Show(ERRORMSG.InitErrorMsg(6), "入力文字チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFamilyName.Focus()
            Exit Sub
        End If
        ' The plus sign check follows.
        If InStr(txtFamilyName.Text, "+") Then
            MessageBox.Show(ERRORMSG.InitErrorMsg(6), "入力文字チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFamilyName.Focus()
            Exit Sub
        End If
        ' The hyphen check follows.
        If InStr(txtFamilyName.Text, "-") Then
            MessageBox.Show(ERRORMSG.InitErrorMsg(6), "入力文字チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFamilyName.Focus()
            Exit Sub
        End If
        ' The slash is the last character checked; a name that passes all six checks raises no
        ' message.
        If InStr(txtFamilyName.Text, "/") Then
            MessageBox.Show(ERRORMSG.InitErrorMsg(6), "入力文字チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFamilyName.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Applies the same six-character check to the given name as txtFamilyName_Validating does to
    ''' the family name.
    ''' </summary>
    Private Sub txtName_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtName.Validating
        ' The opening bracket is checked first; any non-zero position triggers the warning.
        If InStr(txtName.Text, "(") Then
            MessageBox.Show(ERRORMSG.InitErrorMsg(6), "入力文字チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtName.Focus()
            Exit Sub
        End If
        ' The closing bracket follows.
        If InStr(txtName.Text, ")") Then
            MessageBox.Show(ERRORMSG.InitErrorMsg(6), "入力文字チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtName.Focus()
            Exit Sub
        End If
        ' The question mark follows.
        If InStr(txtName.Text, "?") Then
            MessageBox.Show(ERRORMSG.InitErrorMsg(6), "入力文字チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtName.Focus()
            Exit Sub
        End If
        ' The plus sign follows.
        If InStr(txtName.Text, "+") Then
            MessageBox.Show(ERRORMSG.InitErrorMsg(6), "入力文字チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtName.Focus()
            Exit Sub
        End If
        ' The hyphen follows.
        If InStr(txtName.Text, "-") Then
            MessageBox.Show(ERRORMSG.InitErrorMsg(6), "入力文字チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtName.Focus()
            Exit Sub
        End If
        ' The slash is the last character checked.
        If InStr(txtName.Text, "/") Then
            MessageBox.Show(ERRORMSG.InitErrorMsg(6), "入力文字チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtName.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Moves focus to the first useful control of the tab that was clicked, using the first two
    ''' characters of its caption.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        Dim strMidashi As String

        ' Captions shorter than two characters return as they are, and no branch matches them.
        strMidashi = VB.Left(TabControl1.SelectedTab.Text, 2)

        ' Tabs whose captions match none of the three prefixes leave focus where it was.
        If strMidashi = "住所" Then
            txtPostalCode.Focus()
        ElseIf strMidashi = "墓地" Then
            btnBochi.Focus()
        ElseIf strMidashi = "備考" Then
            txtBikou1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The licence button only delegates to Printxls.
    ''' </summary>
    Private Sub btnPrintLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintLicense.Click
        Printxls()
    End Sub

    ''' <summary>
    ''' Picks the licence template in xlsFilePath, preferring .xls over .xlsx when both exist; if
    ''' neither exists, nothing happens and no message is shown.
    ''' </summary>
    Private Sub Printxls()
        Try
            'エクセル新旧ファイルの存在判定処理
            If System.IO.File.Exists(xlsFilePath & "\使用許可証.xls") Then
                PreView_Xls(xlsFilePath & "\使用許可証.xls")
            ElseIf System.IO.File.Exists(xlsFilePath & "\使用許可証.xlsx") Then
                PreView_Xlsx(xlsFilePath & "\使用許可証.xlsx")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "沙羅.NET エクセルプレビュー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the report control steps in a fixed order: set the file, start, begin the page, fill
    ''' the cells, end the page, set view options and preview.
    ''' </summary>
    Private Sub PreView_Xls(ByVal strSelectFilePath As String)

        Try
            ' The file name and control name must be set before Start.File opens the template.
            XlsReportCtrl1.FileName = strSelectFilePath
            XlsReportCtrl1.Name = System.IO.Path.GetFileNameWithoutExtension(strSelectFilePath)
            XlsReportCtrl1.Start.File()
            ' Cells can be filled only between Page.Begin and Page.End, so SetData_xls is called
            ' here.
            XlsReportCtrl1.Page.Begin("使用許可証1", "1")
            SetData_xls()                                                       '使用許可証一枚目のシートデータ処理

            XlsReportCtrl1.Page.End()
            ' The view options are set after the page is ended and before PreView, so they apply
            ' to the preview window.
            XlsReportCtrl1.Option.ViewZoom = VBReport.XlsReportCtrl.xlViewZoom.xlViewFitToView 'ファイルが開かれた時に自動でズームする設定を行う
            XlsReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"
            XlsReportCtrl1.Out.PreView()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "沙羅.NET エクセルプレビュー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors PreView_Xls for .xlsx templates, using XlsxReportCtrl1 and the VBReport6 enums.
    ''' </summary>
    Private Sub PreView_Xlsx(ByVal strSelectFilePath As String)

        Try
            ' As with the .xls path, the template file and control name come before Start.File.
            XlsxReportCtrl1.FileName = strSelectFilePath
            XlsxReportCtrl1.Name = System.IO.Path.GetFileNameWithoutExtension(strSelectFilePath)
            XlsxReportCtrl1.Start.File()
            ' The same sheet name and page number are used as on the .xls path.
            XlsxReportCtrl1.Page.Begin("使用許可証1", "1")
            SetData_xlsx()                                                       '使用許可証一枚目のシートデータ処理

            ' The page is closed only after SetData_xlsx has filled every cell.
            XlsxReportCtrl1.Page.End()
            ' The zoom setting uses the VBReport6 enum matching this control.
            XlsxReportCtrl1.Option.ViewZoom = VBReport6.xlViewZoom.xlViewFitToView 'ファイルが開かれた時に自動でズームする設定を行う
            XlsxReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"
            ' The preview opens only after all the steps above have finished.
            XlsxReportCtrl1.Out.PreView()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "沙羅.NET エクセルプレビュー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    'Excel使用許可証一枚目のシートデータ出力処理
    Private Sub SetData_xls()
        ' The whole fill sits in a Try with an empty Catch, so a failure part-way leaves the
        ' remaining cells unfilled without any message.
        Try
            With XlsReportCtrl1
                Dim strEraYear As String
                Dim strEno As String

                '使用年月日
                If dtApplicationDate.Value Is Nothing Then
                    ' When no application date is set, the three date cells are written as empty
                    ' strings so the template shows blanks.
                    .Cell("**ApplicationYear").Value = ""
                    .Cell("**ApplicationMonth").Value = ""
                    .Cell("**ApplicationDay").Value = ""
                Else
                    ' Both working strings are reset in each branch so a value from an earlier
                    ' date cannot carry over.
                    strEraYear = ""
                    strEno = ""

                    Try
                        ' The era year comes from MasterYear by Gregorian year and is then passed
                        ' to Convert_To_NewEra along with the short date string; if either call
                        ' fails, the empty Catch leaves strEraYear as it was before the failing
                        ' step.
                        strEraYear = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & dtApplicationDate.Value.Year & "", "MasterYear", "Name") '和暦取得
                        strEraYear = clsConversionJapaneseCalendar.Convert_To_NewEra(dtApplicationDate.Value.ToShortDateString, strEraYear, False)
                    Catch ex As Exception
                    End Try
                    strEno = clsKanjiConversion.VarKanjiConversion(strEraYear)
                    ' An era year of "1" is printed as 元, the usual form for the first year of a
                    ' Japanese era; any other value is printed as converted.
                    .Cell("**ApplicationYear").Value = IIf(strEno = "1", "元", strEno)
                    ' Month and day are written as plain numbers without conversion.
                    .Cell("**ApplicationMonth").Value = dtApplicationDate.Value.Month
                    .Cell("**ApplicationDay").Value = dtApplicationDate.Value.Day
                End If
                '発行年月日
                If dtIssueDate.Value Is Nothing Then
                    ' The issue date is blanked the same way when it has no value.
                    .Cell("**IssueYear").Value = ""
                    .Cell("**IssueMonth").Value = ""
                    .Cell("**IssueDay").Value = ""
                Else
                    ' As with the application date, the working strings are reset before this
                    ' lookup.
                    strEraYear = ""
                    strEno = ""

                    Try
                        ' Same era lookup and conversion as for the application date, keyed on the
                        ' issue year.
                        strEraYear = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & dtIssueDate.Value.Year & "", "MasterYear", "Name") '和暦取得
                        strEraYear = clsConversionJapaneseCalendar.Convert_To_NewEra(dtIssueDate.Value.ToShortDateString, strEraYear, False)
                    Catch ex As Exception
                    End Try
                    ' The converted year goes through the kanji conversion before the 元 check
                    ' below.
                    strEno = clsKanjiConversion.VarKanjiConversion(strEraYear)
                    ' The first-year rule is applied to the issue year as well.
                    .Cell("**IssueYear").Value = IIf(strEno = "1", "元", strEno)
                    ' Issue month and day are written as plain numbers.
                    .Cell("**IssueMonth").Value = dtIssueDate.Value.Month
                    .Cell("**IssueDay").Value = dtIssueDate.Value.Day
                End If

                ' Cells are located by their ** names in the template; the text boxes are copied
                ' as they are, without trimming.
                .Cell("**LicenseNo").Value = txtLicenseNo.Text                          '許可証番号
                ' Plot, acre and ground fields follow the licence number, each going into its
                ' named cell.
                .Cell("**Plat").Value = txtPlat.Text                                    '対象区画(壇)
                .Cell("**AcreLine").Value = txtAcreLine.Text                            '碑名・等級
                .Cell("**AcreNo").Value = txtAcreNo.Text                                '碑所番号
                .Cell("**SacredGround").Value = txtSacredGround.Text                    '地所名
                .Cell("**Frontage1").Value = txtFrontage1.Text                          '対象墓地必要寸法１
                ' Both frontage values are copied as text, with no unit conversion.
                .Cell("**Frontage2").Value = txtFrontage2.Text                          '対象墓地必要寸法2        '寸法"尺" 20110330EXCEL対応版

                '(現住所・現住所地番)
                .Cell("**Address1").Value = txtAddress1.Text                            '現住所
                ' The two address lines go into separate cells rather than being joined.
                .Cell("**Address2").Value = txtAddress2.Text                            '現住所地番
                '差出人名(申請者氏名) 2010.03.08
                .Cell("**Shimei").Value = txtFamilyName.Text + " " + txtName.Text

                ' A page-centre attribute is set by casting 1 to the control's xlPageCenter enum.
                .Page.Attr.Center = CType(1, VBReport.XlsReportCtrl.xlPageCenter)

            End With
        Catch ex As Exception
        End Try
    End Sub

    'Excel使用許可証一枚目のシートデータ出力処理
    Private Sub SetData_xlsx()
        ' Same fill as SetData_xls, written for XlsxReportCtrl1; the two must be changed together
        ' so both template formats stay alike.
        Try
            ' Same cell names as the .xls fill, so one set of template placeholders serves both
            ' formats.
            With XlsxReportCtrl1
                Dim strEraYear As String
                Dim strEno As String

                '使用年月日
                If dtApplicationDate.Value Is Nothing Then
                    ' When no application date is set, the three date cells are written as empty
                    ' strings.
                    .Cell("**ApplicationYear").Value = ""
                    .Cell("**ApplicationMonth").Value = ""
                    .Cell("**ApplicationDay").Value = ""
                Else
                    ' The working strings are reset so a value from an earlier date cannot carry
                    ' over.
                    strEraYear = ""
                    strEno = ""

                    Try
                        ' If the era lookup or conversion fails, the empty Catch leaves strEraYear
                        ' as it was before that step.
                        strEraYear = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & dtApplicationDate.Value.Year & "", "MasterYear", "Name") '和暦取得
                        strEraYear = clsConversionJapaneseCalendar.Convert_To_NewEra(dtApplicationDate.Value.ToShortDateString, strEraYear, False)
                    Catch ex As Exception
                    End Try
                    ' Kanji conversion runs whether or not the lookup succeeded.
                    strEno = clsKanjiConversion.VarKanjiConversion(strEraYear)
                    ' The 元 substitution for era year "1" matches the .xls path.
                    .Cell("**ApplicationYear").Value = IIf(strEno = "1", "元", strEno)
                    ' Month and day are written as plain numbers.
                    .Cell("**ApplicationMonth").Value = dtApplicationDate.Value.Month
                    .Cell("**ApplicationDay").Value = dtApplicationDate.Value.Day
                End If
                '発行年月日
                If dtIssueDate.Value Is Nothing Then
                    ' The issue date cells are blanked when the issue date has no value.
                    .Cell("**IssueYear").Value = ""
                    .Cell("**IssueMonth").Value = ""
                    .Cell("**IssueDay").Value = ""
                Else
                    ' The working strings are reset before the issue-date lookup.
                    strEraYear = ""
                    strEno = ""

                    Try
                        ' The era lookup for the issue year is the same as on the .xls path.
                        strEraYear = CommandDataSet.FormInitSelectData("SELECT Name FROM MasterYear WHERE Code=" & dtIssueDate.Value.Year & "", "MasterYear", "Name") '和暦取得
                        strEraYear = clsConversionJapaneseCalendar.Convert_To_NewEra(dtIssueDate.Value.ToShortDateString, strEraYear, False)
                    Catch ex As Exception
                    End Try
                    ' The converted issue year goes through the kanji conversion.
                    strEno = clsKanjiConversion.VarKanjiConversion(strEraYear)
                    ' The first-year rule is applied to the issue year as well.
                    .Cell("**IssueYear").Value = IIf(strEno = "1", "元", strEno)
                    ' Issue month and day are written as plain numbers.
                    .Cell("**IssueMonth").Value = dtIssueDate.Value.Month
                    .Cell("**IssueDay").Value = dtIssueDate.Value.Day
                End If

                ' The plot and licence cells are copied untrimmed from the text boxes.
                .Cell("**LicenseNo").Value = txtLicenseNo.Text                          '許可証番号
                ' Each plot field goes into its own named cell.
                .Cell("**Plat").Value = txtPlat.Text                                    '対象区画(壇)
                ' The acre line cell comes next.
                .Cell("**AcreLine").Value = txtAcreLine.Text                            '碑名・等級
                ' Then the acre number cell.
                .Cell("**AcreNo").Value = txtAcreNo.Text                                '碑所番号
                ' Then the ground name cell.
                .Cell("**SacredGround").Value = txtSacredGround.Text                    '地所名
                ' The first frontage value is copied as text.
                .Cell("**Frontage1").Value = txtFrontage1.Text                          '対象墓地必要寸法１
                ' The second frontage value is copied as text, with no unit conversion.
                .Cell("**Frontage2").Value = txtFrontage2.Text                          '対象墓地必要寸法2        '寸法"尺" 20110330EXCEL対応版

                '(現住所・現住所地番)
                .Cell("**Address1").Value = txtAddress1.Text                            '現住所
                ' The two address lines go into separate cells.
                .Cell("**Address2").Value = txtAddress2.Text                            '現住所地番
                '差出人名(申請者氏名) 2010.03.08
                .Cell("**Shimei").Value = txtFamilyName.Text + " " + txtName.Text

                ' Page centring uses the VBReport6 enum, cast from 1.
                .Page.Attr.Center = CType(1, VBReport6.xlPageCenter)

            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Asks HouseNoSearchManager for a house number with an empty key and 0, and loads that record
    ''' into the form.
    ''' </summary>
    Private Sub btnFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFirst.Click
        ' The result is compared as a string because a non-numeric marker can come back instead of
        ' a number.
        Dim strHouseNo As String = HouseNoSearchManager.HouseNoSearch("", 0).ToString

        ' A "*" result leaves the form unchanged; any other value must be numeric, or Long.Parse
        ' throws.
        Select Case strHouseNo
            Case "*"
                '処理なし

            Case Else
                ' KB and ID are set before FormInitEdit is called, so that method runs with the
                ' new values.
                KB = True
                ID = Long.Parse(strHouseNo)
                FormInitEdit()
        End Select

    End Sub

End Class
