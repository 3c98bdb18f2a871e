Imports System.IO

Public Class StartTests

    ''' <summary>
    ''' Builds the path of the saved data file inside the session's working folder. The tests below
    ''' read, rewrite and check for the file only through this helper.
    ''' </summary>
    Private Shared Function DataFile(ByVal s As Session) As String
        Return Path.Combine(s.Folder, "data.dat")
    End Function

    <Fact>
    Public Sub Start_offers_the_guide_and_shows_phase_and_date()
        ' Without saved data, the guide offer is the first and only message recorded at start, and
        ' no Form13 may be open after it.
        Using s As New Session()
            Assert.Equal(1, s.Seen.Count)
            Assert.Contains("kom igång-guiden", s.Seen(0))
            Assert.Empty(Application.OpenForms.OfType(Of Form13)())
            Assert.Contains("Fas: NORMAL", s.Form.StatusBar1.Panels(0).Text)
            Assert.Equal(Date.Now.ToShortDateString(), s.Form.StatusBar1.Panels(1).Text)
        End Using
        ' Answering Yes to the start prompt makes the second recorded message begin with "Guide",
        ' so accepting adds a message after the offer.
        Using s As New Session(atStart:=DialogResult.Yes)
            Assert.StartsWith("Guide", s.Seen(1))
        End Using
    End Sub

    <Fact>
    Public Sub Start_with_saved_data_offers_to_load_it()
        ' Passing settings, even empty text, gives the session saved data, and the single start
        ' message becomes the load question.
        Using s As New Session(settings:="")
            Assert.Equal(1, s.Seen.Count)
            Assert.Contains("Vill du ladda in dina sparade data?", s.Seen(0))
        End Using
        ' Text that cannot be read as settings, loaded by answering Yes, must end in the
        ' settings-load failure message.
        Using s As New Session(settings:="inte inställningar", atStart:=DialogResult.Yes)
            Assert.Contains("Det gick inte att ladda dina inställningar!", s.Last)
        End Using
    End Sub

    <Fact>
    Public Sub Settings_typed_in_the_weight_plan_survive_save_and_load()
        Dim saved As String
        Using s As New Session()
            ' These values are typed before the save at MenuItem7. TextBox9 is changed after the
            ' save, so Button8 must bring back "170".
            s.Form.TextBox9.Text = "170"
            s.Form.TextBox8.Text = "80"
            s.Form.TextBox16.Text = "75"
            s.Form.NumericUpDown2.Value = 0.25D
            s.Form.TextBox11.Text = "2000"
            s.Form.CheckBox7.Checked = True
            ' The rows listed in a detail dialog.
            Dim details = Function(page As TabPage, b As Button)
                              ' Starts at -1, so the count stays -1 if no dialog reaches the
                              ' queued handler.
                              Dim count As Integer = -1
                              s.Form.TabControl1.SelectedTab = page
                              ' The handler counts the rows of the dialog's one ListView and
                              ' cancels it. Single fails if the dialog has no ListView or more
                              ' than one.
                              s.Answer(Sub(f)
                                           count = Session.Controls(Of ListView)(f).Single().Items.Count
                                           f.DialogResult = DialogResult.Cancel
                                       End Sub)
                              s.Click(b)
                              Return count
                          End Function
            ' One training row and one eating row go in before the save, so each reloaded detail
            ' list must hold exactly one row. The expected TextBox35 value follows from this Train
            ' call: 450 * 30 / 60 = 225.
            DialogTests.Train(s, 0, 30)
            DialogTests.Eat(s, 0, 100)
            s.Click(s.Form.MenuItem7)
            Assert.Contains("Inställningarna sparades.", s.Last)
            s.Form.TextBox9.Text = "160"
            ' These rows are added after the save and must be gone once Button8 reloads the file.
            DialogTests.Train(s, 3, 60)
            DialogTests.Eat(s, 1, 100)
            s.Form.TabControl1.SelectedTab = s.Form.TabPage1
            s.Click(s.Form.Button8)
            Assert.Equal("170", s.Form.TextBox9.Text)
            ' Loading gives back the saved training and detail rows, not the day's since then.
            Assert.Equal(CStr(450 * 30 / 60), s.Form.TextBox35.Text)
            Assert.Equal({1, 1}, {details(s.Form.TabPage4, s.Form.Button42), details(s.Form.TabPage8, s.Form.Button43)})
            ' The raw file text is kept so the next session can start from exactly what was saved.
            saved = File.ReadAllText(DataFile(s))
        End Using
        Using s As New Session(settings:=saved, atStart:=DialogResult.Yes)
            Assert.Equal({"170", "80", "75", "2000"}, {s.Form.TextBox9.Text, s.Form.TextBox8.Text, s.Form.TextBox16.Text, s.Form.TextBox11.Text})
            Assert.Equal(0.25D, s.Form.NumericUpDown2.Value)
            ' NumericUpDown1 is never set in this test, yet must show 5 / 0.25 * 7 = 20 * 7 = 140
            ' after the load.
            Assert.Equal(5 / 0.25 * 7, CDbl(s.Form.NumericUpDown1.Value))
            Assert.True(s.Form.CheckBox7.Checked)
            ' The phase starts as NORMAL and must begin with "DIET " once these settings are
            ' loaded.
            Assert.Contains("Fas: DIET ", s.Form.StatusBar1.Panels(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub Closing_asks_to_save_unless_always_save_is_checked()
        ' Each case is (answer to the save prompt, always-save checked, file expected). Declining
        ' saves nothing, accepting saves, and the checked box saves without asking.
        For Each c In {(DialogResult.No, False, False), (DialogResult.Yes, False, True), (DialogResult.No, True, True)}
            Using s As New Session()
                s.Form.CheckBox7.Checked = c.Item2
                ' No answer is queued when the box is checked, because no prompt may appear then.
                If Not c.Item2 Then s.Answer(c.Item1)
                s.Form.Close()
                s.Pump()
                Assert.Equal(Not c.Item2, s.Seen.Any(Function(t) t.Contains("Spara ändringar?")))
                Assert.Equal(c.Item3, File.Exists(DataFile(s)))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Data_of_another_day_offers_to_reset_todays_intake()
        Using s As New Session()
            s.Click(s.Form.Button15)
            Dim lines = File.ReadAllLines(DataFile(s))
            lines(1) = "100" : lines(2) = "200" : lines(3) = "300"
            File.WriteAllLines(DataFile(s), lines)
            Dim count = s.Seen.Count
            s.Click(s.Form.MenuItem6)
            ' A same-day file loads through MenuItem6 without any new message.
            Assert.Equal(count, s.Seen.Count)
            Assert.Equal({"100", "200", "300"}, {s.Form.TextBox19.Text, s.Form.TextBox20.Text, s.Form.TextBox21.Text})
            ' Dating the file one day back makes the load at Button8 report a new day. Answering
            ' No keeps the loaded intake of 100.
            lines(0) = Today.AddDays(-1).ToString("yyyyMMdd")
            File.WriteAllLines(DataFile(s), lines)
            s.Answer(DialogResult.No)
            s.Click(s.Form.Button8)
            Assert.Contains("Det har blivit en ny dag.", s.Last)
            Assert.Equal("100", s.Form.TextBox19.Text)
            ' Answering Yes zeroes the three intake fields and leaves one history row, dated
            ' today, with 0 in its second column.
            s.Answer(DialogResult.Yes)
            s.Click(s.Form.Button8)
            Assert.Equal({"0", "0", "0"}, {s.Form.TextBox19.Text, s.Form.TextBox20.Text, s.Form.TextBox21.Text})
            Assert.Equal(1, s.Form.ListView6.Items.Count)
            Assert.Equal(Today.ToShortDateString(), s.Form.ListView6.Items(0).Text)
            Assert.Equal("0", s.Form.ListView6.Items(0).SubItems(1).Text)
        End Using
    End Sub

End Class
