' The site's anonymous pages over HTTP (needs scripts/site-start.sh).
Public Class AnonymousPagesTests

    <Fact>
    Public Sub LandingPageShowsWelcomeAndTheAnonymousMenu()
        Dim web As New WebSession()
        Dim html = web.Get("default.aspx")
        Assert.Contains("Welcome", html)
        Assert.Contains("login.aspx", html)
    End Sub
End Class
