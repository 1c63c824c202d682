' Stand-in for System.Data.OleDb, which Mono does not implement, and for the Jet engine behind it:
' only the members DataBase.vb calls, handing on to SQLite through Mono.Data.Sqlite. The file that
' the connection string names is opened as an SQLite database, and Jet's #...# date literals are
' passed on as string literals.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        Binary = 128
    End Enum

    Public Class OleDbConnection
        Friend ReadOnly sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            sqlite = New SqliteConnection(toSqliteConnectionString(connectionString))
        End Sub

        Public Sub Open()
            sqlite.Open()
        End Sub

        Public Sub Close()
            sqlite.Close()
        End Sub

        ''' <summary>
        ''' "Provider = ...;Data Source = 'file'" becomes "Data Source=file".
        ''' </summary>
        Friend Shared Function toSqliteConnectionString(ByVal connectionString As String) As String
            Return "Data Source=" & Regex.Match(connectionString, "Data Source\s*=\s*'?([^';]*)", RegexOptions.IgnoreCase).Groups(1).Value.Trim()
        End Function

        Friend Shared Function toSqliteSql(ByVal sql As String) As String
            Return Regex.Replace(sql, "#([^#]*)#", "'$1'")
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly command As SqliteCommand

        Friend Sub New(ByVal c As SqliteCommand)
            command = c
        End Sub

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As SqliteParameter
            Return command.Parameters.AddWithValue(name, value)
        End Function

        Public Function Add(ByVal name As String, ByVal type As OleDbType) As SqliteParameter
            ' The type argument is ignored and every parameter is bound as DbType.Binary in this
            ' stub, unlike OleDb, whose Add gives the new parameter the OleDbType passed in.
            Return command.Parameters.Add(name, DbType.Binary)
        End Function
    End Class

    Public Class OleDbCommand
        Private ReadOnly command As SqliteCommand
        Public ReadOnly Parameters As OleDbParameterCollection

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            command = New SqliteCommand(OleDbConnection.toSqliteSql(sql), connection.sqlite)
            Parameters = New OleDbParameterCollection(command)
        End Sub

        ''' <summary>
        ''' This stub's Connection can only be set, while OleDbCommand.Connection can also be read.
        ''' </summary>
        Public WriteOnly Property Connection As OleDbConnection
            Set(ByVal value As OleDbConnection)
                command.Connection = value.sqlite
            End Set
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return command.ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly sql As String
        Private ReadOnly connectionString As String

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            sql = selectCommandText
            connectionString = selectConnectionString
        End Sub

        Public Function Fill(ByVal table As DataTable) As Integer
            Using adapter As New SqliteDataAdapter(OleDbConnection.toSqliteSql(sql), OleDbConnection.toSqliteConnectionString(connectionString))
                Return adapter.Fill(table)
            End Using
        End Function
    End Class
End Namespace
