' Declares an empty class and imports the SQL Server client namespace.
Imports System.Data.SqlClient
Public Class dbcontroller

End Class
