' Builds the data for printing the memorial anniversary (年忌) table from this edit form. It first
' checks that the date of death is filled in and saves the record with RegisterOldEdit. It then
' converts the date, age and kana name into their printed forms. Next it fills fourteen
' name/date/year slot triples from the anniversaries that the Nenki settings enable, packing them
' toward the first slot. Only after that does it set the print source to ChuuinNenki and open
' frmPrintSelect modally, so every value must be assigned before the dialog is shown.
Imports VBReport.XlsReportCtrl
Imports VBReport.XlsxReportCtrl

Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#Region "印刷系"
    ''' <summary>
    ''' Runs as one pass that writes into variables declared outside the method and has no return
    ''' value. The order matters: validation, then saving, then computing the print values, then the
    ''' modal dialog. Moving the dialog earlier would show the values from a previous print, because
    ''' the slot variables are only reset and refilled further down.
    ''' </summary>
    Private Sub PrintNenki()

        ' The date of death is checked before RegisterOldEdit, so nothing is saved when any of its
        ' three parts is blank, or when the month or day is not numeric.
        If txtJapanYear.Text = "" Or txtMonth.Text = "" Or txtDay.Text = "" Or
           Not IsNumeric(txtMonth.Text) Or Not IsNumeric(txtDay.Text) Then
            ' The user is told the date of death is required for the table, and the method returns
            ' before the cursor changes and before anything is saved.
            MessageBox.Show("年忌表印刷には命日の入力が必要です。", "未入力です。",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' The wait cursor covers the save and the preparation. It is switched back just before the
        ' print dialog opens, not after it closes.
        Me.Cursor = Cursors.WaitCursor

        'ここで登録
        RegisterOldEdit()

        ' EditLineFlg is raised only after RegisterOldEdit has run, so it is set on every path
        ' that reaches the print dialog.
        EditLineFlg = True

        Dim month As Integer
        Dim day As Integer
        Dim japanyear As String

        ' FormName2 decides which flag is raised before printing. The three listed caller names
        ' set UpdateKB, and any other name sets KB. KB is set to True again after the dialog
        ' closes, whatever FormName2 was.
        Select Case FormName2
            Case "frmBelcho2", "frmGenzai", "frmBelcho2Genzai"
                UpdateKB = True
            Case Else
                KB = True
        End Select

        Kaimyou = txtBuddhistName.Text.ToString  '院号＋法名
        ' CInt is safe to reach here because the guard above rejected non-numeric month and day
        ' text. Converting to Integer and back to a string drops leading zeros: "03" becomes 3 and
        ' then "3" before kanji is applied.
        month = CInt(txtMonth.Text)
        Dim tukikanji As String = month.ToString
        tukikanji = kanji(tukikanji)
        day = CInt(txtDay.Text)

        Dim hikanji As String = day.ToString
        hikanji = kanji(hikanji)

        ' The date is assembled as kanji month, "月", a space, kanji day and "日". For month "12"
        ' and day "5", this is kanji("12") & "月 " & kanji("5") & "日".
        MeinichiTukiHi = tukikanji & "月 " & hikanji & "日"  '命日の月日　漢字
        ' Meinichi puts the era year text in front of the month/day string, separated by one
        ' space. The year is taken exactly as typed, without any kanji conversion.
        Meinichi = txtJapanYear.Text.ToString & " " & MeinichiTukiHi '命日全てを漢字で

        ' The inner StrConv widens half-width characters first, and the outer one then turns the
        ' full-width katakana into hiragana. For example, "ｼｬｶ" becomes "シャカ" and then "しゃか". Text
        ' that is already hiragana passes through unchanged.
        KaimyouKana = Strings.StrConv(Strings.StrConv(txtBuddhistNameKana.Text.ToString, VbStrConv.Wide), VbStrConv.Hiragana)

        Zokumyou = txtBelieverName.Text.ToString
        ' The family name is printed as the donor's surname when present. When the family name box
        ' is empty, the whole donor name box is used instead. IIf evaluates both text properties
        ' before choosing, and the result is an Object, so ToString turns it back into a String.
        Seshu = IIf(txtFamilyName.Text = "", txtDonorName.Text, txtFamilyName.Text).ToString    '施主の苗字
        Zokugara = txtZokugara.Text.ToString
        ' The death age text is read into the variable named japanyear. It only drives the age
        ' string below.
        japanyear = txtDeathAge.Text

        ' "不明", an empty box and the literal "-3" all produce an empty Kyounen, so no age is
        ' printed for them.
        Select Case japanyear
            Case "不明", "", "-3"
                Kyounen = ""
            Case Else
                ' A non-numeric age such as "約80" is kept as typed with "歳" appended. A numeric
                ' one is first passed through kanji, so "80" becomes kanji("80") & "歳".
                If IsNumeric(txtDeathAge.Text) = False Then
                    Kyounen = txtDeathAge.Text & "歳"
                Else
                    Kyounen = kanji(txtDeathAge.Text) & "歳"
                End If
        End Select

        ' The kana-print option is read from the Old settings on every print. Boolean.Parse
        ' accepts only "True" or "False" (case-insensitive, surrounding whitespace allowed) and
        ' throws a FormatException on anything else. The same applies to every YearNboolean
        ' setting read below.
        PrintfromKana = Boolean.Parse(InitialValues.IniOld_InitialValues("PrintfromKana").ToString)

        ' The western-calendar year is taken straight from the text box, with no check or
        ' conversion.
        NYear = txtSeireki.Text

        '文字列変数初期化
        NName1 = ""
        ' All fourteen name/date pairs are cleared on every call. This matters because the packing
        ' below uses an empty NName to mean a free slot. Leftover text from an earlier print would
        ' make a slot look taken.
        NDay1 = ""
        NName3 = ""
        NDay3 = ""
        NName7 = ""
        NDay7 = ""
        NName13 = ""
        NDay13 = ""
        NName17 = ""
        NDay17 = ""
        NName23 = ""
        NDay23 = ""
        NName25 = ""
        NDay25 = ""
        NName27 = ""
        NDay27 = ""
        NName33 = ""
        NDay33 = ""
        NName37 = ""
        NDay37 = ""
        NName43 = ""
        NDay43 = ""
        NName47 = ""
        NDay47 = ""
        NName50 = ""
        NDay50 = ""
        NName70 = ""
        NDay70 = ""

        ' The year slots are cleared too, but unlike the names and dates they are not padded to a
        ' space later, so unused NYear slots stay empty strings.
        NYear1 = ""
        NYear3 = ""
        NYear7 = ""
        NYear13 = ""
        NYear17 = ""
        NYear23 = ""
        NYear25 = ""
        NYear27 = ""
        NYear33 = ""
        NYear37 = ""
        NYear43 = ""
        NYear47 = ""
        NYear50 = ""
        NYear70 = ""

        ' Each enabled anniversary goes into the lowest slot whose NName is still empty, so the
        ' enabled entries close up toward slot 1 in ascending order. The number in NName1, NName3
        ' and so on is a position, not the anniversary. With only Year3, Year13 and Year33
        ' enabled, the third goes to slot 1, the thirteenth to slot 3 and the thirty-third to slot
        ' 7.
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year1boolean").ToString) = True Then
            NName1 = lblNName1.Text
            NDay1 = txtYear1.Text.ToString
            NYear1 = lblYear1.Text
        End If
        ' The k-th anniversary in the list can only have k-1 enabled entries before it. It
        ' therefore never needs a slot past its own, and that is why each block's final Else
        ' writes to the slot with its own number.
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year3boolean").ToString) = True Then
            If NName1 = "" Then
                NName1 = lblNName3.Text
                NDay1 = txtYear3.Text.ToString
                NYear1 = lblYear3.Text
            Else
                NName3 = lblNName3.Text
                NDay3 = txtYear3.Text.ToString
                NYear3 = lblYear3.Text
            End If
        End If
        ' Slot choice is decided only by whether each NName is still empty. An anniversary whose
        ' label text is itself empty leaves its slot looking free, and the next enabled
        ' anniversary takes that slot.
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year7boolean").ToString) = True Then
            If NName1 = "" Then
                NName1 = lblNName7.Text
                NDay1 = txtYear7.Text.ToString
                NYear1 = lblYear7.Text
            ElseIf NName3 = "" Then
                NName3 = lblNName7.Text
                NDay3 = txtYear7.Text.ToString
                NYear3 = lblYear7.Text
            Else
                NName7 = lblNName7.Text
                NDay7 = txtYear7.Text.ToString
                NYear7 = lblYear7.Text
            End If
        End If
        ' Each later block repeats the same test chain with one more slot to try, always checking
        ' slots in ascending order.
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year13boolean").ToString) = True Then
            If NName1 = "" Then
                NName1 = lblNName13.Text
                NDay1 = txtYear13.Text.ToString
                NYear1 = lblYear13.Text
            ElseIf NName3 = "" Then
                NName3 = lblNName13.Text
                NDay3 = txtYear13.Text.ToString
                NYear3 = lblYear13.Text
            ElseIf NName7 = "" Then
                NName7 = lblNName13.Text
                NDay7 = txtYear13.Text.ToString
                NYear7 = lblYear13.Text
            Else
                NName13 = lblNName13.Text
                NDay13 = txtYear13.Text.ToString
                NYear13 = lblYear13.Text
            End If
        End If
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year17boolean").ToString) = True Then
            If NName1 = "" Then
                NName1 = lblNName17.Text
                NDay1 = txtYear17.Text.ToString
                NYear1 = lblYear17.Text
            ElseIf NName3 = "" Then
                NName3 = lblNName17.Text
                NDay3 = txtYear17.Text.ToString
                NYear3 = lblYear17.Text
            ElseIf NName7 = "" Then
                NName7 = lblNName17.Text
                NDay7 = txtYear17.Text.ToString
                NYear7 = lblYear17.Text
            ElseIf NName13 = "" Then
                NName13 = lblNName17.Text
                NDay13 = txtYear17.Text.ToString
                NYear13 = lblYear17.Text
            Else
                NName17 = lblNName17.Text
                NDay17 = txtYear17.Text.ToString
                NYear17 = lblYear17.Text
            End If
        End If
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year23boolean").ToString) = True Then
            If NName1 = "" Then
                NName1 = lblNName23.Text
                NDay1 = txtYear23.Text.ToString
                NYear1 = lblYear23.Text
            ElseIf NName3 = "" Then
                NName3 = lblNName23.Text
                NDay3 = txtYear23.Text.ToString
                NYear3 = lblYear23.Text
            ElseIf NName7 = "" Then
                NName7 = lblNName23.Text
                NDay7 = txtYear23.Text.ToString
                NYear7 = lblYear23.Text
            ElseIf NName13 = "" Then
                NName13 = lblNName23.Text
                NDay13 = txtYear23.Text.ToString
                NYear13 = lblYear23.Text
            ElseIf NName17 = "" Then
                NName17 = lblNName23.Text
                NDay17 = txtYear23.Text.ToString
                NYear17 = lblYear23.Text
            Else
                NName23 = lblNName23.Text
                NDay23 = txtYear23.Text.ToString
                NYear23 = lblYear23.Text
            End If
        End If
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year25boolean").ToString) = True Then
            If NName1 = "" Then
                NName1 = lblNName25.Text
                NDay1 = txtYear25.Text.ToString
                NYear1 = lblYear25.Text
            ElseIf NName3 = "" Then
                NName3 = lblNName25.Text
                NDay3 = txtYear25.Text.ToString
                NYear3 = lblYear25.Text
            ElseIf NName7 = "" Then
                NName7 = lblNName25.Text
                NDay7 = txtYear25.Text.ToString
                NYear7 = lblYear25.Text
            ElseIf NName13 = "" Then
                NName13 = lblNName25.Text
                NDay13 = txtYear25.Text.ToString
                NYear13 = lblYear25.Text
            ElseIf NName17 = "" Then
                NName17 = lblNName25.Text
                NDay17 = txtYear25.Text.ToString
                NYear17 = lblYear25.Text
            ElseIf NName23 = "" Then
                NName23 = lblNName25.Text
                NDay23 = txtYear25.Text.ToString
                NYear23 = lblYear25.Text
            Else
                NName25 = lblNName25.Text
                NDay25 = txtYear25.Text.ToString
                NYear25 = lblYear25.Text
            End If
        End If
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year27boolean").ToString) = True Then
            If NName1 = "" Then
                NName1 = lblNName27.Text
                NDay1 = txtYear27.Text.ToString
                NYear1 = lblYear27.Text
            ElseIf NName3 = "" Then
                NName3 = lblNName27.Text
                NDay3 = txtYear27.Text.ToString
                NYear3 = lblYear27.Text
            ElseIf NName7 = "" Then
                NName7 = lblNName27.Text
                NDay7 = txtYear27.Text.ToString
                NYear7 = lblYear27.Text
            ElseIf NName13 = "" Then
                NName13 = lblNName27.Text
                NDay13 = txtYear27.Text.ToString
                NYear13 = lblYear27.Text
            ElseIf NName17 = "" Then
                NName17 = lblNName27.Text
                NDay17 = txtYear27.Text.ToString
                NYear17 = lblYear27.Text
            ElseIf NName23 = "" Then
                NName23 = lblNName27.Text
                NDay23 = txtYear27.Text.ToString
                NYear23 = lblYear27.Text
            ElseIf NName25 = "" Then
                NName25 = lblNName27.Text
                NDay25 = txtYear27.Text.ToString
                NYear25 = lblYear27.Text
            Else
                NName27 = lblNName27.Text
                NDay27 = txtYear27.Text.ToString
                NYear27 = lblYear27.Text
            End If
        End If
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year33boolean").ToString) = True Then
            If NName1 = "" Then
                NName1 = lblNName33.Text
                NDay1 = txtYear33.Text.ToString
                NYear1 = lblYear33.Text
            ElseIf NName3 = "" Then
                NName3 = lblNName33.Text
                NDay3 = txtYear33.Text.ToString
                NYear3 = lblYear33.Text
            ElseIf NName7 = "" Then
                NName7 = lblNName33.Text
                NDay7 = txtYear33.Text.ToString
                NYear7 = lblYear33.Text
            ElseIf NName13 = "" Then
                NName13 = lblNName33.Text
                NDay13 = txtYear33.Text.ToString
                NYear13 = lblYear33.Text
            ElseIf NName17 = "" Then
                NName17 = lblNName33.Text
                NDay17 = txtYear33.Text.ToString
                NYear17 = lblYear33.Text
            ElseIf NName23 = "" Then
                NName23 = lblNName33.Text
                NDay23 = txtYear33.Text.ToString
                NYear23 = lblYear33.Text
            ElseIf NName25 = "" Then
                NName25 = lblNName33.Text
                NDay25 = txtYear33.Text.ToString
                NYear25 = lblYear33.Text
            ElseIf NName27 = "" Then
                NName27 = lblNName33.Text
                NDay27 = txtYear33.Text.ToString
                NYear27 = lblYear33.Text
            Else
                NName33 = lblNName33.Text
                NDay33 = txtYear33.Text.ToString
                NYear33 = lblYear33.Text
            End If
        End If
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year37boolean").ToString) = True Then
            If NName1 = "" Then
                NName1 = lblNName37.Text
                NDay1 = txtYear37.Text.ToString
                NYear1 = lblYear37.Text
            ElseIf NName3 = "" Then
                NName3 = lblNName37.Text
                NDay3 = txtYear37.Text.ToString
                NYear3 = lblYear37.Text
            ElseIf NName7 = "" Then
                NName7 = lblNName37.Text
                NDay7 = txtYear37.Text.ToString
                NYear7 = lblYear37.Text
            ElseIf NName13 = "" Then
                NName13 = lblNName37.Text
                NDay13 = txtYear37.Text.ToString
                NYear13 = lblYear37.Text
            ElseIf NName17 = "" Then
                NName17 = lblNName37.Text
                NDay17 = txtYear37.Text.ToString
                NYear17 = lblYear37.Text
            ElseIf NName23 = "" Then
                NName23 = lblNName37.Text
                NDay23 = txtYear37.Text.ToString
                NYear23 = lblYear37.Text
            ElseIf NName25 = "" Then
                NName25 = lblNName37.Text
                NDay25 = txtYear37.Text.ToString
                NYear25 = lblYear37.Text
            ElseIf NName27 = "" Then
                NName27 = lblNName37.Text
                NDay27 = txtYear37.Text.ToString
                NYear27 = lblYear37.Text
            ElseIf NName33 = "" Then
                NName33 = lblNName37.Text
                NDay33 = txtYear37.Text.ToString
                NYear33 = lblYear37.Text
            Else
                NName37 = lblNName37.Text
                NDay37 = txtYear37.Text.ToString
                NYear37 = lblYear37.Text
            End If
        End If
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year43boolean").ToString) = True Then
            If NName1 = "" Then
                NName1 = lblNName43.Text
                NDay1 = txtYear43.Text.ToString
                NYear1 = lblYear43.Text
            ElseIf NName3 = "" Then
                NName3 = lblNName43.Text
                NDay3 = txtYear43.Text.ToString
                NYear3 = lblYear43.Text
            ElseIf NName7 = "" Then
                NName7 = lblNName43.Text
                NDay7 = txtYear43.Text.ToString
                NYear7 = lblYear43.Text
            ElseIf NName13 = "" Then
                NName13 = lblNName43.Text
                NDay13 = txtYear43.Text.ToString
                NYear13 = lblYear43.Text
            ElseIf NName17 = "" Then
                NName17 = lblNName43.Text
                NDay17 = txtYear43.Text.ToString
                NYear17 = lblYear43.Text
            ElseIf NName23 = "" Then
                NName23 = lblNName43.Text
                NDay23 = txtYear43.Text.ToString
                NYear23 = lblYear43.Text
            ElseIf NName25 = "" Then
                NName25 = lblNName43.Text
                NDay25 = txtYear43.Text.ToString
                NYear25 = lblYear43.Text
            ElseIf NName27 = "" Then
                NName27 = lblNName43.Text
                NDay27 = txtYear43.Text.ToString
                NYear27 = lblYear43.Text
            ElseIf NName33 = "" Then
                NName33 = lblNName43.Text
                NDay33 = txtYear43.Text.ToString
                NYear33 = lblYear43.Text
            ElseIf NName37 = "" Then
                NName37 = lblNName43.Text
                NDay37 = txtYear43.Text.ToString
                NYear37 = lblYear43.Text
            Else
                NName43 = lblNName43.Text
                NDay43 = txtYear43.Text.ToString
                NYear43 = lblYear43.Text
            End If
        End If
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year47boolean").ToString) = True Then
            If NName1 = "" Then
                NName1 = lblNName47.Text
                NDay1 = txtYear47.Text.ToString
                NYear1 = lblYear47.Text
            ElseIf NName3 = "" Then
                NName3 = lblNName47.Text
                NDay3 = txtYear47.Text.ToString
                NYear3 = lblYear47.Text
            ElseIf NName7 = "" Then
                NName7 = lblNName47.Text
                NDay7 = txtYear47.Text.ToString
                NYear7 = lblYear47.Text
            ElseIf NName13 = "" Then
                NName13 = lblNName47.Text
                NDay13 = txtYear47.Text.ToString
                NYear13 = lblYear47.Text
            ElseIf NName17 = "" Then
                NName17 = lblNName47.Text
                NDay17 = txtYear47.Text.ToString
                NYear17 = lblYear47.Text
            ElseIf NName23 = "" Then
                NName23 = lblNName47.Text
                NDay23 = txtYear47.Text.ToString
                NYear23 = lblYear47.Text
            ElseIf NName25 = "" Then
                NName25 = lblNName47.Text
                NDay25 = txtYear47.Text.ToString
                NYear25 = lblYear47.Text
            ElseIf NName27 = "" Then
                NName27 = lblNName47.Text
                NDay27 = txtYear47.Text.ToString
                NYear27 = lblYear47.Text
            ElseIf NName33 = "" Then
                NName33 = lblNName47.Text
                NDay33 = txtYear47.Text.ToString
                NYear33 = lblYear47.Text
            ElseIf NName37 = "" Then
                NName37 = lblNName47.Text
                NDay37 = txtYear47.Text.ToString
                NYear37 = lblYear47.Text
            ElseIf NName43 = "" Then
                NName43 = lblNName47.Text
                NDay43 = txtYear47.Text.ToString
                NYear43 = lblYear47.Text
            Else
                NName47 = lblNName47.Text
                NDay47 = txtYear47.Text.ToString
                NYear47 = lblYear47.Text
            End If
        End If
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year50boolean").ToString) = True Then
            If NName1 = "" Then
                NName1 = lblNName50.Text
                NDay1 = txtYear50.Text.ToString
                NYear1 = lblYear50.Text
            ElseIf NName3 = "" Then
                NName3 = lblNName50.Text
                NDay3 = txtYear50.Text.ToString
                NYear3 = lblYear50.Text
            ElseIf NName7 = "" Then
                NName7 = lblNName50.Text
                NDay7 = txtYear50.Text.ToString
                NYear7 = lblYear50.Text
            ElseIf NName13 = "" Then
                NName13 = lblNName50.Text
                NDay13 = txtYear50.Text.ToString
                NYear13 = lblYear50.Text
            ElseIf NName17 = "" Then
                NName17 = lblNName50.Text
                NDay17 = txtYear50.Text.ToString
                NYear17 = lblYear50.Text
            ElseIf NName23 = "" Then
                NName23 = lblNName50.Text
                NDay23 = txtYear50.Text.ToString
                NYear23 = lblYear50.Text
            ElseIf NName25 = "" Then
                NName25 = lblNName50.Text
                NDay25 = txtYear50.Text.ToString
                NYear25 = lblYear50.Text
            ElseIf NName27 = "" Then
                NName27 = lblNName50.Text
                NDay27 = txtYear50.Text.ToString
                NYear27 = lblYear50.Text
            ElseIf NName33 = "" Then
                NName33 = lblNName50.Text
                NDay33 = txtYear50.Text.ToString
                NYear33 = lblYear50.Text
            ElseIf NName37 = "" Then
                NName37 = lblNName50.Text
                NDay37 = txtYear50.Text.ToString
                NYear37 = lblYear50.Text
            ElseIf NName43 = "" Then
                NName43 = lblNName50.Text
                NDay43 = txtYear50.Text.ToString
                NYear43 = lblYear50.Text
            ElseIf NName47 = "" Then
                NName47 = lblNName50.Text
                NDay47 = txtYear50.Text.ToString
                NYear47 = lblYear50.Text
            Else
                NName50 = lblNName50.Text
                NDay50 = txtYear50.Text.ToString
                NYear50 = lblYear50.Text
            End If
        End If
        ' The seventieth anniversary is the last of the fourteen. If all fourteen are enabled,
        ' each lands in its own slot, with no shifting.
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year70boolean").ToString) = True Then
            If NName1 = "" Then
                NName1 = lblNName70.Text
                NDay1 = txtYear70.Text.ToString
                NYear1 = lblYear70.Text
            ElseIf NName3 = "" Then
                NName3 = lblNName70.Text
                NDay3 = txtYear70.Text.ToString
                NYear3 = lblYear70.Text
            ElseIf NName7 = "" Then
                NName7 = lblNName70.Text
                NDay7 = txtYear70.Text.ToString
                NYear7 = lblYear70.Text
            ElseIf NName13 = "" Then
                NName13 = lblNName70.Text
                NDay13 = txtYear70.Text.ToString
                NYear13 = lblYear70.Text
            ElseIf NName17 = "" Then
                NName17 = lblNName70.Text
                NDay17 = txtYear70.Text.ToString
                NYear17 = lblYear70.Text
            ElseIf NName23 = "" Then
                NName23 = lblNName70.Text
                NDay23 = txtYear70.Text.ToString
                NYear23 = lblYear70.Text
            ElseIf NName25 = "" Then
                NName25 = lblNName70.Text
                NDay25 = txtYear70.Text.ToString
                NYear25 = lblYear70.Text
            ElseIf NName27 = "" Then
                NName27 = lblNName70.Text
                NDay27 = txtYear70.Text.ToString
                NYear27 = lblYear70.Text
            ElseIf NName33 = "" Then
                NName33 = lblNName70.Text
                NDay33 = txtYear70.Text.ToString
                NYear33 = lblYear70.Text
            ElseIf NName37 = "" Then
                NName37 = lblNName70.Text
                NDay37 = txtYear70.Text.ToString
                NYear37 = lblYear70.Text
            ElseIf NName43 = "" Then
                NName43 = lblNName70.Text
                NDay43 = txtYear70.Text.ToString
                NYear43 = lblYear70.Text
            ElseIf NName47 = "" Then
                NName47 = lblNName70.Text
                NDay47 = txtYear70.Text.ToString
                NYear47 = lblYear70.Text
            ElseIf NName50 = "" Then
                NName50 = lblNName70.Text
                NDay50 = txtYear70.Text.ToString
                NYear50 = lblYear70.Text
            Else
                NName70 = lblNName70.Text
                NDay70 = txtYear70.Text.ToString
                NYear70 = lblYear70.Text
            End If
        End If

        ' After packing, every slot whose name is still empty gets a single space in both NName
        ' and NDay. For example, with three anniversaries enabled, slots 13 through 70 become " ".
        ' Only slots filled from a label with empty text, and unfilled slots, reach this step.
        If NName1 = "" Then
            NName1 = " "
            NDay1 = " "
        End If
        If NName3 = "" Then
            NName3 = " "
            NDay3 = " "
        End If
        If NName7 = "" Then
            NName7 = " "
            NDay7 = " "
        End If
        If NName13 = "" Then
            NName13 = " "
            NDay13 = " "
        End If
        If NName17 = "" Then
            NName17 = " "
            NDay17 = " "
        End If
        If NName23 = "" Then
            NName23 = " "
            NDay23 = " "
        End If
        If NName25 = "" Then
            NName25 = " "
            NDay25 = " "
        End If
        If NName27 = "" Then
            NName27 = " "
            NDay27 = " "
        End If
        If NName33 = "" Then
            NName33 = " "
            NDay33 = " "
        End If
        If NName37 = "" Then
            NName37 = " "
            NDay37 = " "
        End If
        If NName43 = "" Then
            NName43 = " "
            NDay43 = " "
        End If
        If NName47 = "" Then
            NName47 = " "
            NDay47 = " "
        End If
        If NName50 = "" Then
            NName50 = " "
            NDay50 = " "
        End If
        If NName70 = "" Then
            NName70 = " "
            NDay70 = " "
        End If

        ' The cursor is restored before the dialog opens, so the dialog does not show the wait
        ' cursor.
        Me.Cursor = Cursors.Default
        ' Both print source values are set to the same "ChuuinNenki" string before the dialog is
        ' created. This way they are in place when frmPrintSelect starts.
        PrintfromFormName = "ChuuinNenki"
        PrintfromFG = "ChuuinNenki"

        ' ShowDialog with Me as owner blocks this method until the dialog closes. A form shown
        ' with ShowDialog is not disposed on close, so Dispose is called explicitly afterwards.
        Dim frmprtsls As New frmPrintSelect
        frmprtsls.ShowDialog(Me)
        frmprtsls.Dispose()
        ' KB is set after the dialog returns no matter which branch was taken earlier. Callers
        ' that went through the UpdateKB branch therefore end with both flags raised.
        KB = True
    End Sub

#End Region

#End Region

End Class
