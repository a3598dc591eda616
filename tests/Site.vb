''' <summary>
''' The site, started by the repo's start script on ports of its own and serving a copy of src/
''' with a database and pictures of its own, for one run of the tests.
''' </summary>
Public Class Site
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "travelling-alone-tests")
    Private ReadOnly Server As Process

    Public Sub New()
        Dim start As New ProcessStartInfo("bash", Path.Combine(AppContext.BaseDirectory, "../../../../start.sh"))
        start.Environment("PORT") = "18080"
        start.Environment("FASTCGI_PORT") = "19000"
        start.Environment("SITE") = Folder
        Server = Process.Start(start)
        Dim deadline As Date = Date.Now.AddMinutes(3)
        Do
            Threading.Thread.Sleep(1000)
            Try
                If NewClient().GetAsync("Experiences_All.aspx").Result.IsSuccessStatusCode Then Return
            Catch ex As AggregateException
            End Try
        Loop While Date.Now < deadline AndAlso Not Server.HasExited
        Throw New Exception("the site did not start")
    End Sub

    ''' <summary>A browser of its own: cookies kept, redirects not followed.</summary>
    Public Function NewClient() As HttpClient
        Return New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False}) With {.BaseAddress = New Uri("http://127.0.0.1:18080/")}
    End Function

    ''' <summary>Runs SQL on the site's database and returns what sqlite3 prints.</summary>
    Public Function Sql(text As String) As String
        Using sqlite As Process = Process.Start(New ProcessStartInfo("sqlite3", {Folder & "/App_Data/TravellingAlone.db", text}) With {.RedirectStandardOutput = True})
            Return sqlite.StandardOutput.ReadToEnd().Trim()
        End Using
    End Function

    Public Shared Function Field(page As String, name As String) As String
        Return Net.WebUtility.HtmlDecode(Regex.Match(page, "<input(?=[^>]*name=""" & name & """)[^>]*value=""([^""]*)""").Groups(1).Value)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill(True)
        Server.WaitForExit()
    End Sub

End Class
