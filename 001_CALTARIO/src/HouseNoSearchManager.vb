''' <summary>
''' Steps through house numbers of the Believer table. It points the shared connection at the Jet
''' database named by the SaraFileName initial value and loads every row, ordered by HouseNo, into a
''' DataTable. It then returns the first, previous, next or last house number according to
''' HandlingCode. At either end of the table it shows a notice and returns "*". When the table is
''' empty, strHouseNo is not found or HandlingCode is outside 0–3, it returns an empty string;
''' errors are shown in a message box and the connection is closed on every path.
''' </summary>
Friend Class HouseNoSearchManager

    '家屋番号検索

    '---------------------------------------------------------------------------------------
    ' プロシージャ : HouseNoSearch: 家屋番号の検索 
    ' 　　　　　　　  HouseNoSearch(ByVal strHouseNo As String, ByVal HandlingCode As Integer) As String
    '\’ 機能　　　　: Believerテーブルから、検索方法に応じた家屋番号（最初・前・次・最後）を求める
    '---------------------------------------------------------------------------------------
    '\’ 返り値　　　: String ※Believerテーブルの、家屋番号フィールド
    '---------------------------------------------------------------------------------------
    '\’ 備考　　　　: Byval strHouseNo as String :Believerテーブルに入っている可能性のある家屋番号
    '\’　　　　　　   Byval HandlingCode as Integer : 検索方法の区分      0:最初の行 
    '\’                                                                  1:前の行
    '\’                                                                  2:次の行
    '\’                                                                  3:最後の行
    Public Shared Function HouseNoSearch(ByVal strHouseNo As String, ByVal HandlingCode As Integer) As String

        Dim objOleDbDataAdapter As OleDb.OleDbDataAdapter   'Believerテーブル用データアダプタ
        Dim objDataTable As DataTable                       'データテーブル
        Dim DataRows() As DataRow                           'データ行(複数)
        Dim HouseNo As String = ""                          '返り値
        Dim iIndex0 As Integer
        Dim iIndex1 As Integer

        '-------------------------
        'データベースに接続
        '-------------------------
        CALTARIO.Module1.objOleDbconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                                                        "Data Source=" & InitialValues.IniMDB_InitialValues("SaraFileName").ToString & ";" & _
                                                                        "Persist Security Info=False"

        ' The connection string is replaced before the Try, so each call re-targets the shared
        ' connection at the configured database file.
        Try
            '-------------------------
            'データ読込
            '-------------------------
            objOleDbDataAdapter = New OleDb.OleDbDataAdapter( _
                 "SELECT * " & _
                  "FROM Believer ORDER BY HouseNo", CALTARIO.Module1.objOleDbconnection)

            objDataTable = New DataTable
            ' Fill opens the connection if it is closed and reads all rows in HouseNo order; the
            ' previous/next cases rely on that row order.
            objOleDbDataAdapter.Fill(objDataTable)                      '家屋番号順にレコード取得

            If objDataTable.Rows.Count <> 0 Then

                '-------------------------------------------------------------
                'データが読み込まれた場合の処理
                '-------------------------------------------------------------
                Select Case HandlingCode

                    '---------------
                    '最初の行の場合
                    '---------------
                    Case 0      '最初の行
                        '----------------------------------------
                        'DBから家屋番号が最小の行を抽出
                        '　　戻り値は複数行なので、DataSetは配列によるMIN検出
                        '----------------------------------------
                        DataRows = objDataTable.Select("HouseNo=Min(HouseNo)")      '家屋番号が最小の行を抽出
                        ' Select returns every row whose HouseNo equals the minimum, so with
                        ' duplicates the first match is taken; the Rows.Count check above
                        ' guarantees at least one row.
                        HouseNo = DataRows(0).Item("HouseNo").ToString              '配列(0)番目の行をHouseNoに返す

                    Case 1      '前の行

                        'Believerテーブルに対して繰り返し
                        For iIndex0 = 0 To objDataTable.Rows.Count - 1

                            ' Matching uses the text form of HouseNo and stops at the first equal
                            ' row; if no row matches, HouseNo stays empty.
                            If objDataTable.Rows(iIndex0).Item("HouseNo").ToString = strHouseNo Then
                                '行の探索
                                '手に入れようとしている家屋番号と、テーブルの行数が一致する場合
                                '直前行の家屋番号が入っているインデクスに配列なら-1した行をセット

                                If iIndex0 - 1 = -1 Then
                                    ' The match is the first row, so a notice is shown and "*" is
                                    ' returned as a marker instead of a house number.
                                    Windows.Forms.MessageBox.Show("先頭行です。", "前へ", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    HouseNo = "*"
                                Else
                                    ' The neighbour in HouseNo order, e.g. a match at index 3
                                    ' returns the HouseNo of index 2.
                                    HouseNo = objDataTable.Rows(iIndex0 - 1).Item("HouseNo").ToString
                                End If
                                Exit For
                            End If
                        Next iIndex0

                    Case 2      '次の行

                        For iIndex1 = 0 To objDataTable.Rows.Count - 1

                            If objDataTable.Rows(iIndex1).Item("HouseNo").ToString = strHouseNo Then

                                ' The match is the last row when its index plus one equals the row
                                ' count, e.g. index 4 of 5 rows; then "*" is returned after the
                                ' notice.
                                If objDataTable.Rows.Count = iIndex1 + 1 Then
                                    'Believerテーブルの最終行のインデクスに入っている家屋番号が探している結果の值
                                    Windows.Forms.MessageBox.Show("最終行です。", "次へ", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    HouseNo = "*"
                                Else
                                    '行の探索
                                    '手に入れようとしている家屋番号と、テーブルの行数が一致する場合
                                    '直後行の家屋番号が入っているインデクスに配列なら+1した行をセット
                                    HouseNo = objDataTable.Rows(iIndex1 + 1).Item("HouseNo").ToString
                                End If
                                Exit For
                            End If
                        Next iIndex1

                    Case 3      '最後の行

                        '-------------------------------------------------
                        '家屋番号のカラムについてのMAX値の行を抽出
                        '-------------------------------------------------
                        DataRows = objDataTable.Select("HouseNo=Max(HouseNo)")
                        HouseNo = DataRows(0).Item("HouseNo").ToString

                End Select

            End If

        Catch ex As Exception
            ' Any failure, such as a missing database file, only shows its message, and the method
            ' returns whatever HouseNo held at that point.
            Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            ' The shared connection is closed whether the search succeeded or failed, so later
            ' callers find it closed.
            If Not CALTARIO.Module1.objOleDbconnection Is Nothing Then
                CALTARIO.Module1.objOleDbconnection.Close()
            End If
            objOleDbDataAdapter.Dispose()           'ファイルポインタ開放
            objDataTable.Dispose()                  'メモリ開放  
        End Try

        ' Returns a house number, "*" at a table boundary, or an empty string otherwise.
        HouseNoSearch = HouseNo

    End Function

End Class
