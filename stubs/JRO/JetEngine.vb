' Stand-in for JRO (Microsoft Jet and Replication Objects), of which the program calls only
' JetEngine.CompactDatabase, to back up the Access database into a compacted copy. Here the
' database is the SQLite file that the System.Data.OleDb stand-in (stubs/OleDb) opens, and SQLite's
' VACUUM INTO writes the compacted copy to the destination's Data Source.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Mono.Data.Sqlite

Namespace Global.JRO

    <CoClass(GetType(JetEngineClass))>
    Public Interface JetEngine
        Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
    End Interface

    Public Class JetEngineClass
        Implements JetEngine

        ''' <summary>Fails, as Jet does, when the source is missing or the destination exists.</summary>
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String) Implements JetEngine.CompactDatabase
            Dim strSource As String = New System.Data.OleDb.OleDbConnection(SourceConnection).FilePath
            Dim strDest As String = New System.Data.OleDb.OleDbConnection(Destconnection).FilePath
            If Not File.Exists(strSource) Then Throw New COMException("Could not find file '" & strSource & "'.")
            If File.Exists(strDest) Then Throw New COMException("Database '" & strDest & "' already exists.")
            Using c As New SqliteConnection("Data Source=" & strSource)
                c.Open()
                Using cmd As New SqliteCommand("VACUUM INTO @dest", c)
                    cmd.Parameters.AddWithValue("@dest", strDest)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub
    End Class

End Namespace
