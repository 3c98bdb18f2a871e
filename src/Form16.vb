''' <summary>
''' Shows the sums of a favourite meal: grams and kcal of each nutrient, its share of the meal's
''' energy and the goal share from the diet tab.
''' </summary>
Public Class Form16

    Public Sub New(ByVal favname As String, ByVal grams As Double, ByVal k As Double, ByVal p As Double, ByVal f As Double, ByVal kegoal As Double, ByVal pegoal As Double, ByVal fegoal As Double)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Converted and rounded as when a dish is added to today's intake.
        Dim kkcal As Double = System.Math.Round(k * carb_kcal, 2)
        Dim pkcal As Double = System.Math.Round(p * prot_kcal, 2)
        Dim fkcal As Double = System.Math.Round(f * fat_kcal, 2)
        Dim totkcal As Double = System.Math.Round(kkcal + pkcal + fkcal, 2)

        Label1.Text = favname

        TextBox1.Text = CStr(k)
        TextBox2.Text = CStr(kkcal)
        TextBox3.Text = CStr(percent(kkcal, totkcal))
        TextBox4.Text = CStr(kegoal)

        TextBox5.Text = CStr(p)
        TextBox6.Text = CStr(pkcal)
        TextBox7.Text = CStr(percent(pkcal, totkcal))
        TextBox8.Text = CStr(pegoal)

        TextBox9.Text = CStr(f)
        TextBox10.Text = CStr(fkcal)
        TextBox11.Text = CStr(percent(fkcal, totkcal))
        TextBox12.Text = CStr(fegoal)

        TextBox13.Text = CStr(grams)
        TextBox14.Text = CStr(totkcal)
    End Sub

    ''' <summary>
    ''' Share of the total energy in percent, rounded to 1 decimal. 0 when there is no energy.
    ''' </summary>
    Private Function percent(ByVal kcal As Double, ByVal totkcal As Double) As Double
        If totkcal > 0 Then Return System.Math.Round(kcal / totkcal * 100, 1)
        Return 0
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
