Option Explicit On

Imports System.Text
Imports System.IO
'↓Unlha32.dllを使う時は必要
Imports System.Runtime.InteropServices

''' <summary>
''' The form acts either on the one household whose number is shown in lblHouseNo or on whole
''' tables. Both btnNext and Button2 call DelSaradata, which checks the six radio buttons in a fixed
''' order and, after a Yes to each question, calls the matching routine. The household routines
''' build SQL text and send it through CommandDataSet one table at a time. The table-wide deletes
''' and the reset first archive the data with unlha32 through MDB_BackUp1 or MDB_BackUp2, and they
''' go on only when that backup returns False.
''' </summary>
Public Class frmShori

    '↓Unlha32.DLL
    '   Unlha32.DLLの３つの関数のうちの使える関数 Unlha!!
    Public Declare Function Unlha Lib "unlha32" Alias "Unlha" (ByVal hWindows As Long, <MarshalAs(UnmanagedType.LPStr)> ByVal CmdLine As String, <MarshalAs(UnmanagedType.LPStr)> ByVal Console As String, ByVal Size As Long) As Long
    ''' <summary>
    ''' This is the byte length in code page 932 (Shift_JIS): "あa" gives 3, two bytes for the kana
    ''' and one for the ASCII letter.
    ''' </summary>
    Private Shared Function LenB(ByVal str As String) As Integer
        Return Encoding.GetEncoding(932).GetByteCount(str)
    End Function

    ''' <summary>
    ''' This works only as a probe: MDB_BackUp1 and MDB_BackUp2 call it first. An exception from it,
    ''' such as when the DLL cannot be loaded, is reported as a missing DLL. The version it returns
    ''' is only written to the console.
    ''' </summary>
    <DllImport("unlha32", EntryPoint:="UnlhaGetVersion")> _
    Private Shared Function UnlhaGetVersion() As UShort
    End Function
    ''' <summary>
    ''' The backup routines check this right after the version probe. A True result makes them
    ''' throw, and their outer Catch then reports a failed backup instead of starting a second
    ''' archive run.
    ''' </summary>
    <DllImport("unlha32", EntryPoint:="UnlhaGetRunning")> _
    Private Shared Function UnlhaGetRunning() As Boolean
    End Function
    <DllImport("unlha32", EntryPoint:="UnlhaCheckArchive")> _
    Private Shared Function UnlhaCheckArchive(ByVal szFileName As String, ByVal iMode As Integer) As Boolean
    End Function
    ''' <summary>
    ''' This name is also declared above with Long parameters. The calls below pass Integer
    ''' arguments, so overload resolution binds them to this Integer declaration.
    ''' </summary>
    <DllImport("unlha32", EntryPoint:="Unlha")> _
    Private Shared Function Unlha(ByVal hwnd As Integer, ByVal szCmdLine As String, ByVal szOutput As String, ByVal dwSize As Integer) As Integer
    End Function

    ''' <summary>
    ''' Clears all six choices, so Next does nothing but close the form until one is picked.
    ''' </summary>
    Private Sub FormInit()
        ' frmShori_Load calls this on each load, so no choice carries over from an earlier
        ' showing. Each button is cleared by hand because the two sets sit in different
        ' containers. Windows Forms only unchecks radio buttons that share a container, so
        ' checking one here never clears the others.
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False
        RadioButton5.Checked = False
        RadioButton6.Checked = False
    End Sub
    ''' <summary>
    ''' Deletes the household's Believer rows and moves its records in every other table to house 0
    ''' instead of deleting them. Returns True when a step stops the run.
    ''' </summary>
    Private Function Remove_List_HouseNo_Zero() As Boolean

        ' Cursor.Current is set here and put back only at the end of the function. A step that
        ' returns True leaves before that reset.
        Cursor.Current = Cursors.WaitCursor

        ' Each step hands CommandDataSet the edit statement first, then a SELECT over the whole
        ' table, then the table name, then a fourth string. That string is empty for most tables
        ' in this routine.
        Dim strBGSQL As String
        Dim strEDSQL As String

        '檀家
        strBGSQL = "SELECT * FROM Believer"
        ' lblHouseNo.Text goes straight into every statement, so it has to hold a plain house
        ' number before Next is clicked. An empty label leaves "HouseNo=" with nothing after it.
        strEDSQL = "DELETE FROM Believer WHERE HouseNo=" & Me.lblHouseNo.Text & ";"
        ' A True result from CommandDataSet ends the function at once. Steps already run are not
        ' undone, and DelSaradata then leaves the form open.
        If CommandDataSet.DeleteSearchCreate(strEDSQL, strBGSQL, "Believer", "") = True Then
            Return True
        End If

        ' Biboroku, GakkiMeisai, Old, Genzai and FileLink compare HouseNo without quotes. With
        ' lblHouseNo holding 12, this builds UPDATE Biboroku SET HouseNo=0 WHERE (HouseNo=12);.
        strBGSQL = "SELECT * FROM Biboroku"
        strEDSQL = "UPDATE Biboroku SET HouseNo=0 WHERE (HouseNo=" & Me.lblHouseNo.Text & ");"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Biboroku", "") = True Then
            Return True
        End If

        strBGSQL = "SELECT * FROM GakkiMeisai"
        strEDSQL = "UPDATE GakkiMeisai SET HouseNo=0 WHERE (HouseNo=" & Me.lblHouseNo.Text & ");"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "GakkiMeisai", "") = True Then
            Return True
        End If

        '過去帳
        strBGSQL = "SELECT * FROM Old"
        ' These records move to house 0 rather than being deleted, so they stay in the table after
        ' the Believer rows for the household are gone.
        strEDSQL = "UPDATE Old SET HouseNo=0 WHERE (HouseNo=" & Me.lblHouseNo.Text & ");"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Old", "") = True Then
            Return True
        End If

        strBGSQL = "SELECT * FROM ScheduleInputDate"
        ' ScheduleInputDate and Meisai are matched on quoted HouseNo values, so only the exact
        ' same spelling matches: "05" does not match "5". The other tables compare it as a number.
        strEDSQL = "UPDATE ScheduleInputDate SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "ScheduleInputDate", "") = True Then
            Return True
        End If

        '現在帳
        strBGSQL = "SELECT * FROM Genzai"
        ' Genzai and FileLink are the only tables whose fourth argument repeats the table name.
        ' The earlier tables pass an empty string, and the Meisai steps pass other names.
        strEDSQL = "UPDATE Genzai SET HouseNo=0 WHERE (HouseNo=" & Me.lblHouseNo.Text & ");"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Genzai", "Genzai") = True Then
            Return True
        End If

        '帳簿ファイル
        strBGSQL = "SELECT * FROM FileLink"
        ' This is the last numeric-column table. Every step from here on touches Meisai, whose
        ' HouseNo is compared as quoted text.
        strEDSQL = "UPDATE FileLink SET HouseNo=0 WHERE (HouseNo=" & Me.lblHouseNo.Text & ");"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "FileLink", "FileLink") = True Then
            Return True
        End If


        strBGSQL = "SELECT * FROM Meisai"
        ' The same Meisai statement runs once for each fourth argument. It always runs four times
        ' (IE, Keiri, KeiriA, KeiriB), and 17 more times, KeiriC to KeiriS, when AccountingNoCount
        ' is "10", which makes 21 runs in all.
        strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
        ' The statement is identical in each Meisai step. Only the fourth argument changes, and
        ' each run goes to whatever that argument names inside CommandDataSet.
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "IE") = True Then
            Return True
        End If

        strBGSQL = "SELECT * FROM Meisai"
        strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "Keiri") = True Then
            Return True
        End If

        strBGSQL = "SELECT * FROM Meisai"
        strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriA") = True Then
            Return True
        End If

        strBGSQL = "SELECT * FROM Meisai"
        strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriB") = True Then
            Return True
        End If

        ' This is an exact string compare. Only "10" runs the steps for KeiriC onward; any other
        ' setting, including "10 " with a trailing space, stops after KeiriB.
        If InitialValues.IniMDB_InitialValues("AccountingNoCount").ToString = "10" Then

            ' Each block in this branch has the same shape as the four above. The same list of
            ' names, in the same order, also appears in Remove_List_Change_HouseNo and
            ' Remove_List_HouseNo_All_Data.
            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriC") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriD") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriE") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriF") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriG") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriH") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriI") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriJ") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriK") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriL") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriM") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriN") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriO") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriP") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriQ") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriR") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriS") = True Then
                Return True
            End If

        End If

        ' This is reached only when every step returned False, whether or not the KeiriC to KeiriS
        ' branch ran.
        Cursor.Current = Cursors.Default

        ' False tells DelSaradata to go on to the remaining checks and then close the form.
        Return False

    End Function
    ''' <summary>
    ''' Works on the same tables as Remove_List_HouseNo_Zero, but moves the records to a house
    ''' number the user types in.
    ''' </summary>
    Private Function Remove_List_Change_HouseNo() As Boolean
        Dim strBGSQL As String
        Dim strEDSQL As String

        ' This holds the raw InputBox answer as a string. It is turned into a number with CLng
        ' inside each statement, not once up front.
        Dim ChangeHouseNo As String

        ' InputBox returns an empty string both on Cancel and when OK is pressed with nothing
        ' typed, so the next test treats the two the same.
        ChangeHouseNo = InputBox("家番号を別の家に付け替えます。よろしいですか？", "家番号の確認")
        If ChangeHouseNo = "" Then
            ' Leaving here returns the default False before any table is touched, so DelSaradata
            ' moves on to the later checks and closes the form with nothing changed.
            Exit Function
        ElseIf IsNumeric(ChangeHouseNo) = False Then
            ' Answers such as "A5" fail IsNumeric. After the message, the function ends with the
            ' default False, also before any row is touched.
            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "入力形式チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If

        ' The wait cursor starts only after the answer has passed both checks, so the prompt and
        ' the error message are shown with the normal cursor.
        Cursor.Current = Cursors.WaitCursor

        '檀家
        strBGSQL = "SELECT * FROM Believer"
        ' The household's own Believer rows are deleted outright. Only the tables after this step
        ' receive the new house number.
        strEDSQL = "DELETE FROM Believer WHERE HouseNo=" & Me.lblHouseNo.Text & ";"
        If CommandDataSet.DeleteSearchCreate(strEDSQL, strBGSQL, "Believer", "") = True Then
            Return True
        Else
            ' The answer was asked for and checked before the Believer rows were deleted, so an
            ' empty or non-numeric one never reaches this point.
            If ChangeHouseNo = "" Then
                Exit Function
            Else
                If IsNumeric(ChangeHouseNo) = False Then
                    MessageBox.Show(ERRORMSG.InitErrorMsg(3), "入力形式チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    strBGSQL = "SELECT * FROM Biboroku"
                    ' IsNumeric accepts decimals and CLng rounds them, so an answer of "3.6" moves
                    ' the records to house 4.
                    strEDSQL = "UPDATE Biboroku SET HouseNo=" & CLng(ChangeHouseNo) & " WHERE (HouseNo=" & Me.lblHouseNo.Text & ");"
                    If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Biboroku", "") = True Then
                        Return True
                    End If

                    strBGSQL = "SELECT * FROM GakkiMeisai"
                    ' CLng is applied again for each statement. Every table therefore gets the
                    ' same rounded value, because ChangeHouseNo itself never changes.
                    strEDSQL = "UPDATE GakkiMeisai SET HouseNo=" & CLng(ChangeHouseNo) & " WHERE (HouseNo=" & Me.lblHouseNo.Text & ");"
                    If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "GakkiMeisai", "") = True Then
                        Return True
                    End If

                    '過去帳
                    strBGSQL = "SELECT * FROM Old"
                    strEDSQL = "UPDATE Old SET HouseNo=" & CLng(ChangeHouseNo) & " WHERE (HouseNo=" & Me.lblHouseNo.Text & ");"
                    If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Old", "") = True Then
                        Return True
                    End If

                    strBGSQL = "SELECT * FROM ScheduleInputDate"
                    ' Here the new number is quoted after CLng, so "3.6" becomes '4' and "007"
                    ' becomes '7'. The old number is matched using lblHouseNo exactly as it is
                    ' shown.
                    strEDSQL = "UPDATE ScheduleInputDate SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                    If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "ScheduleInputDate", "") = True Then
                        Return True
                    End If


                    '現在帳
                    strBGSQL = "SELECT * FROM Genzai"
                    strEDSQL = "UPDATE Genzai SET HouseNo=" & CLng(ChangeHouseNo) & " WHERE (HouseNo=" & Me.lblHouseNo.Text & ");"
                    ' The target number is not checked against existing households. Records moved
                    ' to a number that is already in use join that household's rows in Genzai.
                    If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Genzai", "Genzai") = True Then
                        Return True
                    End If

                    '帳簿ファイル
                    strBGSQL = "SELECT * FROM FileLink"
                    strEDSQL = "UPDATE FileLink SET HouseNo=" & CLng(ChangeHouseNo) & " WHERE (HouseNo=" & Me.lblHouseNo.Text & ");"
                    If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "FileLink", "FileLink") = True Then
                        Return True
                    End If


                    strBGSQL = "SELECT * FROM Meisai"
                    ' As in Remove_List_HouseNo_Zero, this one statement runs once for each name
                    ' passed as the fourth argument, four times always and 21 times when
                    ' AccountingNoCount is "10".
                    strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                    If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "IE") = True Then
                        Return True
                    End If

                    strBGSQL = "SELECT * FROM Meisai"
                    strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                    If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "Keiri") = True Then
                        Return True
                    End If

                    strBGSQL = "SELECT * FROM Meisai"
                    strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                    If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriA") = True Then
                        Return True
                    End If

                    strBGSQL = "SELECT * FROM Meisai"
                    strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                    If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriB") = True Then
                        Return True
                    End If

                    ' This is the same exact test against "10" as in the other two household
                    ' routines, so all three cover the same set of Meisai targets.
                    If InitialValues.IniMDB_InitialValues("AccountingNoCount").ToString = "10" Then

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriC") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriD") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriE") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriF") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriG") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriH") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriI") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriJ") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriK") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriL") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriM") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriN") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriO") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriP") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriQ") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriR") = True Then
                            Return True
                        End If

                        strBGSQL = "SELECT * FROM Meisai"
                        strEDSQL = "UPDATE Meisai SET HouseNo='" & CLng(ChangeHouseNo) & "' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
                        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriS") = True Then
                            Return True
                        End If

                    End If

                    ' The function ends without its own Return, so it yields the default False and
                    ' DelSaradata goes on to close the form.
                    Cursor.Current = Cursors.Default

                End If
            End If
        End If

    End Function
    ''' <summary>
    ''' Deletes the household's rows in Believer, Old, Genzai, Biboroku, GakkiMeisai and FileLink.
    ''' ScheduleInputDate and Meisai are only reset to house 0, so those records outlive the
    ''' household.
    ''' </summary>
    Private Function Remove_List_HouseNo_All_Data() As Boolean

        ' As in the other routines, only the path that reaches the end restores the default
        ' cursor.
        Cursor.Current = Cursors.WaitCursor

        Dim strBGSQL As String
        Dim strEDSQL As String

        '檀家
        strBGSQL = "SELECT * FROM Believer"
        ' This step removes the household itself. It is the only step in this routine that goes
        ' through DeleteSearchCreate.
        strEDSQL = "DELETE FROM Believer WHERE HouseNo=" & Me.lblHouseNo.Text & ";"
        If CommandDataSet.DeleteSearchCreate(strEDSQL, strBGSQL, "Believer", "") = True Then
            Return True
        End If

        '過去帳
        strBGSQL = "SELECT * FROM Old"
        ' From here the DELETE statements go through UpdateSearchCreate, the same call the
        ' renumbering steps use, with the same fourth argument each table gets elsewhere.
        strEDSQL = "DELETE FROM Old WHERE HouseNo=" & Me.lblHouseNo.Text & ";"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Old", "") = True Then
            Return True
        End If

        '現在帳
        strBGSQL = "SELECT * FROM Genzai"
        strEDSQL = "DELETE FROM Genzai WHERE HouseNo=" & Me.lblHouseNo.Text & ";"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Genzai", "Genzai") = True Then
            Return True
        End If

        strBGSQL = "SELECT * FROM Biboroku"
        strEDSQL = "DELETE FROM Biboroku WHERE HouseNo=" & Me.lblHouseNo.Text & ";"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Biboroku", "") = True Then
            Return True
        End If

        strBGSQL = "SELECT * FROM GakkiMeisai"
        strEDSQL = "DELETE FROM GakkiMeisai WHERE HouseNo=" & Me.lblHouseNo.Text & ";"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "GakkiMeisai", "") = True Then
            Return True
        End If


        strBGSQL = "SELECT * FROM ScheduleInputDate"
        ' ScheduleInputDate is renumbered to '0' here, not deleted, just as in
        ' Remove_List_HouseNo_Zero.
        strEDSQL = "UPDATE ScheduleInputDate SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "ScheduleInputDate", "") = True Then
            Return True
        End If


        '帳簿ファイル
        strBGSQL = "SELECT * FROM FileLink"
        ' FileLink rows for the household are deleted, with FileLink passed again as the fourth
        ' argument, as in the renumbering routines.
        strEDSQL = "DELETE FROM FileLink WHERE HouseNo=" & Me.lblHouseNo.Text & ";"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "FileLink", "FileLink") = True Then
            Return True
        End If

        '明細を全部0にしておく
        strBGSQL = "SELECT * FROM Meisai"
        ' The Meisai rows move to house '0' for every fourth-argument name instead of being
        ' deleted, so this routine keeps the same IE, Keiri and KeiriA to KeiriS sequence as the
        ' other two.
        strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "IE") = True Then
            Return True
        End If

        strBGSQL = "SELECT * FROM Meisai"
        strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "Keiri") = True Then
            Return True
        End If

        strBGSQL = "SELECT * FROM Meisai"
        strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriA") = True Then
            Return True
        End If

        strBGSQL = "SELECT * FROM Meisai"
        strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriB") = True Then
            Return True
        End If

        ' The accounting count gates KeiriC to KeiriS here too. A setting other than "10" leaves
        ' the Meisai rows for those names under the old number.
        If InitialValues.IniMDB_InitialValues("AccountingNoCount").ToString = "10" Then

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriC") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriD") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriE") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriF") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriG") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriH") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriI") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriJ") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriK") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriL") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriM") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriN") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriO") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriP") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriQ") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriR") = True Then
                Return True
            End If

            strBGSQL = "SELECT * FROM Meisai"
            strEDSQL = "UPDATE Meisai SET HouseNo='0' WHERE (HouseNo='" & Me.lblHouseNo.Text & "');"
            If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Meisai", "KeiriS") = True Then
                Return True
            End If

        End If

        Cursor.Current = Cursors.Default

        ' False means every step ran to the end, and DelSaradata then tries the later radio
        ' buttons and closes the form.
        Return False

    End Function
    ''' <summary>
    ''' Backs up the data file, then empties Believer and Genzai completely. True means a delete
    ''' step stopped the run.
    ''' </summary>
    Private Function Delete_All_Data() As Boolean
        ' The cursor is set before the backup. If MDB_BackUp1 fails, its own code restores
        ' Me.Cursor, while Cursor.Current is left as set here.
        Cursor.Current = Cursors.WaitCursor

        ' The archive name is built as DelBackupFilePath followed directly by "SaraData...", so
        ' this folder must exist, and its path must end with a separator, before MDB_BackUp1 runs.
        ' MkDir creates it the first time.
        If System.IO.Directory.Exists(DelBackupFilePath) = False Then
            MkDir(DelBackupFilePath)
        End If

        ' A failed backup leaves through Exit Function with the default False, so nothing is
        ' deleted and DelSaradata goes on to close the form.
        If MDB_BackUp1() = True Then
            'True=失敗
            Exit Function
        End If

        Dim strBGSQL As String
        Dim strEDSQL As String
        strBGSQL = "SELECT * FROM Believer"
        ' With no WHERE clause, this removes every Believer row, not one household.
        strEDSQL = "DELETE FROM Believer;"
        If CommandDataSet.DeleteSearchCreate(strEDSQL, strBGSQL, "Believer", "") = True Then
            Return True
        End If

        '現在帳
        strBGSQL = "SELECT * FROM Genzai"
        ' Genzai is emptied through UpdateSearchCreate with "Genzai" as the fourth argument, as in
        ' the household routines. Other tables such as Old, Meisai and FileLink are left as they
        ' are.
        strEDSQL = "DELETE FROM Genzai;"
        If CommandDataSet.UpdateSearchCreate(strEDSQL, strBGSQL, "Genzai", "Genzai") = True Then
            Return True
        End If

        ' This is reached only when the backup and both delete steps succeeded.
        Cursor.Current = Cursors.Default
        Return False

    End Function

    ''' <summary>
    ''' Backs up the data file, then empties Old completely. True means the delete step stopped the
    ''' run.
    ''' </summary>
    Private Function Delete_All_Pastbook() As Boolean
        ' This follows the same pattern as Delete_All_Data: set the cursor, make sure the backup
        ' folder exists, archive, then delete.
        Cursor.Current = Cursors.WaitCursor

        ' The folder check comes before MDB_BackUp1 for the same reason as in Delete_All_Data: the
        ' archive is written straight into DelBackupFilePath.
        If System.IO.Directory.Exists(DelBackupFilePath) = False Then
            MkDir(DelBackupFilePath)
        End If

        ' A True here means the backup failed. The function ends with the default False before Old
        ' is touched, so DelSaradata goes on to close the form.
        If MDB_BackUp1() = True Then
            'True=失敗
            Exit Function
        End If

        Dim strBGSQL As String
        Dim strEDSQL As String
        strBGSQL = "SELECT * FROM Old"
        ' Every Old row goes, for all households. This step uses DeleteSearchCreate with an empty
        ' fourth argument, as the Believer steps do.
        strEDSQL = "DELETE FROM Old;"
        If CommandDataSet.DeleteSearchCreate(strEDSQL, strBGSQL, "Old", "") = True Then
            Return True
        End If

        ' This is reached only after the backup and the delete both succeeded. The False result
        ' lets RadioButton6 run next if it is also checked.
        Cursor.Current = Cursors.Default
        Return False

    End Function

    Private Sub frmShori_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The special menu starts hidden every time the form opens.
        Me.GroupBox1.Visible = False
        ' Label1 and GroupBox1 always swap visibility as a pair: here, in PictureBox2_Click and in
        ' Button1_Click.
        Me.Label1.Visible = True
        ' Clearing the choices after hiding the group means RadioButton4 to RadioButton6 start
        ' unchecked even though they can no longer be seen.
        FormInit()


    End Sub

    ''' <summary>
    ''' Button2 calls the same DelSaradata, so both buttons act on every checked choice, not only
    ''' the ones in their own area.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        DelSaradata()
    End Sub
    ''' <summary>
    ''' RadioButton1-3 sit on the form and RadioButton4-6 inside GroupBox1, so one of each set can
    ''' be checked at the same time, and every checked branch then runs, top to bottom. A branch
    ''' whose work returns False, or whose question is answered No, falls through to the next check
    ''' and finally to Me.Close.
    ''' </summary>
    Private Sub DelSaradata()
        ' The household options read lblHouseNo, which is filled outside this form. The question
        ' shows that value so the user can confirm which house will be changed.
        If Me.RadioButton1.Checked = True Then
            Dim nValue As Integer
            ' MessageBox.Show returns a DialogResult, which is kept here as an Integer and
            ' compared with Yes. Any other answer skips this choice and moves on. The caption
            ' takes its wording from the CultType value in IniBeliever_InitialValues.
            nValue = MessageBox.Show("家番号： " & Me.lblHouseNo.Text & " を削除します。よろしいですか？", _
                                     InitialValues.IniBeliever_InitialValues("CultType").ToString & "を削除する（過去帳・現在帳(家族帳)などは残す→家番号は0にする）", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If nValue = Windows.Forms.DialogResult.Yes Then
                ' True means a step stopped the run, so the form stays open and no later choice is
                ' tried. False lets control fall through to the next check.
                If Remove_List_HouseNo_Zero() = True Then
                    Exit Sub
                End If
            End If
        End If

        ' After this Yes, Remove_List_Change_HouseNo asks again for the target number. Cancelling
        ' there returns False, and the form closes.
        If Me.RadioButton2.Checked = True Then
            Dim nValue As Integer
            nValue = MessageBox.Show("家番号： " & Me.lblHouseNo.Text & " を削除します。よろしいですか？", _
                                     InitialValues.IniBeliever_InitialValues("CultType").ToString & "を削除する（家番号を別の家に付け替える）", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If nValue = Windows.Forms.DialogResult.Yes Then
                If Remove_List_Change_HouseNo() = True Then
                    Exit Sub
                End If
            End If
        End If

        ' This is the only household option that deletes Old, Genzai and the other detail tables
        ' instead of renumbering them.
        If Me.RadioButton3.Checked = True Then
            Dim nValue As Integer
            nValue = MessageBox.Show("家番号： " & Me.lblHouseNo.Text & " を削除します。よろしいですか？", _
                                     InitialValues.IniBeliever_InitialValues("CultType").ToString & "情報・その家の過去帳・現在帳を全て削除する", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If nValue = Windows.Forms.DialogResult.Yes Then
                If Remove_List_HouseNo_All_Data() = True Then
                    Exit Sub
                End If
            End If
        End If

        ' Delete_All_Data backs up before deleting. If the backup fails it returns False, and the
        ' form still closes after the later checks.
        If Me.RadioButton4.Checked = True Then
            Dim nValue As Integer
            nValue = MessageBox.Show(InitialValues.IniBeliever_InitialValues("CultType").ToString & "情報・現在帳を全て削除します。よろしいですか？" & vbCr & _
                                     "" & vbCr & _
                                     "※削除後は元に戻せません。もし、誤って行ってしまった場合は寺院コムへお電話下さい。", InitialValues.IniBeliever_InitialValues("CultType").ToString & "情報・現在帳を全て削除", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If nValue = Windows.Forms.DialogResult.Yes Then
                If Delete_All_Data() = True Then
                    Exit Sub
                End If
            End If
        End If

        ' Delete_All_Pastbook also backs up first. A Yes here with RadioButton4 also checked runs
        ' both table-wide deletes, each with its own backup archive.
        If Me.RadioButton5.Checked = True Then
            Dim nValue As Integer

            nValue = MessageBox.Show("過去帳を全て削除します。よろしいですか？" & vbCr & _
                                     "" & vbCr & _
                                     "※削除後は元に戻せません。もし、誤って行ってしまった場合は寺院コムへお電話下さい。", "過去帳を全て削除", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If nValue = Windows.Forms.DialogResult.Yes Then
                If Delete_All_Pastbook() = True Then
                    Exit Sub
                End If
            End If
        End If

        ' The reset is refused unless the data path is local, because it deletes files in the
        ' fixed folder C:\CALTARIO rather than the file named by SaraFileName.
        If Me.RadioButton6.Checked = True Then

            Dim SaraFileNameKindOf As String

            ' Only a data path starting with drive C, in either case, counts as the local edition.
            ' An empty SaraFileName gives "" and is refused like a network path.
            SaraFileNameKindOf = Strings.Left(InitialValues.IniMDB_InitialValues("SaraFileName").ToString, 1)
            ' StrConv makes the check case-insensitive: "c:\..." gives "C" and passes, while a UNC
            ' path such as "\\server\..." gives "\" and is refused.
            If StrConv(SaraFileNameKindOf, VbStrConv.Uppercase) = "C" Then
            Else
                ' Exit Sub skips Me.Close, so the form stays open and no later action runs.
                MessageBox.Show("ネットワーク版での使用は出来ません。", "出荷時状態に戻す", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If


            Dim nValue As Integer
            nValue = MessageBox.Show("出荷時状態に戻します。よろしいですか？" & vbCr & _
                                     "" & vbCr & _
                                     "※出荷時状態に戻した後は元に戻せません。" & vbCr & _
                                     "※沙羅再起動後は「メインメニュー」→ツールの「ヘルプ」→「データベースの最適化」を必ず実行して下さい。", "出荷時状態に戻す", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If nValue = Windows.Forms.DialogResult.Yes Then
                ' From here on, only the End below, or one of the two Exit Sub paths, leaves this
                ' branch. A No answer falls through to Me.Close.
                Cursor.Current = Cursors.WaitCursor

                ' MDB_BackUp2 writes its archive directly into DelBackupFilePath, so the folder is
                ' created first, as in the table-wide deletes.
                If System.IO.Directory.Exists(DelBackupFilePath) = False Then
                    MkDir(DelBackupFilePath)
                End If
                ' Nothing is deleted unless the backup returns False.
                If MDB_BackUp2() = True Then
                    'True=失敗
                    Exit Sub
                Else
                    'OK
                End If

                'mdbファイルを削除
                Try
                    ' An error while deleting the files is reported and the program keeps running.
                    Kill("C:\CALTARIO\*.mdb")
                Catch ex As Exception
                    ' The cursor is reset before the message so it is not shown as busy while the
                    ' dialog waits.
                    Cursor.Current = Cursors.Default
                    MessageBox.Show("データベースを削除できませんでした。", "出荷時状態に戻す", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' The form stays open after this failure. The backup archive made just before
                    ' is left in DelBackupFilePath.
                    Exit Sub
                End Try

                ' The End that follows stops the program immediately, so the Me.Close below is
                ' never reached on this path.
                Cursor.Current = Cursors.Default

                End
            End If
        End If

        ' This is reached when no choice is checked, when every question is answered No, or when
        ' each chosen routine returned False.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Packs the file named by SaraFileName into an LZH archive under DelBackupFilePath. Returns
    ''' False on success and True on any failure, which callers read as "stop".
    ''' </summary>
    Private Function MDB_BackUp1() As Boolean

        ' The result is set through the function name. Every failure path assigns True before
        ' leaving, and success leaves this False.
        MDB_BackUp1 = False

        ' This receives the Integer result of Unlha. A value of 0 is the only one treated as
        ' success.
        Dim lngRet As Long

        Dim szKindoof As String
        Dim sFullPathDest As String
        Dim sFullPathSrce As String
        Dim sPackedFile As String
        Dim sCmdLine As String
        Dim sConsole As String

        Dim iRet As UShort

        Try
            '2.書庫を作る（バックアップ）
            sPackedFile = DelBackupFilePath & "SaraData" & Now.Year & Now.Month & Now.Day & Now.Hour & Now.Minute & ".lzh"

            ' Refresh repaints the form before the blocking archive call, and Me.Cursor shows the
            ' wait cursor over it until Unlha returns.
            Me.Refresh()
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' This is the full path of the data file. Only this one file is archived, unlike
            ' MDB_BackUp2, which takes every .mdb in C:\CALTARIO.
            szKindoof = InitialValues.IniMDB_InitialValues("SaraFileName").ToString

            '3.
            'Unlha32.DLLのチェック
            Try
                ' A missing unlha32.dll surfaces here as an exception on the first call into it.
                ' The catch turns that into the message and a True (failed) result.
                iRet = UnlhaGetVersion()
                Console.WriteLine("バージョン：{0}", iRet)
            Catch
                ' Any exception from the version probe is reported as a missing DLL. The cursor is
                ' restored and True is returned before any archive is attempted.
                MessageBox.Show("Unlha32.dllが見つかりません。" & vbCr & "[http://homepage3.nifty.com/csdinc/archiver/lib/ulh3251b.exe]より[Unlha32.dll]をダウンロードして下さい。", "DLL存在チェック", MessageBoxButtons.OK, MessageBoxIcon.Question)
                Me.Cursor = System.Windows.Forms.Cursors.Default
                MDB_BackUp1 = True
                Exit Function
            End Try
            ' Throwing here hands a busy DLL to the outer Catch, which reports it and returns
            ' True.
            If UnlhaGetRunning() = True Then
                'ブレーク
                Throw New ApplicationException("DLLが動作中") '例外を終了
            End If
            sFullPathDest = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            sFullPathSrce = szKindoof
            ' Both the archive name and the source path from SaraFileName go through AddQuotesToFN.
            sCmdLine = "a " & AddQuotesToFN(sPackedFile) & " " & AddQuotesToFN(sFullPathSrce) & ""
            ' This call runs synchronously on the UI thread; the Refresh above repaints the form
            ' before it blocks. A return of 0 means success, and anything else is reported as
            ' failure.
            lngRet = Unlha(0, sCmdLine, sConsole, 5000)
            ' The cursor is restored as soon as Unlha returns, before its result is checked, so
            ' both the success and failure paths leave the normal cursor.
            Me.Cursor = System.Windows.Forms.Cursors.Default
            If lngRet = 0 Then
            Else '0以外は失敗
                ' A non-zero result shows this message and returns True, so the calling routine
                ' deletes nothing.
                MessageBox.Show("バックアップを失敗しました。", "バックアップ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                MDB_BackUp1 = True
                Exit Function
            End If
        Catch exp As System.Exception '何かエラーが発生
            ' This catches the busy-DLL exception thrown above and any other error from building
            ' the command or calling Unlha. Each of them ends in True.
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MessageBox.Show("バックアップできませんでした。", "バックアップ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MDB_BackUp1 = True
            Exit Function
        End Try

    End Function
    ''' <summary>
    ''' Packs every .mdb in C:\CALTARIO into an LZH archive under DelBackupFilePath. Returns False
    ''' on success and True on any failure.
    ''' </summary>
    Private Function MDB_BackUp2() As Boolean

        ' The result works as in MDB_BackUp1: False by default, and True on each failure path.
        MDB_BackUp2 = False

        Dim lngRet As Long

        Dim sFullPathDest As String
        Dim sFullPathSrce As String
        Dim sPackedFile As String
        Dim sCmdLine As String
        Dim sConsole As String

        Dim iRet As UShort

        Try
            '2.書庫を作る（バックアップ）

            sPackedFile = DelBackupFilePath & "SaraData" & Now.Year & Now.Month & Now.Day & Now.Hour & Now.Minute & ".lzh"

            ' As in MDB_BackUp1, the form is repainted and given the wait cursor before the
            ' blocking call.
            Me.Refresh()
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            '3.
            'Unlha32.DLLのチェック
            Try
                ' This is the same probe as in MDB_BackUp1. A failure here returns True, and
                ' DelSaradata then leaves without calling Kill.
                iRet = UnlhaGetVersion()
                Console.WriteLine("バージョン：{0}", iRet)
            Catch
                MessageBox.Show("Unlha32.dllが見つかりません。" & vbCr & "[http://homepage3.nifty.com/csdinc/archiver/lib/ulh3251b.exe]より[Unlha32.dll]をダウンロードして下さい。", "DLL存在チェック", MessageBoxButtons.OK, MessageBoxIcon.Question)
                Me.Cursor = System.Windows.Forms.Cursors.Default
                MDB_BackUp2 = True
                Exit Function
            End Try
            ' A busy DLL throws into the outer Catch, which returns True, so the reset stops
            ' before any file is deleted.
            If UnlhaGetRunning() = True Then
                'ブレーク
                Throw New ApplicationException("DLLが動作中") '例外を終了
            End If
            sFullPathDest = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            ' This archives every .mdb in the fixed folder C:\CALTARIO, the same set that Kill
            ' removes afterwards.
            sFullPathSrce = "C:\CALTARIO\*.mdb"
            ' The wildcard source is passed without AddQuotesToFN. It has no space or comma, so
            ' that function would return it unchanged anyway. The leading "a" is the LHA add
            ' command.
            sCmdLine = "a " & AddQuotesToFN(sPackedFile) & " " & sFullPathSrce & ""
            ' The call binds to the Integer Unlha declaration, as in MDB_BackUp1. The caller
            ' deletes the files only when this returns 0.
            lngRet = Unlha(0, sCmdLine, sConsole, 5000)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            If lngRet = 0 Then
            Else '0以外は失敗
                MessageBox.Show("バックアップを失敗しました。", "バックアップ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                MDB_BackUp2 = True
                Exit Function
            End If
        Catch exp As System.Exception '何かエラーが発生
            ' Any exception in the archive step ends here with True, which makes DelSaradata exit
            ' before Kill.
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MessageBox.Show("バックアップできませんでした。", "バックアップ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MDB_BackUp2 = True
            Exit Function
        End Try

    End Function
    ''' <summary>
    ''' InStr returns a position and Or combines the two results bitwise, so any non-zero value
    ''' counts as True. For "my data.lzh" the space is found at 3, so the name is wrapped in double
    ''' quotes. Names with no space or comma come back unchanged.
    ''' </summary>
    Function AddQuotesToFN(ByVal strFileName As String) As String
        If InStr(strFileName, " ") Or InStr(strFileName, ",") Then
            ' Without quotes, a name such as my data.lzh would be read as two separate arguments
            ' on the archiver command line. Wrapping it keeps it as one file name.
            Return """" & strFileName & """"
        Else
            Return strFileName
        End If
    End Function

    ''' <summary>
    ''' Cancel closes the form without looking at the radio buttons, so nothing is changed.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This is the only way to show GroupBox1 and its buttons RadioButton4 to RadioButton6.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        Dim nValue As Integer
        ' Button2 is the default, so Enter on this prompt cancels rather than opening the menu.
        nValue = MessageBox.Show("沙羅所有者専用の特別メニューです。他人は決して利用できません。開きますか？" & vbCr & _
                                 "" & vbCr & _
                                 "※処理履歴が残ります。", "沙羅管理者用特別メニュー", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        ' Only OK swaps the label for the group. Cancel leaves the special menu hidden.
        If nValue = Windows.Forms.DialogResult.OK Then
            Me.Label1.Visible = False
            Me.GroupBox1.Visible = True
        End If


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Hiding the group does not clear RadioButton4-6. A choice left checked there still runs
        ' the next time btnNext is clicked.
        Me.GroupBox1.Visible = False
        Me.Label1.Visible = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' This shares DelSaradata with btnNext, so a choice still checked among RadioButton1-3
        ' also runs from this button.
        DelSaradata()
    End Sub

End Class
