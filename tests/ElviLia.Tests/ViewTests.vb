''' <summary>
''' Tests, through a Session, that the main form's View menu selects each tab, switches the tab
''' strip between text, icons and both, and toggles tab tooltips with a matching check mark. The
''' same test checks that no submenu item claims the cut, copy or paste shortcuts. A second test
''' records an intake entry, opens the chart form from it, and switches the charted nutrient while
''' the goal is hidden. It reads the chart's private goal field through reflection to check that the
''' nutrient's goal comes back.
''' </summary>
Public Class ViewTests

    <Fact>
    Public Sub View_menu_selects_tabs_and_switches_tab_looks_and_tooltips()
        Using s As New Session()
            Dim f As Form1 = s.Form
            ' Maps each View menu item to the tab it must select. The pairs do not follow tab-page
            ' number order.
            Dim shortcuts As New Dictionary(Of MenuItem, TabPage) From {
                {f.MenuItem10, f.TabPage1}, {f.MenuItem11, f.TabPage3}, {f.MenuItem12, f.TabPage5},
                {f.MenuItem13, f.TabPage2}, {f.MenuItem14, f.TabPage4}, {f.MenuItem15, f.TabPage8},
                {f.MenuItem16, f.TabPage6}, {f.MenuItem17, f.TabPage7}, {f.MenuItem18, f.TabPage9}}
            For Each shortcut As KeyValuePair(Of MenuItem, TabPage) In shortcuts
                s.Click(shortcut.Key)
                Assert.Same(shortcut.Value, f.TabControl1.SelectedTab)
            Next

            ' Icons and text (MenuItem22) at start; text only drops the images.
            Dim images As ImageList = f.TabControl1.ImageList
            ' The starting icon index of TabPage3 is kept so the icon-only set can be compared
            ' against it. If it starts at 2, icons alone give 11, and icons with text give 2
            ' again.
            Dim icon As Integer = f.TabPage3.ImageIndex
            s.Click(f.MenuItem21)
            Assert.Null(f.TabControl1.ImageList)
            Assert.Equal({False, True, False}, {f.MenuItem20.Checked, f.MenuItem21.Checked, f.MenuItem22.Checked})
            ' Icons alone use the second set, nine further on; twice is still nine.
            s.Click(f.MenuItem20)
            s.Click(f.MenuItem20)
            Assert.Same(images, f.TabControl1.ImageList)
            Assert.Equal(icon + 9, f.TabPage3.ImageIndex)
            s.Click(f.MenuItem22)
            Assert.Equal(icon, f.TabPage3.ImageIndex)
            Assert.Equal({False, False, True}, {f.MenuItem20.Checked, f.MenuItem21.Checked, f.MenuItem22.Checked})

            ' Tooltips toggle from whatever state they start in, and the menu check mark must
            ' follow the tab control.
            Dim tips As Boolean = f.TabControl1.ShowToolTips
            s.Click(f.MenuItem27)
            Assert.Equal(Not tips, f.TabControl1.ShowToolTips)
            Assert.Equal(f.TabControl1.ShowToolTips, f.MenuItem27.Checked)

            ' The menus leave cut, copy and paste to the text box being edited.
            Dim items = f.Menu.MenuItems.Cast(Of MenuItem)().SelectMany(Function(m) m.MenuItems.Cast(Of MenuItem)())
            Assert.DoesNotContain(items, Function(m) {Shortcut.CtrlX, Shortcut.CtrlC, Shortcut.CtrlV}.Contains(m.Shortcut))
        End Using
    End Sub

    <Fact>
    Public Sub Intake_chart_shows_the_history_and_switches_nutrient()
        Using s As New Session()
            ' The chart reads its background from the working folder, as the program's own folder does.
            IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "bg.jpg"), IO.Path.Combine(s.Folder, "bg.jpg"))
            Dim f As Form1 = s.Form
            f.TabControl1.SelectedTab = f.TabPage4
            ' TextBox18 and ComboBox1 are filled before Button3 is clicked, giving the chart
            ' opened by Button28 an entry to show.
            f.TextBox18.Text = "50"
            f.ComboBox1.Text = "Protein"
            s.Click(f.Button3)
            s.Click(f.Button28)
            ' Single fails the test if the button opened no chart or more than one.
            Dim chart As Form6 = Application.OpenForms.OfType(Of Form6)().Single()
            Assert.DoesNotContain(s.Seen, Function(t) t.Contains("Bakgrundsbild saknas"))
            ' Finally closes the chart even when an assertion fails, so the form does not stay
            ' open past the session.
            Try
                Assert.Equal("Intagsdiagram, kcal totalt", chart.Text)
                chart.ComboBox1.SelectedIndex = 2
                Assert.Equal("Intagsdiagram, kcal protein", chart.Text)
                ' A goal hidden while the nutrient changes comes back as the new nutrient's goal.
                Dim goal = Function() CDbl(GetType(Form6).GetField("goalw", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(chart))
                Dim protein = goal()
                chart.ComboBox1.SelectedIndex = 0
                ' The goal is hidden on index 0, the nutrient is switched back to protein, and the
                ' goal is shown again. It must then equal the protein goal read before.
                chart.CheckBox4.Checked = False
                chart.ComboBox1.SelectedIndex = 2
                chart.CheckBox4.Checked = True
                Assert.Equal(protein, goal())
                ' Refresh repaints the chart synchronously, so its drawing runs with the restored
                ' settings before it is closed.
                chart.Refresh()
            Finally
                chart.Close()
            End Try
        End Using
    End Sub

End Class
