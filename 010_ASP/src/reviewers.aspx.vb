' Admin page code for the reviewers role. On first load it fills the title, help link and texts.
' It then shows reviewers in Rolemanager1 unless the request is a callback. A client callback sets
' SiteToShow from the GUID sent, refreshes the role manager and returns only MyPanel's HTML.
Imports System.Data.SqlClient


Public Class admin_reviewers
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents Admin1 As ASP.controls_admin_ascx
    Protected WithEvents PageTitle As System.Web.UI.WebControls.Literal
    Protected WithEvents Ctl_sites1 As ASP.controls_ctl_sites_ascx
    Protected WithEvents HelpButton As System.Web.UI.WebControls.ImageButton
    Protected WithEvents Welcome As System.Web.UI.WebControls.Label
    Protected WithEvents Description As System.Web.UI.WebControls.Label
    Protected WithEvents Rolemanager1 As ASP.controls_rolemanager_ascx
    Protected WithEvents MyPanel As System.Web.UI.WebControls.Panel
    Protected WithEvents Callback1 As ComponentArt.Web.UI.CallBack

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' Returning false keeps the help button from posting back.
            HelpButton.Attributes.Add("onClick", "showHelp('help/reviewers.aspx'); return false;")
            PageTitle.Text = Resources.WebAdmin.Reviewers_Title
            Page.Title = Resources.PageTitles.TitlePrefix & Resources.WebAdmin.Reviewers_Title

            Welcome.Text = Resources.WebAdmin.Reviewer_Welcome
            Description.Text = Resources.WebAdmin.Reviewer_Description

            ' On a callback the refresh is left to Callback1_Callback, which sets the site first.
            If Callback1.IsCallback = False Then
                Rolemanager1.RoleToShow = controls_rolemanager.RoleType.Reviewers
                Rolemanager1.Update()
            End If
        End If
    End Sub

    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.CallBackEventArgs) Handles Callback1.Callback
        ' This is set again because the Page_Load branch that sets it is skipped on callbacks.
        Rolemanager1.RoleToShow = controls_rolemanager.RoleType.Reviewers
        ' Non-GUID parameter text makes New Guid throw before any update or render.
        SiteToShow = New Guid(e.Parameter)

        Rolemanager1.Update()
        MyPanel.RenderControl(e.Output)

    End Sub

End Class
