<Collection("site")>
Public Class PageTests
    Private ReadOnly Site As Site

    Public Sub New(site As Site)
        Me.Site = site
    End Sub

    <Fact>
    Public Sub ExperiencesAllListsTheExperiences()
        Site.Sql("INSERT INTO experiences (traveller_name, title, text, tag) VALUES ('tester', 'Ferry to Hel', 'Windy deck.', 'Poland')")

        Dim response As HttpResponseMessage = Site.NewClient().GetAsync("Experiences_All.aspx").Result

        Assert.Equal(200, CInt(response.StatusCode))
        Assert.Contains("<td>Ferry to Hel</td><td>Windy deck.</td><td>Poland</td>", response.Content.ReadAsStringAsync().Result)
    End Sub

End Class
