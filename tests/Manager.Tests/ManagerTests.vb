Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Web.Profile
Imports System.Web.Security
Imports Welrarel.SpamCenter.Manager

' The Manager's jobs, reached behind its licence check through their own methods. Each test has the
' database ManagerTests made anew from db/spamcenter.sql (the jobs work on every site and member), one
' site of the domain example.test, and a site folder of its own: WebDirectory is the folder above the
' one holding the Manager's exe, here tests/Manager.Tests/bin.
Public Class ManagerTests
    ''' <summary>
    ''' Root is four levels above the base directory; Run uses it as its working folder, so
    ''' db/spamcenter.sql and scripts/ resolve from it.
    ''' </summary>
    Private Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "../../../.."))
    Private ReadOnly Web As String = Manager_Service.WebDirectory
    ''' <summary>
    ''' Mail relayed or written by the jobs lands here, because the config written below sets
    ''' PickupDir to this folder.
    ''' </summary>
    Private ReadOnly Pickup As String = Path.Combine(Web, "pickup")
    Private ReadOnly Service As New Manager_Service
    Private ReadOnly Site As Guid = Guid.NewGuid()

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test gets a rebuilt database, empty
    ''' folders and its own site.
    ''' </summary>
    Public Sub New()
        Const db = "mariadb --no-defaults -h127.0.0.1 -P3307 -usa -pSpamCenter1"
        ' The shell line drops and recreates the database and then loads the schema; a nonzero
        ' exit fails the setup before any test runs.
        Assert.Equal(0, Run("bash", "-c """ & db & " -e 'DROP DATABASE IF EXISTS ManagerTests; CREATE DATABASE ManagerTests' && " & db & " ManagerTests < db/spamcenter.sql"""))
        For Each d In {"queue", "pickup", "library", "config"}
            ' Each folder is deleted and recreated, so files left by an earlier test can't break
            ' checks like Assert.Single on pickup.
            If Directory.Exists(Path.Combine(Web, d)) Then Directory.Delete(Path.Combine(Web, d), True)
            Directory.CreateDirectory(Path.Combine(Web, d))
        Next
        File.WriteAllText(Path.Combine(Web, "config", "spamcenter.config"), "<configuration><appSettings><add key=""PickupDir"" value=""" & Pickup & """ /></appSettings></configuration>")
        ' Spam is kept 30 days (users may choose), inactive accounts 90 days.
        Sql("INSERT INTO Sites (siteID, adminID, name, emailFrom, created, logo, allowUserChoiceSpamAge, maxUserSpamAge, maxSpamAge, deleteInactiveUsers) VALUES (@p0, @p1, 'Test', 'quarantine@example.test', @p2, 'logo.gif', 1, 30, 7, 90)", Site, Guid.NewGuid(), Now)
        ' Members are created under example.test, and this row ties that domain to the test's site
        ' so the jobs find them there.
        Sql("INSERT INTO DomainsInSites (DomainID, SiteId, Domain) VALUES (@p0, @p1, 'example.test')", Guid.NewGuid(), Site)
    End Sub

    ''' <summary>
    ''' The process runs without a shell and is given 120 s; if it is still running after that,
    ''' reading ExitCode throws.
    ''' </summary>
    Private Shared Function Run(ByVal file As String, ByVal args As String) As Integer
        Dim p = Process.Start(New ProcessStartInfo(file, args) With {.WorkingDirectory = Root, .UseShellExecute = False})
        p.WaitForExit(120000)
        Return p.ExitCode
    End Function

    Private Shared Function Sql(ByVal text As String, ParamArray values() As Object) As Object
        Using c As New SqlConnection(ConfigurationManager.ConnectionStrings("SQLServices").ConnectionString), cmd As New SqlCommand(text, c)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            c.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Sub Job(ByVal name As String, ParamArray args() As Object)
        ' Reflection reaches non-public instance methods by name; any exception they throw arrives
        ' wrapped in TargetInvocationException.
        GetType(Manager_Service).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(Service, args)
    End Sub

    ''' <summary>
    ''' The e-mail address is both the user name and the address, and the profile keeps the summary
    ''' interval, deletion age and culture the jobs read.
    ''' </summary>
    Private Shared Function AddMember(ByVal name As String, ByVal everyNDays As Integer, ByVal deleteDays As Integer, Optional ByVal culture As String = "en-US") As Guid
        Dim u = Membership.CreateUser(name & "@example.test", "Pass#word1", name & "@example.test")
        Dim p = ProfileBase.Create(u.UserName)
        p("EmailEveryNDays") = everyNDays
        p("DeleteDays") = deleteDays
        p("FirstName") = name
        p("LastName") = "Tester"
        p("Culture") = culture
        p.Save()
        Return CType(u.ProviderUserKey, Guid)
    End Function

    Private Shared Sub AddMessage(ByVal user As Guid, ByVal ageDays As Double, ByVal subject As String, Optional ByVal deleted As Integer = 0)
        ' receivedDate lies ageDays before now (0.5 is twelve hours ago), every message has SCL 7,
        ' and deleted defaults to 0.
        Sql("INSERT INTO Messages (msgID, userID, sender, receivedDate, SCL, subject, message, deleted) VALUES (@p0, @p1, 'spammer@spam.test', @p2, 7, @p3, '', @p4)",
            Guid.NewGuid(), user, Now.AddDays(-ageDays), subject, deleted)
    End Sub

    ''' <summary>
    ''' Only the language folder is created; the caller decides whether the returned .htm file
    ''' exists.
    ''' </summary>
    Private Function Template(ByVal lang As String, ByVal name As String) As String
        Directory.CreateDirectory(Path.Combine(Web, "library", "templates", lang))
        Return Path.Combine(Web, "library", "templates", lang, name & ".htm")
    End Function

    <Fact>
    Public Sub RelayMovesQueuedMailToThePickupFolderAndLeavesOtherFiles()
        Dim queue = Manager_Service.QueueDirectory
        File.WriteAllText(Path.Combine(queue, "a.eml"), "To: x@example.test" & vbCrLf & vbCrLf & "hi")
        File.WriteAllText(Path.Combine(queue, "b.txt"), "note")
        ' Only the .eml file is moved to pickup, and the .txt file stays in the queue.
        Job("CheckandSend", queue)
        Assert.Equal({"a.eml"}, Directory.GetFiles(Pickup).Select(AddressOf Path.GetFileName))
        Assert.Equal({"b.txt"}, Directory.GetFiles(queue).Select(AddressOf Path.GetFileName))
    End Sub

    <Fact>
    Public Sub SummaryGoesOnlyToADueMemberWithMessagesAndFillsTheTemplate()
        File.Copy(Path.Combine(Root, "010_ASP/src/library/templates/en/notification.htm"), Template("en", "notification"))
        Dim due = AddMember("due", 1, 30)
        ' The last summary was two days ago with a one-day interval, so this member is due; the
        ' message three days old predates it and must be left out.
        Sql("INSERT INTO Notifications (UserId, lastMessageSent) VALUES (@p0, @p1)", due, Now.AddDays(-2))
        AddMessage(due, 1, "Cheap <pills>")
        AddMessage(due, 3, "Sent before")
        ' every 2 days: 46 hours must have passed since the last summary
        Dim notDue = AddMember("notdue", 2, 30)
        ' One day (24 hours) since the last summary is short of the 46 hours, so this member gets
        ' nothing.
        Sql("INSERT INTO Notifications (UserId, lastMessageSent) VALUES (@p0, @p1)", notDue, Now.AddDays(-1))
        AddMessage(notDue, 0.5, "New")
        ' This member is due but has no messages, so no mail is sent.
        AddMember("empty", 1, 30)

        Service.SendHTMLMail()

        ' Assert.Single also proves that exactly one mail was written.
        Dim mail = MimeKit.MimeMessage.Load(Assert.Single(Directory.GetFiles(Pickup)))
        Assert.Equal("due@example.test", mail.To.Mailboxes.Single().Address)
        Dim body = mail.HtmlBody
        ' Address, full name, site logo, HTML-encoded subject and sender must all be filled into
        ' the template.
        For Each filled In {"due@example.test", "due Tester", "<img src=""logo.gif""", "Cheap &lt;pills&gt;", "spammer@spam.test"}
            Assert.Contains(filled, body)
        Next
        Assert.DoesNotContain("Sent before", body)
        ' No {placeholder} may remain in the body.
        Assert.False(Regex.IsMatch(body, "{\w+}"), body)
        ' Sending stamps lastMessageSent with the current time.
        Assert.True(CDate(Sql("SELECT lastMessageSent FROM Notifications WHERE UserId = @p0", due)) > Now.AddMinutes(-5))
    End Sub

    <Fact>
    Public Sub TemplateIsTheSitesThenCustomThenNotificationEachInTheLanguageThenInEnglish()
        AddMessage(AddMember("de", 1, 30, "de-DE"), 1, "Spam")
        ' Each file's content is its own path, so the body shows which template was chosen.
        Dim order = {Template("de", Site.ToString), Template("en", Site.ToString), Template("de", "custom"), Template("en", "custom"), Template("de", "notification"), Template("en", "notification")}
        For Each t In order
            File.WriteAllText(t, t)
        Next
        For Each t In order
            ' Clearing Notifications makes the member due again each round, and deleting the used
            ' template lets the next one in order be picked.
            Sql("DELETE FROM Notifications")
            Service.SendHTMLMail()
            Dim mail = Assert.Single(Directory.GetFiles(Pickup))
            Assert.Contains(t, MimeKit.MimeMessage.Load(mail).HtmlBody)
            File.Delete(mail)
            File.Delete(t)
        Next
    End Sub

    <Fact>
    Public Sub CleanUpRemovesInactiveAccountsAndSpamPastTheSitesAndTheMembersAge()
        Dim shortAge = AddMember("short", 0, 5)
        Dim longAge = AddMember("long", 0, 60)
        Dim idle = AddMember("idle", 0, 60)
        ' The last activity is 100 days ago, beyond the site's 90 days, so the job must delete
        ' this account.
        Sql("UPDATE aspnet_Users SET LastActivityDate = @p0 WHERE UserId = @p1", Now.AddDays(-100), idle)
        For Each u In {shortAge, longAge, idle}
            For Each age In {2, 10, 40}
                ' Subjects are the address's first two letters plus the age, such as sh10 or lo40.
                AddMessage(u, age, Membership.GetUser(u).Email.Substring(0, 2) & age)
            Next
        Next
        ' Along with the other messages, this message flagged as deleted must also be gone after
        ' the job.
        AddMessage(longAge, 0.5, "deleted", 1)

        Job("DeleteOldSpam")

        Assert.Null(Membership.GetUser(idle))
        ' Only three subjects remain: the short member keeps only its 2-day message, and the long
        ' member loses its 40-day message to the site's limit despite its own 60; all of idle's
        ' messages go too.
        Assert.Equal("lo10,lo2,sh2", Sql("SELECT GROUP_CONCAT(subject ORDER BY subject) FROM Messages"))
        ' The job also writes a newMessages count of 1 into the site's Activity row.
        Assert.Equal(1, CInt(Sql("SELECT newMessages FROM Activity WHERE siteID = @p0", Site)))
    End Sub

    <Fact>
    Public Sub StartCommandRunsTheServiceUntilTheLicenceCheckEndsIt()
        ' The start script exits with 1 once the service stops at its licence check, after logging
        ' its start line.
        Assert.Equal(1, Run("bash", "scripts/manager-start.sh"))
        Assert.Contains("SpamCenter Manager starting", File.ReadAllText(Path.Combine(Root, "010_ASP/src/logs/Manager.log")))
        ' The licence check throws a LicenseException, which the reflective call wraps.
        Dim refusal = Assert.Throws(Of TargetInvocationException)(Sub() Job("CheckLicense"))
        Assert.IsType(Of ComponentModel.LicenseException)(refusal.InnerException)
    End Sub
End Class
