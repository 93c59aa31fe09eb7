' On the first request, hides the account-creation and password-recovery links when the
' spamcenter.config setting ShowADAuth is "always" in any letter case. It then replaces every menu
' item's text with a localized string.
Imports Welrarel.ActiveDirectory

Partial Public Class controls_unauthenticated
    Inherits BaseControl

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Page.IsPostBack Then
            Exit Sub
        End If
        ' The config file is read from the config folder under the application's physical root.
        Dim c As New ConfigEditor(IO.Path.Combine(Request.MapPath(Request.ApplicationPath), "config", "spamcenter.config"))
        If c.Item("ShowADAuth").Value.ToLower = "always" Then
            Dim i As New ComponentArt.Web.UI.NavBarItem
            i = NavBar1.FindItemById("CreateAccount")
            i.Visible = False

            Dim j As New ComponentArt.Web.UI.NavBarItem
            j = NavBar1.FindItemById("Retrieve")
            j.Visible = False
        End If

        ' Items are looked up by the IDs given when the bar was built, and the hidden items still
        ' get their text set.
        Dim menu As New ComponentArt.Web.UI.NavBarItem
        menu = NavBar1.FindItemById("Home")
        menu.Text = Resources.Menus.Welcome
        menu = NavBar1.FindItemById("Login")
        menu.Text = Resources.Menus.Login
        menu = NavBar1.FindItemById("CreateAccount")
        menu.Text = Resources.Menus.CreateAccount
        menu = NavBar1.FindItemById("Retrieve")
        menu.Text = Resources.Menus.RetrievePassword
        menu = NavBar1.FindItemById("SpamCenter")
        menu.Text = Resources.Menus.SpamCenter
        menu = NavBar1.FindItemById("MySpamCenterToday")
        menu.Text = Resources.Menus.MySpamCenterToday

    End Sub

End Class
