''' <summary>
''' Finds the date to begin searching from for the Meisai records of one account, or of all accounts
''' when the account ID is 99. It builds a SELECT from the optional condition text and the account
''' ID, then fills a DataSet through the shared KOleDbconnection. It filters that DataSet's default
''' view in memory. If no rows match, or any row falls on MainStartDate, the caller's date comes
''' back unchanged. Otherwise it returns the earliest matching entry's date. The connection is
''' closed once the query is done.
''' </summary>
Public Class CreatingSearchCondition

    Public Shared Function SearchConditionSetting(ByVal MainKouzaID As Long, _
                                  ByVal MainReferenceText As String, _
                                  ByVal MainStartDate As String) As String

        Dim SQLMeisai As String
        Dim KMeisaiDA As System.Data.OleDb.OleDbDataAdapter
        Dim KMeisaiDS As DataSet
        Dim KMeisaiDT As DataTable

        'Meisaiからデータを取り込むようのSQL文作成開始-----------------------------------

        SQLMeisai = "SELECT Meisai.* FROM Meisai"

        ' 99 selects every account, so only the caller's condition text, if any, is applied; any
        ' other ID is ANDed onto the condition as a KouzaID filter.
        If MainKouzaID = 99 Then    '口座IDは99（すべての口座）
            If MainReferenceText <> Nothing Then
                SQLMeisai = SQLMeisai & " WHERE " & MainReferenceText
            Else
                SQLMeisai = SQLMeisai & ""
            End If
        Else
            If MainReferenceText <> Nothing Then
                SQLMeisai = SQLMeisai & " WHERE " & MainReferenceText & " And KouzaID=" & CStr(MainKouzaID) & ""
            Else
                SQLMeisai = SQLMeisai & " WHERE KouzaID=" & CStr(MainKouzaID) & ""
            End If
        End If

        ' Ordering by date, then Hyouzijun, then ID puts the earliest entry at row 0, which the
        ' fallback below reads.
        SQLMeisai = SQLMeisai & " ORDER BY Meisai.Meisaidate, Meisai.Hyouzijun, Meisai.ID"

        'クエリからデータを取り込む
        Try
            KMeisaiDA = New System.Data.OleDb.OleDbDataAdapter(SQLMeisai, KOleDbconnection)
            KMeisaiDS = New DataSet()
            KMeisaiDA.Fill(KMeisaiDS, "Meisai")

            If KMeisaiDS.Tables("Meisai").DefaultView.Count = 0 Then

                Return MainStartDate

            Else

                KMeisaiDS.Tables("Meisai").DefaultView.RowFilter = ""
                ' The start date is placed between # delimiters exactly as passed in, so it must
                ' be in a form the DataView filter parser accepts as a date literal.
                KMeisaiDS.Tables("Meisai").DefaultView.RowFilter = "MeisaiDate=#" & MainStartDate & "#"

                If KMeisaiDS.Tables("Meisai").DefaultView.Count = 0 Then

                    ' Clearing the filter again exposes all fetched rows, so row 0 is the earliest
                    ' entry rather than a start-date match.
                    KMeisaiDS.Tables("Meisai").DefaultView.RowFilter = ""

                    If KMeisaiDS.Tables("Meisai").DefaultView.Item(0).Item("MeisaiDate").ToString = "" Then
                        Return MainStartDate
                    Else
                        Dim SearchMeisaiDate As Date
                        ' Parsing and re-formatting returns just the date part in the current
                        ' culture's short format, matching the string type of MainStartDate.
                        SearchMeisaiDate = DateTime.Parse(KMeisaiDS.Tables("Meisai").DefaultView.Item(0).Item("MeisaiDate").ToString)
                        Return SearchMeisaiDate.ToShortDateString
                    End If


                Else

                    Return MainStartDate

                End If

            End If

        Catch ex As Exception
            ' After the message, the function returns Nothing.
            MessageBox.Show(ex.Message)
            KOleDbconnection.Close()
            Exit Function

        Finally
            If Not KOleDbconnection Is Nothing Then
                KOleDbconnection.Close()
            End If

            KMeisaiDA.Dispose()
            KMeisaiDS.Dispose()

        End Try

    End Function

End Class
