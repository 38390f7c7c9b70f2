Imports System.Windows.Forms

' The 中陰表 print of a death record (frmOldEdit's 中陰表 button): frmPrintSara opens the configured
' report with the parameters PrintChuuin builds from the record, and the days of mourning that the record's
' screen works out from the date of death for it.
Public Class PrintSaraJobsTests

    ''' <summary>
    ''' The assembly is used to reach SetOleDbconnection through reflection in the constructor.
    ''' </summary>
    Private Shared ReadOnly Program As Reflection.Assembly = GetType(CALTARIO.frmPrintSara).Assembly
    Private ReadOnly Data As String = Path.Combine(Path.GetTempPath(), "caltario-printsara-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Dim top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("bash", """" & top & "/001_CALTARIO/db/build.sh"" """ & Data & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        Directory.CreateDirectory("C:\CALTARIO")
        ' Only the register, IE and year-table entries are written; the print reads nothing else
        ' from the ini in this test.
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf &
            "SaraFileName=" & Data & "/CALTARIO.mdb" & vbCrLf & "IEFileName=" & Data & "/IE.mdb" & vbCrLf &
            "MasterYearAnniversary=" & Data & "/MasterYearAnniversary.mdb" & vbCrLf)
        ' Shared values set before any form opens, so frmOldEdit finds them already in place when
        ' it is created.
        Module1("FormName2", "frmKako")
        Module1("KB", False)
        ' Opens the shared register connection with the "Sara" argument before the forms read from
        ' it.
        Program.GetType("CALTARIO.SetOleDbconnection").GetMethod("ConnectionText").Invoke(Nothing, {"Sara"})
    End Sub

    <Fact>
    Public Sub ChuuinTablePrintsTheRecordsDaysOfMourning()
        Dim report As String = Nothing
        ' The timer ticks inside the modal loop of any dialog the print opens. Setting a modal
        ' form's DialogResult to Cancel ends its ShowDialog, and the viewer's text is copied first
        ' when the form is frmPrintSara.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.Modal Then
                                       If TypeOf f Is CALTARIO.frmPrintSara Then report = f.Controls.Find("CrystalReportViewer1", True)(0).Text
                                       f.DialogResult = DialogResult.Cancel
                                   End If
                               Next
                           End Sub
        t.Start()
        Using t
            Using frm As New CALTARIO.frmOldEdit()
                frm.Show()
                ' The fields are filled after Show, so the screen's change handling can work out
                ' the mourning days from the date.
                frm.Controls.Find("txtBuddhistName", True)(0).Text = "釋浄心"
                frm.Controls.Find("txtSeireki", True)(0).Text = "2020"
                frm.Controls.Find("txtMonth", True)(0).Text = "3"
                frm.Controls.Find("txtDay", True)(0).Text = "15"
                frm.Controls.Find("txtDeathAge", True)(0).Text = "82"
                frm.Controls.Find("txtJapanYear", True)(0).Text = "令和2年"
                CType(frm.Controls.Find("btnPrintChuuin1", True)(0), Button).PerformClick()
            End Using
        End Using
        ' Split on both CRLF and LF, so either line ending yields one parameter per line.
        Dim lines = report.Split({vbCrLf, vbLf}, StringSplitOptions.None)
        Assert.Equal("Report: C:\CALTARIO\bin\Reports\中陰表\オーソドックス.rpt", lines(0))
        Assert.Contains("Kaimyou = 釋浄心", lines)
        ' The era text comes from txtJapanYear as typed, and the month and day come out in kanji
        ' numerals.
        Assert.Contains("Meinichi = 令和2年 三月 十五日", lines)
        Assert.Contains("Kyounen = 八十二歳", lines)
        Assert.Contains("ChuuinDayName7 = 初七日", lines)
        ' The first seventh day counts the day of death as day one: 3/15 plus 6 days gives 3/21.
        Assert.Contains("ChuuinDay7 = 三月二十一日", lines)
        Assert.Contains("ChuuinDayHG = ", lines)
        ' The thirteenth-year memorial counts the death year as year one, so 2020 + 12 = 2032,
        ' which is Reiwa 14.
        Assert.Contains("13Year = 令和十四年", lines)
    End Sub

    <Fact>
    Public Sub HundredthDayFallsNinetyNineDaysAfterTheDeath()
        Using frm As New CALTARIO.frmOldEdit()
            frm.Show()
            Find(frm, "txtSeireki").Text = "2020"
            Find(frm, "txtMonth").Text = "3"
            Find(frm, "txtDay").Text = "15"
            ' 99 days after 3/15: 16 days to the end of March, then 30 in April (46), 31 in May
            ' (77) and 22 in June (99), which gives 6/22.
            Assert.Equal("六月二十二日", Find(frm, "txtDay9").Text)
        End Using
    End Sub

End Class
