Public Partial Class user_MyOptions
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

#Region " Web Form Designer Generated Code "

    ''' <summary>
    ''' These fields are assigned by the control builders in user_myoptions_aspx. WithEvents lets
    ''' Handles Callback1.Callback bind to the callback control.
    ''' </summary>
    Protected WithEvents PageTitle As System.Web.UI.WebControls.Literal
    Protected WithEvents Ctl_userlist1 As ASP.controls_ctl_userlist_ascx
    Protected WithEvents HelpButton As System.Web.UI.WebControls.ImageButton
    Protected WithEvents Options1 As ASP.controls_options_ascx

    Protected WithEvents MyPanel As System.Web.UI.WebControls.Panel
    Protected WithEvents Callback1 As ComponentArt.Web.UI.CallBack
    Protected WithEvents User1 As ASP.controls_user_ascx

#End Region


    ''' <summary>
    ''' Refreshes Options1 for the current UserToShow. Both the first load and each accepted
    ''' callback call it.
    ''' </summary>
    Private Sub ShowNewUser()

        Options1.Update()


    End Sub

    ''' <summary>
    ''' e.Parameter must be a GUID string, or the Guid constructor throws. The user is switched only
    ''' when MailHelper confirms membership in SiteToShow. MyPanel is rendered into the output
    ''' either way, so a rejected ID returns the panel unchanged.
    ''' </summary>
    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.CallBackEventArgs) Handles Callback1.Callback

        Dim NewGUID As New Guid(e.Parameter)
        Dim MyMailHelper As New MailHelper
        If MyMailHelper.UserIsInSite(NewGUID, SiteToShow) Then
            UserToShow = NewGUID
            ShowNewUser()
        End If
        MyPanel.RenderControl(e.Output)

    End Sub

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not IsPostBack Then
            Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.MyOptions
            PageTitle.Text = Resources.PageTitles.MyOptions


            ' During a callback request this skips ShowNewUser, leaving the refresh decision to
            ' Callback1_Callback.
            If Not Callback1.IsCallback Then
                ShowNewUser()


            End If
            HelpButton.Attributes.Add("onClick", "showHelp('help/MyOptions.aspx'); return false;")

        End If
    End Sub
End Class
