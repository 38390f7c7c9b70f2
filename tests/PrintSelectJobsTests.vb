Imports System.Windows.Forms

' 印刷選択 (frmPrintSelect): the tiles of the print its caller names in PrintfromFG; a tile, or its caption,
' opens frmPrintSara on the tile's report with the parameters of that print.
Public Class PrintSelectJobsTests
    Implements IDisposable

    Private Const Ini As String = "C:\CALTARIO\caltario.ini"
    ''' <summary>
    ''' Captured before any test writes the ini file; Nothing makes Dispose delete the file instead
    ''' of restoring it.
    ''' </summary>
    Private ReadOnly OldIni As String = If(File.Exists(Ini), File.ReadAllText(Ini), Nothing)

    ''' <summary>
    ''' Restores the ini file and clears the cash book connection values, so a later test does not
    ''' start with them set.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If OldIni Is Nothing Then File.Delete(Ini) Else File.WriteAllText(Ini, OldIni)
        Module1("KOleDbCon", Nothing)
        Module1("KOleDbconnection", Nothing)
    End Sub

    ' The print screen as the main menu shows it.
    Private Shared Sub ShowPrintSelect()
        Using frm As New CALTARIO.frmPrintSelect
            ' ShowDialog makes the form modal, which is how Viewer's timer recognises it.
            frm.ShowDialog()
        End Using
    End Sub

    ' Runs start; on the print selection it opens, does what the user does and then closes it, and
    ' returns the lines the viewer showed.
    Private Shared Function Viewer(ByVal onPrintSelect As Action(Of Form), ByVal start As Action) As String()
        ' Stays empty if no viewer ever opens. The split then gives one empty line, and the report
        ' path assertion fails on it.
        Dim report As String = ""
        Dim used As Boolean = False
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' The last visible modal form is the topmost one, so once the
                               ' select dialog opens frmPrintSara, the viewer is handled before
                               ' the dialog under it.
                               Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.Modal)
                               If TypeOf f Is CALTARIO.frmPrintSara Then
                                   report = f.Controls.Find("CrystalReportViewer1", True)(0).Text
                                   f.Close()
                               ElseIf TypeOf f Is CALTARIO.frmPrintSelect AndAlso Not used Then
                                   used = True
                                   f.BeginInvoke(Sub()   ' outside the tick, which does not run again until it returns
                                                     ' The action may open frmPrintSara modally. Its loop
                                                     ' lets further ticks read and close the viewer, and
                                                     ' then the select dialog is closed so start can
                                                     ' return.
                                                     onPrintSelect(f)
                                                     f.Close()
                                                 End Sub)
                               End If
                           End Sub
        t.Start()
        ' The timer is disposed once start returns or throws, so it stops closing forms for later
        ' tests.
        Using t
            start()
        End Using
        Return report.Split({vbCrLf, vbLf}, StringSplitOptions.None)
    End Function

    Private Shared Sub Click(ByVal ctl As Control)
        ' Labels and picture boxes have no PerformClick, so the protected OnClick is invoked to
        ' raise their Click event.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub AddressLabelCaptionPrintsItsSheetWithTheHonorificAndTheCommonSettings()
        File.WriteAllText(Ini, "[Startup]" & vbCrLf & "BelAtena=殿" & vbCrLf)
        ' As the main menu's 印刷 → 宛名 sets them.
        Module1("PrintfromFG", "Tac")
        Module1("PrintfromFormName", "frmSearchPrint")
        Dim receiptShown As Boolean = True
        Dim lines = Viewer(Sub(frm)
                               receiptShown = frm.Controls.Find("GroupBox2", True)(0).Visible
                               ' Checked before the caption is clicked, so the report gets
                               ' TacHouseNo True while TacChiku stays False.
                               CType(frm.Controls.Find("chkTacHouseNo", True)(0), CheckBox).Checked = True
                               Click(frm.Controls.Find("Label3", True)(0))
                           End Sub,
                           AddressOf ShowPrintSelect)
        Assert.Equal("Report: C:\CALTARIO\bin\Reports\宛名\WGB984.rpt", lines(0))
        Assert.Contains("TanzakuAtena = 殿", lines)
        Assert.Contains("TacHouseNo = True", lines)
        Assert.Contains("TacChiku = False", lines)
        Assert.False(receiptShown)
    End Sub

    <Fact>
    Public Sub EnvelopeCaptionsNameTheLayoutTheirTilePrints()
        File.WriteAllText(Ini, "[Startup]" & vbCrLf)
        ' As the main menu's 印刷 → はがき sets them.
        Module1("PrintfromFG", "Hagaki")
        Module1("PrintfromFormName", "frmSearchPrint")
        Dim printed As New List(Of String)
        ' Each caption gets its own Viewer run, because the select dialog closes after one action.
        For Each label In {"Label4", "Label6"}
            Dim caption As String = ""
            Dim lines = Viewer(Sub(frm)
                                   ' The caption is read before the click, so each printed entry
                                   ' pairs the caption with the report its tile opened: Label4
                                   ' gives 長4封筒下空き and Label6 gives 長4封筒.
                                   caption = Find(frm, label).Text
                                   Click(Find(frm, label))
                               End Sub,
                               AddressOf ShowPrintSelect)
            printed.Add(caption & " " & lines(0))
        Next
        Assert.Equal({"長4封筒下空き Report: C:\CALTARIO\bin\Reports\封筒\長4封筒下空き.rpt",
                      "長4封筒 Report: C:\CALTARIO\bin\Reports\封筒\長4封筒.rpt"}, printed.ToArray())
    End Sub

    <Fact>
    Public Sub TheLinedReceiptTileShowsTheLinedReceiptsPreview()
        ' A preview told apart from the plain receipt's by its size.
        Using bmp As New Drawing.Bitmap(2, 2), s As New MemoryStream()
            bmp.Save(s, Drawing.Imaging.ImageFormat.Gif)
            File.WriteAllBytes("C:\CALTARIO\bin\Images\領収書\(護)金額線あり領収書.gif", s.ToArray())
        End Using
        ' As the death register's 印刷パターン選択 sets them.
        Module1("PrintfromFG", "Ryoushu")
        Module1("PrintfromFormName", "frmOldEdit")
        Using frm As New CALTARIO.frmPrintSelect
            ' Shown modelessly, so the test reads the tile directly without a timer.
            frm.Show()
            Assert.Equal("(護)金額線あり領収書", Find(frm, "Label13").Text)
            Assert.Equal(New Drawing.Size(2, 2), CType(Find(frm, "PictureBox13"), PictureBox).Image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub CashBookPrintTilePrintsTheLedgerOfTheChosenBook()
        Directory.CreateDirectory("C:\CALTARIO\bin\Reports")
        File.WriteAllText(Ini, "[Startup]" & vbCrLf)
        ' As the main menu's cash book entry sets them.
        Module1("SuitouKaikeiName", "一般会計")
        ' The database path is set before ConnectionText("Keiri") runs.
        Module1("KOleDbCon", "C:\CALTARIO\SaraKeiri.mdb")
        CALTARIO.SetOleDbconnection.ConnectionText("Keiri")
        ' start opens the cash book and presses its 印刷 button, which opens the select dialog; the
        ' action then clicks that dialog's first tile.
        Dim lines = Viewer(Sub(frm) Click(frm.Controls.Find("PictureBox1", True)(0)),
                           Sub()
                               Using frm As New CALTARIO.frmKeiri
                                   frm.Show()
                                   Dim bar = CType(frm.Controls.Find("ToolBar1", True)(0), ToolBar)
                                   Dim print = bar.Buttons.Cast(Of ToolBarButton).First(Function(b) b.Text = "印刷")
                                   ' ToolBar buttons have no PerformClick, so the protected
                                   ' OnButtonClick is invoked with 印刷 to raise ButtonClick.
                                   GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(print)})
                                   frm.Close()
                               End Using
                           End Sub)
        Assert.Equal("Report: C:\CALTARIO\bin\Reports\出納帳\現金出納帳.rpt", lines(0))
        ' The name set in SuitouKaikeiName is passed to the report as KaikeiName.
        Assert.Contains("KaikeiName = 一般会計", lines)
    End Sub

End Class
