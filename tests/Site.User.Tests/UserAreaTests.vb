Imports System.Text.RegularExpressions
Imports SpamCenterDSTableAdapters

' The user area (~/user/) over HTTP, as a signed-in member uses it (needs scripts/site-start.sh).
Public Class UserAreaTests

    ''' <summary>
    ''' Same pairing as a one-line loop: an even index is a name, the next is its value, and a
    ''' repeated name keeps its last value.
    ''' </summary>
    Private Shared Function Fields(ParamArray kv() As String) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)
        For i = 0 To kv.Length - 1 Step 2 : d(kv(i)) = kv(i + 1) : Next
        Return d
    End Function

    ''' <summary>
    ''' Takes one member from the options page's range check through the Today page's parts to the
    ''' shared view of a settings administrator.
    ''' </summary>
    <Fact>
    Public Sub OptionsAreSavedWithinTheSiteLimitsAndTodayShowsItsParts()
        Dim web As New WebSession()
        SignedIn(web, "SettingsAdmins")
        web.Get("user/default.aspx")
        ' A member with no name saved is sent on from user/default.aspx to MyOptions.aspx.
        Assert.Contains("MyOptions.aspx", web.Url)
        ' MaxSCL 0 is below the site's allowed range, so nothing is saved and the range message
        ' appears.
        web.Post(Fields("FirstName", "Ann", "LastName", "Lee", "MaxSCL", "0", "NotificationDays", "2", "DeleteDays", "20", "txtGridItems", "15", "btnSave", "Save"))
        Assert.Contains("between 1 and 9", web.Html) ' the site's lowest SCL a member may choose, and 9
        ' Only MaxSCL is resent. The names from the first post are expected back at the next
        ' line's check.
        web.Post(Fields("MaxSCL", "6", "btnSave", "Save"))
        Assert.Contains("Your options were saved.", web.Html)
        web.Get("user/MyOptions.aspx")
        Assert.Contains("value=""Ann""", web.Html)
        Assert.Matches("value=""6""[^>]*MaxSCL", web.Html)
        web.Get("user/default.aspx")
        ' With a name saved, user/default.aspx no longer redirects.
        Assert.Contains("user/default.aspx", web.Url)
        web.Post(Fields("__EVENTTARGET", web.FullName("DropDownList1"), "DropDownList1", "Catalog"))
        ' Adds four catalog parts to zone Center. The headings checked next come from the options,
        ' statistics and quarantine parts.
        web.Post(Fields("list$0", "Options", "list$1", "UserStats", "list$2", "Quarantine", "list$3", "Logo", "zones", "Center", "add", "Add", "DropDownList1", "Catalog"))
        Assert.Contains("Today for Ann Lee", web.Html)
        Assert.Contains("My Statistics", web.Html)
        Assert.Contains("Viewing the quarantine of", web.Html)
        ' a settings administrator changes the shared page of all mailboxes
        web.Post(Fields("__EVENTTARGET", web.FullName("chkModifyShared"), "chkModifyShared", "on"))
        Assert.Contains("Today for all mailboxes", web.Html)
    End Sub

    ''' <summary>
    ''' Sorts and pages the grid, then releases one message, deletes one, and deletes all.
    ''' </summary>
    <Fact>
    Public Sub MyQuarantineListsSortsReleasesAndDeletes()
        Dim web As New WebSession()
        Dim user = SignedIn(web)
        Dim a = Quarantine(user, "a@spam.test", "Alpha offer"), b = Quarantine(user, "b@spam.test", "Beta offer"), c = Quarantine(user, "c@spam.test", "Gamma offer")
        web.Get("user/MyOptions.aspx")
        ' A page size of 2 splits the three messages: page 0 holds Alpha and Beta after the sort,
        ' and page 1 holds Gamma.
        web.Post(Fields("MaxSCL", "5", "txtGridItems", "2", "btnSave", "Save"))
        web.Get("user/MyQuarantine.aspx")
        web.PostBack("Grid1", "sort:Subject ASC")
        Assert.Matches("Alpha offer[\s\S]*Beta offer", web.Html)
        Assert.DoesNotContain("Gamma offer", web.Html)
        web.PostBack("Grid1", "page:1")
        Assert.Contains("Gamma offer", web.Html)
        ' Release from the grid (a client callback) with "add sender to the safe list"
        web.Post(Fields("__CALLBACKID", "ctl00$Content$Quarantine1", "__CALLBACKPARAM", a.ToString() & ",true,a@spam.test"))
        ' A released message has a non-null released time, and its body shows in the queued mail.
        Assert.False(Msg(a).IsreleasedNull())
        Assert.Contains("Body of Alpha offer for " & user, Queued())
        Assert.Equal("a@spam.test", Safe(user))
        web.Get("user/MyQuarantine.aspx")
        web.PostBack("Grid1", "delete:" & b.ToString())
        Assert.True(Msg(b).deleted)
        Assert.DoesNotContain("Beta offer", web.Html)
        ' Delete All marks the last remaining message deleted and leaves the grid empty.
        web.Post(Fields("deleteAll", "Delete All"))
        Assert.True(Msg(c).deleted)
        Assert.Contains("No messages.", web.Html)
    End Sub

    <Fact>
    Public Sub AReviewerLooksUpAnotherMailboxOfTheSite()
        Dim web As New WebSession()
        Dim reviewer = SignedIn(web, "Reviewers")
        ' The other mailbox shares the reviewer's domain, so it belongs to the same site.
        Dim other = NewMember(reviewer.Split("@"c)(1))
        Quarantine(other, "x@spam.test", "Other's offer")
        web.Get("user/MyQuarantine.aspx")
        ' Changing the EmailAddress box fires an auto-postback. An address with no member gives
        ' the not-found message.
        web.Post(Fields("__EVENTTARGET", web.FullName("EmailAddress"), "EmailAddress", "nobody@" & reviewer.Split("@"c)(1)))
        Assert.Contains("was not found", web.Html)
        web.Post(Fields("__EVENTTARGET", web.FullName("EmailAddress"), "EmailAddress", other))
        Assert.Contains("Viewing the quarantine of " & other, web.Html)
        ' The apostrophe in the subject is HTML-encoded as &#39; in the page.
        Assert.Contains("Other&#39;s offer", web.Html)
    End Sub

    <Fact>
    Public Sub ViewMessageShowsItAndItsActionsWork()
        Dim web As New WebSession()
        Dim user = SignedIn(web)
        ' Without a msgID the page shows its empty-state text.
        Assert.Contains("There is no message to view.", web.Get("user/viewmsg.aspx"))
        Dim a = Quarantine(user, "x@spam.test", "First offer"), b = Quarantine(user, "y@spam.test", "Second offer")
        web.Get("user/viewmsg.aspx?msgID=" & a.ToString())
        Assert.Contains("x@spam.test", web.Html)
        Assert.Contains("First offer", web.Html)
        Assert.Contains("Body of First offer", web.Html)
        For Each action In {"addBlocked", "addSafe", "addSafeDomain"}
            ' Each action is sent from a freshly loaded page of message a, so each callback acts
            ' on that message.
            web.Get("user/viewmsg.aspx?msgID=" & a.ToString())
            web.Post(Fields("__CALLBACKID", "__Page", "__CALLBACKPARAM", action))
        Next
        Assert.Equal("x@spam.test", Blocked(user))
        ' Safe list entries are joined by ";": the domain from addSafeDomain, then the sender from
        ' addSafe.
        Assert.Equal("spam.test;x@spam.test", Safe(user))
        web.Get("user/viewmsg.aspx?msgID=" & a.ToString())
        ' Release and Delete are image buttons, so the form sends click coordinates as name.x and
        ' name.y.
        web.Post(Fields("Release.x", "1", "Release.y", "1"))
        Assert.False(Msg(a).IsreleasedNull())
        Assert.Contains("Body of First offer for " & user, Queued())
        ' A non-ASCII subject must survive release into the queued mail.
        Dim c = Quarantine(user, "z@spam.test", "Grüße")
        web.Get("user/viewmsg.aspx?msgID=" & c.ToString())
        web.Post(Fields("Release.x", "1", "Release.y", "1"))
        Assert.Contains("Body of Grüße for " & user, Queued())
        web.Get("user/viewmsg.aspx?msgID=" & b.ToString())
        web.Post(Fields("Delete.x", "1", "Delete.y", "1"))
        Assert.True(Msg(b).deleted)
    End Sub

    ''' <summary>
    ''' Runs the same add and delete steps on the safe list and the blocked list, then checks what
    ''' each stores.
    ''' </summary>
    <Fact>
    Public Sub SafeAndBlockedListsAddAndRemoveSendersAndPhrases()
        Dim web As New WebSession()
        Dim user = SignedIn(web), id = UserId(user).ToString()
        For Each list In {"Safelist1", "Blockedlist1"}
            Dim page = If(list = "Safelist1", "user/safelist.aspx", "user/blockedlist.aspx")
            ' The list's scripts find the text boxes and lists by the ids the page renders
            For Each m As Match In Regex.Matches(web.Get(page & "?sender=pal@ok.test"), "getElementById\('([^']+)'\)")
                Assert.Contains("id=""" & m.Groups(1).Value & """", web.Html)
            Next
            For Each arg In {"addEmail," & id & ",ok.test", "addPhrase," & id & ",hello there"}
                web.Get(page)
                web.Post(Fields("__CALLBACKID", "ctl00$Content$" & list, "__CALLBACKPARAM", arg))
            Next
            ' The last callback answered the addPhrase. The part after "|" splits by "," into the
            ' command and the new entry's id, which the delete below uses.
            Dim added = web.Html.Split("|"c)(1).Split(","c)
            Assert.Equal("addPhrase", added(0))
            Assert.Contains("hello there", web.Get(page))
            Assert.Contains(">ok.test<", web.Html)
            Assert.Contains(">pal@ok.test<", web.Html)
            web.Post(Fields("__CALLBACKID", "ctl00$Content$" & list, "__CALLBACKPARAM", "delete," & added(1)))
        Next
        ' Removing the phrase leaves the added domain and the sender from the ?sender= visit,
        ' which the page listed at the checks above.
        Assert.Equal("ok.test;pal@ok.test", Safe(user))
        Assert.Equal("ok.test;pal@ok.test", Blocked(user))
    End Sub

    <Fact>
    Public Sub ChangePasswordRefusesAWrongOldPassword()
        Dim web As New WebSession()
        Dim user = SignedIn(web)
        web.Get("user/changepassword.aspx")
        web.Post(Fields("CurrentPassword", "Wrong-pass1", "NewPassword", "N3w-pass!", "ConfirmNewPassword", "N3w-pass!", "ChangePasswordPushButton", "Change Password"))
        Assert.Contains("Password incorrect", web.Html)
        Assert.Matches("<title>\s*Welrarel SpamCenter :: Change Your Password", web.Html) ' the localized title after a postback too
        web.Post(Fields("CurrentPassword", "Passw0rd!", "NewPassword", "N3w-pass!", "ConfirmNewPassword", "N3w-pass!", "ChangePasswordPushButton", "Change Password"))
        Assert.Contains("Your password has been changed.", web.Html)
        ' Membership accepts the new password once the second post succeeds.
        Assert.True(System.Web.Security.Membership.ValidateUser(user, "N3w-pass!"))
    End Sub

    ''' <summary>
    ''' Links another mailbox through a mailed confirmation code, checks the request mail names the
    ''' member, and removes the link from the grid.
    ''' </summary>
    <Fact>
    Public Sub ManageAnotherMailboxByAMailedCode()
        Dim web As New WebSession()
        Dim user = SignedIn(web)
        Dim other = NewMember(user.Split("@"c)(1))
        web.Get("user/manage.aspx")
        web.Post(Fields("EmailAddress", other, "btnAdd", "Add"))
        Assert.Contains("A request to manage " & other & " was mailed to its owner.", web.Html)
        ' The link's code is taken from the mail sent to the other mailbox. \w+ stops at the first
        ' character that is not a word character.
        Dim code = Regex.Match(MailTo(other), "validate\.aspx\?id=(\w+)").Groups(1).Value
        Assert.Contains("The confirmation code was not found.", web.Get("user/validate.aspx?id=NOSUCHCODE"))
        Assert.Contains("You can now manage this mailbox.", web.Get("user/validate.aspx?id=" & code))
        Quarantine(other, "x@spam.test", "Managed offer")
        Assert.Contains("Managed offer", web.Get("user/MyQuarantine.aspx"))
        ' Options saved for the member's own entry of the mailbox list keep its address for the next request's mail
        web.Get("user/MyOptions.aspx")
        ' Selects the member's own entry in UserList, so the options are saved for that mailbox
        ' and not for the managed one.
        web.Post(Fields("UserList", UserId(user).ToString(), "MaxSCL", "6", "NotificationDays", "2", "DeleteDays", "20", "txtGridItems", "15", "btnSave", "Save"))
        Dim third = NewMember(user.Split("@"c)(1))
        web.Get("user/manage.aspx")
        web.Post(Fields("EmailAddress", third, "btnAdd", "Add"))
        Assert.Contains(user & " asks to manage the blocked mail of " & third, MailTo(third))
        web.Get("user/managing_now.aspx")
        Assert.Contains(other, web.Html)
        ' The confirmation code identifies the group row, and its groupID is the key the grid's
        ' delete takes.
        Dim group = New UserGroupsTableAdapter().GetDataByConfirmationCode(code)(0).groupID
        web.PostBack("Grid1", "delete:" & group.ToString())
        Assert.DoesNotContain(other, web.Html)
    End Sub

    <Fact>
    Public Sub RssFeedListsTheQuarantineWithLinksToEachMessage()
        Dim user = NewMember(NewSite())
        Dim id = Quarantine(user, "x@spam.test", "Feed offer")
        ' The feed is fetched without a session. The member's id in the query picks the
        ' quarantine.
        Dim feed = Xml.Linq.XDocument.Parse(New Net.WebClient().DownloadString(WebSession.Root & "rss.aspx?User=" & UserId(user).ToString()))
        Dim item = feed.Root.Element("channel").Element("item")
        Assert.Equal("2.0", feed.Root.Attribute("version").Value)
        Assert.Equal("Feed offer", item.Element("title").Value)
        ' Each item links to viewmsg.aspx with the message id, under the site root.
        Assert.Equal(WebSession.Root & "user/viewmsg.aspx?msgID=" & id.ToString(), item.Element("link").Value)
    End Sub

    ''' <summary>
    ''' Wraps the body in a SOAP 1.1 envelope under the service's namespace and POSTs it to
    ''' WebService.asmx. The SOAPAction header value is sent in double quotes, and the raw response
    ''' XML is returned.
    ''' </summary>
    Private Shared Function Soap(operation As String, body As String) As String
        Dim wc As New Net.WebClient()
        wc.Headers("Content-Type") = "text/xml; charset=utf-8"
        wc.Headers("SOAPAction") = """http://welrarel.com/" & operation & """"
        Return wc.UploadString(WebSession.Root & "WebService.asmx", "<?xml version=""1.0""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body><" &
            operation & " xmlns=""http://welrarel.com/"">" & body & "</" & operation & "></soap:Body></soap:Envelope>")
    End Function

    <Fact>
    Public Sub WebServiceAnswersSoapAndChangesTheDatabase()
        Dim user = NewMember(NewSite())
        Dim id = Quarantine(user, "x@spam.test", "Soap offer")
        ' GetMessages returns the member's quarantine, including the new message's subject.
        Assert.Contains("<subject>Soap offer</subject>", Soap("GetMessages", "<Email>" & user & "</Email>"))
        Assert.Contains("<DeleteMessageResult>true</DeleteMessageResult>", Soap("DeleteMessage", "<MessageId>" & id.ToString() & "</MessageId>"))
        Assert.True(Msg(id).deleted)
        ' The two Add calls' answers are not checked. Their effect is read back from the member's
        ' safe and blocked lists.
        Soap("AddWhiteListItem", "<Email>" & user & "</Email><Item>friend@ok.test</Item>")
        Soap("AddBlackListPhrase", "<Email>" & user & "</Email><Item>cheap pills</Item>")
        Assert.Equal("friend@ok.test", Safe(user))
        Assert.Equal("cheap pills", Blocked(user))
    End Sub
End Class
