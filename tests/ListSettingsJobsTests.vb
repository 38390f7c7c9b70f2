Imports System.Windows.Forms

' The main menu's 一覧の設定 screens, opened as its entries open them, on the databases tests/run builds
' into C:\CALTARIO: the sort keys of a list (並び替え) and the columns of a CSV export (CSV書き出し).
Public Class ListSettingsJobsTests

    Public Sub New()
        File.WriteAllText("C:\CALTARIO\caltario.ini", "[Startup]" & vbCrLf & "SaraFileName=C:\CALTARIO\CALTARIO.mdb" & vbCrLf)
        CALTARIO.SetOleDbconnection.ConnectionText("")
    End Sub

    <Fact>
    Public Sub AMemorialYearChosenAsTheSecondKeyOrdersTheDeathRegisterByIt()
        Using menu As New CALTARIO.mainmenu
            Dim sort = FromTheMenu(menu, "並び替え(過去帳)")
            Dim second = CType(sort.Controls.Find("lstSort2", True)(0), ComboBox)
            ' The memorial years come last in the list; a key typed in it looks each entry's label up.
            Dim year = second.GetItemText(second.Items(second.Items.Count - 1))
            second.SelectedIndex = second.FindStringExact(year)
            CType(sort.Controls.Find("btnSort", True)(0), Button).PerformClick()
        End Using
        Assert.Matches("^OLD\.ID, OLD\.Nenki\d+, OLD\.ID$", CALTARIO.InitialValues.IniSort_InitialValues("SortSaveOld").ToString())
    End Sub

    <Fact>
    Public Sub AHouseholdItemChosenAsAMemorialListKeySortsByTheHouseholdsColumn()
        Using menu As New CALTARIO.mainmenu
            Dim sort = FromTheMenu(menu, "並び替え(年忌)")
            CType(sort.Controls.Find("lstSort1", True)(0), ComboBox).SelectedValue = "Koumoku1"
            CType(sort.Controls.Find("btnSort", True)(0), Button).PerformClick()
        End Using
        Assert.StartsWith("Believer.Koumoku1, ", CALTARIO.InitialValues.IniSort_InitialValues("SortSaveNenki").ToString())
    End Sub

    <Fact>
    Public Sub AColumnMovedUpOrDownStaysTickedForTheExport()
        Using menu As New CALTARIO.mainmenu
            Dim csv = FromTheMenu(menu, "CSV書き出し(過去帳)")
            Dim columns = CType(csv.Controls.Find("CheckedListBox1", True)(0), CheckedListBox)
            Dim moved = columns.Items(2).ToString()
            columns.SetSelected(2, True)
            CType(csv.Controls.Find("Button3", True)(0), Button).PerformClick()
            Assert.Equal(moved, columns.Items(1).ToString())
            Assert.True(columns.GetItemChecked(1))
            CType(csv.Controls.Find("Button4", True)(0), Button).PerformClick()
            Assert.Equal(moved, columns.Items(2).ToString())
            Assert.True(columns.GetItemChecked(2))
            csv.Close()
        End Using
    End Sub

End Class
