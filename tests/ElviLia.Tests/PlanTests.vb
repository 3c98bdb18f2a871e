''' <summary>
''' Tests that drive the weight-plan figures by typing into Form1's controls through a fresh Session
''' per test and reading back the text boxes, spinners and calendar that the form recomputes. Plan
''' types height, weight and goal on TabPage3, and each later change of days, rate, date, goal or
''' burn base is expected to update the others. Refused input is checked through Session.Last, the
''' text of the latest message box Session answered, and by showing that the earlier figure is kept.
''' Number texts parse under the sv-SE culture that Session sets.
''' </summary>
Public Class PlanTests

    ' Height, weight and goal weight typed on the Viktplan tab, as a user types them.
    Private Shared Sub Plan(ByVal s As Session, ByVal height As String, ByVal weight As String, ByVal goal As String)
        ' The tab is selected before typing, and DoEvents then runs any queued messages, so the
        ' handlers have run before the caller reads results.
        s.Form.TabControl1.SelectedTab = s.Form.TabPage3
        s.Form.TextBox9.Text = height
        s.Form.TextBox8.Text = weight
        s.Form.TextBox16.Text = goal
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' CDbl uses the current sv-SE culture, so a figure such as "24,69" parses with its comma;
    ''' empty or non-numeric text throws.
    ''' </summary>
    Private Shared Function Num(ByVal t As TextBox) As Double
        Return CDbl(t.Text)
    End Function

    <Fact>
    Public Sub Weight_plan_gives_BMI_difference_days_rate_and_burn_requirement()
        Using s As New Session()
            Plan(s, "180", "80", "75")
            ' BMI is weight over height in metres squared, rounded to two places: 80 / 3,24 gives
            ' 24,69.
            Assert.Equal(Math.Round(80 / 1.8 ^ 2, 2), Num(s.Form.TextBox7))
            Assert.Equal(-5.0, Num(s.Form.TextBox17))
            Assert.Equal(Math.Round(75 / 1.8 ^ 2, 2), Num(s.Form.TextBox15))
            s.Form.NumericUpDown1.Value = 70
            ' The weekly rate is the difference spread over the days, times 7: 5 / 70 * 7 = 0,5 kg
            ' a week.
            Assert.Equal(5 / 70 * 7, CDbl(s.Form.NumericUpDown2.Value), 6)
            Assert.Equal(Today.AddDays(70), s.Form.MonthCalendar1.SelectionStart)
            ' The burn figure is 2500 plus 7000 per kilogram spread over the days: 2500 + 35000 /
            ' 70 = 3000.
            Assert.Equal(Math.Round(2500 + 7000 * 5 / 70), Num(s.Form.TextBox30))
            ' Setting the rate drives the days back: 5 kg at 1 kg a week is 35 days, and the burn
            ' becomes 2500 + 1000 = 3500.
            s.Form.NumericUpDown2.Value = 1D
            Assert.Equal(35D, s.Form.NumericUpDown1.Value)
            Assert.Equal(Today.AddDays(35), s.Form.MonthCalendar1.SelectionStart)
            Assert.Equal(Math.Round(2500 + 7000 * 5 / 35), Num(s.Form.TextBox30))
            ' Picking a date also drives the days, here 50, and the rate follows as 5 / 50 * 7 =
            ' 0,7.
            s.Form.MonthCalendar1.SetDate(Today.AddDays(50))
            Application.DoEvents()
            Assert.Equal(50D, s.Form.NumericUpDown1.Value)
            Assert.Equal(5 / 50 * 7, CDbl(s.Form.NumericUpDown2.Value), 6)
            ' A date past the day spinner's 9999 days leaves the plan as it was.
            s.Form.MonthCalendar1.SetDate(Today.AddDays(10000))
            Application.DoEvents()
            Assert.Equal(50D, s.Form.NumericUpDown1.Value)
        End Using
    End Sub

    <Fact>
    Public Sub Burn_figure_is_a_requirement_for_loss_a_maximum_for_gain_and_zero_to_keep()
        Using s As New Session()
            Plan(s, "180", "80", "83")
            ' Goal 83 against weight 80 is a 3 kg gain, so the figure becomes a maximum: 2500 -
            ' 21000 / 84 = 2250.
            s.Form.NumericUpDown1.Value = 84
            Assert.Equal("Maxtillåten förbränning:", s.Form.Label61.Text)
            Assert.Equal(2500 - Math.Round(7000 * 3 / 84), Num(s.Form.TextBox30))
            ' With CheckBox3 set, NumericUpDown5's 100 is taken off the figure as well, giving
            ' 2150 for this gain.
            s.Form.CheckBox3.Checked = True
            s.Form.NumericUpDown5.Value = 100
            Assert.Equal(2500 - Math.Round(7000 * 3 / 84 + 100), Num(s.Form.TextBox30))
            s.Form.TextBox16.Text = "75"
            Assert.Equal(84D, s.Form.NumericUpDown1.Value)
            Assert.Equal("Förbränningskrav/dag:", s.Form.Label61.Text)
            ' For a loss the 100 is subtracted after the requirement: 2500 + 35000 / 84 - 100
            ' rounds to 2817.
            Assert.Equal(Math.Round(2500 + 7000 * 5 / 84 - 100), Num(s.Form.TextBox30))
            Assert.Equal(Num(s.Form.TextBox30) - Num(s.Form.TextBox35), Num(s.Form.TextBox33))
            ' When the goal equals the weight there is nothing to gain or lose, so the figure is
            ' 0.
            s.Form.TextBox16.Text = "80"
            Assert.Equal("0", s.Form.TextBox30.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Plan_keeps_its_figures_where_it_cannot_compute_new_ones()
        Using s As New Session()
            Plan(s, "180", "80", "75")
            s.Form.NumericUpDown1.Value = 70
            Dim burn = s.Form.TextBox30.Text
            ' A burn base that does not parse leaves the earlier burn figure in place.
            s.Form.TextBox11.Text = "25x"
            Assert.Equal(burn, s.Form.TextBox30.Text)
            ' 20 kg in one day is 140 kg a week, past the rate spinner's maximum.
            s.Form.TextBox16.Text = "60"
            s.Form.NumericUpDown1.Value = 1
            ' The goal change at 70 days sets the rate to 2 kg a week; that rate stays when 1 day
            ' is refused.
            Assert.Equal(20 / 70 * 7, CDbl(s.Form.NumericUpDown2.Value), 6)
            ' Height that does not parse keeps the BMI of 24,69.
            s.Form.TextBox9.Text = "abc"
            Assert.Equal(Math.Round(80 / 1.8 ^ 2, 2), Num(s.Form.TextBox7))
            ' Height 0 shows 0 for both BMIs instead of dividing by zero.
            s.Form.TextBox9.Text = "0"
            Assert.Equal("0", s.Form.TextBox7.Text)
            Assert.Equal("0", s.Form.TextBox15.Text)
            s.Form.NumericUpDown2.Value = 0D
            Assert.Equal(0D, s.Form.NumericUpDown1.Value)
        End Using
    End Sub

    <Fact>
    Public Sub BMI_help_tells_under_normal_and_over_weight()
        Using s As New Session()
            ' Each pair gives the weight, typed as both weight and goal, and a word the help must
            ' contain; the BMIs are 16,98, 23,15 and 27,78.
            For Each c In {({"55", "underviktig"}), ({"75", "god form"}), ({"90", "överviktig"})}
                Plan(s, "180", c(0), c(0))
                Dim before = Application.OpenForms.OfType(Of Form2)().ToList()
                s.Form.Button1.PerformClick()
                s.Form.Button2.PerformClick()
                Dim helps = Application.OpenForms.OfType(Of Form2)().Except(before).ToList()
                Assert.Equal(2, helps.Count)
                Assert.All(helps, Sub(h) Assert.Contains(c(1), h.Label1.Text))
                ' Only the first help window is checked for the BMI, formatted by CStr with the
                ' sv-SE comma.
                Assert.Contains(CStr(Math.Round(CDbl(c(0)) / 1.8 ^ 2, 2)), helps(0).Label1.Text)
                helps.ForEach(Sub(h) h.Dispose())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Diet_phase_follows_the_goal()
        Using s As New Session()
            Plan(s, "180", "80", "75")
            Assert.True(s.Form.RadioButton3.Checked)
            Assert.Contains("Fas: DIET ", s.Form.StatusBar1.Panels(0).Text)
            ' A goal below the weight selects the diet phase, with shares 35, 40 and 25 in
            ' TextBox12 to TextBox14.
            Assert.Equal({"35", "40", "25"}, {s.Form.TextBox12.Text, s.Form.TextBox13.Text, s.Form.TextBox14.Text})
            ' TextBox5 comes from the second share over 4,1: 0,4 * 2500 / 4,1.
            Assert.Equal(0.4 * 2500 / 4.1, Num(s.Form.TextBox5), 6)
            s.Form.TextBox16.Text = "85"
            Assert.True(s.Form.RadioButton1.Checked)
            Assert.Contains("Fas: BULK ", s.Form.StatusBar1.Panels(0).Text)
            Assert.Equal({"40", "30", "30"}, {s.Form.TextBox12.Text, s.Form.TextBox13.Text, s.Form.TextBox14.Text})
            ' TextBox6 comes from the third share over 9,3.
            Assert.Equal(0.3 * 2500 / 9.3, Num(s.Form.TextBox6), 6)
            s.Form.TextBox11.Text = "3000"
            Assert.Equal(3000.0, Num(s.Form.TextBox10), 6)
            ' TextBox4 follows the first share over 4,1, based on the new 3000.
            Assert.Equal(0.4 * 3000 / 4.1, Num(s.Form.TextBox4), 6)
            Assert.Equal(12, s.Form.TrackBar1.Value)
        End Using
    End Sub

    <Fact>
    Public Sub Keto_low_carb_and_custom_diet_change_the_split()
        Using s As New Session()
            Plan(s, "180", "80", "75")
            s.Form.CheckBox1.Checked = True
            Assert.Contains("Fas: KETODIET ", s.Form.StatusBar1.Panels(0).Text)
            Assert.Equal({"0", "30", "70"}, {s.Form.TextBox12.Text, s.Form.TextBox13.Text, s.Form.TextBox14.Text})
            Assert.Equal(0.7 * 2500 / 9.3, Num(s.Form.TextBox6), 6)
            Assert.Equal(0.0, Num(s.Form.TextBox1))
            ' The diet checkboxes exclude each other: checking one clears the other.
            s.Form.CheckBox2.Checked = True
            Assert.False(s.Form.CheckBox1.Checked)
            Assert.Contains("Fas: LÅGKOLHYDRATSDIET ", s.Form.StatusBar1.Panels(0).Text)
            Assert.Equal({"10", "60", "30"}, {s.Form.TextBox12.Text, s.Form.TextBox13.Text, s.Form.TextBox14.Text})
            s.Form.CheckBox4.Checked = True
            Assert.False(s.Form.CheckBox2.Checked)
            Assert.Contains("Fas: ANPASSAD DIET ", s.Form.StatusBar1.Panels(0).Text)
            ' Only the custom diet makes the shares editable; clearing it returns to the phase's
            ' shares and makes them read-only again.
            Assert.False(s.Form.TextBox12.ReadOnly)
            s.Form.TextBox12.Text = "25"
            s.Form.TextBox13.Text = "45"
            Assert.Equal(0.25 * 2500 / 4.1, Num(s.Form.TextBox4), 6)
            ' TextBox2 is the second share of 2500 with no divisor: 0,45 * 2500 = 1125.
            Assert.Equal(0.45 * 2500, Num(s.Form.TextBox2), 6)
            s.Form.CheckBox4.Checked = False
            Assert.Contains("Fas: DIET ", s.Form.StatusBar1.Panels(0).Text)
            Assert.True(s.Form.TextBox12.ReadOnly)
        End Using
    End Sub

    <Fact>
    Public Sub Custom_split_outside_0_to_100_or_not_summing_to_100_is_refused()
        Using s As New Session()
            Plan(s, "180", "80", "75")
            s.Form.TabControl1.SelectedTab = s.Form.TabPage2
            s.Form.CheckBox4.Checked = True
            ' A share of 150 is refused, and TextBox4 keeps the 35-share value, 0,35 * 2500 / 4,1.
            s.Form.TextBox12.Text = "150"
            Assert.Contains("mellan 0 och 100", s.Last)
            Assert.Equal(0.35 * 2500 / 4.1, Num(s.Form.TextBox4), 6)
            ' Favourite meals take the split as their goal: an empty share is refused there too.
            s.Form.TextBox12.Text = ""
            s.Form.TabControl1.SelectedTab = s.Form.TabPage6
            ' With no answers queued, Session's timer closes each message box with Cancel.
            s.Click(s.Form.Button9)
            s.Click(s.Form.Button39)
            Assert.Contains("Ogiltig E%", s.Last)
            Assert.Empty(Application.OpenForms.OfType(Of Form15)())
            s.Form.TabControl1.SelectedTab = s.Form.TabPage2
            ' A share of 20 beside the unchanged other shares does not reach 100, so leaving the
            ' tab is refused and TabPage2 stays selected.
            s.Form.TextBox12.Text = "20"
            s.Form.TabControl1.SelectedTab = s.Form.TabPage3
            Application.DoEvents()
            Assert.Contains("måste bli 100", s.Last)
            Assert.Same(s.Form.TabPage2, s.Form.TabControl1.SelectedTab)
        End Using
    End Sub

    <Fact>
    Public Sub Phase_against_the_goal_is_refused()
        Using s As New Session()
            Plan(s, "180", "80", "75")
            ' With a 5 kg loss set, picking RadioButton2 is refused and the diet phase,
            ' RadioButton3, comes back.
            s.Form.RadioButton2.Checked = True
            Assert.Contains("viktminskning på 5 kg", s.Last)
            Assert.True(s.Form.RadioButton3.Checked)
            s.Form.RadioButton1.Checked = True
            Assert.Contains("Inkonsekvent viktmål", s.Last)
            Assert.True(s.Form.RadioButton3.Checked)
            ' A goal equal to the weight selects RadioButton2, and choosing the diet phase is then
            ' refused.
            s.Form.TextBox16.Text = "80"
            Assert.True(s.Form.RadioButton2.Checked)
            s.Form.RadioButton3.Checked = True
            Assert.Contains("inte angett någon målvikt", s.Last)
            Assert.True(s.Form.RadioButton2.Checked)
            Assert.Contains("Fas: NORMAL ", s.Form.StatusBar1.Panels(0).Text)
        End Using
    End Sub

End Class
