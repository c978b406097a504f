' Stand-in for ADOX (Microsoft ADO Ext. for DDL and Security), of which the program calls only
' Catalog.Create to make a new, empty Access database. Here the database is the SQLite file
' that the System.Data.OleDb stand-in (stubs/OleDb) opens: the "Data Source" of the string.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.ADOX

    Public Class Catalog
        ''' <summary>Creates the file; fails, as ADOX does, when it already exists.</summary>
        Public Function Create(ByVal connectString As String) As Object
            Dim path As String = New System.Data.OleDb.OleDbConnection(connectString).FilePath
            If File.Exists(path) Then Throw New Runtime.InteropServices.COMException("Database already exists.")
            SqliteConnection.CreateFile(path)
            ' Write-ahead logging lets the program read on one connection while it writes on another.
            Using c As New SqliteConnection("Data Source=" & path)
                c.Open()
                Using cmd As New SqliteCommand("PRAGMA journal_mode=WAL", c)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Return Nothing
        End Function
    End Class

End Namespace
