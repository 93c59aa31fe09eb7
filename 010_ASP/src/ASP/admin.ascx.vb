' Builds an administrator navigation menu as a ComponentArt NavBar with six expanded top-level
' groups, each holding links to admin, list, security, option, report and cross-site pages. The
' constructor sets the control's virtual path and reads the string resource once into shared
' fields. FrameworkInitialize then passes that resource on and builds the control tree. Building
' starts with the bar, which registers three named item looks and then the groups, and each group
' adds its own child links. Every item and bar builder stores its new object in an inherited
' member of the same name, so base-class code can reach each menu entry after initialization.
Imports ComponentArt.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class controls_admin_ascx
        Inherits controls_admin

        ''' <summary>
        ''' Shared across all instances, so the resource read happens only for the first instance
        ''' constructed in the application domain.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the result of ReadStringResource from the first construction; later instances
        ''' reuse it instead of reading again.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Sets the path ASP.NET uses to resolve this control's relative URLs, then fills the
        ''' shared resource fields if no earlier instance has done so.
        ''' </summary>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/controls/admin.ascx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of handlers by method name, such as
        ''' Page_Load, so any handlers must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Look for top-level group headers. The bar's DefaultItemLookId selects it through the
        ''' LookId "TopItemLook", so that string must stay in step with the bar's setting.
        ''' </summary>
        Private Function __BuildControl__control3() As ItemLook
            Dim look As New ItemLook()
            look.CssClass = "TopItem"
            look.HoverCssClass = "TopItemHover"
            ' Indents the label 15 pixels past the 30 by 24 pixel left icon set below.
            look.LabelPaddingLeft = New System.Web.UI.WebControls.Unit(15.0, System.Web.UI.WebControls.UnitType.Pixel)
            look.LeftIconHeight = New System.Web.UI.WebControls.Unit(24.0, System.Web.UI.WebControls.UnitType.Pixel)
            ' A bare file name, like the other icon and scroll image names, beside the bar's
            ' ImagesBaseUrl of ~/library/images/.
            look.LeftIconUrl = "top_folder.gif"
            look.LeftIconWidth = New System.Web.UI.WebControls.Unit(30.0, System.Web.UI.WebControls.UnitType.Pixel)
            look.LookId = "TopItemLook"
            Return look
        End Function

        ''' <summary>
        ''' Look for child links. Each group points to it through DefaultSubItemLookId
        ''' "Level2ItemLook", so renaming this LookId would leave those links without it.
        ''' </summary>
        Private Function __BuildControl__control4() As ItemLook
            Dim look As New ItemLook()
            look.CssClass = "Level2Item"
            look.HoverCssClass = "Level2ItemHover"
            look.LabelPaddingLeft = New System.Web.UI.WebControls.Unit(10.0, System.Web.UI.WebControls.UnitType.Pixel)
            look.LookId = "Level2ItemLook"
            Return look
        End Function

        ''' <summary>
        ''' Registers a look with LookId "EmptyLook" whose only setting is the CSS class "Empty".
        ''' </summary>
        Private Function __BuildControl__control5() As ItemLook
            Dim look As New ItemLook()
            look.CssClass = "Empty"
            look.LookId = "EmptyLook"
            Return look
        End Function

        ''' <summary>
        ''' Fills the bar's ItemLooks in the order top, level 2, empty. Items refer to these looks
        ''' by LookId string, not by object.
        ''' </summary>
        Private Sub __BuildControl__control2(ByVal looks As ItemLookCollection)
            looks.Add(__BuildControl__control3())
            looks.Add(__BuildControl__control4())
            looks.Add(__BuildControl__control5())
        End Sub

        ''' <summary>
        ''' Creates the item and stores it in MyAdminToday before configuring it, so the member and
        ''' the menu share the same instance.
        ''' </summary>
        Private Function __BuildControlMyAdminToday() As NavBarItem
            Dim item As New NavBarItem()
            MyAdminToday = item
            ' Applies the page's style-sheet theme first, so the explicit property values set on
            ' the following lines take precedence over any theme values.
            item.ApplyStyleSheetSkin(Me.Page)
            ' Relative URL, resolved against the current page's folder, so it works only from
            ' pages in the same directory as the other admin pages.
            item.NavigateUrl = "default.aspx"
            item.Text = "My Admin Today"
            item.ID = "MyAdminToday"
            item.TextWrap = True
            Return item
        End Function

        Private Function __BuildControlViewAllBlockedMail() As NavBarItem
            Dim item As New NavBarItem()
            ViewAllBlockedMail = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "allblocked.aspx"
            item.Text = "View All Blocked Mail"
            item.ID = "ViewAllBlockedMail"
            item.TextWrap = True
            Return item
        End Function

        Private Function __BuildControlViewBlockedMail() As NavBarItem
            Dim item As New NavBarItem()
            ViewBlockedMail = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "quarantine.aspx"
            item.Text = "View Blocked Mail"
            item.ID = "ViewBlockedMail"
            item.TextWrap = True
            Return item
        End Function

        Private Function __BuildControlViewMailboxes() As NavBarItem
            Dim item As New NavBarItem()
            ViewMailboxes = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "mailboxes.aspx"
            item.Text = "View Mailboxes"
            item.ID = "ViewMailboxes"
            item.TextWrap = True
            Return item
        End Function

        ''' <summary>
        ''' The order of Add calls sets the on-screen order of the Administrator Home links.
        ''' </summary>
        Private Sub __BuildControl__control7(ByVal items As NavBarItemCollection)
            items.Add(__BuildControlMyAdminToday())
            items.Add(__BuildControlViewAllBlockedMail())
            items.Add(__BuildControlViewBlockedMail())
            items.Add(__BuildControlViewMailboxes())
        End Sub

        ''' <summary>
        ''' Group header with no NavigateUrl. It gets Level2ItemLook as the default for its children
        ''' and sets its own left icon through item.Look.
        ''' </summary>
        Private Function __BuildControlHome() As NavBarItem
            Dim item As New NavBarItem()
            Home = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.ID = "Home"
            item.DefaultSubItemLookId = "Level2ItemLook"
            ' Starts the group open. With the bar's ExpandSinglePath False, all six groups can be
            ' open together.
            item.Expanded = True
            item.Look.LeftIconUrl = "home_n.gif"
            item.SubGroupCssClass = "Level2Group"
            item.Text = "Administrator Home"
            item.TextWrap = True
            ' Children are added after the group's own settings, so they pick up its
            ' DefaultSubItemLookId and SubGroupCssClass.
            __BuildControl__control7(item.Items)
            Return item
        End Function

        Private Function __BuildControlSiteSafeLists() As NavBarItem
            Dim item As New NavBarItem()
            SiteSafeLists = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "safelist.aspx"
            item.Text = "Site Safe Lists"
            item.ID = "SiteSafeLists"
            item.TextWrap = True
            Return item
        End Function

        Private Function __BuildControlSiteBlockLists() As NavBarItem
            Dim item As New NavBarItem()
            SiteBlockLists = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "blockedlist.aspx"
            item.Text = "Site Block Lists"
            item.ID = "SiteBlockLists"
            item.TextWrap = True
            Return item
        End Function

        ''' <summary>
        ''' Adds the two list links under System Lists, safe list first.
        ''' </summary>
        Private Sub __BuildControl__control8(ByVal items As NavBarItemCollection)
            items.Add(__BuildControlSiteSafeLists())
            items.Add(__BuildControlSiteBlockLists())
        End Sub

        ''' <summary>
        ''' Same pattern as the Home group: expanded header, level 2 child look, own icon, then the
        ''' children.
        ''' </summary>
        Private Function __BuildControlSystemLists() As NavBarItem
            Dim item As New NavBarItem()
            SystemLists = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.DefaultSubItemLookId = "Level2ItemLook"
            item.Expanded = True
            item.Look.LeftIconUrl = "list_n.gif"
            item.SubGroupCssClass = "Level2Group"
            item.Text = "System Lists"
            item.ID = "SystemLists"
            item.TextWrap = True
            __BuildControl__control8(item.Items)
            Return item
        End Function

        Private Function __BuildControlManagedMailboxes() As NavBarItem
            Dim item As New NavBarItem()
            ManagedMailboxes = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "managed.aspx"
            item.Text = "Managed Mailboxes"
            item.ID = "ManagedMailboxes"
            item.TextWrap = True
            Return item
        End Function

        Private Function __BuildControlManageReviewers() As NavBarItem
            Dim item As New NavBarItem()
            ManageReviewers = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "reviewers.aspx"
            item.Text = "Manage Reviewers"
            item.ID = "ManageReviewers"
            item.TextWrap = True
            Return item
        End Function

        Private Function __BuildControlManageAdministrators() As NavBarItem
            Dim item As New NavBarItem()
            ManageAdministrators = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "admins.aspx"
            item.Text = "Manage Administrators"
            item.ID = "ManageAdministrators"
            item.TextWrap = True
            Return item
        End Function

        ''' <summary>
        ''' Adds the Security children in display order: managed mailboxes, reviewers,
        ''' administrators.
        ''' </summary>
        Private Sub __BuildControl__control9(ByVal items As NavBarItemCollection)
            items.Add(__BuildControlManagedMailboxes())
            items.Add(__BuildControlManageReviewers())
            items.Add(__BuildControlManageAdministrators())
        End Sub

        ''' <summary>
        ''' Security group header, built like the others, using the user group icon.
        ''' </summary>
        Private Function __BuildControlSecurity() As NavBarItem
            Dim item As New NavBarItem()
            Security = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.DefaultSubItemLookId = "Level2ItemLook"
            item.Expanded = True
            item.Look.LeftIconUrl = "user_group_n.gif"
            item.SubGroupCssClass = "Level2Group"
            item.Text = "Security"
            item.ID = "Security"
            item.TextWrap = True
            __BuildControl__control9(item.Items)
            Return item
        End Function

        Private Function __BuildControlSiteOptions() As NavBarItem
            Dim item As New NavBarItem()
            ' Assigned through Me. here, unlike the other builders; the effect is the same
            ' inherited member assignment.
            Me.SiteOptions = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "options.aspx"
            item.Text = "Site Options"
            item.ID = "SiteOptions"
            item.TextWrap = True
            Return item
        End Function

        Private Function __BuildControlExcludeMailboxes() As NavBarItem
            Dim item As New NavBarItem()
            ExcludeMailboxes = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "exclude.aspx"
            item.Text = "Exclude Mailboxes"
            item.ID = "ExcludeMailboxes"
            item.TextWrap = True
            Return item
        End Function

        ''' <summary>
        ''' Adds the Options children: site options, then mailbox exclusions.
        ''' </summary>
        Private Sub __BuildControl__control10(ByVal items As NavBarItemCollection)
            items.Add(__BuildControlSiteOptions())
            items.Add(__BuildControlExcludeMailboxes())
        End Sub

        Private Function __BuildControlOptions() As NavBarItem
            Dim item As New NavBarItem()
            Options = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.DefaultSubItemLookId = "Level2ItemLook"
            item.Expanded = True
            item.Look.LeftIconUrl = "options_n.gif"
            item.SubGroupCssClass = "Level2Group"
            item.Text = "Options"
            item.ID = "Options"
            item.TextWrap = True
            __BuildControl__control10(item.Items)
            Return item
        End Function

        Private Function __BuildControlViewReports() As NavBarItem
            Dim item As New NavBarItem()
            ViewReports = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "reports.aspx"
            item.Text = "View Reports"
            item.ID = "ViewReports"
            item.TextWrap = True
            Return item
        End Function

        ''' <summary>
        ''' Reports holds a single child link.
        ''' </summary>
        Private Sub __BuildControl__control11(ByVal items As NavBarItemCollection)
            items.Add(__BuildControlViewReports())
        End Sub

        Private Function __BuildControlReports() As NavBarItem
            Dim item As New NavBarItem()
            Reports = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.DefaultSubItemLookId = "Level2ItemLook"
            item.Expanded = True
            item.Look.LeftIconUrl = "charts_n.gif"
            item.SubGroupCssClass = "Level2Group"
            item.Text = "Reports"
            item.ID = "Reports"
            item.TextWrap = True
            __BuildControl__control11(item.Items)
            Return item
        End Function

        Private Function __BuildControlUserWeb() As NavBarItem
            Dim item As New NavBarItem()
            UserWeb = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.ID = "UserWeb"
            ' Uses "../" to leave the current folder for the sibling user folder. The next item
            ' does the same for the system folder.
            item.NavigateUrl = "../user/default.aspx"
            item.Text = "Return to User Web"
            item.TextWrap = True
            Return item
        End Function

        Private Function __BuildControlSettingsWeb() As NavBarItem
            Dim item As New NavBarItem()
            SettingsWeb = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.ID = "SettingsWeb"
            item.NavigateUrl = "../system/default.aspx"
            item.Text = "System Settings"
            item.TextWrap = True
            Return item
        End Function

        ''' <summary>
        ''' Adds the two cross-site links under Navigate: user web first, then system settings.
        ''' </summary>
        Private Sub __BuildControl__control12(ByVal items As NavBarItemCollection)
            items.Add(__BuildControlUserWeb())
            items.Add(__BuildControlSettingsWeb())
        End Sub

        ''' <summary>
        ''' Last top-level group, holding links out of the admin pages. Unlike the others, it sets
        ''' ID before its remaining properties, which does not change the result.
        ''' </summary>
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
            __BuildControl__control12(item.Items)
            Return item
        End Function

        ''' <summary>
        ''' Sets the top-level order: Home, System Lists, Security, Options, Reports, Navigate. Each
        ''' builder call also builds that group's children.
        ''' </summary>
        Private Sub __BuildControl__control6(ByVal items As NavBarItemCollection)
            items.Add(__BuildControlHome())
            items.Add(__BuildControlSystemLists())
            items.Add(__BuildControlSecurity())
            items.Add(__BuildControlOptions())
            items.Add(__BuildControlReports())
            items.Add(__BuildControlNavigate())
        End Sub

        ''' <summary>
        ''' Configures the bar, then registers its looks before adding the item tree.
        ''' </summary>
        Private Function __BuildControlNavBar1() As NavBar
            Dim bar As New NavBar()
            NavBar1 = bar
            bar.ApplyStyleSheetSkin(Me.Page)
            bar.ID = "NavBar1"
            bar.CollapseDuration = 200
            ' Transition is cast from an integer rather than named. The same value is used for
            ' collapse and expand, and both durations are 200, so opening and closing animate
            ' alike.
            bar.CollapseTransition = CType(3, TransitionType)
            bar.CssClass = "NavBar"
            bar.DefaultItemLookId = "TopItemLook"
            bar.ExpandDuration = 200
            ' False lets several groups stay open at once instead of collapsing the others when
            ' one expands.
            bar.ExpandSinglePath = False
            bar.ExpandTransition = CType(3, TransitionType)
            bar.FullExpand = False
            ' Base for the bare image names used by the scroll images and item icons.
            bar.ImagesBaseUrl = "~/library/images/"
            bar.ScrollDownActiveImageUrl = "scrolldown_active.gif"
            bar.ScrollDownHoverImageUrl = "scrolldown_hover.gif"
            bar.ScrollDownImageHeight = 16
            bar.ScrollDownImageUrl = "scrolldown.gif"
            bar.ScrollDownImageWidth = 16
            bar.ScrollUpActiveImageUrl = "scrollup_active.gif"
            bar.ScrollUpHoverImageUrl = "scrollup_hover.gif"
            bar.ScrollUpImageHeight = 16
            bar.ScrollUpImageUrl = "scrollup.gif"
            bar.ScrollUpImageWidth = 16
            ' Scroll button images are configured, but the scroll bar itself is turned off.
            bar.ShowScrollBar = False
            bar.Width = New System.Web.UI.WebControls.Unit(150.0, System.Web.UI.WebControls.UnitType.Pixel)
            __BuildControl__control2(bar.ItemLooks)
            __BuildControl__control6(bar.Items)
            Return bar
        End Function

        ''' <summary>
        ''' Adds the bar and then a CRLF literal as this control's children through IParserAccessor,
        ''' so they are added in the order written in markup.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal control As controls_admin_ascx)
            Dim bar As NavBar = __BuildControlNavBar1()
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(bar)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Runs after the constructor, so __stringResource is already set. The base initialization
        ''' comes first, then the resource pointer is set at offset 0, then the child tree is built.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
