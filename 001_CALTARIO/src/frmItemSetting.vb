' Lets the user review, for each of seven rows, an item text, an account ID with its three account
' names, and a selected entry in a combo box, plus an original slip file path. FormInitIndex
' gathers the seven rows of designer controls into shared arrays indexed 0 to 6, and
' FormInitDataSet then walks those arrays. For each row, FormInitDataSet reads stored values whose
' key prefix depends on the installed edition in SARASoftName. It calls GetMasterKamoku to look
' the account ID up in the MasterKoumoku table through the shared KOleDbconnection. FormInitIndex
' must therefore run first, and a True result from GetMasterKamoku stops the load early.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.VisualBasic

Partial Public Class frmItemSetting

	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared loop counter for FormInitDataSet. Being Shared, it is one variable for every instance
    ''' of this form, not one per form.
    ''' </summary>
    Private Shared i As Integer

    ''' <summary>
    ''' Row-indexed control arrays, filled by FormInitIndex. They stay Nothing until that call, so
    ''' any use before it throws a NullReferenceException. Being Shared, they point at the controls
    ''' of whichever form instance last ran FormInitIndex.
    ''' </summary>
    Private Shared txtItem() As System.Windows.Forms.TextBox
    Private Shared txtDKamoku() As System.Windows.Forms.TextBox
    Private Shared txtCKamoku() As System.Windows.Forms.TextBox
    Private Shared txtSKamoku() As System.Windows.Forms.TextBox
    Private Shared cmbKouza() As System.Windows.Forms.ComboBox
    Private Shared lblKamokuID() As System.Windows.Forms.Label

    ''' <summary>
    ''' Shows the stored OriginalSlipFile value once every row has loaded.
    ''' </summary>
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Fills the seven setting rows (indexes 0 to 6) from the stored initial values of the
    ''' installed edition, then shows the original slip file path. Row i reads keys ending in i + 1,
    ''' so row 0 uses suffix 1 and row 6 uses suffix 7. Any exception stops loading where it occurs
    ''' and is shown in a message, and rows already set keep their values.
    ''' </summary>
    Private Sub FormInitDataSet()
        ' Gives the shared counter a known value even when Case Else runs and no loop sets it.
        i = 0

        Try
            ' Both IDs are kept as strings. The account ID goes to the label and the lookup
            ' unchanged, and the Kouza ID is parsed only when it is not empty.
            Dim strKamokuID As String
            Dim strKouzaID As String

            ' Each edition code reads its own key prefix, and the prefix number is not the code
            ' itself. Codes 1 to 3 read Kaikei1 to Kaikei3, 8 to 14 read Kaikei4 to Kaikei10, 16
            ' to 23 read Kaikei11 to Kaikei18, and 24 and 25 read Kaikei19 and Kaikei20. Every
            ' branch has the same loop body.
            Select Case SARASoftName
                Case 1 '會計12用
                    For i = 0 To 6
                        ' Keys are prefix, field name and row number from 1 to 7. For example,
                        ' with code 1 and i = 2 the keys are Kaikei1KamokuID3, Kaikei1KouzaID3 and
                        ' Kaikei1Item3.
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei1KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei1KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei1Item" + CStr(i + 1)).ToString()
                        ' The raw account ID is shown on the label before the lookup, so it stays
                        ' visible even if no master row matches it.
                        lblKamokuID(i).Text = strKamokuID
                        ' GetMasterKamoku has already shown its own message when it returns True.
                        ' Exit Sub then leaves the later rows unfilled and also skips the file
                        ' name assignment after the Select.
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        ' An empty stored Kouza ID selects the first combo item instead of
                        ' matching a value.
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            ' A non-numeric stored value makes Integer.Parse throw
                            ' FormatException, which the outer Catch shows. The selection then
                            ' matches the parsed number against the combo's item values.
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 2 reads the Kaikei2 keys. The body is otherwise identical to the branch
                ' above.
                Case 2 '會計18用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei2KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei2KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei2Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 3 reads the Kaikei3 keys.
                Case 3 '會計29用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei3KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei3KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei3Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Codes 4 to 7 have no branch and fall to Case Else. From here on, the prefix
                ' number is lower than the code: code 8 reads Kaikei4.
                Case 8 '會計36用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei4KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei4KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei4Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 9 reads Kaikei5, continuing the offset of four.
                Case 9 '會計40用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei5KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei5KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei5Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 10 reads Kaikei6.
                Case 10 '會計43用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei6KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei6KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei6Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 11 reads Kaikei7.
                Case 11 '會計50用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei7KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei7KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei7Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 12 reads Kaikei8.
                Case 12 '會計53用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei8KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei8KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei8Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 13 reads Kaikei9.
                Case 13 '會計56用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei9KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei9KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei9Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 14 reads Kaikei10.
                Case 14 '會計59用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei10KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei10KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei10Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 15 has no branch and falls to Case Else. From code 16 the offset becomes
                ' five, so 16 reads Kaikei11.
                Case 16 '會計62用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei11KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei11KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei11Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 17 reads Kaikei12.
                Case 17 '會計64用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei12KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei12KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei12Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 18 reads Kaikei13.
                Case 18 '會計67用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei13KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei13KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei13Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 19 reads Kaikei14.
                Case 19 '會計70用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei14KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei14KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei14Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 20 reads Kaikei15.
                Case 20 '會計73用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei15KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei15KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei15Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 21 reads Kaikei16.
                Case 21 '會計76用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei16KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei16KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei16Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 22 reads Kaikei17.
                Case 22 '會計79用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei17KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei17KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei17Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 23 reads Kaikei18.
                Case 23 '會計81用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei18KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei18KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei18Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Codes 24 and 25 keep the same key layout, reading Kaikei19 and Kaikei20.
                Case 24 '酒11用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei19KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei19KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei19Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Code 25 reads the Kaikei20 keys.
                Case 25 '酒12用
                    For i = 0 To 6
                        strKamokuID = InitialValues.IniKeiri_InitialValues("Kaikei20KamokuID" + CStr(i + 1)).ToString()
                        strKouzaID = InitialValues.IniKeiri_InitialValues("Kaikei20KouzaID" + CStr(i + 1)).ToString()

                        txtItem(i).Text = InitialValues.IniKeiri_InitialValues("Kaikei20Item" + CStr(i + 1)).ToString()
                        lblKamokuID(i).Text = strKamokuID
                        If Me.GetMasterKamoku(i, strKamokuID) Then Exit Sub '科目IDより会計データAccdbから科目情報を取得
                        If strKouzaID = "" Then
                            cmbKouza(i).SelectedIndex = 0
                        Else
                            cmbKouza(i).SelectedValue = Integer.Parse(strKouzaID)
                        End If
                    Next i
                ' Any other code fills no row, and the controls keep whatever they held. Control
                ' still reaches the file name line below.
                Case Else
            End Select

            ' Runs only when every looped row loaded without GetMasterKamoku reporting an error.
            txtFileName.Text = InitialValues.IniKeiri_InitialValues("OriginalSlipFile").ToString

        Catch ex As Exception
            ' Exceptions raised here, such as a failed parse or a null array, stop the load at the
            ' failing row. Earlier rows keep their values.
            MessageBox.Show(ex.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up one account ID and writes its three names into row intI. It returns True only when
    ''' the query raised an exception, and False both on success and when no row matched. When
    ''' nothing matches, the row's three name boxes keep their previous text.
    ''' </summary>
    Private Function GetMasterKamoku(ByVal intI As Integer, ByVal strKamokuID As String) As Boolean
        Dim oadData As OleDbDataAdapter = Nothing
        Dim ds As DataSet
        Dim blnError As Boolean = False

        ' The DataSet is local to each call, so every row starts from an empty table and earlier
        ' lookups cannot leak into it.
        ds = New DataSet

        Try
            '科目名称データを取得して表示
            oadData = New OleDbDataAdapter("SELECT * FROM MasterKoumoku WHERE ID=?", KOleDbconnection)
            ' OleDb binds parameters by position to the ? placeholder, so the name @ID is only a
            ' label. The ID is passed as a string, leaving any conversion to the provider.
            oadData.SelectCommand.Parameters.AddWithValue("@ID", strKamokuID)
            ' Fill opens the connection when it is closed and returns it to its earlier state. The
            ' Finally block below also closes it explicitly.
            oadData.Fill(ds, "MasterKoumoku")

            ' With Option Strict Off, the row count is used as a Boolean, so any count of 1 or
            ' more is True and only 0 skips the copy. When several rows share the ID, only the
            ' first one is used.
            If ds.Tables("MasterKoumoku").DefaultView.Count Then
                ' The three name columns are copied by name from the first matching row, so
                ' renaming a column in MasterKoumoku breaks these lines.
                txtDKamoku(intI).Text = ds.Tables("MasterKoumoku").DefaultView.Item(0).Item("DkamokuName").ToString
                txtCKamoku(intI).Text = ds.Tables("MasterKoumoku").DefaultView.Item(0).Item("CkamokuName").ToString
                txtSKamoku(intI).Text = ds.Tables("MasterKoumoku").DefaultView.Item(0).Item("SkamokuName").ToString
            End If
        Catch oExcept As Exception
            MessageBox.Show(oExcept.Message, "DataSet", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The flag tells FormInitDataSet to stop without showing a second message.
            blnError = True
        Finally
            '終了処理
            If Not KOleDbconnection Is Nothing Then KOleDbconnection.Close()
            ' The adapter and DataSet belong to this call only and are disposed each time. The
            ' shared connection was closed just before, so the next row's Fill reopens it.
            oadData.Dispose()
            ds.Dispose()
        End Try

        ' True means failure here, so the caller's If … Then Exit Sub reads as stop-on-error.
        Return blnError

    End Function


    ''' <summary>
    ''' Points the row arrays at the seven rows of controls, row 1 at index 0.
    ''' </summary>
    Private Sub FormInitIndex()
        ' Array order follows the control number minus one, so txtItem1 is index 0. This matches
        ' FormInitDataSet, which reads suffix i + 1 for index i.
        txtItem = New System.Windows.Forms.TextBox() {txtItem1, txtItem2, txtItem3, txtItem4, txtItem5, txtItem6, txtItem7}
        txtDKamoku = New System.Windows.Forms.TextBox() {txtDKamoku1, txtDKamoku2, txtDKamoku3, txtDKamoku4, txtDKamoku5, txtDKamoku6, txtDKamoku7}
        txtCKamoku = New System.Windows.Forms.TextBox() {txtCKamoku1, txtCKamoku2, txtCKamoku3, txtCKamoku4, txtCKamoku5, txtCKamoku6, txtCKamoku7}
        txtSKamoku = New System.Windows.Forms.TextBox() {txtSKamoku1, txtSKamoku2, txtSKamoku3, txtSKamoku4, txtSKamoku5, txtSKamoku6, txtSKamoku7}
        cmbKouza = New System.Windows.Forms.ComboBox() {cmbKouza1, cmbKouza2, cmbKouza3, cmbKouza4, cmbKouza5, cmbKouza6, cmbKouza7}
        ' Each array must list exactly seven controls. FormInitDataSet loops 0 to 6, and a shorter
        ' array would throw IndexOutOfRangeException.
        lblKamokuID = New System.Windows.Forms.Label() {lblKamokuID1, lblKamokuID2, lblKamokuID3, lblKamokuID4, lblKamokuID5, lblKamokuID6, lblKamokuID7}
    End Sub

End Class
