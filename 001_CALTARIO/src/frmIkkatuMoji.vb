' Lets the user write one typed value into one chosen column of a database table, either for every
' row or only for the rows matched by ReferenceText. On load, FormInit clears the shared state,
' and FormInitDataSet uses ChikanFormName to fill lstMoji with caption/column pairs and to pick
' the table name in MdbName. When Register is clicked, ErrorChecks validates the text for the
' selected column and records its kind in FieldPatarn. btnRegist_Click then formats the value for
' that kind, builds an UPDATE statement and hands it to CommandDataSet.UpdateSearchCreate. The
' Enter key moves focus from the text box to the list and then to the Register button.
Imports CALTARIO.Module1

Public Class frmIkkatuMoji

    ''' <summary>
    ''' Column names for the "frmKako" case. Each column array is read by index next to a caption
    ''' array built in FormInitDataSet, so entry k of both arrays must describe the same column.
    ''' Adding or reordering a column means changing both arrays and the loop bound together.
    ''' </summary>
    Private Shared OldText() As String = {"Memo1", "Memo2", "Memo3", "PostFG", "TeraShubetu", "Sex", "Assortment", "Moji1", "Moji2", "Moji3", _
                               "Suu1", "Suu2", "Suu3", "Kubun1", "Kubun2", "Kubun3", "Kubun4", "UndefinedDeathDateFg"}

    ''' <summary>
    ''' Column names for the "frmSearchPrint" case, 49 entries paired with FText indexes 0 to 48.
    ''' For example, index 21, TeraShubetu, pairs with the literal caption 寺種別.
    ''' </summary>
    Private Shared BelieverText() As String = {"PostalCode", "Address1", "Address2", "Telephone", "Fax", "PTelephone", "Assortment", _
                                    "AcreFee", "TeraFee", "Memo1", "Memo2", "Memo3", "Bikou1", "Bikou2", _
                                    "Bikou3", "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "TeraShubetu", "Koumoku7", _
                                    "Koumoku8", "Koumoku9", "Koumoku10", "Koumoku11", "Koumoku12", "Koumoku13", "Koumoku14", "Koumoku15", _
                                    "Kingaku1", "Kingaku2", "ProcessType", "AcreFee2", "AcreFee3", "AcreFee4", "Bikou4", "Bikou5", "BankNo", _
                                    "BankName", "BankNameKana", "BranchNo", "BranchName", "BranchNameKana", "AmountCharge", "Renmei4", "Yagou", "PostFG"}

    ''' <summary>
    ''' Column names for the "frmGenzai" case, 15 entries. The first 11 pair with captions read from
    ''' IniNow_InitialValues, and the last 4 pair with fixed Japanese captions.
    ''' </summary>
    Private Shared GenzaiText() As String = {"Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "Koumoku7", "Koumoku8", "Koumoku9", "Bikou1", "Bikou2", _
                                   "PostalCode", "Address1", "Address2", "Telephone"}
    ''' <summary>
    ''' Fixed captions for the "frmKeiri" case. They pair by index with KeiriText on the next line,
    ''' and both arrays hold 5 entries.
    ''' </summary>
    Private Shared KeiriJPText() As String = {"仕訳日", "収入金額", "支出金額", "備考1", "備考2"}
    Private Shared KeiriText() As String = {"MeisaiDate", "Shuunyuukingaku", "Shishutukingaku", "Memo1", "Memo2"}
    ''' <summary>
    ''' Same columns as OldText in a different order, paired with the "frmKakoCheck" captions. Its
    ''' first entry is Sex because that caption list starts with 性別.
    ''' </summary>
    Private Shared OldCheckText() As String = {"Sex", "Assortment", "Memo1", "Memo2", "PostFG", "Memo3", "TeraShubetu", "Moji1", "Moji2", "Moji3", _
                               "Suu1", "Suu2", "Suu3", "Kubun1", "Kubun2", "Kubun3", "Kubun4", "UndefinedDeathDateFg"}

    ''' <summary>
    ''' These fields are Shared, so their values outlive a closed form and carry over to the next
    ''' instance until FormInit clears them.
    ''' </summary>
    Private Shared MdbName As String
    Private Shared KeyID As String
    ''' <summary>
    ''' Holds "Number", "Boolean", "Date" or "String". ErrorChecks writes it and btnRegist_Click
    ''' reads it to choose how the value is formatted.
    ''' </summary>
    Private Shared FieldPatarn As String

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub FormInit()

        ' Clearing is needed because the Shared fields still hold the previous opening's table and
        ' kind. If a ChikanFormName matched no case, stale values would otherwise steer the
        ' update.
        MdbName = ""
        KeyID = ""
        FieldPatarn = ""

        Me.txtMoji.Text = ""

        Me.lstMoji.Items.Clear()

        Me.txtMoji.Focus()

        FormInitDataSet()

    End Sub

    ''' <summary>
    ''' Fills lstMoji with clsFieldNames items, each pairing a caption with a column name, and sets
    ''' MdbName and KeyID for the caller named in ChikanFormName. If ChikanFormName matches no case,
    ''' the list binds to an empty ArrayList and MdbName stays empty.
    ''' </summary>
    Private Sub FormInitDataSet()

        Try

            Dim Field As New System.Collections.ArrayList()

            Select Case ChikanFormName
                Case "frmKako"

                    ' Captions mix fixed text with configurable captions from
                    ' IniOld_InitialValues. A missing key there raises an exception, which the
                    ' Catch below reports.
                    Dim FText() As String = {"備考1", "備考2", "備考3", "年忌等の案内をしない", "寺種別", "性別",
                                             "種別", InitialValues.IniOld_InitialValues("KakoMoji1").ToString, InitialValues.IniOld_InitialValues("KakoMoji2").ToString, InitialValues.IniOld_InitialValues("KakoMoji3").ToString,
                                             InitialValues.IniOld_InitialValues("KakoSuu1").ToString, InitialValues.IniOld_InitialValues("KakoSuu2").ToString, InitialValues.IniOld_InitialValues("KakoSuu3").ToString,
                                             InitialValues.IniOld_InitialValues("KakoKubun1").ToString, InitialValues.IniOld_InitialValues("KakoKubun2").ToString, InitialValues.IniOld_InitialValues("KakoKubun3").ToString, InitialValues.IniOld_InitialValues("KakoKubun4").ToString, "命日未確定"}

                    ' The bound 17 matches the 18 entries in both arrays. If either array is
                    ' shorter, the resulting index exception goes to the message box and the list
                    ' stays unbound.
                    For k As Long = 0 To 17
                        Field.Add(New clsFieldNames(FText(k).ToString, OldText(k).ToString))
                    Next
                    ' Every row of the OLD table can be updated from here; the WHERE part comes
                    ' only from ReferenceText.
                    MdbName = "OLD"
                    KeyID = "ID"

                Case "frmSearchPrint"

                    Dim FText() As String = {"郵便番号", "住所上段", "住所下段", "電話番号", "FAX", "携帯番号", "種別名", "墓地管理費", "護持会費", "メモ1", "メモ2", "メモ3",
                                             InitialValues.IniBeliever_InitialValues("Bikou1").ToString, InitialValues.IniBeliever_InitialValues("Bikou2").ToString, InitialValues.IniBeliever_InitialValues("Bikou3").ToString,
                                             InitialValues.IniBeliever_InitialValues("Koumoku1").ToString, InitialValues.IniBeliever_InitialValues("Koumoku2").ToString, InitialValues.IniBeliever_InitialValues("Koumoku3").ToString,
                                             InitialValues.IniBeliever_InitialValues("Koumoku4").ToString, InitialValues.IniBeliever_InitialValues("Koumoku5").ToString, InitialValues.IniBeliever_InitialValues("Koumoku6").ToString,
                                             "寺種別",
                                             InitialValues.IniBeliever_InitialValues("Koumoku7").ToString, InitialValues.IniBeliever_InitialValues("Koumoku8").ToString, InitialValues.IniBeliever_InitialValues("Koumoku9").ToString, InitialValues.IniBeliever_InitialValues("Koumoku10").ToString, InitialValues.IniBeliever_InitialValues("Koumoku11").ToString, InitialValues.IniBeliever_InitialValues("Koumoku12").ToString,
                                             InitialValues.IniBeliever_InitialValues("Koumoku13").ToString, InitialValues.IniBeliever_InitialValues("Koumoku14").ToString, InitialValues.IniBeliever_InitialValues("Koumoku15").ToString, InitialValues.IniBeliever_InitialValues("BKingaku1").ToString, InitialValues.IniBeliever_InitialValues("BKingaku2").ToString,
                                             "処理種別",
                                             InitialValues.IniBeliever_InitialValues("BKingaku3").ToString, InitialValues.IniBeliever_InitialValues("BKingaku4").ToString, InitialValues.IniBeliever_InitialValues("BKingaku5").ToString, InitialValues.IniBeliever_InitialValues("Bikou7").ToString, InitialValues.IniBeliever_InitialValues("Bikou8").ToString,
                                             "自動引落銀行番号", "自動引落銀行名", "自動引落銀行名カナ", "自動引落支店番号", "自動引落支店名", "自動引落支店名カナ", "自動引落金額", InitialValues.IniBeliever_InitialValues("Bikou9").ToString, InitialValues.IniBeliever_InitialValues("Bikou10").ToString, "案内不要"}

                    ' The bound 48 covers all 49 captions and all 49 BelieverText entries.
                    For k As Long = 0 To 48
                        Field.Add(New clsFieldNames(FText(k).ToString, BelieverText(k).ToString))
                    Next
                    MdbName = "Believer"
                    KeyID = "HouseNo"

                Case "frmGenzai"

                    Dim FText() As String = {InitialValues.IniNow_InitialValues("GKoumoku1").ToString, InitialValues.IniNow_InitialValues("GKoumoku2").ToString, InitialValues.IniNow_InitialValues("GKoumoku3").ToString,
                                             InitialValues.IniNow_InitialValues("GKoumoku4").ToString, InitialValues.IniNow_InitialValues("GKoumoku5").ToString, InitialValues.IniNow_InitialValues("GKoumoku6").ToString, InitialValues.IniNow_InitialValues("GKoumoku7").ToString, InitialValues.IniNow_InitialValues("GKoumoku8").ToString, InitialValues.IniNow_InitialValues("GKoumoku9").ToString,
                                             InitialValues.IniNow_InitialValues("GBikou1").ToString, InitialValues.IniNow_InitialValues("GBikou2").ToString,
                                             "郵便番号", "住所上段", "住所下段", "電話番号"}

                    For k As Long = 0 To 14
                        Field.Add(New clsFieldNames(FText(k).ToString, GenzaiText(k).ToString))
                    Next
                    MdbName = "Genzai"
                    KeyID = "ID"

                Case "frmKeiri"

                    ' Unlike the other cases, both captions and columns come from fixed arrays, so
                    ' no settings lookup can fail here.
                    For k As Long = 0 To 4
                        Field.Add(New clsFieldNames(KeiriJPText(k).ToString, KeiriText(k).ToString))
                    Next
                    MdbName = "Meisai"
                    KeyID = "ID"

                Case "frmKakoCheck"

                    ' Same table as frmKako, but this caption list follows the OldCheckText order,
                    ' so index k still names the same column in both arrays.
                    Dim FText() As String = {"性別", "種別", "備考", "備考2", "年忌等の案内をしない", "備考3", "寺種別",
                                             InitialValues.IniOld_InitialValues("KakoMoji1").ToString, InitialValues.IniOld_InitialValues("KakoMoji2").ToString, InitialValues.IniOld_InitialValues("KakoMoji3").ToString,
                                             InitialValues.IniOld_InitialValues("KakoSuu1").ToString, InitialValues.IniOld_InitialValues("KakoSuu2").ToString, InitialValues.IniOld_InitialValues("KakoSuu3").ToString,
                                             InitialValues.IniOld_InitialValues("KakoKubun1").ToString, InitialValues.IniOld_InitialValues("KakoKubun2").ToString, InitialValues.IniOld_InitialValues("KakoKubun3").ToString, InitialValues.IniOld_InitialValues("KakoKubun4").ToString, "命日未確定"}

                    For k As Long = 0 To 17
                        Field.Add(New clsFieldNames(FText(k).ToString, OldCheckText(k).ToString))
                    Next
                    MdbName = "OLD"
                    KeyID = "ID"

            End Select

            ' Through the binding, the list shows each FName and returns the matching FID as
            ' SelectedValue. btnRegist_Click compares that value against column names such as
            ' Suu1.
            With Me.lstMoji
                .DisplayMember = "FName"
                .ValueMember = "FID"
                .DataSource = Field
            End With

        Catch ex As Exception
            ' Any failure while building captions ends here, so the form stays open with whatever
            ' list binding existed before.
            MessageBox.Show(ex.Message, "フィールド名設定", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub txtMoji_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMoji.KeyPress
        ' Enter is marked handled so the text box does no further processing of it, and focus
        ' moves on to the column list.
        If e.KeyChar = Chr(13) Then
            e.Handled = True

            Me.lstMoji.Focus()

        End If

    End Sub

    Private Sub lstMoji_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstMoji.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' A second Enter in the list moves to Register, so the user can go from typing to
            ' clicking without the mouse.
            Me.btnRegist.Focus()
        End If

    End Sub

    Private Sub frmIkkatuMoji_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FormInit()

    End Sub

    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click

        Me.Cursor = Cursors.WaitCursor

        ' This is the column name from the bound FID, not the caption shown in the list.
        Dim Field1 As String = Me.lstMoji.SelectedValue
        Dim Value1 As String = ""

        ' ErrorChecks must run first because it sets FieldPatarn, which every later step reads. A
        ' True result means the input was rejected and the message has already been shown.
        If ErrorChecks(Field1) = True Then
            '入力チェック
            'エラーであれば中止
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If FieldPatarn = "Boolean" Then
            ' The text is trimmed and full-width characters are narrowed before comparing. For
            ' example, "０" becomes "0" and gives "False", while "１" or "5" gives "True";
            ' ErrorChecks has already required a numeric value.
            Value1 = IIf(StrConv(Trim(txtMoji.Text), Microsoft.VisualBasic.VbStrConv.Narrow, 0) = "0", "False", "True")

        End If


        ' The whole table is passed with the update, along with the table name twice, so
        ' UpdateSearchCreate can reload it after the change.
        Dim SQL1 As String = "SELECT * FROM " & MdbName & ""
        Dim UpSql As String
        Try
            Select Case FieldPatarn
                Case "Date"

                    ' IsDate has already accepted the text. The value is rewritten in a fixed
                    ' year/month/day and 24-hour form with the invariant culture, so the # literal
                    ' does not depend on the machine's regional settings.
                    Dim DateValue As String = CDate(Trim(Me.txtMoji.Text)).ToString("yyyy\/MM\/dd HH\:mm\:ss", System.Globalization.CultureInfo.InvariantCulture)

                    ' An empty ReferenceText gives an UPDATE with no WHERE clause, which changes
                    ' the chosen column in every row of the table.
                    If ReferenceText = "" Then

                        UpSql = "UPDATE " & MdbName & " " _
                                & "SET " & MdbName & "." & Field1 & "=#" & DateValue & "#;"
                    Else

                        UpSql = "UPDATE " & MdbName & " " _
                                & "SET " & MdbName & "." & Field1 & "=#" & DateValue & "# " _
                                & "WHERE " & ReferenceText & ";"
                    End If

                Case "Number"

                    ' StrConv mode 8 narrows full-width characters before CDec. For example,
                    ' "１２.５" becomes "12.5" and then the unquoted SQL literal 12.5, and the
                    ' invariant culture keeps the decimal point as a period.
                    Dim NumberValue As String = CDec(StrConv(Trim(Me.txtMoji.Text), 8)).ToString(System.Globalization.CultureInfo.InvariantCulture)

                    If ReferenceText = "" Then

                        UpSql = "UPDATE " & MdbName & " " _
                                & "SET " & MdbName & "." & Field1 & "=" & NumberValue & ";"

                    Else

                        UpSql = "UPDATE " & MdbName & " " _
                                & "SET " & MdbName & "." & Field1 & "=" & NumberValue & " " _
                                & "WHERE " & ReferenceText & ";"
                    End If


                Case "Boolean"
                    If ReferenceText = "" Then

                        ' Value1 is the bare word True or False, inserted without quotes.
                        UpSql = "UPDATE " & MdbName & " " _
                                & "SET " & MdbName & "." & Field1 & "=" & Trim(Value1) & ";"

                    Else

                        UpSql = "UPDATE " & MdbName & " " _
                                & "SET " & MdbName & "." & Field1 & "=" & Trim(Value1) & " " _
                                & "WHERE " & ReferenceText & ";"
                    End If

                Case "String"

                    If ReferenceText = "" Then

                        UpSql = "UPDATE " & MdbName & " " _
                                & "SET " & MdbName & "." & Field1 & "='" & Replace(Trim(Me.txtMoji.Text), "'", "''") & "';"

                    Else

                        UpSql = "UPDATE " & MdbName & " " _
                                & "SET " & MdbName & "." & Field1 & "='" & Replace(Trim(Me.txtMoji.Text), "'", "''") & "' " _
                                & "WHERE " & ReferenceText & ";"
                    End If

            End Select

        Catch ex As Exception
            ' A failed conversion shows its message and leaves the dialog open.
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' A True result keeps the dialog open for another try; any other result falls through to
        ' closing it.
        If CommandDataSet.UpdateSearchCreate(UpSql, SQL1, MdbName, MdbName) = True Then
            Me.Cursor = Cursors.Default
            Exit Sub
        Else

        End If

        Me.Cursor = Cursors.Default
        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns True when the input is rejected, after showing a message and putting focus back in
    ''' the text box. When the input passes, it sets FieldPatarn for the column. Columns not listed
    ''' as numeric or flag become "String" without any check.
    ''' </summary>
    Private Function ErrorChecks(ByVal Field1 As String) As Boolean

        '入力チェック

        ErrorChecks = False

        Select Case MdbName

            Case "OLD"
                Select Case Field1
                    ' Counter columns must be numeric and are written as unquoted numbers.
                    Case "Suu1", "Suu2", "Suu3"
                        If IsNumeric(Me.txtMoji.Text) = False Then
                            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.txtMoji.Focus()
                            ErrorChecks = True
                            Exit Function
                        Else
                            FieldPatarn = "Number"
                        End If


                    ' Flag columns still need a numeric entry. btnRegist_Click then maps "0" to
                    ' False and any other number to True.
                    Case "PostFG", "Kubun1", "Kubun2", "Kubun3", "Kubun4", "UndefinedDeathDateFg"
                        If IsNumeric(Me.txtMoji.Text) = False Then
                            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.txtMoji.Focus()
                            ErrorChecks = True
                            Exit Function
                        Else
                            FieldPatarn = "Boolean"
                        End If


                    ' Every other OLD column, such as Memo1 or Moji2, is written as quoted text
                    ' exactly as typed, after trimming.
                    Case Else
                        FieldPatarn = "String"
                End Select

            Case "Believer"
                Select Case Field1
                    ' Fee, amount and ProcessType columns are numeric; the Koumoku columns and
                    ' PostFG on the next case are flags.
                    Case "AcreFee", "TeraFee", "Kingaku1", "Kingaku2", "ProcessType", "AcreFee2", "AcreFee3", "AcreFee4"
                        If IsNumeric(Me.txtMoji.Text) = False Then
                            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.txtMoji.Focus()
                            ErrorChecks = True
                            Exit Function
                        Else
                            FieldPatarn = "Number"
                        End If


                    Case "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "Koumoku7", "Koumoku8", "Koumoku9", "Koumoku10", "Koumoku11", "Koumoku12", "Koumoku13", "Koumoku14", "Koumoku15", "PostFG"
                        If IsNumeric(Me.txtMoji.Text) = False Then
                            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.txtMoji.Focus()
                            ErrorChecks = True
                            Exit Function
                        Else
                            FieldPatarn = "Boolean"
                        End If


                    Case Else
                        FieldPatarn = "String"
                End Select

            Case "Genzai"
                Select Case Field1
                    ' In Genzai, all nine Koumoku columns are flags; Bikou and address columns
                    ' fall to String.
                    Case "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "Koumoku7", "Koumoku8", "Koumoku9"
                        If IsNumeric(Me.txtMoji.Text) = False Then
                            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.txtMoji.Focus()
                            ErrorChecks = True
                            Exit Function
                        Else
                            FieldPatarn = "Boolean"
                        End If


                    Case Else
                        FieldPatarn = "String"
                End Select
            Case "Meisai"
                Select Case Field1

                    Case "MeisaiDate"

                        ' Here no Exit Function follows the error, but the function still returns
                        ' True, so btnRegist_Click stops in the same way.
                        If IsDate(Me.txtMoji.Text) = False Then
                            MessageBox.Show(ERRORMSG.InitErrorMsg(1), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.txtMoji.Focus()
                            ErrorChecks = True
                        Else
                            FieldPatarn = "Date"
                        End If
                    ' Both money columns are written as unquoted numbers, after the same narrowing
                    ' as the other numeric cases.
                    Case "Shuunyuukingaku", "Shishutukingaku"

                        If IsNumeric(Me.txtMoji.Text) = False Then
                            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.txtMoji.Focus()
                            ErrorChecks = True
                        Else
                            FieldPatarn = "Number"
                        End If
                    Case Else

                        FieldPatarn = "String"

                End Select

            ' This case compares MdbName with the text "frmKakoCheck", and its inner cases test
            ' Field1 against captions rather than column names.
            Case "frmKakoCheck"

                Select Case Field1

                    ' The case values come from IniOld_InitialValues at the time of the call, so
                    ' they follow the current caption settings.
                    Case InitialValues.IniOld_InitialValues("KakoSuu1").ToString, InitialValues.IniOld_InitialValues("KakoSuu2").ToString, InitialValues.IniOld_InitialValues("KakoSuu3").ToString

                        If IsNumeric(Me.txtMoji.Text) = False Then
                            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.txtMoji.Focus()
                            ErrorChecks = True
                            Exit Function
                        Else
                            FieldPatarn = "Number"
                        End If

                    ' Fixed and configurable captions are mixed here; a Field1 equal to any of
                    ' them is treated as a flag.
                    Case "年忌等の案内をしない", InitialValues.IniOld_InitialValues("KakoKubun1").ToString, InitialValues.IniOld_InitialValues("KakoKubun2").ToString, InitialValues.IniOld_InitialValues("KakoKubun3").ToString, "命日未確定"

                        If IsNumeric(Me.txtMoji.Text) = False Then
                            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.txtMoji.Focus()
                            ErrorChecks = True
                            Exit Function
                        Else
                            FieldPatarn = "Boolean"
                        End If

                    Case Else

                        FieldPatarn = "String"
                End Select

        End Select

    End Function

    ''' <summary>
    ''' Closes the form without building or running any update; the Shared fields stay as they are
    ''' until FormInit runs again.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub

End Class
