Imports System.Windows.Forms

' The tests' one copy of the helpers that drive the program's forms as a user would: a control found by
' name, a button pressed, a main-menu entry opened, message boxes answered はい (the save question as a
' test says), dialogs handled once shown; and a database in C:\CALTARIO queried. What a dialog's
' handling threw is kept in Failure, which each test class asserting it clears when it starts.
Friend Module FormDriving

    ''' <summary>What the handling of a dialog given to WhenShown threw, Nothing if nothing.</summary>
    Friend Failure As Exception

    ' The rows sqlite3 gives for the text on that database of C:\CALTARIO, one a line, columns joined by |.
    Friend Function Sql(ByVal file As String, ByVal text As String) As String
        Dim info As New Diagnostics.ProcessStartInfo("sqlite3", """" & Path.Combine(Environment.GetEnvironmentVariable("WINHOST_ROOT"), "CALTARIO", file) & """ """ & text & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Diagnostics.Process.Start(info)
            Dim rows = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return rows.Trim()
        End Using
    End Function

    Friend Function Find(ByVal frm As Form, ByVal name As String) As Control
        Return frm.Controls.Find(name, True)(0)
    End Function

    Friend Sub Press(ByVal frm As Form, ByVal button As String)
        CType(Find(frm, button), Button).PerformClick()
    End Sub

    ' The main menu shown (its Load makes the connections and chooses the first cash book), then the entry
    ' of that text opened as its click opens it, but modeless so that the test can go on.
    Friend Function FromTheMenu(ByVal menu As CALTARIO.mainmenu, ByVal text As String) As Form
        menu.Show()
        Dim entry = menu.Menu.MenuItems.Cast(Of MenuItem).SelectMany(Function(m) m.MenuItems.Cast(Of MenuItem)).First(Function(m) m.Text = text).Tag
        Return CType(menu.GetType().GetMethod("OpenScreen", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(menu, {entry, False}), Form)
    End Function

    ' Answers はい to every message box, and gives a file dialog the file saveAs, until disposed.
    Friend Function Yes(Optional ByVal saveAs As String = Nothing) As Timer
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                   Dim name = f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.Text = "新しいファイル.CSV")
                                   If name IsNot Nothing Then
                                       name.Text = saveAs
                                       f.AcceptButton.PerformClick()
                                   ElseIf f.GetType().Name = "MessageBoxForm" Then
                                       f.DialogResult = DialogResult.Yes
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ' Answers every 保存の確認 question with what answer gives at that moment, until disposed.
    Friend Function SaveQuestionAnswered(ByVal answer As Func(Of DialogResult)) As Timer
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Text = "保存の確認").ToList()
                                   box.DialogResult = answer()
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ' Once a dialog of type T is shown, does with it what the user would; closes it if that did not.
    Friend Sub WhenShown(Of T As Form)(ByVal use As Action(Of Form))
        WhenShown(use, Function(f) TypeOf f Is T)
    End Sub

    ' The same with the next modal dialog that is not a message box, whatever its type.
    Friend Sub WhenShown(ByVal use As Action(Of Form))
        WhenShown(use, Function(f) f.Modal AndAlso f.GetType().Name <> "MessageBoxForm")
    End Sub

    Private Sub WhenShown(ByVal use As Action(Of Form), ByVal wanted As Func(Of Form, Boolean))
        Dim before = Application.OpenForms.Cast(Of Form).ToList()
        Dim ticks = 0
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                ticks += 1
                                Dim dlg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) Not f.IsDisposed AndAlso f.Visible AndAlso wanted(f) AndAlso Not before.Contains(f))
                                If dlg Is Nothing And ticks < 100 Then Exit Sub
                                tm.Dispose()
                                If dlg Is Nothing Then Exit Sub
                                Try
                                    Dim shots = Environment.GetEnvironmentVariable("DIALOG_SHOTS")
                                    If shots IsNot Nothing Then dlg.Refresh() : Diagnostics.Process.Start("import", "-window root " & shots & "/" & dlg.Name & ".png").WaitForExit()
                                    use(dlg)
                                Catch ex As Exception
                                    Failure = ex
                                Finally
                                    If dlg.Visible AndAlso dlg.DialogResult = DialogResult.None Then dlg.Close()
                                End Try
                            End Sub
        tm.Start()
    End Sub

    ' Once a list dialog of type T is shown, searches it for search if given, picks the row whose column
    ' holds the value and presses 選択.
    Friend Sub ChooseWhenShown(Of T As Form)(ByVal column As String, ByVal value As String, Optional ByVal search As String = Nothing)
        WhenShown(Of T)(Sub(dlg)
                            If search IsNot Nothing Then
                                Find(dlg, "txtSearch").Text = search
                                Press(dlg, "btnSearch")
                            End If
                            Dim grid = dlg.Controls.OfType(Of DataGridView)().First()
                            For Each r As DataGridViewRow In grid.Rows
                                If r.Cells(column).Value.ToString() = value Then grid.CurrentCell = r.Cells(column)
                            Next
                            Press(dlg, "btnSelect")
                        End Sub)
    End Sub

End Module
