Imports System.Data.OleDb

''' <summary>
''' Lists the master that SearchMstName names and puts the chosen row into the calling form (the
''' Owner given to ShowDialog): its name into the box that FormName, SearchMstName and SearchMstNo
''' stand for, and its ID into the box that keeps the code, where the caller has one. Remarks
''' (Summary) are kept per calling form and remark field: BikouFormID and BikouNo.
''' </summary>
Public Class frmSearchMaster

    Private Sub frmSearchMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataTable As New DataTable("Master")

        Try
            Select Case SearchMstName
                Case "Summary"
                    objDataAdapter = New OleDbDataAdapter("SELECT ID, Name FROM MasterSummary WHERE FormID = ? AND BikouNo = ? ORDER BY ID", SaraConnection())
                    objDataAdapter.SelectCommand.Parameters.AddWithValue("FormID", BikouFormID)
                    objDataAdapter.SelectCommand.Parameters.AddWithValue("BikouNo", BikouNo)
                Case "Dkamoku"
                    '収支区分(1:収入 2:支出)ごとの大科目
                    objDataAdapter = New OleDbDataAdapter("SELECT DISTINCT DkamokuNo AS ID, DkamokuName AS Name FROM MasterKoumoku WHERE ShuushiKB = ? ORDER BY DkamokuNo", KeiriConnection())
                    objDataAdapter.SelectCommand.Parameters.AddWithValue("ShuushiKB", CInt(SearchMstNo))
                Case "Ckamoku"
                    '大科目ごとの中科目
                    objDataAdapter = New OleDbDataAdapter("SELECT DISTINCT CkamokuNo AS ID, CkamokuName AS Name FROM MasterKoumoku WHERE DkamokuNo = ? ORDER BY CkamokuNo", KeiriConnection())
                    objDataAdapter.SelectCommand.Parameters.AddWithValue("DkamokuNo", CInt(SearchMstNo))
                Case "Company", "Yakusou"
                    '会社・役僧は共通経理のデータベース
                    objDataAdapter = New OleDbDataAdapter("SELECT ID, Name FROM Master" & SearchMstName & " ORDER BY ID", _
                        New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InitialValues.IniMDB_InitialValues("KeiriFileName") & ";"))
                Case Else
                    objDataAdapter = New OleDbDataAdapter("SELECT ID, Name FROM Master" & SearchMstName & " ORDER BY ID", SaraConnection())
            End Select

            objDataAdapter.Fill(objDataTable)
            dgvMaster.DataSource = objDataTable
            dgvMaster.Columns("ID").Width = 60
            dgvMaster.Columns("Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Catch ex As Exception
            MessageBox.Show(ex.Message, "マスタ呼出", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        If dgvMaster.CurrentRow Is Nothing Then Exit Sub

        Dim strIdBox As String = ""
        Dim strNameBoxes() As String = CallerBoxes(strIdBox)

        If Not strNameBoxes Is Nothing Then
            ' One box per SearchMstNo, from 1, where the caller has several.
            If strNameBoxes.Length = 1 Then
                SetCallerText(Owner, strNameBoxes(0), dgvMaster.CurrentRow.Cells("Name").Value.ToString)
            ElseIf SearchMstNo >= 1 And SearchMstNo <= strNameBoxes.Length Then
                SetCallerText(Owner, strNameBoxes(SearchMstNo - 1), dgvMaster.CurrentRow.Cells("Name").Value.ToString)
            End If
            If strIdBox <> "" Then
                SetCallerText(Owner, strIdBox, dgvMaster.CurrentRow.Cells("ID").Value.ToString)
            End If
        End If

        Me.Close()

    End Sub

    Private Sub dgvMaster_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMaster.CellDoubleClick
        If e.RowIndex >= 0 Then btnSelect.PerformClick()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The boxes of the calling form that take the chosen name (one for each SearchMstNo, from
    ''' 1) and, in IdBox, the one that takes its ID.
    ''' </summary>
    Private Function CallerBoxes(ByRef IdBox As String) As String()

        Select Case FormName & "." & SearchMstName
            Case "frmBelcho3.Summary"
                Return Split("txtBikou1,txtBikou2,txtBikou3,txtMemo2,txtMemo3,txtAcreBikou1,txtAcreBikou2,txtAcreBikou3,txtBikou4,txtBikou5,txtRenmei4", ",")
            Case "frmBelcho3.Section"
                IdBox = "lblSectionCD"
                Return New String() {"txtSectionName"}
            Case "frmBelcho3.Assortment"
                Return New String() {"txtAssortment"}
            Case "frmBelcho3.Acre"
                IdBox = "lblAcreCD"
                Return New String() {"txtAcreName"}
            Case "frmBelcho3.Post"
                Return Split("txtYakushoku1,txtYakushoku2,txtYakushoku3", ",")
            Case "frmOldEdit.Summary"
                Return Split("txtMemo,txtMemo2,txtMemo3,txtKakoMoji1,txtKakoMoji2,txtKakoMoji3,txtSougiPlace", ",")
            Case "frmOldEdit.EidaiType"
                IdBox = "lblEverID"
                Return New String() {"txtEver"}
            Case "frmGenzaiEdit.Summary"
                Return Split("txtBikou1,txtBikou2", ",")
            Case "frmGakkiEdit.Summary"
                Return Split("txtTantou,txtBikou1,txtBikou2", ",")
            Case "frmAccountChange.Summary"
                Return New String() {"txtMemo1"}
            Case "frmMeisaiInput2.Summary"
                Return Split("txtMemo1,txtMemo2", ",")
            Case "frmMeisaiInput2.Company", "frmMeisaiInput2.Yakusou", "frmOriginalSlip.Company", "frmOriginalSlip.Yakusou"
                '相手先として会社・役僧を選ぶ
                IdBox = "lblHouseNo"
                Return New String() {"txtSetainushi"}
            Case "frmKamokuSettingEdit.Dkamoku"
                IdBox = "lblDID"
                Return New String() {"txtDKamoku"}
            Case "frmKamokuSettingEdit.Ckamoku"
                IdBox = "lblCID"
                Return New String() {"txtCKamoku"}
        End Select

        Return Nothing

    End Function

    ''' <summary>Sets the text of the named control of the calling form, wherever it sits.</summary>
    Friend Shared Sub SetCallerText(ByVal Caller As Form, ByVal BoxName As String, ByVal Value As String)
        Dim objFound() As Control = Caller.Controls.Find(BoxName, True)
        If objFound.Length > 0 Then objFound(0).Text = Value
    End Sub

    ''' <summary>The text of the named control of the calling form ("" where it has none).</summary>
    Friend Shared Function GetCallerText(ByVal Caller As Form, ByVal BoxName As String) As String
        Dim objFound() As Control = Caller.Controls.Find(BoxName, True)
        If objFound.Length > 0 Then Return objFound(0).Text
        Return ""
    End Function

    ''' <summary>The Sara database connection (caltario.mdb), made when nothing has made it yet.</summary>
    Friend Shared Function SaraConnection() As OleDbConnection
        If objOleDbconnection Is Nothing OrElse objOleDbconnection.ConnectionString = "" Then
            SetOleDbconnection.ConnectionText("")
        End If
        Return objOleDbconnection
    End Function

    ''' <summary>The connection of the cash book in use (KOleDbCon).</summary>
    Private Shared Function KeiriConnection() As OleDbConnection
        If KOleDbconnection Is Nothing OrElse KOleDbconnection.ConnectionString = "" Then
            SetOleDbconnection.ConnectionText("Keiri")
        End If
        Return KOleDbconnection
    End Function

End Class
