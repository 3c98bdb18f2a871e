''' <summary>
''' The dialogs behind Form1's buttons: help (Form2), the history editors (Form7, Form8), the meal
''' question (Form14), the food and training details (Form11, Form12) and favourite meals (Form15,
''' Form16), with today's intake figures they move. Foods are those of src/db.sql, listed by name:
''' 0 Banan, 1 Havregryn, 3 Mjölk 3%, 6 Ägg; training forms in their order: 2 Löpning, 3 Promenad.
''' </summary>
Public Class DialogTests

    ' Per 100 g, as in src/db.sql: carbohydrate, protein, fat.
    Private Shared ReadOnly Havregryn As Double() = {58, 13, 7}
    Private Shared ReadOnly Banan As Double() = {20, 1.2, 0.3}
    ''' <summary>
    ''' kcal per gram of carbohydrate, protein and fat: Kcal multiplies by these, and the grams view
    ''' divides by them.
    ''' </summary>
    Private Shared ReadOnly PerGram As Double() = {4.1, 4.1, 9.3}

    ' Adds grams of the food in the row to today's intake, choosing the meal in Form14.
    Friend Shared Sub Eat(ByVal s As Session, ByVal row As Integer, ByVal grams As Integer, Optional ByVal meal As String = Nothing)
        ' Button9 shows the food list so that its grid has rows, and CurrentRowIndex picks the
        ' food by its place in name order. The answer handles Form14: when a meal is named, the
        ' radio button with that text is checked; either way OK closes the dialog, and Button11
        ' adds the food.
        s.Form.TabControl1.SelectedTab = s.Form.TabPage6
        s.Click(s.Form.Button9)
        s.Form.ExtendedDataGrid1.CurrentRowIndex = row
        s.Form.NumericUpDown3.Value = grams
        s.Answer(Sub(f)
                     If meal IsNot Nothing Then Session.Controls(Of RadioButton)(f).First(Function(r) r.Text = meal).Checked = True
                     f.DialogResult = DialogResult.OK
                 End Sub)
        s.Click(s.Form.Button11)
    End Sub

    ' Adds minutes of the training form in the row to today's training, with no diary entry.
    Friend Shared Sub Train(ByVal s As Session, ByVal row As Integer, ByVal minutes As Integer)
        ' Two answers in order: OK to the first message after Button20, then No to the diary
        ' question, so the last message is that question.
        s.Form.TabControl1.SelectedTab = s.Form.TabPage7
        s.Click(s.Form.Button17)
        s.Form.ExtendedDataGrid2.CurrentRowIndex = row
        s.Form.NumericUpDown4.Value = minutes
        s.Answer(DialogResult.OK)
        s.Answer(DialogResult.No)
        s.Click(s.Form.Button20)
    End Sub

    ' kcal of each nutrient in grams of a food, rounded as when it is added.
    Private Shared Function Kcal(ByVal food As Double(), ByVal grams As Double) As Double()
        ' The nutrient's grams are rounded to 2 decimals before the factor is applied, and the
        ' kcal are rounded again. For example, 100 g of Havregryn gives 58, 13 and 7 g, and so
        ' 237.8, 53.3 and 65.1 kcal.
        Return {0, 1, 2}.Select(Function(i) Math.Round(Math.Round(food(i) * grams / 100, 2) * PerGram(i), 2)).ToArray()
    End Function

    Private Shared Function Limits(ByVal s As Session) As Double()
        ' The day's limits in kcal. The cases take what is left as the limit minus what is used,
        ' and the percent as used over the limit.
        Return {CDbl(s.Form.TextBox1.Text), CDbl(s.Form.TextBox2.Text), CDbl(s.Form.TextBox3.Text)}
    End Function

    ' "Förbrukat" then "Till godo" for carbohydrate, protein, fat, as shown (1 decimal).
    Private Shared Function Shown(ByVal s As Session) As String
        ' The six texts are joined by ";" so that they compare as one string with the text Figures
        ' builds.
        Return String.Join(";", {s.Form.TextBox19, s.Form.TextBox20, s.Form.TextBox21, s.Form.TextBox22, s.Form.TextBox23, s.Form.TextBox24}.Select(Function(t) t.Text))
    End Function

    Private Shared Function Figures(ByVal used As Func(Of Integer, Double), ByVal left As Func(Of Integer, Double)) As String
        ' This builds the text Shown should give: used, then left, for the three nutrients, each
        ' rounded to one decimal.
        Return String.Join(";", {0, 1, 2}.Select(Function(i) Math.Round(used(i), 1)).Concat({0, 1, 2}.Select(Function(i) Math.Round(left(i), 1))))
    End Function

    Private Shared Function Row(ByVal list As ListView, ByVal first As String) As String
        ' The row is found by its first column. Nothing when there is none, which is how a removal
        ' is proved; otherwise the remaining columns are joined by ";".
        Dim item = list.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(i) i.Text = first)
        Return If(item Is Nothing, Nothing, String.Join(";", item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Skip(1).Select(Function(c) c.Text)))
    End Function

    ' In Form11 or Form12: selects the row named, clicks "Ta bort markerade", then "Stäng".
    Private Shared Sub RemoveRow(ByVal list As ListView, ByVal name As String, ByVal remove As Button, ByVal close As Button)
        ' Only the named row ends up selected, so the remove button acts on that one row.
        For Each item As ListViewItem In list.Items
            item.Selected = item.Text = name
        Next
        remove.PerformClick()
        close.PerformClick()
    End Sub

    ' Clicks a help button and returns the title and text of the help window it opened.
    Private Shared Function Help(ByVal s As Session, ByVal page As TabPage, ByVal b As Button) As String
        s.Form.TabControl1.SelectedTab = page
        s.Click(b)
        ' Single fails when no help window or more than one is open; closing this one keeps the
        ' next call to a single window. The result is "title: text".
        Dim h = Application.OpenForms.OfType(Of Form2)().Single()
        Dim text = h.Text & ": " & h.Label1.Text
        h.Close()
        Return text
    End Function

    <Fact>
    Public Sub Help_button_shows_its_title_and_text_beside_the_program()
        Using s As New Session()
            Dim text = Help(s, s.Form.TabPage2, s.Form.Button38)
            Assert.StartsWith("Kostalternativ: Med kostalternativen", text)
            Assert.Contains("Keto = En kost med största delen fett", text)
            ' Seen may hold at most one entry, so the help click raises nothing else that the
            ' session records.
            Assert.Empty(s.Seen.Skip(1))
        End Using
    End Sub

    <Fact>
    Public Sub Help_texts_follow_weight_plan()
        Using s As New Session()
            ' A height of 180 cm is 1.8 m in the expected BMI. 90 kg gives 27.78 (over 25), 72 kg
            ' gives 22.22 (in between) and 60 kg gives 18.52 (under 20), one case per verdict.
            s.Form.TextBox9.Text = "180"
            For Each w In {90.0, 72.0, 60.0}
                s.Form.TextBox8.Text = CStr(w)
                Dim bmi = Math.Round(w / 1.8 / 1.8, 2)
                Dim verdict = If(bmi > 25, "kan vara överviktig.", If(bmi < 20, "kan vara underviktig.", "antagligen är i god form!"))
                Assert.EndsWith("Ditt BMI ligger på ca " & bmi & ". Det innebär att du " & verdict, Help(s, s.Form.TabPage3, s.Form.Button1))
            Next
            ' The same help button gives one of two texts by TextBox16: 55 gives the
            ' "Förbränningskravet" text and 65 the "Maxförbränningen" one.
            s.Form.TextBox16.Text = "55"
            Assert.StartsWith("Förbränningskrav: Förbränningskravet anger", Help(s, s.Form.TabPage2, s.Form.Button30))
            s.Form.TextBox16.Text = "65"
            Assert.StartsWith("Förbränningskrav: Maxförbränningen anger", Help(s, s.Form.TabPage2, s.Form.Button30))
        End Using
    End Sub

    <Fact>
    Public Sub Training_history_day_set_and_removed_in_Form7()
        Using s As New Session()
            Dim today = Date.Today.ToShortDateString()
            ' Fills Form7 inside the answer: the kcal (left alone when Nothing), the day,
            ' RadioButton2 for removal, and then the given button. Button27 opens the dialog.
            Dim adjust = Sub(kcal As String, day As Date, remove As Boolean, button As Func(Of Form7, Button))
                             s.Answer(Sub(f)
                                          Dim d = CType(f, Form7)
                                          If kcal IsNot Nothing Then d.TextBox1.Text = kcal
                                          d.NumericUpDown2.Value = day.Year : d.NumericUpDown3.Value = day.Month : d.NumericUpDown4.Value = day.Day
                                          d.RadioButton2.Checked = remove
                                          button(d).PerformClick()
                                      End Sub)
                             s.Click(s.Form.Button27)
                         End Sub
            s.Form.TabControl1.SelectedTab = s.Form.TabPage8
            s.Click(s.Form.Button32)
            ' Today's 350 kcal shows in TextBox35 and in the history row; a row for a past day
            ' leaves TextBox35 at 350.
            adjust("350", Date.Today, False, Function(d) d.Button1)
            Assert.Equal("350", s.Form.TextBox35.Text)
            Assert.Equal("350", Row(s.Form.ListView5, today))
            adjust("200", #1/15/2020#, False, Function(d) d.Button1)
            Assert.Equal("350", s.Form.TextBox35.Text)
            Assert.Equal("200", Row(s.Form.ListView5, "2020-01-15"))
            ' Removing today's row sets TextBox35 to 0. With Button2, removal on the past day
            ' leaves its 200 as it was, so that button writes nothing.
            adjust(Nothing, Date.Today, True, Function(d) d.Button1)
            Assert.Equal("0", s.Form.TextBox35.Text)
            Assert.Null(Row(s.Form.ListView5, today))
            adjust("900", #1/15/2020#, True, Function(d) d.Button2)
            Assert.Equal("200", Row(s.Form.ListView5, "2020-01-15"))
            ' Closing the window (Cancel) writes no row.
            s.Click(s.Form.Button27)
            Assert.Equal(1, s.Form.ListView5.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Intake_history_day_set_and_todays_row_removed_in_Form8()
        Using s As New Session()
            ' Havregryn 100 g is eaten first, so Form8 opens with today's kcal, which shown(0)
            ' records: 237.8, 53.3 and 65.1.
            Eat(s, 1, 100)
            Dim today = Date.Today.ToShortDateString()
            Dim shown As New List(Of String)
            Dim adjust = Sub(kcal As String(), day As Date, remove As Boolean)
                             s.Answer(Sub(f)
                                          Dim d = CType(f, Form8)
                                          shown.Add(String.Join(";", d.TextBox1.Text, d.TextBox2.Text, d.TextBox3.Text))
                                          If kcal IsNot Nothing Then d.TextBox1.Text = kcal(0) : d.TextBox2.Text = kcal(1) : d.TextBox3.Text = kcal(2)
                                          d.NumericUpDown2.Value = day.Year : d.NumericUpDown3.Value = day.Month : d.NumericUpDown4.Value = day.Day
                                          d.RadioButton2.Checked = remove
                                          d.Button1.PerformClick()
                                      End Sub)
                             s.Click(s.Form.Button22)
                         End Sub
            Dim totals = Function() String.Join(";", s.Form.TextBox19.Text, s.Form.TextBox20.Text, s.Form.TextBox21.Text)
            s.Form.TabControl1.SelectedTab = s.Form.TabPage4
            s.Click(s.Form.Button33)
            ' Setting today to 600, 400 and 300 replaces the day's figures instead of adding to
            ' them, and the row's total is 1300. A past day's row (170 = 100 + 50 + 20) leaves
            ' today's totals alone.
            adjust({"600", "400", "300"}, Date.Today, False)
            Assert.Equal(String.Join(";", Kcal(Havregryn, 100)), shown(0))
            Assert.Equal("1300;600;400;300", Row(s.Form.ListView6, today))
            Assert.Equal("600;400;300", totals())
            adjust({"100", "50", "20"}, #1/15/2020#, False)
            Assert.Equal("170;100;50;20", Row(s.Form.ListView6, "2020-01-15"))
            Assert.Equal("600;400;300", totals())
            ' Removal takes today's row away and zeroes the day's figures, while the past row
            ' stays.
            adjust(Nothing, Date.Today, True)
            Assert.Null(Row(s.Form.ListView6, today))
            Assert.NotNull(Row(s.Form.ListView6, "2020-01-15"))
            Assert.Equal("0;0;0", totals())
            ' Closing the window (Cancel) writes no row.
            s.Click(s.Form.Button22)
            Assert.Equal(1, s.Form.ListView6.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Food_added_is_listed_with_its_meal_in_food_details()
        Using s As New Session()
            Eat(s, 1, 100, "Lunch")
            ' s.Last is expected as title, text and button joined by " / ", with the kcal figure
            ' given as the sum of Kcal for 100 g of Havregryn.
            Assert.Equal("Intagsjustering / Lade till 100 gram (" & Kcal(Havregryn, 100).Sum() & " kcal) 'Havregryn' till dagens intag. / OK", s.Last)
            ' Banan 150 g, with no meal picked in Form14, is expected under [Frukost]. Each row
            ' shows the grams eaten, then the grams of carbohydrate, protein and fat: 20, 1.2 and
            ' 0.3 per 100 g become 30, 1,8 and 0,45. Button2 closes Form11, and the figures stay
            ' as they were.
            Eat(s, 0, 150)
            Dim listed As New List(Of String)
            s.Answer(Sub(f)
                         listed.AddRange(CType(f, Form11).ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join(";", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(c) c.Text))))
                         CType(f, Form11).Button2.PerformClick()
                     End Sub)
            Dim before = Shown(s)
            s.Form.TabControl1.SelectedTab = s.Form.TabPage4
            s.Click(s.Form.Button42)
            Assert.Equal({"[Lunch]Havregryn;100;58;13;7", "[Frukost]Banan;150;30;1,8;0,45"}, listed)
            Assert.Equal(before, Shown(s))
        End Using
    End Sub

    <Fact>
    Public Sub Food_added_moves_intake_figures_in_kcal_grams_and_percent()
        Using s As New Session()
            ' Each food eaten adds its Kcal to the used figures and takes the same amounts from
            ' what is left of the limits.
            Dim lim = Limits(s)
            Dim k = Kcal(Havregryn, 100)
            Eat(s, 1, 100)
            Assert.Equal(Figures(Function(i) k(i), Function(i) lim(i) - k(i)), Shown(s))
            ' A food whose fat is missing (its boxes empty) is refused and leaves nothing of itself
            ' in the day's sums.
            s.Form.ExtendedDataGrid1.CurrentRowIndex = 0
            ' Two OK answers cover the two messages; the last one says the intake could not be
            ' updated.
            s.Form.TextBox48.Text = ""
            s.Form.TextBox26.Text = ""
            s.Answer(DialogResult.OK)
            s.Answer(DialogResult.OK)
            s.Click(s.Form.Button11)
            Assert.Contains("Det gick inte att uppdatera ditt intag.", s.Last)
            ' After the refusal, Banan 100 g is added normally, so k becomes the sum of both
            ' foods.
            Eat(s, 0, 100)
            k = {0, 1, 2}.Select(Function(i) k(i) + Kcal(Banan, 100)(i)).ToArray()
            Assert.Equal(Figures(Function(i) k(i), Function(i) lim(i) - k(i)), Shown(s))
            ' RadioButton7 shows the same figures in grams, the kcal divided by 4.1 or 9.3, and
            ' RadioButton8 shows them in percent of each limit. The progress bars take that
            ' percent as a whole number.
            s.Form.RadioButton7.Checked = True
            Assert.Equal(Figures(Function(i) k(i) / PerGram(i), Function(i) (lim(i) - k(i)) / PerGram(i)), Shown(s))
            s.Form.RadioButton8.Checked = True
            Assert.Equal(Figures(Function(i) 100 * k(i) / lim(i), Function(i) 100 - 100 * k(i) / lim(i)), Shown(s))
            Assert.Equal({0, 1, 2}.Select(Function(i) CInt(100 * k(i) / lim(i))), {s.Form.ProgressBar1.Value, s.Form.ProgressBar3.Value, s.Form.ProgressBar5.Value})
        End Using
    End Sub

    <Fact>
    Public Sub Eating_past_a_limit_warns_and_leaves_a_negative_balance()
        Using s As New Session()
            Dim lim = Limits(s)
            ' 600 g of Havregryn holds 348 g of carbohydrate, 1426.8 kcal, which is expected to
            ' pass the carbohydrate limit while protein (319.8) and fat (390.6) stay under theirs.
            Dim k = Kcal(Havregryn, 600)
            Eat(s, 1, 600)
            Dim warning = s.Seen.Single(Function(m) m.StartsWith("Intagsöverskridning"))
            Assert.Contains("Du har överskridit ditt tillåtna dagliga intag av kolhydrater med " & Math.Round(k(0) - lim(0), 2) & " kcal!", warning)
            Assert.DoesNotContain("protein", warning)
            Assert.DoesNotContain("fett", warning)
            ' What is left shows as negative, to 1 decimal, while the bar stops at 100; the excess
            ' in the warning is rounded to 2 decimals.
            Assert.Equal(Math.Round(lim(0) - k(0), 1).ToString(), s.Form.TextBox22.Text)
            Assert.Equal(100, s.Form.ProgressBar1.Value)
            ' The next food adds to the day: fat passes its limit too and both are named.
            Dim e = Kcal({0.3, 12.5, 10}, 500)
            Eat(s, 6, 500)
            warning = s.Seen.Last(Function(m) m.StartsWith("Intagsöverskridning"))
            Assert.Contains("kolhydrater med " & Math.Round(k(0) + e(0) - lim(0), 2) & " kcal!", warning)
            Assert.Contains("fett med " & Math.Round(k(2) + e(2) - lim(2), 2) & " kcal!", warning)
            Assert.DoesNotContain("protein", warning)
        End Using
    End Sub

    <Fact>
    Public Sub Food_removed_in_Form11_leaves_todays_intake()
        Using s As New Session()
            Eat(s, 1, 100, "Lunch")
            Eat(s, 0, 200, "Middag")
            ' Removing the lunch row in Form11 takes Havregryn out of today's figures, leaving
            ' Banan 200 g alone (40, 2.4 and 0.6 g). The history cells are parsed back to Double
            ' and compared to 6 decimals.
            s.Answer(Sub(f) RemoveRow(CType(f, Form11).ListView1, "[Lunch]Havregryn", CType(f, Form11).Button1, CType(f, Form11).Button2))
            s.Form.TabControl1.SelectedTab = s.Form.TabPage4
            s.Click(s.Form.Button42)
            Dim lim = Limits(s)
            Dim b = Kcal(Banan, 200)
            Assert.Equal(Figures(Function(i) b(i), Function(i) lim(i) - b(i)), Shown(s))
            s.Click(s.Form.Button33)
            Dim cells = Row(s.Form.ListView6, Date.Today.ToShortDateString()).Split(";"c).Select(Function(c) CDbl(c)).ToArray()
            Assert.Equal(b.Sum(), cells(0), 6)
            Assert.Equal(b(0), cells(1), 6)
            Assert.Equal(b(2), cells(3), 6)
        End Using
    End Sub

    <Fact>
    Public Sub Activity_removed_in_Form12_lowers_todays_training()
        Using s As New Session()
            ' Löpning for 30 minutes at 700 kcal/h is 350, and Promenad for 60 minutes at 280
            ' kcal/h is 280, 630 in all. Removing Löpning in Form12 leaves 280 in TextBox35 and in
            ' today's history row.
            Train(s, 2, 30)
            Train(s, 3, 60)
            Assert.Contains("Dagboksinlägg", s.Last)
            Assert.Equal(CStr(700 * 30 / 60 + 280), s.Form.TextBox35.Text)
            s.Answer(Sub(f) RemoveRow(CType(f, Form12).ListView1, "Löpning", CType(f, Form12).Button1, CType(f, Form12).Button2))
            s.Form.TabControl1.SelectedTab = s.Form.TabPage8
            s.Click(s.Form.Button43)
            Assert.Equal("280", s.Form.TextBox35.Text)
            s.Click(s.Form.Button32)
            Assert.Equal("280", Row(s.Form.ListView5, Date.Today.ToShortDateString()))
        End Using
    End Sub

    <Fact>
    Public Sub Favourite_meal_shows_its_sums_and_is_saved_as_a_food()
        Using s As New Session()
            ' These are set inside the dialog answers and checked after Button39 returns. The
            ' right-click's error is caught and kept so that it can be asserted to be Nothing.
            Dim sums As String = Nothing
            Dim addable As Boolean = True
            Dim rightClick As Exception = Nothing
            s.Form.TabControl1.SelectedTab = s.Form.TabPage6
            s.Click(s.Form.Button9)
            s.Answer(Sub(f)
                         Dim d = CType(f, Form15)
                         d.Button1.PerformClick()
                         ' Two foods go into the new meal, each by typing a filter in TextBox1 and
                         ' clicking Button3: 60 g of Havregryn and 200 g of the food that "Mjölk"
                         ' finds.
                         For Each part In {New With {.Name = "Havregryn", .Grams = 60}, New With {.Name = "Mjölk", .Grams = 200}}
                             d.TextBox1.Text = part.Name
                             d.NumericUpDown1.Value = part.Grams
                             d.Button3.PerformClick()
                         Next
                         ' A filter that matches no food leaves nothing to add to the chosen meal.
                         d.TextBox1.Text = "zzz"
                         ' Setting the index to -1 and then 0 selects the meal anew under the
                         ' "zzz" filter, after which Button3 is expected to be off.
                         d.ListBox1.SelectedIndex = -1
                         d.ListBox1.SelectedIndex = 0
                         addable = d.Button3.Enabled
                         Try
                             s.RightClick(d.ExtendedDataGrid1)
                         Catch ex As Exception
                             rightClick = ex
                         End Try
                         d.Button9.PerformClick()
                         d.Button5.PerformClick()
                     End Sub)
            ' The meal's name is typed first. The next answer reads the fourteen boxes TextBox1 to
            ' TextBox14 by name and closes the window with Cancel.
            s.Type("Lunchlåda")
            s.Answer(Sub(f)
                         sums = String.Join(";", Enumerable.Range(1, 14).Select(Function(i) Session.Controls(Of TextBox)(f).Single(Function(t) t.Name = "TextBox" & i).Text))
                         f.DialogResult = DialogResult.Cancel
                     End Sub)
            s.Click(s.Form.Button39)
            Assert.False(addable)
            Assert.Null(rightClick)
            ' 60 g of oats gives 34.8, 7.8 and 4.2 g, and 200 g of milk at 4.8, 3.4 and 3 per 100
            ' g gives 9.6, 6.8 and 6 g. That makes 44.4, 14.6 and 10.2 g, or 182.04, 59.86 and
            ' 94.86 kcal, 336.76 in all. Each share is one nutrient's kcal over that total, so
            ' carbohydrate is 54.1; 260 is the meal's grams.
            Dim g = {0, 1, 2}.Select(Function(i) Math.Round(Havregryn(i) * 0.6, 2) + Math.Round({4.8, 3.4, 3}(i) * 2, 2)).ToArray()
            Dim kc = {0, 1, 2}.Select(Function(i) Math.Round(g(i) * PerGram(i), 2)).ToArray()
            Dim share = Function(i As Integer) Math.Round(100 * kc(i) / kc.Sum(), 1)
            Assert.Equal(String.Join(";", g(0), kc(0), share(0), 50, g(1), kc(1), share(1), 30, g(2), kc(2), share(2), 20, 260, Math.Round(kc.Sum(), 2)), sums)
            ' The meal is saved as a food, and its boxes show amounts per 100 g: each gram sum
            ' over 260, so 44.4, 14.6 and 10.2 give 17.08, 5.62 and 3.92 in TextBox28, 27 and 26.
            s.Click(s.Form.Button9)
            s.Form.CheckBox8.Checked = True
            s.Form.TextBox40.Text = "Lunchlåda"
            Assert.Equal("Lunchlåda", s.Form.TextBox25.Text)
            Assert.Equal(String.Join(";", g.Select(Function(x) Math.Round(100 * x / 260, 2))), String.Join(";", s.Form.TextBox28.Text, s.Form.TextBox27.Text, s.Form.TextBox26.Text))
        End Using
    End Sub

End Class
