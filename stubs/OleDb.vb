' Stand-in for the Access database engine (ACE OLE DB, not available here): the OleDb classes the
' program calls, handing on to SQLite through Mono.Data.Sqlite. "Data Source" names the file,
' which must exist; SELECT TOP n becomes LIMIT n; ? and @name parameters bind by position.
Namespace Global.System.Data.OleDb

    Friend Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String
        Friend Sqlite As Mono.Data.Sqlite.SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub Open()
            Dim file As String = ""
            For Each part As String In ConnectionString.Split(";"c)
                Dim pair() As String = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso pair(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    file = pair(1).Trim().Replace("\", "/")
                End If
            Next
            If Not IO.File.Exists(file) Then
                Throw New InvalidOperationException("Could not find file '" & file & "'.")
            End If
            Sqlite = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & file)
            Sqlite.Open()
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Friend Class OleDbParameterCollection
        Inherits List(Of Object)

        Public Sub AddWithValue(name As String, value As Object)
            Add(value)
        End Sub
    End Class

    Friend Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public Property CommandType As CommandType = CommandType.Text
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(commandText As String, connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Friend Function ToSqlite() As Mono.Data.Sqlite.SqliteCommand
            Dim sql As String = Text.RegularExpressions.Regex.Replace(CommandText, "@\w+", "?").Trim().TrimEnd(";"c)
            ' A leading TOP n becomes a trailing LIMIT n, so SELECT TOP 1 * FROM personal ORDER BY
            ' Queue DESC runs as SELECT * FROM personal ORDER BY Queue DESC LIMIT 1.
            Dim top As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(sql, "^(SELECT\s+(?:DISTINCT\s+)?)TOP\s+(\d+)\s", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If top.Success Then
                sql = top.Groups(1).Value & sql.Substring(top.Length) & " LIMIT " & top.Groups(2).Value
            End If
            Dim cmd As New Mono.Data.Sqlite.SqliteCommand(sql, Connection.Sqlite)
            For Each value As Object In Parameters
                cmd.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = value})
            Next
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return ToSqlite().ExecuteNonQuery()
        End Function
    End Class

    Friend Class OleDbDataAdapter
        Private ReadOnly command As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            command = selectCommand
        End Sub

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            ' Open must be called first, because only Open creates the SQLite connection;
            ' OleDbDataAdapter would open a closed connection by itself.
            Return New Mono.Data.Sqlite.SqliteDataAdapter(command.ToSqlite()).Fill(dataSet, srcTable)
        End Function
    End Class
End Namespace
