Imports SpamCenterDSTableAdapters

' Test data for the user area: a site with its own domain, a member of it signed in, quarantined messages.
Public Module UserKit
    Public Function NewSite() As String
        Dim domain = "u" & Guid.NewGuid().ToString("N").Substring(0, 10) & ".test", id = Guid.NewGuid()
        Call New SitesTableAdapter().Insert(id, Guid.Empty, domain, "", 30, True, 60, 9, True, 1, "spam@" & domain, True, True, 1, Now, True, False, "", "", 0, domain, "", "", "")
        Call New DomainsInSitesTableAdapter().AddDomain(id, domain)
        Return domain
    End Function

    ' Signs a new member of a new site in; returns its address.
    Public Function SignedIn(web As WebSession, ParamArray roles() As String) As String
        Dim user = NewMember(NewSite(), roles)
        web.SignIn(user, "Passw0rd!")
        Return user
    End Function

    Public Function UserId(user As String) As Guid
        Return CType(Web.Security.Membership.GetUser(user).ProviderUserKey, Guid)
    End Function

    Public Function Quarantine(user As String, sender As String, subject As String) As Guid
        Dim ta As New MessagesTableAdapter()
        ta.InsertMessage(UserId(user), sender, Now, 8, subject, "From: " & sender & vbCrLf & "Subject: " & subject & vbCrLf & vbCrLf & "Body of " & subject & " for " & user)
        Return ta.GetNonDeletedByUserID(UserId(user)).Cast(Of SpamCenterDS.MessagesRow)().First(Function(r) r.subject = subject).msgID
    End Function
End Module

Public Module Db
    Public Function Msg(id As Guid) As SpamCenterDS.MessagesRow
        Return New MessagesTableAdapter().GetDataByViewMessage(id)(0)
    End Function

    Public Function Safe(user As String) As String
        Dim ta As New WhiteListTableAdapter()
        Return Rows(ta.GetItemsByUserId(UserId(user)), ta.GetPhrasesByUserId(UserId(user)))
    End Function

    Public Function Blocked(user As String) As String
        Dim ta As New BlackListTableAdapter()
        Return Rows(ta.GetItemsByUserId(UserId(user)), ta.GetPhrasesByUserId(UserId(user)))
    End Function

    ' The entries (address, domain or phrase) of a safe or blocked list, joined by ";".
    Private Function Rows(ParamArray tables() As Data.DataTable) As String
        Return String.Join(";", tables.SelectMany(Function(t) t.Rows.Cast(Of Data.DataRow)()).Select(Function(r) r("target").ToString() & r("phrase").ToString()))
    End Function

    ' The site's mail queue (010_ASP/src/queue): the text of all its files.
    Private ReadOnly Queue As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../010_ASP/src/queue")

    Public Function Queued() As String
        Return String.Concat(Directory.GetFiles(Queue).Select(Function(f) File.ReadAllText(f)))
    End Function

    ' The newest queued mail to the address, its body decoded.
    Public Function MailTo(address As String) As String
        Dim mail = Directory.GetFiles(Queue).Select(Function(f) File.ReadAllText(f)).Last(Function(m) m.Contains("To: " & address))
        Dim body = mail.Substring(mail.IndexOf(vbCrLf & vbCrLf) + 4)
        Return If(mail.Contains("Content-Transfer-Encoding: base64"), Text.Encoding.UTF8.GetString(Convert.FromBase64String(body)), body)
    End Function
End Module
