' Sets up the super-admin page on its first request: the visible heading and browser title come
' from resource strings, and the help button is given a client-side click handler.
Imports System.Web.UI.WebControls
Imports System.Web.UI

Public Class admin_superadmins
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents Superadmin1 As ASP.controls_superadmin_ascx
    Protected WithEvents PageTitle As Literal
    Protected WithEvents HelpButton As ImageButton
    Protected WithEvents Ctl_SuperAdmins1 As ASP.controls_ctl_superadmins_ascx
    Protected WithEvents MyPanel As Panel

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then
            PageTitle.Text = Resources.WebAdmin.SuperAdmins_Title
            Page.Title = Resources.PageTitles.TitlePrefix & Resources.WebAdmin.SuperAdmins_Title
            ' The handler calls the client-side showHelp with the help page path, then returns
            ' false so the image button does not post back.
            HelpButton.Attributes.Add("onClick", "showHelp('help/superadmins.aspx'); return false;")
        End If

    End Sub


End Class
