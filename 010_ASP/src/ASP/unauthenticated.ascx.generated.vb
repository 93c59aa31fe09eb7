' Builds the unauthenticated navigation bar in code as one ComponentArt NavBar with two expanded
' top-level groups. The welcome group links to the login, registration and password recovery
' pages, and the SpamCenter group holds a single link. Item looks are registered on the bar
' alongside the items, and nested Build...Items methods fill each group's item collection. Every
' item is stored in an inherited field and given an ID, and the code-behind finds items by those
' IDs to hide some of them and replace their text after construction.
Imports System.Web.UI
Imports ComponentArt.Web.UI

Namespace ASP
    Public Class controls_unauthenticated_ascx
        Inherits controls_unauthenticated

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/controls/unauthenticated.ascx"
        End Sub

        ''' <summary>
        ''' False disables automatic hookup of Page_Load by name, so the code-behind uses a Handles
        ''' clause.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' This is the top-level look. The bar's DefaultItemLookId points at this LookId, so Home
        ''' and SpamCenter render with it. Icon file names carry no folder, and the bar's
        ''' ImagesBaseUrl supplies it.
        ''' </summary>
        Private Function BuildTopItemLook() As ItemLook
            Dim look As New ItemLook()
            look.CssClass = "TopItem"
            look.HoverCssClass = "TopItemHover"
            look.LabelPaddingLeft = New System.Web.UI.WebControls.Unit(15, System.Web.UI.WebControls.UnitType.Pixel)
            look.LeftIconHeight = New System.Web.UI.WebControls.Unit(24, System.Web.UI.WebControls.UnitType.Pixel)
            look.LeftIconUrl = "top_folder.gif"
            look.LeftIconWidth = New System.Web.UI.WebControls.Unit(30, System.Web.UI.WebControls.UnitType.Pixel)
            look.LookId = "TopItemLook"
            Return look
        End Function

        ''' <summary>
        ''' Both groups reference this look through DefaultSubItemLookId, so every second-level link
        ''' uses it unless an item sets its own.
        ''' </summary>
        Private Function BuildLevel2ItemLook() As ItemLook
            Dim look As New ItemLook()
            look.CssClass = "Level2Item"
            look.HoverCssClass = "Level2ItemHover"
            look.LabelPaddingLeft = New System.Web.UI.WebControls.Unit(10, System.Web.UI.WebControls.UnitType.Pixel)
            look.LookId = "Level2ItemLook"
            Return look
        End Function

        Private Function BuildEmptyLook() As ItemLook
            Dim look As New ItemLook()
            look.CssClass = "Empty"
            look.LookId = "EmptyLook"
            Return look
        End Function

        ''' <summary>
        ''' Looks are found by their LookId strings, so renaming one here means changing every
        ''' DefaultItemLookId and DefaultSubItemLookId that names it.
        ''' </summary>
        Private Sub BuildItemLooks(ByVal looks As ItemLookCollection)
            looks.Add(BuildTopItemLook())
            looks.Add(BuildLevel2ItemLook())
            looks.Add(BuildEmptyLook())
        End Sub

        ''' <summary>
        ''' The ID values set on items must match the strings the code-behind passes to
        ''' FindItemById. The Text values are only defaults, because the code-behind replaces them
        ''' with localized strings on the first request.
        ''' </summary>
        Private Function BuildControlLogin() As NavBarItem
            Dim item As New NavBarItem()
            Login = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "login.aspx"
            item.Text = "Login"
            item.ID = "Login"
            item.TextWrap = True
            Return item
        End Function

        Private Function BuildControlCreateAccount() As NavBarItem
            Dim item As New NavBarItem()
            CreateAccount = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.Text = "Create Account"
            item.NavigateUrl = "register.aspx"
            item.ID = "CreateAccount"
            item.TextWrap = True
            Return item
        End Function

        Private Function BuildControlRetrieve() As NavBarItem
            Dim item As New NavBarItem()
            Retrieve = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.ID = "Retrieve"
            item.NavigateUrl = "recover.aspx"
            item.Text = "Retrieve Your Password"
            item.TextWrap = True
            Return item
        End Function

        Private Sub BuildHomeItems(ByVal items As NavBarItemCollection)
            items.Add(BuildControlLogin())
            items.Add(BuildControlCreateAccount())
            items.Add(BuildControlRetrieve())
        End Sub

        ''' <summary>
        ''' Home is a group header that keeps the top-level look but swaps in its own left icon and
        ''' starts expanded. It gives its children the level-two look and group CSS class, and
        ''' BuildHomeItems fills it with the three account links.
        ''' </summary>
        Private Function BuildControlHome() As NavBarItem
            Dim item As New NavBarItem()
            Home = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.DefaultSubItemLookId = "Level2ItemLook"
            item.Expanded = True
            item.Look.LeftIconUrl = "home_n.gif"
            item.SubGroupCssClass = "Level2Group"
            item.Text = "Welcome"
            item.ID = "Home"
            item.TextWrap = True
            BuildHomeItems(item.Items)
            Return item
        End Function

        Private Function BuildControlMySpamCenterToday() As NavBarItem
            Dim item As New NavBarItem()
            MySpamCenterToday = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.NavigateUrl = "user/default.aspx"
            item.Text = "My SpamCenter Today"
            item.ID = "MySpamCenterToday"
            item.TextWrap = True
            Return item
        End Function

        Private Sub BuildSpamCenterItems(ByVal items As NavBarItemCollection)
            items.Add(BuildControlMySpamCenterToday())
        End Sub

        Private Function BuildControlSpamCenter() As NavBarItem
            Dim item As New NavBarItem()
            SpamCenter = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.DefaultSubItemLookId = "Level2ItemLook"
            item.Expanded = True
            item.Look.LeftIconUrl = "web_link_n.gif"
            item.SubGroupCssClass = "Level2Group"
            item.Text = "SpamCenter"
            item.ID = "SpamCenter"
            item.TextWrap = True
            BuildSpamCenterItems(item.Items)
            Return item
        End Function

        Private Sub BuildTopItems(ByVal items As NavBarItemCollection)
            items.Add(BuildControlHome())
            items.Add(BuildControlSpamCenter())
        End Sub

        ''' <summary>
        ''' This is the top of the tree. With ExpandSinglePath False and both groups Expanded, both
        ''' groups are open at once. The scroll arrow images are configured, but ShowScrollBar is
        ''' False. The ImagesBaseUrl starting with ~ makes icon paths relative to the application
        ''' root.
        ''' </summary>
        Private Function BuildControlNavBar1() As NavBar
            Dim bar As New NavBar()
            NavBar1 = bar
            bar.ApplyStyleSheetSkin(Me.Page)
            bar.ID = "NavBar1"
            bar.CollapseDuration = 200
            bar.CollapseTransition = CType(3, TransitionType)
            bar.CssClass = "NavBar"
            bar.DefaultItemLookId = "TopItemLook"
            bar.ExpandDuration = 200
            bar.ExpandSinglePath = False
            bar.ExpandTransition = CType(3, TransitionType)
            bar.FullExpand = False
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
            bar.Width = New System.Web.UI.WebControls.Unit(150, System.Web.UI.WebControls.UnitType.Pixel)
            BuildItemLooks(bar.ItemLooks)
            BuildTopItems(bar.Items)
            Return bar
        End Function

        ''' <summary>
        ''' The bar is the only control in this user control, and a trailing line-break literal
        ''' follows it.
        ''' </summary>
        Private Sub BuildControlTree(ByVal ctrl As controls_unauthenticated_ascx)
            Dim bar As NavBar = BuildControlNavBar1()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(bar)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
