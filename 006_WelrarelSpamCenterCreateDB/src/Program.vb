''' <summary>
''' Moves the older database's data (tmp_* tables, int keys) into the current tables: each old user
''' becomes a member with a profile, and every row that names an old user names its member's id.
''' </summary>
Public Module Program

    Public Sub Main()
        ' Maps each old int userID to its member's Guid. Later loops index it directly, so a row
        ' naming a user absent from tmp_Users throws KeyNotFoundException.
        Dim users As New Dictionary(Of Integer, Guid)
        Dim siteID As Guid
        Dim domains As Migrate.DomainsInSitesDataTable = New DomainsInSitesTableAdapter().GetData()

        For Each u As Migrate.tmp_UsersRow In New tmp_UsersTableAdapter().GetData()
            Dim box As New Mailbox(u.userEmail)
            For Each d As Migrate.DomainsInSitesRow In domains
                ' The comparison ignores case, so "Mail.Example.org" matches "mail.example.org".
                ' siteID is never reset, so after the loop it holds the site of the last matching
                ' domain, which only the activity rows use.
                If String.Compare(d.Domain, box.Domain, True) = 0 Then siteID = d.SiteId
            Next
            ' An existing member is reused, so a user already migrated is not created twice. A new
            ' member gets a random password of the minimum length and the address as both name and
            ' e-mail.
            Dim member As MembershipUser = Membership.GetUser(box.ToString)
            If member Is Nothing Then
                member = Membership.CreateUser(box.ToString, Membership.GeneratePassword(Membership.MinRequiredPasswordLength, Membership.MinRequiredNonAlphanumericCharacters), box.ToString)
            End If
            ' This cast holds only where the membership provider keys users by Guid.
            users(u.userID) = CType(member.ProviderUserKey, Guid)

            Dim profile As ProfileBase = ProfileBase.Create(member.UserName)
            ' Splits into at most two parts: "Ann Marie Lee" gives FirstName "Ann" and LastName
            ' "Marie Lee", and "Cher" gives an empty LastName.
            Dim name() As String = u.fullName.Split(New Char() {" "c}, 2)
            profile("FirstName") = name(0)
            profile("LastName") = If(name.Length > 1, name(1), "")
            profile("EmailEveryNDays") = CInt(u.mailFrequency)
            profile("DeleteDays") = CInt(u.deleteTime)
            profile("MaxSCL") = CInt(u.maxSCL)
            profile.Save()
        Next

        Dim messages As New MessagesTableAdapter
        For Each m As Migrate.tmp_MessagesRow In New tmp_MessagesTableAdapter().GetData()
            ' deleted and released are read by column name, so a null gives DBNull.Value instead
            ' of the typed property's exception.
            messages.Insert(Guid.NewGuid, users(m.userID), m.sender, m.recDate, m.SCL, m.subject, m.message, m("deleted"), m("released"))
        Next
        Dim blocked As New BlackListTableAdapter
        For Each b As Migrate.tmp_BlacklistRow In New tmp_BlacklistTableAdapter().GetData()
            blocked.Insert(Guid.NewGuid, users(b.userID), b("address"), b("domain"), b("phrase"))
        Next
        Dim safe As New WhiteListTableAdapter
        For Each w As Migrate.tmp_WhitelistRow In New tmp_WhitelistTableAdapter().GetData()
            safe.Insert(Guid.NewGuid, users(w.userID), w("address"), w("domain"), w("phrase"))
        Next
        Dim groups As New UserGroupsTableAdapter
        For Each g As Migrate.tmp_userGroupsRow In New tmp_userGroupsTableAdapter().GetData()
            ' Both sides of a group are old ids mapped through users; a null confirmation code is
            ' stored as an empty string.
            groups.InsertQuery(Guid.NewGuid, users(g.userID), users(g.otherID), g.validated, If(g.IsconfirmationCodeNull, "", g.confirmationCode), g.requestDate)
        Next
        ' the older schema kept one site's activity: it goes to the site of the users' mail domain
        Dim activity As New ActivityTableAdapter
        For Each a As Migrate.tmp_ActivityRow In New tmp_ActivityTableAdapter().GetData()
            activity.InsertQuery(Guid.NewGuid, siteID, a._date, a.newMsgs, a.releases, a.logins)
        Next
    End Sub

End Module
