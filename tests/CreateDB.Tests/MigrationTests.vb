Imports System.Web.Profile
Imports System.Web.Security
Imports Welrarel.SpamCenter.CreateDB

' Against the SQL Server stand-in (scripts/db-start.sh). The tmp_* tables are these tests' own; each test
' gives its old users a mail domain and site of their own and removes what the migration made of them.
Public Class MigrationTests
    Implements IDisposable

    ''' <summary>
    ''' Sql exposes the adapter's protected Execute and Fill so the tests can run their own
    ''' statements; the values are given in the order their @ parameters appear in the text.
    ''' </summary>
    Private Class Sql
        Inherits MigrateTableAdapters.MigrateTableAdapter
        Public Function Run(text As String, ParamArray values() As Object) As Integer
            Return Execute(text, values)
        End Function
        Public Function Rows(text As String, ParamArray values() As Object) As DataTable
            Return Fill(New DataTable, text, values)
        End Function
    End Class

    Private ReadOnly db As New Sql
    ''' <summary>
    ''' The last 12 hex characters form a domain unique to this test instance; cleanup finds the
    ''' members by it through LIKE.
    ''' </summary>
    Private ReadOnly domain As String = Guid.NewGuid.ToString("N").Substring(20) & ".test"
    Private ReadOnly site As Guid = Guid.NewGuid

    Private Sub EmptyOldTables()
        ' The old tables are emptied before and after each test, so Program.Main migrates only the
        ' rows that Seed put in.
        For Each t In {"tmp_Users", "tmp_Messages", "tmp_Blacklist", "tmp_Whitelist", "tmp_userGroups", "tmp_Activity"}
            db.Run("DELETE FROM " & t)
        Next
    End Sub

    Public Sub New()
        EmptyOldTables()
        ' Mapping this domain to the test's own site is why the migrated Activity rows are later
        ' found under this site id.
        db.Run("INSERT INTO DomainsInSites (DomainID, SiteId, Domain) VALUES (@id, @site, @domain)", Guid.NewGuid, site, domain)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        EmptyOldTables()
        For Each t In {"Messages", "BlackList", "WhiteList", "UserGroups"}
            ' Per-user rows are deleted before the members they point to.
            db.Run("DELETE FROM " & t & " WHERE userID IN (SELECT UserId FROM aspnet_Users WHERE UserName LIKE @d)", "%@" & domain)
        Next
        db.Run("DELETE FROM Activity WHERE siteID = @site", site)
        db.Run("DELETE FROM DomainsInSites WHERE SiteId = @site", site)
        For Each name In {"anna@", "ben@", "carl@"}
            Membership.DeleteUser(name & domain, True)
        Next
    End Sub

    ' old users 1 anna, 2 ben, 3 carl with rows in every tmp_* table; ben's address as given
    Private Sub Seed(ben As String)
        ' Full names are split at the first space into FirstName and LastName, so a one-word name
        ' leaves LastName empty; mailFrequency, deleteTime and maxSCL become EmailEveryNDays,
        ' DeleteDays and MaxSCL, as in 2, 14 and 6.
        db.Run("INSERT INTO tmp_Users (userID, fullName, userEmail, mailFrequency, deleteTime, maxSCL) VALUES (1, 'Anna Maria Berg', @a, 2, 14, 6), (2, 'Ben', @b, 1, 7, 9), (3, 'Carl Dahl', @c, 3, 30, 5)",
               "anna@" & domain, ben, "carl@" & domain)
        ' The first message has released NULL and the second has it set, which gives the 1 and 0
        ' that Messages reports.
        db.Run("INSERT INTO tmp_Messages (msgID, userID, sender, recDate, SCL, subject, message, deleted, released) VALUES (7, 1, 's@x.test', '2024-01-02', 8, 'Hi', 'm1', 0, NULL), (8, 3, 't@x.test', '2024-01-03', 9, 'Yo', 'm2', NULL, '2024-02-01')")
        db.Run("INSERT INTO tmp_Blacklist (id, userID, address) VALUES (1, 2, 'bad@x.test')")
        db.Run("INSERT INTO tmp_Whitelist (id, userID, domain) VALUES (1, 3, 'good.test')")
        db.Run("INSERT INTO tmp_userGroups VALUES (1, 1, 2, 0, 'ABCDEFGHIJKLMNOPQRST', '2024-03-01'), (2, 3, 1, 1, NULL, '2024-03-02')")
        db.Run("INSERT INTO tmp_Activity VALUES ('2024-01-01', 5, 1, 3), ('2024-01-02', 6, 2, 4)")
    End Sub

    ' a query's rows as "a b; c d", members without their domain
    Private Function Rows(text As String, ParamArray values() As Object) As String
        ' Null values turn into empty strings, which is where the trailing and double spaces in
        ' the expected strings come from.
        Return String.Join("; ", db.Rows(text, values).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray))).Replace("@" & domain, "")
    End Function

    Private Function Messages() As String
        ' Ordering by receivedDate puts the first user's earlier message first.
        Return Rows("SELECT u.UserName, m.subject, m.released IS NULL FROM Messages m JOIN aspnet_Users u ON u.UserId = m.userID WHERE u.UserName LIKE @d ORDER BY m.receivedDate", "%@" & domain)
    End Function

    <Fact>
    Public Sub MainMigratesEveryRowUnderTheMembersNewIds()
        Seed("ben@" & domain)
        ' Main reads every tmp_* table, creates a member for each old user, and moves the rows
        ' under the new member ids.
        Program.Main()

        Dim p = ProfileBase.Create("anna@" & domain)
        Assert.Equal({"Anna", "Maria Berg", 2, 14, 6}, {p("FirstName"), p("LastName"), p("EmailEveryNDays"), p("DeleteDays"), p("MaxSCL")})
        Assert.Equal("", ProfileBase.Create("ben@" & domain)("LastName"))
        Assert.Equal("anna Hi 1; carl Yo 0", Messages())
        Dim lists = "SELECT u.UserName, l.address, l.domain FROM {0} l JOIN aspnet_Users u ON u.UserId = l.userID WHERE u.UserName LIKE @d"
        ' Each list row fills only one of address and domain, so a blocked address ends with a
        ' space and a safe domain follows two spaces.
        Assert.Equal("ben bad@x.test ", Rows(String.Format(lists, "BlackList"), "%@" & domain))
        Assert.Equal("carl  good.test", Rows(String.Format(lists, "WhiteList"), "%@" & domain))
        ' InsertQuery's parameter is nvarchar(10): a longer old code arrives cut to its first ten characters
        Assert.Equal("anna ben False ABCDEFGHIJ; carl anna True ", Rows("SELECT u.UserName, o.UserName, g.validated, g.confirmationCode FROM UserGroups g JOIN aspnet_Users u ON u.UserId = g.userID JOIN aspnet_Users o ON o.UserId = g.otherID WHERE u.UserName LIKE @d ORDER BY g.requestDate", "%@" & domain))
        ' The three Activity counts are copied unchanged, in date order.
        Assert.Equal("5 1 3; 6 2 4", Rows("SELECT newMessages, releasedMessages, logins FROM Activity WHERE siteID = @site ORDER BY activityDate", site))
    End Sub

    <Fact>
    Public Sub SecondRunKeepsTheMembersAndAddsEveryOtherRowAgain()
        Seed("ben@" & domain)
        Program.Main()
        ' The provider key from the first run must survive the second run, so an existing member
        ' is reused rather than made again.
        Dim anna = Membership.GetUser("anna@" & domain).ProviderUserKey
        Program.Main()

        Assert.Equal(anna, Membership.GetUser("anna@" & domain).ProviderUserKey)
        ' Four rows means two messages and two activity rows per run: the second run adds the rows
        ' again instead of skipping them.
        Assert.Equal(4, db.Rows("SELECT * FROM Messages m JOIN aspnet_Users u ON u.UserId = m.userID WHERE u.UserName LIKE @d", "%@" & domain).Rows.Count)
        Assert.Equal(4, db.Rows("SELECT * FROM Activity WHERE siteID = @site", site).Rows.Count)
    End Sub

    <Fact>
    Public Sub AddressWithoutAtBecomesAMemberOfThatName()
        ' An address without "@" made from the domain's first label stays unique but falls outside
        ' the "%@domain" cleanup, so the test removes that member and his rows itself.
        Dim ben = "ben-" & domain.Split("."c)(0)
        Seed(ben)
        Program.Main()

        ' every user and row is migrated, ben under his address as given
        Assert.Equal(ben & " bad@x.test ", Rows("SELECT u.UserName, l.address, l.domain FROM BlackList l JOIN aspnet_Users u ON u.UserId = l.userID WHERE u.UserName = @b", ben))
        Assert.Equal("anna Hi 1; carl Yo 0", Messages())
        db.Run("DELETE FROM BlackList WHERE userID IN (SELECT UserId FROM aspnet_Users WHERE UserName = @b)", ben)
        Membership.DeleteUser(ben, True)
    End Sub

End Class
