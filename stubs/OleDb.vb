' Stand-in for the System.Data.OleDb classes that the program calls. Mono's OleDb throws
' NotImplementedException, so these hand the program's Access/Jet SQL on to SQLite through
' Mono.Data.Sqlite, on the file that the connection string's Data Source names. "?" marks are
' bound by position, as OLE DB binds them. Compiled into the program, so that its names win over
' System.Data's.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Sqlite = New SqliteConnection(connectionString)
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of Object)

        ' OLE DB binds by position: the name is not used.
        Public Sub AddWithValue(ByVal name As String, ByVal value As Object)
            Add(value)
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly CommandText As String
        Friend ReadOnly Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using Cmd As SqliteCommand = ToSqlite()
                Return Cmd.ExecuteNonQuery()
            End Using
        End Function

        Friend Function ToSqlite() As SqliteCommand
            ' Jet's SELECT TOP n is SQLite's LIMIT n.
            Dim sql As String = Regex.Replace(CommandText, "^\s*SELECT\s+TOP\s+(\d+)\s+(.*?)[\s;]*$", "SELECT $2 LIMIT $1;",
                                              RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            ' SQLite takes no table name before a column that an UPDATE sets.
            If sql.TrimStart().StartsWith("UPDATE", StringComparison.OrdinalIgnoreCase) Then
                sql = Regex.Replace(sql, "(\bSET\s+|,\s*)[^\W\d]\w*\.([^\W\d]\w*\s*=)", "$1$2", RegexOptions.IgnoreCase)
            End If
            Dim Cmd As New SqliteCommand(sql, Connection.Sqlite)
            For Each value As Object In Parameters
                Cmd.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            Return Cmd
        End Function
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable
        Public ReadOnly Property SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Using Adapter As New SqliteDataAdapter(SelectCommand.ToSqlite())
                Return Adapter.Fill(dataTable)
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            SelectCommand.Connection.Sqlite.Dispose()
        End Sub
    End Class
End Namespace
