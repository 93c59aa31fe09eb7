' Admin page code that sets the page title and help link on first load and refreshes Exclude1. On
' a client callback it switches the shown site to the GUID that was sent and returns only
' MyPanel's rendered HTML.
Imports System.Data.SqlClient


Public Class admin_exclude
    Inherits BasePage

    Protected WithEvents Admin1 As ASP.controls_admin_ascx
    Protected WithEvents PageTitle As System.Web.UI.WebControls.Literal
    Protected WithEvents Ctl_sites1 As ASP.controls_ctl_sites_ascx
    Protected WithEvents HelpButton As System.Web.UI.WebControls.ImageButton
    Protected WithEvents Exclude1 As ASP.controls_exclude_ascx
    Protected WithEvents MyPanel As System.Web.UI.WebControls.Panel
    Protected WithEvents Callback1 As ComponentArt.Web.UI.CallBack

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' Returning false stops the image button from posting back, so a click only opens
            ' help.
            HelpButton.Attributes.Add("onClick", "showHelp('help/exclude.aspx'); return false;")
            LoadResources()
            ShowNewSite()
        End If
    End Sub
    Private Sub LoadResources()

        PageTitle.Text = Resources.WebAdmin.Exclude_Title
        Page.Title = Resources.PageTitles.TitlePrefix & Resources.WebAdmin.Exclude_Title


    End Sub

    Private Sub ShowNewSite()
        Exclude1.Update()
    End Sub


    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.CallBackEventArgs) Handles Callback1.Callback
        ' New Guid throws on a parameter that is not GUID text, so nothing is rendered then.
        SiteToShow = New Guid(e.Parameter)
        ShowNewSite()
        ' Only the panel's markup goes to the callback output.
        MyPanel.RenderControl(e.Output)

    End Sub
End Class
