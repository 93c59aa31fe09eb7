Imports System.Text.RegularExpressions
Imports System.Web.Security

' The site's anonymous pages over HTTP (needs scripts/site-start.sh); each test makes its own site
' (SiteData.NewSiteDomain), as sign-in, sign-up and recovery look the address's site up.
Public Class AnonymousPagesTests

    ''' <summary>
    ''' Checks the welcome text and the anonymous menu, then that a signed-in member visiting the
    ''' landing page ends up in the user area.
    ''' </summary>
    <Fact>
    Public Sub LandingPageShowsWelcomeAndTheAnonymousMenuAndSendsMembersOn()
        Dim web As New WebSession()
        Dim html = web.Get("default.aspx")
        Assert.Contains(Res("default_literal3"), html)
        ' The menu's links lead to the pages beside default.aspx, as written or resolved.
        Dim menu = Regex.Match(html, "NavBar1"".*?</div>", RegexOptions.Singleline).Value
        For Each page In {"login.aspx", "register.aspx", "recover.aspx", "user/default.aspx"}
            ' The optional /spamcenter/ prefix accepts both relative links and links resolved to
            ' the application root.
            Assert.Matches("href=""(/spamcenter/)?" & page & """", menu)
        Next
        web.SignIn(NewMember(NewSiteDomain()), "Passw0rd!")
        ' user/default.aspx sends a member without a name on to user/MyOptions.aspx.
        web.Get("default.aspx")
        Assert.Contains("/spamcenter/user/", web.Url)
    End Sub

    <Fact>
    Public Sub SignInWithAMemberGoesOnAndAWrongPasswordOrAnAddressOfNoSiteIsRefused()
        Dim user = NewMember(NewSiteDomain())
        Dim web As New WebSession()
        ' The wrong-password attempt comes first. The same session then shows the no-site message
        ' and finally signs in.
        Assert.Contains(Res("Login_Unsuccessful"), web.SignIn(user, "wrong-password"))
        Assert.Contains(Res("Login_SiteNotFound"), web.SignIn(NewMember("no-site.test"), "Passw0rd!"))
        web.SignIn(user, "Passw0rd!")
        Assert.Contains("/spamcenter/user/", web.Url)
    End Sub

    <Fact>
    Public Sub RegisterCreatesTheMemberAndQueuesItsPasswordAndRefusesATakenOrEmptyAddress()
        ' A random local part on a fresh site's domain keeps the address unused before the first
        ' post.
        Dim address = "r" & Guid.NewGuid().ToString("N").Substring(0, 10) & "@" & NewSiteDomain()
        Dim web As New WebSession()
        web.Get("register.aspx")
        Assert.Contains(Res("Register_OK"), web.Post(New Dictionary(Of String, String) From {{"txtEmail", address}, {"btnRegister", "x"}}))
        ' The queued registration mail must carry the password that membership now stores for the
        ' address.
        Assert.Contains(Membership.GetUser(address).GetPassword(), QueuedMail(address, Res("RegistrationSubject")))
        web.Get("register.aspx")
        Dim taken = web.Post(New Dictionary(Of String, String) From {{"txtEmail", address}, {"btnRegister", "x"}})
        ' Compares against the framework's own message for a duplicate name, so it holds in
        ' whatever language that message has.
        Assert.Contains(New MembershipCreateUserException(MembershipCreateStatus.DuplicateUserName).Message, taken)
        web.Get("register.aspx")
        ' A post without txtEmail makes the required-field validator render its red star.
        Assert.Contains("RequiredFieldValidator1"" style=""color:Red;"">*<", web.Post(New Dictionary(Of String, String) From {{"btnRegister", "x"}}))
    End Sub

    <Fact>
    Public Sub RecoverResetsThePasswordAndQueuesItAndAnUnknownAddressIsRefused()
        Dim user = NewMember(NewSiteDomain())
        Dim web As New WebSession()
        web.Get("recover.aspx")
        Assert.Contains(Res("Recover_Success"), web.Post(New Dictionary(Of String, String) From {{"txtEmail", user}, {"btnSubmit", "x"}}))
        Dim password = Membership.GetUser(user).GetPassword()
        ' The reset must replace the password the member was created with, and the new one must
        ' appear in the queued mail.
        Assert.NotEqual("Passw0rd!", password)
        Assert.Contains(password, QueuedMail(user, Res("RecoverPasswordSubject")))
        web.Get("recover.aspx")
        ' Prefixing "x" gives an address on the same domain that has no member.
        Assert.Contains(Res("MailboxNotFound"), web.Post(New Dictionary(Of String, String) From {{"txtEmail", "x" & user}, {"btnSubmit", "x"}}))
    End Sub

    <Fact>
    Public Sub TheMasterShowsTheLicenceNoticeOfTheSession()
        Assert.Contains("id=""ctl00_LicenseInfo"" class=""SmallText"" style=""color:White;"">" & Res("License_NotInstalled") & "<", New WebSession().Get("default.aspx"))
    End Sub

    ''' <summary>
    ''' Opens each help page found as a local resource file and checks that its title and body text
    ''' appear.
    ''' </summary>
    <Fact>
    Public Sub EveryHelpPageRendersItsHelpText()
        Dim web As New WebSession()
        ' The "/" in the filter matches Unix path separators only.
        For Each resx In Directory.GetFiles(SiteDir, "*.aspx.resx", SearchOption.AllDirectories).Where(Function(f) f.Contains("/help/App_LocalResources/"))
            Dim texts = XDocument.Load(resx).Root.Elements("data").ToDictionary(Function(d) d.@name, Function(d) d.<value>.Value)
            ' Maps a resource path back to its page. For example,
            ' SiteDir/help/App_LocalResources/a.aspx.resx becomes help/a.aspx.
            Dim html = web.Get(resx.Substring(SiteDir.Length + 1).Replace("App_LocalResources/", "").Replace(".resx", ""))
            Assert.Contains(texts("PageResource1.Title"), html)
            Assert.Contains(texts("Localize1Resource1.Text"), html)
        Next
    End Sub
End Class
