' Fills the print-selection form's grid of 24 picture boxes and their matching labels with receipt
' layouts, and records "Ryoushu" as the current print category. Each filled slot gets three
' things: a preview image loaded from under ImagesFilePath, a report file path under
' ReportsFilePath stored in the picture box's Text, and a caption in the label with the same
' number. Which layouts appear depends on PrintfromFormName, which must be set before SetRyoushu
' runs. Slots the chosen list does not use are blanked, and GroupBox2 is shown last.
Partial Public Class frmPrintSelect
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region

#Region "領収書/〒振票/案内"
    ''' <summary>
    ''' Rebuilds all 24 slots on every call, so calling it again after another category was shown
    ''' replaces that category's entries. The branches fill a different number of slots: eight for
    ''' frmMeisaiInput, sixteen for frmSearchPrint or frmPrintTudo, and fifteen for any other name.
    ''' Every slot above the filled range ends up blank.
    ''' </summary>
    Private Sub SetRyoushu()
        ' Any code that reads PrintfromFG afterwards sees the receipt category from this point on,
        ' even if a later Image.FromFile call throws before the grid is complete.
        PrintfromFG = "Ryoushu"
        GroupBox1.Text = "領収書/〒振票/案内"
        ' The match is an exact, case-sensitive string comparison. A caller name that is
        ' misspelled or new falls into Case Else and gets the fifteen-slot list.
        Select Case PrintfromFormName
            Case "frmMeisaiInput"
                ' Image.FromFile throws if the file is missing or is not a readable image. The
                ' method then stops part-way, leaving earlier slots already updated and later ones
                ' unchanged. The loaded file also stays open for as long as the Image object
                ' lives.
                PictureBox1.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり領収書.gif")
                PictureBox2.Image = Image.FromFile(ImagesFilePath & "\領収書\金額なし領収書.gif")
                PictureBox3.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり枠付B51.gif")
                PictureBox4.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり枠付B52.gif")
                PictureBox5.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり枠付B53.gif")
                PictureBox6.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり枠付B54.gif")
                PictureBox7.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額線あり領収書.gif")
                PictureBox8.Image = Image.FromFile(ImagesFilePath & "\領収書\金額なし線あり領収書.gif")
                ' Slots 9 to 16 are not used by this caller. They are cleared here, and the common
                ' code after the Select clears slots 17 to 24.
                PictureBox9.Image = Nothing
                PictureBox10.Image = Nothing
                PictureBox11.Image = Nothing
                PictureBox12.Image = Nothing
                PictureBox13.Image = Nothing
                PictureBox14.Image = Nothing
                PictureBox15.Image = Nothing
                PictureBox16.Image = Nothing
                ' Removing the border hides the outline of an empty slot. This method only ever
                ' sets BorderStyle to None; it never sets it back for slots it fills.
                PictureBox9.BorderStyle = BorderStyle.None
                PictureBox10.BorderStyle = BorderStyle.None
                PictureBox11.BorderStyle = BorderStyle.None
                PictureBox12.BorderStyle = BorderStyle.None
                PictureBox13.BorderStyle = BorderStyle.None
                PictureBox14.BorderStyle = BorderStyle.None
                PictureBox15.BorderStyle = BorderStyle.None
                PictureBox16.BorderStyle = BorderStyle.None
                ' Text on a PictureBox does not display anything; here it stores which report the
                ' slot stands for. Each path is ReportsFilePath plus a constant that starts with a
                ' backslash. For example, ReportsFilePath "D:\Rep" gives
                ' "D:\Rep\領収書\(護)金額あり領収書.rpt".
                PictureBox1.Text = ReportsFilePath & "\領収書\(護)金額あり領収書.rpt"
                PictureBox2.Text = ReportsFilePath & "\領収書\金額なし領収書.rpt"
                PictureBox3.Text = ReportsFilePath & "\領収書\(護)金額領収書B5枠あり控あり.rpt"
                PictureBox4.Text = ReportsFilePath & "\領収書\(護)金額領収書B5枠あり控なし.rpt"
                PictureBox5.Text = ReportsFilePath & "\領収書\(護)金額領収書B5枠あり控あり2.rpt"
                PictureBox6.Text = ReportsFilePath & "\領収書\(護)金額領収書B5枠あり控なし2.rpt"
                PictureBox7.Text = ReportsFilePath & "\領収書\(護)金額線あり領収書.rpt"
                PictureBox8.Text = ReportsFilePath & "\領収書\金額なし線あり領収書.rpt"
                PictureBox9.Text = ""
                PictureBox10.Text = ""
                PictureBox11.Text = ""
                PictureBox12.Text = ""
                PictureBox13.Text = ""
                PictureBox14.Text = ""
                PictureBox15.Text = ""
                PictureBox16.Text = ""
                ' Label N captions picture box N, so the image, the report path and the caption
                ' must stay on the same number when slots are added or reordered.
                Label1.Text = "金額あり領収書"
                Label2.Text = "金額なし領収書"
                Label3.Text = "金額領収書B5枠あり控あり"
                Label4.Text = "金額領収書B5枠あり控なし"
                Label5.Text = "金額領収書B5枠あり控あり2"
                Label6.Text = "金額領収書B5枠あり控なし2"
                Label7.Text = "金額線あり領収書"
                Label8.Text = "金額なし線あり領収書"
                Label9.Text = ""
                Label10.Text = ""
                Label11.Text = ""
                Label12.Text = ""
                Label13.Text = ""
                Label14.Text = ""
                Label15.Text = ""
                Label16.Text = ""
            ' Both caller names share this sixteen-slot list. It adds the (墓) variants, the
            ' single-sheet 〒 forms, the vertical B5 receipt, an Excel entry and the cemetery
            ' management fee receipt.
            Case "frmSearchPrint", "frmPrintTudo"
                PictureBox1.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり領収書.gif")
                PictureBox2.Image = Image.FromFile(ImagesFilePath & "\領収書\(墓)金額あり領収書.gif")
                PictureBox3.Image = Image.FromFile(ImagesFilePath & "\領収書\金額なし領収書.gif")
                ' Slots 4 and 5 show the same preview image but hold different report files, (護)
                ' and (墓). Only the label and the Text tell them apart.
                PictureBox4.Image = Image.FromFile(ImagesFilePath & "\領収書\金額あり単票〒.gif")
                PictureBox5.Image = Image.FromFile(ImagesFilePath & "\領収書\金額あり単票〒.gif")
                PictureBox6.Image = Image.FromFile(ImagesFilePath & "\領収書\金額なし単票〒.gif")
                PictureBox7.Image = Image.FromFile(ImagesFilePath & "\領収書\領収興禅.gif")
                PictureBox8.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり枠付B51.gif")
                PictureBox9.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり枠付B52.gif")
                PictureBox10.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり枠付B53.gif")
                PictureBox11.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり枠付B54.gif")
                ' Slot 12 is the Excel entry. Its Text is the marker "VariableList" rather than a
                ' file path, so anything that reads Text cannot treat every filled slot as an .rpt
                ' path.
                PictureBox12.Image = Image.FromFile(ImagesFilePath & "\Excel.gif")
                PictureBox13.Image = Image.FromFile(ImagesFilePath & "\領収書\墓地管理費領収書.gif")
                PictureBox14.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額線あり領収書.gif")
                ' As with slots 4 and 5, slots 14 and 15 share one preview image but point to
                ' different (護) and (墓) report files.
                PictureBox15.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額線あり領収書.gif")
                PictureBox16.Image = Image.FromFile(ImagesFilePath & "\領収書\金額なし線あり領収書.gif")
                PictureBox1.Text = ReportsFilePath & "\領収書\(護)金額あり領収書.rpt"
                PictureBox2.Text = ReportsFilePath & "\領収書\(墓)金額あり領収書.rpt"
                PictureBox3.Text = ReportsFilePath & "\領収書\金額なし領収書.rpt"
                PictureBox4.Text = ReportsFilePath & "\領収書\(護)単票〒.rpt"
                PictureBox5.Text = ReportsFilePath & "\領収書\(墓)単票〒.rpt"
                PictureBox6.Text = ReportsFilePath & "\領収書\金額なし単票〒.rpt"
                PictureBox7.Text = ReportsFilePath & "\領収書\領収興禅.rpt"
                PictureBox8.Text = ReportsFilePath & "\領収書\(護)金額領収書B5枠あり控あり.rpt"
                PictureBox9.Text = ReportsFilePath & "\領収書\(護)金額領収書B5枠あり控なし.rpt"
                PictureBox10.Text = ReportsFilePath & "\領収書\(護)金額領収書B5枠あり控あり2.rpt"
                PictureBox11.Text = ReportsFilePath & "\領収書\(護)金額領収書B5枠あり控なし2.rpt"
                PictureBox12.Text = "VariableList"
                PictureBox13.Text = ReportsFilePath & "\領収書\墓地管理費領収書.rpt"
                PictureBox14.Text = ReportsFilePath & "\領収書\(護)金額線あり領収書.rpt"
                PictureBox15.Text = ReportsFilePath & "\領収書\(墓)金額線あり領収書.rpt"
                PictureBox16.Text = ReportsFilePath & "\領収書\金額なし線あり領収書.rpt"
                Label1.Text = "(護)金額あり領収書"
                Label2.Text = "(墓)金額あり領収書"
                Label3.Text = "金額なし領収書"
                Label4.Text = "(護)金額あり単票〒"
                Label5.Text = "(墓)金額あり単票〒"
                Label6.Text = "金額なし単票〒"
                Label7.Text = "縦書き領収書(B5)"
                Label8.Text = "(護)金額領収書B5枠あり控あり"
                Label9.Text = "(護)金額領収書B5枠あり控なし"
                Label10.Text = "(護)金額領収書B5枠あり控あり2"
                Label11.Text = "(護)金額領収書B5枠あり控なし2"
                Label12.Text = "Excel自由設計"
                Label13.Text = "墓地管理費領収書"
                Label14.Text = "(護)金額線あり領収書"
                Label15.Text = "(墓)金額線あり領収書"
                Label16.Text = "金額なし線あり領収書"
            ' Same as the search list except that the cemetery management fee receipt is left out.
            ' The three lined receipts therefore move up to slots 13 to 15, and slot 16 is left
            ' empty.
            Case Else	'上記以外
                PictureBox1.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり領収書.gif")
                PictureBox2.Image = Image.FromFile(ImagesFilePath & "\領収書\(墓)金額あり領収書.gif")
                PictureBox3.Image = Image.FromFile(ImagesFilePath & "\領収書\金額なし領収書.gif")
                PictureBox4.Image = Image.FromFile(ImagesFilePath & "\領収書\金額あり単票〒.gif")
                PictureBox5.Image = Image.FromFile(ImagesFilePath & "\領収書\金額あり単票〒.gif")
                PictureBox6.Image = Image.FromFile(ImagesFilePath & "\領収書\金額なし単票〒.gif")
                PictureBox7.Image = Image.FromFile(ImagesFilePath & "\領収書\領収興禅.gif")
                PictureBox8.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり枠付B51.gif")
                PictureBox9.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり枠付B52.gif")
                PictureBox10.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり枠付B53.gif")
                PictureBox11.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額あり枠付B54.gif")
                PictureBox12.Image = Image.FromFile(ImagesFilePath & "\Excel.gif")
                PictureBox13.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額線あり領収書.gif")
                PictureBox14.Image = Image.FromFile(ImagesFilePath & "\領収書\(護)金額線あり領収書.gif")
                PictureBox15.Image = Image.FromFile(ImagesFilePath & "\領収書\金額なし線あり領収書.gif")
                ' Only slot 16 needs clearing in this branch, because slots 1 to 15 are all filled
                ' above.
                PictureBox16.Image = Nothing
                PictureBox16.BorderStyle = BorderStyle.None
                PictureBox1.Text = ReportsFilePath & "\領収書\(護)金額あり領収書.rpt"
                PictureBox2.Text = ReportsFilePath & "\領収書\(墓)金額あり領収書.rpt"
                PictureBox3.Text = ReportsFilePath & "\領収書\金額なし領収書.rpt"
                PictureBox4.Text = ReportsFilePath & "\領収書\(護)単票〒.rpt"
                PictureBox5.Text = ReportsFilePath & "\領収書\(墓)単票〒.rpt"
                PictureBox6.Text = ReportsFilePath & "\領収書\金額なし単票〒.rpt"
                PictureBox7.Text = ReportsFilePath & "\領収書\領収興禅.rpt"
                PictureBox8.Text = ReportsFilePath & "\領収書\(護)金額領収書B5枠あり控あり.rpt"
                PictureBox9.Text = ReportsFilePath & "\領収書\(護)金額領収書B5枠あり控なし.rpt"
                PictureBox10.Text = ReportsFilePath & "\領収書\(護)金額領収書B5枠あり控あり2.rpt"
                PictureBox11.Text = ReportsFilePath & "\領収書\(護)金額領収書B5枠あり控なし2.rpt"
                ' The same "VariableList" marker as in the search branch, so slot 12 means the
                ' Excel entry in both branches.
                PictureBox12.Text = "VariableList"
                PictureBox13.Text = ReportsFilePath & "\領収書\(護)金額線あり領収書.rpt"
                PictureBox14.Text = ReportsFilePath & "\領収書\(墓)金額線あり領収書.rpt"
                PictureBox15.Text = ReportsFilePath & "\領収書\金額なし線あり領収書.rpt"
                PictureBox16.Text = ""
                Label1.Text = "(護)金額あり領収書"
                Label2.Text = "(墓)金額あり領収書"
                Label3.Text = "金額なし領収書"
                Label4.Text = "(護)金額あり単票〒"
                Label5.Text = "(墓)金額あり単票〒"
                Label6.Text = "金額なし単票〒"
                Label7.Text = "縦書き領収書(B5)"
                Label8.Text = "(護)金額領収書B5枠あり控あり"
                Label9.Text = "(護)金額領収書B5枠あり控なし"
                Label10.Text = "(護)金額領収書B5枠あり控あり2"
                Label11.Text = "(護)金額領収書B5枠あり控なし2"
                Label12.Text = "Excel自由設計"
                Label13.Text = "(護)金額線あり領収書"
                Label14.Text = "(墓)金額線あり領収書"
                Label15.Text = "金額なし線あり領収書"
                Label16.Text = ""
        End Select

        ' Runs after every branch. No receipt list uses more than sixteen slots, so slots 17 to 24
        ' are always emptied. Worked counts: frmMeisaiInput leaves 16 of 24 slots blank, the
        ' search callers leave 8, and the default leaves 9.
        PictureBox17.Image = Nothing
        PictureBox18.Image = Nothing
        PictureBox19.Image = Nothing
        PictureBox20.Image = Nothing
        PictureBox21.Image = Nothing
        PictureBox22.Image = Nothing
        PictureBox23.Image = Nothing
        PictureBox24.Image = Nothing
        PictureBox17.BorderStyle = BorderStyle.None
        PictureBox18.BorderStyle = BorderStyle.None
        PictureBox19.BorderStyle = BorderStyle.None
        PictureBox20.BorderStyle = BorderStyle.None
        PictureBox21.BorderStyle = BorderStyle.None
        PictureBox22.BorderStyle = BorderStyle.None
        PictureBox23.BorderStyle = BorderStyle.None
        PictureBox24.BorderStyle = BorderStyle.None
        ' An empty Text is what marks a slot as having no report, matching the blank slots inside
        ' the branches.
        PictureBox17.Text = ""
        PictureBox18.Text = ""
        PictureBox19.Text = ""
        PictureBox20.Text = ""
        PictureBox21.Text = ""
        PictureBox22.Text = ""
        PictureBox23.Text = ""
        PictureBox24.Text = ""
        Label17.Text = ""
        Label18.Text = ""
        Label19.Text = ""
        Label20.Text = ""
        Label21.Text = ""
        Label22.Text = ""
        Label23.Text = ""
        Label24.Text = ""

        ' The grid's group box is made visible only after every slot has been set.
        GroupBox2.Visible = True

    End Sub
#End Region

End Class
