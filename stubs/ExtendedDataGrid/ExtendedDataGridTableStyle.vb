' Stand-in for Leadit's ExtendedDataGridTableStyle, the table style of the ExtendedDataGrid stand-in:
' a plain Windows Forms DataGridTableStyle.
Namespace Global.Leadit.ExtendedDataGrid

    Public Class ExtendedDataGridTableStyle
        Inherits System.Windows.Forms.DataGridTableStyle
    End Class

End Namespace
