' Stands in for DAO's DBEngine (DAO.DBEngine.CompactDatabase), written from clsDatabase_Utility. The
' databases here are SQLite files (see stubs/OleDb), so compacting is SQLite's VACUUM INTO: the source
' (as Jet does, the name may leave out ".mdb") is written compacted into the destination, which must
' not exist yet.
Imports Mono.Data.Sqlite

Namespace DAO

    Public Class DBEngine

        Public Sub CompactDatabase(ByVal SrcName As String, ByVal DstName As String)
            If Not IO.File.Exists(SrcName) AndAlso IO.File.Exists(SrcName & ".mdb") Then SrcName &= ".mdb"
            If Not IO.File.Exists(SrcName) Then Throw New IO.FileNotFoundException("Could not find file '" & SrcName & "'.", SrcName)
            If IO.File.Exists(DstName) Then Throw New IO.IOException("Database '" & DstName & "' already exists.")
            Using c As New SqliteConnection("Data Source=" & SrcName)
                c.Open()
                Using cmd As New SqliteCommand("VACUUM INTO @dst", c)
                    cmd.Parameters.AddWithValue("@dst", DstName)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

    End Class

End Namespace
