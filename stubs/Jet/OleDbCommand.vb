' Stand-in for Microsoft Jet's commands (see OleDbConnection.vb). It hands the SQL to SQLite and
' takes dates the way Jet does for this program's SQL: Date/Time values are kept as the text
' "yyyy-MM-dd HH:mm:ss" (SQLite gives a DATETIME column back as System.DateTime), a time alone lies
' on 1899-12-30, and #y/m/d# literals in the SQL text become such text.
Imports Mono.Data.Sqlite
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand

        Public Connection As OleDbConnection
        Public CommandText As String
        Public CommandType As CommandType = CommandType.Text
        Public ReadOnly Parameters As New OleDbParameterCollection()

        Private Const Stored As String = "yyyy-MM-dd HH:mm:ss"
        Private Shared ReadOnly JetDay As New Date(1899, 12, 30)
        Private Shared ReadOnly TimeForms() As String = {"H:mm", "H:mm:ss"}

        Public Function ExecuteNonQuery() As Integer
            Try
                Using cmd As SqliteCommand = ToSqlite()
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Friend Function ToSqlite() As SqliteCommand
            If Connection Is Nothing OrElse Not Connection.IsOpen Then Throw New InvalidOperationException("The connection is not open.")
            Dim cmd As New SqliteCommand(DateLiterals(CommandText), Connection.Sqlite)
            For Each p As OleDbParameter In Parameters
                cmd.Parameters.Add(New SqliteParameter() With {.Value = JetValue(p)})
            Next
            Return cmd
        End Function

        ' #2026/1/31# outside quoted text becomes '2026-01-31 00:00:00'.
        Private Shared Function DateLiterals(ByVal sql As String) As String
            Return Regex.Replace(sql, "'[^']*'|#([^#']+)#", Function(m As Match) If(m.Groups(1).Success, "'" & ToDate(m.Groups(1).Value, True).ToString(Stored, CultureInfo.InvariantCulture) & "'", m.Value))
        End Function

        Private Shared Function JetValue(ByVal p As OleDbParameter) As Object
            Dim v As Object = p.Value
            If v Is Nothing OrElse v Is DBNull.Value Then Return DBNull.Value
            Dim asDate As Boolean = p.DbTypeSet AndAlso (p.DbType = DbType.Date OrElse p.DbType = DbType.Time OrElse p.DbType = DbType.DateTime)
            If TypeOf v Is TimeSpan Then Return JetDay.Add(CType(v, TimeSpan)).ToString(Stored, CultureInfo.InvariantCulture)
            If TypeOf v Is Date Then Return CDate(v).ToString(Stored, CultureInfo.InvariantCulture)
            If TypeOf v Is String Then
                Dim d As Date = ToDate(CStr(v), asDate)
                If d <> Date.MinValue Then Return d.ToString(Stored, CultureInfo.InvariantCulture)
                Return v
            End If
            If Not p.DbTypeSet Then Return v
            Select Case p.DbType
                Case DbType.Int16 : Return Convert.ToInt16(v)
                Case DbType.Int32 : Return Convert.ToInt32(v)
                Case DbType.Double : Return Convert.ToDouble(v)
            End Select
            Return v
        End Function

        ' A text that Jet takes as a date or a time; Date.MinValue where it is none. Where the value
        ' must be a date (mustBe), text that is no date throws, as Jet refuses it.
        Private Shared Function ToDate(ByVal s As String, ByVal mustBe As Boolean) As Date
            Dim d As Date
            Dim culture As CultureInfo = CultureInfo.CurrentCulture
            Dim days() As String = {"yyyy/M/d", "yyyy-M-d", "yyyy/M/d H:mm:ss", "yyyy-M-d H:mm:ss"}
            s = s.Trim()
            If Date.TryParseExact(s, TimeForms, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return JetDay.Add(d.TimeOfDay)
            If Date.TryParseExact(s, days, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            If Date.TryParseExact(s, culture.DateTimeFormat.ShortDatePattern, culture, DateTimeStyles.None, d) Then Return d
            If mustBe Then
                If Date.TryParse(s, culture, DateTimeStyles.None, d) Then Return d
                Throw New OleDbException("Data type mismatch in criteria expression: '" & s & "'.", Nothing)
            End If
            Return Date.MinValue
        End Function
    End Class

End Namespace
