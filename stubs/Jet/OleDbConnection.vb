' Stand-in for Microsoft Jet (Provider=Microsoft.Jet.OLEDB.4.0), which is Windows-only: Mono's own
' System.Data.OleDb throws "OleDb is not implemented". Compiled into the program off Windows, this
' class replaces System.Data's OleDbConnection and keeps the database in SQLite through
' Mono.Data.Sqlite. The Data Source path names the database file; a missing file is made from
' db.sql, the schema shipped beside the program.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection

        Private ReadOnly m_File As String
        Friend Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            For Each part As String In connectionString.Split(";"c)
                Dim pair() As String = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso pair(0).Trim().ToLowerInvariant() = "data source" Then
                    m_File = pair(1).Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
                End If
            Next
        End Sub

        Friend ReadOnly Property IsOpen() As Boolean
            Get
                Return Sqlite IsNot Nothing
            End Get
        End Property

        Public Sub Open()
            If IsOpen Then Throw New InvalidOperationException("The connection is already open.")
            Dim isNew As Boolean = Not IO.File.Exists(m_File)
            Sqlite = New SqliteConnection("Data Source=" & m_File & ";Version=3;")
            Try
                Sqlite.Open()
                If isNew Then
                    Dim schema As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "db.sql")
                    Using cmd As New SqliteCommand(IO.File.ReadAllText(schema), Sqlite)
                        cmd.ExecuteNonQuery()
                    End Using
                End If
            Catch ex As Exception
                Sqlite.Dispose()
                Sqlite = Nothing
                If isNew Then IO.File.Delete(m_File)
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Sub

        Public Sub Close()
            If IsOpen Then
                Sqlite.Dispose()
                Sqlite = Nothing
            End If
        End Sub
    End Class

End Namespace
