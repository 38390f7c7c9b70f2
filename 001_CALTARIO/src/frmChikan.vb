' Provides a find-and-replace dialog that rewrites one chosen column in the matching rows of a Jet
' database table. On load, FormInit clears the shared state, and FormInitDataSet fills the list
' with display labels paired to column names. It also picks the table (MdbName) and key column
' (KeyID) from ChikanFormName. When the run button is clicked, ErrorChecks validates the two text
' boxes against the selected column and sets FieldPatarn, which then decides how the search text
' is converted, how each value is replaced and how the UPDATE is quoted. btnRegist_Click selects
' the rows whose column contains the search text, builds one UPDATE per row keyed by KeyID and
' hands it to CommandDataSet.UpdateSearchCreate, closing the form once the loop completes.
Option Strict Off
Option Explicit On
Partial Class frmChikan

    Public Sub New()
        MyBase.New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    '置換する為の前データ(オールドトラ19用）
    Private Shared OldText As String() = New String(18) {"BuddhistName", "BuddhistNameKana", "Sex", "Memo1", "Memo2", "PostFG", "Memo3", "TeraShubetu", "Moji1", "Moji2", "Moji3", "Suu1", "Suu2", "Suu3", "Kubun1", "Kubun2", "Kubun3", "Kubun4", "UndefinedDeathDateFg"}
    '置換する為の前データ(信徒基本データトラン　40個　)
    Private Shared BelieverText As String() = New String(39) {"PostalCode", "Address1", "Address2", "Telephone", "Fax", "PTelephone", "Assortment", "AcreFee", "TeraFee", "Memo1", "Memo2", "Memo3", "Bikou1", "Bikou2", "Bikou3", "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "TeraShubetu", "Koumoku7", "Koumoku8", "Koumoku9", "Koumoku10", "Koumoku11", "Koumoku12", "Koumoku13", "Koumoku14", "Koumoku15", "Kingaku1", "Kingaku2", "AcreFee2", "AcreFee3", "AcreFee4", "Bikou4", "Bikou5", "Renmei4", "Yagou"}
    '置換する為の前データ(現在データトラン16個)
    Private Shared GenzaiText As String() = New String(15) {"FamilyName", "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "Koumoku7", "Koumoku8", "Koumoku9", "Bikou1", "Bikou2", "PostalCode", "Address1", "Address2", "Telephone"}
    '置換する為の前データ(一般経理項目　（細目）5個)
    Private Shared KeiriJPText As String() = New String(4) {"仕訳日", "収入金額", "支出金額", "備考1", "備考2"}
    ''' <summary>
    ''' Column names in the Meisai table, paired by index with the fixed labels in KeiriJPText;
    ''' frmKeiri is the one case whose labels come from this file rather than from InitialValues
    ''' settings.
    ''' </summary>
    Private Shared KeiriText As String() = New String(4) {"MeisaiDate", "Shuunyuukingaku", "Shishutukingaku", "Memo1", "Memo2"}
    '置換する為の前データ(チェックリスト)
    Private Shared OldCheckText As String() = New String(18) {"BuddhistName", "BuddhistNameKana", "Sex", "Memo1", "Memo2", "PostFG", "Memo3", "TeraShubetu", "Moji1", "Moji2", "Moji3", "Suu1", "Suu2", "Suu3", "Kubun1", "Kubun2", "Kubun3", "Kubun4", "UndefinedDeathDateFg"}
    ''' <summary>
    ''' Table that the replace reads and updates: OLD, Believer, Genzai or Meisai as set by
    ''' FormInitDataSet, or empty if ChikanFormName matches no case. Being Shared, it survives
    ''' between instances of the form, which is why FormInit clears it on every load.
    ''' </summary>
    Private Shared MdbName As String
    ''' <summary>
    ''' Column used in each UPDATE's WHERE clause to target a single row (ID or HouseNo); its value
    ''' is inserted unquoted, so the key's values must be literals Jet accepts without quotes, such
    ''' as numbers.
    ''' </summary>
    Private Shared KeyID As String
    ''' <summary>
    ''' Kind of the selected column, set by ErrorChecks to String, Number, Boolean or Date;
    ''' btnRegist_Click reads it after the check to pick the text conversion, the replacement and
    ''' the UPDATE quoting.
    ''' </summary>
    Private Shared FieldPatarn As String
    Private Shared ErrMsg As ERRORMSG 'エラーメッセージ用

#Region " フォーム初期化処理 "
    ''' <summary>
    ''' Clears the shared table, key and pattern and the inputs before rebuilding the list, so
    ''' values left by an earlier instance of this form cannot carry over into this one.
    ''' </summary>
    Private Sub FormInit()
        Me.MdbName = ""
        Me.KeyID = ""
        Me.FieldPatarn = ""
        Me.txtChikan1.Text = ""
        Me.txtChikan2.Text = ""
        Me.lstChikan.Items.Clear()
        Me.txtChikan1.Focus()

        Call FormInitDataSet()
    End Sub
#End Region

#Region " ＤａｔａＳｅｔ初期化処理 "
    ''' <summary>
    ''' Builds a list of label/column pairs for the calling form named by ChikanFormName and binds
    ''' it to lstChikan. Labels come partly from fixed Japanese text and partly from InitialValues
    ''' settings, so users see the names configured for their site. Each strText2 array must have as
    ''' many entries as the column array it is paired with, because the loop indexes both with the
    ''' same i; a shorter one throws IndexOutOfRangeException, which the Catch reports in a message
    ''' box.
    ''' </summary>
    Private Sub FormInitDataSet()
        Try
            Dim FieldName As ArrayList = New ArrayList
            ' A name matching no case adds nothing, leaving the list empty and MdbName blank.
            Select Case ChikanFormName
                Case "frmKako"
                    ' The second label reuses the CultName setting with a kana suffix, so the name
                    ' label and its reading label follow the same setting.
                    Dim strText2() As String = {InitialValues.IniOld_InitialValues("CultName").ToString, InitialValues.IniOld_InitialValues("CultName").ToString & "フリガナ", "性別", "備考", "備考2", "年忌等の案内をしない", "備考3", "寺種別", InitialValues.IniOld_InitialValues("KakoMoji1").ToString, InitialValues.IniOld_InitialValues("KakoMoji2").ToString, InitialValues.IniOld_InitialValues("KakoMoji3").ToString, InitialValues.IniOld_InitialValues("KakoSuu1").ToString, InitialValues.IniOld_InitialValues("KakoSuu2").ToString, InitialValues.IniOld_InitialValues("KakoSuu3").ToString, InitialValues.IniOld_InitialValues("KakoKubun1").ToString, InitialValues.IniOld_InitialValues("KakoKubun2").ToString, InitialValues.IniOld_InitialValues("KakoKubun3").ToString, InitialValues.IniOld_InitialValues("KakoKubun4").ToString, "命日未確定"}
                    For i As Long = 0 To 18 Step 1
                        FieldName.Add(New clsFieldNames(strText2(i).ToString, OldText(i).ToString))
                    Next i
                    Me.MdbName = "OLD"
                    Me.KeyID = "ID"
                Case "frmSearchPrint"
                    Dim strText2() As String = {"郵便番号", "住所上段", "住所下段", "電話番号", "FAX", "携帯番号", "種別名", _
           InitialValues.IniBeliever_InitialValues("BelBochikanri"), "護持会費", "メモ1", "メモ2", "メモ3", _
             InitialValues.IniBeliever_InitialValues("Bikou1"), InitialValues.IniBeliever_InitialValues("Bikou2"), InitialValues.IniBeliever_InitialValues("Bikou3"), _
             InitialValues.IniBeliever_InitialValues("Koumoku1"), InitialValues.IniBeliever_InitialValues("Koumoku2"), InitialValues.IniBeliever_InitialValues("Koumoku3"), InitialValues.IniBeliever_InitialValues("Koumoku4"), InitialValues.IniBeliever_InitialValues("Koumoku5"), InitialValues.IniBeliever_InitialValues("Koumoku6"), "寺種別", InitialValues.IniBeliever_InitialValues("Koumoku7"), InitialValues.IniBeliever_InitialValues("Koumoku8"), InitialValues.IniBeliever_InitialValues("Koumoku9"), InitialValues.IniBeliever_InitialValues("Koumoku10"), InitialValues.IniBeliever_InitialValues("Koumoku11"), InitialValues.IniBeliever_InitialValues("Koumoku12"), InitialValues.IniBeliever_InitialValues("Koumoku13"), InitialValues.IniBeliever_InitialValues("Koumoku14"), InitialValues.IniBeliever_InitialValues("Koumoku15"), InitialValues.IniBeliever_InitialValues("BKingaku1"), InitialValues.IniBeliever_InitialValues("BKingaku2"), _
             InitialValues.IniBeliever_InitialValues("BKingaku3").ToString, InitialValues.IniBeliever_InitialValues("BKingaku4").ToString, InitialValues.IniBeliever_InitialValues("BKingaku5").ToString, InitialValues.IniBeliever_InitialValues("Bikou7").ToString, InitialValues.IniBeliever_InitialValues("Bikou8").ToString, InitialValues.IniBeliever_InitialValues("Bikou9").ToString, InitialValues.IniBeliever_InitialValues("Bikou10").ToString}
                    For i As Long = 0 To 39 Step 1
                        FieldName.Add(New clsFieldNames(strText2(i).ToString, BelieverText(i).ToString))
                    Next i
                    Me.MdbName = "Believer"
                    ' Believer rows are located by HouseNo rather than ID, and that column's value
                    ' goes unquoted into each UPDATE.
                    Me.KeyID = "HouseNo"
                Case "frmGenzai"
                    Dim strText2() As String = {"名字", _
             InitialValues.IniNow_InitialValues("GKoumoku1"), InitialValues.IniNow_InitialValues("GKoumoku2"), InitialValues.IniNow_InitialValues("GKoumoku3"), _
            InitialValues.IniNow_InitialValues("GKoumoku4"), InitialValues.IniNow_InitialValues("GKoumoku5"), InitialValues.IniNow_InitialValues("GKoumoku6"), InitialValues.IniNow_InitialValues("GKoumoku7"), InitialValues.IniNow_InitialValues("GKoumoku8"), InitialValues.IniNow_InitialValues("GKoumoku9"), InitialValues.IniNow_InitialValues("GBikou1"), InitialValues.IniNow_InitialValues("GBikou2"), _
             "郵便番号", "住所上段", "住所下段", "電話番号"}
                    For i As Long = 0 To 15 Step 1
                        FieldName.Add(New clsFieldNames(strText2(i).ToString, GenzaiText(i).ToString))
                    Next i
                    Me.MdbName = "Genzai"
                    Me.KeyID = "ID"
                Case "frmKeiri"
                    For i As Long = 0 To 4 Step 1
                        FieldName.Add(New clsFieldNames(KeiriJPText(i).ToString, KeiriText(i).ToString))
                    Next i
                    Me.MdbName = "Meisai"
                    Me.KeyID = "ID"
                ' Same labels and table as frmKako, but paired with OldCheckText instead of
                ' OldText, so the two lists can be changed separately.
                Case "frmKakoCheck"
                    Dim strText2() As String = {InitialValues.IniOld_InitialValues("CultName").ToString, InitialValues.IniOld_InitialValues("CultName").ToString & "フリガナ", "性別", "備考", "備考2", "年忌等の案内をしない", "備考3", "寺種別", InitialValues.IniOld_InitialValues("KakoMoji1").ToString, InitialValues.IniOld_InitialValues("KakoMoji2").ToString, InitialValues.IniOld_InitialValues("KakoMoji3").ToString, InitialValues.IniOld_InitialValues("KakoSuu1").ToString, InitialValues.IniOld_InitialValues("KakoSuu2").ToString, InitialValues.IniOld_InitialValues("KakoSuu3").ToString, InitialValues.IniOld_InitialValues("KakoKubun1").ToString, InitialValues.IniOld_InitialValues("KakoKubun2").ToString, InitialValues.IniOld_InitialValues("KakoKubun3").ToString, InitialValues.IniOld_InitialValues("KakoKubun4").ToString, "命日未確定"}
                    For i As Long = 0 To 18 Step 1
                        FieldName.Add(New clsFieldNames(strText2(i).ToString, OldCheckText(i).ToString))
                    Next i
                    Me.MdbName = "OLD"
                    Me.KeyID = "ID"
            End Select

            ' The list shows each entry's FName, and SelectedValue yields its FID, which
            ' btnRegist_Click uses directly as the column name in its SQL.
            With Me.lstChikan
                .DisplayMember = "FName"
                .ValueMember = "FID"
                .DataSource = FieldName
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "フィールド名設定", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region " txtChikan1でEnter処理 "
    ''' <summary>
    ''' Enter moves focus forward through the dialog: search text, replacement text, field list,
    ''' then run button. Setting Handled keeps the Enter character from reaching the text box.
    ''' </summary>
    Private Sub txtChikan1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChikan1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Me.txtChikan2.Focus()
        End If
    End Sub
#End Region

#Region " txtChikan2でEnter処理 "
    ''' <summary>
    ''' Second step of the Enter chain: replacement text to field list.
    ''' </summary>
    Private Sub txtChikan2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChikan2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Me.lstChikan.Focus()
        End If
    End Sub
#End Region

#Region " lstChikanでEnter処理 "
    ''' <summary>
    ''' Last step: Enter on the list only moves to the run button rather than running the replace,
    ''' so the user confirms with a further keypress.
    ''' </summary>
    Private Sub lstChikan_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstChikan.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Me.btnRegist.Focus()
        End If
    End Sub
#End Region

#Region " リードタイム "
    ''' <summary>
    ''' Loading resets everything through FormInit, so each opening starts with empty boxes and a
    ''' freshly built field list.
    ''' </summary>
    Private Sub frmChikan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Me.FormInit()
    End Sub
#End Region

#Region " 実行ボタン処理 "
    ''' <summary>
    ''' Runs the replace: validate, select matching rows with a LIKE on the chosen column, compute
    ''' the new value for each row, and send one UPDATE per row. For example, with search 12,
    ''' replacement 15 and a Number column holding 1200, the SELECT parameter is %12%, Replace
    ''' yields 1500, and the UPDATE sets the column to 1500 where KeyID equals that row's key. The
    ''' form closes only when the loop ends without a True from UpdateSearchCreate and without an
    ''' exception.
    ''' </summary>
    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click
        Dim OleDbDataAdapter1 As OleDb.OleDbDataAdapter
        Dim OleDbConn As OleDb.OleDbConnection

        Dim mdbText As String = Nothing
        Dim SqlText As String = Nothing
        Dim UpText As String = Nothing

        Cursor = Cursors.WaitCursor

        ' The selected FID is the column name bound in FormInitDataSet and is pasted into the SQL
        ' text as is.
        Dim writeFieldText As String = Me.lstChikan.SelectedValue

        '関数を逆に利用(エラーがあるとTrue)
        If ErrorChecks(writeFieldText) = True Then
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' FieldPatarn is usable from here on, because ErrorChecks has just set it for the selected
        ' column.
        Dim OldT1 As String = ""
        Dim OldT2 As String = ""
        ' Boolean columns are compared as the words True and False: 0, in half- or full-width
        ' form, maps to False and any other number to True. Entering 0 then 1 gives OldT1 False
        ' and OldT2 True, so a stored False becomes True.
        If Me.FieldPatarn = "Boolean" Then
            OldT1 = IIf(StrConv(Me.txtChikan1.Text, vbNarrow) = "0", "False", "True")
            OldT2 = IIf(StrConv(Me.txtChikan2.Text, vbNarrow) = "0", "False", "True")
        End If

        Dim j As Long = 0
        Dim TruncateText As String = ""

        '読込み用
        If MdbName = "OLD" Then
            ' With no ReferenceText the search covers the whole OLD table; otherwise the extra
            ' condition is appended and Believer is left-joined on HouseNo, with the column
            ' written as Old.<field> so the WHERE names the OLD column unambiguously.
            If ReferenceText = "" Then
                mdbText = "SELECT * FROM " & MdbName & " WHERE " & writeFieldText & " Like ?"
            Else
                mdbText = "SELECT Old.*, Believer.Assortment, Believer.PostalCode, Believer.Address1, Believer.Address2, Believer.Telephone, Believer.Yagou, Believer.FamilyNameKana & ' ' & Believer.NameKana AS HouseholdKana FROM Old LEFT JOIN Believer ON Old.HouseNo = Believer.HouseNo WHERE Old." & writeFieldText & " Like ? And " & ReferenceText & ""
            End If
        Else
            ' Other tables take ReferenceText as an extra AND condition, without any join.
            If ReferenceText = "" Then
                mdbText = "SELECT * FROM " & MdbName & " WHERE " & writeFieldText & " Like ?"
            Else
                mdbText = "SELECT * FROM " & MdbName & " WHERE " & writeFieldText & " Like ? And " & ReferenceText & ""
            End If
        End If

        Dim DiSet As DataSet = New DataSet

        Try
            ' 0 uses the Genzai file for the Genzai table and the Sara file otherwise; 5 uses the
            ' Zaisan file; the other values (a cash book chosen) use the cash book's file.
            Select Case SARASoftName
                Case 0
                    If MdbName = "Genzai" Then
                        '現在系
                        OleDbConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("GenzaiFileName").ToString & ";")
                    Else
                        OleDbConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("SaraFileName").ToString & ";")
                    End If
                Case 5
                    OleDbConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & InitialValues.IniMDB_InitialValues("ZaisanFileName").ToString & ";")
                Case Else
                    OleDbConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & KOleDbCon & ";")
            End Select

            ' Fill opens the connection itself and closes it again when done, since the connection
            ' is passed to the adapter closed.
            OleDbDataAdapter1 = New OleDb.OleDbDataAdapter(mdbText, OleDbConn)
            ' OLE DB parameters are positional, so the name @Chikan1 is only a label and this
            ' single value fills the one ? placeholder. Wrapping in % makes it a contains match:
            ' search 12 matches both 512 and 1200. Number and Boolean input is narrowed so
            ' full-width digits typed by the user match stored half-width ones.
            OleDbDataAdapter1.SelectCommand.Parameters.AddWithValue("@Chikan1", "%" & IIf(Me.FieldPatarn = "Number" OrElse Me.FieldPatarn = "Boolean", StrConv(Me.txtChikan1.Text, vbNarrow), Me.txtChikan1.Text) & "%")
            ' The result table is named after MdbName, and every later lookup in the loop uses
            ' that same name.
            OleDbDataAdapter1.Fill(DiSet, MdbName)

            ' With no matches the loop never runs, and the method goes straight to closing the
            ' form.
            If DiSet.Tables(MdbName).DefaultView.Count <> 0 Then
                For j = 0 To DiSet.Tables(MdbName).DefaultView.Count - 1
                    ' This local shadows the shared OldText array inside the loop. The value is
                    ' trimmed before replacement, so leading and trailing spaces are dropped from
                    ' whatever is written back.
                    Dim OldText As String = DiSet.Tables(MdbName).DefaultView.Item(j)("" & writeFieldText & "").ToString.Trim

                    ' Replace substitutes every occurrence, not only the first: with search ab and
                    ' replacement x, abcab becomes xcx. For Number the same narrowing used in the
                    ' search is applied to both texts, so the pattern found by LIKE is also found
                    ' here.
                    Select Case Me.FieldPatarn
                        Case "Boolean"
                            TruncateText = Replace(OldText, OldT1, OldT2)
                        Case "Number"
                            TruncateText = Replace(OldText, StrConv(Me.txtChikan1.Text, vbNarrow), StrConv(Me.txtChikan2.Text, vbNarrow))
                        Case Else
                            TruncateText = Replace(OldText, Me.txtChikan1.Text, Me.txtChikan2.Text)
                    End Select

                    ' SqlText is the whole-table select handed to UpdateSearchCreate together with
                    ' the UPDATE.
                    SqlText = "SELECT * FROM " & MdbName & ""

                    Try
                        ' Each pattern quotes the new value the way Jet SQL expects: # delimiters
                        ' for Date, bare narrowed text for Number and Boolean, and single quotes
                        ' for String with embedded quotes doubled, so it's is written as 'it''s'.
                        Select Case Me.FieldPatarn
                            Case "Date"
                                ' Produces UPDATE table SET table.column=#value# WHERE
                                ' key=keyvalue; String.Concat joins the pieces without separators,
                                ' so each piece carries its own spaces.
                                Dim itemArry() As String = {"UPDATE " & MdbName & " SET " & MdbName & "." & writeFieldText & "=#" & Trim(TruncateText), "# WHERE " & Me.KeyID & "=", DiSet.Tables(MdbName).DefaultView.Item(j)("" & Me.KeyID & "").ToString, ";"}
                                UpText = String.Concat(itemArry)
                            Case "Number", "Boolean"
                                ' For Boolean this writes True or False unquoted, which Jet SQL
                                ' reads as boolean literals; for Number it writes the narrowed
                                ' digits.
                                Dim itemArry() As String = {"UPDATE " & MdbName & " SET " & MdbName & "." & writeFieldText & "=", StrConv(Trim(TruncateText), vbNarrow), " WHERE " & Me.KeyID & "=", DiSet.Tables(MdbName).DefaultView.Item(j)("" & Me.KeyID & "").ToString, ";"}
                                UpText = String.Concat(itemArry)
                            Case "String"
                                Dim itemArry() As String = {"UPDATE " & MdbName & " SET " & MdbName & "." & writeFieldText & "='", Replace(Trim(TruncateText), "'", "''"), "' WHERE " & Me.KeyID & "=", DiSet.Tables(MdbName).DefaultView.Item(j)("" & Me.KeyID & "").ToString, ";"}
                                UpText = String.Concat(itemArry)
                        End Select
                    Catch ex As Exception
                        Cursor = Cursors.Default
                        Exit Sub
                    Finally
                        '後始末
                        If Not OleDbConn Is Nothing Then
                            OleDbConn.Close()
                            OleDbConn.Dispose()
                        End If
                        OleDbDataAdapter1.Dispose()
                        DiSet.Dispose()
                    End Try

                    ' A True result stops the loop there, resets the cursor and returns without
                    ' closing the form.
                    If CommandDataSet.UpdateSearchCreate(UpText, SqlText, MdbName, MdbName) = True Then
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                Next j
            End If
        Catch ex As Exception
            ' Any failure while connecting, filling or replacing is shown under the 置換処理 caption
            ' and leaves the form open, so the user can adjust the input and retry.
            MessageBox.Show(ex.Message, "置換処理", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Cursor = Cursors.Default
            Exit Sub
        Finally
            '後始末
            If Not OleDbConn Is Nothing Then
                OleDbConn.Close()
                OleDbConn.Dispose()
            End If
            OleDbDataAdapter1.Dispose()
            DiSet.Dispose()
        End Try
        ' Reached only after every matching row was processed without a stop, so closing here
        ' signals that the replace finished.
        Cursor = Cursors.Default
        Me.Close()
    End Sub
#End Region

#Region " エラーチェック処理 "
    ''' <summary>
    ''' Returns True when the input is unusable, after showing a message and focusing the box to
    ''' correct, and False otherwise. As a side effect it sets FieldPatarn from the table and
    ''' column, so a column listed in none of the numeric cases is treated as String and accepts any
    ''' text, including an empty replacement.
    ''' </summary>
    Private Function ErrorChecks(ByVal Field1 As String) As Boolean
        Dim Er As Boolean = False
        ' The search text is required for every column type: an empty one would match every row
        ' through %% while Replace would change none of them.
        If txtChikan1.Text = "" Then
            MessageBox.Show(ERRORMSG.InitErrorMsg(11), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtChikan1.Focus()
            Er = True
            Return Er
        End If

        Select Case MdbName
            Case "OLD"          '各項目を選択してね
                ' Suu columns take numeric text and use the Number pattern, while PostFG, the
                ' Kubun columns and UndefinedDeathDateFg use Boolean, so 0 means False and any
                ' other number True.
                Select Case Field1
                    Case "Suu1", "Suu2", "Suu3"
                        If Not IsNumeric(Me.txtChikan1.Text) Then '置換する文字が数字かどうか？
                            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            txtChikan1.Focus()
                            Er = True
                            Return Er
                        End If
                        If Er <> True Then
                            If Not IsNumeric(Me.txtChikan2.Text) Then '置換後の文字が数字かどうか？
                                MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                txtChikan2.Focus()
                                Er = True
                                Return Er
                            End If
                        End If
                        Me.FieldPatarn = "Number"
                    Case "PostFG", "Kubun1", "Kubun2", "Kubun3", "Kubun4", "UndefinedDeathDateFg"
                        If Not IsNumeric(Me.txtChikan1.Text) Then '置換する文字が数字かどうか？
                            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            txtChikan1.Focus()
                            Er = True
                            Return Er
                        End If
                        If Er <> True Then
                            If Not IsNumeric(Me.txtChikan2.Text) Then '置換後の文字が数字かどうか？
                                MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                txtChikan2.Focus()
                                Er = True
                                Return Er
                            End If
                        End If
                        Me.FieldPatarn = "Boolean"
                    Case Else
                        Me.FieldPatarn = "String"
                End Select

            Case "Believer"     '各項目を選択してね
                ' For Believer, the fee and Kingaku columns are Number and all fifteen Koumoku
                ' columns are Boolean; both kinds require numeric search and replacement text.
                Select Case Field1
                    Case "AcreFee", "TeraFee", "Kingaku1", "Kingaku2", "AcreFee2", "AcreFee3", "AcreFee4"
                        If Not IsNumeric(Me.txtChikan1.Text) Then '置換する文字が数字かどうか？
                            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            txtChikan1.Focus()
                            Er = True
                            Return Er
                        End If
                        If Er <> True Then
                            If Not IsNumeric(Me.txtChikan2.Text) Then '置換後の文字が数字かどうか？
                                MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                txtChikan2.Focus()
                                Er = True
                                Return Er
                            End If
                        End If
                        Me.FieldPatarn = "Number"
                    Case "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "Koumoku7", "Koumoku8", "Koumoku9", "Koumoku10", "Koumoku11", "Koumoku12", "Koumoku13", "Koumoku14", "Koumoku15"
                        If Not IsNumeric(Me.txtChikan1.Text) Then '置換する文字が数字かどうか？
                            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            txtChikan1.Focus()
                            Er = True
                            Return Er
                        End If
                        If Er <> True Then
                            If Not IsNumeric(Me.txtChikan2.Text) Then '置換後の文字が数字かどうか？
                                MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                txtChikan2.Focus()
                                Er = True
                                Return Er
                            End If
                        End If
                        Me.FieldPatarn = "Boolean"
                    Case Else
                        Me.FieldPatarn = "String"
                End Select
            Case "Genzai"       '各項目を選択してね
                Select Case Field1
                    ' For Genzai, Koumoku1 to Koumoku9 are Boolean; every other listed column,
                    ' including FamilyName and the address fields, is String.
                    Case "Koumoku1", "Koumoku2", "Koumoku3", "Koumoku4", "Koumoku5", "Koumoku6", "Koumoku7", "Koumoku8", "Koumoku9"
                        If Not IsNumeric(Me.txtChikan1.Text) Then '置換する文字が数字かどうか？
                            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            txtChikan1.Focus()
                            Er = True
                            Return Er
                        End If
                        If Er <> True Then
                            If Not IsNumeric(Me.txtChikan2.Text) Then '置換後の文字が数字かどうか？
                                MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                txtChikan2.Focus()
                                Er = True
                                Return Er
                            End If
                        End If
                        Me.FieldPatarn = "Boolean"
                    Case Else
                        Me.FieldPatarn = "String"
                End Select
            Case "Meisai"       '細目
                Select Case Field1
                    ' Both texts must parse as dates. A bad search text sets Er without returning
                    ' early and falls through to the final Return Er, which gives the same True
                    ' result.
                    Case "MeisaiDate"
                        If Not IsDate(Me.txtChikan1.Text) Then '置換する文字が日付かどうか？
                            MessageBox.Show(ERRORMSG.InitErrorMsg(1), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.txtChikan1.Focus()
                            Er = True
                        Else
                            If Er <> True Then
                                If Not IsDate(Me.txtChikan2.Text) Then '置換後の文字が日付かどうか？
                                    MessageBox.Show(ERRORMSG.InitErrorMsg(1), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    txtChikan2.Focus()
                                    Er = True
                                    Return Er
                                End If
                            End If
                            Me.FieldPatarn = "Date"
                        End If
                    ' The income and expense amounts follow the same shape as the date check,
                    ' using numeric tests and the Number pattern.
                    Case "Shuunyuukingaku", "Shishutukingaku"
                        If Not IsNumeric(Me.txtChikan1.Text) Then '置換する文字が数字かどうか？
                            MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            txtChikan1.Focus()
                            Er = True
                        Else
                            If Er <> True Then
                                If Not IsNumeric(Me.txtChikan2.Text) Then '置換後の文字が数字かどうか？
                                    MessageBox.Show(ERRORMSG.InitErrorMsg(3), "エラーチェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    txtChikan2.Focus()
                                    Er = True
                                    Return Er
                                End If
                            End If
                            Me.FieldPatarn = "Number"
                        End If
                    Case Else
                        Me.FieldPatarn = "String"
                End Select
        End Select
        ' Reached with False for valid input, or with True from the Meisai branches that set Er
        ' without returning.
        Return Er
    End Function
#End Region

#Region " 完了処理 "
    ''' <summary>
    ''' Closes without touching the database; the shared fields keep their values until FormInit
    ''' clears them on the next load.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region
End Class
