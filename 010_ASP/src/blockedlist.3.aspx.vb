' On the first load it sets the title and help link and fills blockedlist1 for SiteToShow. Each
' Callback1 request switches to the posted site and sends back only MyPanel's HTML.
Imports Welrarel.SpamCenter.Common
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports ComponentArt.Web.UI

Partial Class admin_blockedlist
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' Returning false keeps the ImageButton from posting back.
            Me.HelpButton.Attributes.add("onClick", "showHelp('help/blockedlist.aspx'); return false;")
            Me.Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.SiteBlockLists
            Me.PageTitle.text = Resources.PageTitles.SiteBlockLists

            ShowNewUser(Me.SiteToShow)
        End If

    End Sub

    Private Sub ShowNewUser(ByVal SiteID As Guid)
        Me.blockedlist1.Update(SiteID)
    End Sub

    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.CallBackEventArgs) Handles Callback1.Callback
        ' store the parameter in a local variable
        Dim MySiteID As Guid
        ' e.Parameter must be a Guid string, or the Guid constructor throws.
        MySiteID = New System.Guid(e.Parameter)

        ' update the site
        Me.SiteToShow = MySiteID
        ShowNewUser(MySiteID)
        ' Only MyPanel is rendered, into the callback writer.
        Me.MyPanel.RenderControl(e.Output)
    End Sub

End Class
