Imports System.Text.RegularExpressions
Imports SpamCenterDSTableAdapters

' Test helper: the site's folder, its texts, its sites and its queued mail.
Public Module SiteData
    Public ReadOnly SiteDir As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../010_ASP/src"))

    ' A text of Resources/WebAdmin.resx, as the pages show it.
    Public Function Res(key As String) As String
        Return XDocument.Load(Path.Combine(SiteDir, "Resources", "WebAdmin.resx")).Root.Elements("data").First(Function(d) d.@name = key).<value>.Value
    End Function

    ' A new site (own accounts, no directory) for a new domain; returns the domain.
    Public Function NewSiteDomain() As String
        Dim domain = "s" & Guid.NewGuid().ToString("N").Substring(0, 10) & ".test", id = Guid.NewGuid()
        Call New SitesTableAdapter().Insert(id, Guid.NewGuid(), "Site " & domain, WebSession.Root, 7, True, 30, 9, True, 4, "spamcenter@" & domain,
                                            True, True, 1, Now, True, False, "", "", 90, domain, "logo.gif", Nothing, Nothing)
        Call New DomainsInSitesTableAdapter().AddDomain(id, domain)
        Return domain
    End Function

    ' The decoded body of the queued mail with that subject to that address.
    Public Function QueuedMail(address As String, subject As String) As String
        For Each f In Directory.GetFiles(Path.Combine(SiteDir, "queue"), "*.eml")
            Dim mail = File.ReadAllText(f)
            If mail.Contains("To: " & address & vbCrLf) AndAlso mail.Contains("Subject: " & subject & vbCrLf) Then
                Return Text.Encoding.UTF8.GetString(Convert.FromBase64String(mail.Substring(mail.IndexOf(vbCrLf & vbCrLf))))
            End If
        Next
        Return Nothing
    End Function
End Module
