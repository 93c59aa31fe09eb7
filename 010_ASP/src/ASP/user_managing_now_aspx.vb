' Builds the managed-mailboxes page. It ties the page to a master page and fills the master's Menu
' region with a user control. It fills the Content region with a title, a help button and a panel
' that holds a paged, searchable grid of mailboxes. The first instance created loads a string
' resource and the list of files the page depends on into shared fields. FrameworkInitialize then
' points the page at that resource, builds the control tree, registers the dependencies and turns
' on request validation. The grid's columns, level and client templates are linked by string IDs
' and field names that must match each other.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class user_managing_now_aspx
        Inherits Global.user_managing_now
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance: it is set once the first constructor has loaded the resource
        ''' and the dependency list, so later instances skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's string resource. The loading template reads its markup from here by
        ''' offset, so this must be filled before FrameworkInitialize builds the tree.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped dependency list, registered on each page instance in FrameworkInitialize. A
        ''' change to any listed file invalidates the cached page type.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Sets the virtual path on every instance, but fills the shared fields only on the first
        ''' one.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/user/managing_now.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' The bound 5 is the upper index, not the count, so the array holds six paths at
                ' indices 0 through 5. Adding a file means raising the bound.
                Dim dependencies(5) As String
                dependencies(0) = "~/user/managing_now.aspx"
                dependencies(1) = "~/master.master"
                dependencies(2) = "~/master.master.vb"
                dependencies(3) = "~/user/managing_now.aspx.vb"
                dependencies(4) = "~/controls/user.ascx"
                dependencies(5) = "~/controls/user.ascx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, and it is reassigned each time a page instance is
            ' constructed.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' With automatic events off, handlers such as Page_Load are not wired up by name.
        ''' Code-behind must attach them explicitly, for example with Handles.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Creates the user control for the Menu region and stores it in User1 so page code can
        ''' reach it. It binds the control to this page before its ID is assigned.
        ''' </summary>
        Private Function __BuildControlUser1() As controls_user_ascx
            Dim ctrl As New controls_user_ascx()
            User1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "User1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the Menu content region with whitespace, the user control and whitespace; they
        ''' render in the order they are added.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim userControl As controls_user_ascx = __BuildControlUser1()
            parser.AddParsedSubObject(userControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Creates an empty literal; nothing here sets its Text, so the Title div renders empty
        ''' unless other page code fills PageTitle.
        ''' </summary>
        Private Function __BuildControlPageTitle() As Literal
            Dim ctrl As New Literal()
            PageTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PageTitle"
            Return ctrl
        End Function

        Private Function __BuildControlHelpButton() As ImageButton
            Dim ctrl As New ImageButton()
            HelpButton = ctrl
            ctrl.TemplateControl = Me
            ' The skin is applied before ID and ImageUrl are set, so the explicit settings below
            ' take precedence over skin values.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HelpButton"
            ctrl.ImageUrl = "~/library/images/help.gif"
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden column that carries groupID, the same field the level names as its DataKeyField.
        ''' </summary>
        Private Function __BuildControl__control5() As ComponentArt.Web.UI.GridColumn
            Dim ctrl As New ComponentArt.Web.UI.GridColumn()
            ctrl.DataField = "groupID"
            ctrl.Visible = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Fixed-width icon column, width 20. Its cells render the client template with ID
        ''' UserIconTemplate, so that string must match the template's ID set further down.
        ''' </summary>
        Private Function __BuildControl__control6() As ComponentArt.Web.UI.GridColumn
            Dim ctrl As New ComponentArt.Web.UI.GridColumn()
            ctrl.Align = CType(2, ComponentArt.Web.UI.TextAlign)
            ctrl.AllowGrouping = CType(1, ComponentArt.Web.UI.InheritBool)
            ctrl.DataCellClientTemplateId = "UserIconTemplate"
            ctrl.FixedWidth = True
            ctrl.HeadingImageUrl = "icon_icon.gif"
            ctrl.Width = 20
            Return ctrl
        End Function

        ''' <summary>
        ''' Mailbox column bound to LoweredEmail, which is also the grid's sort field. It is
        ''' searchable, so text typed in the grid's search box is matched against it.
        ''' </summary>
        Private Function __BuildControl__control7() As ComponentArt.Web.UI.GridColumn
            Dim ctrl As New ComponentArt.Web.UI.GridColumn()
            ctrl.DataCellClientTemplateId = "SenderTemplate"
            ctrl.DataField = "LoweredEmail"
            ctrl.HeadingText = "Mailbox"
            ctrl.IsSearchable = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Actions column that renders EditTemplate, which holds the per-row Remove link.
        ''' </summary>
        Private Function __BuildControl__control8() As ComponentArt.Web.UI.GridColumn
            Dim ctrl As New ComponentArt.Web.UI.GridColumn()
            ctrl.Align = CType(2, ComponentArt.Web.UI.TextAlign)
            ctrl.AllowGrouping = CType(1, ComponentArt.Web.UI.InheritBool)
            ctrl.DataCellClientTemplateId = "EditTemplate"
            ctrl.EditControlType = CType(2, ComponentArt.Web.UI.GridColumnEditControlType)
            ctrl.FixedWidth = True
            ctrl.HeadingText = "Actions"
            ctrl.Width = 125
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds the four columns in display order: hidden group id, icon, mailbox, actions.
        ''' Reordering the Add calls reorders the columns.
        ''' </summary>
        Private Sub __BuildControl__control4(ByVal __ctrl As ComponentArt.Web.UI.GridColumnCollection)
            Dim groupColumn As ComponentArt.Web.UI.GridColumn = __BuildControl__control5()
            __ctrl.Add(groupColumn)
            Dim iconColumn As ComponentArt.Web.UI.GridColumn = __BuildControl__control6()
            __ctrl.Add(iconColumn)
            Dim mailboxColumn As ComponentArt.Web.UI.GridColumn = __BuildControl__control7()
            __ctrl.Add(mailboxColumn)
            Dim actionsColumn As ComponentArt.Web.UI.GridColumn = __BuildControl__control8()
            __ctrl.Add(actionsColumn)
        End Sub

        ''' <summary>
        ''' Defines the grid's single level: CSS class names for each row and cell kind, selector
        ''' cells, sort arrow images and the columns built above.
        ''' </summary>
        Private Function __BuildControl__control3() As ComponentArt.Web.UI.GridLevel
            Dim ctrl As New ComponentArt.Web.UI.GridLevel()
            ctrl.AlternatingRowCssClass = "AlternatingRow"
            ctrl.DataCellCssClass = "DataCell"
            ctrl.DataKeyField = "groupID"
            ctrl.GroupHeadingCssClass = "GroupHeading"
            ctrl.HeadingCellCssClass = "HeadingCell"
            ctrl.HeadingRowCssClass = "HeadingRow"
            ctrl.HeadingTextCssClass = "HeadingCellText"
            ctrl.RowCssClass = "Row"
            ctrl.SelectedRowCssClass = "SelectedRow"
            ctrl.ShowSelectorCells = True
            ctrl.SortAscendingImageUrl = "asc.gif"
            ctrl.SortDescendingImageUrl = "desc.gif"
            __BuildControl__control4(ctrl.Columns)
            Return ctrl
        End Function

        Private Sub __BuildControl__control2(ByVal __ctrl As ComponentArt.Web.UI.GridLevelCollection)
            Dim level As ComponentArt.Web.UI.GridLevel = __BuildControl__control3()
            __ctrl.Add(level)
        End Sub

        ''' <summary>
        ''' Text between ## markers is an expression on the row's DataItem, filled in for each row.
        ''' This shows the row's LoweredEmail both as the div's tooltip and as its content.
        ''' </summary>
        Private Function __BuildControlSenderTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim ctrl As New ComponentArt.Web.UI.ClientTemplate()
            SenderTemplate = ctrl
            DirectCast(ctrl, Control).ID = "SenderTemplate"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div title=""## DataItem.GetMember('LoweredEmail').Value ##"">" & vbCrLf & "                            ## DataItem.GetMember(""LoweredEmail"").Value ##</div>" & vbCrLf & "                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' The Remove link passes the row's client ID to a deleteRow script function. The grid is
        ''' set to call back to the server on delete and names onDelete as its client-side delete
        ''' handler.
        ''' </summary>
        Private Function __BuildControlEditTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim ctrl As New ComponentArt.Web.UI.ClientTemplate()
            EditTemplate = ctrl
            DirectCast(ctrl, Control).ID = "EditTemplate"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <a href=""javascript:deleteRow('## DataItem.ClientId ##')"">Remove</a>" & vbCrLf & "                    "))
            Return ctrl
        End Function

        Private Function __BuildControlUserIconTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim ctrl As New ComponentArt.Web.UI.ClientTemplate()
            UserIconTemplate = ctrl
            DirectCast(ctrl, Control).ID = "UserIconTemplate"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <img alt="""" border=""0"" height=""16"" src=""/spamcenter/library/images/sm_user.gif"" width=""16"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Its markup is not inline. It comes from the string resource as 497 characters starting
        ''' at offset 0, which is why FrameworkInitialize sets the resource pointer before the tree
        ''' is built.
        ''' </summary>
        Private Function __BuildControlLoadingFeedbackTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim ctrl As New ComponentArt.Web.UI.ClientTemplate()
            LoadingFeedbackTemplate = ctrl
            DirectCast(ctrl, Control).ID = "LoadingFeedbackTemplate"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 497, True))
            Return ctrl
        End Function

        ''' <summary>
        ''' Registers all four client templates with the grid. Columns and the loading panel find
        ''' templates only by ID, so a template missing here cannot be referenced.
        ''' </summary>
        Private Sub __BuildControl__control9(ByVal __ctrl As System.Collections.ArrayList)
            Dim senderTemplateControl As ComponentArt.Web.UI.ClientTemplate = __BuildControlSenderTemplate()
            __ctrl.Add(senderTemplateControl)
            Dim editTemplateControl As ComponentArt.Web.UI.ClientTemplate = __BuildControlEditTemplate()
            __ctrl.Add(editTemplateControl)
            Dim userIconTemplateControl As ComponentArt.Web.UI.ClientTemplate = __BuildControlUserIconTemplate()
            __ctrl.Add(userIconTemplateControl)
            Dim loadingTemplateControl As ComponentArt.Web.UI.ClientTemplate = __BuildControlLoadingFeedbackTemplate()
            __ctrl.Add(loadingTemplateControl)
        End Sub

        ''' <summary>
        ''' Builds the mailbox grid: skin first, then explicit settings, then levels and client
        ''' templates. With PageSize 15, for example, 40 mailboxes span three pages of 15, 15 and 10
        ''' rows.
        ''' </summary>
        Private Function __BuildControlGrid1() As ComponentArt.Web.UI.Grid
            Dim ctrl As New ComponentArt.Web.UI.Grid()
            Grid1 = ctrl
            DirectCast(ctrl, Control).ApplyStyleSheetSkin(Me)
            DirectCast(ctrl, Control).ID = "Grid1"
            ctrl.AllowTextSelection = False
            ctrl.AutoAdjustPageSize = False
            ' Deletes trigger a callback to the server, while inserts and updates do not call back
            ' or post back on their own.
            ctrl.AutoCallBackOnDelete = True
            ctrl.AutoCallBackOnInsert = False
            ctrl.AutoPostBackOnUpdate = False
            ctrl.ClientSideOnDelete = "onDelete"
            ctrl.CollapseSlide = CType(0, ComponentArt.Web.UI.SlideType)
            DirectCast(ctrl, WebControl).CssClass = "Grid"
            ctrl.EmptyGridText = "No mailboxes found"
            DirectCast(ctrl, Control).EnableViewState = True
            ctrl.FillContainer = False
            ctrl.FooterCssClass = "GridFooter"
            ctrl.GroupByTextCssClass = "GroupByText"
            ctrl.GroupingNotificationTextCssClass = "GridHeaderText"
            ctrl.GroupingPageSize = 10
            ctrl.HeaderCssClass = "GridHeader"
            ctrl.ImagesBaseUrl = "~/library/images"
            ' Refers by ID to the loading template registered in __BuildControl__control9.
            ctrl.LoadingPanelClientTemplateId = "LoadingFeedbackTemplate"
            ctrl.LoadingPanelPosition = CType(4, ComponentArt.Web.UI.GridRelativePosition)
            ctrl.PagerButtonHeight = 22
            ctrl.PagerButtonWidth = 0
            ctrl.PagerImagesFolderUrl = "~/library/images/pager"
            ctrl.PagerStyle = CType(0, ComponentArt.Web.UI.GridPagerStyle)
            ctrl.PagerTextCssClass = "GridFooterText"
            ctrl.PageSize = 15
            ctrl.RunningMode = CType(2, ComponentArt.Web.UI.GridRunningMode)
            ctrl.SearchOnKeyPress = True
            ctrl.ShowHeader = True
            ctrl.ShowSearchBox = True
            ' Initial ordering is by LoweredEmail, the field bound to the mailbox column.
            ctrl.Sort = "LoweredEmail"
            ctrl.TreeLineImageHeight = 19
            ctrl.TreeLineImagesFolderUrl = "~/library/images/lines"
            ctrl.TreeLineImageWidth = 22
            DirectCast(ctrl, WebControl).Width = New Unit(100.0R, UnitType.Percentage)
            ' Levels and templates are attached after every grid property has been set.
            __BuildControl__control2(ctrl.Levels)
            __BuildControl__control9(ctrl.ClientTemplates)
            Return ctrl
        End Function

        ''' <summary>
        ''' Fixed 400-pixel panel that wraps the grid; the grid's 100 percent width makes it fill
        ''' this panel.
        ''' </summary>
        Private Function __BuildControlMyPanel() As Panel
            Dim ctrl As New Panel()
            MyPanel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MyPanel"
            ctrl.CssClass = "Panel"
            ctrl.Width = New Unit(400.0R, UnitType.Pixel)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim grid As ComponentArt.Web.UI.Grid = __BuildControlGrid1()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the Content region with three divs, Title, Help and Content, holding the title
        ''' literal, the help button and the panel. Markup and controls are interleaved so they
        ''' render in this order.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim titleControl As Literal = __BuildControlPageTitle()
            parser.AddParsedSubObject(titleControl)
            parser.AddParsedSubObject(New LiteralControl("        " & vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            Dim helpControl As ImageButton = __BuildControlHelpButton()
            parser.AddParsedSubObject(helpControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
            Dim panelControl As Panel = __BuildControlMyPanel()
            parser.AddParsedSubObject(panelControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets the page's master, title and culture settings before any content is built.
        ''' InitializeCulture runs after Culture and UICulture are set to Auto, so the request's
        ''' browser languages choose the culture.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As user_managing_now_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel SpamCenter :: Managed Mailboxes"
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            __ctrl.EnableEventValidation = False
            InitializeCulture()
            ' The names Menu and Content must match content placeholder IDs in the master page.
            ' The builder methods run later, when the master page instantiates those regions.
            AddContentTemplate("Menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            AddContentTemplate("Content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Order matters here. The resource pointer must be set before the tree is built because
        ''' the loading template reads from it, and input validation is enabled last so later reads
        ''' of request values are checked.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value that identifies this page type.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -569979645
        End Function

        ''' <summary>
        ''' Hands the request to the base page, which runs the full page life cycle, including
        ''' FrameworkInitialize.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
