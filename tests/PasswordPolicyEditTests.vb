' Drives the running site over HTTP as a browser does (start.sh serves it; SITE_URL names it where
' it is not on 127.0.0.1:8080). Each test starts from the sample database.
Public Class PasswordPolicyEditTests

    Private Shared ReadOnly Site As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    ''' <summary>
    ''' This assumes the test binary's folder sits four directories below the folder that holds src.
    ''' </summary>
    Private Shared ReadOnly SiteFolder As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "src"))
    ''' <summary>
    ''' Every edit targets policy 1, the row that SampleValues describes.
    ''' </summary>
    Private Const EditPage As String = "/passwordpolicies_edit.aspx?PasswordPolicyID=1"

    ''' <summary>
    ''' These are the values policy 1 holds after schema.sql runs, and tests that expect nothing to
    ''' be stored compare against them.
    ''' </summary>
    Private Shared ReadOnly SampleValues As New Dictionary(Of String, String) From {
        {"PolicyName", "Standard Policy"}, {"PolicyDescription", "Policy for self-service password resets"},
        {"MinimumLowerCaseCharacters", "2"}, {"MinimumUpperCaseCharacters", "1"}, {"MinimumNumericCharacters", "3"},
        {"MinimumSymbolCharacters", "4"}, {"PreferredPasswordLength", "12"}, {"RequiresUpperAndLowerCase", "True"},
        {"FailedResetMessage", "Your password could not be reset. Please contact the service desk."}}

    ' The Failed Reset message is at the 1000 characters that may still be saved.
    Private Shared ReadOnly ChangedValues As New Dictionary(Of String, String) From {
        {"PolicyName", "Changed Policy"}, {"PolicyDescription", "Changed description"},
        {"MinimumLowerCaseCharacters", "5"}, {"MinimumUpperCaseCharacters", "6"}, {"MinimumNumericCharacters", "7"},
        {"MinimumSymbolCharacters", "8"}, {"PreferredPasswordLength", "20"}, {"RequiresUpperAndLowerCase", "False"},
        {"FailedResetMessage", New String("m"c, 1000)}}

    ''' <summary>
    ''' xUnit builds a new instance for each test, so schema.sql is rerun first and changes made by
    ''' one test, such as deleted roles, do not reach the next.
    ''' </summary>
    Public Sub New()
        ' The quotes keep a path with spaces as one argument to the .read command.
        Sqlite(".read '" & Path.Combine(SiteFolder, "App_Data", "schema.sql") & "'")
    End Sub

    ' Runs sqlite3 on the site's database and returns what it prints.
    Private Shared Function Sqlite(ByVal command As String) As String
        ' The database path and the command are passed as separate arguments, so the SQL needs no
        ' shell quoting.
        Using sqlite3 = Process.Start(New ProcessStartInfo("sqlite3", {Path.Combine(SiteFolder, "App_Data", "PasswordResetPortal.db"), command}) With {.RedirectStandardOutput = True})
            ' All output is read before waiting, so sqlite3 cannot stall on a full pipe.
            Dim output = sqlite3.StandardOutput.ReadToEnd()
            sqlite3.WaitForExit()
            ' A nonzero exit, such as a missing schema file, fails the test at once.
            Assert.Equal(0, sqlite3.ExitCode)
            Return output
        End Using
    End Function

    ' A new browser session of a sample user, whose password is its name; it follows no redirect.
    Private Shared Function Browser(ByVal user As String) As HttpClient
        ' With redirects left unfollowed, tests can assert the 302 and its Location. The handler
        ' keeps cookies, so one client keeps one server session.
        Dim client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False}) With {.BaseAddress = New Uri(Site)}
        ' For "admin" the header is Basic over base64 of "admin:admin", sent with every request of
        ' this client.
        client.DefaultRequestHeaders.Authorization = New Headers.AuthenticationHeaderValue("Basic", Convert.ToBase64String(Text.Encoding.ASCII.GetBytes(user & ":" & user)))
        Return client
    End Function

    Private Shared Function Html(ByVal response As HttpResponseMessage) As String
        ' .Result blocks until the whole body has been read.
        Return response.Content.ReadAsStringAsync().Result
    End Function

    ' What a browser posts back from the page: hidden and text inputs, checked radio buttons, text areas.
    Private Shared Function Fields(ByVal page As String) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        ' The name and value patterns assume double-quoted attributes.
        For Each input As Match In Regex.Matches(page, "<input\b[^>]*>")
            Dim name = Regex.Match(input.Value, "\bname=""([^""]*)""").Groups(1).Value
            ' Non-radio inputs are always kept, but a radio is kept only if checked, so for the
            ' True/False pair the name maps to the checked one's value, e.g. "True".
            If Not input.Value.Contains("type=""radio""") OrElse input.Value.Contains("checked=") Then
                ' An input with no value attribute maps to an empty string.
                result(name) = WebUtility.HtmlDecode(Regex.Match(input.Value, "\bvalue=""([^""]*)""").Groups(1).Value)
            End If
        Next
        ' Singleline lets the text span lines, and the optional line break right after the opening
        ' tag is dropped, so 1000 "m" characters read back as exactly 1000.
        For Each area As Match In Regex.Matches(page, "<textarea\b[^>]*\bname=""([^""]*)""[^>]*>\r?\n?(.*?)</textarea>", RegexOptions.Singleline)
            result(area.Groups(1).Value) = WebUtility.HtmlDecode(area.Groups(2).Value)
        Next
        Return result
    End Function

    ' Opens policy 1 and posts its form back as the named link button does, with the values changed;
    ' whatever happens in between runs after the page has opened.
    Private Shared Function PostBack(ByVal client As HttpClient, ByVal target As String, ByVal changes As Dictionary(Of String, String), Optional ByVal inBetween As Action = Nothing) As HttpResponseMessage
        ' The fields come from a fresh GET, so the hidden state fields posted back are the ones
        ' this session just received.
        Dim form = Fields(Html(client.GetAsync(EditPage).Result))
        ' Runs after the page has opened and before the postback, so a change here reaches only
        ' the post.
        inBetween?.Invoke()
        ' This names the control whose click the page raises, as a link button's script postback
        ' does.
        form("__EVENTTARGET") = target
        For Each change In changes
            ' Keys not in changes keep the values the page showed.
            form(change.Key) = change.Value
        Next
        Return client.PostAsync(EditPage, New FormUrlEncodedContent(form)).Result
    End Function

    Private Shared Sub AssertPolicyShows(ByVal expected As Dictionary(Of String, String), ByVal client As HttpClient)
        ' The check reads back through the page, not the database, so it covers both storing and
        ' showing; a missing field throws KeyNotFoundException.
        Dim shown = Fields(Html(client.GetAsync(EditPage).Result))
        For Each field In expected
            Assert.Equal(field.Value, shown(field.Key))
        Next
    End Sub

    <Fact>
    Public Sub OpeningAPolicyShowsItsStoredValues()
        Using admin = Browser("admin")
            ' Also checks that the checked radio shows "True".
            AssertPolicyShows(SampleValues, admin)
        End Using
    End Sub

    <Fact>
    Public Sub SavingStoresTheValuesAndGoesToDefault()
        Using admin = Browser("admin")
            Dim answer = PostBack(admin, "SaveButton", ChangedValues)
            Assert.Equal(HttpStatusCode.Found, answer.StatusCode)
            Assert.Equal("/default.aspx", answer.Headers.Location.OriginalString)
            ' All nine changed fields, including the 1000-character message, must read back.
            AssertPolicyShows(ChangedValues, admin)
        End Using
    End Sub

    <Fact>
    Public Sub FailedResetMessageOver1000CharactersAlertsAndStoresNothing()
        Using admin = Browser("admin")
            ' 1001 is one over the limit; PolicyName is changed too, to show that nothing at all
            ' is stored.
            Dim answer = PostBack(admin, "SaveButton", New Dictionary(Of String, String) From {{"PolicyName", "Changed Policy"}, {"FailedResetMessage", New String("m"c, 1001)}})
            Assert.Equal(HttpStatusCode.OK, answer.StatusCode)
            ' This is the exact text RadAjaxManager.Alert writes once the message has been
            ' JavaScript-encoded.
            Assert.Contains("window.alert(""The Failed Reset error message can only be a maximum of 1000 characters."");", Html(answer))
            AssertPolicyShows(SampleValues, admin)
        End Using
    End Sub

    <Fact>
    Public Sub CancelGoesToDefaultAndStoresNothing()
        Using admin = Browser("admin")
            ' Posts changed values, which must not be stored.
            Dim answer = PostBack(admin, "CancelButton", ChangedValues)
            Assert.Equal(HttpStatusCode.Found, answer.StatusCode)
            Assert.Equal("/default.aspx", answer.Headers.Location.OriginalString)
            AssertPolicyShows(SampleValues, admin)
        End Using
    End Sub

    <Fact>
    Public Sub UnknownPolicyGoesToRecordNotFound()
        Using admin = Browser("admin")
            ' No sample policy has ID 999.
            Dim answer = admin.GetAsync("/passwordpolicies_edit.aspx?PasswordPolicyID=999").Result
            Assert.Equal(HttpStatusCode.Found, answer.StatusCode)
            Assert.Equal("/error/recordnotfound.aspx", answer.Headers.Location.OriginalString)
            ' Same client, so the recordnotfound page reads the FunctionCall value that this
            ' session stored before the redirect.
            Assert.Contains("Page = /passwordpolicies_edit.aspx, Method = PopulateFields", Html(admin.GetAsync(answer.Headers.Location).Result))
        End Using
    End Sub

    <Fact>
    Public Sub UserWithoutTheRoleGoesToNonSecurityAdminWithNoFieldFilled()
        Using user = Browser("user")
            Dim answer = user.GetAsync(EditPage).Result
            Assert.Equal(HttpStatusCode.Found, answer.StatusCode)
            Assert.Equal("/error/nonsecurityadmin.aspx", answer.Headers.Location.OriginalString)
            ' The policy name must not appear in the redirect body, so the page must stop before
            ' filling any field.
            Assert.DoesNotContain(SampleValues("PolicyName"), Html(answer))
        End Using
    End Sub

    <Fact>
    Public Sub SavingAfterTheRoleIsTakenAwayGoesToNonSecurityAdminAndStoresNothing()
        Using admin = Browser("admin")
            ' The roles are deleted between the GET and the POST, so the role must be checked
            ' again on postback, not only on first load.
            Dim answer = PostBack(admin, "SaveButton", New Dictionary(Of String, String) From {{"PolicyName", "Changed Policy"}}, Sub() Sqlite("DELETE FROM SecurityAdminRoles;"))
            ' ?. makes a missing Location fail this assertion instead of throwing
            ' NullReferenceException.
            Assert.Equal("/error/nonsecurityadmin.aspx", answer.Headers.Location?.OriginalString)
            ' Trim drops the line break that sqlite3 prints after the value.
            Assert.Equal(SampleValues("PolicyName"), Sqlite("SELECT PolicyName FROM PasswordPolicies;").Trim())
        End Using
    End Sub

End Class
