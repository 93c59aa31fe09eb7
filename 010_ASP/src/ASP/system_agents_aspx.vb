' Builds the control tree for the agent-status page at ~/system/agents.aspx and hands each request
' to the page pipeline. The constructor fills shared state once per application domain: a string
' resource, and the list of files whose change makes the page out of date. FrameworkInitialize
' runs __BuildControlTree, which sets the master page and registers two content templates. The
' master page later invokes __BuildControlContent1 and __BuildControlContent2, which call the
' per-control builders, so fields such as Grid1, PageTitle and HelpButton are assigned before the
' code-behind's Page_Load uses them.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class system_agents_aspx
        Inherits Global.system_agents
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Set after the first constructor run so that later instances reuse __stringResource and
        ''' __fileDependencies instead of reading them again; all three fields are shared across
        ''' every request.
        ''' </summary>
        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Runs for each request's page instance, but only the first instance in the application
        ''' domain enters the initialization block.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/system/agents.aspx"
            If (system_agents_aspx.__initialized = False) Then
                system_agents_aspx.__stringResource = Me.ReadStringResource()
                ' VB array bounds are upper indices, so dependencies(5) holds six paths, indexes 0
                ' to 5; adding a file means raising the bound as well as adding an assignment.
                Dim dependencies(5) As String
                dependencies(0) = "~/system/agents.aspx"
                dependencies(1) = "~/master.master"
                dependencies(2) = "~/master.master.vb"
                dependencies(3) = "~/system/agents.aspx.vb"
                dependencies(4) = "~/controls/superadmin.ascx"
                dependencies(5) = "~/controls/superadmin.ascx.vb"
                ' The list includes the master page and the superadmin user control with their
                ' code files, so editing any of them marks this page as out of date.
                system_agents_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                system_agents_aspx.__initialized = True
            End If
            ' ScriptTimeout is in seconds and is set on every instance, not just the first;
            ' ASP.NET applies it only when debug compilation is off.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False means Page_Load is not found by its name; the code-behind attaches it
        ''' with a Handles clause instead, which is why it still runs.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Builds the superadmin user control for the Menu region and stores it in the Superadmin1
        ''' field; InitializeAsUserControl ties it to this page before the ID is assigned.
        ''' </summary>
        Private Function __BuildControlSuperadmin1() As Global.ASP.controls_superadmin_ascx
            Dim __ctrl As Global.ASP.controls_superadmin_ascx = New Global.ASP.controls_superadmin_ascx()
            Me.Superadmin1 = __ctrl
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "Superadmin1"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Template body for the Menu content region: places the superadmin control between
        ''' whitespace literals inside the container that the master page supplies.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim __superadmin As Global.ASP.controls_superadmin_ascx = Me.__BuildControlSuperadmin1()
            __parser.AddParsedSubObject(__superadmin)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Creates the empty Literal whose text LoadResources later fills with the localized page
        ''' heading.
        ''' </summary>
        Private Function __BuildControlPageTitle() As System.Web.UI.WebControls.Literal
            Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            Me.PageTitle = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "PageTitle"
            Return __ctrl
        End Function

        ''' <summary>
        ''' CausesValidation is off, so a click never triggers page validators; the client-side
        ''' onClick added in Page_Load returns false, which keeps the button from posting back.
        ''' </summary>
        Private Function __BuildControlHelpButton() As System.Web.UI.WebControls.ImageButton
            Dim __ctrl As System.Web.UI.WebControls.ImageButton = New System.Web.UI.WebControls.ImageButton()
            Me.HelpButton = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "HelpButton"
            __ctrl.CausesValidation = False
            __ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.AbsBottom
            __ctrl.ImageUrl = "~/library/images/help.gif"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Column index 0 holds agentID, the same field used as DataKeyField on the grid level, but
        ''' it is hidden from display.
        ''' </summary>
        Private Function __BuildControl__control5() As ComponentArt.Web.UI.GridColumn
            Dim __ctrl As ComponentArt.Web.UI.GridColumn = New ComponentArt.Web.UI.GridColumn()
            __ctrl.DataField = "agentID"
            __ctrl.Visible = False
            Return __ctrl
        End Function

        ''' <summary>
        ''' Column index 1; SetupGrid replaces this fixed heading with a localized one, and
        ''' IsSearchable lets the grid's search box match on server names.
        ''' </summary>
        Private Function __BuildControl__control6() As ComponentArt.Web.UI.GridColumn
            Dim __ctrl As ComponentArt.Web.UI.GridColumn = New ComponentArt.Web.UI.GridColumn()
            __ctrl.DataField = "server"
            __ctrl.HeadingText = "Server"
            __ctrl.IsSearchable = True
            Return __ctrl
        End Function

        ''' <summary>
        ''' Column index 2 shows the active field centered and has no heading here; SetupGrid
        ''' supplies the localized heading.
        ''' </summary>
        Private Function __BuildControl__control7() As ComponentArt.Web.UI.GridColumn
            Dim __ctrl As ComponentArt.Web.UI.GridColumn = New ComponentArt.Web.UI.GridColumn()
            __ctrl.Align = ComponentArt.Web.UI.TextAlign.Center
            __ctrl.DataField = "active"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Adds the three columns in a fixed order; SetupGrid addresses them by position,
        ''' Columns(1) and Columns(2), so reordering them here would make SetupGrid label the wrong
        ''' columns.
        ''' </summary>
        Private Sub __BuildControl__control4(ByVal __ctrl As ComponentArt.Web.UI.GridColumnCollection)
            Dim __column1 As ComponentArt.Web.UI.GridColumn = Me.__BuildControl__control5()
            __ctrl.Add(__column1)
            Dim __column2 As ComponentArt.Web.UI.GridColumn = Me.__BuildControl__control6()
            __ctrl.Add(__column2)
            Dim __column3 As ComponentArt.Web.UI.GridColumn = Me.__BuildControl__control7()
            __ctrl.Add(__column3)
        End Sub

        ''' <summary>
        ''' Describes the grid's only level: CSS class names for each part of the table, sort arrow
        ''' images, and agentID as the key that identifies each row.
        ''' </summary>
        Private Function __BuildControl__control3() As ComponentArt.Web.UI.GridLevel
            Dim __ctrl As ComponentArt.Web.UI.GridLevel = New ComponentArt.Web.UI.GridLevel()
            __ctrl.DataCellCssClass = "DataCell"
            __ctrl.DataKeyField = "agentID"
            __ctrl.GroupHeadingCssClass = "GroupHeading"
            __ctrl.HeadingCellCssClass = "HeadingCell"
            __ctrl.HeadingRowCssClass = "HeadingRow"
            __ctrl.HeadingTextCssClass = "HeadingCellText"
            __ctrl.RowCssClass = "Row"
            __ctrl.SelectedRowCssClass = "SelectedRow"
            __ctrl.SortAscendingImageUrl = "asc.gif"
            __ctrl.SortDescendingImageUrl = "desc.gif"
            Me.__BuildControl__control4(__ctrl.Columns)
            Return __ctrl
        End Function

        ''' <summary>
        ''' The grid has exactly one level, which SetupGrid reaches as Levels(0).
        ''' </summary>
        Private Sub __BuildControl__control2(ByVal __ctrl As ComponentArt.Web.UI.GridLevelCollection)
            Dim __level As ComponentArt.Web.UI.GridLevel = Me.__BuildControl__control3()
            __ctrl.Add(__level)
        End Sub

        ''' <summary>
        ''' Width and Height are 100 percent, so the grid sizes to MyPanel, which is fixed at 350
        ''' pixels wide. Headings and search text set here are fixed values or absent; SetupGrid
        ''' overwrites them with localized strings on first load.
        ''' </summary>
        Private Function __BuildControlGrid1() As ComponentArt.Web.UI.Grid
            Dim __ctrl As ComponentArt.Web.UI.Grid = New ComponentArt.Web.UI.Grid()
            Me.Grid1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Grid1"
            __ctrl.AllowMultipleSelect = False
            __ctrl.AllowPaging = False
            __ctrl.CssClass = "Grid"
            __ctrl.FooterCssClass = "GridFooter"
            __ctrl.GroupByTextCssClass = "GroupByText"
            __ctrl.GroupingNotificationTextCssClass = "GridHeaderText"
            __ctrl.GroupingPageSize = 5
            __ctrl.HeaderCssClass = "GridHeader"
            __ctrl.Height = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Percentage)
            __ctrl.ImagesBaseUrl = "~/library/images"
            __ctrl.PagerButtonHeight = 0
            __ctrl.PagerButtonWidth = 0
            __ctrl.PagerImagesFolderUrl = "~/library/images/pager"
            __ctrl.PagerStyle = ComponentArt.Web.UI.GridPagerStyle.Slider
            __ctrl.PagerTextCssClass = "GridHeaderText"
            __ctrl.PageSize = 15
            __ctrl.PreExpandOnGroup = True
            __ctrl.RunningMode = ComponentArt.Web.UI.GridRunningMode.Client
            __ctrl.SearchOnKeyPress = True
            __ctrl.ShowHeader = False
            __ctrl.ShowSearchBox = True
            __ctrl.Width = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Percentage)
            Me.__BuildControl__control2(__ctrl.Levels)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Wraps the grid in a 350-pixel panel; the grid is created inside this method, so Grid1 is
        ''' assigned only once the Content template is instantiated.
        ''' </summary>
        Private Function __BuildControlMyPanel() As System.Web.UI.WebControls.Panel
            Dim __ctrl As System.Web.UI.WebControls.Panel = New System.Web.UI.WebControls.Panel()
            Me.MyPanel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "MyPanel"
            __ctrl.CssClass = "Panel"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(350, System.Web.UI.WebControls.UnitType.Pixel)
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "          "))
            Dim __grid As ComponentArt.Web.UI.Grid = Me.__BuildControlGrid1()
            __parser.AddParsedSubObject(__grid)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("     " & vbCrLf & "      "))
            Return __ctrl
        End Function

        ''' <summary>
        ''' Template body for the Content region: emits the Title, Help and Content div markup as
        ''' literals, with the heading, the help button and the panel placed between them. Literals
        ''' and controls must alternate in this order for each div to close around the right
        ''' control.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim __pageTitle As System.Web.UI.WebControls.Literal = Me.__BuildControlPageTitle()
            __parser.AddParsedSubObject(__pageTitle)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            Dim __helpButton As System.Web.UI.WebControls.ImageButton = Me.__BuildControlHelpButton()
            __parser.AddParsedSubObject(__helpButton)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">    " & vbCrLf & "      "))
            Dim __panel As System.Web.UI.WebControls.Panel = Me.__BuildControlMyPanel()
            __parser.AddParsedSubObject(__panel)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>      " & vbCrLf))
        End Sub

        ''' <summary>
        ''' Culture and UICulture are set to Auto before InitializeCulture runs, so the browser's
        ''' preferred language selects the Resources strings used in LoadResources. The template
        ''' keys Menu and Content must match placeholder IDs in the master page; a name with no
        ''' matching placeholder makes the page fail.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As system_agents_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel SpamCenter :: Agent Status"
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("Menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            ' Only whitespace literals sit directly on the page; with a master page, other
            ' top-level markup outside the content regions is not allowed.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Order matters: the string resource pointer is set before the tree is built, and file
        ''' dependencies are added afterwards. ValidateInput turns on request validation, so later
        ''' reads of form or query values that look like markup raise an error; event validation, by
        ''' contrast, was switched off in __BuildControlTree.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(system_agents_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(system_agents_aspx.__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Fixed value that the framework uses to identify this page type, for example when
        ''' checking view state; it must stay the same between requests.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 2032046609
        End Function

        ''' <summary>
        ''' Passes the request unchanged to the base Page pipeline, which calls FrameworkInitialize
        ''' and raises Init, Load and the other page events.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
