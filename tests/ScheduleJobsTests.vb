Imports System.Windows.Forms

' The weekly schedule (週間スケジュール): the week shown is the one of the base date, Monday first.
' A day's schedule (frmScheduleEdit) opens the trip entry (frmScheduleTravelEdit) from its button.
Public Class ScheduleJobsTests

    Private Shared Sub Click(ByVal ctl As Control)
        ' Labels and picture boxes lack PerformClick, so the protected OnClick is invoked to raise
        ' Click.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub WeeklyScheduleOpensOnTheWeekOfTheBaseDate()
        ' Points at the register under C:\CALTARIO, not at a built copy, so that file must already
        ' be there.
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf & "SaraFileName=C:\CALTARIO\CALTARIO.mdb" & vbCrLf)
        CALTARIO.SetOleDbconnection.ConnectionText("")   ' the register's connection, as the start makes it
        ' DayOfWeek counts Sunday as 0, so (n + 6) Mod 7 gives the days since Monday. For a
        ' Wednesday (3) that is 2, so Monday is two days back; for a Sunday (0) it is 6.
        Dim monday As Date = Today.AddDays(-((CInt(Today.DayOfWeek) + 6) Mod 7))
        Using frm As New CALTARIO.frmScheduleWeek()
            frm.Show()
            ' The first pane is Monday's and the seventh is the Sunday six days later, and each
            ' label begins with its day number followed by 日.
            Assert.StartsWith(monday.Day & "日", frm.Controls.Find("Label1", True)(0).Text)
            Assert.StartsWith(monday.AddDays(6).Day & "日", frm.Controls.Find("Label7", True)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub NextWeekButtonShowsTheFollowingWeek()
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf & "SaraFileName=C:\CALTARIO\CALTARIO.mdb" & vbCrLf)
        CALTARIO.SetOleDbconnection.ConnectionText("")
        Dim monday As Date = Today.AddDays(-((CInt(Today.DayOfWeek) + 6) Mod 7))
        Using frm As New CALTARIO.frmScheduleWeek()
            frm.Show()
            ' PictureBox3 moves the view on by a week, so the first pane then shows Monday plus 7.
            Click(frm.Controls.Find("PictureBox3", True)(0))
            Assert.StartsWith(monday.AddDays(7).Day & "日", frm.Controls.Find("Label1", True)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub EntryAddedFromADateLabelShowsInThatDaysPaneAtOnce()
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf & "SaraFileName=C:\CALTARIO\CALTARIO.mdb" & vbCrLf)
        CALTARIO.SetOleDbconnection.ConnectionText("")
        ' Cleared first, then LabelDate is emptied. This order follows the main menu's own order
        ' before it opens the screen.
        CALTARIO.Clear_Variable.ClearScreenTransitionVariable()   ' as the main menu does before it opens the screen
        Module1("LabelDate", "")
        ' With i = days since Monday (0 to 6), (i + 3) Mod 7 + 1 gives a pane from 1 to 7 that is
        ' never i + 1. On a Wednesday, i = 2 gives pane 6.
        Dim pane As Integer = ((CInt(Today.DayOfWeek) + 6) Mod 7 + 3) Mod 7 + 1   ' a day of this week other than today
        ' Monday plus pane − 1. In the Wednesday example that is Monday + 5, the Saturday shown in
        ' pane 6.
        Dim day As Date = Today.AddDays(-((CInt(Today.DayOfWeek) + 6) Mod 7) + pane - 1)
        Dim opened As String = Nothing
        Dim t As New Timer With {.Interval = 50}
        ' While the label click waits in the edit dialog, the timer fills in the entry, registers
        ' it and closes the dialog, so the click returns with the entry saved.
        AddHandler t.Tick, Sub()
                               Dim dlg = Application.OpenForms.OfType(Of CALTARIO.frmScheduleEdit).FirstOrDefault(Function(f) f.Visible)
                               If dlg Is Nothing Then Exit Sub
                               opened = dlg.Controls.Find("lblDate", True)(0).Text
                               dlg.Controls.Find("txtNaiyou", True)(0).Text = "週間テスト法事"
                               CType(dlg.Controls.Find("btnRegister", True)(0), Button).PerformClick()
                               dlg.Close()
                           End Sub
        t.Start()
        Using t
            Using frm As New CALTARIO.frmScheduleWeek()
                frm.Show()
                Click(frm.Controls.Find("Label" & pane, True)(0))
                ' The dialog opens on the clicked pane's day, shown as a long date.
                Assert.Equal(day.ToLongDateString, opened)
                ' The pane's text box is refreshed as soon as the dialog returns, and the entry is
                ' prefixed with ・.
                Assert.Contains("・週間テスト法事", frm.Controls.Find("TextBox" & pane, True)(0).Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TripCancelledAtTheSaveQuestionStaysOpenWhenClosedAgain()
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf & "SaraFileName=C:\CALTARIO\CALTARIO.mdb" & vbCrLf)
        CALTARIO.SetOleDbconnection.ConnectionText("")
        Module1("LabelDate", "")
        Dim answer = DialogResult.Cancel
        Dim stillOpen As Boolean
        ' The reply is read through the lambda each time the question is asked, so changing answer
        ' inside the handler changes the reply to later questions.
        Using t = SaveQuestionAnswered(Function() answer), frm As New CALTARIO.frmScheduleEdit()
            frm.Show()
            ' Registered before the button is pressed, so the handler is in place when the trip
            ' entry appears.
            WhenShown(Of CALTARIO.frmScheduleTravelEdit)(Sub(trip)
                                                            Find(trip, "txtNaiyou").Text = "研修旅行"
                                                            Press(trip, "btnEnd")
                                                            trip.Close()
                                                            ' Read right after a Close that was answered Cancel.
                                                            ' The reply then becomes No, so later closes at the
                                                            ' end of the test go through.
                                                            stillOpen = trip.Visible
                                                            answer = DialogResult.No
                                                        End Sub)
            Press(frm, "btnTravel")
        End Using
        Assert.True(stillOpen)
    End Sub

End Class
