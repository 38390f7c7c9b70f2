' Sets up the form's controls from stored settings and from a master table. TextEnabledSet reads
' the InitialValues lookups to set captions, turns the ten numbered schedule rows and each
' year-numbered row on or off, and stores nine day counts in form-level fields.
' FormInitFamilyRelationDataSet reads MasterFamilyRelation through the shared objOleDbconnection,
' wraps each row in a clsFamilyRelations item and binds the items to lstZokugara. The two methods
' share no state; each needs only its own source (the InitialValues tables or the connection) to
' be ready before it is called. Parse failures in TextEnabledSet reach the caller, while database
' and binding errors in FormInitFamilyRelationDataSet are caught and shown in a message box.
Option Strict Off
Option Explicit On 

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Partial Public Class frmOldEdit
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs in three phases: captions, then enabled states and colours, then day counts. None of it
    ''' is inside a Try, so a setting that Boolean.Parse or Integer.Parse rejects throws to the
    ''' caller. Any controls and fields later in the method than the failing line keep their
    ''' previous values.
    ''' </summary>
    Private Sub TextEnabledSet()
        Dim FindKey As Boolean
        Dim workInt As Integer
        ' The same CultName value is used again below as the start of the button caption.
        Me.lblHoumyou.Text = InitialValues.IniOld_InitialValues("CultName").ToString

        ' Caption indices 0 to 9 match the loop indices below: 0 is the Day7 row, 8 is Day100 and
        ' 9 is HG. Moving a key to another index would put a caption on a row whose enabled state
        ' comes from a different boolUseChuuin entry.
        Me.lblChuuinName(0).Text = InitialValues.IniChuuin_InitialValues("Day7Name").ToString
        Me.lblChuuinName(1).Text = InitialValues.IniChuuin_InitialValues("Day27Name").ToString
        Me.lblChuuinName(2).Text = InitialValues.IniChuuin_InitialValues("Day37Name").ToString
        Me.lblChuuinName(3).Text = InitialValues.IniChuuin_InitialValues("Day47Name").ToString
        Me.lblChuuinName(4).Text = InitialValues.IniChuuin_InitialValues("Day57Name").ToString
        Me.lblChuuinName(5).Text = InitialValues.IniChuuin_InitialValues("Day67Name").ToString
        Me.lblChuuinName(6).Text = InitialValues.IniChuuin_InitialValues("Day77Name").ToString
        Me.lblChuuinName(7).Text = InitialValues.IniChuuin_InitialValues("Day87Name").ToString
        Me.lblChuuinName(8).Text = InitialValues.IniChuuin_InitialValues("Day100Name").ToString
        Me.lblChuuinName(9).Text = InitialValues.IniChuuin_InitialValues("HGName").ToString

        ' The caption is the CultName value followed by 辞典, so a value X shows as "X辞典".
        Me.btnBuddhist.Text = InitialValues.IniOld_InitialValues("CultName").ToString & "辞典"

        Me.lblKyounenName.Text = InitialValues.IniOld_InitialValues("KyounenName").ToString

        ' The loop covers 0 through 9 inclusive, ten rows, so boolUseChuuin and the three control
        ' collections must all accept index 9.
        For workInt = 0 To 9
            FindKey = boolUseChuuin(workInt)
            ' The checkbox only follows the flag. The two text boxes below are also recoloured, so
            ' a disabled row looks greyed out and not just locked.
            Me.ckScheduleKB(workInt).Enabled = FindKey
            If FindKey = False Then
                Me.txtUseDay(workInt).Enabled = False
                Me.txtUseWeek(workInt).Enabled = False
                ' SeaShell marks a disabled input and White an enabled one. The same pair is used
                ' in every block of this method, so all greyed fields on the form look alike.
                Me.txtUseDay(workInt).BackColor = System.Drawing.Color.SeaShell
                Me.txtUseWeek(workInt).BackColor = System.Drawing.Color.SeaShell
            Else
                Me.txtUseDay(workInt).Enabled = True
                Me.txtUseWeek(workInt).Enabled = True
                Me.txtUseDay(workInt).BackColor = System.Drawing.Color.White
                Me.txtUseWeek(workInt).BackColor = System.Drawing.Color.White
            End If
        Next

        '年期情報
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year1boolean").ToString) = True Then
            ' Each year block toggles three controls together from one YearNboolean setting: the
            ' txtYearN box with its colour, chkN and chkNenkiN. Boolean.Parse accepts only True or
            ' False, in any letter case and with surrounding white space, so any other setting
            ' text throws FormatException out of this method.
            Me.txtYear1.Enabled = True
            Me.txtYear1.BackColor = System.Drawing.Color.White
            Me.chk1.Enabled = True
            Me.chkNenki1.Enabled = True
        Else
            Me.txtYear1.Enabled = False
            Me.txtYear1.BackColor = System.Drawing.Color.SeaShell
            Me.chk1.Enabled = False
            Me.chkNenki1.Enabled = False
        End If

        ' Each block reads its own key and touches only its own controls. Their order therefore
        ' has no effect on the result, even though it is not ascending: 130 comes before 60, and
        ' 31, 40 and 49 come near the end.
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year3boolean").ToString) = True Then
            Me.txtYear3.Enabled = True
            Me.txtYear3.BackColor = System.Drawing.Color.White
            Me.chk3.Enabled = True
            Me.chkNenki3.Enabled = True
        Else
            Me.txtYear3.Enabled = False
            Me.txtYear3.BackColor = System.Drawing.Color.SeaShell
            Me.chk3.Enabled = False
            Me.chkNenki3.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year7boolean").ToString) = True Then
            Me.txtYear7.Enabled = True
            Me.txtYear7.BackColor = System.Drawing.Color.White
            Me.chk7.Enabled = True
            Me.chkNenki7.Enabled = True
        Else
            Me.txtYear7.Enabled = False
            Me.txtYear7.BackColor = System.Drawing.Color.SeaShell
            Me.chk7.Enabled = False
            Me.chkNenki7.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year13boolean").ToString) = True Then
            Me.txtYear13.Enabled = True
            Me.txtYear13.BackColor = System.Drawing.Color.White
            Me.chk13.Enabled = True
            Me.chkNenki13.Enabled = True
        Else
            Me.txtYear13.Enabled = False
            Me.txtYear13.BackColor = System.Drawing.Color.SeaShell
            Me.chk13.Enabled = False
            Me.chkNenki13.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year17boolean").ToString) = True Then
            Me.txtYear17.Enabled = True
            Me.txtYear17.BackColor = System.Drawing.Color.White
            Me.chk17.Enabled = True
            Me.chkNenki17.Enabled = True
        Else
            Me.txtYear17.Enabled = False
            Me.txtYear17.BackColor = System.Drawing.Color.SeaShell
            Me.chk17.Enabled = False
            Me.chkNenki17.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year21boolean").ToString) = True Then
            Me.txtYear21.Enabled = True
            Me.txtYear21.BackColor = System.Drawing.Color.White
            Me.chk21.Enabled = True
            Me.chkNenki21.Enabled = True
        Else
            Me.txtYear21.Enabled = False
            Me.txtYear21.BackColor = System.Drawing.Color.SeaShell
            Me.chk21.Enabled = False
            Me.chkNenki21.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year23boolean").ToString) = True Then
            Me.txtYear23.Enabled = True
            Me.txtYear23.BackColor = System.Drawing.Color.White
            Me.chk23.Enabled = True
            Me.chkNenki23.Enabled = True
        Else
            Me.txtYear23.Enabled = False
            Me.txtYear23.BackColor = System.Drawing.Color.SeaShell
            Me.chk23.Enabled = False
            Me.chkNenki23.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year25boolean").ToString) = True Then
            Me.txtYear25.Enabled = True
            Me.txtYear25.BackColor = System.Drawing.Color.White
            Me.chk25.Enabled = True
            Me.chkNenki25.Enabled = True
        Else
            Me.txtYear25.Enabled = False
            Me.txtYear25.BackColor = System.Drawing.Color.SeaShell
            Me.chk25.Enabled = False
            Me.chkNenki25.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year27boolean").ToString) = True Then
            Me.txtYear27.Enabled = True
            Me.txtYear27.BackColor = System.Drawing.Color.White
            Me.chk27.Enabled = True
            Me.chkNenki27.Enabled = True
        Else
            Me.txtYear27.Enabled = False
            Me.txtYear27.BackColor = System.Drawing.Color.SeaShell
            Me.chk27.Enabled = False
            Me.chkNenki27.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year33boolean").ToString) = True Then
            Me.txtYear33.Enabled = True
            Me.txtYear33.BackColor = System.Drawing.Color.White
            Me.chk33.Enabled = True
            Me.chkNenki33.Enabled = True
        Else
            Me.txtYear33.Enabled = False
            Me.txtYear33.BackColor = System.Drawing.Color.SeaShell
            Me.chk33.Enabled = False
            Me.chkNenki33.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year37boolean").ToString) = True Then
            Me.txtYear37.Enabled = True
            Me.txtYear37.BackColor = System.Drawing.Color.White
            Me.chk37.Enabled = True
            Me.chkNenki37.Enabled = True
        Else
            Me.txtYear37.Enabled = False
            Me.txtYear37.BackColor = System.Drawing.Color.SeaShell
            Me.chk37.Enabled = False
            Me.chkNenki37.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year43boolean").ToString) = True Then
            Me.txtYear43.Enabled = True
            Me.txtYear43.BackColor = System.Drawing.Color.White
            Me.chk43.Enabled = True
            Me.chkNenki43.Enabled = True
        Else
            Me.txtYear43.Enabled = False
            Me.txtYear43.BackColor = System.Drawing.Color.SeaShell
            Me.chk43.Enabled = False
            Me.chkNenki43.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year47boolean").ToString) = True Then
            Me.txtYear47.Enabled = True
            Me.txtYear47.BackColor = System.Drawing.Color.White
            Me.chk47.Enabled = True
            Me.chkNenki47.Enabled = True
        Else
            Me.txtYear47.Enabled = False
            Me.txtYear47.BackColor = System.Drawing.Color.SeaShell
            Me.chk47.Enabled = False
            Me.chkNenki47.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year50boolean").ToString) = True Then
            Me.txtYear50.Enabled = True
            Me.txtYear50.BackColor = System.Drawing.Color.White
            Me.chk50.Enabled = True
            Me.chkNenki50.Enabled = True
        Else
            Me.txtYear50.Enabled = False
            Me.txtYear50.BackColor = System.Drawing.Color.SeaShell
            Me.chk50.Enabled = False
            Me.chkNenki50.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year55boolean").ToString) = True Then
            Me.txtYear55.Enabled = True
            Me.txtYear55.BackColor = System.Drawing.Color.White
            Me.chk55.Enabled = True
            Me.chkNenki55.Enabled = True
        Else
            Me.txtYear55.Enabled = False
            Me.txtYear55.BackColor = System.Drawing.Color.SeaShell
            Me.chk55.Enabled = False
            Me.chkNenki55.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year70boolean").ToString) = True Then
            Me.txtYear70.Enabled = True
            Me.txtYear70.BackColor = System.Drawing.Color.White
            Me.chk70.Enabled = True
            Me.chkNenki70.Enabled = True
        Else
            Me.txtYear70.Enabled = False
            Me.txtYear70.BackColor = System.Drawing.Color.SeaShell
            Me.chk70.Enabled = False
            Me.chkNenki70.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year100boolean").ToString) = True Then
            Me.txtYear100.Enabled = True
            Me.txtYear100.BackColor = System.Drawing.Color.White
            Me.chk100.Enabled = True
            Me.chkNenki100.Enabled = True
        Else
            Me.txtYear100.Enabled = False
            Me.txtYear100.BackColor = System.Drawing.Color.SeaShell
            Me.chk100.Enabled = False
            Me.chkNenki100.Enabled = False
        End If

        ' Unlike every other year block, this one switches only txtYear130 and chk130. No
        ' chkNenki130 is toggled here, so that control keeps whatever enabled state it already
        ' had.
        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year130boolean").ToString) = True Then
            Me.txtYear130.Enabled = True
            Me.txtYear130.BackColor = System.Drawing.Color.White
            Me.chk130.Enabled = True
        Else
            Me.txtYear130.Enabled = False
            Me.txtYear130.BackColor = System.Drawing.Color.SeaShell
            Me.chk130.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year60boolean").ToString) = True Then
            Me.txtYear60.Enabled = True
            Me.txtYear60.BackColor = System.Drawing.Color.White
            Me.chk60.Enabled = True
            Me.chkNenki60.Enabled = True
        Else
            Me.txtYear60.Enabled = False
            Me.txtYear60.BackColor = System.Drawing.Color.SeaShell
            Me.chk60.Enabled = False
            Me.chkNenki60.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year80boolean").ToString) = True Then
            Me.txtYear80.Enabled = True
            Me.txtYear80.BackColor = System.Drawing.Color.White
            Me.chk80.Enabled = True
            Me.chkNenki80.Enabled = True
        Else
            Me.txtYear80.Enabled = False
            Me.txtYear80.BackColor = System.Drawing.Color.SeaShell
            Me.chk80.Enabled = False
            Me.chkNenki80.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year90boolean").ToString) = True Then
            Me.txtYear90.Enabled = True
            Me.txtYear90.BackColor = System.Drawing.Color.White
            Me.chk90.Enabled = True
            Me.chkNenki90.Enabled = True
        Else
            Me.txtYear90.Enabled = False
            Me.txtYear90.BackColor = System.Drawing.Color.SeaShell
            Me.chk90.Enabled = False
            Me.chkNenki90.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year31boolean").ToString) = True Then
            Me.txtYear31.Enabled = True
            Me.txtYear31.BackColor = System.Drawing.Color.White
            Me.chk31.Enabled = True
            Me.chkNenki31.Enabled = True
        Else
            Me.txtYear31.Enabled = False
            Me.txtYear31.BackColor = System.Drawing.Color.SeaShell
            Me.chk31.Enabled = False
            Me.chkNenki31.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year61boolean").ToString) = True Then
            Me.txtYear61.Enabled = True
            Me.txtYear61.BackColor = System.Drawing.Color.White
            Me.chk61.Enabled = True
            Me.chkNenki61.Enabled = True
        Else
            Me.txtYear61.Enabled = False
            Me.txtYear61.BackColor = System.Drawing.Color.SeaShell
            Me.chk61.Enabled = False
            Me.chkNenki61.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year40boolean").ToString) = True Then
            Me.txtYear40.Enabled = True
            Me.txtYear40.BackColor = System.Drawing.Color.White
            Me.chk40.Enabled = True
            Me.chkNenki40.Enabled = True
        Else
            Me.txtYear40.Enabled = False
            Me.txtYear40.BackColor = System.Drawing.Color.SeaShell
            Me.chk40.Enabled = False
            Me.chkNenki40.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year66boolean").ToString) = True Then
            Me.txtYear66.Enabled = True
            Me.txtYear66.BackColor = System.Drawing.Color.White
            Me.chk66.Enabled = True
            Me.chkNenki66.Enabled = True
        Else
            Me.txtYear66.Enabled = False
            Me.txtYear66.BackColor = System.Drawing.Color.SeaShell
            Me.chk66.Enabled = False
            Me.chkNenki66.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year75boolean").ToString) = True Then
            Me.txtYear75.Enabled = True
            Me.txtYear75.BackColor = System.Drawing.Color.White
            Me.chk75.Enabled = True
            Me.chkNenki75.Enabled = True
        Else
            Me.txtYear75.Enabled = False
            Me.txtYear75.BackColor = System.Drawing.Color.SeaShell
            Me.chk75.Enabled = False
            Me.chkNenki75.Enabled = False
        End If

        If Boolean.Parse(InitialValues.IniNenki_InitialValues("Year49boolean").ToString) = True Then
            Me.txtYear49.Enabled = True
            Me.txtYear49.BackColor = System.Drawing.Color.White
            Me.chk49.Enabled = True
            Me.chkNenki49.Enabled = True
        Else
            Me.txtYear49.Enabled = False
            Me.txtYear49.BackColor = System.Drawing.Color.SeaShell
            Me.chk49.Enabled = False
            Me.chkNenki49.Enabled = False
        End If

        ' Stores nine day counts as integers for use by other members of the form. Integer.Parse
        ' throws FormatException for text that is not a whole number and OverflowException for
        ' values outside the Int32 range. No count is read for the HG row, whose caption is set at
        ' index 9 above.
        Day7int = Integer.Parse(InitialValues.IniChuuin_InitialValues("Day7int").ToString)
        Day27int = Integer.Parse(InitialValues.IniChuuin_InitialValues("Day27int").ToString)
        Day37int = Integer.Parse(InitialValues.IniChuuin_InitialValues("Day37int").ToString)
        Day47int = Integer.Parse(InitialValues.IniChuuin_InitialValues("Day47int").ToString)
        Day57int = Integer.Parse(InitialValues.IniChuuin_InitialValues("Day57int").ToString)
        Day67int = Integer.Parse(InitialValues.IniChuuin_InitialValues("Day67int").ToString)
        Day77int = Integer.Parse(InitialValues.IniChuuin_InitialValues("Day77int").ToString)
        Day87int = Integer.Parse(InitialValues.IniChuuin_InitialValues("Day87int").ToString)
        Day100int = Integer.Parse(InitialValues.IniChuuin_InitialValues("Day100int").ToString)
    End Sub
    ''' <summary>
    ''' Fills the lstZokugara list from MasterFamilyRelation. Each row becomes a clsFamilyRelations
    ''' item built from its FamilyRelation text and its ID. The list shows the FRName property and
    ''' returns FRCD as SelectedValue. On any error a message box appears and the method returns
    ''' normally.
    ''' </summary>
    Private Sub FormInitFamilyRelationDataSet()
        Dim workAdapter As New OleDbDataAdapter
        Dim workDataSet As New DataSet
        Dim workCommand As OleDbCommand
        Try
            ' ORDER BY ID fixes the item order in the list. The unfiltered DefaultView read below
            ' keeps this table order.
            workCommand = New OleDbCommand("SELECT MasterFamilyRelation.* FROM MasterFamilyRelation ORDER BY MasterFamilyRelation.ID;", objOleDbconnection)
            workAdapter.SelectCommand = workCommand
            ' The DataTable gets the name MasterFamilyRelation, and every later lookup in this
            ' method uses that same string. A different name here would make the Tables lookup
            ' return Nothing.
            workAdapter.Fill(workDataSet, "MasterFamilyRelation")
            Dim arrFamilyRelation As ArrayList = New ArrayList()
            Dim intLoopCnt As Int64
            ' The counter is Int64 but is converted with CInt at each use. With an empty table the
            ' upper bound is -1, so the loop runs zero times and an empty list is bound.
            For intLoopCnt = 0 To workDataSet.Tables("MasterFamilyRelation").DefaultView.Count - 1
                ' Arguments go in as (text, ID). CInt on an ID that is DBNull or not numeric
                ' throws InvalidCastException. That skips the binding step and goes to the Catch,
                ' so one bad row means no rows are shown.
                arrFamilyRelation.Add( _
                          New clsFamilyRelations( _
                              workDataSet.Tables("MasterFamilyRelation").DefaultView(CInt(intLoopCnt))("FamilyRelation").ToString, _
                              CInt(workDataSet.Tables("MasterFamilyRelation").DefaultView(CInt(intLoopCnt))("ID")) _
                                 ) _
                          )
            Next
            ' DisplayMember and ValueMember are property names looked up on each
            ' clsFamilyRelations item. They must match those property names exactly for the list
            ' to show text and give a SelectedValue.
            With (Me.lstZokugara)
                .DisplayMember = "FRName"
                .ValueMember = "FRCD"
                ' The DataSource is set last, after both member names are in place, so the list
                ' binds once with the right properties. If any earlier step throws, this line
                ' never runs and the list keeps whatever content it had before.
                .DataSource = arrFamilyRelation
            End With
        Catch ex As System.Exception
            ' The error is only shown, with 続柄 as the title. The caller gets no exception and no
            ' return value, so the only sign of failure is a list that was not filled.
            MessageBox.Show(ex.Message, "続柄", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The Finally block closes the shared connection on every path, success or failure.
            ' After this method objOleDbconnection is closed even if it was open before the call,
            ' so later code that uses it must open it again.
            If Not objOleDbconnection Is Nothing Then objOleDbconnection.Close()
            ' The command, adapter and DataSet are local and used only here, so they are released
            ' after the list is bound. The bound ArrayList holds its own clsFamilyRelations items
            ' and does not depend on the disposed DataSet.
            workCommand.Dispose()
            workAdapter.Dispose()
            workDataSet.Dispose()
        End Try

    End Sub
End Class
