' Code-behind for a site's settings page: on first load it fills text boxes from a SiteOptions
' object and the site's domain rows, and on save it writes them back to the site row, makes sure
' an administrator account exists in the Admins role, and syncs the comma-separated domain list
' with the DomainsInSites table. The save handler reads the site's current domains once and hands
' that snapshot to the add, move and delete helpers, which compare names case-insensitively.
Imports System.Web.Security
Imports SpamCenterDSTableAdapters
Imports SpamCenterDS

Partial Class system_siteprops
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Set on every request by Page_Load, so btnSaveSite_Click, which runs after Load on a
    ''' postback, sees the same site.
    ''' </summary>
    Private SiteId As Guid

    Public Sub New()
        AddHandler Me.Load, AddressOf Page_Load
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        SiteId = SiteToShow
        ' Only on the first request, so a postback keeps the values the user typed instead of
        ' reloading them from storage.
        If Not IsPostBack Then LoadSiteSettings(SiteId)
        ' The labels' texts, as the other pages set theirs
        lblSiteName.Text = Resources.WebAdmin.Site & ":"
        lblAdminEmail.Text = Resources.WebAdmin.Email_address & ":"
        lblDomains.Text = Resources.WebAdmin.Domains & ":"
        Instructions.Text = Resources.WebAdmin.Options_DomainsInSite
        lblAdDomain.Text = Resources.WebAdmin.Domain & ":"
        lblAdServer.Text = Resources.WebAdmin.Server & ":"
        lblAdPath.Text = Resources.WebAdmin.Options_DefaultOu & ":"
        btnSaveSite.Text = Resources.WebAdmin.Save
    End Sub

    Private Sub LoadSiteSettings(ByVal SiteId As Guid)
        'Create the site options object for this site
        Dim mySO As New SiteOptions(SiteId)

        txtSite.Text = mySO.Name

        Dim admin As MembershipUser = mySO.Administrator
        ' With no administrator the e-mail box stays empty.
        If Not admin Is Nothing Then
            txtEmail.Text = admin.Email
        End If

        chkUseAd.Checked = mySO.UseAdAuthentication
        txtAdDomain.Text = mySO.AdDomain
        txtAdServer.Text = mySO.AdServer
        txtAdPath.Text = mySO.AdPath
        txtAdUserName.Text = mySO.AdUser

        ' This key must match the one used to encrypt in btnSaveSite_Click, and the one login.aspx,
        ' the agent and AgentConfig decrypt with, or the stored password will not decrypt.
        Dim MyEncryptor As New Welrarel.SpamCenter.Common.Encryption.BlowfishSimple("SpamCenter")
        ' The stored password is decrypted back into the text box, so saving without editing
        ' re-encrypts the same value.
        txtAdPassword.Text = MyEncryptor.Decrypt(mySO.AdPassword)

        Dim DomainAdapter As New DomainsInSitesTableAdapter
        Dim DomainDT As New DomainsInSitesDataTable
        DomainDT = DomainAdapter.GetDataBySiteID(SiteId)

        Dim DomainList As String = String.Empty
        ' Builds a comma-joined list, e.g. rows a.com and b.com give "a.com,b.com," before the
        ' trailing comma is cut below.
        For Each Domain As DomainsInSitesRow In DomainDT
            DomainList += Domain.Domain & ","
        Next
        ' Length check keeps Substring from failing when the site has no domains.
        If DomainList.Length > 0 AndAlso DomainList.Substring(DomainList.Length - 1, 1) = "," Then
            DomainList = DomainList.Substring(0, DomainList.Length - 1)
        End If
        txtDomains.Text = DomainList


    End Sub

    Protected Sub btnSaveSite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSaveSite.Click
        Dim SiteAdapter As New SitesTableAdapter
        Dim SiteDT As New SitesDataTable
        Dim MyEncryptor As New Welrarel.SpamCenter.Common.Encryption.BlowfishSimple("SpamCenter")

        SiteDT = SiteAdapter.GetDataBySiteId(SiteId)

        ' Assumes the site row exists; an empty result makes Rows(0) throw.
        Dim SiteRow As SitesRow = CType(SiteDT.Rows(0), SitesRow)
        SiteRow.name = txtSite.Text
        SiteRow.useAdAuthentication = chkUseAd.Checked
        SiteRow.domain = txtAdDomain.Text
        SiteRow.adServer = txtAdServer.Text
        SiteRow.adPath = txtAdPath.Text
        SiteRow.adUser = txtAdUserName.Text
        SiteRow.adPassword = MyEncryptor.Encrypt(txtAdPassword.Text)


        Dim SiteAdmin As MembershipUser = Membership.GetUser(txtEmail.Text)
        Dim AdminPwd As String

        ' No user with that name yet: one is created with a generated password meeting the
        ' provider's minimums, using the trimmed address as both user name and e-mail.
        If SiteAdmin Is Nothing Then
            AdminPwd = System.Web.Security.Membership.GeneratePassword(Membership.MinRequiredPasswordLength, Membership.MinRequiredNonAlphanumericCharacters)
            SiteAdmin = Membership.CreateUser(txtEmail.Text.Trim, AdminPwd, txtEmail.Text.Trim)
        End If

        ' Role membership is keyed by the Email value, which for a user created above equals its
        ' user name.
        If Not Roles.IsUserInRole(SiteAdmin.Email, "Admins") Then
            Roles.AddUserToRole(SiteAdmin.Email, "Admins")
        End If
        SiteRow.adminID = CType(SiteAdmin.ProviderUserKey, Guid)

        'if we already have an existing row, use Update
        Dim UpdateCount As Integer = SiteAdapter.Update(SiteRow)

        Dim DomainAdapter As New DomainsInSitesTableAdapter
        Dim DomainDT As New DomainsInSitesDataTable
        ' Snapshot taken before any adds, so domains added below are not in it, and ProcessDeletes
        ' only weighs rows that existed before the save.
        DomainDT = DomainAdapter.GetDataBySiteID(SiteId)

        Dim q As SpamCenterDSTableAdapters.QueriesTableAdapter = New SpamCenterDSTableAdapters.QueriesTableAdapter

        ' Splitting leaves empty entries for blank text or doubled commas, e.g. "a.com,,b.com";
        ' trimming makes " b.com" match "b.com".
        Dim DomainList As String() = txtDomains.Text.Split(","c)
        For j As Integer = 0 To DomainList.Length - 1
            DomainList(j) = DomainList(j).Trim
        Next
        'Process Domains that are new
        ProcessAdds(DomainList, DomainDT)

        'Process Domains that have moved, but haven't been adopted
        ProcessMoves(DomainList, DomainDT)

        'Process Domains that have been deleted or moved
        ProcessDeletes(DomainList, DomainDT)


        txtResult.Visible = True
        txtResult.Text = Resources.WebAdmin.Options_SiteSaved

    End Sub

    Private Sub ProcessMoves(ByVal DomainList As String(), ByVal DomainDT As DomainsInSitesDataTable)
        For Each Domain As String In DomainList
            ' Empty entries are skipped; each name missing from the snapshot is passed to
            ' MoveDomain for the shown site.
            If Domain.Length > 0 AndAlso Not ExistsInDataTable(Domain, DomainDT) Then
                Dim DisAdapter As New DomainsInSitesTableAdapter
                DisAdapter.MoveDomain(SiteToShow, Domain)
            End If
        Next
    End Sub

    Private Sub ProcessAdds(ByVal DomainList As String(), ByVal DomainDT As DomainsInSitesDataTable)
        For Each Domain As String In DomainList
            ' Same test as ProcessMoves; runs first, so AddDomain sees each new name before
            ' MoveDomain does.
            If Domain.Length > 0 AndAlso Not ExistsInDataTable(Domain, DomainDT) Then
                Dim DisAdapter As New DomainsInSitesTableAdapter
                DisAdapter.AddDomain(SiteToShow, Domain)
            End If
        Next
    End Sub

    Private Sub ProcessDeletes(ByVal DomainList As String(), ByVal DomainDT As DomainsInSitesDataTable)
        For Each drow As DomainsInSitesRow In DomainDT
            ' A stored row missing from the typed list is deleted by its ID; a blank text box
            ' yields one empty entry, so every existing row goes.
            If Not ExistsInArray(drow.Domain, DomainList) Then
                Dim DisAdapter As New DomainsInSitesTableAdapter
                DisAdapter.DeleteDomain(drow.DomainID)
            End If
        Next
    End Sub

    Private Function ExistsInArray(ByVal MyString As String, ByVal DomainList As String()) As Boolean
        For Each s As String In DomainList
            ' Case-insensitive, so "A.com" in the box keeps a stored "a.com".
            If s.ToLowerInvariant = MyString.ToLowerInvariant Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Function ExistsInDataTable(ByVal MyString As String, ByVal DomainDT As DomainsInSitesDataTable) As Boolean
        For Each drow As DomainsInSitesRow In DomainDT
            ' Linear scan; any casing of a stored name counts as present.
            If drow.Domain.ToLowerInvariant = MyString.ToLowerInvariant Then
                Return True
            End If
        Next
        Return False
    End Function

End Class
