Imports ComponentArt.Web.UI

Public Class admin_safelist
    Inherits BasePage

    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents Admin1 As ASP.controls_admin_ascx
    Protected WithEvents PageTitle As System.Web.UI.WebControls.Literal
    Protected WithEvents Ctl_sites1 As ASP.controls_ctl_sites_ascx
    Protected WithEvents HelpButton As System.Web.UI.WebControls.ImageButton
    Protected WithEvents Safelist1 As ASP.controls_safelist_ascx
    Protected WithEvents MyPanel As System.Web.UI.WebControls.Panel
    Protected WithEvents Callback1 As ComponentArt.Web.UI.CallBack

    Protected ReadOnly Property Profile() As ProfileCommon
        Get
            Return CType(Context.Profile, ProfileCommon)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Setup runs only on the first request, so postbacks neither re-add the help script nor
        ' reset the safelist to SiteToShow.
        If Not IsPostBack Then
            ' Returning false from the client handler stops the image button from posting back
            ' after the help window is opened.
            HelpButton.Attributes.Add("onClick", "showHelp('help/safelist.aspx'); return false;")
            Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.SiteSafeLists
            PageTitle.Text = Resources.PageTitles.SiteSafeLists

            ShowNewUser(SiteToShow)
        End If

    End Sub

    ''' <summary>
    ''' Loads the safelist control for the given site; both the first page load and each callback go
    ''' through here.
    ''' </summary>
    Private Sub ShowNewUser(ByVal SiteID As Guid)

        'set up the safelist control to show at startup
        Safelist1.Update(SiteID)

    End Sub

    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.CallBackEventArgs) Handles Callback1.Callback
        ' The callback parameter must be a GUID string; anything else makes the Guid constructor
        ' throw before any state changes.
        Dim newguid As New Guid(e.Parameter)

        ' Stores the chosen site in the same SiteToShow member that Page_Load reads on first load.
        SiteToShow = newguid

        ShowNewUser(newguid)
        ' Only MyPanel's markup is written to the callback output, so the client gets that
        ' fragment rather than a whole page.
        MyPanel.RenderControl(e.Output)

    End Sub

End Class
