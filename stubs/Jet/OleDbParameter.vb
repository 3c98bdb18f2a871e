' Stand-in for Microsoft Jet's parameters (see OleDbConnection.vb). As with Jet, "?" parameters
' bind by position; the name is not used.
Namespace Global.System.Data.OleDb

    Public Class OleDbParameter

        Public Direction As ParameterDirection = ParameterDirection.Input
        Public Size As Integer
        Public Value As Object
        Friend DbTypeSet As Boolean
        Private m_DbType As DbType = DbType.String

        Public Property DbType() As DbType
            Get
                Return m_DbType
            End Get
            Set(ByVal v As DbType)
                m_DbType = v
                DbTypeSet = True
            End Set
        End Property
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.ObjectModel.Collection(Of OleDbParameter)

        Public Overloads Function Add(ByVal p As OleDbParameter) As OleDbParameter
            MyBase.Add(p)
            Return p
        End Function

        ''' <summary>
        ''' The name is dropped, where the framework's AddWithValue keeps it as the parameter's
        ''' ParameterName.
        ''' </summary>
        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter()
            p.Value = value
            Return Add(p)
        End Function
    End Class

End Namespace
