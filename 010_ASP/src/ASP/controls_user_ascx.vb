' Builds the user control's navigation menu in code as one ComponentArt NavBar. The bar has three
' item looks and four expanded groups (Welcome, Lists, Options, Navigate) holding two, two, three
' and two links. FrameworkInitialize drives the whole build: it calls the base, points the control
' at the shared string resource read in the constructor, then has BuildControlTree build the bar
' top-down and add it to the control's children. Each BuildControl method also stores its object
' in the same-named member. Every item gets an ID that the code-behind's Page_Load looks up to
' hide entries or swap in localized captions.
Imports ComponentArt.Web.UI
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class controls_user_ascx
        Inherits Global.controls_user

        ''' <summary>
        ''' Shared by all instances, so the string resource is read by the first constructor to run
        ''' and reused by later instances instead of being read again.
        ''' </summary>
        Private Shared initialized As Boolean
        Private Shared stringResource As Object

        Public Sub New()
            ' Ties the instance to the markup path of the user control inside the application.
            Me.AppRelativeVirtualPath = "~/controls/user.ascx"
            If Not initialized Then
                stringResource = Me.ReadStringResource()
                initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Returning False stops name-based wiring of Page_ methods, so Page_Load runs through its
        ''' Handles Me.Load clause alone and not a second time.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Look for the top-level group headers, picked up through the bar's DefaultItemLookId of
        ''' "TopItemLook"; each group also sets its own Look.LeftIconUrl.
        ''' </summary>
        Private Function BuildTopItemLook() As ItemLook
            Dim look As New ItemLook()
            look.CssClass = "TopItem"
            look.HoverCssClass = "TopItemHover"
            look.LabelPaddingLeft = New Unit(15.0, UnitType.Pixel)
            look.LeftIconHeight = New Unit(24.0, UnitType.Pixel)
            look.LeftIconUrl = "top_folder.gif"
            look.LeftIconWidth = New Unit(30.0, UnitType.Pixel)
            look.LookId = "TopItemLook"
            Return look
        End Function

        ''' <summary>
        ''' Look for links inside a group, reached through each group's DefaultSubItemLookId; its
        ''' 10-pixel label padding indents less than the top level's 15 pixels.
        ''' </summary>
        Private Function BuildLevel2ItemLook() As ItemLook
            Dim look As New ItemLook()
            look.CssClass = "Level2Item"
            look.HoverCssClass = "Level2ItemHover"
            look.LabelPaddingLeft = New Unit(10.0, UnitType.Pixel)
            look.LookId = "Level2ItemLook"
            Return look
        End Function

        ''' <summary>
        ''' Carries only a CSS class, with no icon, padding or hover class.
        ''' </summary>
        Private Function BuildEmptyLook() As ItemLook
            Dim look As New ItemLook()
            look.CssClass = "Empty"
            look.LookId = "EmptyLook"
            Return look
        End Function

        ''' <summary>
        ''' The LookId strings registered here are the ones the bar and groups refer to by name, so
        ''' renaming a look means changing those references to the exact same string.
        ''' </summary>
        Private Sub BuildItemLooks(ByVal looks As ItemLookCollection)
            looks.Add(BuildTopItemLook())
            looks.Add(BuildLevel2ItemLook())
            looks.Add(BuildEmptyLook())
        End Sub

        Private Function BuildControlMySpamCenterToday() As NavBarItem
            Dim item As New NavBarItem()
            MySpamCenterToday = item
            ' The skin is applied before any property is set, so values assigned below replace
            ' skin values for the same properties; every builder follows this order.
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "default.aspx"
            item.Text = "My SpamCenter Today"
            item.ID = "MySpamCenterToday"
            item.TextWrap = True
            Return item
        End Function

        Private Function BuildControlViewBlockedMail() As NavBarItem
            Dim item As New NavBarItem()
            ViewBlockedMail = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.ID = "ViewBlockedMail"
            item.NavigateUrl = "MyQuarantine.aspx"
            item.Text = "View Blocked Mail"
            item.TextWrap = True
            Return item
        End Function

        ''' <summary>
        ''' The order of the Add calls is the on-screen order of links under the Welcome group.
        ''' </summary>
        Private Sub BuildHomeItems(ByVal items As NavBarItemCollection)
            items.Add(BuildControlMySpamCenterToday())
            items.Add(BuildControlViewBlockedMail())
        End Sub

        Private Function BuildControlHome() As NavBarItem
            Dim item As New NavBarItem()
            Home = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.ID = "Home"
            item.DefaultSubItemLookId = "Level2ItemLook"
            ' With the bar's ExpandSinglePath set to False, all four expanded groups can stay open
            ' together.
            item.Expanded = True
            item.Look.LeftIconUrl = "view_folder_n.gif"
            item.SubGroupCssClass = "Level2Group"
            item.Text = "Welcome"
            item.TextWrap = True
            BuildHomeItems(item.Items)
            Return item
        End Function

        Private Function BuildControlMySafeLists() As NavBarItem
            Dim item As New NavBarItem()
            MySafeLists = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "safelist.aspx"
            item.Text = "My Safe Lists"
            item.ID = "MySafeLists"
            item.TextWrap = True
            Return item
        End Function

        Private Function BuildControlMyBlockLists() As NavBarItem
            Dim item As New NavBarItem()
            MyBlockLists = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "blockedlist.aspx"
            item.Text = "My Block Lists"
            item.ID = "MyBlockLists"
            item.TextWrap = True
            Return item
        End Function

        ''' <summary>
        ''' Safe lists come first and block lists second under the Lists group.
        ''' </summary>
        Private Sub BuildListsItems(ByVal items As NavBarItemCollection)
            items.Add(BuildControlMySafeLists())
            items.Add(BuildControlMyBlockLists())
        End Sub

        Private Function BuildControlLists() As NavBarItem
            Dim item As New NavBarItem()
            Lists = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.DefaultSubItemLookId = "Level2ItemLook"
            item.Expanded = True
            item.Look.LeftIconUrl = "list_n.gif"
            item.SubGroupCssClass = "Level2Group"
            item.Text = "Lists"
            item.ID = "Lists"
            item.TextWrap = True
            BuildListsItems(item.Items)
            Return item
        End Function

        Private Function BuildControlChangePass() As NavBarItem
            Dim item As New NavBarItem()
            ChangePass = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "changepassword.aspx"
            item.Text = "Change Password"
            ' Starts hidden; Page_Load turns it visible only when the site options report that
            ' Active Directory authentication is not in use.
            item.Visible = False
            item.ID = "ChangePass"
            item.TextWrap = True
            Return item
        End Function

        Private Function BuildControlSetOptions() As NavBarItem
            Dim item As New NavBarItem()
            SetOptions = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "MyOptions.aspx"
            item.Text = "Set Options"
            item.ID = "SetOptions"
            item.TextWrap = True
            Return item
        End Function

        Private Function BuildControlManageOtherMailbox() As NavBarItem
            Dim item As New NavBarItem()
            ManageOtherMailbox = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.ID = "ManageOtherMailbox"
            item.NavigateUrl = "manage.aspx"
            item.Text = "Manage Other Mailbox"
            item.TextWrap = True
            Return item
        End Function

        ''' <summary>
        ''' Change Password sits first, so when it is hidden the Options group starts with Set
        ''' Options.
        ''' </summary>
        Private Sub BuildOptionsItems(ByVal items As NavBarItemCollection)
            items.Add(BuildControlChangePass())
            items.Add(BuildControlSetOptions())
            items.Add(BuildControlManageOtherMailbox())
        End Sub

        Private Function BuildControlOptions() As NavBarItem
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
            BuildOptionsItems(item.Items)
            Return item
        End Function

        Private Function BuildControlAdminWeb() As NavBarItem
            Dim item As New NavBarItem()
            AdminWeb = item
            item.ApplyStyleSheetSkin(Me.Page)
            ' The leading "../" steps up one folder from where this link is resolved.
            item.NavigateUrl = "../admin/default.aspx"
            item.Text = "Administrator Web"
            item.ID = "AdminWeb"
            item.TextWrap = True
            Return item
        End Function

        ''' <summary>
        ''' Page_Load hides this link for users outside the SettingsAdmins role.
        ''' </summary>
        Private Function BuildControlSettingsWeb() As NavBarItem
            Dim item As New NavBarItem()
            SettingsWeb = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "../system/default.aspx"
            item.Text = "System Settings"
            item.ID = "SettingsWeb"
            item.TextWrap = True
            Return item
        End Function

        Private Sub BuildNavigateItems(ByVal items As NavBarItemCollection)
            items.Add(BuildControlAdminWeb())
            items.Add(BuildControlSettingsWeb())
        End Sub

        ''' <summary>
        ''' Page_Load hides this whole group unless the user is in the Admins or SettingsAdmins
        ''' role, so both links below are only reachable through it.
        ''' </summary>
        Private Function BuildControlNavigate() As NavBarItem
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
            BuildNavigateItems(item.Items)
            Return item
        End Function

        ''' <summary>
        ''' Adds the four groups in display order; each builder fills its own sub-items before
        ''' returning.
        ''' </summary>
        Private Sub BuildNavBarItems(ByVal items As NavBarItemCollection)
            items.Add(BuildControlHome())
            items.Add(BuildControlLists())
            items.Add(BuildControlOptions())
            items.Add(BuildControlNavigate())
        End Sub

        Private Function BuildControlNavBar1() As NavBar
            Dim bar As New NavBar()
            NavBar1 = bar
            bar.ApplyStyleSheetSkin(Me.Page)
            bar.ID = "NavBar1"
            ' Expand and collapse use the same duration and transition, so opening and closing a
            ' group animate alike.
            bar.CollapseDuration = 200
            bar.CollapseTransition = CType(3, TransitionType)
            bar.CssClass = "NavBar"
            bar.DefaultItemLookId = "TopItemLook"
            bar.ExpandDuration = 200
            bar.ExpandSinglePath = False
            bar.ExpandTransition = CType(3, TransitionType)
            bar.FullExpand = False
            ' Base folder for the bar's image files, which are set as bare file names.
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
            bar.ShowScrollBar = False
            ' Fixed 150-pixel width; the TextWrap set on each item lets long captions wrap inside
            ' it.
            bar.Width = New Unit(150.0, UnitType.Pixel)
            ' Looks go in before items, so the look IDs the items name are already present in the
            ' bar.
            BuildItemLooks(bar.ItemLooks)
            BuildNavBarItems(bar.Items)
            Return bar
        End Function

        Private Sub BuildControlTree(ByVal ctrl As controls_user_ascx)
            Dim bar As NavBar = BuildControlNavBar1()
            ' Going through IParserAccessor adds children the same way parsed markup does, keeping
            ' the control tree in step with the .ascx layout.
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(bar)
            ' Trailing line break that follows the bar in the rendered output.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' The base must run before the tree is built. The string resource pointer must also be set
        ''' first, so that content reading from it is ready when the children are added.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
