Public Class StartTests

    <Fact>
    Public Sub Start_offers_the_guide_and_shows_phase_and_date()
        Using s As New Session()
            Assert.Contains("kom igång-guiden", s.Seen(0))
            Assert.Contains("Fas: NORMAL", s.Form.StatusBar1.Panels(0).Text)
            Assert.Equal(Date.Now.ToShortDateString(), s.Form.StatusBar1.Panels(1).Text)
        End Using
    End Sub

End Class
