' Serves a page showing the role manager set to the admins role, with its title, welcome and
' description text filled from resources on the first load. A ComponentArt callback passes a site
' id as its parameter. The handler then reloads the role manager for that site and renders the
' panel into the callback response, so the site can change without a full postback.
Partial Public Class admin_admins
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

    Protected ReadOnly Property Profile() As ProfileCommon
        Get
            Return CType(Me.Context.Profile, ProfileCommon)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' The trailing return false stops the image button from posting the page back after
            ' the client-side help opens.
            HelpButton.Attributes.Add("onClick", "showHelp('help/admins.aspx'); return false;")
            PageTitle.Text = Resources.WebAdmin.Admins_Title
            Page.Title = Resources.PageTitles.TitlePrefix & Resources.WebAdmin.Admins_Title
            Welcome.Text = Resources.WebAdmin.Admin_Welcome
            Description.Text = Resources.WebAdmin.Admin_Description
            ' The role manager is filled here only on a first ordinary request; during a callback
            ' the handler below fills it after setting the site.
            If Not Callback1.IsCallback Then
                Rolemanager1.RoleToShow = controls_rolemanager.RoleType.Admins
                Rolemanager1.Update()
            End If
        End If
    End Sub


    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.CallBackEventArgs) Handles Callback1.Callback
        Rolemanager1.RoleToShow = controls_rolemanager.RoleType.Admins
        ' The callback parameter must be a GUID string, or the Guid constructor throws.
        SiteToShow = New Guid(e.Parameter)
        Rolemanager1.Update()
        ' Only the panel's markup is written to the callback output, not the whole page.
        MyPanel.RenderControl(e.Output)
    End Sub


End Class
