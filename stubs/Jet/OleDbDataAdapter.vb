' Stand-in for Microsoft Jet's data adapter (see OleDbConnection.vb). Fill opens a closed
' connection for the query and closes it again, as the real adapter does; a missing table or
' another SQLite error throws OleDbException.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter

        Public SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal connection As OleDbConnection)
            SelectCommand = New OleDbCommand()
            SelectCommand.CommandText = selectCommandText
            SelectCommand.Connection = connection
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim opened As Boolean = Not SelectCommand.Connection.IsOpen
            If opened Then SelectCommand.Connection.Open()
            Try
                Using cmd As SqliteCommand = SelectCommand.ToSqlite()
                    Using adapter As New SqliteDataAdapter(cmd)
                        Return adapter.Fill(dataSet, srcTable)
                    End Using
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            Finally
                If opened Then SelectCommand.Connection.Close()
            End Try
        End Function
    End Class

End Namespace
