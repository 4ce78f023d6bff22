' Stand-in for the Jet OLE DB provider (System.Data.OleDb with Microsoft.Jet.OLEDB.4.0), a Windows part
' that can't be had; Mono's own System.Data.OleDb throws at every call. Compiled into the program so
' that these types stand ahead of System.Data's. It hands on to SQLite through Mono.Data.Sqlite: the
' .mdb files are SQLite files. The Jet database password in the connection strings is left aside,
' since SQLite has none.
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        ''' <summary>Takes the Data Source of a Jet connection string, in either form the program writes.</summary>
        Public Sub New(connectionString As String)
            Dim match = Regex.Match(connectionString, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
            Dim file = match.Groups(1).Value.Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
            Sqlite = New SqliteConnection($"Data Source={file};Version=3;FailIfMissing=True")
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        Public Function AddWithValue(name As String, value As Object) As Object
            Values.Add(If(value, DBNull.Value))
            Return value
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property Connection As OleDbConnection
        Public Property CommandText As String
        Public Property CommandType As CommandType = CommandType.Text
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Function ExecuteNonQuery() As Integer
            Using command = ToSqlite(Connection, CommandText, Parameters)
                Return command.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using command = ToSqlite(Connection, CommandText, Parameters)
                Return command.ExecuteScalar()
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ''' <summary>
        ''' Turns Jet SQL into SQLite's: "Delete * from" loses its star, and the placeholders (? or @name,
        ''' outside quoted text) are bound by position, the first parameter to the first placeholder, as
        ''' OLE DB binds them.
        ''' </summary>
        Friend Shared Function ToSqlite(connection As OleDbConnection, sql As String, parameters As OleDbParameterCollection) As SqliteCommand
            sql = Regex.Replace(sql, "^\s*Delete\s+\*\s+From\b", "Delete From", RegexOptions.IgnoreCase)
            Dim text As New StringBuilder
            Dim placeholders As Integer = 0
            Dim quoted As Boolean = False
            Dim i As Integer = 0
            While i < sql.Length
                Dim c = sql(i)
                If c = "'"c Then quoted = Not quoted
                If Not quoted AndAlso (c = "?"c OrElse (c = "@"c AndAlso i + 1 < sql.Length AndAlso Char.IsLetter(sql(i + 1)))) Then
                    If c = "@"c Then
                        While i + 1 < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i + 1)) OrElse sql(i + 1) = "_"c)
                            i += 1
                        End While
                    End If
                    text.Append("?"c)
                    placeholders += 1
                Else
                    text.Append(c)
                End If
                i += 1
            End While
            Dim command As New SqliteCommand(text.ToString(), connection.Sqlite)
            For index As Integer = 0 To Math.Min(placeholders, parameters.Values.Count) - 1
                command.Parameters.Add(New SqliteParameter With {.Value = parameters.Values(index)})
            Next
            Return command
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly _selectText As String
        Private ReadOnly _connection As OleDbConnection

        Public Sub New(selectText As String, connection As OleDbConnection)
            _selectText = selectText
            _connection = connection
        End Sub

        Public Function Fill(table As DataTable) As Integer
            Using command = OleDbCommand.ToSqlite(_connection, _selectText, New OleDbParameterCollection), adapter As New SqliteDataAdapter(command)
                Return adapter.Fill(table)
            End Using
        End Function
    End Class

End Namespace
