Imports System
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Xml.XPath
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.Mail
Imports System.Security.Principal
Imports System.Security.Cryptography
Imports System.Drawing
Imports System.Web.UI.HtmlControls
Imports Welrarel.SpamCenter.Common

Partial Class user_MyQuarantine
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' On the first request only, this wires the help button to client script and sets the page
    ''' titles. The lookup controls for entering an email address are shown only to members of the
    ''' "Reviewers" role. Everyone else has no way on this page to pick another user.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If IsPostBack = False Then
            HelpButton.Attributes.Add("onClick", "showHelp('help/MyQuarantine.aspx'); return false;")
            If User.IsInRole("Reviewers") Then
                txtEmailAddress.Visible = True
                EmailAddress.Visible = True
                ShowUser.Visible = True
            End If
            Me.Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.MyBlockedMail
            PageTitle.Text = Resources.PageTitles.MyBlockedMail
        End If
    End Sub

    ''' <summary>
    ''' UserToShow (from BasePage) is assigned before Quarantine1 is refreshed and rebound. This
    ''' means the grid update runs after the user has been switched.
    ''' </summary>
    Private Sub ShowNewUser(ByVal UserId As Guid)
        UserToShow = UserId
        Quarantine1.UpdateGrid()
        Quarantine1.DataBind()
    End Sub

    ''' <summary>
    ''' The callback parameter is parsed as a Guid user id, and New Guid throws on text that is not
    ''' a valid Guid. The user is switched only when MailHelper confirms the user belongs to
    ''' SiteToShow. Either way, MyPanel is rendered into the callback output, so the client always
    ''' gets the panel's markup back.
    ''' </summary>
    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.CallBackEventArgs) Handles Callback1.Callback
        Dim UserId As Guid
        UserId = New Guid(e.Parameter)
        Dim MyMailHelper As New MailHelper
        If MyMailHelper.UserIsInSite(UserId, SiteToShow) Then
            UserToShow = UserId
            ShowNewUser(UserId)
        End If
        MyPanel.RenderControl(e.Output)
    End Sub

    ''' <summary>
    ''' The typed text is looked up as a membership user name. If it matches a user in the current
    ''' site, that user's quarantine is shown in place. Otherwise Result shows a red message. The
    ''' message names the site when the user exists but belongs to another site.
    ''' </summary>
    Protected Sub EmailAddress_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailAddress.TextChanged
        Dim User As MembershipUser

        Result.Text = String.Empty

        User = Membership.GetUser(EmailAddress.Text)
        If Not (User Is Nothing) Then
            Dim MyMailHelper As New MailHelper
            Dim MySite as Guid 
            MySite = SiteToShow
            If MyMailHelper.UserIsInSite(User.ProviderUserKey, MySite) Then
                ' ProviderUserKey is typed as Object, so it is cast to Guid before being stored as
                ' UserToShow.
                UserToShow = CType(User.ProviderUserKey, Guid)
                Quarantine1.UpdateGrid()
                Quarantine1.DataBind()
            Else
                Result.Text = String.Format(Resources.WebAdmin.EmailNotInSite, MyMailHelper.GetSiteName(MySite))
                Result.ForeColor = Drawing.Color.Red
                Result.Visible = True
            End If
        Else
            Result.Text = Resources.WebAdmin.EmailAddressNotFound
            Result.ForeColor = Drawing.Color.Red
            Result.Visible = True
        End If
    End Sub

    Private Sub ShowNewUser(ByVal Email As String)
        Dim User As MembershipUser

        Trace.Write(Request.Url.AbsolutePath)

        Result.Text = String.Empty

        User = Membership.GetUser(EmailAddress.Text)
        If Not (User Is Nothing) Then
            Dim MyMailHelper As New MailHelper
            Dim MySite as Guid 
            MySite = SiteToShow
            If MyMailHelper.UserIsInSite(User.ProviderUserKey, MySite) Then
                    ' Rather than rebinding in place, this redirects to the same path with the
                    ' user's key in the "user" query string. Passing False lets the current
                    ' request finish instead of ending it immediately.
                    Response.Redirect(Request.Url.AbsolutePath & "?user=" & User.ProviderUserKey.ToString(), False)
            Else
                Result.Text = String.Format(Resources.WebAdmin.EmailNotInSite, MyMailHelper.GetSiteName(MySite))
                Result.ForeColor = Drawing.Color.Red
                Result.Visible = True
            End If
        Else
            Result.Text = Resources.WebAdmin.EmailAddressNotFound
            Result.ForeColor = Drawing.Color.Red
            Result.Visible = True
        End If
    End Sub
End Class
