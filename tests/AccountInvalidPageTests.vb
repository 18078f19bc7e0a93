''' <summary>
''' Both jobs of /error/accountinvalid.aspx over HTTP, through the host that "run.sh test" starts: the site
''' on port 8080 and copies whose web.config names a custom logo (8081) or none (8082). MAIL_LOG is the
''' mail server's output.
''' </summary>
Public Class AccountInvalidPageTests

    Private Const PagePath As String = "/error/accountinvalid.aspx"

    ''' <summary>
    ''' Builds a client that sends Basic credentials on every request. It keeps cookies so the
    ''' session survives between the GET and the postback, and it does not follow redirects, so a
    ''' 302 reaches the test unchanged.
    ''' </summary>
    Private Shared Function SignedIn(account As String, password As String) As HttpClient
        Dim client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False, .CookieContainer = New CookieContainer()})
        client.DefaultRequestHeaders.Authorization = New Headers.AuthenticationHeaderValue("Basic",
            Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(account & ":" & password)))
        Return client
    End Function

    ''' <summary>
    ''' Counts alerts by matching the escaped phrase in the mail log, so an alert sent in another
    ''' test adds to the count. Regex.Escape keeps characters such as the backslash literal.
    ''' </summary>
    Private Shared Function AlertsFor(account As String) As Integer
        Dim mail = File.ReadAllText(Environment.GetEnvironmentVariable("MAIL_LOG"))
        Return Regex.Matches(mail, Regex.Escape("account " & account & " (Active Directory authentication)")).Count
    End Function

    <Fact>
    Public Sub FirstView_ShowsTheStyledPageNamingTheAccountEncodedAndSendsOneAlert()
        ' The apostrophe and ampersand in the account name let the test check HTML encoding: '
        ' becomes &#39; and & becomes &amp;.
        Using client = SignedIn("CORP\o'brien&co", "obrien-pass")
            Dim page = client.GetStringAsync("http://127.0.0.1:8080" & PagePath).Result
            Assert.Matches("<title>\s*Account Not Valid\s*</title>", page)
            Assert.Contains("<img src=""/images/logos/passwordstate_logo.png"" id=""PasswordstateLogo""", page)
            Assert.Contains("#header, #footer { background-color", page)
            Assert.Contains("The Active Directory account <b>CORP\o&#39;brien&amp;co</b>", page)
            Assert.Equal(1, AlertsFor("CORP\o'brien&co"))
        End Using
    End Sub

    ''' <summary>
    ''' Each InlineData row pairs a port with the logo file name that the page should show there.
    ''' </summary>
    <Theory>
    <InlineData(8081, "custom-logo.png")>
    <InlineData(8082, "passwordstate_logo.png")>
    Public Sub FirstView_ShowsTheCustomLogoThatTheSettingsNameOrElseTheStockOne(port As Integer, logo As String)
        Using client = SignedIn("CORP\alice", "alice-pass")
            Dim page = client.GetStringAsync("http://127.0.0.1:" & port & PagePath).Result
            Assert.Contains("<img src=""/images/logos/" & logo & """ id=""PasswordstateLogo""", page)
        End Using
    End Sub

    <Fact>
    Public Sub LogOnAsDifferentUser_PostsBackAndRedirectsToTheLogonPageWithoutASecondAlert()
        Using client = SignedIn("CORP\bob", "bob-pass")
            Dim page = client.GetStringAsync("http://127.0.0.1:8080" & PagePath).Result
            Dim fields As New Dictionary(Of String, String)
            ' Copies every hidden field, such as view state, from the first response so the post
            ' arrives as a postback of that form.
            For Each field As Match In Regex.Matches(page, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]+"" value=""([^""]*)""")
                fields(field.Groups(1).Value) = field.Groups(2).Value
            Next
            ' Naming the button in __EVENTTARGET makes ASP.NET raise that control's postback
            ' event.
            fields("__EVENTTARGET") = "LogonButton"
            Dim response = client.PostAsync("http://127.0.0.1:8080" & PagePath, New FormUrlEncodedContent(fields)).Result
            Assert.Equal(HttpStatusCode.Found, response.StatusCode)
            Assert.Equal("/logins/loginadan.aspx", response.Headers.Location.OriginalString)
            ' Still 1: the first GET sent the one alert, and the postback must not add another.
            Assert.Equal(1, AlertsFor("CORP\bob"))
        End Using
    End Sub
End Class
