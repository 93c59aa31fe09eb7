Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Charting = ComponentArt.Charting
Imports WebUI = ComponentArt.Web.UI

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class admin_reports_topreceivers_ascx
    Inherits Global.admin_reports_topreceivers

    Private Shared initialized As Boolean
    Private Shared stringResource As Object

    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin/reports/topreceivers.ascx"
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

    Private Function BuildLabel1() As Label
        Dim ctrl As New Label()
        Label1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "Label1"
        ctrl.CssClass = "SmallText"
        ctrl.Text = "Show: "
        Return ctrl
    End Function

    Private Function BuildLstTopN() As DropDownList
        Dim ctrl As New DropDownList()
        lstTopN = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lstTopN"
        ctrl.AutoPostBack = True
        Return ctrl
    End Function

    Private Function BuildLabel2() As Label
        Dim ctrl As New Label()
        Label2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "Label2"
        ctrl.Font.Bold = True
        ctrl.Text = "Top Receivers"
        Return ctrl
    End Function

    Private Function BuildSeriesS0() As Charting.Series
        Dim series As New Charting.Series()
        DirectCast(series, Charting.SeriesBase).Name = "S0"
        Return series
    End Function

    Private Function BuildSeriesS1() As Charting.Series
        Dim series As New Charting.Series()
        DirectCast(series, Charting.SeriesBase).Name = "S1"
        Return series
    End Function

    Private Sub BuildChartSeries(ByVal collection As Charting.SeriesCollection)
        collection.Add(BuildSeriesS0())
        collection.Add(BuildSeriesS1())
    End Sub

    Private Function BuildChartFrame() As Charting.ChartFrame
        Dim frame As New Charting.ChartFrame()
        frame.Font = New System.Drawing.Font("Arial", 12.0F)
        frame.FrameColor = System.Drawing.Color.Transparent
        Return frame
    End Function

    Private Function BuildStripSetYinPlaneYZ() As Charting.StripSet
        Dim strip As New Charting.StripSet()
        strip.AxisOrientation = Charting.AxisOrientation.Y
        strip.Name = "YinPlaneYZ"
        Return strip
    End Function

    Private Function BuildStripSetZinPlaneYZ() As Charting.StripSet
        Dim strip As New Charting.StripSet()
        strip.AxisOrientation = Charting.AxisOrientation.Z
        strip.Layer = 1
        strip.Name = "ZinPlaneYZ"
        DirectCast(strip, Charting.ChartObject).Visible = False
        Return strip
    End Function

    Private Sub BuildPlaneYZStripSets(ByVal collection As Charting.StripSetCollection)
        collection.Add(BuildStripSetYinPlaneYZ())
        collection.Add(BuildStripSetZinPlaneYZ())
    End Sub

    Private Function BuildGridYinPlaneYZ() As Charting.Grid
        Dim grid As New Charting.Grid()
        grid.AxisOrientation = Charting.AxisOrientation.Y
        grid.AxisOrientation2 = Charting.AxisOrientation.Z
        grid.LineStyleName = "CoordinateLine"
        grid.Name = "YinPlaneYZ"
        Return grid
    End Function

    Private Function BuildGridZinPlaneYZ() As Charting.Grid
        Dim grid As New Charting.Grid()
        grid.AxisOrientation = Charting.AxisOrientation.Z
        grid.AxisOrientation2 = Charting.AxisOrientation.Y
        grid.LineStyleName = "CoordinateLine"
        grid.Name = "ZinPlaneYZ"
        Return grid
    End Function

    Private Sub BuildPlaneYZGrids(ByVal collection As Charting.GridCollection)
        collection.Add(BuildGridYinPlaneYZ())
        collection.Add(BuildGridZinPlaneYZ())
    End Sub

    Private Function BuildPlaneYZ() As Charting.CoordinatePlane
        Dim plane As New Charting.CoordinatePlane()
        BuildPlaneYZStripSets(plane.StripSets)
        BuildPlaneYZGrids(plane.Grids)
        Return plane
    End Function

    Private Function BuildAnnotationYAtZmax() As Charting.AxisAnnotation
        Dim annotation As New Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Charting.AxisOrientation.Z
        annotation.LiftZ = 0.2
        annotation.Name = "Y@Zmax"
        annotation.PositionKind = Charting.AxisLinePositionKind.FromLineAxisMax
        annotation.TickMarkStyleName = "Default"
        Return annotation
    End Function

    Private Function BuildAnnotationYAtXmin() As Charting.AxisAnnotation
        Dim annotation As New Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Charting.AxisOrientation.X
        annotation.LiftZ = 0.2
        annotation.Name = "Y@Xmin"
        annotation.PositionKind = Charting.AxisLinePositionKind.FromPlaneAxisMin
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    Private Function BuildAnnotationYAtXmax() As Charting.AxisAnnotation
        Dim annotation As New Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Charting.AxisOrientation.X
        annotation.LiftZ = 0.2
        annotation.Name = "Y@Xmax"
        annotation.PositionKind = Charting.AxisLinePositionKind.FromLineAxisMax
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    Private Function BuildAnnotationYAtZmin() As Charting.AxisAnnotation
        Dim annotation As New Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Charting.AxisOrientation.Z
        annotation.LiftZ = 0.2
        annotation.Name = "Y@Zmin"
        annotation.PositionKind = Charting.AxisLinePositionKind.FromPlaneAxisMin
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    Private Sub BuildYAxisAnnotations(ByVal collection As Charting.AxisAnnotationCollection)
        collection.Add(BuildAnnotationYAtZmax())
        collection.Add(BuildAnnotationYAtXmin())
        collection.Add(BuildAnnotationYAtXmax())
        collection.Add(BuildAnnotationYAtZmin())
    End Sub

    Private Function BuildYAxis() As Charting.Axis
        Dim axis As New Charting.Axis()
        BuildYAxisAnnotations(axis.AxisAnnotations)
        Return axis
    End Function

    Private Function BuildStripSetXinPlaneXY() As Charting.StripSet
        Dim strip As New Charting.StripSet()
        strip.AxisOrientation = Charting.AxisOrientation.X
        strip.Layer = 1
        strip.Name = "XinPlaneXY"
        DirectCast(strip, Charting.ChartObject).Visible = False
        Return strip
    End Function

    Private Function BuildStripSetYinPlaneXY() As Charting.StripSet
        Dim strip As New Charting.StripSet()
        strip.AxisOrientation = Charting.AxisOrientation.Y
        strip.Name = "YinPlaneXY"
        Return strip
    End Function

    Private Sub BuildPlaneXYStripSets(ByVal collection As Charting.StripSetCollection)
        collection.Add(BuildStripSetXinPlaneXY())
        collection.Add(BuildStripSetYinPlaneXY())
    End Sub

    Private Function BuildGridYinPlaneXY() As Charting.Grid
        Dim grid As New Charting.Grid()
        grid.AxisOrientation = Charting.AxisOrientation.Y
        grid.AxisOrientation2 = Charting.AxisOrientation.X
        grid.LineStyleName = "CoordinateLine"
        grid.Name = "YinPlaneXY"
        Return grid
    End Function

    Private Function BuildGridXinPlaneXY() As Charting.Grid
        Dim grid As New Charting.Grid()
        grid.AxisOrientation = Charting.AxisOrientation.X
        grid.AxisOrientation2 = Charting.AxisOrientation.Y
        grid.LineStyleName = "CoordinateLine"
        grid.Name = "XinPlaneXY"
        Return grid
    End Function

    Private Sub BuildPlaneXYGrids(ByVal collection As Charting.GridCollection)
        collection.Add(BuildGridYinPlaneXY())
        collection.Add(BuildGridXinPlaneXY())
    End Sub

    Private Function BuildPlaneXY() As Charting.CoordinatePlane
        Dim plane As New Charting.CoordinatePlane()
        BuildPlaneXYStripSets(plane.StripSets)
        BuildPlaneXYGrids(plane.Grids)
        Return plane
    End Function

    Private Function BuildStripSetZinPlaneZX() As Charting.StripSet
        Dim strip As New Charting.StripSet()
        strip.AxisOrientation = Charting.AxisOrientation.Z
        strip.Layer = 1
        strip.Name = "ZinPlaneZX"
        DirectCast(strip, Charting.ChartObject).Visible = False
        Return strip
    End Function

    Private Function BuildStripSetXinPlaneZX() As Charting.StripSet
        Dim strip As New Charting.StripSet()
        strip.AxisOrientation = Charting.AxisOrientation.X
        strip.Name = "XinPlaneZX"
        Return strip
    End Function

    Private Sub BuildPlaneZXStripSets(ByVal collection As Charting.StripSetCollection)
        collection.Add(BuildStripSetZinPlaneZX())
        collection.Add(BuildStripSetXinPlaneZX())
    End Sub

    Private Function BuildGridXinPlaneZX() As Charting.Grid
        Dim grid As New Charting.Grid()
        grid.AxisOrientation = Charting.AxisOrientation.X
        grid.AxisOrientation2 = Charting.AxisOrientation.Z
        grid.LineStyleName = "CoordinateLine"
        grid.Name = "XinPlaneZX"
        Return grid
    End Function

    Private Function BuildGridZinPlaneZX() As Charting.Grid
        Dim grid As New Charting.Grid()
        grid.AxisOrientation = Charting.AxisOrientation.Z
        grid.AxisOrientation2 = Charting.AxisOrientation.X
        grid.LineStyleName = "CoordinateLine"
        grid.Name = "ZinPlaneZX"
        Return grid
    End Function

    Private Sub BuildPlaneZXGrids(ByVal collection As Charting.GridCollection)
        collection.Add(BuildGridXinPlaneZX())
        collection.Add(BuildGridZinPlaneZX())
    End Sub

    Private Function BuildPlaneZX() As Charting.CoordinatePlane
        Dim plane As New Charting.CoordinatePlane()
        BuildPlaneZXStripSets(plane.StripSets)
        BuildPlaneZXGrids(plane.Grids)
        Return plane
    End Function

    Private Function BuildAnnotationXAtZmax() As Charting.AxisAnnotation
        Dim annotation As New Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Charting.AxisOrientation.Z
        annotation.LiftZ = 0.2
        annotation.Name = "X@Zmax"
        annotation.PositionKind = Charting.AxisLinePositionKind.FromLineAxisMax
        annotation.TickMarkStyleName = "Default"
        Return annotation
    End Function

    Private Function BuildAnnotationXAtYmin() As Charting.AxisAnnotation
        Dim annotation As New Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Charting.AxisOrientation.Y
        annotation.LiftZ = 0.2
        annotation.Name = "X@Ymin"
        annotation.PositionKind = Charting.AxisLinePositionKind.FromPlaneAxisMin
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    Private Function BuildAnnotationXAtYmax() As Charting.AxisAnnotation
        Dim annotation As New Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Charting.AxisOrientation.Y
        annotation.LiftZ = 0.2
        annotation.Name = "X@Ymax"
        annotation.PositionKind = Charting.AxisLinePositionKind.FromLineAxisMax
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    Private Function BuildAnnotationXAtZmin() As Charting.AxisAnnotation
        Dim annotation As New Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Charting.AxisOrientation.Z
        annotation.LiftZ = 0.2
        annotation.Name = "X@Zmin"
        annotation.PositionKind = Charting.AxisLinePositionKind.FromPlaneAxisMin
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    Private Sub BuildXAxisAnnotations(ByVal collection As Charting.AxisAnnotationCollection)
        collection.Add(BuildAnnotationXAtZmax())
        collection.Add(BuildAnnotationXAtYmin())
        collection.Add(BuildAnnotationXAtYmax())
        collection.Add(BuildAnnotationXAtZmin())
    End Sub

    Private Function BuildXAxis() As Charting.Axis
        Dim axis As New Charting.Axis()
        BuildXAxisAnnotations(axis.AxisAnnotations)
        Return axis
    End Function

    Private Function BuildAnnotationZAtXmax() As Charting.AxisAnnotation
        Dim annotation As New Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Charting.AxisOrientation.X
        annotation.LiftZ = 0.2
        annotation.Name = "Z@Xmax"
        annotation.PositionKind = Charting.AxisLinePositionKind.FromLineAxisMax
        annotation.TickMarkStyleName = "Default"
        Return annotation
    End Function

    Private Function BuildAnnotationZAtXmin() As Charting.AxisAnnotation
        Dim annotation As New Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Charting.AxisOrientation.X
        annotation.LiftZ = 0.2
        annotation.Name = "Z@Xmin"
        annotation.PositionKind = Charting.AxisLinePositionKind.FromPlaneAxisMin
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    Private Function BuildAnnotationZAtYmax() As Charting.AxisAnnotation
        Dim annotation As New Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Charting.AxisOrientation.Y
        annotation.LiftZ = 0.2
        annotation.Name = "Z@Ymax"
        annotation.PositionKind = Charting.AxisLinePositionKind.FromLineAxisMax
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    Private Function BuildAnnotationZAtYmin() As Charting.AxisAnnotation
        Dim annotation As New Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Charting.AxisOrientation.Y
        annotation.LiftZ = 0.2
        annotation.Name = "Z@Ymin"
        annotation.PositionKind = Charting.AxisLinePositionKind.FromPlaneAxisMin
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    Private Sub BuildZAxisAnnotations(ByVal collection As Charting.AxisAnnotationCollection)
        collection.Add(BuildAnnotationZAtXmax())
        collection.Add(BuildAnnotationZAtXmin())
        collection.Add(BuildAnnotationZAtYmax())
        collection.Add(BuildAnnotationZAtYmin())
    End Sub

    Private Function BuildZAxis() As Charting.Axis
        Dim axis As New Charting.Axis()
        BuildZAxisAnnotations(axis.AxisAnnotations)
        Return axis
    End Function

    Private Function BuildCoordinateSystem() As Charting.CoordinateSystem
        Dim system As New Charting.CoordinateSystem()
        system.PlaneYZ = BuildPlaneYZ()
        system.YAxis = BuildYAxis()
        system.PlaneXY = BuildPlaneXY()
        system.PlaneZX = BuildPlaneZX()
        system.XAxis = BuildXAxis()
        system.ZAxis = BuildZAxis()
        Return system
    End Function

    Private Function BuildLegend() As Charting.Legend
        Dim legend As New Charting.Legend()
        legend.BackColor = System.Drawing.Color.Transparent
        legend.BorderColor = System.Drawing.Color.Transparent
        legend.Font = New System.Drawing.Font("Arial", 10.0F)
        legend.FontColor = System.Drawing.Color.Transparent
        legend.Visible = False
        Return legend
    End Function

    Private Function BuildGradientStyleNone() As Charting.GradientStyle
        Dim style As New Charting.GradientStyle()
        style.GradientKind = Charting.GradientKind.None
        DirectCast(style, Charting.NamedObjectBase).Name = "None"
        Return style
    End Function

    Private Function BuildGradientStyleHorizontal() As Charting.GradientStyle
        Dim style As New Charting.GradientStyle()
        style.GradientKind = Charting.GradientKind.Horizontal
        DirectCast(style, Charting.NamedObjectBase).Name = "Horizontal"
        Return style
    End Function

    Private Function BuildGradientStyleVertical() As Charting.GradientStyle
        Dim style As New Charting.GradientStyle()
        style.GradientKind = Charting.GradientKind.Vertical
        DirectCast(style, Charting.NamedObjectBase).Name = "Vertical"
        Return style
    End Function

    Private Function BuildGradientStyleDiagonalRight() As Charting.GradientStyle
        Dim style As New Charting.GradientStyle()
        style.GradientKind = Charting.GradientKind.DiagonalRight
        DirectCast(style, Charting.NamedObjectBase).Name = "DiagonalRight"
        Return style
    End Function

    Private Function BuildGradientStyleDiagonalLeft() As Charting.GradientStyle
        Dim style As New Charting.GradientStyle()
        style.GradientKind = Charting.GradientKind.DiagonalLeft
        DirectCast(style, Charting.NamedObjectBase).Name = "DiagonalLeft"
        Return style
    End Function

    Private Function BuildGradientStyleCenter() As Charting.GradientStyle
        Dim style As New Charting.GradientStyle()
        style.GradientKind = Charting.GradientKind.Center
        DirectCast(style, Charting.NamedObjectBase).Name = "Center"
        Return style
    End Function

    Private Function BuildGradientStyleHorizontalCenter() As Charting.GradientStyle
        Dim style As New Charting.GradientStyle()
        style.GradientKind = Charting.GradientKind.HorizontalCenter
        DirectCast(style, Charting.NamedObjectBase).Name = "HorizontalCenter"
        Return style
    End Function

    Private Function BuildGradientStyleVerticalCenter() As Charting.GradientStyle
        Dim style As New Charting.GradientStyle()
        style.GradientKind = Charting.GradientKind.VerticalCenter
        DirectCast(style, Charting.NamedObjectBase).Name = "VerticalCenter"
        Return style
    End Function

    Private Function BuildGradientStyleDiagonalRightCenter() As Charting.GradientStyle
        Dim style As New Charting.GradientStyle()
        style.GradientKind = Charting.GradientKind.DiagonalRightCenter
        DirectCast(style, Charting.NamedObjectBase).Name = "DiagonalRightCenter"
        Return style
    End Function

    Private Function BuildGradientStyleDiagonalLeftCenter() As Charting.GradientStyle
        Dim style As New Charting.GradientStyle()
        style.GradientKind = Charting.GradientKind.DiagonalLeftCenter
        DirectCast(style, Charting.NamedObjectBase).Name = "DiagonalLeftCenter"
        Return style
    End Function

    Private Sub BuildGradientStyles(ByVal collection As Charting.GradientStyleCollection)
        Dim styles As Charting.CollectionWithType = collection
        styles.Add(BuildGradientStyleNone())
        styles.Add(BuildGradientStyleHorizontal())
        styles.Add(BuildGradientStyleVertical())
        styles.Add(BuildGradientStyleDiagonalRight())
        styles.Add(BuildGradientStyleDiagonalLeft())
        styles.Add(BuildGradientStyleCenter())
        styles.Add(BuildGradientStyleHorizontalCenter())
        styles.Add(BuildGradientStyleVerticalCenter())
        styles.Add(BuildGradientStyleDiagonalRightCenter())
        styles.Add(BuildGradientStyleDiagonalLeftCenter())
    End Sub

    Private Function BuildView() As Charting.Mapping
        Dim view As New Charting.Mapping()
        view.Perspective = 57
        view.ViewDirection = New Charting.Vector3D("(2.8,7,22.2)")
        Return view
    End Function

    Private Function BuildTickMarkStyleDefault() As Charting.TickMarkStyle
        Dim style As New Charting.TickMarkStyle()
        style.Kind = Charting.TickMarkKind.Inside
        style.Length = 5.0
        style.LineStyleName = "AxisLine"
        DirectCast(style, Charting.NamedObjectBase).Name = "Default"
        Return style
    End Function

    Private Function BuildTickMarkStyleInner() As Charting.TickMarkStyle
        Dim style As New Charting.TickMarkStyle()
        style.Kind = Charting.TickMarkKind.Inside
        style.Length = 5.0
        style.LineStyleName = "AxisLine"
        DirectCast(style, Charting.NamedObjectBase).Name = "Inner"
        Return style
    End Function

    Private Function BuildTickMarkStyleOuter() As Charting.TickMarkStyle
        Dim style As New Charting.TickMarkStyle()
        style.Kind = Charting.TickMarkKind.Outside
        style.Length = 5.0
        style.LineStyleName = "AxisLine"
        DirectCast(style, Charting.NamedObjectBase).Name = "Outer"
        Return style
    End Function

    Private Function BuildTickMarkStyleCentered() As Charting.TickMarkStyle
        Dim style As New Charting.TickMarkStyle()
        style.Kind = Charting.TickMarkKind.Centered
        style.Length = 5.0
        style.LineStyleName = "AxisLine"
        DirectCast(style, Charting.NamedObjectBase).Name = "Centered"
        Return style
    End Function

    Private Sub BuildTickMarkStyles(ByVal collection As Charting.TickMarkStyleCollection)
        Dim styles As Charting.CollectionWithType = collection
        styles.Add(BuildTickMarkStyleDefault())
        styles.Add(BuildTickMarkStyleInner())
        styles.Add(BuildTickMarkStyleOuter())
        styles.Add(BuildTickMarkStyleCentered())
    End Sub

    Private Function BuildLineStyleAxisLine() As Charting.LineStyle2D
        Dim style As New Charting.LineStyle2D()
        style.Color = System.Drawing.Color.FromArgb(0, 0, 0, 0)
        DirectCast(style, Charting.NamedObjectBase).Name = "AxisLine"
        Return style
    End Function

    Private Sub BuildLineStyles2D(ByVal collection As Charting.LineStyle2DCollection)
        Dim styles As Charting.CollectionWithType = collection
        styles.Add(BuildLineStyleAxisLine())
    End Sub

    Private Function BuildChart1() As Charting.WebChart
        Dim chart As New Charting.WebChart()
        Chart1 = chart
        DirectCast(chart, Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(chart, Control).ID = "Chart1"
        chart.BackGradientKind = Charting.GradientKind.Vertical
        DirectCast(chart, WebControl).Height = New Unit(350.0, UnitType.Pixel)
        chart.SaveImageOnDisk = False
        DirectCast(chart, WebControl).Width = New Unit(500.0, UnitType.Pixel)
        chart.BackColor = System.Drawing.Color.Transparent
        chart.BackGradientEndingColor = System.Drawing.Color.Transparent
        DirectCast(chart, WebControl).ForeColor = System.Drawing.SystemColors.ControlText
        chart.MainStyle = "Cylinder"
        chart.RenderingPrecision = 0.3
        chart.SelectedPaletteName = "Default"
        BuildChartSeries(chart.Series)
        chart.Frame = BuildChartFrame()
        chart.CoordinateSystem = BuildCoordinateSystem()
        chart.Legend = BuildLegend()
        BuildGradientStyles(chart.GradientStyles)
        chart.View = BuildView()
        BuildTickMarkStyles(chart.TickMarkStyles)
        BuildLineStyles2D(chart.LineStyles2D)
        Return chart
    End Function

    Private Function BuildColumnUserId() As WebUI.GridColumn
        Dim column As New WebUI.GridColumn()
        column.AllowGrouping = WebUI.InheritBool.[True]
        column.DataField = "UserId"
        column.Visible = False
        Return column
    End Function

    Private Function BuildColumnUserIcon() As WebUI.GridColumn
        Dim column As New WebUI.GridColumn()
        column.Align = WebUI.TextAlign.Right
        column.DataCellClientTemplateId = "UserIconTemplate"
        column.FixedWidth = True
        column.HeadingImageUrl = "icon_icon.gif"
        column.Width = 20
        Return column
    End Function

    Private Function BuildColumnMailbox() As WebUI.GridColumn
        Dim column As New WebUI.GridColumn()
        column.AllowGrouping = WebUI.InheritBool.[True]
        column.DataCellClientTemplateId = "MailboxTemplate"
        column.DataField = "Mailbox"
        column.HeadingText = "Mailbox"
        Return column
    End Function

    Private Function BuildColumnMessages() As WebUI.GridColumn
        Dim column As New WebUI.GridColumn()
        column.Align = WebUI.TextAlign.Right
        column.AllowGrouping = WebUI.InheritBool.[True]
        column.DataField = "Messages"
        column.HeadingText = "Messages"
        Return column
    End Function

    Private Sub BuildGridColumns(ByVal collection As WebUI.GridColumnCollection)
        collection.Add(BuildColumnUserId())
        collection.Add(BuildColumnUserIcon())
        collection.Add(BuildColumnMailbox())
        collection.Add(BuildColumnMessages())
    End Sub

    Private Function BuildGridLevel() As WebUI.GridLevel
        Dim level As New WebUI.GridLevel()
        level.AlternatingRowCssClass = "AlternatingRow"
        level.DataCellCssClass = "DataCell"
        level.HeadingCellCssClass = "HeadingCell"
        level.HeadingRowCssClass = "HeadingRow"
        level.HeadingTextCssClass = "HeadingCellText"
        level.RowCssClass = "Row"
        level.SelectedRowCssClass = "SelectedRow"
        level.ShowSelectorCells = True
        level.SortAscendingImageUrl = "asc.gif"
        level.SortDescendingImageUrl = "desc.gif"
        BuildGridColumns(level.Columns)
        Return level
    End Function

    Private Sub BuildGridLevels(ByVal collection As WebUI.GridLevelCollection)
        collection.Add(BuildGridLevel())
    End Sub

    Private Function BuildUserIconTemplate() As WebUI.ClientTemplate
        Dim template As New WebUI.ClientTemplate()
        UserIconTemplate = template
        DirectCast(template, Control).ID = "UserIconTemplate"
        Dim parser As IParserAccessor = template
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <img border=""0"" height=""16"" src=""/spamcenter/library/images/sm_user.gif"" width=""16"">" & vbCrLf & "                    "))
        Return template
    End Function

    Private Function BuildMailboxTemplate() As WebUI.ClientTemplate
        Dim template As New WebUI.ClientTemplate()
        MailboxTemplate = template
        DirectCast(template, Control).ID = "MailboxTemplate"
        Dim parser As IParserAccessor = template
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7760, 279, True))
        Return template
    End Function

    Private Function BuildLoadingFeedbackTemplate() As WebUI.ClientTemplate
        Dim template As New WebUI.ClientTemplate()
        LoadingFeedbackTemplate = template
        DirectCast(template, Control).ID = "LoadingFeedbackTemplate"
        Dim parser As IParserAccessor = template
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8039, 488, True))
        Return template
    End Function

    Private Sub BuildClientTemplates(ByVal collection As System.Collections.ArrayList)
        collection.Add(BuildUserIconTemplate())
        collection.Add(BuildMailboxTemplate())
        collection.Add(BuildLoadingFeedbackTemplate())
    End Sub

    Private Function BuildGrid1() As WebUI.Grid
        Dim grid As New WebUI.Grid()
        Grid1 = grid
        DirectCast(grid, Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(grid, Control).ID = "Grid1"
        grid.AllowEditing = False
        grid.AllowTextSelection = False
        grid.AutoAdjustPageSize = False
        grid.AutoCallBackOnDelete = False
        grid.AutoCallBackOnInsert = False
        grid.AutoCallBackOnUpdate = False
        grid.AutoPostBackOnUpdate = False
        grid.CollapseSlide = WebUI.SlideType.None
        DirectCast(grid, WebControl).CssClass = "Grid"
        grid.EmptyGridText = "No data found"
        DirectCast(grid, Control).EnableViewState = True
        grid.FillContainer = False
        grid.FooterCssClass = "GridFooter"
        grid.HeaderCssClass = "GridHeader"
        grid.ImagesBaseUrl = "~/library/images"
        grid.LoadingPanelClientTemplateId = "LoadingFeedbackTemplate"
        grid.LoadingPanelPosition = WebUI.GridRelativePosition.MiddleCenter
        grid.PagerButtonHeight = 22
        grid.PagerButtonWidth = 41
        grid.PagerImagesFolderUrl = "~/library/images/pager"
        grid.PagerTextCssClass = "GridFooterText"
        grid.PageSize = 50
        grid.RunningMode = WebUI.GridRunningMode.Client
        grid.SearchOnKeyPress = False
        grid.ShowFooter = False
        grid.ShowHeader = False
        grid.Sort = "Messages DESC"
        grid.TreeLineImageHeight = 19
        grid.TreeLineImagesFolderUrl = "~/library/images/lines"
        grid.TreeLineImageWidth = 22
        DirectCast(grid, WebControl).Width = New Unit(500.0, UnitType.Pixel)
        BuildGridLevels(grid.Levels)
        BuildClientTemplates(grid.ClientTemplates)
        Return grid
    End Function

    Private Sub BuildControlTree(ByVal ctrl As admin_reports_topreceivers_ascx)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table style=""width: 500px"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""right"">" & vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLabel1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLstTopN())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""center"">" & vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLabel2())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""center"">" & vbCrLf & "            "))
        parser.AddParsedSubObject(BuildChart1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""center"">" & vbCrLf & "            "))
        parser.AddParsedSubObject(BuildGrid1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf))
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(stringResource, 0)
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
