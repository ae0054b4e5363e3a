' Stand-in for System.Data.OleDb with the Jet 4.0 provider (Microsoft.Jet.OLEDB.4.0), which Mono does not have.
' It sits in the global namespace OleDb, so the OleDb.X names in Utilities.DataHelpers bind to it, and holds only
' the members DataHelpers calls. The data file named by Data Source is an SQLite file worked through Mono.Data.Sqlite;
' JetSql turns the Jet SQL the program sends into SQLite's. Failures are written to Trace, since DataHelpers
' swallows them.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String = ""
        Friend Sqlite As SqliteConnection

        ''' <summary>Opens the file named by Data Source; a password is accepted and not used.</summary>
        Public Sub Open()
            Dim path As String = DataSource(ConnectionString)
            If Not File.Exists(path) Then
                Trace.WriteLine("OleDb stand-in: no data file '" & path & "'")
                Throw New FileNotFoundException("Could not find file '" & path & "'.", path)
            End If
            Sqlite = New SqliteConnection("Data Source=" & path)
            Sqlite.Open()
        End Sub

        ''' <summary>The file named by Data Source in a connection string (a \ is read as /).</summary>
        Friend Shared Function DataSource(ByVal connectionString As String) As String
            Dim path As String = ""
            For Each part As String In connectionString.Split(";"c)
                Dim pair() As String = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso pair(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    path = pair(1).Trim().Replace("\"c, "/"c)
                End If
            Next
            Return path
        End Function

        Public Sub Close()
            If Sqlite IsNot Nothing Then
                Sqlite.Close()
                Sqlite = Nothing
            End If
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property CommandText As String = ""
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Function ExecuteNonQuery() As Integer
            Return Run(Function(command) command.ExecuteNonQuery())
        End Function

        Public Function ExecuteScalar() As Object
            Return Run(Function(command) command.ExecuteScalar())
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return Run(Function(command) New OleDbDataReader(command))
        End Function

        ''' <summary>With CloseConnection, closing the reader closes this command's connection.</summary>
        Public Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Dim reader As OleDbDataReader = ExecuteReader()
            If behavior = CommandBehavior.CloseConnection Then reader.Connection = Connection
            Return reader
        End Function

        ''' <summary>Runs the translated text with the ? parameters in order; a failure is traced with the SQL.</summary>
        Friend Function Run(Of T)(ByVal work As Func(Of SqliteCommand, T)) As T
            Dim sql As String = JetSql.Translate(CommandText)
            Using command As SqliteCommand = Connection.Sqlite.CreateCommand()
                command.CommandText = sql
                For Each value As Object In Parameters.Values
                    command.Parameters.Add(New SqliteParameter With {.Value = value})
                Next
                Try
                    Return work(command)
                Catch ex As Exception
                    Trace.WriteLine("OleDb stand-in: " & ex.Message & " in: " & sql)
                    Throw
                End Try
            End Using
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        ''' <summary>Jet binds ? markers by position, so only the order of the values counts.</summary>
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub
    End Class

    ''' <summary>Holds every row at once, so it stays readable after its connection is closed.</summary>
    Public Class OleDbDataReader
        Private ReadOnly _rows As New List(Of Object())
        Private _index As Integer = -1
        Friend Connection As OleDbConnection

        Friend Sub New(ByVal command As SqliteCommand)
            Using reader As SqliteDataReader = command.ExecuteReader()
                While reader.Read()
                    Dim values(reader.FieldCount - 1) As Object
                    reader.GetValues(values)
                    _rows.Add(values)
                End While
            End Using
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return _rows.Count > 0
            End Get
        End Property

        Public Function Read() As Boolean
            _index += 1
            Return _index < _rows.Count
        End Function

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return _rows(_index)(ordinal)
            End Get
        End Property

        Public Sub Close()
            _index = _rows.Count
            If Connection IsNot Nothing Then Connection.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        ''' <summary>Fills by column name, adding the columns the table lacks, as DbDataAdapter.Fill does.</summary>
        Public Function Fill(ByVal table As DataTable) As Integer
            Return SelectCommand.Run(Function(command) New SqliteDataAdapter(command).Fill(table))
        End Function
    End Class

    ''' <summary>The Jet SQL this program sends, in SQLite's words.</summary>
    Friend Module JetSql

        Friend Function Translate(ByVal sql As String) As String
            ' Quoted text and [names] are kept; #date# becomes a text date; IsNull(x) becomes 'null'=typeof(x).
            sql = Regex.Replace(sql, "'[^']*'|""[^""]*""|\[[^\]]*\]|#([^#]*)#|\bIsNull\s*\(", AddressOf TranslateToken, RegexOptions.IgnoreCase)
            ' DELETE * FROM t … and DELETE alias.* FROM t AS alias [JOIN …] WHERE … delete the target table's rows the FROM finds.
            Dim delete As Match = Regex.Match(sql, "^\s*DELETE\s+(?:(\w+)\.)?\*\s+FROM\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If delete.Success Then
                Dim source As String = delete.Groups(2).Value
                Dim table As String = delete.Groups(1).Value
                Dim qualifier As String = table
                If table = "" Then
                    Dim first As Match = Regex.Match(source, "^(\w+)(?:\s+AS\s+(\w+))?", RegexOptions.IgnoreCase)
                    table = first.Groups(1).Value
                    qualifier = If(first.Groups(2).Success, first.Groups(2).Value, table)
                Else
                    Dim named As Match = Regex.Match(source, "(\w+)\s+AS\s+" & Regex.Escape(qualifier) & "\b", RegexOptions.IgnoreCase)
                    If named.Success Then table = named.Groups(1).Value
                End If
                sql = "DELETE FROM " & table & " WHERE rowid IN (SELECT " & qualifier & ".rowid FROM " & source & ")"
            End If
            Return sql
        End Function

        Private Function TranslateToken(ByVal token As Match) As String
            If token.Value.StartsWith("#") Then
                Dim value As String = JetDate(token.Groups(1).Value)
                If value Is Nothing Then
                    Trace.WriteLine("OleDb stand-in: date literal not understood: " & token.Value)
                    Return token.Value
                End If
                Return "'" & value & "'"
            End If
            If token.Value.StartsWith("[") OrElse token.Value.StartsWith("'") OrElse token.Value.StartsWith("""") Then Return token.Value
            Return "'null'=typeof("
        End Function

        ''' <summary>
        ''' A date as Jet reads it: y/m/d when a year of 3 or 4 digits comes first, else m/d/y (d/m/y when
        ''' the month would be over 12); a 2-digit year under 30 is 20xx; the time is optional, with AM/PM.
        ''' The text is written as SQLite stores dates: yyyy-MM-dd HH:mm:ss.
        ''' </summary>
        Private Function JetDate(ByVal text As String) As String
            Dim parts As Match = Regex.Match(text.Trim(), "^(\d+)[/-](\d+)[/-](\d+)(?:\s+(\d+):(\d+)(?::(\d+))?\s*([AP]M)?)?$", RegexOptions.IgnoreCase)
            If Not parts.Success Then Return Nothing
            Dim numbers(5) As Integer
            For index As Integer = 0 To 5
                Integer.TryParse(parts.Groups(index + 1).Value, numbers(index))
            Next
            Dim year As Integer = numbers(2), month As Integer = numbers(0), day As Integer = numbers(1)
            If parts.Groups(1).Value.Length > 2 Then
                year = numbers(0) : month = numbers(1) : day = numbers(2)
            ElseIf month > 12 Then
                month = numbers(1) : day = numbers(0)
            End If
            If year < 100 Then year += If(year < 30, 2000, 1900)
            Dim hour As Integer = numbers(3) Mod 12
            If parts.Groups(7).Value.ToUpperInvariant() = "PM" Then hour += 12
            If parts.Groups(7).Value = "" Then hour = numbers(3)
            Try
                Return New DateTime(year, month, day, hour, numbers(4), numbers(5)).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            Catch ex As ArgumentOutOfRangeException
                Return Nothing
            End Try
        End Function

    End Module

End Namespace
