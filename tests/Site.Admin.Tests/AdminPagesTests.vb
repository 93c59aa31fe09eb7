Imports System.Web.Security
Imports SpamCenterDSTableAdapters

' The admin area (~/admin/) over HTTP, each job run as a site administrator runs it
' (needs scripts/site-start.sh; the geo reports scripts/locator-start.sh).
Public Class AdminPagesTests

    <Fact>
    Public Sub TodayAddsWebPartsFromTheCatalog()
        ' AdminSite builds a new site with a signed-in administrator, a mailbox and one
        ' quarantined message.
        Dim s As New AdminSite()
        s.Open("admin/default.aspx")
        ' Posting the drop-down's full name as __EVENTTARGET with Catalog switches the page to
        ' catalog mode, where each web part is offered by value.
        Dim html = s.Send(New Dictionary(Of String, String) From {{"__EVENTTARGET", s.Web.FullName("DropDownList1")}, {"DropDownList1", "Catalog"}})
        For Each part In {"SiteStats", "Mailboxes", "topDomains", "topQuarantines", "topReceivers", "topSenders", "Logo"}
            Assert.Contains("value=""" & part & """", html)
        Next
        Assert.Contains(">Site Statistics<", html) ' the titles' resource texts
        ' No unresolved resource expression may reach the page.
        Assert.DoesNotContain("$Resources", html)
        ' Checking two catalog entries and pressing Add puts the Mailboxes and topDomains parts on
        ' the page, and topDomains shows bad.example, the seeded sender's domain.
        html = s.Send(New Dictionary(Of String, String) From {{"list$1", "Mailboxes"}, {"list$2", "topDomains"}, {"add", "Add"}})
        Assert.Contains("sort:LastLoginDate", html)
        Assert.Contains("Mailboxes <a", html)
        Assert.Contains(">bad.example<", html)
        ' Opening the page again shows the added parts were kept.
        Assert.Contains(s.User & "</a>", s.Open("admin/default.aspx")) ' the Mailboxes part lists the site's mailboxes
    End Sub

    <Fact>
    Public Sub AllBlockedMailSearchesReleasesAndDeletes()
        Dim s As New AdminSite()
        Dim html = s.Open("admin/allblocked.aspx")
        Assert.Contains("Cheap pills", html)
        Assert.Contains("function ProcessAction", html)
        ' The grid's SCL image: SurgicalSCL gives a served image
        Dim scl = Text.RegularExpressions.Regex.Match(html, "function SurgicalSCL\(scl\)\s*\{\s*return '([^']*)' \+ scl \+ '\.gif'").Groups(1).Value
        Assert.Equal("GIF89a", New Net.WebClient().DownloadString(New Uri(New Uri(WebSession.Root), scl & "8.gif")).Substring(0, 6))
        Assert.Contains("viewmsg.aspx?msgID=" & s.MsgId.ToString(), html)
        ' A search that matches nothing hides the seeded message.
        Assert.DoesNotContain("Cheap pills", s.Open("admin/allblocked.aspx?search=nothing-like-it"))
        ' ProcessAction('release', id): the page's callback; ProcessAction('delete', id): the grid's delete
        s.Open("admin/allblocked.aspx")
        ' The page callback argument is message id, a flag and the sender; afterwards the
        ' message's released column is set.
        s.Callback("__Page", s.MsgId.ToString() & ",false,spammer@bad.example")
        Assert.False(New MessagesTableAdapter().GetDataByViewMessage(s.MsgId)(0).IsreleasedNull())
        s.Open("admin/allblocked.aspx")
        ' The grid's delete command sets the message's deleted flag.
        s.Web.PostBack("Grid1", "delete:" & s.MsgId.ToString())
        Assert.True(s.Deleted(s.MsgId))
        Dim other = s.AddMessage("More pills")
        s.Open("admin/allblocked.aspx")
        ' Delete All also marks the second message deleted.
        s.Send(New Dictionary(Of String, String) From {{"deleteAll", "Delete All"}})
        Assert.True(s.Deleted(other))
    End Sub

    <Fact>
    Public Sub MailboxesListTheSitesMailboxesWithQuarantineAndSettingsLinks()
        Dim s As New AdminSite()
        Dim html = s.Open("admin/mailboxes.aspx")
        Assert.Contains(s.User, html)
        ' Both the quarantine link and the settings link carry the mailbox's user id.
        Assert.Contains("quarantine.aspx?user=" & s.UserId.ToString(), html)
        Assert.Contains("../user/MyOptions.aspx?user=" & s.UserId.ToString(), html)
        Assert.Contains(s.User, s.Open("user/MyOptions.aspx?user=" & s.UserId.ToString()))
        ' one mailbox's quarantine: by address (one of another site is refused), or by ?user=
        Assert.DoesNotContain("Cheap pills", s.Open("admin/quarantine.aspx"))
        ' The prefixed domain belongs to no site of this administrator, so asking for its
        ' quarantine must show nothing.
        Dim stranger = NewMember("x" & s.Domain)
        Assert.DoesNotContain("Cheap pills", s.Send(New Dictionary(Of String, String) From {{"EmailAddress", stranger}, {"__EVENTTARGET", "ctl00$Content$ShowUser"}}))
        ' Triggering ShowUser through __EVENTTARGET with the site's own mailbox shows its message.
        Assert.Contains("Cheap pills", s.Send(New Dictionary(Of String, String) From {{"EmailAddress", s.User}, {"__EVENTTARGET", "ctl00$Content$ShowUser"}}))
        Assert.Contains("Cheap pills", s.Open("admin/quarantine.aspx?user=" & s.UserId.ToString()))
        ' Deleting from this grid sets the same deleted flag as the all-blocked page.
        s.Web.PostBack("Grid1", "delete:" & s.MsgId.ToString())
        Assert.True(s.Deleted(s.MsgId))
    End Sub

    <Fact>
    Public Sub ReportsShowTheirTablesChartsAndGeoLocations()
        Dim s As New AdminSite()
        For Each r In {"1", "2&view=chart", "3", "4&view=chart", "5&view=chart"}
            ' Every report, in table or chart view, must render a Grid table.
            Assert.Contains("class=""Grid""", s.Open("admin/reports.aspx?reportId=" & r))
        Next
        ' Web.Html still holds the last report opened in the loop.
        Assert.Contains("spammer@bad.example", s.Web.Html)
        Assert.Contains("bad.example", s.Open("admin/reports.aspx?reportId=2&view=chart"))
        ' The geo view turns the locator's answer for the sender into a VELatLong point; the same
        ' point shows in two reports.
        Assert.Contains("VELatLong(53.8,-1.55)", s.Open("admin/reports.aspx?reportId=2&view=geo"))
        Assert.Contains("VELatLong(53.8,-1.55)", s.Open("admin/reports.aspx?reportId=5&view=geo"))
        ' the top-N list: 12 sending domains, 10 of them shown, all with Top 25
        For i = 1 To 11
            ' Eleven new sender domains plus bad.example make 12.
            s.AddMessage("Pills " & i, "x@d" & i & ".example")
        Next
        ' The regex counts chart rows made of a name cell and a number cell.
        Dim chartRows = "<tr><td>[^<]*</td><td>\d+</td></tr>"
        Assert.Equal(10, Text.RegularExpressions.Regex.Matches(s.Open("admin/reports.aspx?reportId=2&view=chart"), chartRows).Count)
        ' Choosing 25 through a postback of lstTopN lifts the limit, so all 12 domains appear.
        Dim html = s.Send(New Dictionary(Of String, String) From {{"lstTopN", "25"}, {"__EVENTTARGET", s.Web.FullName("lstTopN")}})
        Assert.Equal(12, Text.RegularExpressions.Regex.Matches(html, chartRows).Count)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionsAndTheMasterLinksIt()
        Dim s As New AdminSite()
        ' The master page of an admin page links to about.aspx.
        Assert.Contains("/spamcenter/about.aspx", s.Open("admin/mailboxes.aspx"))
        Dim html = s.Open("about.aspx")
        ' Both version fields must show a number with four dotted parts.
        Assert.Matches("txtSCWeb""[^>]*>\d+(\.\d+){3}<", html)
        Assert.Matches("txtWMVer""[^>]*>\d+(\.\d+){3}<", html)
        Dim dbVer As String = Nothing
        ' getDbVer returns the version through its ByRef argument, and the page must show the same
        ' text.
        Call New QueriesTableAdapter().getDbVer(dbVer)
        Assert.Contains(">" & dbVer & "<", html)
    End Sub
    <Fact>
    Public Sub SiteSafeAndBlockedListsKeepSendersUnderTheSite()
        Dim s As New AdminSite()
        For Each list In {"safelist", "blockedlist"}
            Dim html = s.Open("admin/" & list & ".aspx")
            ' The ViewUser field holds the site id, so entries on these pages belong to the site,
            ' not to a mailbox.
            Assert.Contains("ViewUser"" value=""" & s.SiteId.ToString(), html)
            ' The callback id is read from the page's WebForm_DoCallback script for the list
            ' control, and the argument asks to add the address under the site id.
            s.Callback(Text.RegularExpressions.Regex.Match(html, "WebForm_DoCallback\('([^']*(Safelist1|blockedlist1))'").Groups(1).Value, "addEmail," & s.SiteId.ToString() & "," & list & "@bad.example")
        Next
        ' Read back under the site id, each list holds the address added on its page.
        Assert.Equal("safelist@bad.example", New WhiteListTableAdapter().GetDataByUserSenders(s.SiteId)(0).target)
        Assert.Equal("blockedlist@bad.example", New BlackListTableAdapter().GetDataByUserSenders(s.SiteId)(0).target)
    End Sub

    <Fact>
    Public Sub ManagedMailboxesListWhoManagesWhichAndRemoveOne()
        Dim s As New AdminSite()
        Dim owner = NewMember(s.Domain)
        Dim ownerId = CType(Membership.GetUser(owner).ProviderUserKey, Guid)
        ' The owner is linked to the mailbox as its manager; the group id is read back for the
        ' delete link.
        Call New QueriesTableAdapter().AddUserToGroup(ownerId, True, s.UserId, "")
        Dim groupId = New UserGroupsTableAdapter().GetDataByUserID(ownerId)(0).groupID
        Dim html = s.Open("admin/managed.aspx")
        Assert.Contains(s.User, html)
        Assert.Contains(owner, html)
        Assert.Contains("deleteRow('" & groupId.ToString() & "')", html)
        ' Deleting that group row removes the link, and the redrawn page no longer names the
        ' owner.
        s.Web.PostBack("Grid1", "delete:" & groupId.ToString())
        Assert.Equal(0, New UserGroupsTableAdapter().GetDataByUserID(ownerId).Count)
        Assert.DoesNotContain(owner, s.Web.Html)
    End Sub

    <Fact>
    Public Sub ReviewersAndAdministratorsAreAddedAndRemoved()
        Dim s As New AdminSite()
        For Each role In {"Reviewers", "Admins"}
            ' The page name follows the role: admins.aspx for Admins, reviewers.aspx for
            ' Reviewers.
            s.Open("admin/" & If(role = "Admins", "admins", "reviewers") & ".aspx")
            s.Send(New Dictionary(Of String, String) From {{"txtEmail", s.User}, {"btnAdd", "Add"}})
            Assert.True(Roles.IsUserInRole(s.User, role))
            Assert.Contains("<option value=""" & s.UserId.ToString() & """>" & s.User, s.Web.Html)
            ' Removal posts the user id chosen in the role's list box.
            s.Send(New Dictionary(Of String, String) From {{"UsersInRole", s.UserId.ToString()}, {"btnRemove", "Remove"}})
            Assert.False(Roles.IsUserInRole(s.User, role))
            ' a member of another site is refused, and the control does not say it was added
            Dim other = NewMember("x" & s.Domain)
            Assert.DoesNotContain(other & " was added", s.Send(New Dictionary(Of String, String) From {{"txtEmail", other}, {"btnAdd", "Add"}}))
            Assert.False(Roles.IsUserInRole(other, role))
        Next
    End Sub

    <Fact>
    Public Sub SiteOptionsAreSavedAndShownAgainAndTheTestMailIsQueued()
        Dim s As New AdminSite()
        s.Open("admin/options.aspx")
        ' Some fields are posted under their client ids; they are saved to maxSpamAge 9, maxSCL 5
        ' and updateFrequency 4.
        s.Send(New Dictionary(Of String, String) From {{"WebURL", "http://new." & s.Domain}, {"ctl00_Content_DeleteAfterNDays", "9"},
            {"ctl00_Content_DeleteSCLGreaterThan", "5"}, {"ctl00_Content_DeliverSummaryEveryNDays", "4"}, {"btnSave", "Save"}})
        Dim html = s.Open("admin/options.aspx")
        Assert.Contains("value=""http://new." & s.Domain & """", html)
        Assert.Contains("value=""9""", html)
        Dim site = New SitesTableAdapter().GetDataBySiteId(s.SiteId)(0)
        Assert.Equal({9, 5, 4}, {CInt(site.maxSpamAge), CInt(site.maxSCL), CInt(site.updateFrequency)})
        ' domains: a new one is added, one of another site moves here, one is deleted
        Dim other As New AdminSite()
        Dim domains As New DomainsInSitesTableAdapter()
        s.Send(New Dictionary(Of String, String) From {{"txtAddDomain", "more." & s.Domain}, {"btnAddDomain", "Add"}})
        s.Send(New Dictionary(Of String, String) From {{"txtAddDomain", other.Domain}, {"btnAddDomain", "Add"}})
        Assert.Equal(s.SiteId, domains.GetDataByDomain("more." & s.Domain)(0).SiteId)
        Assert.Equal(s.SiteId, domains.GetDataByDomain(other.Domain)(0).SiteId)
        ' Removal picks the domain by its DomainID from lstDomains.
        s.Send(New Dictionary(Of String, String) From {{"lstDomains", domains.GetDataByDomain("more." & s.Domain)(0).DomainID.ToString()}, {"btnRemove", "Remove"}})
        Assert.Equal(0, domains.GetDataByDomain("more." & s.Domain).Count)
        ' The administrator gets a message, so the test notification has content to send.
        Call New MessagesTableAdapter().InsertMessage(CType(Membership.GetUser(s.Admin).ProviderUserKey, Guid), "a@bad.example", Date.Now, 8, "Pills", "Pills")
        Dim queue = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../010_ASP/src/queue")
        Dim before = Directory.GetFiles(queue).Length
        ' Pressing the test notification link must add a file to the site's queue folder.
        s.Web.PostBack("ctl00$Content$hypTestNotification", "")
        Assert.True(Directory.GetFiles(queue).Length > before)
        ' without a sender address the mail cannot be sent, and the page says why
        s.Send(New Dictionary(Of String, String) From {{"EmailFrom", ""}, {"btnSave", "Save"}})
        Assert.DoesNotContain("notification was sent", s.Web.PostBack("ctl00$Content$hypTestNotification", ""))
        Assert.Contains("address", s.Web.Html)
    End Sub

    <Fact>
    Public Sub ExcludedMailboxesLeaveTheSitesPolicy()
        Dim s As New AdminSite()
        s.Open("user/MyOptions.aspx?user=" & s.UserId.ToString())
        ' The administrator saves a name through the member's options page.
        s.Send(New Dictionary(Of String, String) From {{"FirstName", "Ann"}, {"LastName", "Lee"}, {"btnSave", "Save"}})
        ' the member's profile keeps the member's own address
        Using c As New SqlClient.SqlConnection(Configuration.ConfigurationManager.ConnectionStrings("SQLServices").ConnectionString), cmd As New SqlClient.SqlCommand("SELECT PropertyValuesString FROM aspnet_Profile WHERE UserId = @id", c)
            cmd.Parameters.AddWithValue("@id", s.UserId)
            c.Open()
            Assert.Contains(s.User, CStr(cmd.ExecuteScalar()))
        End Using
        s.Open("admin/exclude.aspx")
        ' Adding shows the address followed by the profile's names in brackets.
        Dim html = s.Send(New Dictionary(Of String, String) From {{"txtEmail", s.User}, {"btnAdd", "Add"}})
        Assert.Contains(s.User & " (Ann Lee)", html)
        ' listed again only as the profile's DeleteDays and EmailEveryNDays are 0
        Assert.Contains(s.User, s.Open("admin/exclude.aspx"))
        ' Removal selects the address in lstExcluded, after which the page no longer lists it.
        s.Send(New Dictionary(Of String, String) From {{"lstExcluded", s.User}, {"btnRemove", "Remove"}})
        Assert.DoesNotContain(s.User, s.Open("admin/exclude.aspx"))
    End Sub

    <Fact>
    Public Sub ViewMessageShowsItAndReleasesAndDeletesIt()
        Dim s As New AdminSite()
        Dim html = s.Open("admin/viewmsg.aspx?msgID=" & s.MsgId.ToString())
        Assert.Contains("Cheap pills", html)
        ' Buy now comes from the body AddMessage stores.
        Assert.Contains("Buy now", html)
        ' The SCL image's src ends in 8.gif and is fetched relative to the page's URL.
        Dim scl = Text.RegularExpressions.Regex.Match(html, "imgSCL""[^>]*src=""([^""]*8\.gif)""").Groups(1).Value ' a served image
        Assert.Equal("GIF89a", New Net.WebClient().DownloadString(New Uri(New Uri(s.Web.Url), scl)).Substring(0, 6))
        ' The addBlocked callback puts the message's sender on the mailbox's blocked list, read
        ' back under the user id.
        s.Callback("__Page", "addBlocked")
        Assert.Equal("spammer@bad.example", New BlackListTableAdapter().GetDataByUserSenders(s.UserId)(0).target)
        s.Open("admin/viewmsg.aspx?msgID=" & s.MsgId.ToString())
        ' Release and Delete are image buttons, so they post click coordinates as name.x and
        ' name.y.
        s.Send(New Dictionary(Of String, String) From {{"Release.x", "1"}, {"Release.y", "1"}})
        Assert.False(New MessagesTableAdapter().GetDataByViewMessage(s.MsgId)(0).IsreleasedNull())
        s.Open("admin/viewmsg.aspx?msgID=" & s.MsgId.ToString())
        s.Send(New Dictionary(Of String, String) From {{"Delete.x", "1"}, {"Delete.y", "1"}})
        Assert.True(s.Deleted(s.MsgId))
    End Sub
End Class
