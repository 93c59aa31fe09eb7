Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI.HtmlControls.HtmlControl
Imports ComponentArt.Web
Imports Welrarel.MailSeverWebManager

Partial Class controls_superadmin
    Inherits BaseControl
    ''' <summary>
    ''' On the first load of the page, this control replaces the text of fixed navigation bar items
    ''' with localized strings from the Menus resource class. Two typed accessors cast the request's
    ''' profile and application instance to the site's generated classes.
    ''' </summary>
    Protected ReadOnly Property Profile() As ProfileCommon
        Get
            Return CType(Context.Profile, ProfileCommon)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            ' The cast assumes the running application object is the site's global_asax class, and
            ' otherwise throws InvalidCastException.
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Labels are set only on the initial request; postbacks skip this block and leave the
        ' items as they are.
        If Not IsPostBack Then
            Dim item As New ComponentArt.Web.UI.NavBarItem
            ' Each ID must exist in the NavBar markup, because the found item is used without a
            ' null check before its Text is set.
            item = NavBar1.FindItemById("Home")
            item.Text = Resources.Menus.SettingsHome

            item = NavBar1.FindItemById("SpamCenterSettings")
            item.Text = Resources.Menus.SpamCenterSettings

            item = NavBar1.FindItemById("Sites")
            item.Text = Resources.Menus.Sites

            item = NavBar1.FindItemById("ManageSites")
            item.Text = Resources.Menus.ManageSites

            item = NavBar1.FindItemById("Security")
            item.Text = Resources.Menus.Security

            ' The item ID and the resource key differ here, so renaming one does not rename the
            ' other.
            item = NavBar1.FindItemById("ManageSettingsAdministrators")
            item.Text = Resources.Menus.ManageSettingsAdmins

            item = NavBar1.FindItemById("Agents")
            item.Text = Resources.Menus.Agents

            item = NavBar1.FindItemById("AgentStatus")
            item.Text = Resources.Menus.AgentStatus

            item = NavBar1.FindItemById("SystemSettings")
            item.Text = Resources.Menus.SystemSettings

            item = NavBar1.FindItemById("ManageSystemSettings")
            item.Text = Resources.Menus.ManageSystemSettings

            item = NavBar1.FindItemById("SpamCenterLicenses")
            item.Text = Resources.Menus.SpamCenterLicenses

            item = NavBar1.FindItemById("Navigate")
            item.Text = Resources.Menus.Navigate

            ' The Navigate entries use resource keys with a Nav prefix rather than their item IDs.
            item = NavBar1.FindItemById("UserWeb")
            item.Text = Resources.Menus.NavUserWeb

            item = NavBar1.FindItemById("AdminWeb")
            item.Text = Resources.Menus.NavAdminWeb
        End If

    End Sub

End Class
