' The weekly schedule (週間スケジュール): the week shown is the one of the base date, Monday first.
Public Class ScheduleJobsTests

    <Fact>
    Public Sub WeeklyScheduleOpensOnTheWeekOfTheBaseDate()
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf & "SaraFileName=C:\CALTARIO\CALTARIO.mdb" & vbCrLf)
        CALTARIO.SetOleDbconnection.ConnectionText("")   ' the register's connection, as the start makes it
        Dim monday As Date = Today.AddDays(-((CInt(Today.DayOfWeek) + 6) Mod 7))
        Using frm As New CALTARIO.frmScheduleWeek()
            frm.Show()
            Assert.StartsWith(monday.Day & "日", frm.Controls.Find("Label1", True)(0).Text)
            Assert.StartsWith(monday.AddDays(6).Day & "日", frm.Controls.Find("Label7", True)(0).Text)
        End Using
    End Sub

End Class
