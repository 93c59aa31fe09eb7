Option Strict On
Option Explicit On


Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Partial Public Class admin_reports_aspx
        Inherits admin_reports
        Implements System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/reports.aspx"
            If Not admin_reports_aspx.__initialized Then
                admin_reports_aspx.__stringResource = Me.ReadStringResource()
                Dim dependencies(7) As String
                dependencies(0) = "~/admin/reports.aspx"
                dependencies(1) = "~/admin/reports.aspx.vb"
                dependencies(2) = "~/nofooter.master"
                dependencies(3) = "~/nofooter.master.vb"
                dependencies(4) = "~/controls/admin.ascx"
                dependencies(5) = "~/controls/admin.ascx.vb"
                dependencies(6) = "~/controls/ctl_sites.ascx"
                dependencies(7) = "~/controls/ctl_sites.ascx.vb"
                admin_reports_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                admin_reports_aspx.__initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function __BuildControlAdmin1() As controls_admin_ascx
            Dim ctrl As controls_admin_ascx = New controls_admin_ascx()
            Me.Admin1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Admin1"
            Return ctrl
        End Function

        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "    "))
            Dim admin As controls_admin_ascx = Me.__BuildControlAdmin1()
            parser.AddParsedSubObject(admin)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Function __BuildControlPageTitle() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            Me.PageTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PageTitle"
            ctrl.Text = "SpamCenter Reports"
            Return ctrl
        End Function

        Private Function __BuildControlCtl_sites1() As controls_ctl_sites_ascx
            Dim ctrl As controls_ctl_sites_ascx = New controls_ctl_sites_ascx()
            Me.Ctl_sites1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Ctl_sites1"
            Return ctrl
        End Function

        Private Function __BuildControlHelpButton() As System.Web.UI.WebControls.ImageButton
            Dim ctrl As System.Web.UI.WebControls.ImageButton = New System.Web.UI.WebControls.ImageButton()
            Me.HelpButton = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HelpButton"
            ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.AbsBottom
            ctrl.ImageUrl = "~/library/images/help.gif"
            Return ctrl
        End Function

        Private Function __BuildControlDefaultItemLook() As ComponentArt.Web.UI.ItemLook
            Dim look As ComponentArt.Web.UI.ItemLook = New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "MenuItem"
            look.ExpandedCssClass = "MenuItemHover"
            look.HoverCssClass = "MenuItemHover"
            look.LabelPaddingBottom = New System.Web.UI.WebControls.Unit(4.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LabelPaddingLeft = New System.Web.UI.WebControls.Unit(10.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LabelPaddingRight = New System.Web.UI.WebControls.Unit(10.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LabelPaddingTop = New System.Web.UI.WebControls.Unit(3.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LeftIconHeight = New System.Web.UI.WebControls.Unit(18.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LeftIconWidth = New System.Web.UI.WebControls.Unit(20.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LookId = "DefaultItemLook"
            Return look
        End Function

        Private Function __BuildControlBreakItemLook() As ComponentArt.Web.UI.ItemLook
            Dim look As ComponentArt.Web.UI.ItemLook = New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "MenuBreak"
            look.LookId = "BreakItem"
            Return look
        End Function

        Private Sub __BuildControlItemLooks(ByVal __ctrl As ComponentArt.Web.UI.ItemLookCollection)
            Dim defaultLook As ComponentArt.Web.UI.ItemLook = Me.__BuildControlDefaultItemLook()
            __ctrl.Add(defaultLook)
            Dim breakLook As ComponentArt.Web.UI.ItemLook = Me.__BuildControlBreakItemLook()
            __ctrl.Add(breakLook)
        End Sub

        Private Function __BuildControlmnuSpamCenterActivity() As ComponentArt.Web.UI.MenuItem
            Dim item As ComponentArt.Web.UI.MenuItem = New ComponentArt.Web.UI.MenuItem()
            Me.mnuSpamCenterActivity = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "mnuSpamCenterActivity"
            item.NavigateUrl = "~/admin/reports.aspx?reportId=1"
            item.Text = "SpamCenter Activity"
            Return item
        End Function

        Private Function __BuildControlmnuTopQuarantines() As ComponentArt.Web.UI.MenuItem
            Dim item As ComponentArt.Web.UI.MenuItem = New ComponentArt.Web.UI.MenuItem()
            Me.mnuTopQuarantines = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "mnuTopQuarantines"
            item.NavigateUrl = "~/admin/reports.aspx?reportId=3"
            item.Text = "Top Quarantines"
            Return item
        End Function

        Private Function __BuildControlmnuTopReceivers() As ComponentArt.Web.UI.MenuItem
            Dim item As ComponentArt.Web.UI.MenuItem = New ComponentArt.Web.UI.MenuItem()
            Me.mnuTopReceivers = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "mnuTopReceivers"
            item.NavigateUrl = "~/admin/reports.aspx?reportId=4"
            item.Text = "Top Receivers"
            Return item
        End Function

        Private Function __BuildControlMenuItem3() As ComponentArt.Web.UI.MenuItem
            Dim item As ComponentArt.Web.UI.MenuItem = New ComponentArt.Web.UI.MenuItem()
            Me.MenuItem3 = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "MenuItem3"
            item.NavigateUrl = "~/admin/reports.aspx?reportId=5&view=chart"
            item.Text = "Chart View"
            Return item
        End Function

        Private Function __BuildControlMenuItem4() As ComponentArt.Web.UI.MenuItem
            Dim item As ComponentArt.Web.UI.MenuItem = New ComponentArt.Web.UI.MenuItem()
            Me.MenuItem4 = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "MenuItem4"
            item.NavigateUrl = "~/admin/reports.aspx?reportId=5&view=geo"
            item.Text = "Geo View"
            Return item
        End Function

        Private Sub __BuildControlTopSendersItems(ByVal __ctrl As ComponentArt.Web.UI.MenuItemCollection)
            Dim chartItem As ComponentArt.Web.UI.MenuItem = Me.__BuildControlMenuItem3()
            __ctrl.Add(chartItem)
            Dim geoItem As ComponentArt.Web.UI.MenuItem = Me.__BuildControlMenuItem4()
            __ctrl.Add(geoItem)
        End Sub

        Private Function __BuildControlmnuTopSenders() As ComponentArt.Web.UI.MenuItem
            Dim item As ComponentArt.Web.UI.MenuItem = New ComponentArt.Web.UI.MenuItem()
            Me.mnuTopSenders = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "mnuTopSenders"
            item.Text = "Top Senders"
            item.Look.HoverRightIconUrl = "arrow_right_hover.gif"
            item.Look.RightIconUrl = "arrow_right.gif"
            item.Look.RightIconWidth = New System.Web.UI.WebControls.Unit(15.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Me.__BuildControlTopSendersItems(item.Items)
            Return item
        End Function

        Private Function __BuildControlMenuItem2() As ComponentArt.Web.UI.MenuItem
            Dim item As ComponentArt.Web.UI.MenuItem = New ComponentArt.Web.UI.MenuItem()
            Me.MenuItem2 = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "MenuItem2"
            item.NavigateUrl = "~/admin/reports.aspx?reportId=2&view=chart"
            item.Text = "Chart View"
            Return item
        End Function

        Private Function __BuildControlMenuItem1() As ComponentArt.Web.UI.MenuItem
            Dim item As ComponentArt.Web.UI.MenuItem = New ComponentArt.Web.UI.MenuItem()
            Me.MenuItem1 = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "MenuItem1"
            item.NavigateUrl = "~/admin/reports.aspx?reportId=2&view=geo"
            item.Text = "Geo View"
            Return item
        End Function

        Private Sub __BuildControlTopDomainsItems(ByVal __ctrl As ComponentArt.Web.UI.MenuItemCollection)
            Dim chartItem As ComponentArt.Web.UI.MenuItem = Me.__BuildControlMenuItem2()
            __ctrl.Add(chartItem)
            Dim geoItem As ComponentArt.Web.UI.MenuItem = Me.__BuildControlMenuItem1()
            __ctrl.Add(geoItem)
        End Sub

        Private Function __BuildControlmenuTopDomains() As ComponentArt.Web.UI.MenuItem
            Dim item As ComponentArt.Web.UI.MenuItem = New ComponentArt.Web.UI.MenuItem()
            Me.menuTopDomains = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "menuTopDomains"
            item.Text = "Top Sending Domains"
            item.Look.HoverRightIconUrl = "arrow_right_hover.gif"
            item.Look.RightIconUrl = "arrow_right.gif"
            item.Look.RightIconWidth = New System.Web.UI.WebControls.Unit(15.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Me.__BuildControlTopDomainsItems(item.Items)
            Return item
        End Function

        Private Sub __BuildControlMenuTopItems(ByVal __ctrl As ComponentArt.Web.UI.MenuItemCollection)
            Dim activityItem As ComponentArt.Web.UI.MenuItem = Me.__BuildControlmnuSpamCenterActivity()
            __ctrl.Add(activityItem)
            Dim quarantinesItem As ComponentArt.Web.UI.MenuItem = Me.__BuildControlmnuTopQuarantines()
            __ctrl.Add(quarantinesItem)
            Dim receiversItem As ComponentArt.Web.UI.MenuItem = Me.__BuildControlmnuTopReceivers()
            __ctrl.Add(receiversItem)
            Dim sendersItem As ComponentArt.Web.UI.MenuItem = Me.__BuildControlmnuTopSenders()
            __ctrl.Add(sendersItem)
            Dim domainsItem As ComponentArt.Web.UI.MenuItem = Me.__BuildControlmenuTopDomains()
            __ctrl.Add(domainsItem)
        End Sub

        Private Function __BuildControlMenuTop() As ComponentArt.Web.UI.MenuItem
            Dim item As ComponentArt.Web.UI.MenuItem = New ComponentArt.Web.UI.MenuItem()
            Me.MenuTop = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "MenuTop"
            item.Look.HoverRightIconUrl = "arrow_right_hover.gif"
            item.Look.RightIconUrl = "arrow_right.gif"
            item.Look.RightIconWidth = New System.Web.UI.WebControls.Unit(15.0R, System.Web.UI.WebControls.UnitType.Pixel)
            item.Text = "Choose Report"
            Me.__BuildControlMenuTopItems(item.Items)
            Return item
        End Function

        Private Sub __BuildControlMenu1Items(ByVal __ctrl As ComponentArt.Web.UI.MenuItemCollection)
            Dim topItem As ComponentArt.Web.UI.MenuItem = Me.__BuildControlMenuTop()
            __ctrl.Add(topItem)
        End Sub

        Private Function __BuildControlMenu1() As ComponentArt.Web.UI.Menu
            Dim menu As ComponentArt.Web.UI.Menu = New ComponentArt.Web.UI.Menu()
            Me.Menu1 = menu
            menu.TemplateControl = Me
            menu.ApplyStyleSheetSkin(Me)
            menu.ID = "Menu1"
            menu.ClientTarget = ComponentArt.Web.UI.ClientTargetLevel.Downlevel
            menu.CssClass = "MenuGroup"
            menu.DefaultGroupCssClass = "MenuGroup"
            menu.DefaultGroupItemSpacing = New System.Web.UI.WebControls.Unit(1.0R, System.Web.UI.WebControls.UnitType.Pixel)
            menu.DefaultItemLookId = "DefaultItemLook"
            menu.EnableViewState = False
            menu.ExpandDelay = 100
            menu.ImagesBaseUrl = "~/library/images/"
            menu.Orientation = ComponentArt.Web.UI.GroupOrientation.Horizontal
            menu.ScrollDownLookId = "DefaultItemLook"
            menu.ScrollUpLookId = "DefaultItemLook"
            menu.TopGroupItemSpacing = New System.Web.UI.WebControls.Unit(1.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Me.__BuildControlItemLooks(menu.ItemLooks)
            Me.__BuildControlMenu1Items(menu.Items)
            Return menu
        End Function

        Private Function __BuildControlMyPanel() As System.Web.UI.WebControls.Panel
            Dim panel As System.Web.UI.WebControls.Panel = New System.Web.UI.WebControls.Panel()
            Me.MyPanel = panel
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "MyPanel"
            Dim parser As System.Web.UI.IParserAccessor = panel
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Return panel
        End Function

        Private Function __BuildControlCallback1Content() As ComponentArt.Web.UI.CallBackContent
            Dim content As ComponentArt.Web.UI.CallBackContent = New ComponentArt.Web.UI.CallBackContent()
            Dim parser As System.Web.UI.IParserAccessor = content
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim panel As System.Web.UI.WebControls.Panel = Me.__BuildControlMyPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Return content
        End Function

        Private Function __BuildControlCallback1() As ComponentArt.Web.UI.CallBack
            Dim callBack As ComponentArt.Web.UI.CallBack = New ComponentArt.Web.UI.CallBack()
            Me.Callback1 = callBack
            callBack.TemplateControl = Me
            callBack.ApplyStyleSheetSkin(Me)
            callBack.ID = "Callback1"
            Dim content As ComponentArt.Web.UI.CallBackContent = Me.__BuildControlCallback1Content()
            callBack.Content = content
            Return callBack
        End Function

        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim title As System.Web.UI.WebControls.Literal = Me.__BuildControlPageTitle()
            parser.AddParsedSubObject(title)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""ChooseList"">" & vbCrLf & "        "))
            Dim sites As controls_ctl_sites_ascx = Me.__BuildControlCtl_sites1()
            parser.AddParsedSubObject(sites)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            Dim help As System.Web.UI.WebControls.ImageButton = Me.__BuildControlHelpButton()
            parser.AddParsedSubObject(help)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
            Dim menu As ComponentArt.Web.UI.Menu = Me.__BuildControlMenu1()
            parser.AddParsedSubObject(menu)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
            Dim callBack As ComponentArt.Web.UI.CallBack = Me.__BuildControlCallback1()
            parser.AddParsedSubObject(callBack)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal __ctrl As admin_reports_aspx)
            __ctrl.MasterPageFile = "~/nofooter.master"
            __ctrl.Title = "Welrarel SpamCenter :: Reports"
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("Menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(admin_reports_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(admin_reports_aspx.__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return -872865688
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
