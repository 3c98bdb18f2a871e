Public Class SmokeTests
    <Fact>
    Public Sub Weight_added_and_removed()
        Using s As New Session()
            s.Form.TabControl1.SelectedTab = s.Form.TabPage5
            s.Click(s.Form.Button13)
            s.Type("81,5")
            s.Click(s.Form.Button6)
            Assert.True(1 = s.Form.ListView1.Items.Count, String.Join(" | ", s.Seen) & " files: " & String.Join(",", IO.Directory.GetFiles(s.Folder)))
            Assert.Equal(Date.Today.ToShortDateString(), s.Form.ListView1.Items(0).Text)
            Assert.Equal("81,5", s.Form.ListView1.Items(0).SubItems(1).Text)
            s.Form.ListView1.Items(0).Selected = True
            Application.DoEvents()
            Assert.Equal("81,5", s.Form.TextBox37.Text)
            s.Answer(DialogResult.Yes)
            s.Click(s.Form.Button7)
            Assert.Equal(0, s.Form.ListView1.Items.Count)
            s.Type("abc")
            s.Click(s.Form.Button6)
            Assert.Contains("Ogiltig vikt", s.Last)
        End Using
    End Sub
End Class
