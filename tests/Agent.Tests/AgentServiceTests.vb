Imports System.Web.Profile
Imports System.Web.Security
Imports SpamCenterDSTableAdapters
Imports Welrarel.SpamCenter.Agent

' Against the SQL Server stand-in (scripts/db-start.sh) and the POP3 server (scripts/pop3-start.sh):
' each test gets a site of its own domain with safe and blocked lists and two members, removed after.
Public Class AgentServiceTests
    Implements IDisposable

    ''' <summary>
    ''' A random 12-character domain keeps each test's site, members and mails apart from other
    ''' tests and earlier runs; every subject ends with it, so AssertPickedUp ignores files that
    ''' other tests leave in the shared folders.
    ''' </summary>
    Private ReadOnly Domain As String = Guid.NewGuid().ToString("N").Substring(0, 12) & ".test"
    Private ReadOnly SiteId As Guid = Guid.NewGuid()
    Private ReadOnly Members As New List(Of Guid)
    ''' <summary>
    ''' xUnit makes a new instance of the class for each test, so the constructor and Dispose run
    ''' around every test, each with its own agent.
    ''' </summary>
    Private ReadOnly Agent As New Agent_Service
    ''' <summary>
    ''' The pickup folder is relative to the working directory and is never emptied, which is why
    ''' the pickup checks match on the domain suffix.
    ''' </summary>
    Private ReadOnly Pickup As String = Directory.CreateDirectory("pickup").FullName

    Public Sub New()
        Dim id As Guid
        ' The argument that SiteOptionsTests reads back as MaximumSCL is 7 here, below the
        ' members' own MaxSCL of 9, so the archive test's SCL 8 mail is held back by the site
        ' limit alone.
        Call New SitesTableAdapter().Insert(SiteId, Guid.NewGuid(), Domain, "http://" & Domain, 14, True, 30, 7, False, 3, "quarantine@" & Domain,
                  True, False, 2, Now, True, False, "", "", 60, "", "", Nothing, Nothing)
        Call New DomainsInSitesTableAdapter().AddDomain(SiteId, Domain)
        Call New WhiteListTableAdapter().addWhiteListSender(SiteId, "boss@partner.test", id)
        Call New BlackListTableAdapter().addBlackListSender(SiteId, "spammer@bad.test", id)
        ' The loop order fixes the members: Members(0) is the a@ member with DeleteDays 7, whom
        ' Quarantined and the per-user lists use; the b@ member gets 0, and the tests expect his
        ' mail to be delivered instead of quarantined.
        For Each deleteDays In {7, 0}
            Dim name = If(deleteDays > 0, "a@", "b@") & Domain
            ' The address serves as both user name and e-mail, and ProviderUserKey is the Guid
            ' that the list tables and DeleteUser take.
            Members.Add(Membership.CreateUser(name, "Passw0rd!", name).ProviderUserKey)
            Dim profile = ProfileBase.Create(name)
            profile("DeleteDays") = deleteDays
            profile("MaxSCL") = 9
            profile.Save()
        Next
        ' These per-user lists belong to the a@ member only, so they decide only mail addressed to
        ' him.
        Call New WhiteListTableAdapter().addWhiteListSender(Members(0), "friend@other.test", id)
        Call New BlackListTableAdapter().addBlackListSender(Members(0), "foe@other.test", id)
        Call New BlackListTableAdapter().addBlackListPhrase(Members(0), "cheap pills", id)
        Directory.CreateDirectory("archive")
        Directory.CreateDirectory("logs") ' the log folder of the config's TextLogTraceListener
    End Sub

    ''' <summary>
    ''' Each member's rows are deleted from the application tables before the membership user
    ''' itself; the site is deleted last, after all its members.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each id In Members
            Call New QueriesTableAdapter().DeleteUser(id)
            Membership.DeleteUser(Membership.GetUser(id).UserName, True)
        Next
        Call New QueriesTableAdapter().DeleteSite(SiteId)
    End Sub

    ' A mail as the archive folder gets it; the subject ends with the test's domain.
    Private Sub Drop(folder As String, from As String, subject As String, Optional recipient As String = "a@", Optional scl As Integer = 5)
        ' A fresh Guid name means a drop never overwrites an earlier one; X-SCL gives the score
        ' that is compared with the limits, and X-OriginalArrivalTime becomes the stored
        ' receivedDate.
        File.WriteAllText(Path.Combine(folder, Guid.NewGuid().ToString() & ".eml"), String.Join(vbCrLf, "From: " & from, "To: " & recipient & Domain,
            "Subject: " & subject & " " & Domain, "X-SCL: " & scl, "X-OriginalArrivalTime: 01 Dec 2026 10:11:12.0345 (UTC)", "", "Hello", ""))
    End Sub

    Private Function Quarantined() As SpamCenterDS.MessagesRow
        ' Assert.Single fails unless the a@ member has exactly one non-deleted quarantined
        ' message, so at most one mail per test may end up quarantined for him before this is
        ' called.
        Return Assert.Single(New MessagesTableAdapter().GetNonDeletedByUserID(Members(0)))
    End Function

    Private Sub AssertPickedUp(subjects As String(), Optional notThese As String() = Nothing)
        ' All pickup files are joined into one string, and each subject is searched for together
        ' with the domain suffix.
        Dim picked = String.Join("", Directory.GetFiles(Pickup).Select(AddressOf File.ReadAllText))
        For Each s In subjects
            Assert.Contains(s & " " & Domain, picked)
        Next
        ' Passing Nothing for notThese means that no negative checks are made.
        For Each s In If(notThese, {})
            Assert.DoesNotContain(s & " " & Domain, picked)
        Next
    End Sub

    <Fact>
    Public Sub ArchiveFolderMailEndsWhereTheRulesSay()
        Drop("archive", "someone@other.test", "Quarantined")
        Drop("archive", "friend@other.test", "User safe")
        Drop("archive", "boss@partner.test", "Site safe")
        Drop("archive", "someone@other.test", "No quarantine", "b@")
        Drop("archive", "someone@other.test", "Over site SCL", scl:=8)
        Drop("archive", "spammer@bad.test", "Site blocked")
        Drop("archive", "foe@other.test", "User blocked")
        Drop("archive", "someone@other.test", "Cheap pills")
        ' This file has no headers at all and is named after the domain; the test expects it moved
        ' under the same name into the badmail folder beside the agent's assembly.
        File.WriteAllText(Path.Combine("archive", Domain & ".eml"), "not a mail")

        Agent.CheckMail()

        ' Every file in the archive folder leaves it, whether it is quarantined, delivered,
        ' dropped or moved to badmail.
        Assert.Empty(Directory.GetFiles("archive"))
        Dim row = Quarantined()
        Assert.Equal({"someone@other.test", "Quarantined " & Domain, "5"}, {row.sender, row.subject, row.SCL.ToString()})
        ' The arrival header is UTC, and the stored receivedDate is the same moment converted with
        ' ToLocalTime.
        Assert.Equal(New Date(2026, 12, 1, 10, 11, 12, DateTimeKind.Utc).ToLocalTime(), row.receivedDate)
        Assert.Contains("X-OriginalArrivalTime", row.message)
        ' Only safe-listed mail and mail to the member without quarantine is delivered; the
        ' capitalised subject must still hit the lower-case blocked phrase, so the phrase match
        ' ignores case.
        AssertPickedUp({"User safe", "Site safe", "No quarantine"}, {"Quarantined", "Over site SCL", "Site blocked", "User blocked", "Cheap pills"})
        Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(GetType(Agent_Service).Assembly.Location), "badmail", Domain & ".eml")))
        ' the heartbeat of this computer
        Assert.Contains(New AgentsTableAdapter().GetData().Cast(Of SpamCenterDS.AgentsRow)(), Function(a) a.server = Environment.MachineName.ToLower() AndAlso a.active > Now.AddMinutes(-1))
    End Sub

    <Fact>
    Public Sub Pop3MailIsFilteredAndDeletedFromTheServer()
        ' This is the mail server's maildir, four folders up from the test's bin folder; files
        ' placed in new are offered to the agent as POP3 messages.
        Dim maildir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../.data/pop3/mail")
        Drop(Path.Combine(maildir, "new"), "someone@other.test", "Pop quarantined")
        Drop(Path.Combine(maildir, "new"), "boss@partner.test", "Pop site safe")
        ' A non-ASCII subject must reach the pickup folder unchanged.
        Drop(Path.Combine(maildir, "new"), "boss@partner.test", "Grüße")

        Agent.CheckMail()

        Assert.Equal("Pop quarantined " & Domain, Quarantined().subject)
        AssertPickedUp({"Pop site safe", "Grüße"})
        ' Retrieved messages are deleted on the server, so neither new nor cur keeps any of them.
        Assert.Empty(Directory.GetFiles(Path.Combine(maildir, "new")).Concat(Directory.GetFiles(Path.Combine(maildir, "cur"))))
        ' a mail whose routing fails (a blocked phrase that is no regular expression) is kept in badmail
        Dim id As Guid
        ' The phrase stays in place for the rest of the test, so the later wildcard mail is
        ' delivered only because the safe list is checked before the phrases.
        Call New BlackListTableAdapter().addBlackListPhrase(Members(0), "*free*", id)
        Drop(Path.Combine(maildir, "new"), "someone@other.test", "Pop unroutable")
        Agent.CheckMail()
        Dim badmail = Path.Combine(Path.GetDirectoryName(GetType(Agent_Service).Assembly.Location), "badmail")
        ' Whatever file name badmail gives the mail is not known here, so every file is searched
        ' for the subject.
        Assert.Contains(Directory.GetFiles(badmail), Function(f) File.ReadAllText(f).Contains("Pop unroutable " & Domain))
        ' the safe list's wildcard entry lets every sender through
        Call New WhiteListTableAdapter().addWhiteListSender(Members(0), "*.*", id)
        Drop(Path.Combine(maildir, "new"), "someone@other.test", "Pop wildcard safe")
        Agent.CheckMail()
        AssertPickedUp({"Pop wildcard safe"})
    End Sub

End Class

' The agent's install as the build lays it out (no data needed).
Public Class AgentBuildTests
    <Fact>
    Public Sub TheBuildGivesTheAgentTheLogFolderOfItsConfig()
        ' The path climbs four levels from the test's bin folder to the build output, where the
        ' agent's logs folder must already exist.
        Assert.True(Directory.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../build/agent/logs")))
    End Sub
End Class
