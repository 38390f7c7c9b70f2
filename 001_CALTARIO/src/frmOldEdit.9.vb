' Prepares the data for printing the chuuin sheet from the edit form, then opens the print dialog.
' PrintChuuin needs the death month, day and era year, and saves the record through
' RegisterOldEdit. It then fills shared print variables: date strings, kana name, donor,
' relationship, age, the chosen chuuin rows and 27 anniversary rows, plus a next-year label and
' weekday read from an Access table. Next, RegistOtoba rebuilds the OldPrint table from the
' current Old row, and a True result from it stops printing. Last, the button name picks the
' report viewer or the print-format selector.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Text

Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region

#Region " ローカル項目 "
    ''' <summary>
    ''' Shared across all instances of this form; PrintChuuin sets it True once validation passes.
    ''' </summary>
    Private Shared EditLineFlg As Boolean
#End Region

#Region " 中陰表 "
    ''' <summary>
    ''' Per-row chuuin arrays read at indexes 0 to 9: a row is printed only when its boolUseChuuin
    ''' entry is True, with its name from lblChuuinName and day/week text from txtUseDay and
    ''' txtUseWeek.
    ''' </summary>
    Private Shared boolUseChuuin() As Boolean
    Private Shared lblChuuinName() As Label
    ''' <summary>
    ''' PrintChuuin reads indexes 0 through 26, so this array needs at least 27 entries.
    ''' </summary>
    Private Shared txtNenkiYear() As TextBox

    Private Sub PrintChuuin(ByVal btnName As String, ByVal intPattern As Integer)
        ' The Western year is not required, so a blank txtSeireki still allows printing but skips
        ' the next-year lookup below.
        If txtJapanYear.Text = "" Or txtMonth.Text = "" Or txtDay.Text = "" Then
            MessageBox.Show("中陰表印刷には命日の入力が必要です。", "未入力です。", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Saves before building print data, because RegistOtoba later reads the Old row by txtID
        ' from the database; the calling form is then flagged through UpdateKB or KB depending on
        ' FormName2.
        RegisterOldEdit()
        EditLineFlg = True
        Select Case FormName2
            Case "frmBelcho2", "frmGenzai", "frmBelcho2Genzai"
                If Not UpdateKB Then UpdateKB = True
            Case Else
                If Not KB Then KB = True
        End Select

        Dim strHedKB As String
        Dim strBodKB As String
        Dim strMonth As String
        Dim strDay As String
        '*** 印刷用領域設定（法名). ***'
        Kaimyou = Me.txtBuddhistName.Text.ToString
        '*** 印刷パラメータ（法事日付). ***'
        strMonth = CType(CStr(txtMonth.Text), Integer).ToString
        ' Month and day go through Integer to drop leading zeros, so "05" becomes "5" before
        ' kanji; non-numeric text throws here.
        strHedKB = kanji(strMonth)
        strBodKB = "月 "
        strDay = CType(CStr(txtDay.Text), Integer).ToString
        ' Keeps a space after 月, so month 5 and day 3 give kanji("5") & "月 " & kanji("3") & "日";
        ' RegistOtoba builds its gappi without that space.
        ChuuinGappi = strHedKB + strBodKB + kanji(strDay) + "日"
        ChuuinWareki = txtJapanYear.Text.ToString
        Meinichi = txtJapanYear.Text.ToString + " " + ChuuinGappi
        Try
            ' Builds the death date from the Western year. On an invalid date with the Western year
            ' filled in, printing stops; otherwise the error is ignored and MeinichiDate is not
            ' assigned here.
            MeinichiDate = CDate(Me.txtSeireki.Text & "/" & Me.txtMonth.Text & "/" & Me.txtDay.Text) '命日月換算日付
        Catch ex As Exception
            If txtSeireki.Text <> "" Then
                MessageBox.Show("命日の日付が正しくありません。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End Try

        ' Converts to full width first, so half-width katakana is widened before the hiragana
        ' conversion.
        KaimyouKana = StrConv(StrConv(Me.txtBuddhistNameKana.Text.ToString, VbStrConv.Wide), VbStrConv.Hiragana) '20040513

        Zokumyou = Me.txtBelieverName.Text.ToString
        ' The donor name is used only when the family name is blank.
        Seshu = IIf(txtFamilyName.Text = "", txtDonorName.Text, txtFamilyName.Text).ToString

        Zokugara = Me.txtZokugara.Text.ToString

        ' "不明", blank and "-3" print no age; other non-numeric text keeps its wording with 歳
        ' added, and numbers go through kanji. RegistOtoba applies the same rule.
        Select Case Me.txtDeathAge.Text
            Case "不明", "", "-3"
                Kyounen = ""
            Case Else
                If Not IsNumeric(Me.txtDeathAge.Text) Then
                    Kyounen = Me.txtDeathAge.Text + "歳"
                Else
                    Kyounen = kanji(Me.txtDeathAge.Text) + "歳"
                End If
        End Select

        '*** 中陰 ***'
        Dim i As Integer
        ' Rebuilt on each call; each entry keeps its index i, so its slot is still known after
        ' unused rows are skipped.
        clsChuuin = New ArrayList
        For i = 0 To 9
            If boolUseChuuin(i) = True Then
                clsChuuin.Add(New clsFieldNames4(lblChuuinName(i).Text, txtUseDay(i).Text, txtUseWeek(i).Text, i))
            End If
        Next
        '*** 年忌法要一覧   ***'
        Dim intCount As Integer
        clsNenki = New ArrayList
        For intCount = 0 To 26
            ' Blank year boxes are added too, so the list always has 27 entries.
            clsNenki.Add(New clsDeathAnniversary(txtNenkiYear(intCount).Text, intCount))
        Next intCount

        '年忌案内の年号の吸い上げ
        If txtSeireki.Text <> "" Then
            Dim adtYear As New DataSet()
            Try
                conYear.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + InitialValues.IniMDB_InitialValues("MasterYearAnniversary").ToString + ";Persist Security Info=False"
                ' Looks up the MasterYear row whose Code is the year after death: a death year Y
                ' queries Code=Y+1. If no row matches, NenDay keeps its previous value.
                Dim adpYear As New OleDb.OleDbDataAdapter("SELECT * FROM MasterYear WHERE Code=" & DateAdd(DateInterval.Year, 1, MeinichiDate).Year & "", conYear)
                adpYear.Fill(adtYear, "MasterYear")
                If adtYear.Tables("MasterYear").DefaultView.Count <> 0 Then
                    NenDay = adtYear.Tables("MasterYear").DefaultView(0).Item("Name").ToString + " " + ChuuinGappi
                End If
                NenWeek = WeekdayName(Weekday(DateAdd(DateInterval.Year, 1, MeinichiDate)))
            Catch ex As Exception
                MessageBox.Show(ex.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Cursor = System.Windows.Forms.Cursors.Default
                ' Any lookup failure stops printing; Finally still closes the connection and
                ' disposes the DataSet.
                Exit Sub
            Finally
                If Not conYear Is Nothing Then conYear.Close()
                adtYear.Dispose()
            End Try
        End If

        Cursor = System.Windows.Forms.Cursors.Default
        ' True means the OldPrint copy threw an error and RegistOtoba has already shown the
        ' message.
        If RegistOtoba() Then
            Exit Sub
        End If
        PrintfromFG = "Chuuin"
        PrintPatternKB = intPattern
        ' Pattern 2 uses the PrintfromKana2 key and its own report file; every other pattern uses
        ' the default keys.
        Select Case intPattern
            Case 2 'ifより直接の方が早い
                PrintfromKana = Boolean.Parse(InitialValues.IniOld_InitialValues("PrintfromKana2").ToString())
            Case Else
                PrintfromKana = Boolean.Parse(InitialValues.IniOld_InitialValues("PrintfromKana").ToString())
        End Select

        ' Only "oldedit" and "Pselect" open a dialog; any other name returns once the print
        ' variables are set.
        Select Case btnName

            Case "oldedit"
                PrintfromFormName = "frmOldEdit" '中陰帳から印刷の場合
                Select Case intPattern
                    Case 2
                        PrintChuuinFileName = InitialValues.IniSara_InitialValues("ReportAddressChuuin2").ToString
                    Case Else
                        PrintChuuinFileName = InitialValues.IniSara_InitialValues("ReportAddressChuuin").ToString
                End Select

                Dim frmNew1 As Form = New frmPrintSara()
                frmNew1.ShowDialog(Me)
                frmNew1.Dispose()

                KB = True
            Case "Pselect"
                EditLineFlg = True
                PrintfromFormName = "Chuuin" '年忌法要案内から印刷の場合
                Dim frmNew3 As Form = New frmPrintFormSelect
                frmNew3.ShowDialog(Me)
                frmNew3.Dispose()

                KB = True
        End Select
    End Sub

    ''' <summary>
    ''' Returns True only when an exception occurs. A missing otoba file, or a True result from
    ''' DeleteSearchCreate or RegisterSearchCreate, leaves the function returning False.
    ''' </summary>
    Private Function RegistOtoba() As Boolean
        Dim otobaName As String
        RegistOtoba = False
        otobaName = InitialValues.IniSara_InitialValues("otobaReName").ToString
        System.IO.Path.GetFullPath(otobaName)
        If System.IO.File.Exists(otobaName) And System.IO.File.Exists(InitialValues.IniSara_InitialValues("otobaFileName").ToString) Then
            Dim JyusinCom As String
            Dim JyusinRegi As String
            Dim kanjiD As String
            Dim kanjiGappi As String
            Dim kanjiAge As String
            Dim ImportString As String
            Try
                JyusinCom = "SELECT * FROM OLDPrint"
                ' Empties OldPrint first, so it holds only the current record.
                If CommandDataSet.DeleteSearchCreate("DELETE OLDPrint.* FROM OLDPrint;", JyusinCom, "OLDPrint", "") Then Exit Try
                ImportString = CInt(txtDay.Text).ToString
                kanjiD = kanji(ImportString) & "日"
                ImportString = CInt(txtMonth.Text).ToString
                kanjiGappi = kanji(ImportString) & "月" & kanjiD
                Select Case txtDeathAge.Text
                    Case "不明", "", "-3"
                        kanjiAge = ""
                    Case Else
                        If Not IsNumeric(txtDeathAge.Text) Then
                            kanjiAge = txtDeathAge.Text + "歳"
                        Else
                            kanjiAge = kanji(txtDeathAge.Text) + "歳"
                        End If
                End Select
                JyusinCom = "SELECT * FROM OldPrint"
                ' Copies the Old row matching txtID and adds the computed gappi, DeathAgeJP and Pi
                ' (day only) columns; only the age string has its single quotes doubled.
                JyusinRegi = "INSERT INTO OldPrint(ID, BuddhistName, BuddhistNameKana, DeathDate, JapanYear, HouseNo, FamilyName, DonorName, Zokugara, BelieverName, DeathAge, SectionCD, SectionName, SectionNameOld, Memo1, Memo2, TYMemo, PostFG, gappi, DeathAgeJP, Pi) SELECT Old.ID, Old.BuddhistName, Old.BuddhistNameKana, Old.DeathDate, Old.JapanYear, Old.HouseNo, Old.FamilyName, Old.DonorName, Old.Zokugara, Old.BelieverName, Old.DeathAge, Old.SectionCD, Old.SectionName, Old.SectionNameOld, Old.Memo1, Old.Memo2, Old.TYMemo, Old.PostFG, '" & kanjiGappi & "', '" & Replace(kanjiAge, "'", "''") & "', '" & kanjiD
                JyusinRegi = JyusinRegi & "' FROM OLD WHERE (((Old.ID)=" & txtID.Text & "));"

                If CommandDataSet.RegisterSearchCreate(JyusinRegi, JyusinCom, "OldPrint", "") Then Exit Try
            Catch exKB As Exception
                MessageBox.Show(exKB.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Sets KB as the print paths do, then returns True so PrintChuuin stops.
                KB = True
                Return True
            End Try
        End If
    End Function

#End Region

End Class
