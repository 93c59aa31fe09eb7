Imports System.Web.Security
Imports SpamCenterDSTableAdapters

' Test data for the settings area: a site of its own domain whose member is a settings administrator
' (signed in).
Public Class SettingsAdmin
    Public ReadOnly Domain As String = Guid.NewGuid().ToString("N").Substring(0, 12) & ".test"
    Public ReadOnly SiteId As Guid = Guid.NewGuid()
    Public ReadOnly User As String
    Public ReadOnly Web As New WebSession()

    Public Sub New()
        User = NewMember(Domain, "SettingsAdmins")
        Call New SitesTableAdapter().Insert(SiteId, CType(Membership.GetUser(User).ProviderUserKey, Guid), "Site " & Domain, "http://" & Domain, 14, True, 30, 7, False, 3,
            "quarantine@" & Domain, True, False, 2, Date.Now, True, False, "", "", 60, "", "logo.gif", Nothing, Nothing)
        Call New DomainsInSitesTableAdapter().AddDomain(SiteId, Domain)
        Web.SignIn(User, "Passw0rd!")
    End Sub

    ' A page of the site, asked again when an application restart (another build) cut it off.
    Public Function Open(path As String) As String
        For i = 1 To 3
            If Not Web.Get(path).Contains("Thread was being aborted") AndAlso Not Web.Html.Contains("502 Bad Gateway") Then Exit For
        Next
        Return Web.Html
    End Function
End Class
