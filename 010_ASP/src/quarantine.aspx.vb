' Page code that shows the Quarantine1 control for one user of the selected site. Page_Load sets
' up the help button and prefills the e-mail box from a "user" query value. The callback handler
' switches the site and re-renders only MyPanel. The click and text-changed handlers look the
' address up through Membership and check with MailHelper that the user belongs to SiteToShow,
' then either select that user and refresh Quarantine1 or show a red error. ShowNewUser makes the
' same checks but redirects back with the user's key in the query string.
Imports ComponentArt.Web.UI
Imports Welrarel.SpamCenter.Common
Imports System.Web.UI.WebControls
Imports System.Web.Mail
Imports System.Web.Security

Partial Public Class admin_quarantine
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to these controls.
    ''' </summary>
    Protected WithEvents Admin1 As ASP.controls_admin_ascx
    Protected WithEvents PageTitle As System.Web.UI.WebControls.Literal
    Protected WithEvents Ctl_sites1 As ASP.controls_ctl_sites_ascx
    Protected WithEvents HelpButton As System.Web.UI.WebControls.ImageButton
    Protected WithEvents txtEmailAddress As System.Web.UI.WebControls.Label
    Protected WithEvents EmailAddress As System.Web.UI.WebControls.TextBox
    Protected WithEvents ShowUser As System.Web.UI.WebControls.LinkButton
    Protected WithEvents Result As System.Web.UI.WebControls.Label
    Protected WithEvents Quarantine1 As ASP.controls_quarantine_ascx
    Protected WithEvents MyPanel As System.Web.UI.WebControls.Panel
    Protected WithEvents Callback1 As ComponentArt.Web.UI.CallBack

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            HelpButton.Attributes.Add("onClick", "showHelp('help/quarantine.aspx'); return false;")
            ' During a callback the current UserToShow is kept; otherwise it is reset to
            ' Guid.Empty.
            If Not Callback1.IsCallback Then
                UserToShow = Guid.Empty
            End If
            If Request("user") IsNot Nothing Then
                ' New Guid throws if the query value is not a GUID string; a valid GUID that
                ' Membership cannot match leaves the box unchanged.
                Dim UserToReview = New Guid(Request("user"))
                Dim User = Membership.GetUser(UserToReview)
                If User IsNot Nothing Then
                    EmailAddress.Text = User.Email.ToLower
                End If
            End If
            LoadResources()
        End If
    End Sub

    Protected Sub LoadResources()
        Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.ViewBlockedMessages
        PageTitle.Text = Resources.PageTitles.ViewBlockedMessages
        txtEmailAddress.Text = Resources.WebAdmin.EnterEmailAddress
        ShowUser.Text = Resources.WebAdmin.View
    End Sub

    ''' <summary>
    ''' e.Parameter must be a GUID string naming the site. Clearing the box drops the previous
    ''' user's address when the site changes, and only MyPanel is rendered into the callback output,
    ''' not the whole page.
    ''' </summary>
    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.CallBackEventArgs) Handles Callback1.Callback
        EmailAddress.Text = String.Empty
        SiteToShow = New Guid(e.Parameter)
        Quarantine1.DataBind()
        MyPanel.RenderControl(e.Output)
    End Sub

    Protected Sub ShowUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowUser.Click
        Trace.Write(Request.Url.AbsolutePath)
        Result.Text = String.Empty
        Dim User = Membership.GetUser(EmailAddress.Text)
        If User IsNot Nothing Then
            Dim TheMailHelper = New MailHelper
            Dim SiteID = SiteToShow
            ' UserToShow changes only when the check returns True, so a user from another site
            ' never replaces the current selection.
            If CBool(TheMailHelper.UserIsInSite(User.ProviderUserKey, SiteID)) Then
                UserToShow = User.ProviderUserKey
                ' UpdateGrid runs after UserToShow is set and before DataBind.
                Quarantine1.UpdateGrid()
                Quarantine1.DataBind()
            Else
                Result.Text = String.Format(Resources.WebAdmin.EmailNotInSite, TheMailHelper.GetSiteName(SiteID))
                Result.ForeColor = Drawing.Color.Red
                Result.Visible = True
            End If
        Else
            Result.Text = Resources.WebAdmin.EmailAddressNotFound
            Result.ForeColor = Drawing.Color.Red
            Result.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the same lookup and site check as ShowUser_Click when the e-mail text changes on
    ''' postback, without the trace write.
    ''' </summary>
    Protected Sub EmailAddress_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailAddress.TextChanged
        Result.Text = String.Empty
        Dim User = Membership.GetUser(EmailAddress.Text)
        If User IsNot Nothing Then
            Dim TheMailHelper = New MailHelper
            Dim SiteID = SiteToShow
            If CBool(TheMailHelper.UserIsInSite(User.ProviderUserKey, SiteID)) Then
                UserToShow = User.ProviderUserKey
                Quarantine1.UpdateGrid()
                Quarantine1.DataBind()
            Else
                Result.Text = String.Format(Resources.WebAdmin.EmailNotInSite, TheMailHelper.GetSiteName(SiteID))
                Result.ForeColor = Drawing.Color.Red
                Result.Visible = True
            End If
        Else
            Result.Text = Resources.WebAdmin.EmailAddressNotFound
            Result.ForeColor = Drawing.Color.Red
            Result.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Redirects instead of rebinding in place; on the new request Page_Load reads the "user" query
    ''' value and prefills the e-mail box. Passing False to Response.Redirect keeps the current
    ''' response from being ended at once.
    ''' </summary>
    Private Sub ShowNewUser(ByVal Email As String)
        Trace.Write(Request.Url.AbsolutePath)
        Result.Text = String.Empty
        Dim User = Membership.GetUser(EmailAddress.Text)
        If User IsNot Nothing Then
            Dim TheMailHelper = New MailHelper
            Dim SiteID = SiteToShow
            If CBool(TheMailHelper.UserIsInSite(User.ProviderUserKey, SiteID)) Then
                Response.Redirect(Request.Url.AbsolutePath & "?user=" & User.ProviderUserKey.ToString, False)
            Else
                Result.Text = String.Format(Resources.WebAdmin.EmailNotInSite, TheMailHelper.GetSiteName(SiteID))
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
