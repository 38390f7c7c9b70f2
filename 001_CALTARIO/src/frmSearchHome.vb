Imports System.Data.OleDb

''' <summary>
''' Household search: lists the Believer households whose name or reading holds the text typed,
''' and copies the chosen household into the calling form (the Owner given to ShowDialog) as
''' FormName names it, the same fields that frmBelcho3 copies back to frmOldEdit and frmGenzaiEdit.
''' </summary>
Public Class frmSearchHome

    ''' <summary>
    ''' The first list is shown with the box as it stands; empty, it matches every household.
    ''' </summary>
    Private Sub frmSearchHome_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormInitSearch()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        FormInitSearch()
    End Sub

    Private Sub FormInitSearch()

        Dim objDataAdapter As OleDbDataAdapter
        ' The SELECT must keep every column CopyHousehold reads for any caller, since a row
        ' missing one would make objRow(...) throw there.
        Dim objDataTable As New DataTable("Believer")
        Dim strLike As String = "%" & txtSearch.Text.Trim & "%"

        Try
            ' The four ? markers are bound by position to the same pattern, so FamilyName, Name
            ' and both readings are searched alike.
            objDataAdapter = New OleDbDataAdapter("SELECT HouseNo, FamilyName, Name, FamilyNameKana, NameKana, SectionCD, SectionName, " & _
                "PostalCode, Address1, Address2, Telephone, AcreCD, AcreName, AcreLine, AcreNo FROM Believer " & _
                "WHERE FamilyName LIKE ? OR Name LIKE ? OR FamilyNameKana LIKE ? OR NameKana LIKE ? ORDER BY HouseNo", frmSearchMaster.SaraConnection())
            objDataAdapter.SelectCommand.Parameters.AddWithValue("FamilyName", strLike)
            objDataAdapter.SelectCommand.Parameters.AddWithValue("Name", strLike)
            objDataAdapter.SelectCommand.Parameters.AddWithValue("FamilyNameKana", strLike)
            objDataAdapter.SelectCommand.Parameters.AddWithValue("NameKana", strLike)
            objDataAdapter.Fill(objDataTable)
            dgvHome.DataSource = objDataTable
        Catch ex As Exception
            ' A failed search keeps the grid as it was.
            MessageBox.Show(ex.Message, "世帯主選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        If dgvHome.CurrentRow Is Nothing Then Exit Sub

        ' The copy is made before Close, while Owner is still open. FormName decides which of the
        ' caller's boxes are filled.
        CopyHousehold(Owner, FormName, dgvHome.CurrentRow.DataBoundItem)
        Me.Close()

    End Sub

    ''' <summary>
    ''' The household of this house number copied into the caller as 選択 copies the chosen one: the
    ''' household screen (frmBelcho2) hands its household so to a new record opened from it.
    ''' </summary>
    Friend Shared Sub CopyHouseholdOf(ByVal Owner As Form, ByVal Caller As String, ByVal HouseNo As Long)
        ' SELECT * gives every column the copy may need. No matching row copies nothing. Errors
        ' from Fill are not caught here and reach the caller.
        Dim objDataTable As New DataTable("Believer")
        Dim objDataAdapter As New OleDbDataAdapter("SELECT * FROM Believer WHERE HouseNo = ?", frmSearchMaster.SaraConnection())
        objDataAdapter.SelectCommand.Parameters.AddWithValue("HouseNo", HouseNo)
        objDataAdapter.Fill(objDataTable)
        If objDataTable.DefaultView.Count <> 0 Then CopyHousehold(Owner, Caller, objDataTable.DefaultView(0))
    End Sub

    ''' <summary>Copies a household row into the boxes of the calling form, as the caller that Caller names reads them.</summary>
    Private Shared Sub CopyHousehold(ByVal Owner As Form, ByVal Caller As String, ByVal objRow As DataRowView)
        Dim strSetainushi As String = objRow("FamilyName").ToString & "　" & objRow("Name").ToString

        ' Each caller gets its own set of box names. A Caller not listed falls to Case Else, which
        ' fills only the house number and the joined name.
        Select Case Caller
            Case "frmOldEdit"
                frmSearchMaster.SetCallerText(Owner, "txtFamilyName", strSetainushi)
                frmSearchMaster.SetCallerText(Owner, "txtHholderName", objRow("Name").ToString)
                frmSearchMaster.SetCallerText(Owner, "txtHouseNo", objRow("HouseNo").ToString)
                ' The donor and the old section name are filled only when empty, as frmBelcho3 does.
                If frmSearchMaster.GetCallerText(Owner, "txtDonorName") = "" Then
                    frmSearchMaster.SetCallerText(Owner, "txtDonorName", strSetainushi)
                End If
                frmSearchMaster.SetCallerText(Owner, "txtSectionName", objRow("SectionName").ToString)
                frmSearchMaster.SetCallerText(Owner, "txtSectionCD", objRow("SectionCD").ToString)
                If frmSearchMaster.GetCallerText(Owner, "txtSectionNameOld") = "" Then
                    frmSearchMaster.SetCallerText(Owner, "txtSectionNameOld", objRow("SectionName").ToString)
                End If
                frmSearchMaster.SetCallerText(Owner, "lblAcreCD", objRow("AcreCD").ToString)
                frmSearchMaster.SetCallerText(Owner, "txtAcreName", objRow("AcreName").ToString)
                ' AcreLine and AcreNo are trimmed, which drops padding blanks stored around them.
                frmSearchMaster.SetCallerText(Owner, "txtAcreLine", objRow("AcreLine").ToString.Trim)
                frmSearchMaster.SetCallerText(Owner, "txtAcreNo", objRow("AcreNo").ToString.Trim)
            Case "frmGenzaiEdit"
                ' Here the joined name goes to txtSetainushi, and txtFamilyName gets the family
                ' name alone; for frmOldEdit txtFamilyName takes the joined name.
                frmSearchMaster.SetCallerText(Owner, "txtSetainushi", strSetainushi)
                frmSearchMaster.SetCallerText(Owner, "txtHholderName", objRow("Name").ToString)
                frmSearchMaster.SetCallerText(Owner, "txtHouseNo", objRow("HouseNo").ToString)
                frmSearchMaster.SetCallerText(Owner, "txtSectionName", objRow("SectionName").ToString)
                frmSearchMaster.SetCallerText(Owner, "lblSectionCD", objRow("SectionCD").ToString)
                frmSearchMaster.SetCallerText(Owner, "txtPostalCode", objRow("PostalCode").ToString)
                frmSearchMaster.SetCallerText(Owner, "txtAddress1", objRow("Address1").ToString)
                frmSearchMaster.SetCallerText(Owner, "txtAddress2", objRow("Address2").ToString)
                frmSearchMaster.SetCallerText(Owner, "txtTelephone", objRow("Telephone").ToString)
                frmSearchMaster.SetCallerText(Owner, "txtFamilyName", objRow("FamilyName").ToString)
                frmSearchMaster.SetCallerText(Owner, "txtFamilyNameKana", objRow("FamilyNameKana").ToString)
                frmSearchMaster.SetCallerText(Owner, "lblSetainushiName", objRow("Name").ToString)
            Case "frmMeisaiInput2", "frmOriginalSlip"
                ' For frmOriginalSlip, a non-empty lblHouseNo after the dialog is what makes
                ' btnSelectHuman_Click set lblButtonKB to "1".
                frmSearchMaster.SetCallerText(Owner, "lblHouseNo", objRow("HouseNo").ToString)
                frmSearchMaster.SetCallerText(Owner, "txtSetainushi", strSetainushi)
                ' The original slip's 地区名, a box only this fills (frmMeisaiInput2 has none).
                frmSearchMaster.SetCallerText(Owner, "txtSectionName", objRow("SectionName").ToString)
            Case "frmFileLinkEdit"
                frmSearchMaster.SetCallerText(Owner, "txtHouseNo", objRow("HouseNo").ToString)
                ' frmFileLinkEdit takes the joined name in txtHousehold, not txtSetainushi.
                frmSearchMaster.SetCallerText(Owner, "txtHousehold", strSetainushi)
            Case Else
                frmSearchMaster.SetCallerText(Owner, "txtHouseNo", objRow("HouseNo").ToString)
                frmSearchMaster.SetCallerText(Owner, "txtSetainushi", strSetainushi)
        End Select

    End Sub

    ''' <summary>
    ''' A double click on the header row (index -1) is ignored.
    ''' </summary>
    Private Sub dgvHome_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvHome.CellDoubleClick
        If e.RowIndex >= 0 Then btnSelect.PerformClick()
    End Sub

    ''' <summary>
    ''' Closing without 選択 leaves the caller's boxes untouched.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
