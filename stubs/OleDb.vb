' Stand-in for System.Data.OleDb, which Mono leaves unimplemented, and for the Access engine behind
' it, which can't be had here. It holds only the members that QuasaZo calls and hands them on to
' SQLite through Mono.Data.Sqlite; the "?" placeholders take the parameters in the order they were
' added. The connection string's Data Source names the database file; a file that does not exist
' yet is made with the schema in QuasaZo.sql beside the program.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection

        Friend ReadOnly Sqlite As SqliteConnection
        Private ReadOnly DataSource As String

        Public Sub New(ByVal connectionString As String)
            Dim builder As New Common.DbConnectionStringBuilder
            builder.ConnectionString = connectionString
            DataSource = builder("Data Source")
            Sqlite = New SqliteConnection("Data Source=" & DataSource)
        End Sub

        Public Sub Open()
            Dim isNew As Boolean = Not IO.File.Exists(DataSource)
            Sqlite.Open()
            If isNew Then
                Dim schema As String = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "QuasaZo.sql"))
                Using command As New SqliteCommand(schema, Sqlite)
                    command.ExecuteNonQuery()
                End Using
            End If
        End Sub

    End Class

    Public Class OleDbCommand
        Inherits ComponentModel.Component

        Public Connection As OleDbConnection
        Public CommandText As String
        Public ReadOnly Parameters As New OleDbParameterCollection

        Public Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = ToSqlite()
                Return command.ExecuteNonQuery()
            End Using
        End Function

        Friend Function ToSqlite() As SqliteCommand
            Dim command As New SqliteCommand(CommandText, Connection.Sqlite)
            For Each value As Object In Parameters
                command.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            Return command
        End Function

    End Class

    ''' <summary>
    ''' The parameter values in the order they were added; OleDb binds "?" by position, not by name.
    ''' </summary>
    Public Class OleDbParameterCollection
        Inherits Collections.Generic.List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Add(value)
        End Sub

    End Class

    Public Class OleDbDataAdapter

        Public ReadOnly SelectCommand As New OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand.CommandText = selectCommandText
            SelectCommand.Connection = selectConnection
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using command As SqliteCommand = SelectCommand.ToSqlite(), adapter As New SqliteDataAdapter(command)
                Return adapter.Fill(dataSet, srcTable)
            End Using
        End Function

    End Class

End Namespace
