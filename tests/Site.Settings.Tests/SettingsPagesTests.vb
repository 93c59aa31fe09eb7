Imports System.Text.RegularExpressions
Imports System.Web.Security
Imports SpamCenterDSTableAdapters

' The settings area (~/system/) over HTTP, each job run as a settings administrator runs it
' (needs scripts/site-start.sh).
Public Class SettingsPagesTests
    ' The site's settings file, which tests change for a moment and restore.
    Private Shared ReadOnly SiteConfig As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "010_ASP", "src", "config", "spamcenter.config")

    ''' <summary>
    ''' Builds a form from alternating name/value arguments, taking each even index as a name and
    ''' the next as its value. For example, Fields("a", "1", "b", "2") gives {a=1, b=2}. A repeated
    ''' name keeps its last value. An odd count throws IndexOutOfRangeException when it reads the
    ''' value after the last name.
    ''' </summary>
    Private Shared Function Fields(ParamArray kv() As String) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)
        For i = 0 To kv.Length - 1 Step 2
            d(kv(i)) = kv(i + 1)
        Next
        Return d
    End Function

    ''' <summary>
    ''' Drives the Today page's web part catalog and checks that the three added parts render data
    ''' on a later visit.
    ''' </summary>
    <Fact>
    Public Sub TodayAddsItsPartsFromTheCatalog()
        Dim s As New SettingsAdmin()
        s.Open("system/default.aspx")
        ' Naming DropDownList1 in __EVENTTARGET mimics that list's auto-postback. Switching it to
        ' Catalog makes the page list the catalog's parts, which the loop below checks by title.
        Dim html = s.Web.Post(Fields("__EVENTTARGET", s.Web.FullName("DropDownList1"), "DropDownList1", "Catalog"))
        For Each part In {"Overall Statistics", "Site Information", "Settings Administrators"}
            Assert.Contains(part, html)
        Next
        ' Checks three catalog entries by their list$n names and asks for them in zone Left.
        ' DropDownList1 stays on Catalog so the post is handled in the same display mode.
        s.Web.Post(Fields("list$0", "OverallStats", "list$1", "SiteInfo", "list$2", "SuperAdmins", "zones", "Left", "add", "Add", "DropDownList1", "Catalog"))
        ' The parts stay for the next visit: the totals, each site with its mailbox count, the settings administrators
        html = s.Open("system/default.aspx")
        ' The label is followed by a cell whose span starts with a digit, so some total is shown
        ' even when it is 0.
        Assert.Matches("Total blocked:</span>\s*</td>\s*<td[^>]*>\s*<span[^>]*>\d", html)
        Assert.Matches("txtUsersOnline""[^>]*>[1-9]", html) ' the administrator who just signed in is online
        ' The domain goes through Regex.Escape because its dots would otherwise match any
        ' character. The next cell must read exactly 1, since this site's only member is the
        ' administrator made by SettingsAdmin.
        Assert.Matches("Site " & Regex.Escape(s.Domain) & "</td><td[^>]*>1</td>", html)
        ' The administrators part lists members as select options valued by user name.
        Assert.Contains("<option value=""" & s.User & """>", html)
    End Sub

    ''' <summary>
    ''' Runs insert and delete through the grid's postbacks and checks the database after each step.
    ''' </summary>
    <Fact>
    Public Sub ManageSitesListsAddsAndDeletesSitesWithTheirMembers()
        Dim s As New SettingsAdmin()
        Assert.Contains("Site " & s.Domain, s.Open("system/managesites.aspx"))
        Dim name = "Added " & s.Domain
        ' The name is unique because it embeds the random domain, so the Single below finds
        ' exactly one row. It throws if the insert stored none or more than one.
        Assert.Contains(name, s.Web.PostBack("Grid1", "insert:name=" & Uri.EscapeDataString(name)))
        Dim site = New SitesTableAdapter().GetData().Cast(Of SpamCenterDS.SitesRow)().Single(Function(r) r.name = name)
        ' The grid's insert makes the signed-in member the new site's administrator.
        Assert.Equal(Membership.GetUser(s.User).ProviderUserKey, site.adminID)
        ' The added site's domain and member go with it
        Dim domain = "x" & s.Domain
        ' The domain and member are attached directly in the database, so the delete below must
        ' remove things the grid never created.
        Call New DomainsInSitesTableAdapter().AddDomain(site.siteID, domain)
        Dim member = NewMember(domain)
        ' s.Web.Html still holds the page returned by the insert postback. The rendered grid's
        ' client calls carry the new site's id.
        Assert.Contains("deleteSite('" & site.siteID.ToString() & "')", s.Web.Html)
        Assert.Contains("showSite('siteprops.aspx?site=" & site.siteID.ToString() & "')", s.Web.Html)
        Assert.DoesNotContain(name, s.Web.PostBack("Grid1", "delete:" & site.siteID.ToString()))
        ' After the delete, the site row, its domain rows and the member of its domain are all
        ' gone. Membership.GetUser gives Nothing for an unknown name.
        Assert.Equal(0, New SitesTableAdapter().GetDataBySiteId(site.siteID).Count)
        Assert.Equal(0, New DomainsInSitesTableAdapter().GetDataBySiteID(site.siteID).Count)
        Assert.Null(Membership.GetUser(member))
    End Sub

    ''' <summary>
    ''' Saves the properties of the SettingsAdmin's own site and reads them back from both the
    ''' database and the re-rendered form.
    ''' </summary>
    <Fact>
    Public Sub SitePropertiesAreSavedAndShownAgain()
        Dim s As New SettingsAdmin()
        Dim page = "system/siteprops.aspx?site=" & s.SiteId.ToString()
        Assert.Contains("value=""Site " & s.Domain & """", s.Open(page))
        Dim admin = "admin@" & s.Domain, other = "z" & s.Domain ' "z" sorts after the hex name, as the page lists domains by name
        ' Posts two domains separated by ", ". The lookup password is posted in plain form so the
        ' stored value can be checked against it below.
        s.Web.Post(Fields("txtSite", "Renamed " & s.Domain, "txtEmail", admin, "txtDomains", s.Domain & ", " & other, "chkUseAd", "on",
            "txtAdDomain", "EXAMPLE", "txtAdServer", "127.0.0.1:3890", "txtAdPath", "DC=example,DC=test", "txtAdUserName", "spamcenter", "txtAdPassword", "Lookup-Pass1", "btnSaveSite", "Save"))
        Assert.Contains("The site options were saved.", s.Web.Html)
        ' The new admin address became a member in role Admins; the password is stored encrypted
        Assert.True(Roles.IsUserInRole(admin, "Admins"))
        Dim site = New SitesTableAdapter().GetDataBySiteId(s.SiteId)(0)
        Assert.Equal(Membership.GetUser(admin).ProviderUserKey, site.adminID)
        ' Fails if the stored password is empty or still contains the posted text.
        Assert.False(String.IsNullOrEmpty(site.adPassword) OrElse site.adPassword.Contains("Lookup-Pass1"))
        Dim html = s.Open(page)
        ' The domains come back joined by "," with no space, in the page's sort order. Ending the
        ' match at "</textarea>" proves nothing follows the second domain.
        For Each v In {"value=""Renamed " & s.Domain & """", "value=""" & admin & """", s.Domain & "," & other & "</textarea>", "value=""EXAMPLE""", "value=""127.0.0.1:3890""", "value=""DC=example,DC=test""", "value=""spamcenter"""}
            Assert.Contains(v, html)
        Next
        ' A domain left out of the list leaves the site
        s.Web.Post(Fields("txtDomains", s.Domain, "btnSaveSite", "Save"))
        ' Saving with only the SettingsAdmin's domain drops the other one, leaving one row.
        Assert.Equal(1, New DomainsInSitesTableAdapter().GetDataBySiteID(s.SiteId).Count)
        ' Removes the admin member the save created. This runs only when every assertion above
        ' passed.
        Membership.DeleteUser(admin, True)
    End Sub

    ''' <summary>
    ''' Uses a second site, holder, that owns example.test first, so the save must move that domain
    ''' over rather than add a new one.
    ''' </summary>
    <Fact>
    Public Sub ADirectorySiteSavedThroughSitePropertiesTakesItsDomainFromAnotherSiteAndLetsItsAccountsSignIn()
        Dim s As New SettingsAdmin(), holder As New SettingsAdmin()
        Call New DomainsInSitesTableAdapter().AddDomain(holder.SiteId, "example.test")
        s.Open("system/siteprops.aspx?site=" & s.SiteId.ToString())
        s.Web.Post(Fields("txtEmail", s.User, "txtDomains", s.Domain & ",example.test", "chkUseAd", "on", "txtAdDomain", "EXAMPLE",
            "txtAdServer", "127.0.0.1:3890", "txtAdPath", "DC=example,DC=test", "txtAdUserName", "spamcenter", "txtAdPassword", "Lookup-Pass1", "btnSaveSite", "Save"))
        Assert.Contains("The site options were saved.", s.Web.Html)
        ' After the save, the domain's single row points at the saved site instead of holder's.
        Assert.Equal(s.SiteId, New DomainsInSitesTableAdapter().GetDataByDomain("example.test")(0).SiteId)
        ' In "choose" mode the address's site signs its directory accounts in with the site's look-up account
        Dim path = SiteConfig
        ' Raw bytes are kept so that the Finally block writes back exactly the original file,
        ' encoding included.
        Dim saved = File.ReadAllBytes(path)
        Try
            ' \w* also matches an empty value, so any current ShowADAuth setting becomes Choose.
            ' The file is overwritten in place while the site runs.
            File.WriteAllText(path, Regex.Replace(File.ReadAllText(path), "key=""ShowADAuth"" value=""\w*""", "key=""ShowADAuth"" value=""Choose"""))
            Dim web As New WebSession()
            ' Bob signs in with another account's password first and must be refused. Only Bob's
            ' own password then reaches the user area.
            Assert.Contains("Your login attempt was not successful.", web.SignIn("bob@example.test", "Alice-Pass1"))
            web.SignIn("bob@example.test", "Bob-Pass1")
            Assert.Contains("/spamcenter/user/", web.Url)
        Finally
            ' Restores the settings file whether or not the sign-ins passed.
            File.WriteAllBytes(path, saved)
        End Try
    End Sub

    ''' <summary>
    ''' Checks both role changes, then empties the role down to the test's member to reach the
    ''' last-administrator guard.
    ''' </summary>
    <Fact>
    Public Sub SettingsAdministratorsAreAddedAndRemovedButNeverTheLast()
        Dim s As New SettingsAdmin()
        Dim other = NewMember(s.Domain)
        s.Open("system/superadmins.aspx")
        Assert.Contains("was added to the role", s.Web.Post(Fields("txtEmail", other, "btnAdd", "Add")))
        Assert.True(Roles.IsUserInRole(other, "SettingsAdmins"))
        Assert.Contains("was removed from the role", s.Web.Post(Fields("lstSuperAdmins", other, "btnRemove", "Remove")))
        Assert.False(Roles.IsUserInRole(other, "SettingsAdmins"))
        ' With the others out of the role for a moment, the last one stays
        Dim others = Roles.GetUsersInRole("SettingsAdmins").Where(Function(u) u <> s.User).ToArray()
        ' Skipped when the array is empty, so no role call is made with nothing to move.
        If others.Length > 0 Then Roles.RemoveUsersFromRole(others, "SettingsAdmins")
        Try
            s.Open("system/superadmins.aspx")
            Assert.Contains("The last Settings Administrator cannot be removed.", s.Web.Post(Fields("lstSuperAdmins", s.User, "btnRemove", "Remove")))
            Assert.True(Roles.IsUserInRole(s.User, "SettingsAdmins"))
        Finally
            ' Puts the removed members back even when the assertions fail, so other tests keep
            ' their administrators.
            If others.Length > 0 Then Roles.AddUsersToRole(others, "SettingsAdmins")
        End Try
    End Sub

    <Fact>
    Public Sub AgentsShowEachServerAndItsLastHeartbeat()
        Dim s As New SettingsAdmin()
        ' The heartbeat query creates or refreshes the agent row. The row is read back so its
        ' active time can be matched on the page.
        Call New QueriesTableAdapter().agent_heartbeat("settings-test-agent")
        Dim agent = New AgentsTableAdapter().GetData().Cast(Of SpamCenterDS.AgentsRow)().Single(Function(r) r.server = "settings-test-agent")
        Call New QueriesTableAdapter().agent_heartbeat("settings-other-agent")
        ' The row must show the same time formatted as HH:mm:ss after the server name, with any
        ' date text before it.
        Assert.Matches("settings-test-agent</td><td[^>]*>[^<]*" & agent.active.ToString("HH:mm:ss"), s.Open("system/agents.aspx"))
        ' The grid runs in client mode: it sorts and searches the rows it holds
        Assert.Matches("settings-test-agent<.*settings-other-agent<", s.Web.PostBack("Grid1", "sort:server DESC"))
        ' The client-side search keeps only rows that contain the text, which drops the other
        ' agent.
        Dim found = s.Web.PostBack("Grid1", "search:test-agent")
        Assert.Contains("settings-test-agent<", found)
        Assert.DoesNotContain("settings-other-agent<", found)
    End Sub

    ''' <summary>
    ''' With no licence installed, the page shows zero megabytes and disables registering.
    ''' Registration attempts must leave that state unchanged.
    ''' </summary>
    <Fact>
    Public Sub LicenceShowsItsStateAndSerialsAndTheStandInRefusesEveryRegistration()
        Dim s As New SettingsAdmin()
        Dim serial = "TEST-" & s.Domain
        ' A serial inserted straight into the table must appear in the grid with a 0 in the next
        ' cell.
        Call New LicensesTableAdapter().InsertSerial(serial)
        Dim html = s.Open("system/license.aspx")
        Assert.Contains("No licence is installed.", html)
        Assert.Contains("txtLicensedMb"" class=""SmallText"">0<", html)
        Assert.Matches("btnRegister""[^>]*disabled", html)
        Assert.Matches(Regex.Escape(serial) & "</td><td[^>]*>0</td>", html)
        ' Not a product serial: the page's message; a product serial: the stand-in grants nothing
        Assert.Contains("The licence is not valid.", s.Web.Post(Fields("txtRegUser", "Ann", "txtRegOrg", "Org", "txtSerial", "XYZ", "btnRegister", "Register")))
        ' A serial of the product's shape posts without error, yet the page still reports no
        ' licence afterwards.
        s.Web.Post(Fields("txtRegUser", "Ann", "txtRegOrg", "Org", "txtSerial", "SSC-1234-5678", "btnRegister", "Register"))
        Assert.Contains("No licence is installed.", s.Open("system/license.aspx"))
        ' A mailbox serial that does not decrypt is not stored; the grid deletes a serial
        s.Web.PostBack("Grid1", "insert:serial=BOGUS-" & s.Domain)
        Dim serials = New LicensesTableAdapter().GetData().Cast(Of SpamCenterDS.LicensesRow)()
        ' The grid's insert rejects this serial, so no row with it exists.
        Assert.DoesNotContain(serials, Function(r) r.Serial = "BOGUS-" & s.Domain)
        ' Single throws unless exactly one row holds the inserted serial. Its licenseID is the key
        ' the grid's delete command takes.
        Dim id = serials.Single(Function(r) r.Serial = serial).licenseID
        Assert.DoesNotContain(serial, s.Web.PostBack("Grid1", "delete:" & id.ToString()))
    End Sub

    <Fact>
    Public Sub GlobalOptionsAreReadFromAndSavedToSpamcenterConfig()
        Dim s As New SettingsAdmin()
        Dim path = SiteConfig
        Dim saved = File.ReadAllBytes(path)
        ' Re-reads the file on each call, so it sees what the page wrote. It returns the first
        ' value for the key, or "" when the key is absent.
        Dim setting = Function(key As String) Regex.Match(File.ReadAllText(path), "key=""" & key & """ value=""([^""]*)""").Groups(1).Value
        Try
            Dim html = s.Open("system/options.aspx")
            ' The options form is filled from the file: its DefaultDomain and NotifyTime values
            ' must appear as input values.
            Assert.Contains("value=""" & setting("DefaultDomain") & """", html)
            Assert.Contains("value=""" & setting("NotifyTime") & """", html)
            ' Notifications off: saved, and the notification time follows the switch
            html = s.Web.Post(Fields("rdoADOptions", "Always", "txtDefaultADDomain", "TESTDOM", "txtDefaultOu", "OU=Test", "txtExchangePickup", "/tmp/pickup-test",
                "ctl00_Content_txtNotificationTime", "21:30", "ctl00_Content_txtDeleteTime", "03:15", "btnSave", "Save"))
            ' Every value is read before the file is restored on the next line, because the
            ' restore undoes what the page wrote.
            Dim values = {setting("ShowADAuth"), setting("DefaultDomain"), setting("DefaultOu"), setting("PickupDir"), setting("NotifyTime"), setting("DeleteTime"), setting("Notifications")}
            ' Restoring before the assertions means a failed Assert.Equal still leaves the
            ' original file. The Finally block covers exceptions thrown earlier.
            File.WriteAllBytes(path, saved)
            Assert.Equal({"Always", "TESTDOM", "OU=Test", "/tmp/pickup-test", "21:30", "03:15", "False"}, values)
            Assert.Contains("The settings were saved.", html)
            ' With notifications off, the notification time box renders disabled while keeping the
            ' saved 21:30.
            Assert.Matches("value=""21:30""[^>]*disabled", html)
            Assert.DoesNotMatch("value=""Never""[^>]*checked", html)
        Finally
            File.WriteAllBytes(path, saved)
        End Try
    End Sub
End Class
