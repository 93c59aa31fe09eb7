' Prepares the admin navigation bar the first time the control loads. It hides the system-settings
' entry from users outside the SettingsAdmins role, then sets the caption of each bar item from
' the Menus resource strings, so captions come from resources rather than the markup. Every item
' is found by its string id in NavBar1, so those ids must match the items declared for the bar.
' Postbacks run none of this code.
Imports System
Imports System.Exception
Imports ComponentArt.Web.UI
Imports ComponentArt.Charting
Imports ComponentArt.Web.Visualization.Charting
Imports System.Web.Mail
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI.HTMLControls.HTMLControl
Imports Welrarel
Imports Welrarel.SpamCenter.Common.Utilities.Email

Partial Class controls_admin
    Inherits BaseControl

    ''' <summary>
    ''' All work sits inside the first-request branch, and items are looked up one by one in a fixed
    ''' order, with each caption assigned right after its lookup.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Captions and visibility are set only on the initial request of the page. Postbacks skip
        ' the whole block, so a change made here shows only after a fresh, non-postback request.
        If Not IsPostBack Then
            ' Role membership is checked for the user of the current request. A user without
            ' SettingsAdmins has the SettingsWeb item hidden, while members keep the item's
            ' declared visibility.
            If Not My.User.IsInRole("SettingsAdmins") Then
                Dim myItem As New ComponentArt.Web.UI.NavBarItem
                myItem = NavBar1.FindItemById("SettingsWeb")
                myItem.Visible = False
            End If


            ' One variable is reused for every lookup. Each FindItemById result replaces the
            ' previous item, so every Text assignment applies to the item found just before it.
            Dim thisItem As New ComponentArt.Web.UI.NavBarItem
            '--------------------------------------------
            ' Set the Top-level HTML Item translated text
            '--------------------------------------------
            thisItem = NavBar1.FindItemById("Home")
            thisItem.Text = Resources.Menus.AdminHome

            '-------------------------------------------
            ' Set the Sub-level HTML Item translated text
            '-------------------------------------------
            thisItem = NavBar1.FindItemById("MyAdminToday")
            thisItem.Text = Resources.Menus.MyAdminToday

            thisItem = NavBar1.FindItemById("ViewAllBlockedMail")
            thisItem.Text = Resources.Menus.ViewAllBlockedMail

            thisItem = NavBar1.FindItemById("ViewBlockedMail")
            thisItem.Text = Resources.Menus.ViewBlockedMail

            thisItem = NavBar1.FindItemById("ViewMailboxes")
            thisItem.Text = Resources.Menus.ViewMailboxes

            '--------------------------------------------
            ' Set the Top-level HTML Item translated text
            '--------------------------------------------
            thisItem = NavBar1.FindItemById("SystemLists")
            ' Each group follows the same pattern: first the top-level item's caption, then the
            ' captions of the items listed under it.
            thisItem.Text = Resources.Menus.SystemLists

            '-------------------------------------------
            ' Set the Sub-level HTML Item translated text
            '-------------------------------------------
            thisItem = NavBar1.FindItemById("SiteSafeLists")
            thisItem.Text = Resources.Menus.SiteSafeLists

            thisItem = NavBar1.FindItemById("SiteBlockLists")
            ' The item id SiteBlockLists takes its caption from the SiteBlockedLists resource, so
            ' the id and the resource name differ here.
            thisItem.Text = Resources.Menus.SiteBlockedLists

            '---------------------------------------------
            ' Set the Sub-level Command Item translated text
            '---------------------------------------------
            thisItem = NavBar1.FindItemById("Security")
            thisItem.Text = Resources.Menus.Security

            '--------------------------------------------
            ' Set the Top-level HTML Item translated text
            '--------------------------------------------
            thisItem = NavBar1.FindItemById("ManagedMailboxes")
            thisItem.Text = Resources.Menus.ManagedMailboxes

            '-------------------------------------------
            ' Set the Sub-level HTML Item translated text
            '-------------------------------------------
            thisItem = NavBar1.FindItemById("ManageReviewers")
            thisItem.Text = Resources.Menus.ManageReviewers

            thisItem = NavBar1.FindItemById("ManageAdministrators")
            ' The resource property name must match the Menus resource key exactly as written
            ' here, or the project will not compile.
            thisItem.Text = Resources.Menus.ManageAdminsitrators

            '--------------------------------------------
            ' Set the Top-level HTML Item translated text
            '--------------------------------------------
            thisItem = NavBar1.FindItemById("Options")
            thisItem.Text = Resources.Menus.Options

            '-------------------------------------------
            ' Set the Sub-level HTML Item translated text
            '-------------------------------------------
            thisItem = NavBar1.FindItemById("SiteOptions")
            thisItem.Text = Resources.Menus.SiteOptions

            '---------------------------------------------
            ' Set the Sub-level Command Item translated text
            '---------------------------------------------
            thisItem = NavBar1.FindItemById("ExcludeMailboxes")
            thisItem.Text = Resources.Menus.ExcludeMailboxes

            '--------------------------------------------
            ' Set the Top-level HTML Item translated text
            '--------------------------------------------
            thisItem = NavBar1.FindItemById("Reports")
            thisItem.Text = Resources.Menus.Reports

            '---------------------------------------------
            ' Set the Sub-level Command Item translated text
            '---------------------------------------------
            thisItem = NavBar1.FindItemById("ViewReports")
            thisItem.Text = Resources.Menus.ViewReports

            '--------------------------------------------
            ' Set the Top-level HTML Item translated text
            '--------------------------------------------
            thisItem = NavBar1.FindItemById("Navigate")
            thisItem.Text = Resources.Menus.Navigate

            '---------------------------------------------
            ' Set the Sub-level Command Item translated text
            '---------------------------------------------
            thisItem = NavBar1.FindItemById("UserWeb")
            ' The UserWeb item takes its caption from NavUserWeb, not from a resource of the same
            ' name.
            thisItem.Text = Resources.Menus.NavUserWeb

            ' SettingsWeb gets its caption whether or not the role check hid it. Setting Text
            ' leaves the Visible value from the earlier step unchanged.
            thisItem = NavBar1.FindItemById("SettingsWeb")
            thisItem.Text = Resources.Menus.NavSystemSettings


        End If
    End Sub
End Class
