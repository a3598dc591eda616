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

    <Theory>
    <InlineData("Experiences.aspx", "Experiences")>
    <InlineData("Experiences_By_Tag.aspx", "Experiences by tag")>
    <InlineData("Experiences_Tag.aspx", "Tagged experiences")>
    Public Sub PlainPagesShowTheirHeadings(page As String, heading As String)
        Dim response As HttpResponseMessage = Site.NewClient().GetAsync(page).Result

        Assert.Equal(200, CInt(response.StatusCode))
        Assert.Contains("<h1>" & heading & "</h1>", response.Content.ReadAsStringAsync().Result)
    End Sub

    <Fact>
    Public Sub WarningsAllListsEveryWarning()
        Site.Sql("INSERT INTO warnings (traveller_name, title, text, tag) VALUES ('tester', 'Pickpockets', 'Crowded trams.', 'Italy'), ('tester', 'Ice', 'Slippery steps.', 'Norway')")

        Dim page As String = Site.NewClient().GetStringAsync("Warnings_All.aspx").Result
        Dim all As String = Regex.Match(page, "<table[^>]*id=""GridView1"".*?</table>", RegexOptions.Singleline).Value

        Assert.Contains("<td>Pickpockets</td><td>Crowded trams.</td><td>Italy</td>", all)
        Assert.Contains("<td>Ice</td><td>Slippery steps.</td><td>Norway</td>", all)
    End Sub

    <Theory>
    <InlineData("experiences", "GridViewExpByTag", "GridViewExperienceTagView")>
    <InlineData("guides", "GridViewGuideByTag", "GridViewGuideTagView")>
    <InlineData("tips", "GridViewTipsByTag", "GridViewTipTagView")>
    <InlineData("warnings", "GridViewWarnByTag", "GridViewWarningTagView")>
    Public Sub SelectingATagListsOnlyItsRows(table As String, byTag As String, tagView As String)
        Site.Sql("INSERT INTO " & table & " (traveller_name, title, text, tag) VALUES ('tester', 'Picked row', 'x', 'picked'), ('tester', 'Other row', 'x', 'other')")
        Dim index As String = Site.Sql("SELECT COUNT(DISTINCT tag) FROM " & table & " WHERE tag < 'picked'")
        Dim client As HttpClient = Site.NewClient()
        Dim page As String = client.GetStringAsync("Warnings_All.aspx").Result
        Assert.DoesNotContain("id=""" & tagView & """", page)

        Dim form As New FormUrlEncodedContent(New Dictionary(Of String, String) From {
            {"__EVENTTARGET", byTag}, {"__EVENTARGUMENT", "Select$" & index},
            {"__VIEWSTATE", Site.Field(page, "__VIEWSTATE")}, {"__EVENTVALIDATION", Site.Field(page, "__EVENTVALIDATION")}})
        page = client.PostAsync("Warnings_All.aspx", form).Result.Content.ReadAsStringAsync().Result
        Dim view As String = Regex.Match(page, "<table[^>]*id=""" & tagView & """.*?</table>", RegexOptions.Singleline).Value

        Assert.Contains("<td>Picked row</td>", view)
        Assert.DoesNotContain("Other row", view)
    End Sub

End Class
