' Two tests. The first opens the guide window, Form9, from the main form through Session, steps
' through its pages setting values, and checks where those values land on Form1. Its answer is
' queued before Button31 is clicked, so Session's timer hands the modal Form9 to the lambda. The
' second checks ColoredProgressBar's range handling.
Imports System.Drawing
Imports System.IO

Public Class GuideTests

    <Fact>
    Public Sub Guide_fills_the_weight_plan_and_keeps_an_answer_left_at_zero()
        Using s As New Session()
            ' The guide reads its images from the working folder, as the program's own folder does.
            Directory.CreateDirectory(Path.Combine(s.Folder, "tutorial"))
            For Each jpg As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tutorial"))
                File.Copy(jpg, Path.Combine(s.Folder, "tutorial", Path.GetFileName(jpg)))
            Next
            s.Answer(Sub(f)
                         Dim g As Form9 = CType(f, Form9)
                         ' Maps page number to the value put in the guide's single NumericUpDown
                         ' before Button1 advances; other pages keep what it shows.
                         Dim typed As New Dictionary(Of Integer, Decimal) From {{3, 180}, {4, 85}, {5, 78}, {6, 70}, {8, 2200}}
                         For page As Integer = 1 To 20
                             If typed.ContainsKey(page) Then g.NumericUpDown1.Value = typed(page)
                             If page = 5 Then
                                 ' Back to the weight page, which shows 85 again; left at 0 it keeps 85.
                                 g.Button2.PerformClick()
                                 Assert.Equal(85D, g.NumericUpDown1.Value)
                                 g.NumericUpDown1.Value = 0
                                 g.Button1.PerformClick()
                                 ' After the back-and-forward detour, 78 is set again for page 5
                                 ' before the loop's own Button1 click.
                                 g.NumericUpDown1.Value = 78
                             End If
                             g.Button1.PerformClick()
                         Next
                     End Sub)
            s.Click(s.Form.Button31)
            Assert.DoesNotContain(s.Seen, Function(t) t.Contains("Bilder saknas"))
            Assert.Equal("180", s.Form.TextBox9.Text)
            Assert.Equal("85", s.Form.TextBox8.Text)
            Assert.Equal("78", s.Form.TextBox16.Text)
            ' The target weight goes to a NumericUpDown, not a text box, so it is compared as a
            ' decimal.
            Assert.Equal(70D, s.Form.NumericUpDown1.Value)
            Assert.Equal("2200", s.Form.TextBox11.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ColoredProgressBar_keeps_its_range_and_refuses_a_value_past_it()
        Using bar As New ColoredProgressBar()
            bar.BackColor = Color.Red
            bar.ForeColor = Color.Green
            ' Range 10 to 50 and value 30 must all hold, and 51 must throw.
            bar.Maximum = 50
            bar.Minimum = 10
            bar.Value = 30
            Assert.Equal(New Integer() {10, 50, 30}, New Integer() {bar.Minimum, bar.Maximum, bar.Value})
            Assert.Throws(Of ArgumentOutOfRangeException)(Sub() bar.Value = 51)
        End Using
    End Sub

End Class
