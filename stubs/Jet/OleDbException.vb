' Stand-in for Microsoft Jet's error type (see OleDbConnection.vb): an error from SQLite surfaces
' as OleDbException with SQLite's message, as the program's Catch clauses expect.
Namespace Global.System.Data.OleDb

    Public Class OleDbException
        Inherits Exception

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

End Namespace
