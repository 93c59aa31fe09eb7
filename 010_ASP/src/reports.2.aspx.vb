Partial Public Class admin_mailboxes
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents MyPanel As System.Web.UI.WebControls.Panel
    Protected WithEvents Callback1 As ComponentArt.Web.UI.CallBack

    Protected ReadOnly Property Profile() As ProfileCommon
        Get
            Return DirectCast(Context.Profile, ProfileCommon)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return DirectCast(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    ''' <summary>
    ''' Runs the page setup only on the first request; postbacks and callbacks rely on control state
    ''' and on Callback1_Callback instead.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Page.IsPostBack Then

            ' The trailing "return false" keeps the image button from posting the page back after
            ' the help window opens.
            HelpButton.Attributes.Add("onClick", "showHelp('help/mailboxes.aspx'); return false;")

            Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.SpamCenterMailboxes


            PageTitle.Text = Resources.PageTitles.SpamCenterMailboxes

            ShowNewSite()
        End If
    End Sub

    ''' <summary>
    ''' Shared by the first load and every callback, so both paths refresh Mailboxes1 with the same
    ''' Update-then-DataBind order.
    ''' </summary>
    Private Sub ShowNewSite()
        Mailboxes1.Update()
        Mailboxes1.DataBind()
    End Sub

    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.CallBackEventArgs) Handles Callback1.Callback
        ' New Guid throws if e.Parameter is null or not a valid Guid string, so the client must
        ' send one.
        SiteToShow = New Guid(e.Parameter)
        ShowNewSite()
        ' Only MyPanel is written to the callback output, so the client updates that panel without
        ' a full postback.
        MyPanel.RenderControl(e.Output)
    End Sub

#Region " Web Form Designer Generated Code "

    Protected WithEvents Admin1 As ASP.controls_admin_ascx
    Protected WithEvents PageTitle As System.Web.UI.WebControls.Literal
    Protected WithEvents Ctl_sites1 As ASP.controls_ctl_sites_ascx
    Protected WithEvents HelpButton As System.Web.UI.WebControls.ImageButton
    Protected WithEvents Mailboxes1 As ASP.controls_mailboxes_ascx

#End Region

End Class
