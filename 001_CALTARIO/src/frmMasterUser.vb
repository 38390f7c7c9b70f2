Imports System.Data.OleDb

''' <summary>
''' The temple's own record (the first row of MasterUserEntry, the one INIFileRead reads at
''' start-up): shown in the boxes named after its columns and saved by 登録.
''' </summary>
Public Class frmMasterUser

    ''' <summary>
    ''' Each name is both a MasterUserEntry column and, with "txt" in front, the text box that shows
    ''' it; the load and the save both walk this array in the same order, so the SQL's ? markers and
    ''' the parameters added line up.
    ''' </summary>
    Private ReadOnly strFields() As String = Split("Sect,MountainTitle,TempleName,BuddhistTemple,PostalCode,Address1,Address2,Tel1,Tel2,Tel3,Fax1,Fax2,Fax3", ",")
    ''' <summary>
    ''' ID of the row read at load; it stays empty when the table had no row, and 登録 then inserts
    ''' instead of updating.
    ''' </summary>
    Private strID As String = ""

    Private Sub frmMasterUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataTable As New DataTable("MasterUserEntry")

        Try
            objDataAdapter = New OleDbDataAdapter("SELECT * FROM MasterUserEntry", frmSearchMaster.SaraConnection())
            objDataAdapter.Fill(objDataTable)
            ' Only the first row of the default view is used; with no rows the boxes keep their
            ' designer text.
            If objDataTable.DefaultView.Count <> 0 Then
                strID = objDataTable.DefaultView(0)("ID").ToString
                For Each strField As String In strFields
                    frmSearchMaster.SetCallerText(Me, "txt" & strField, objDataTable.DefaultView(0)(strField).ToString)
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "寺院情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegist.Click

        Dim objCommand As New OleDbCommand
        Dim objConnection As OleDbConnection = frmSearchMaster.SaraConnection()

        Try
            If strID = "" Then
                strID = "1"
                ' Space(13) with each blank replaced by "?, " gives thirteen markers, and the
                ' closing "?" is for ID: fourteen markers for thirteen columns plus ID, and the
                ' new row gets ID 1.
                objCommand.CommandText = "INSERT INTO MasterUserEntry (" & Join(strFields, ", ") & ", ID) VALUES (" & Replace(Space(strFields.Length), " ", "?, ") & "?)"
            Else
                ' Joining with " = ?, " and ending with " = ?" gives "Sect = ?, MountainTitle = ?,
                ' … Fax3 = ? WHERE ID = ?".
                objCommand.CommandText = "UPDATE MasterUserEntry SET " & Join(strFields, " = ?, ") & " = ? WHERE ID = ?"
            End If
            For Each strField As String In strFields
                objCommand.Parameters.AddWithValue(strField, frmSearchMaster.GetCallerText(Me, "txt" & strField))
            Next
            ' ID goes last in both statements, matching its place as the last marker.
            objCommand.Parameters.AddWithValue("ID", CInt(strID))
            objCommand.Connection = objConnection
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            ' The prints read the temple's name as TeraName in caltario.ini (frmPrintSara, the week's **寺院名).
            WritePrivateProfileString("Startup", "TeraName", frmSearchMaster.GetCallerText(Me, "txtTempleName"), SaraPath & "\caltario.ini")
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "寺院情報", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            objConnection.Close()
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
