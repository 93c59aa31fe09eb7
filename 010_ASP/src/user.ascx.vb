Imports SpamCenter.Core

Partial Class controls_user
    Inherits BaseControl

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs only on the first request, so on postbacks none of the visibility or caption
        ' changes below are applied again by this method.
        If (Not (IsPostBack)) Then
            Dim oSM As New SiteOptions(My.User.Name)
            Dim menuItem As New ComponentArt.Web.UI.NavBarItem
            ' ChangePass is built hidden, so it appears only when UseAdAuthentication is off.
            If Not oSM.UseAdAuthentication Then
                menuItem = Me.NavBar1.FindItemById("ChangePass")
                menuItem.Visible = True
            End If
            'in case this web should later turn into a 'site settings web', and super users are allowed...
            If (Not My.User.IsInRole("SettingsAdmins")) Then
                Dim settingsweb As New ComponentArt.Web.UI.NavBarItem
                settingsweb = Me.NavBar1.FindItemById("SettingsWeb")
                settingsweb.Visible = False
            End If
            'Admins should be able to see the Navigation items...
            If Not (My.User.IsInRole("Admins") Or My.User.IsInRole("SettingsAdmins")) Then
                ' Navigate and its links stay visible for members of Admins or SettingsAdmins.
                ' SettingsWeb is hidden separately above for anyone outside SettingsAdmins, so an
                ' Admins-only user sees just AdminWeb under Navigate.
                menuItem = Me.NavBar1.FindItemById("Navigate")
                menuItem.Visible = False
            End If

            ' Each lookup swaps the built-in English caption for the Resources.Menus text of the
            ' current UI culture. Every ID used here must exist in NavBar1, or the Text assignment
            ' has no item to work on.
            menuItem = Me.NavBar1.FindItemById("Home")
            menuItem.Text = Resources.Menus.Welcome
            menuItem = Me.NavBar1.FindItemById("MySpamCenterToday")
            menuItem.Text = Resources.Menus.MySpamCenterToday
            menuItem = Me.NavBar1.FindItemById("ViewBlockedMail")
            menuItem.Text = Resources.Menus.ViewBlockedMail
            menuItem = Me.NavBar1.FindItemById("Lists")
            menuItem.Text = Resources.Menus.Lists
            menuItem = Me.NavBar1.FindItemById("MySafeLists")
            menuItem.Text = Resources.Menus.MySafeLists
            menuItem = Me.NavBar1.FindItemById("MyBlockLists")
            menuItem.Text = Resources.Menus.MyBlockedLists

            menuItem = Me.NavBar1.FindItemById("Options")
            menuItem.Text = Resources.Menus.Options
            menuItem = Me.NavBar1.FindItemById("ChangePass")
            menuItem.Text = Resources.Menus.ChangePass
            menuItem = Me.NavBar1.FindItemById("SetOptions")
            menuItem.Text = Resources.Menus.SetOptions
            menuItem = Me.NavBar1.FindItemById("ManageOtherMailbox")
            menuItem.Text = Resources.Menus.ManageOtherMailbox

            menuItem = Me.NavBar1.FindItemById("Navigate")
            menuItem.Text = Resources.Menus.Navigate
            menuItem = Me.NavBar1.FindItemById("AdminWeb")
            menuItem.Text = Resources.Menus.NavAdminWeb
            menuItem = Me.NavBar1.FindItemById("SettingsWeb")
            menuItem.Text = Resources.Menus.NavSystemSettings
        End If
    End Sub

End Class
