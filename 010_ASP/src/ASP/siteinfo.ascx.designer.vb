Option Strict On
Option Explicit On

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class controls_siteinfo_ascx
        Inherits Global.controls_siteinfo

        Private Shared initialized As Boolean
        Private Shared stringResource As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/controls/siteinfo.ascx"
            If Not initialized Then
                stringResource = Me.ReadStringResource()
                initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function BuildSiteIDColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.DataField = "siteID"
            column.Visible = False
            Return column
        End Function

        Private Function BuildSiteNameColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.Align = ComponentArt.Web.UI.TextAlign.Left
            column.AllowGrouping = ComponentArt.Web.UI.InheritBool.[True]
            column.DataField = "name"
            column.HeadingText = "Site"
            column.Width = 300
            Return column
        End Function

        Private Function BuildUserCountColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.Align = ComponentArt.Web.UI.TextAlign.Right
            column.AllowGrouping = ComponentArt.Web.UI.InheritBool.[True]
            column.DataField = "UserCount"
            column.HeadingText = "Mailboxes"
            column.Width = 100
            Return column
        End Function

        Private Sub BuildGridColumns(ByVal columns As ComponentArt.Web.UI.GridColumnCollection)
            Dim siteIDColumn As ComponentArt.Web.UI.GridColumn = Me.BuildSiteIDColumn()
            columns.Add(siteIDColumn)
            Dim siteNameColumn As ComponentArt.Web.UI.GridColumn = Me.BuildSiteNameColumn()
            columns.Add(siteNameColumn)
            Dim userCountColumn As ComponentArt.Web.UI.GridColumn = Me.BuildUserCountColumn()
            columns.Add(userCountColumn)
        End Sub

        Private Function BuildGridLevel() As ComponentArt.Web.UI.GridLevel
            Dim level As New ComponentArt.Web.UI.GridLevel()
            level.AlternatingRowCssClass = "AlternatingRow"
            level.DataCellCssClass = "DataCell"
            level.DataKeyField = "siteID"
            level.HeadingCellCssClass = "HeadingCell"
            level.HeadingRowCssClass = "HeadingRow"
            level.HeadingTextCssClass = "HeadingCellText"
            level.RowCssClass = "Row"
            level.SelectedRowCssClass = "SelectedRow"
            level.ShowSelectorCells = True
            level.SortAscendingImageUrl = "asc.gif"
            level.SortDescendingImageUrl = "desc.gif"
            Me.BuildGridColumns(level.Columns)
            Return level
        End Function

        Private Sub BuildGridLevels(ByVal levels As ComponentArt.Web.UI.GridLevelCollection)
            Dim level As ComponentArt.Web.UI.GridLevel = Me.BuildGridLevel()
            levels.Add(level)
        End Sub

        Private Function BuildLoadingFeedbackTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            Me.LoadingFeedbackTemplate = template
            DirectCast(template, System.Web.UI.Control).ID = "LoadingFeedbackTemplate"
            Dim parser As System.Web.UI.IParserAccessor = CType(template, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25332, 396, True))
            Return template
        End Function

        Private Function BuildSliderTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            Me.SliderTemplate = template
            DirectCast(template, System.Web.UI.Control).ID = "SliderTemplate"
            Dim parser As System.Web.UI.IParserAccessor = CType(template, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25728, 288, True))
            Return template
        End Function

        Private Sub BuildClientTemplates(ByVal templates As System.Collections.ArrayList)
            Dim loadingTemplate As ComponentArt.Web.UI.ClientTemplate = Me.BuildLoadingFeedbackTemplate()
            templates.Add(loadingTemplate)
            Dim sliderTemplateControl As ComponentArt.Web.UI.ClientTemplate = Me.BuildSliderTemplate()
            templates.Add(sliderTemplateControl)
        End Sub

        Private Function BuildGrid1() As ComponentArt.Web.UI.Grid
            Dim grid As New ComponentArt.Web.UI.Grid()
            Me.Grid1 = grid
            DirectCast(grid, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            DirectCast(grid, System.Web.UI.Control).ID = "Grid1"
            grid.AllowMultipleSelect = False
            grid.AllowPaging = False
            DirectCast(grid, System.Web.UI.WebControls.WebControl).CssClass = "Grid"
            grid.FooterCssClass = "GridFooter"
            grid.GroupByTextCssClass = "GroupByText"
            grid.GroupingNotificationTextCssClass = "GridHeaderText"
            grid.GroupingPageSize = 5
            grid.HeaderCssClass = "GridHeader"
            Dim size As System.Web.UI.WebControls.Unit = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
            DirectCast(grid, System.Web.UI.WebControls.WebControl).Height = size
            grid.ImagesBaseUrl = "~/library/images"
            grid.PagerButtonHeight = 0
            grid.PagerButtonWidth = 0
            grid.PagerImagesFolderUrl = "~/library/images/pager"
            grid.PagerStyle = ComponentArt.Web.UI.GridPagerStyle.Slider
            grid.PagerTextCssClass = "GridHeaderText"
            grid.PageSize = 15
            grid.PreExpandOnGroup = True
            grid.RunningMode = ComponentArt.Web.UI.GridRunningMode.Client
            grid.SearchOnKeyPress = True
            grid.ShowHeader = False
            grid.ShowSearchBox = True
            size = New System.Web.UI.WebControls.Unit(400.0R, System.Web.UI.WebControls.UnitType.Pixel)
            DirectCast(grid, System.Web.UI.WebControls.WebControl).Width = size
            Me.BuildGridLevels(grid.Levels)
            Me.BuildClientTemplates(grid.ClientTemplates)
            Return grid
        End Function

        Private Sub BuildControlTree(ByVal container As controls_siteinfo_ascx)
            Dim grid As ComponentArt.Web.UI.Grid = Me.BuildGrid1()
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(stringResource, 0)
            Me.BuildControlTree(Me)
        End Sub
    End Class
End Namespace
