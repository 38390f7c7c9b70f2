' Stands in for the maker's postal-code dictionary assembly (PostalcodeDictionary.frmPostalCodeSearch;
' its modData is in modData.vb), written from its callers in frmGenzaiEdit, frmBelcho3.3 and clsPostalcode.
' The caller puts the postal code (cmdPostalCode) or the address (cmdAddress) into modData and shows
' frmPostalCodeSearch, which looks it up in the table PostalCode (PostalCode, Address) of
' C:\CALTARIO\PostalcodeDictionary.mdb (a SQLite file, schema in 001_CALTARIO/db) through
' Mono.Data.Sqlite: a code matches its leading digits, hyphens ignored; an address matches when it
' contains the text or begins the text. The user picks a row (double-click, Enter or 選択); the row's
' code and address come back in PostalCodeAcquisition and AddressAcquisition. Cancel leaves them empty.
Imports Mono.Data.Sqlite

Namespace PostalcodeDictionary

    Public Class frmPostalCodeSearch
        Inherits System.Windows.Forms.Form

        Private Const DictionaryFile As String = "C:\CALTARIO\PostalcodeDictionary.mdb"

        Friend WithEvents lvResult As New ListView
        Friend WithEvents btnSelect As New Button
        Friend WithEvents btnCancel As New Button
        Friend lblSearch As New Label

        Public Sub New()
            Text = "郵便番号辞書"
            ClientSize = New Size(520, 330)
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            StartPosition = FormStartPosition.CenterParent
            lblSearch.SetBounds(12, 10, 496, 20)
            lvResult.SetBounds(12, 34, 496, 248)
            lvResult.View = View.Details
            lvResult.FullRowSelect = True
            lvResult.MultiSelect = False
            lvResult.HideSelection = False
            lvResult.Columns.Add("郵便番号", 90)
            lvResult.Columns.Add("住所", 380)
            btnSelect.SetBounds(316, 292, 92, 28)
            btnSelect.Text = "選択"
            btnCancel.SetBounds(416, 292, 92, 28)
            btnCancel.Text = "キャンセル"
            btnCancel.DialogResult = DialogResult.Cancel
            AcceptButton = btnSelect
            CancelButton = btnCancel
            Controls.AddRange(New Control() {lblSearch, lvResult, btnSelect, btnCancel})
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            PostalCodeAcquisition = ""
            AddressAcquisition = ""
            Dim sql As String
            Dim key As String
            If cmdPostalCode <> "" Then
                key = cmdPostalCode.Replace("-", "").Replace("－", "").Replace(" ", "").Trim()
                lblSearch.Text = "郵便番号: " & cmdPostalCode
                sql = "SELECT PostalCode, Address FROM PostalCode WHERE REPLACE(PostalCode, '-', '') LIKE @key || '%' ORDER BY PostalCode, Address"
            Else
                key = If(cmdAddress, "").Trim()
                lblSearch.Text = "住所: " & key
                sql = "SELECT PostalCode, Address FROM PostalCode WHERE Address LIKE '%' || @key || '%' OR @key LIKE Address || '%' ORDER BY PostalCode, Address"
            End If
            If key = "" OrElse Not IO.File.Exists(DictionaryFile) Then
                lblSearch.Text &= If(key = "", "", "   (" & DictionaryFile & " がありません)")
            Else
                Using c As New SqliteConnection("Data Source=" & DictionaryFile)
                    c.Open()
                    Using cmd As New SqliteCommand(sql, c)
                        cmd.Parameters.AddWithValue("@key", key)
                        Using r As SqliteDataReader = cmd.ExecuteReader()
                            While r.Read()
                                lvResult.Items.Add(New ListViewItem(New String() {r(0).ToString(), r(1).ToString()}))
                            End While
                        End Using
                    End Using
                End Using
            End If
            If lvResult.Items.Count = 0 Then
                lblSearch.Text &= "   該当する住所がありません。"
                btnSelect.Enabled = False
            Else
                lvResult.Items(0).Selected = True
                lvResult.Items(0).Focused = True
                ActiveControl = lvResult
            End If
        End Sub

        Private Sub Choose()
            If lvResult.SelectedItems.Count = 0 Then Exit Sub
            PostalCodeAcquisition = lvResult.SelectedItems(0).SubItems(0).Text
            AddressAcquisition = lvResult.SelectedItems(0).SubItems(1).Text
            DialogResult = DialogResult.OK
            Close()
        End Sub

        Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelect.Click
            Choose()
        End Sub

        Private Sub lvResult_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvResult.DoubleClick
            Choose()
        End Sub
    End Class

End Namespace
