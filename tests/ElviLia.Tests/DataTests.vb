Imports System.IO

''' <summary>
''' Drives Form1's stored data through the form itself: each case opens a Session, picks a tab,
''' clicks buttons and reads back the lists and grids. Message boxes and dialogs are met by Answer
''' or Type calls placed before the click that raises them, and s.Last holds the text of the latest
''' message for the asserts.
''' </summary>
Public Class DataTests

    <Fact>
    Public Sub Weight_added_and_removed()
        Using s As New Session()
            s.Form.TabControl1.SelectedTab = s.Form.TabPage5
            ' The weight is entered with a decimal comma, and both the row and TextBox37 are
            ' expected to show that same text.
            s.Click(s.Form.Button13)
            s.Type("81,5")
            s.Click(s.Form.Button6)
            Assert.Equal({Date.Today.ToShortDateString() & " | 81,5"}, Rows(s.Form.ListView1))
            s.Form.ListView1.Items(0).Selected = True
            Application.DoEvents()
            ' Selecting the row copies its weight into TextBox37; DoEvents lets the selection
            ' handler run before the check.
            Assert.Equal("81,5", s.Form.TextBox37.Text)
            ' Answering No to the delete question keeps the row; only the Yes below removes it.
            s.Answer(DialogResult.No)
            s.Click(s.Form.Button7)
            Assert.Equal(1, s.Form.ListView1.Items.Count)
            s.Form.ListView1.Items(0).Selected = True
            s.Answer(DialogResult.Yes)
            s.Click(s.Form.Button7)
            Assert.Equal(0, s.Form.ListView1.Items.Count)
            ' Text that is no number makes Button6 show the "Ogiltig vikt" message, answered with
            ' OK, and the list stays empty.
            s.Type("abc")
            s.Answer(DialogResult.OK)
            s.Click(s.Form.Button6)
            Assert.Contains("Ogiltig vikt", s.Last)
            Assert.Equal(0, s.Form.ListView1.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Weight_log_period_filter_shows_only_the_days_inside_it()
        Using s As New Session()
            s.Form.TabControl1.SelectedTab = s.Form.TabPage5
            s.Click(s.Form.Button13)
            s.Type("81,5")
            s.Click(s.Form.Button6)
            s.Form.TabControl1.SelectedTab = s.Form.TabPage3
            s.Form.TextBox8.Text = "80"
            ' Saving weight 80 on TabPage3 with Button34 writes into the same day's log, so
            ' TabPage5 then shows 80 instead of 81,5 and still has one row.
            s.Click(s.Form.Button34)
            ' The day's weight replaces the one stored before it.
            Assert.Equal({Date.Today.ToShortDateString() & " | 80"}, Rows(s.Form.ListView1))
            s.Form.TabControl1.SelectedTab = s.Form.TabPage5
            ' With CheckBox13 on, Button49 keeps only the days from the first date to the second,
            ' both included. Today to today keeps today's row, while a period that ends yesterday
            ' or starts tomorrow empties the list.
            s.Form.CheckBox13.Checked = True
            Period(s, Date.Today, Date.Today)
            s.Click(s.Form.Button49)
            Assert.Equal(1, s.Form.ListView1.Items.Count)
            Period(s, New Date(2000, 1, 1), Date.Today.AddDays(-1))
            s.Click(s.Form.Button49)
            Assert.Empty(s.Form.ListView1.Items)
            Period(s, Date.Today.AddDays(1), Date.Today.AddYears(1))
            s.Click(s.Form.Button49)
            Assert.Empty(s.Form.ListView1.Items)
            ' Turning the filter off shows the whole log again.
            s.Form.CheckBox13.Checked = False
            Assert.Equal(1, s.Form.ListView1.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Diary_entry_lists_with_its_time_and_only_the_selected_one_is_removed()
        Using s As New Session()
            s.Form.TabControl1.SelectedTab = s.Form.TabPage9
            s.Click(s.Form.Button40)
            Dim day As New Date(2023, 3, 7)
            ' The afternoon entry goes in first, and the expected rows keep that order rather than
            ' sorting by time; 7:05 shows as "07:05".
            Diary(s, day, 14, 30, "Löpning", 5, "Kvällspass")
            Diary(s, day, 7, 5, "Simning", 2, "Morgon")
            Dim d As String = day.ToShortDateString()
            Assert.Equal({d & " | 14:30 | Löpning | 5 | Kvällspass", d & " | 07:05 | Simning | 2 | Morgon"}, Rows(s.Form.ListView4))
            ' Removal acts on the selected row only: No keeps both entries, and Yes removes just
            ' the first one.
            s.Form.ListView4.Items(0).Selected = True
            Application.DoEvents()
            s.Answer(DialogResult.No)
            s.Click(s.Form.Button25)
            Assert.Equal(2, s.Form.ListView4.Items.Count)
            s.Form.ListView4.Items(0).Selected = True
            Application.DoEvents()
            s.Answer(DialogResult.Yes)
            s.Click(s.Form.Button25)
            Assert.Equal({d & " | 07:05 | Simning | 2 | Morgon"}, Rows(s.Form.ListView4))
            ' Avbryt in the dialog, or closing its window (Cancel), adds nothing.
            For Each r In {DialogResult.Abort, DialogResult.Cancel}
                s.Answer(r)
                s.Click(s.Form.Button24)
                Assert.Equal(1, s.Form.ListView4.Items.Count)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Training_forms_list_the_shipped_ones_and_a_new_one()
        Using s As New Session()
            s.Form.TabControl1.SelectedTab = s.Form.TabPage7
            s.Click(s.Form.Button17)
            ' The six shipped forms, each as its name and its kcal per hour; Motion reads them
            ' from the grid's DataView.
            Dim shipped As String() = {"Aerobics 450", "Cykling 500", "Löpning 700", "Promenad 280", "Simning 550", "Styrketräning 400"}
            Assert.Equal(shipped, Motion(s))
            ' The Form4 dialog is filled and confirmed from inside the answer. Rodd is expected
            ' last, after Styrketräning, so added rows follow the shipped ones instead of being
            ' sorted among them by name.
            s.Answer(Sub(f)
                         Dim d = CType(f, Form4)
                         d.TextBox34.Text = "Rodd"
                         d.NumericUpDown1.Value = 600
                         d.Button1.PerformClick()
                     End Sub)
            s.Click(s.Form.Button18)
            Assert.Equal(shipped.Concat({"Rodd 600"}), Motion(s))
            ' A filter that matches nothing leaves no form to add, delete or time.
            Dim actions = Function() {s.Form.Button18.Enabled, s.Form.Button19.Enabled, s.Form.Button20.Enabled, s.Form.NumericUpDown4.Enabled}
            ' With CheckBox9 on, TextBox41 filters the grid; "zzz" matches no form, so all four
            ' controls turn off. The right-click on the empty grid has to pass without an error,
            ' and clearing the filter turns the controls on again.
            s.Form.CheckBox9.Checked = True
            s.Form.TextBox41.Text = "zzz"
            Assert.Equal({False, False, False, False}, actions())
            s.RightClick(s.Form.ExtendedDataGrid2)
            s.Form.TextBox41.Text = ""
            Assert.Equal({True, True, True, True}, actions())
            s.Form.CheckBox9.Checked = False
            ' Deleted at a 30-minute session: asked and matched by its kcal per hour.
            s.Form.ExtendedDataGrid2.CurrentRowIndex = 6
            s.Form.NumericUpDown4.Value = 30
            s.Answer(DialogResult.Yes)
            s.Click(s.Form.Button19)
            ' Although the session is set to 30 minutes, the question names the form's 600 kcal
            ' per hour, and Yes leaves only the shipped six.
            Assert.Contains("Rodd, 600 kcal/h ?", s.Last)
            Assert.Equal(shipped, Motion(s))
        End Using
    End Sub

    <Fact>
    Public Sub Training_form_dialog_aborted_or_closed_adds_nothing()
        Using s As New Session()
            s.Form.TabControl1.SelectedTab = s.Form.TabPage7
            s.Click(s.Form.Button17)
            ' The dialog is filled but closed with Abort, which must add no row.
            s.Answer(Sub(f)
                         CType(f, Form4).TextBox34.Text = "Rodd"
                         f.DialogResult = DialogResult.Abort
                     End Sub)
            s.Click(s.Form.Button18)
            Assert.Equal(6, Motion(s).Length)
            ' Closing the window (Cancel) leaves no kcal to store: a message, and nothing added.
            s.Answer(DialogResult.Cancel)
            s.Answer(DialogResult.OK)
            s.Click(s.Form.Button18)
            Assert.Contains("Ogiltig energiåtgång", s.Last)
            Assert.Equal(6, Motion(s).Length)
        End Using
    End Sub

    <Fact>
    Public Sub Intake_adjusted_in_grams_and_kcal_then_zeroed()
        Using s As New Session()
            s.Form.TabControl1.SelectedTab = s.Form.TabPage4
            Dim today As String = Date.Today.ToShortDateString()
            ' Button3 adds the amount and Button4 takes it away; RadioButton4 or RadioButton5
            ' chooses grams or kcal.
            Adjust(s, "50", True, "Protein", s.Form.Button3)
            Adjust(s, "100", False, "Kolhydrat", s.Form.Button4)
            ' 50 g protein at 4.1 kcal/g is 205 kcal; 100 kcal carbohydrate is taken away.
            Assert.Equal({"-100", "205", "0"}, Used(s))
            ' The history row reads date, total, carbohydrate, protein and fat in kcal: 105 = -100
            ' + 205 + 0.
            Assert.Equal({today & " | 105 | -100 | 205 | 0"}, Rows(s.Form.ListView6))
            ' Button5 sets the day's three figures to zero and rewrites today's row with zeros
            ' instead of removing it.
            s.Click(s.Form.Button5)
            Assert.Equal({"0", "0", "0"}, Used(s))
            Assert.Equal({today & " | 0 | 0 | 0 | 0"}, Rows(s.Form.ListView6))
        End Using
    End Sub

    <Fact>
    Public Sub Intake_adjustment_refuses_a_bad_amount_or_nutrient_and_counts_fat_at_9_3()
        Using s As New Session()
            s.Form.TabControl1.SelectedTab = s.Form.TabPage4
            ' Each refused adjustment shows one message, answered with OK ahead of the click.
            ' "tio" is no number, and an empty nutrient gets the same text; after both, the
            ' figures and the history list are unchanged.
            s.Answer(DialogResult.OK)
            Adjust(s, "tio", True, "Fett", s.Form.Button3)
            Assert.Contains("Ange en mängd", s.Last)
            s.Answer(DialogResult.OK)
            Adjust(s, "10", True, "", s.Form.Button3)
            Assert.Contains("Ange en mängd", s.Last)
            Assert.Equal({"0", "0", "0"}, Used(s))
            Assert.Empty(s.Form.ListView6.Items)
            ' 10 g fat at 9.3 kcal/g.
            Adjust(s, "10", True, "Fett", s.Form.Button3)
            Assert.Equal({"0", "0", "93"}, Used(s))
            ' The total, 93, is the fat alone.
            Assert.Equal({Date.Today.ToShortDateString() & " | 93 | 0 | 0 | 93"}, Rows(s.Form.ListView6))
        End Using
    End Sub

    <Fact>
    Public Sub Food_list_shows_the_shipped_foods_and_a_new_one()
        Using s As New Session()
            s.Form.TabControl1.SelectedTab = s.Form.TabPage6
            ' A right-click on the list before it is shown selects nothing and keeps the program open.
            s.RightClick(s.Form.ExtendedDataGrid1)
            ' Button9 shows the food list: the seven shipped foods in name order, with Ägg last.
            s.Click(s.Form.Button9)
            Assert.Equal({"Banan", "Havregryn", "Kycklingfilé", "Mjölk 3%", "Potatis, kokt", "Ris, kokt", "Ägg"}, Foods(s).Select(Function(r) CStr(r("Namn"))))
            ' The four Type calls answer Button10's questions for name, carbohydrate, protein and
            ' fat, in that order; "3,5" and "0,2" come back as 3.5 and 0.2.
            s.Type("Kvarg")
            s.Type("3,5")
            s.Type("11")
            s.Type("0,2")
            s.Click(s.Form.Button10)
            Dim kvarg = Foods(s).Where(Function(r) CStr(r("Namn")) = "Kvarg").Single()
            Assert.Equal(8, Foods(s).Count)
            Assert.Equal({3.5, 11.0, 0.2}, {CDbl(kvarg("Kolhydrater")), CDbl(kvarg("Protein")), CDbl(kvarg("Fett"))})
            ' A filter that matches nothing leaves no food to add, delete or weigh.
            Dim actions = Function() {s.Form.Button10.Enabled, s.Form.Button11.Enabled, s.Form.Button12.Enabled, s.Form.NumericUpDown3.Enabled}
            ' CheckBox8 turns on the filter in TextBox40; "zzz" empties the grid and turns off the
            ' four controls, and a right-click on the empty grid must not fail.
            s.Form.CheckBox8.Checked = True
            s.Form.TextBox40.Text = "zzz"
            Assert.Empty(Foods(s))
            Assert.Equal({False, False, False, False}, actions())
            s.RightClick(s.Form.ExtendedDataGrid1)
            s.Form.TextBox40.Text = ""
            Assert.Equal({True, True, True, True}, actions())
        End Using
    End Sub

    <Fact>
    Public Sub New_food_refused_without_a_name_or_with_a_non_numeric_value()
        Using s As New Session()
            s.Form.TabControl1.SelectedTab = s.Form.TabPage6
            s.Click(s.Form.Button9)
            ' An empty name stops Button10 with "måste ha ett namn". The second try fails on
            ' "elva" with "Ogiltigt näringsvärde", and the food count stays at the shipped seven.
            s.Type("")
            s.Answer(DialogResult.OK)
            s.Click(s.Form.Button10)
            Assert.Contains("måste ha ett namn", s.Last)
            s.Type("Kvarg")
            s.Type("3,5")
            s.Type("elva")
            s.Type("0,2")
            s.Answer(DialogResult.OK)
            s.Click(s.Form.Button10)
            Assert.Contains("Ogiltigt näringsvärde", s.Last)
            Assert.Equal(7, Foods(s).Count)
        End Using
    End Sub

    <Fact>
    Public Sub About_names_the_program_and_its_version()
        Using s As New Session()
            s.Answer(DialogResult.OK)
            ' MenuItem4 shows the about message, whose text names the program and its version.
            s.Click(s.Form.MenuItem4)
            Assert.Contains("Formfixaren version 1.25", s.Last)
        End Using
    End Sub

    <Fact>
    Public Sub Home_page_and_bug_report_go_to_the_desktops_opener()
        Using s As New Session()
            ' A script named xdg-open in the session's folder appends each address it gets to
            ' opened.txt. Putting its folder first on PATH makes the program's Process.Start run
            ' it in place of the desktop's opener.
            Dim bin As String = Path.Combine(s.Folder, "bin")
            Dim log As String = Path.Combine(s.Folder, "opened.txt")
            Directory.CreateDirectory(bin)
            Dim script As String = Path.Combine(bin, "xdg-open")
            File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & log & "'" & vbLf)
            ' The script has to be executable for the process start to run it; Shell waits for
            ' chmod to finish.
            Shell("chmod +x " & script, AppWinStyle.Hide, True)
            Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
            Environment.SetEnvironmentVariable("PATH", bin & Path.PathSeparator & oldPath)
            Try
                s.Click(s.Form.MenuItem5)
                s.Click(s.Form.MenuItem26)
                ' The opener runs as a process of its own, so the log is polled every 50 ms for up
                ' to 10 seconds until it holds both addresses. PATH is restored in Finally even
                ' when a click throws.
                Dim until As Date = Now.AddSeconds(10)
                While Now < until AndAlso (Not File.Exists(log) OrElse File.ReadAllLines(log).Length < 2)
                    Threading.Thread.Sleep(50)
                End While
            Finally
                Environment.SetEnvironmentVariable("PATH", oldPath)
            End Try
            ' A log that was never written gives an empty array, so the asserts fail on content
            ' instead of on a missing file.
            Dim opened As String() = If(File.Exists(log), File.ReadAllLines(log), {})
            Assert.Contains("https://support.example/", opened)
            Assert.Contains("mailto:bugs@support.example", opened)
        End Using
    End Sub

    ' Each row of a list as its texts joined by " | ".
    Private Shared Function Rows(ByVal list As ListView) As String()
        ' A ListViewItem's subitems begin with the item's own text, so each row reads as all of
        ' its columns.
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join(" | ", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(c) c.Text))).ToArray()
    End Function

    ' The weight log's period filter: from and to, both days included.
    Private Shared Sub Period(ByVal s As Session, ByVal from As Date, ByVal till As Date)
        ' Each end of the period takes three NumericUpDowns: the start's year, month and day go to
        ' 23, 22 and 21, the end's to 20, 19 and 18.
        s.Form.NumericUpDown23.Value = from.Year
        s.Form.NumericUpDown22.Value = from.Month
        s.Form.NumericUpDown21.Value = from.Day
        s.Form.NumericUpDown20.Value = till.Year
        s.Form.NumericUpDown19.Value = till.Month
        s.Form.NumericUpDown18.Value = till.Day
    End Sub

    ' A diary entry through the dialog that Button24 opens, confirmed with OK.
    Private Shared Sub Diary(ByVal s As Session, ByVal day As Date, ByVal hour As Integer, ByVal minute As Integer, ByVal activity As String, ByVal value As Integer, ByVal comment As String)
        s.Answer(Sub(f)
                     ' The date parts go to NumericUpDown2 to 4 and the hour and minute to 1 and
                     ' 5; ComboBox1 takes the activity by its text.
                     Dim d = CType(f, Form10)
                     d.NumericUpDown2.Value = day.Year
                     d.NumericUpDown3.Value = day.Month
                     d.NumericUpDown4.Value = day.Day
                     d.NumericUpDown1.Value = hour
                     d.NumericUpDown5.Value = minute
                     d.ComboBox1.Text = activity
                     d.NumericUpDown6.Value = value
                     d.TextBox1.Text = comment
                     d.Button1.PerformClick()
                 End Sub)
        s.Click(s.Form.Button24)
    End Sub

    Private Shared Function Motion(ByVal s As Session) As String()
        ' Name and kcal are joined with one space, as "Rodd 600".
        Return CType(s.Form.ExtendedDataGrid2.DataSource, Data.DataView).Cast(Of Data.DataRowView)().Select(Function(r) CStr(r("Namn")) & " " & CStr(r("Kcal"))).ToArray()
    End Function

    Private Shared Function Foods(ByVal s As Session) As Data.DataRowView()
        ' Rows come as the grid's DataView gives them, so the form's filter applies: with "zzz"
        ' the array is empty.
        Return CType(s.Form.ExtendedDataGrid1.DataSource, Data.DataView).Cast(Of Data.DataRowView)().ToArray()
    End Function

    ' "Justera dagens intag": an amount in grams or kcal of a nutrient, added or taken away.
    Private Shared Sub Adjust(ByVal s As Session, ByVal amount As String, ByVal grams As Boolean, ByVal nutrient As String, ByVal button As Button)
        ' Both radio buttons are set on each call, so the unit does not depend on what the last
        ' call left. ComboBox1 takes the nutrient by its text, and an empty text is refused.
        s.Form.TextBox18.Text = amount
        s.Form.RadioButton4.Checked = grams
        s.Form.RadioButton5.Checked = Not grams
        s.Form.ComboBox1.Text = nutrient
        s.Click(button)
    End Sub

    ' Today's carbohydrate, protein and fat in kcal (RadioButton6 is checked from the start).
    Private Shared Function Used(ByVal s As Session) As String()
        ' The figures come back as the shown text, such as "205", and are compared as strings.
        Return {s.Form.TextBox19.Text, s.Form.TextBox20.Text, s.Form.TextBox21.Text}
    End Function

End Class
