' Jobs done by typing into an entry form: the cash book's transfer between accounts (frmAccountChange),
' on the databases that 001_CALTARIO/db/build.sh builds, and Enter moving on to the next field of a new
' household (frmBelcho3) and a new death record (frmOldEdit), opened as the main menu opens them; and the
' death record's rites checked after the settings in caltario.ini.
Imports System.Windows.Forms

''' <summary>
''' Each test gets its own freshly built databases in a private temporary folder, and a caltario.ini
''' whose cash book is that folder's SaraKeiriA.mdb; Dispose undoes both and resets the two values
''' the transfer test sets through Module1.
''' </summary>
Public Class EntryFormJobsTests
    Implements IDisposable

    ''' <summary>
    ''' The assembly in which the OleDb types are looked up by name, here and in Query, and through
    ''' which they are then created.
    ''' </summary>
    Private Shared ReadOnly Program As Reflection.Assembly = GetType(CALTARIO.CommandDataSet).Assembly
    Private Const Ini As String = "C:\CALTARIO\caltario.ini"
    ''' <summary>
    ''' A GUID in "N" format (32 hex digits, no hyphens) gives every test instance its own folder,
    ''' so the databases of different tests never mix.
    ''' </summary>
    Private ReadOnly Data As String = Path.Combine(Path.GetTempPath(), "caltario-entry-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Field initializers run before the constructor body, so this reads the ini as it was before
    ''' New overwrites it; Nothing means there was none, and Dispose then deletes the one written
    ''' here.
    ''' </summary>
    Private ReadOnly OldIni As String = If(File.Exists(Ini), File.ReadAllText(Ini), Nothing)

    Public Sub New()
        ' Four levels up from the test output folder is the repository top, which holds
        ' 001_CALTARIO.
        Dim top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        ' The script path and the data folder are each quoted so that a path with spaces stays one
        ' argument; waiting for exit makes sure the databases exist before the ini names them.
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("bash", """" & top & "/001_CALTARIO/db/build.sh"" """ & Data & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        Directory.CreateDirectory("C:\CALTARIO")
        ' The file is written whole, so nothing from an earlier run stays in it; the rites test
        ' appends its keys to this [Startup] section.
        File.WriteAllText(Ini, "[Startup]" & vbCrLf & "KeiriAFileName=" & Data & "/SaraKeiriA.mdb" & vbCrLf)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If OldIni Is Nothing Then File.Delete(Ini) Else File.WriteAllText(Ini, OldIni)
        Directory.Delete(Data, True)
        ' Reset so that a later test does not start with the values the transfer test set.
        Module1("SARASoftName", 0)
        Module1("KOleDbconnection", Nothing)
    End Sub

    Private Function Connection() As Object
        ' Every call gives a new, unopened connection to this instance's cash book.
        Return Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Data & "/SaraKeiriA.mdb;")
    End Function

    Private Function Query(sql As String) As DataTable
        Dim t As New DataTable
        ' Late bound through Object; Fill opens the closed connection and closes it again.
        Dim da As Object = Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbDataAdapter"), sql, Connection())
        da.Fill(t)
        Return t
    End Function

    <Fact>
    Public Sub TransferBetweenAccountsWritesThePaymentAndTheReceiptOfTheTypedAmount()
        Dim conn As Object = Connection()
        conn.Open()
        ' One account (ID 2, 普通預金) and two items, numbers 88 and 99; the expected rows show 99 on
        ' the payment and 88 on the receipt.
        For Each insert As String In {"INSERT INTO MasterKouza (ID, Ryakushou) VALUES (2, '普通預金')",
                         "INSERT INTO MasterKoumoku (ID, SkamokuNo, SkamokuName) VALUES (10, 88, '口座入金')",
                         "INSERT INTO MasterKoumoku (ID, SkamokuNo, SkamokuName) VALUES (11, 99, '口座出金')"}
            Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbCommand"), insert, conn).ExecuteNonQuery()
        Next
        conn.Close()
        ' The program is given its own connection, separate from conn, which is already closed.
        Module1("KOleDbconnection", Connection())
        Module1("SARASoftName", 2)
        ' "登録しますか？" is answered with its first button, Yes.
        Dim yes As New Timer With {.Interval = 200}
        ' A Windows Forms timer ticks on the UI thread, so it fires while the modal question runs
        ' its message loop and can press that box's AcceptButton.
        AddHandler yes.Tick, Sub()
                                 For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Text = "保存の確認").ToList()
                                     f.AcceptButton.PerformClick()
                                 Next
                             End Sub
        Using frm As New CALTARIO.frmAccountChange
            frm.Show()
            Dim amount = frm.Controls.Find("numKingaku", True)(0)
            amount.Focus()
            ' Typed with a thousands separator; the assertion expects 12345 to be stored in every
            ' amount column it applies to.
            amount.Text = "12,345"
            CType(frm.Controls.Find("cmbKouza2", True)(0), ComboBox).SelectedIndex = 1
            ' Started only now, so it is running when the click shows the question and answers
            ' nothing before.
            yes.Start()
            CType(frm.Controls.Find("btnRegister", True)(0), Button).PerformClick()
            ' Disposed as soon as the click returns, so no later dialog is answered by it.
            yes.Dispose()
        End Using
        ' Ordered by ID, so the payment row, written first, comes before the receipt row.
        Dim rows = Query("SELECT SkamokuNo, Shuunyuukingaku, Shishutukingaku, Kingaku, Kouza FROM Meisai ORDER BY ID")
        ' Each row reads "item income payment amount account": the payment 0/12345 from 現金, then
        ' the receipt 12345/0 into 普通預金.
        Assert.Equal({"99 0 12345 12345 現金", "88 12345 0 12345 普通預金"},
                     rows.Rows.Cast(Of DataRow).Select(Function(r) $"{CLng(r(0))} {CLng(r(1))} {CLng(r(2))} {CLng(r(3))} {r(4)}").ToArray())
    End Sub

    ''' <summary>Opens the screen as the main menu's entry for a new record in this context opens it.</summary>
    Private Shared Function OpenedFromTheMenu(Of T As {Form, New})(context As String) As T
        ' The values below are set before New T runs, so they are in place when the form is
        ' constructed and shown.
        CALTARIO.SetOleDbconnection.ConnectionText("")
        CALTARIO.Clear_Variable.ClearScreenTransitionVariable()
        For Each v In {"FormName", "FormName2"} : Module1(v, context) : Next
        For Each v In {"KB", "UpdateKB"} : Module1(v, False) : Next
        Dim frm As New T
        ' Shown modeless, so the test goes on while the form stays open.
        frm.Show()
        Return frm
    End Function

    ''' <summary>Types the characters (vbCr for Enter), each into the field that has the focus then, starting
    ''' in the given field, and gives back what the named fields then hold.</summary>
    Private Shared Function Typed(frm As Form, field As String, keys As String, ParamArray fields() As String) As String()
        frm.Controls.Find(field, True)(0).Focus()
        For Each c In keys
            ' &H102 is WM_CHAR. The message is built for whichever control is active at that
            ' character, so after Enter moves the focus, the next character goes to the new field.
            Dim m = Message.Create(frm.ActiveControl.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)
            ' WndProc is protected and is called through reflection; the character is handled at
            ' once, not queued.
            frm.ActiveControl.GetType().GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.ActiveControl, {m})
        Next
        Return fields.Select(Function(f) frm.Controls.Find(f, True)(0).Text).ToArray()
    End Function

    <Fact>
    Public Sub EnterInANewHouseholdsFieldMovesOnToTheNextField()
        Using frm = OpenedFromTheMenu(Of CALTARIO.frmBelcho3)("frmSearchPrint")
            ' "Yamada", Enter, "Q": family name keeps Yamada and Q lands in txtName, so Enter
            ' moved the focus on.
            Assert.Equal({"Yamada", "Q"}, Typed(frm, "txtFamilyName", "Yamada" & vbCr & "Q", "txtFamilyName", "txtName"))
            ' "7", Enter, "8": txtJyunjyo holds only 7, so the 8 went to another field.
            Assert.Equal({"7"}, Typed(frm, "txtJyunjyo", "7" & vbCr & "8", "txtJyunjyo"))
        End Using
    End Sub

    <Fact>
    Public Sub EnterInANewDeathRecordsFieldMovesOnToTheNextField()
        Using frm = OpenedFromTheMenu(Of CALTARIO.frmOldEdit)("frmKako")
            Assert.Equal({"15", "5"}, Typed(frm, "txtBYear", "15" & vbCr & "5", "txtBYear", "txtBMonth"))
        End Using
    End Sub

    <Fact>
    Public Sub CheckingTheWholeScheduleChecksEachRiteAsItsOwnSettingSays()
        ' Appended after the [Startup] line written in New, so both keys fall in that section.
        File.AppendAllText(Ini, "Day7boolean=False" & vbCrLf & "Day27boolean=True" & vbCrLf)
        Using frm = OpenedFromTheMenu(Of CALTARIO.frmOldEdit)("frmKako")
            Press(frm, "btnAllsche")
            ' Expects CB1 to follow Day7boolean (False) and CB2 Day27boolean (True).
            Assert.Equal({False, True}, {"CB1", "CB2"}.Select(Function(c) CType(Find(frm, c), CheckBox).Checked))
        End Using
    End Sub

End Class
