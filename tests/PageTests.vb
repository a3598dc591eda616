''' <summary>
''' Runs xUnit tests against the live site over HTTP, sharing one Site fixture across the class,
''' seeding its database through Site.Sql and checking pages as raw HTML strings. Each test takes
''' its own client from NewClient, so cookies stay per test and redirects come back as 302s whose
''' Location can be checked. Postbacks copy __VIEWSTATE and __EVENTVALIDATION from a GET into the
''' POST. Rows are never deleted between tests, so assertions look for their own rows rather than
''' exact counts.
''' </summary>
Public Class PageTests
    Implements IClassFixture(Of Site)

    Private ReadOnly Site As Site

    Public Sub New(site As Site)
        Me.Site = site
    End Sub

    <Fact>
    Public Sub ExperiencesAllListsTheExperiences()
        Site.Sql("INSERT INTO experiences (traveller_name, title, text, tag) VALUES ('tester', 'Ferry to Hel', 'Windy deck.', 'Poland')")

        Dim response As HttpResponseMessage = Site.NewClient().GetAsync("Experiences_All.aspx").Result

        Assert.Equal(200, CInt(response.StatusCode))
        ' The cells must be adjacent with no whitespace between them, in the order title, text,
        ' tag.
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
        ' SQLite accepts several rows in one VALUES list.
        Site.Sql("INSERT INTO warnings (traveller_name, title, text, tag) VALUES ('tester', 'Pickpockets', 'Crowded trams.', 'Italy'), ('tester', 'Ice', 'Slippery steps.', 'Norway')")

        Dim page As String = Site.NewClient().GetStringAsync("Warnings_All.aspx").Result

        Assert.Contains("<td>Pickpockets</td><td>Crowded trams.</td><td>Italy</td>", page)
        Assert.Contains("<td>Ice</td><td>Slippery steps.</td><td>Norway</td>", page)
    End Sub

    <Theory>
    <InlineData("experiences", "GridViewExpByTag", "GridViewExperienceTagView")>
    <InlineData("guides", "GridViewGuideByTag", "GridViewGuideTagView")>
    <InlineData("tips", "GridViewTipsByTag", "GridViewTipTagView")>
    <InlineData("warnings", "GridViewWarnByTag", "GridViewWarningTagView")>
    Public Sub SelectingATagListsOnlyItsRows(table As String, byTag As String, tagView As String)
        Site.Sql("INSERT INTO " & table & " (traveller_name, title, text, tag) VALUES ('tester', 'Picked row', 'x', 'picked'), ('tester', 'Other row', 'x', 'other')")
        ' Gives the row index of the 'picked' tag in the by-tag grid, if that grid lists distinct
        ' tags in SQLite's binary order. For example, with Italy and Norway already stored, the
        ' tags Italy, Norway and other sort before 'picked', so sqlite3 prints 3 and the postback
        ' sends Select$3.
        Dim index As String = Site.Sql("SELECT COUNT(DISTINCT tag) FROM " & table & " WHERE tag < 'picked'")
        Dim client As HttpClient = Site.NewClient()
        ' Every table's by-tag grid is posted back on Warnings_All.aspx.
        Dim page As String = client.GetStringAsync("Warnings_All.aspx").Result
        ' With no tag selected yet, the tag view grid is not rendered at all.
        Assert.DoesNotContain("id=""" & tagView & """", page)

        ' Imitates the postback that a GridView select link makes: the target is the grid's ID and
        ' the argument is Select$ plus the row index.
        Dim form As New FormUrlEncodedContent(New Dictionary(Of String, String) From {
            {"__EVENTTARGET", byTag}, {"__EVENTARGUMENT", "Select$" & index},
            {"__VIEWSTATE", Site.Field(page, "__VIEWSTATE")}, {"__EVENTVALIDATION", Site.Field(page, "__EVENTVALIDATION")}})
        page = client.PostAsync("Warnings_All.aspx", form).Result.Content.ReadAsStringAsync().Result
        ' Singleline lets .*? cross lines, and the lazy match stops at the first </table> after
        ' the tag view's opening tag.
        Dim view As String = Regex.Match(page, "<table[^>]*id=""" & tagView & """.*?</table>", RegexOptions.Singleline).Value

        Assert.Contains("<td>Picked row</td>", view)
        Assert.DoesNotContain("Other row", view)
    End Sub

    ''' <summary>
    ''' The login stub signs the name in and redirects to ReturnUrl, setting the forms cookie that
    ''' this client keeps for later requests.
    ''' </summary>
    Private Function SignIn(travellerName As String) As HttpClient
        Dim client As HttpClient = Site.NewClient()
        Dim form As New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"traveller_name", travellerName}})
        Dim response As HttpResponseMessage = client.PostAsync("Login.aspx?ReturnUrl=%2fEdit_Profile.aspx", form).Result
        Assert.EndsWith("/Edit_Profile.aspx", response.Headers.Location.ToString())
        Return client
    End Function

    <Fact>
    Public Sub EditProfileSendsAnonymousVisitorsToSignInAndShowsTheStoredProfile()
        ' Values are positional in the table's column order; the NULL in fourth place must show as
        ' an empty nationality box.
        Site.Sql("INSERT INTO profile VALUES ('reader', 'Ines', 'Costa', NULL, 'Slow travel.', NULL)")

        Dim anonymous As HttpResponseMessage = Site.NewClient().GetAsync("Edit_Profile.aspx").Result
        Assert.Equal(302, CInt(anonymous.StatusCode))
        ' The return address is URL-encoded, with / written as %2f.
        Assert.Contains("Login.aspx?ReturnUrl=%2fEdit_Profile.aspx", anonymous.Headers.Location.ToString())

        Dim page As String = SignIn("reader").GetStringAsync("Edit_Profile.aspx").Result
        Assert.Equal("Ines", Site.Field(page, "tb_first_name"))
        Assert.Equal("Costa", Site.Field(page, "tb_last_name"))
        Assert.Equal("", Site.Field(page, "tb_nationality"))
        ' The description is in a textarea, which Field cannot read.
        Assert.Matches(">\s*Slow travel\.</textarea>", page)
    End Sub

    <Fact>
    Public Sub SavingStoresTheProfileAndPhotoAndShowsTheProfile()
        ' A row already exists, so saving must change it in place.
        Site.Sql("INSERT INTO profile (traveller_name, first_name) VALUES ('saver', 'Old')")
        Dim client As HttpClient = SignIn("saver")
        Dim page As String = Nothing
        Dim response As HttpResponseMessage = Nothing
        ' The second save, with no new file, keeps the first one's photo.
        For Each withPhoto As Boolean In {True, False}
            ' A fresh GET each round gives current view state for the POST.
            page = client.GetStringAsync("Edit_Profile.aspx").Result
            Dim form As New MultipartFormDataContent()
            For Each field As String In {"__VIEWSTATE", "__EVENTVALIDATION"}
                form.Add(New StringContent(Site.Field(page, field)), field)
            Next
            ' Sending btn_save tells WebForms that the Save button raised the postback.
            For Each field As String() In {({"tb_first_name", "Mia"}), ({"tb_last_name", "Lund"}), ({"tb_nationality", "Danish"}), ({"tb_short_description", "Hikes alone."}), ({"btn_save", "Save"})}
                form.Add(New StringContent(field(1)), field(0))
            Next
            If withPhoto Then form.Add(New ByteArrayContent({1, 2, 3}), "f_photo", "me.jpg")

            ' Only the second round's response is checked below.
            response = client.PostAsync("Edit_Profile.aspx", form).Result
        Next

        Assert.EndsWith("/Profile.aspx?TravellerName=saver", response.Headers.Location.ToString())
        ' sqlite3 prints columns joined by '|', so this gives five fields.
        Dim row As String() = Site.Sql("SELECT first_name, last_name, nationality, short_description, picture FROM profile WHERE traveller_name = 'saver'").Split("|"c)
        Assert.Equal({"Mia", "Lund", "Danish", "Hikes alone."}, row.Take(4))
        ' Thirty-six hex digits and dashes is the length of a hyphenated GUID.
        Assert.Matches("^Pictures/[0-9a-f-]{36}\.jpg$", row(4))
        ' The stored path is relative to the site folder.
        Assert.Equal({1, 2, 3}, File.ReadAllBytes(Path.Combine(Site.Folder, row(4))))
        ' The client does not follow redirects, so the profile page is fetched here.
        page = client.GetStringAsync(response.Headers.Location).Result
        Assert.Contains("<td>Mia</td>", page)
        Assert.Contains("<img src=""" & row(4) & """", page)
    End Sub

End Class
