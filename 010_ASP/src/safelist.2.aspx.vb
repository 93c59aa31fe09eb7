Imports Welrarel.SpamCenter.Common

Partial Class user_safelist
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' The script returns false, so clicking the image button opens help without posting
            ' the page back.
            HelpButton.Attributes.Add("onClick", "showHelp('help/safelist.aspx'); return false;")
            ShowNewUser(UserToShow)
            PageTitle.Text = Resources.PageTitles.MySafeLists
            Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.MySafeLists
        End If
    End Sub

    Private Sub ShowNewUser(ByVal UserId As Guid)
        Safelist1.Update(UserId)
    End Sub

    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.CallBackEventArgs) Handles Callback1.Callback
        ' New Guid throws if the parameter is not a well-formed GUID string, which leaves
        ' UserToShow unchanged.
        Dim myGuid As Guid = New Guid(e.Parameter)
        UserToShow = myGuid

        ShowNewUser(myGuid)

        ' Only the panel's HTML is written to the callback output. Update runs first so that
        ' output reflects the chosen user.
        MyPanel.RenderControl(e.Output)
    End Sub
End Class
