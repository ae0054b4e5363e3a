' Stand-in for JRO (Microsoft Jet and Replication Objects), whose JetEngine compacts a Jet data file into a new file.
' The data file is an SQLite file here (see OleDb.vb), so CompactDatabase writes the compacted copy with VACUUM INTO,
' which leaves the free pages out. As with Jet, the destination must not exist yet.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace JRO

    Public Class JetEngine
        ''' <summary>Writes a compacted copy of the source connection's data file as the destination connection's file.</summary>
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Dim destination As String = OleDb.OleDbConnection.DataSource(Destconnection)
            If File.Exists(destination) Then Throw New IOException("Database already exists: " & destination)
            Dim source As New OleDb.OleDbConnection With {.ConnectionString = SourceConnection}
            source.Open()
            Try
                Using command As SqliteCommand = source.Sqlite.CreateCommand()
                    command.CommandText = "VACUUM INTO ?"
                    command.Parameters.Add(New SqliteParameter With {.Value = destination})
                    command.ExecuteNonQuery()
                End Using
            Finally
                source.Close()
            End Try
        End Sub
    End Class

End Namespace
