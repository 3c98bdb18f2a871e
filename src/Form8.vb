Public Class Form8

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Fills the boxes from kcal(0) carbohydrate, kcal(1) protein and kcal(2) fat.
    ''' </summary>
    Public Sub setkcal(ByVal kcal() As Double)
        TextBox1.Text = Math.Round(kcal(0), 2)
        TextBox2.Text = Math.Round(kcal(1), 2)
        TextBox3.Text = Math.Round(kcal(2), 2)
    End Sub

End Class
