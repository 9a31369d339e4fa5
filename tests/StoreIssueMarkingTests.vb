Imports Npgsql

' Runs against the site and database that ./start serves; each test inserts its own rows under codes of this run.
Public Class StoreIssueMarkingTests
    ''' <summary>
    ''' Every client that Browser builds resolves relative paths such as PageUrl against this
    ''' address.
    ''' </summary>
    Private Const Site As String = "http://127.0.0.1:8080"
    ''' <summary>
    ''' The trailing question mark lets each test append its query string directly, as in PageUrl
    ''' &amp; "Module=CD".
    ''' </summary>
    Private Const PageUrl As String = "/Indent/StoreIssueMarking.aspx?"
    ''' <summary>
    ''' Climbs four folders from the test binary to src; Logged compares this file before and after
    ''' an action, so it has to be the file the site's AddToLogFile writes.
    ''' </summary>
    Private Shared ReadOnly LogFile As String = Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "src", "StoreIssueMarking.log")
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own eight hex characters;
    ''' with Run "1a2b3c4d", Outlet("C") creates code "C1a2b3c4d".
    ''' </summary>
    Private ReadOnly Run As String = Guid.NewGuid.ToString("N").Substring(0, 8)

    Private Shared Sub Sql(ByVal sSql As String, ByVal ParamArray values() As Object)
        Using con As New NpgsqlConnection("Host=127.0.0.1;Database=storeissue;Username=storeissue;Password=storeissue")
            con.Open()
            Using cmd As New NpgsqlCommand(sSql, con)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' An outlet of this run with the given issues; returns its code.
    Private Function Outlet(ByVal sName As String, ByVal ParamArray issues() As String) As String
        Dim sCode As String = sName & Run
        ' Each test calls Outlet twice with the same store code "S" & Run, so the second insert
        ' would fail on the key without ON CONFLICT DO NOTHING.
        Sql("INSERT INTO store VALUES (@p0, 'Main Store') ON CONFLICT DO NOTHING", "S" & Run)
        ' The name becomes sName & " outlet", which is what the clinic test looks for as "C
        ' outlet".
        Sql("INSERT INTO outlet VALUES (@p0, @p1)", sCode, sName & " outlet")
        For Each sIssue As String In issues
            AddIssue(sCode, sIssue)
        Next
        Return sCode
    End Function

    Private Sub AddIssue(ByVal sOutletCode As String, ByVal sIssue As String)
        ' The positional VALUES follow store_issue's column order: issue number, request number,
        ' date, SR number, outlet, store, issued by, received by.
        Sql("INSERT INTO store_issue VALUES (@p0, @p1, current_date, 'SR1', @p2, @p3, 'Anna', 'Ben')", sIssue & Run, "RQ" & sIssue & Run, sOutletCode, "S" & Run)
    End Sub

    ' A browser that signed in through the sign-in stand-in.
    Private Function SignIn(ByVal sClinic As String, ByVal sPharmacy As String) As HttpClient
        Dim client As HttpClient = Browser()
        ' Redirects are not followed and the response is only disposed; what matters is the
        ' session cookie, which stays in the client's CookieContainer.
        client.GetAsync("/SignIn.aspx?UserId=tester&HoCode=H1&OutletCode=" & sClinic & "&PHCode=" & sPharmacy).Result.Dispose()
        Return client
    End Function

    Private Shared Function Browser() As HttpClient
        ' A separate CookieContainer per client keeps sessions apart, and turning off
        ' AllowAutoRedirect lets a test inspect a 302 and its Location.
        Return New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer, .AllowAutoRedirect = False}) With {.BaseAddress = New Uri(Site)}
    End Function

    Private Shared Function Headings(ByVal sHtml As String) As String()
        ' Returns each argument of a $('#spHead').text(...) script in page order; because
        ' RunScript keeps its calls in order, the last entry is the heading the browser ends up
        ' with.
        Return Regex.Matches(sHtml, "\$\('#spHead'\)\.text\('([^']*)'\)").Select(Function(m) m.Groups(1).Value.Trim).ToArray
    End Function

    ' What the page adds to its log file while the action runs.
    Private Shared Function Logged(ByVal action As Action) As String
        ' Only the text appended during the action is returned; if the file did not exist
        ' beforehand, everything is counted from 0.
        Dim iStart As Integer = If(File.Exists(LogFile), File.ReadAllText(LogFile).Length, 0)
        action()
        Return If(File.Exists(LogFile), File.ReadAllText(LogFile).Substring(iStart), "")
    End Function

    <Fact>
    Public Sub ClinicModuleListsTheClinicsIssues()
        ' The clinic outlet is passed as OutletCode and the pharmacy outlet as PHCode.
        Dim client As HttpClient = SignIn(Outlet("C", "CI"), Outlet("P", "PI"))
        Dim sHtml As String = client.GetStringAsync(PageUrl & "Module=CD").Result
        Assert.Contains("CI" & Run, sHtml)
        Assert.Contains("RQCI" & Run, sHtml)
        Assert.Contains("C outlet", sHtml)
        Assert.DoesNotContain("PI" & Run, sHtml)
        Assert.Equal({"Store Issue Marking"}, Headings(sHtml))
    End Sub

    <Fact>
    Public Sub PharmacyModuleListsThePharmacysIssues()
        Dim client As HttpClient = SignIn(Outlet("C", "CI"), Outlet("P", "PI"))
        Dim sHtml As String = client.GetStringAsync(PageUrl & "Module=PB").Result
        Assert.Contains("PI" & Run, sHtml)
        Assert.DoesNotContain("CI" & Run, sHtml)
    End Sub

    <Fact>
    Public Sub AnotherModuleKeepsTheOutletOfTheVisitBefore()
        Dim client As HttpClient = SignIn(Outlet("C", "CI"), Outlet("P", "PI"))
        client.GetStringAsync(PageUrl & "Module=PB").Wait()
        ' Module=XX is neither CD nor PB, so the outlet comes from the session's previous visit.
        Assert.Contains("PI" & Run, client.GetStringAsync(PageUrl & "Module=XX").Result)
        client.GetStringAsync(PageUrl & "Module=CD").Wait()
        Assert.Contains("CI" & Run, client.GetStringAsync(PageUrl & "Module=XX").Result)
    End Sub

    <Fact>
    Public Sub CalfromThHeadsThePageItemIssueMarking()
        Dim client As HttpClient = SignIn(Outlet("C"), Outlet("P"))
        Assert.Equal({"Item Issue Marking"}, Headings(client.GetStringAsync(PageUrl & "Calfrom=TH").Result))
        ' With Module=CD too, its heading script comes after, so it wins.
        Assert.Equal({"Item Issue Marking", "Store Issue Marking"}, Headings(client.GetStringAsync(PageUrl & "Calfrom=TH&Module=CD").Result))
    End Sub

    <Fact>
    Public Sub SaveReadsTheListAgain()
        Dim sClinic As String = Outlet("C", "CI")
        Dim client As HttpClient = SignIn(sClinic, Outlet("P"))
        Dim sHtml As String = client.GetStringAsync(PageUrl & "Module=CD").Result
        ' Posting BtnSave with its button text makes WebForms treat the request as a click on
        ' Save.
        Dim form As New Dictionary(Of String, String) From {{"BtnSave", " Save "}}
        ' The hidden __ fields, such as the view state, are copied back so the postback is
        ' accepted.
        For Each m As Match In Regex.Matches(sHtml, "<input type=""hidden"" name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            form(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        ' The issue is added only after the GET, so "CJ" appears only if Save queries the list
        ' again.
        AddIssue(sClinic, "CJ")
        Dim sLog As String = Logged(Sub() sHtml = client.PostAsync(PageUrl & "Module=CD", New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync.Result)
        Assert.Contains("CJ" & Run, sHtml)
        Assert.Equal("", sLog)
    End Sub

    <Fact>
    Public Sub OutletWithoutIssuesListsNothingAndLogsNothing()
        Dim client As HttpClient = SignIn(Outlet("C"), Outlet("P"))
        Dim sHtml As String = ""
        Assert.Equal("", Logged(Sub() sHtml = client.GetStringAsync(PageUrl & "Module=CD").Result))
        ' The list table is still rendered when there are no rows, but no row links to
        ' PopupDetails.
        Assert.Contains("<table id=""tblIssueList""", sHtml)
        Assert.DoesNotContain("PopupDetails(this)", sHtml)
    End Sub

    <Fact>
    Public Sub RequestWithoutSignInGoesToTheSignInPage()
        Using response As HttpResponseMessage = Browser().GetAsync(PageUrl & "Module=CD").Result
            Assert.Equal(HttpStatusCode.Found, response.StatusCode)
            ' The page ends the request with a 302 to the LoginPage setting.
            Assert.Equal("/SignIn.aspx", response.Headers.Location.OriginalString)
        End Using
    End Sub

    <Fact>
    Public Sub UnreadableIssuesAreLoggedAndThePageStillOpens()
        Dim client As HttpClient = SignIn(Outlet("C", "CI"), Outlet("P"))
        ' With the table renamed, the page's query fails with PostgreSQL error 42P01 (undefined
        ' table).
        Sql("ALTER TABLE store_issue RENAME TO store_issue_unreadable")
        Try
            ' A request that CheckSession sent to sign in runs none of the page's code, so logs nothing.
            Assert.Equal("", Logged(Sub() Browser().GetAsync(PageUrl & "Module=CD").Result.Dispose()))
            Dim response As HttpResponseMessage = Nothing
            Dim sLog As String = Logged(Sub() response = client.GetAsync(PageUrl & "Module=CD").Result)
            Assert.Equal(HttpStatusCode.OK, response.StatusCode)
            Assert.Contains("<span id=""spHead"">", response.Content.ReadAsStringAsync.Result)
            Assert.Contains("Method : FillRepeater , Exception: 42P01", sLog)
        Finally
            ' Runs even if an assertion fails, so later tests still find store_issue.
            Sql("ALTER TABLE store_issue_unreadable RENAME TO store_issue")
        End Try
    End Sub
End Class
