' Stand-in for the Access database engine (Microsoft.ACE.OLEDB), a host this machine lacks: the
' OleDb classes and the members the forms call, handing the work to SQLite through
' Mono.Data.Sqlite on the file that the connection string's Data Source names. The forms' SQL runs
' as it is written.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        ''' <summary>
        ''' Takes the Data Source of an OLE DB connection string; the other keys (provider,
        ''' password) are the engine's own. As Access does, it opens only a file that exists.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            Dim source As String = ""
            For Each part As String In connectionString.Split(";"c)
                Dim pair() As String = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso String.Equals(pair(0).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then source = pair(1).Trim()
            Next
            Sqlite = New SqliteConnection("Data Source=" & source & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Sqlite As SqliteCommand
        Public ReadOnly Parameters As OleDbParameterCollection

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Sqlite = New SqliteCommand(commandText, connection.Sqlite)
            Parameters = New OleDbParameterCollection(Sqlite)
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return Sqlite.ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly Command As SqliteCommand

        Friend Sub New(ByVal command As SqliteCommand)
            Me.Command = command
        End Sub

        ''' <summary>
        ''' OLE DB binds "?" placeholders by position and ignores the names, so each value is added
        ''' without its name, in the order of the calls.
        ''' </summary>
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Command.Parameters.Add(New SqliteParameter() With {.Value = value})
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public ReadOnly SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ''' <summary>
        ''' Adds the rows to dataSet's table srcTable, opening the connection for the call when it is
        ''' closed.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using adapter As New SqliteDataAdapter(SelectCommand.Sqlite)
                Return adapter.Fill(dataSet, srcTable)
            End Using
        End Function
    End Class

End Namespace
