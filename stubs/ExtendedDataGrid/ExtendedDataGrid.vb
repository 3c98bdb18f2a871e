' Stand-in for Leadit's ExtendedDataGrid, a grid control of another maker that no registry serves.
' It is a plain Windows Forms DataGrid with the one member this program uses beyond DataGrid's own:
' FullRowSelect, which makes a click on a cell select its whole row. CurrentRowIndex is -1 while the
' bound list has no rows, as on .NET (Mono's DataGrid gives 0 there).
Namespace Global.Leadit.ExtendedDataGrid

    Public Class ExtendedDataGrid
        Inherits System.Windows.Forms.DataGrid

        Private m_FullRowSelect As Boolean

        Public Property FullRowSelect() As Boolean
            Get
                Return m_FullRowSelect
            End Get
            Set(ByVal Value As Boolean)
                m_FullRowSelect = Value
            End Set
        End Property

        Public Shadows Property CurrentRowIndex() As Integer
            Get
                If DataSource IsNot Nothing AndAlso BindingContext IsNot Nothing AndAlso BindingContext(DataSource, DataMember).Count = 0 Then Return -1
                Return MyBase.CurrentRowIndex
            End Get
            Set(ByVal Value As Integer)
                MyBase.CurrentRowIndex = Value
            End Set
        End Property

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If m_FullRowSelect AndAlso CurrentRowIndex >= 0 Then
                Me.Select(CurrentRowIndex)
            End If
        End Sub
    End Class

End Namespace
