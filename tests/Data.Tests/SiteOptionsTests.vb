Imports SpamCenterDSTableAdapters

' Against the running SQL Server stand-in (scripts/db-start.sh): each test adds its own site and
' domain and removes them again.
Public Class SiteOptionsTests

    ''' <summary>
    ''' The Insert arguments are positional; the first test shows which ones reach SiteOptions: 14
    ''' as MaximumSpamAge, 7 as MaximumSCL, 60 as DeleteInactiveUsers and 2 as
    ''' NotificationFrequency, along with a fixed creation time.
    ''' </summary>
    Private Shared Function AddSite(ByVal domain As String) As Guid
        Dim id = Guid.NewGuid()
        Call New SitesTableAdapter().Insert(id, Guid.NewGuid(), "Test " & domain, "http://" & domain, 14, True, 30, 7, False, 3, "quarantine@" & domain,
                  True, False, 2, New Date(2026, 1, 2, 3, 4, 0), True, False, "ldap." & domain, "DC=test", 60, "TEST", "logo.gif", Nothing, Nothing)
        ' The domain row is what lets SiteOptions find this site from a user's name.
        Call New DomainsInSitesTableAdapter().AddDomain(id, domain)
        Return id
    End Function

    Private Shared Function NewDomain() As String
        ' Twelve hex characters plus ".test" give each test a domain that no other site has.
        Return Guid.NewGuid().ToString("N").Substring(0, 12) & ".test"
    End Function

    <Fact>
    Public Sub SiteOptionsForASiteRowGivesThatRowsValues()
        Dim domain = NewDomain()
        Dim id = AddSite(domain)
        Try
            ' The Guid constructor loads the site row with that id.
            Dim o As New SiteOptions(id)
            Assert.Equal("Test " & domain, o.Name)
            Assert.Equal(CShort(14), o.MaximumSpamAge)
            Assert.Equal(CByte(7), o.MaximumSCL)
            Assert.False(o.AllowUserSCL)
            Assert.Equal(60, o.DeleteInactiveUsers)
            Assert.Equal(2, o.NotificationFrequency)
            Assert.Equal(domain, o.Email.Domain)
            Assert.Equal("ldap." & domain, o.AdServer)
            Assert.Null(o.AdUser)
            Assert.Equal(New Date(2026, 1, 2, 3, 4, 0), o.Created)
            Assert.Null(o.Administrator)
        Finally
            ' Finally deletes the site even when an assertion fails.
            Call New QueriesTableAdapter().DeleteSite(id)
        End Try
    End Sub

    <Fact>
    Public Sub SiteOptionsByAUsersNameFindsTheSiteOfItsDomain()
        Dim domain = NewDomain()
        Dim id = AddSite(domain)
        Try
            ' user.ascx.vb builds it from the signed-in user's name, a mail address.
            Dim o As New SiteOptions("someone@" & domain)
            Assert.Equal(id, o.SiteID)
            Assert.Equal("Test " & domain, o.Name)
            ' An address of no site's domain gives the empty site and no values.
            Dim none As New SiteOptions("someone@" & NewDomain())
            Assert.Equal(Guid.Empty, none.SiteID)
            Assert.Null(none.Name)
        Finally
            Call New QueriesTableAdapter().DeleteSite(id)
        End Try
    End Sub

    <Fact>
    Public Sub GetDataBySiteIdRunsGetSiteInfoForThatSiteOnly()
        Dim domain = NewDomain()
        Dim id = AddSite(domain)
        Try
            Dim dt = New SitesTableAdapter().GetDataBySiteId(id)
            Assert.Equal(1, dt.Count)
            Assert.Equal(id, dt(0).siteID)
            Assert.Equal("quarantine@" & domain, dt(0).emailFrom)
            Assert.True(dt(0).IsadPasswordNull())
            ' An unknown id gives an empty table rather than an error.
            Assert.Equal(0, New SitesTableAdapter().GetDataBySiteId(Guid.NewGuid()).Count)
        Finally
            Call New QueriesTableAdapter().DeleteSite(id)
        End Try
        ' After DeleteSite the query finds no row for the id.
        Assert.Equal(0, New SitesTableAdapter().GetDataBySiteId(id).Count)
    End Sub

End Class
