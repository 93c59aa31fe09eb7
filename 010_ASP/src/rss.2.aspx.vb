Imports System.Xml
Imports System.Web.Security

''' <summary>
''' ~/rss.aspx?User=&lt;user id&gt;, the feed quarantine.ascx links: that member's quarantine (as the
''' grid lists it) as RSS 2.0, each item linking to its message.
''' </summary>
Public Class rss
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A missing User throws ArgumentNullException and a non-Guid value throws FormatException,
        ' before any output is written.
        Dim UserId As New Guid(Request.QueryString("User"))
        Dim Root As String = Request.Url.GetLeftPart(UriPartial.Authority) & Request.ApplicationPath
        Dim ta As New SpamCenterDSTableAdapters.GetSiteMessagesTableAdapter
        Response.ContentType = "application/rss+xml"
        Using w As XmlWriter = XmlWriter.Create(Response.Output)
            w.WriteStartElement("rss")
            w.WriteAttributeString("version", "2.0")
            w.WriteStartElement("channel")
            w.WriteElementString("title", Resources.Menus.ViewBlockedMail)
            w.WriteElementString("link", Root & "/user/MyQuarantine.aspx")
            Dim Member As MembershipUser = Membership.GetUser(UserId)
            ' An unknown user id gives an empty address in the description rather than an error.
            w.WriteElementString("description", String.Format(Resources.WebAdmin.Quarantine_Viewing, If(Member Is Nothing, String.Empty, Member.Email)))
            For Each r As Data.DataRow In ta.GetDataByUserID(UserId).Rows
                w.WriteStartElement("item")
                w.WriteElementString("title", r("subject").ToString)
                w.WriteElementString("author", r("sender").ToString)
                w.WriteElementString("link", Root & "/user/viewmsg.aspx?msgID=" & r("msgId").ToString)
                w.WriteElementString("guid", r("msgId").ToString)
                ' The "r" format only labels the time as GMT without converting it, hence
                ' ToUniversalTime first.
                w.WriteElementString("pubDate", CDate(r("receivedDate")).ToUniversalTime.ToString("r"))
                w.WriteEndElement()
            Next
            ' WriteEndDocument closes the channel and rss elements that are still open.
            w.WriteEndDocument()
        End Using
        ' Ends the response so nothing of the page follows the XML.
        Response.End()
    End Sub
End Class

Namespace ASP
    Public Class rss_aspx
        Inherits Global.rss

        ''' <summary>
        ''' Gives this compiled class the virtual path of ~/rss.aspx.
        ''' </summary>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/rss.aspx"
        End Sub
    End Class
End Namespace
