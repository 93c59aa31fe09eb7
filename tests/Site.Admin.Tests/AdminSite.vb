Imports System.Web.Security
Imports SpamCenterDSTableAdapters

' Test data for the admin area: a site of its own domain with an administrator (signed in), a mailbox
' and one quarantined message of that mailbox.
Public Class AdminSite
    Public ReadOnly Domain As String = Guid.NewGuid().ToString("N").Substring(0, 12) & ".test"
    Public ReadOnly SiteId As Guid = Guid.NewGuid()
    Public ReadOnly Admin, User As String
    Public ReadOnly UserId, MsgId As Guid
    Public ReadOnly Web As New WebSession()

    Public Sub New()
        Admin = NewMember(Domain, "Admins")
        User = NewMember(Domain)
        UserId = CType(Membership.GetUser(User).ProviderUserKey, Guid)
        Call New SitesTableAdapter().Insert(SiteId, Guid.NewGuid(), "Test " & Domain, "http://" & Domain, 14, True, 30, 7, False, 3, "quarantine@" & Domain,
            True, False, 2, Date.Now, True, False, "ldap." & Domain, "DC=test", 60, "TEST", "logo.gif", Nothing, Nothing)
        Call New DomainsInSitesTableAdapter().AddDomain(SiteId, Domain)
        MsgId = AddMessage("Cheap pills")
        Web.SignIn(Admin, "Passw0rd!")
    End Sub

    ' A page of the site, or (with fields) the current page posted back. A page compiled on first request
    ' may time out, and another build restarts the application (which forgets the sign-in): then it is
    ' asked again.
    Public Function Open(path As String, Optional fields As Dictionary(Of String, String) = Nothing) As String
        Dim url = If(fields Is Nothing, path, Web.Url)
        For i = 1 To 3
            If fields Is Nothing Then Web.Get(url) Else Web.Post(fields)
            Dim signedOut = Web.Url.Contains("login.aspx?ReturnUrl")
            If Not signedOut AndAlso Web.Html <> "" AndAlso Not {"Process must exit", "Thread was being aborted", "502 Bad Gateway"}.Any(AddressOf Web.Html.Contains) Then Exit For
            Threading.Thread.Sleep(2000)
            If signedOut Then Web.SignIn(Admin, "Passw0rd!")
            If fields IsNot Nothing Then Web.Get(url)
        Next
        Return Web.Html
    End Function

    Public Function Send(fields As Dictionary(Of String, String)) As String
        Return Open(Nothing, fields)
    End Function

    Public Function Deleted(id As Guid) As Boolean
        Return New MessagesTableAdapter().GetDataByViewMessage(id)(0).deleted
    End Function
    ' An ASP.NET client callback of the current page to the given control (its UniqueID).
    Public Function Callback(target As String, argument As String) As String
        Return Web.Post(New Dictionary(Of String, String) From {{"__CALLBACKID", target}, {"__CALLBACKPARAM", argument}})
    End Function
    ' A quarantined message of the mailbox; its id.
    Public Function AddMessage(subject As String, Optional sender As String = "spammer@bad.example") As Guid
        Dim msgs As New MessagesTableAdapter()
        msgs.InsertMessage(UserId, sender, Date.Now, 8, subject, "From: " & sender & vbCrLf & "To: " & User & vbCrLf & "Subject: " & subject & vbCrLf & vbCrLf & "Buy now")
        Return msgs.GetNonDeletedByUserID(UserId).Cast(Of SpamCenterDS.MessagesRow)().First(Function(m) m.subject = subject).msgID
    End Function
End Class
