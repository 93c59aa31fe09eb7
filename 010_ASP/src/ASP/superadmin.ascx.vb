' Builds the side navigation bar of ~/controls/superadmin.ascx as one NavBar with three registered
' item looks and six top-level groups, each holding one or two links. __BuildControlTree asks
' __BuildControlNavBar1 for the bar. That method sets the bar's own properties, registers the
' looks, and then fills its items. Each group builder creates its item, stores it in the
' base-class field of the same name, sets the group's sub-item look and icon, and hands its Items
' collection to a small helper that adds the links. Menu order on screen follows the order of the
' Add calls. FrameworkInitialize runs the base initialization, points at the shared string
' resource, and then builds the tree.
Imports ComponentArt.Web.UI

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class controls_superadmin_ascx
    Inherits controls_superadmin

    ''' <summary>
    ''' These are Shared, so ReadStringResource runs only for the first instance constructed, and
    ''' later instances reuse the stored value.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/controls/superadmin.ascx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Page events are not wired by method name here; any handlers must be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' TopItemLook is the bar's DefaultItemLookId, so it styles each top-level group: labels are
    ''' indented 15 px, and the left icon slot is 30 px wide by 24 px high.
    ''' </summary>
    Private Function __BuildControlTopItemLook() As ItemLook
        Dim look As New ItemLook()
        look.CssClass = "TopItem"
        look.HoverCssClass = "TopItemHover"
        look.LabelPaddingLeft = New System.Web.UI.WebControls.Unit(15.0, System.Web.UI.WebControls.UnitType.Pixel)
        look.LeftIconHeight = New System.Web.UI.WebControls.Unit(24.0, System.Web.UI.WebControls.UnitType.Pixel)
        look.LeftIconUrl = "top_folder.gif"
        look.LeftIconWidth = New System.Web.UI.WebControls.Unit(30.0, System.Web.UI.WebControls.UnitType.Pixel)
        look.LookId = "TopItemLook"
        Return look
    End Function

    ''' <summary>
    ''' Each group names this look as its DefaultSubItemLookId, so it styles the links inside the
    ''' groups. Its 10 px indent is smaller than the top level's 15 px, and it sets no icon.
    ''' </summary>
    Private Function __BuildControlLevel2ItemLook() As ItemLook
        Dim look As New ItemLook()
        look.CssClass = "Level2Item"
        look.HoverCssClass = "Level2ItemHover"
        look.LabelPaddingLeft = New System.Web.UI.WebControls.Unit(10.0, System.Web.UI.WebControls.UnitType.Pixel)
        look.LookId = "Level2ItemLook"
        Return look
    End Function

    ''' <summary>
    ''' This look only supplies the Empty CSS class, and items can refer to it by its id, EmptyLook.
    ''' </summary>
    Private Function __BuildControlEmptyLook() As ItemLook
        Dim look As New ItemLook()
        look.CssClass = "Empty"
        look.LookId = "EmptyLook"
        Return look
    End Function

    ''' <summary>
    ''' The three LookId strings registered here are the ones named by DefaultItemLookId on the bar
    ''' and DefaultSubItemLookId on the groups.
    ''' </summary>
    Private Sub __BuildControlItemLooks(ByVal looks As ItemLookCollection)
        Dim topLook As ItemLook = __BuildControlTopItemLook()
        looks.Add(topLook)
        Dim level2Look As ItemLook = __BuildControlLevel2ItemLook()
        looks.Add(level2Look)
        Dim emptyLook As ItemLook = __BuildControlEmptyLook()
        looks.Add(emptyLook)
    End Sub

    Private Function __BuildControlSpamCenterSettings() As NavBarItem
        Dim item As New NavBarItem()
        SpamCenterSettings = item
        ' The page skin is applied before the explicit properties, so NavigateUrl, Text and
        ' TextWrap below take precedence over any skin values.
        item.ApplyStyleSheetSkin(Me.Page)
        item.NavigateUrl = "default.aspx"
        item.Text = "SpamCenter Settings"
        item.ID = "SpamCenterSettings"
        item.TextWrap = True
        Return item
    End Function

    ''' <summary>
    ''' Each *Items helper fills the Items collection of one group; the Home group holds this single
    ''' link.
    ''' </summary>
    Private Sub __BuildControlHomeItems(ByVal items As NavBarItemCollection)
        Dim item As NavBarItem = __BuildControlSpamCenterSettings()
        items.Add(item)
    End Sub

    Private Function __BuildControlHome() As NavBarItem
        Dim item As New NavBarItem()
        ' Assigning the field lets the base class reach this item by name after the tree is built.
        Home = item
        item.ApplyStyleSheetSkin(Me.Page)
        item.ID = "Home"
        ' Children without a look of their own take Level2ItemLook. Setting Expanded makes the
        ' group render open.
        item.DefaultSubItemLookId = "Level2ItemLook"
        item.Expanded = True
        ' Each group sets its own icon file on its own Look, which is how the six groups get
        ' different icons.
        item.Look.LeftIconUrl = "home_n.gif"
        ' The child group gets the Level2Group CSS class, which is shared by every group in the
        ' bar.
        item.SubGroupCssClass = "Level2Group"
        item.Text = "Settings Home"
        item.TextWrap = True
        ' The group's own properties are set first, and its links are then added to this item's
        ' Items rather than to the bar's.
        __BuildControlHomeItems(item.Items)
        Return item
    End Function

    Private Function __BuildControlManageSites() As NavBarItem
        Dim item As New NavBarItem()
        ManageSites = item
        item.ApplyStyleSheetSkin(Me.Page)
        item.NavigateUrl = "managesites.aspx"
        item.Text = "Manage Sites"
        item.ID = "ManageSites"
        item.TextWrap = True
        Return item
    End Function

    Private Sub __BuildControlSitesItems(ByVal items As NavBarItemCollection)
        Dim item As NavBarItem = __BuildControlManageSites()
        items.Add(item)
    End Sub

    Private Function __BuildControlSites() As NavBarItem
        Dim item As New NavBarItem()
        Sites = item
        item.ApplyStyleSheetSkin(Me.Page)
        item.DefaultSubItemLookId = "Level2ItemLook"
        item.Expanded = True
        item.Look.LeftIconUrl = "certificate_n.gif"
        item.SubGroupCssClass = "Level2Group"
        item.Text = "Sites"
        item.ID = "Sites"
        item.TextWrap = True
        ' The Sites group, like Security and Agents, holds exactly one link.
        __BuildControlSitesItems(item.Items)
        Return item
    End Function

    Private Function __BuildControlManageSettingsAdministrators() As NavBarItem
        Dim item As New NavBarItem()
        ManageSettingsAdministrators = item
        item.ApplyStyleSheetSkin(Me.Page)
        item.NavigateUrl = "superadmins.aspx"
        item.Text = "Manage Settings Administrators"
        item.TextWrap = True
        item.ID = "ManageSettingsAdministrators"
        Return item
    End Function

    Private Sub __BuildControlSecurityItems(ByVal items As NavBarItemCollection)
        Dim item As NavBarItem = __BuildControlManageSettingsAdministrators()
        items.Add(item)
    End Sub

    Private Function __BuildControlSecurity() As NavBarItem
        Dim item As New NavBarItem()
        Security = item
        item.ApplyStyleSheetSkin(Me.Page)
        item.DefaultSubItemLookId = "Level2ItemLook"
        item.Expanded = True
        item.Look.LeftIconUrl = "key_n.gif"
        item.SubGroupCssClass = "Level2Group"
        item.Text = "Security"
        item.ID = "Security"
        item.TextWrap = True
        __BuildControlSecurityItems(item.Items)
        Return item
    End Function

    Private Function __BuildControlAgentStatus() As NavBarItem
        Dim item As New NavBarItem()
        AgentStatus = item
        item.ApplyStyleSheetSkin(Me.Page)
        item.NavigateUrl = "agents.aspx"
        item.Text = "Agent Status"
        item.ID = "AgentStatus"
        item.TextWrap = True
        Return item
    End Function

    Private Sub __BuildControlAgentsItems(ByVal items As NavBarItemCollection)
        Dim item As NavBarItem = __BuildControlAgentStatus()
        items.Add(item)
    End Sub

    Private Function __BuildControlAgents() As NavBarItem
        Dim item As New NavBarItem()
        Agents = item
        item.ApplyStyleSheetSkin(Me.Page)
        item.DefaultSubItemLookId = "Level2ItemLook"
        item.Expanded = True
        item.Look.LeftIconUrl = "cog_n.gif"
        item.SubGroupCssClass = "Level2Group"
        item.Text = "Agents"
        item.ID = "Agents"
        item.TextWrap = True
        __BuildControlAgentsItems(item.Items)
        Return item
    End Function

    Private Function __BuildControlManageSystemSettings() As NavBarItem
        Dim item As New NavBarItem()
        ManageSystemSettings = item
        item.ApplyStyleSheetSkin(Me.Page)
        item.NavigateUrl = "options.aspx"
        item.Text = "Manage System Settings"
        item.ID = "ManageSystemSettings"
        item.TextWrap = True
        Return item
    End Function

    Private Function __BuildControlSpamCenterLicenses() As NavBarItem
        Dim item As New NavBarItem()
        SpamCenterLicenses = item
        item.ApplyStyleSheetSkin(Me.Page)
        item.NavigateUrl = "license.aspx"
        item.Text = "SpamCenter Licenses"
        item.ID = "SpamCenterLicenses"
        item.TextWrap = True
        Return item
    End Function

    ''' <summary>
    ''' The system settings link is added before the licenses link, so it appears above it.
    ''' </summary>
    Private Sub __BuildControlSystemSettingsItems(ByVal items As NavBarItemCollection)
        Dim settingsItem As NavBarItem = __BuildControlManageSystemSettings()
        items.Add(settingsItem)
        Dim licensesItem As NavBarItem = __BuildControlSpamCenterLicenses()
        items.Add(licensesItem)
    End Sub

    Private Function __BuildControlSystemSettings() As NavBarItem
        Dim item As New NavBarItem()
        SystemSettings = item
        item.ApplyStyleSheetSkin(Me.Page)
        item.DefaultSubItemLookId = "Level2ItemLook"
        item.Expanded = True
        item.Look.LeftIconUrl = "options_n.gif"
        item.SubGroupCssClass = "Level2Group"
        item.Text = "System Settings"
        item.ID = "SystemSettings"
        item.TextWrap = True
        __BuildControlSystemSettingsItems(item.Items)
        Return item
    End Function

    Private Function __BuildControlUserWeb() As NavBarItem
        Dim item As New NavBarItem()
        UserWeb = item
        item.ApplyStyleSheetSkin(Me.Page)
        item.ID = "UserWeb"
        ' These paths step up one folder from the current page, to the user and admin areas beside
        ' it.
        item.NavigateUrl = "../user/default.aspx"
        item.Text = "Return to User Web"
        item.TextWrap = True
        Return item
    End Function

    Private Function __BuildControlAdminWeb() As NavBarItem
        Dim item As New NavBarItem()
        AdminWeb = item
        item.ApplyStyleSheetSkin(Me.Page)
        item.ID = "AdminWeb"
        item.NavigateUrl = "../admin/default.aspx"
        item.Text = "Administrator Web"
        item.TextWrap = True
        Return item
    End Function

    Private Sub __BuildControlNavigateItems(ByVal items As NavBarItemCollection)
        Dim userItem As NavBarItem = __BuildControlUserWeb()
        items.Add(userItem)
        Dim adminItem As NavBarItem = __BuildControlAdminWeb()
        items.Add(adminItem)
    End Sub

    Private Function __BuildControlNavigate() As NavBarItem
        Dim item As New NavBarItem()
        Navigate = item
        item.ApplyStyleSheetSkin(Me.Page)
        item.ID = "Navigate"
        item.DefaultSubItemLookId = "Level2ItemLook"
        item.Expanded = True
        item.Look.LeftIconUrl = "web_link_n.gif"
        item.SubGroupCssClass = "Level2Group"
        item.Text = "Navigate"
        item.TextWrap = True
        __BuildControlNavigateItems(item.Items)
        Return item
    End Function

    ''' <summary>
    ''' The top-level order on screen is Home, Sites, Security, Agents, System Settings, then
    ''' Navigate.
    ''' </summary>
    Private Sub __BuildControlNavBarItems(ByVal items As NavBarItemCollection)
        Dim homeItem As NavBarItem = __BuildControlHome()
        items.Add(homeItem)
        Dim sitesItem As NavBarItem = __BuildControlSites()
        items.Add(sitesItem)
        Dim securityItem As NavBarItem = __BuildControlSecurity()
        items.Add(securityItem)
        Dim agentsItem As NavBarItem = __BuildControlAgents()
        items.Add(agentsItem)
        Dim systemSettingsItem As NavBarItem = __BuildControlSystemSettings()
        items.Add(systemSettingsItem)
        Dim navigateItem As NavBarItem = __BuildControlNavigate()
        items.Add(navigateItem)
    End Sub

    Private Function __BuildControlNavBar1() As NavBar
        Dim bar As New NavBar()
        NavBar1 = bar
        bar.ApplyStyleSheetSkin(Me.Page)
        bar.ID = "NavBar1"
        ' Collapse and expand use the same duration and transition value, so opening and closing a
        ' group look alike.
        bar.CollapseDuration = 200
        bar.CollapseTransition = CType(3, TransitionType)
        bar.CssClass = "NavBar"
        bar.DefaultItemLookId = "TopItemLook"
        bar.ExpandDuration = 200
        ' With this False, several groups can stay open at once, which fits every group starting
        ' with Expanded set.
        bar.ExpandSinglePath = False
        bar.ExpandTransition = CType(3, TransitionType)
        bar.FullExpand = False
        ' The icon and scroll image names used on the bar and in the looks are bare file names,
        ' read relative to this folder under the application root.
        bar.ImagesBaseUrl = "~/library/images/"
        bar.ScrollDownActiveImageUrl = "scrolldown_active.gif"
        bar.ScrollDownHoverImageUrl = "scrolldown_hover.gif"
        ' All four scroll arrow images are set to 16 by 16.
        bar.ScrollDownImageHeight = 16
        bar.ScrollDownImageUrl = "scrolldown.gif"
        bar.ScrollDownImageWidth = 16
        bar.ScrollUpActiveImageUrl = "scrollup_active.gif"
        bar.ScrollUpHoverImageUrl = "scrollup_hover.gif"
        bar.ScrollUpImageHeight = 16
        bar.ScrollUpImageUrl = "scrollup.gif"
        bar.ScrollUpImageWidth = 16
        bar.ShowScrollBar = False
        ' The fixed 150 px width is why every item sets TextWrap, so long labels wrap instead of
        ' widening the bar.
        bar.Width = New System.Web.UI.WebControls.Unit(150.0, System.Web.UI.WebControls.UnitType.Pixel)
        ' Looks are registered before any item is added, so every look id named by the bar and the
        ' groups already exists when the items are attached.
        __BuildControlItemLooks(bar.ItemLooks)
        __BuildControlNavBarItems(bar.Items)
        Return bar
    End Function

    Private Sub __BuildControlTree(ByVal ctrl As controls_superadmin_ascx)
        ' The bar is the control's only child, with no literal markup around it.
        Dim bar As NavBar = __BuildControlNavBar1()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(bar)
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
