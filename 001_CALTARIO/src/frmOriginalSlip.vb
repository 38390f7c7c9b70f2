' Records up to seven entered slip lines as rows of the Meisai table, copies each stored row into
' an external IE database, and previews an Excel report built from a configured template.
' RegisterMeisai walks the shared per-line control arrays with the shared counter i. For each line
' with a non-zero amount, it reads account codes from MasterKoumoku and a short account name from
' MasterKouza. It then inserts the row through a data adapter and passes the new ID to
' RegisterIEMDB. Printxls chooses PreView_Xls or PreView_Xlsx by the template's extension. In
' every Boolean result here, True reports a failure.
Imports System.Data.OleDb
Imports System.IO
Imports GrapeCity.Win.Input

Partial Public Class frmOriginalSlip
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared loop counter. RegisterMeisai uses it as its loop variable to index the four control
    ''' arrays in step, and every instance of this form shares it.
    ''' </summary>
    Private Shared i As Integer

    ''' <summary>
    ''' Parallel arrays, one element per slip line. RegisterMeisai reads indexes 0 to 6 of each, so
    ''' each array must hold at least seven entries.
    ''' </summary>
    Private Shared lblKouzaID() As Label
    Private Shared lblKamokuID() As Label
    Private Shared numKingaku() As Number
    Private Shared txtMemo() As TextBox

    ''' <summary>
    ''' A blank value is stored as DBNull in MeisaiDate. Otherwise the DataColumn converts the text
    ''' when it is assigned.
    ''' </summary>
    Friend WithEvents txtMeisaiDate As System.Windows.Forms.TextBox
    Friend WithEvents txtSetainushi As System.Windows.Forms.TextBox
    Friend WithEvents txtTekiyou As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Report control used only for .xls templates. XlsxReportCtrl1 handles .xlsx templates.
    ''' </summary>
    Friend WithEvents XlsReportCtrl1 As VBReport.XlsReportCtrl.XlsReportCtrl
    Friend WithEvents lblHouseNo As System.Windows.Forms.Label
    ''' <summary>
    ''' Its text becomes SetainushiKB, and a blank label is stored as "0".
    ''' </summary>
    Friend WithEvents lblButtonKB As System.Windows.Forms.Label
    Friend WithEvents XlsxReportCtrl1 As VBReport6.XlsxReportCtrl

#Region "新規登録処理（明細登録・未収入金管理DB登録・ＩＥ明細DB登録）"
    ''' <summary>
    ''' 入力データから新規登録処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Function RegisterMeisai() As Boolean
        ' The adapter and dataset are rebuilt for each master lookup and disposed again after the
        ' loop.
        Dim daKamoku As OleDbDataAdapter
        Dim dsKamoku As System.Data.DataSet
        ' True once any line fails. Most failures let the loop go on to later lines, but an IEMDB
        ' failure returns at once.
        Dim ret As Boolean = False
        Dim da As OleDbDataAdapter
        Dim dr As System.Data.DataRow
        ' The adapter and dataset are created once and reused for every line's insert.
        Dim ds As New System.Data.DataSet

        'クエリー作成
        da = New OleDbDataAdapter("SELECT * FROM Meisai;", KOleDbconnection)

        '明細登録処理
        For i = 0 To 6
            '前処理
            Dim strMeisaiID As String = ""
            ' These values are reset on each pass, so a lookup that finds nothing leaves blanks
            ' instead of the previous line's values.
            Dim strDkamokuNo As String = ""
            Dim strCkamokuNo As String = ""
            Dim strSkamokuNo As String = ""
            Dim strDkamokuName As String = ""
            Dim strCkamokuName As String = ""
            Dim strSkoumokuName As String = ""
            Dim strKamokuID As String
            Dim strKouzaID As String
            Dim strSeiriNo As String
            Dim strKouza As String
            strKamokuID = ""
            strKouzaID = ""
            strSeiriNo = ""
            strKouza = ""

            Try
                ' Lines with an empty or zero amount are skipped entirely. For amounts of 0 and
                ' 5000, only the second line is stored. CLng rounds any fraction, with halves
                ' going to even.
                If Not numKingaku(i).Value Is Nothing Then
                    If CLng(numKingaku(i).Value) <> 0 Then

                        '月頭のIDを取得
                        strMeisaiID = InitMaxNo("SELECT Max(ID) AS TotalCount FROM Meisai;").ToString()

                        ' The label text is concatenated into the next query and later converted
                        ' with CLng, so it must be numeric text.
                        strKamokuID = lblKamokuID(i).Text '勘定科目ID

                        'SeiriNoの最大値を取得
                        strSeiriNo = InitMaxNo("SELECT Max(SeiriNo) AS TotalCount FROM Meisai WHERE KamokuID=" & strKamokuID & ";").ToString()

                        'MasterKoumokuにて、KamokuIDに紐づいたデータを取り込む
                        Try
                            ' OleDb binds "?" placeholders by position, so the parameter name is
                            ' only a label.
                            daKamoku = New OleDbDataAdapter("SELECT * FROM MasterKoumoku WHERE ID=?", KOleDbconnection)
                            dsKamoku = New System.Data.DataSet
                            daKamoku.SelectCommand.Parameters.AddWithValue("@ID", CLng(strKamokuID))

                            daKamoku.Fill(dsKamoku, "MasterKoumoku") 'フィルする
                            ' When no master row matches, the code and name fields stay blank and
                            ' the insert still runs.
                            If dsKamoku.Tables("MasterKoumoku").DefaultView.Count <> 0 Then
                                strDkamokuNo = dsKamoku.Tables("MasterKoumoku").DefaultView(0).Item("DkamokuNo").ToString() '借方科目No
                                strCkamokuNo = dsKamoku.Tables("MasterKoumoku").DefaultView(0).Item("CkamokuNo").ToString() '貸方科目No
                                strSkamokuNo = dsKamoku.Tables("MasterKoumoku").DefaultView(0).Item("SkamokuNo").ToString() '消費税科目No
                                strDkamokuName = dsKamoku.Tables("MasterKoumoku").DefaultView(0).Item("DkamokuName").ToString() '借方科目名
                                strCkamokuName = dsKamoku.Tables("MasterKoumoku").DefaultView(0).Item("CkamokuName").ToString() '貸方科目名
                                strSkoumokuName = dsKamoku.Tables("MasterKoumoku").DefaultView(0).Item("SkamokuName").ToString() '消費税科目名
                            End If
                        Catch ex As Exception
                        Finally
                            ' The connection is closed after each step so that the next step
                            ' starts from a closed connection.
                            If (KOleDbconnection IsNot Nothing) Then
                                KOleDbconnection.Close()
                            End If
                            daKamoku.Dispose()
                            dsKamoku.Dispose()
                        End Try

                        ' An account ID of "0" marks a cash line further down.
                        strKouzaID = lblKouzaID(i).Text '口座ID(請求内容)

                        'MasterKouzaにて、kouzaIDに紐づいたデータを取り込む
                        Try
                            daKamoku = New OleDbDataAdapter("SELECT * FROM MasterKouza WHERE ID=?", KOleDbconnection)
                            dsKamoku = New System.Data.DataSet
                            ' A non-numeric label makes CLng throw. That error is swallowed by the
                            ' empty Catch, and the account name stays blank.
                            daKamoku.SelectCommand.Parameters.AddWithValue("@ID", CLng(strKouzaID))

                            daKamoku.Fill(dsKamoku, "MasterKouza") 'フィルする
                            If dsKamoku.Tables("MasterKouza").DefaultView.Count <> 0 Then
                                ' Only the short name (Ryakushou) of the first matching row is
                                ' kept.
                                strKouza = dsKamoku.Tables("MasterKouza").DefaultView(0).Item("Ryakushou").ToString()  '口座名
                            End If
                        Catch ex As Exception
                        Finally
                            If (KOleDbconnection IsNot Nothing) Then
                                KOleDbconnection.Close()
                            End If
                            daKamoku.Dispose()
                            dsKamoku.Dispose()
                        End Try

                        '登録時値セット
                        Try
                            'インサートクエリー作成
                            da.InsertCommand = New OleDbCommand("INSERT INTO Meisai(ID, MeisaiDate, DkamokuNo, CkamokuNo, " & _
                                                                "SkamokuNo, DkamokuName, CkamokuName, SkoumokuName, " & _
                                                                "Shuunyuukingaku, Shishutukingaku, Kingaku, Zandaka, " & _
                                                                "HouseNo, Setainushi, Hyouzijun, Kouza, HanyouNo, " & _
                                                                "Memo1, Memo2, YGenkinKB, SGenkinKB, YKouzaKB, SKouzaKB, " & _
                                                                "KouzaID, YSID, SetainushiKB, SeiriNo, Renmei1, Renmei2, " & _
                                                                "Renmei3, Renmei4, Renmei5, Renmei6, Memo3, KamokuID) " & _
                                                                "VALUES (?, ?, ?, ?, " & _
                                                                "?, ?, ?, ?, " & _
                                                                "?, ?, ?, ?, " & _
                                                                "?, ?, ?, ?, ?, " & _
                                                                "?, ?, ?, ?, ?, ?, " & _
                                                                "?, ?, ?, ?, ?, ?, " & _
                                                                "?, ?, ?, ?, ?, ?);", KOleDbconnection)

                            ' Placeholders and parameters both number 35. The parameters must
                            ' follow the column order of the INSERT, because each one is matched
                            ' by position and takes its value from the named DataRow column when
                            ' Update runs.
                            With da.InsertCommand
                                .CommandType = CommandType.Text

                                .Parameters.Add("@ID", OleDbType.Numeric, 38, "ID")
                                .Parameters.Add("@MeisaiDate", OleDbType.Date, 20, "MeisaiDate")
                                .Parameters.Add("@DkamokuNo", OleDbType.Numeric, 38, "DkamokuNo")
                                .Parameters.Add("@CkamokuNo", OleDbType.Numeric, 38, "CkamokuNo")
                                .Parameters.Add("@SkamokuNo", OleDbType.Numeric, 38, "SkamokuNo")
                                .Parameters.Add("@DkamokuName", OleDbType.VarChar, 50, "DkamokuName")
                                .Parameters.Add("@CkamokuName", OleDbType.VarChar, 50, "CkamokuName")
                                .Parameters.Add("@SkoumokuName", OleDbType.VarChar, 50, "SkoumokuName")
                                .Parameters.Add("@Shuunyuukingaku", OleDbType.Numeric, 38, "Shuunyuukingaku")
                                .Parameters.Add("@Shishutukingaku", OleDbType.Numeric, 38, "Shishutukingaku")
                                .Parameters.Add("@Kingaku", OleDbType.Numeric, 38, "Kingaku")
                                .Parameters.Add("@Zandaka", OleDbType.Numeric, 38, "Zandaka")
                                .Parameters.Add("@HouseNo", OleDbType.VarChar, 50, "HouseNo")
                                .Parameters.Add("@Setainushi", OleDbType.VarChar, 50, "Setainushi")
                                .Parameters.Add("@Hyouzijun", OleDbType.Numeric, 38, "Hyouzijun")
                                .Parameters.Add("@Kouza", OleDbType.VarChar, 50, "Kouza")
                                .Parameters.Add("@HanyouNo", OleDbType.Numeric, 38, "HanyouNo")
                                .Parameters.Add("@Memo1", OleDbType.VarChar, 255, "Memo1")
                                .Parameters.Add("@Memo2", OleDbType.VarChar, 255, "Memo2")
                                .Parameters.Add("@YGenkinKB", OleDbType.Boolean, 5, "YGenkinKB")
                                .Parameters.Add("@SGenkinKB", OleDbType.Boolean, 5, "SGenkinKB")
                                .Parameters.Add("@YKouzaKB", OleDbType.Boolean, 5, "YKouzaKB")
                                .Parameters.Add("@SKouzaKB", OleDbType.Boolean, 5, "SKouzaKB")
                                .Parameters.Add("@KouzaID", OleDbType.Numeric, 38, "KouzaID")
                                .Parameters.Add("@YSID", OleDbType.Numeric, 38, "YSID")
                                .Parameters.Add("@SetainushiKB", OleDbType.Numeric, 38, "SetainushiKB")
                                .Parameters.Add("@SeiriNo", OleDbType.Numeric, 38, "SeiriNo")
                                .Parameters.Add("@Renmei1", OleDbType.VarChar, 50, "Renmei1")
                                .Parameters.Add("@Renmei2", OleDbType.VarChar, 50, "Renmei2")
                                .Parameters.Add("@Renmei3", OleDbType.VarChar, 50, "Renmei3")
                                .Parameters.Add("@Renmei4", OleDbType.VarChar, 50, "Renmei4")
                                .Parameters.Add("@Renmei5", OleDbType.VarChar, 50, "Renmei5")
                                .Parameters.Add("@Renmei6", OleDbType.VarChar, 50, "Renmei6")
                                .Parameters.Add("@Memo3", OleDbType.VarChar, 255, "Memo3")
                                .Parameters.Add("@KamokuID", OleDbType.Numeric, 38, "KamokuID")
                            End With

                            ' Filling loads the existing Meisai rows so that NewRow gets the
                            ' table's schema.
                            KOleDbconnection.Open()
                            da.Fill(ds, "Meisai")

                            dr = ds.Tables("Meisai").NewRow

                            ' The text ID is converted by the DataColumn when it is assigned.
                            dr("ID") = strMeisaiID '月頭から連番

                            If txtMeisaiDate.Text = "" Then
                                dr("MeisaiDate") = DBNull.Value '日付
                            Else
                                dr("MeisaiDate") = txtMeisaiDate.Text '日付
                            End If

                            dr("DkamokuNo") = strDkamokuNo '借方科目No
                            dr("CkamokuNo") = strCkamokuNo '貸方科目No
                            dr("SkamokuNo") = strSkamokuNo '消費税科目No

                            dr("DkamokuName") = strDkamokuName
                            dr("CkamokuName") = strCkamokuName
                            dr("SkoumokuName") = strSkoumokuName

                            ' The whole amount is booked as income and mirrored in Kingaku.
                            ' Expense and balance are fixed at 0.
                            dr("Shuunyuukingaku") = CLng(numKingaku(i).Value)
                            dr("Shishutukingaku") = 0
                            dr("Kingaku") = CLng(numKingaku(i).Value)
                            dr("Zandaka") = 0
                            dr("HouseNo") = CStr(Me.lblHouseNo.Text) '物件番号
                            dr("Setainushi") = txtSetainushi.Text '契約者名
                            dr("Hyouzijun") = strMeisaiID '月頭のIDを表示順にセット
                            dr("Kouza") = strKouza '口座名称
                            dr("HanyouNo") = 0 '汎用NO
                            dr("Memo1") = txtMemo(i).Text '摘要
                            dr("Memo2") = txtTekiyou.Text ' memo2項目に項目名称をセット

                            '口座IDが0の場合現金をONにする
                            If strKouzaID = "0" Then
                                dr("YGenkinKB") = True
                                dr("SGenkinKB") = False
                            Else
                                dr("YKouzaKB") = True
                                dr("SKouzaKB") = False
                            End If

                            dr("KouzaID") = strKouzaID '口座ID
                            dr("YSID") = DBNull.Value

                            ' IIf evaluates both branches, so both must be valid expressions. A
                            ' blank label yields "0".
                            dr("SetainushiKB") = IIf(lblButtonKB.Text = "", "0", lblButtonKB.Text)
                            dr("SeiriNo") = IIf(strSeiriNo = "", "0", strSeiriNo) '整理番号
                            dr("Renmei1") = ""
                            dr("Renmei2") = ""
                            dr("Renmei3") = ""
                            dr("Renmei4") = ""
                            dr("Renmei5") = ""
                            dr("Renmei6") = ""
                            dr("Memo3") = ""
                            dr("KamokuID") = strKamokuID
                            ds.Tables("Meisai").Rows.Add(dr)

                            ' Update runs InsertCommand for each row still in the Added state,
                            ' here the row just added. It then marks the row unchanged, so later
                            ' passes do not send it again.
                            da.Update(ds, "Meisai")

                        Catch ex As Exception
                            ' An insert failure is reported and flagged, but execution still goes
                            ' on to RegisterIEMDB for this ID.
                            MessageBox.Show(ex.Message, "新規登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            ret = True
                        Finally
                            If (KOleDbconnection IsNot Nothing) Then
                                KOleDbconnection.Close()
                            End If
                        End Try

                        'IEMDB登録処理
                        If RegisterIEMDB(strMeisaiID) Then 'True:登録失敗
                            ret = True
                            Return ret
                        End If


                    End If
                End If
            Catch ex As Exception
                ' Catches errors outside the inner blocks, such as a failing amount conversion.
                ' The line is skipped and the loop goes on.
                MessageBox.Show(ex.Message, "新規登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ret = True
            End Try
        Next

        Try

            ' Disposal sits in a Try because daKamoku and dsKamoku are never assigned when no line
            ' had an amount. The Catch absorbs the resulting error.
            Call da.Dispose()
            Call ds.Dispose()

            Call daKamoku.Dispose()
            Call dsKamoku.Dispose()

        Catch ex As Exception
        End Try


        Return ret
    End Function

    ''' <summary>
    ''' ＩＥ明細テーブル登録
    ''' </summary>
    ''' <param name="MeisaiID"></param>
    ''' <remarks></remarks>
    Private Function RegisterIEMDB(ByVal MeisaiID As String) As Boolean
        ' True reports that the delete or the insert step failed.
        Dim ret As Boolean = False

        Try
            '削除クエリー作成
            Dim strSQL As String = "SELECT * FROM Meisai" 'Meisai
            ' Rows whose MeisaiID equals the new ID are removed first, so registering the same ID
            ' again replaces the copy instead of duplicating it. The helper is given "IE" as its
            ' last argument, and a True result aborts.
            Dim strDELETESQL As String = "DELETE Meisai.* FROM Meisai WHERE MeisaiID=" & MeisaiID & ";"

            'CommandDataSetにてDELETE文を実行する
            If CommandDataSet.DeleteSearchCreate(strDELETESQL, strSQL, "Meisai", _
                                                   "IE") Then 'テーブル名
                ret = True
                Return ret
            End If

            '登録クエリー作成
            Dim strSQL2 As String = "SELECT * FROM Meisai" 'Meisai
            ' The INSERT ... IN 'file' SELECT form copies one Meisai row into the Meisai table of
            ' the database file named by the IEFileName setting. Meisai.ID fills MeisaiID and
            ' SARASoftName fills KaikeiID. Both lists have 29 entries in matching order. An empty
            ' ID gives WHERE ID=0, and "15" gives WHERE ID=15.
            Dim strINSERTSQL2 As String = "INSERT INTO Meisai ( MeisaiID, KaikeiID, " & _
                             "MeisaiDate, DkamokuNo, CkamokuNo, SkamokuNo, DkamokuName, " & _
                             "CkamokuName, SkoumokuName, Kingaku, HouseNo, Setainushi, Kouza, " & _
                             "Memo1, Memo2, YGenkinKB, SGenkinKB, YKouzaKB, SKouzaKB, KouzaID, " & _
                             "YSID, SeiriNo, Renmei1, Renmei2, Renmei3, Renmei4, Renmei5, Renmei6, " & _
                             "Memo3 ) IN '" & InitialValues.IniMDB_InitialValues("IEFileName").ToString() & "'" & _
                             "SELECT Meisai.ID, " & CStr(SARASoftName) & ", Meisai.MeisaiDate, " & _
                             "Meisai.DkamokuNo, Meisai.CkamokuNo, Meisai.SkamokuNo, Meisai.DkamokuName, " & _
                             "Meisai.CkamokuName, Meisai.SkoumokuName, Meisai.Kingaku, Meisai.HouseNo, " & _
                             "Meisai.Setainushi, Meisai.Kouza, Meisai.Memo1, Meisai.Memo2, Meisai.YGenkinKB, Meisai.SGenkinKB, " & _
                             "Meisai.YKouzaKB, Meisai.SKouzaKB, Meisai.KouzaID, Meisai.YSID, Meisai.SeiriNo, Meisai.Renmei1, " & _
                             "Meisai.Renmei2, Meisai.Renmei3, Meisai.Renmei4, Meisai.Renmei5, Meisai.Renmei6, Meisai.Memo3 " & _
                             "FROM Meisai WHERE (((Meisai.ID)=" & CStr(CLng(IIf(MeisaiID = "", 0, MeisaiID))) & "));"

            '登録クエリー：IEMDB
            If CommandDataSet.RegisterSearchCreate(strINSERTSQL2, strSQL2, "Meisai", _
                                                   "") Then
                ' A True result from the insert helper is passed straight back as a failure.
                ret = True
                Return ret
            End If

        Catch ex As Exception
            ' Errors such as an unreadable setting are shown and reported as failure.
            MessageBox.Show(ex.Message, "登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ret = True
        End Try

        Return ret
    End Function
#End Region


#Region "エクセルプレビュー処理"
    ''' <summary>
    ''' Reads the template path from the OriginalSlipFile setting. A blank path shows a setup
    ''' message and returns True. Extensions other than .xls and .xlsx do nothing and return False.
    ''' </summary>
    Private Function Printxls() As Boolean
        Dim ret As Boolean = False

        Dim strOriginalSlipFile As String
        Dim strExtension As String

        strOriginalSlipFile = InitialValues.IniKeiri_InitialValues("OriginalSlipFile").ToString

        If strOriginalSlipFile = "" Then
            MessageBox.Show("帳票が設定されていないため、エクセルプレビュー出来ません。" & Chr(13) & "「オリジナル伝票項目設定」画面にて設定して下さい。", "帳票ファイル名取得", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ret = True
        Else
            ' Lower-casing lets ".XLSX" match as well as ".xlsx".
            strExtension = Path.GetExtension(strOriginalSlipFile).ToLower

            'テンプレートファイルの拡張子が.xlsか.xlsxか判断する
            If strExtension = ".xls" Then   'ファイル拡張子が.xlsの場合、VBReport.XlsReportCtrlの処理
                If PreView_Xls(strOriginalSlipFile) Then
                    ret = True
                End If
            ElseIf strExtension = ".xlsx" Then  'ファイル拡張子が.xlsxの場合、VBReport.XlsxReportCtrlの処理
                If PreView_Xlsx(strOriginalSlipFile) Then
                    ret = True
                End If
            End If
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Opens the template, begins page "1" on "sheet1", fills it through SetData_xls, closes the
    ''' page and opens a print preview. Exceptions are shown but return False, so only a SetData_xls
    ''' failure returns True.
    ''' </summary>
    Private Function PreView_Xls(ByVal strOriginalSlipFile As String) As Boolean
        Dim ret As Boolean = False

        Try
            '帳票テンプレートファイルを設定する
            XlsReportCtrl1.FileName = strOriginalSlipFile
            'レポート作成開始
            XlsReportCtrl1.Start.File()
            XlsReportCtrl1.Page.Begin("sheet1", "1") 'シートを配列でページに
            'データセット処理（関数化）を行う
            If SetData_xls() Then
                ret = True
                ' Exit Try skips Page.End and the preview, so no preview opens after a failed data
                ' fill.
                Exit Try
            End If

            XlsReportCtrl1.Page.End()

            '印刷プレビュー
            XlsReportCtrl1.Option.ViewZoom = CType(-2, VBReport.XlsReportCtrl.xlViewZoom)
            XlsReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"
            ' The preview opens only after Page.End has closed the page.
            XlsReportCtrl1.Out.DoPrint("沙羅.NET Documents", "1", 1)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "沙羅.NET エクセルプレビュー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Follows the same sequence as PreView_Xls, using the .xlsx report control and SetData_xlsx.
    ''' Exceptions are likewise shown and return False.
    ''' </summary>
    Private Function PreView_Xlsx(ByVal strOriginalSlipFile As String) As Boolean
        Dim ret As Boolean = False

        Try
            '帳票テンプレートファイルを設定する
            XlsxReportCtrl1.FileName = strOriginalSlipFile
            'レポート作成開始
            XlsxReportCtrl1.Start.File()
            XlsxReportCtrl1.Page.Begin("sheet1", "1") 'シートを配列でページに
            'データセット処理（関数化）を行う
            If SetData_xlsx() Then
                ret = True
                ' Skips closing the page and the preview when SetData_xlsx reports failure.
                Exit Try
            End If

            XlsxReportCtrl1.Page.End()

            '印刷プレビュー
            XlsxReportCtrl1.Option.ViewZoom = CType(-2, VBReport6.xlViewZoom)
            XlsxReportCtrl1.Option.ViewCaption = "沙羅.NET エクセルプレビュー"
            XlsxReportCtrl1.Out.DoPrint("沙羅.NET Documents", "1", 1)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "沙羅.NET エクセルプレビュー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        ' False on success and also after an exception that was shown to the user.
        Return ret
    End Function
#End Region

End Class
