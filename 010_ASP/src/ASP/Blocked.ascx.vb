' Builds a report user control that lays out, in a five-row HTML table, a date-range drop-down, a
' bold heading, a 3D chart with two series, a paged data grid of activity rows and a small
' date-range label. The constructor sets the control's virtual path and loads the shared string
' resource once. FrameworkInitialize then points the control at that resource and calls
' BuildControlTree, which mixes literal HTML with controls made by the Build functions. Each
' top-level Build function creates one control, stores it in the matching member field, applies
' the page skin, sets properties and returns it for the caller to attach. The chart and grid
' builders hand their nested collections to smaller builders, which are linked by shared style
' names and template IDs.
Namespace ASP
''' <summary>
''' Adds no behaviour of its own beyond building the control tree; it inherits everything else from
''' admin_reports_blocked and fills that class's control fields, such as Label1, Chart1 and Grid1,
''' while building.
''' </summary>
Public Class Reports_Blocked
    Inherits admin_reports_blocked

    ''' <summary>
    ''' Shared by every instance in the application domain, so after the first construction sets it,
    ''' later instances skip reading the resource again.
    ''' </summary>
    Private Shared initialized As Boolean
    ''' <summary>
    ''' Holds the string resource read by the first instance; FrameworkInitialize passes it to
    ''' SetStringResourcePointer on every instance, so all instances share one copy.
    ''' </summary>
    Private Shared stringResource As Object

    ''' <summary>
    ''' Runs before FrameworkInitialize, so by the time the control tree is built the shared
    ''' resource has already been loaded.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' The "~" prefix makes the path relative to the application root, so it names the same
        ' markup location wherever the application is hosted.
        Me.AppRelativeVirtualPath = "~/admin/reports/blocked.ascx"
        ' First construction reads the resource and sets the flag; each later construction finds
        ' the flag True and reuses the stored value.
        If Not initialized Then
            stringResource = Me.ReadStringResource()
            initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Returning False turns off the automatic binding of handlers by method name (for example
    ''' Page_Load), so any event handler for this control has to be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Assigns the new label to the Label1 field before configuring it, so the field refers to the
    ''' same instance that ends up in the tree.
    ''' </summary>
    Private Function BuildLabel1() As Global.System.Web.UI.WebControls.Label
        Dim lbl As New Global.System.Web.UI.WebControls.Label()
        Label1 = lbl
        ' Applying the page's stylesheet skin first lets the explicit ID, CssClass and Text set
        ' below override any values the skin supplies.
        lbl.ApplyStyleSheetSkin(Me.Page)
        lbl.ID = "Label1"
        lbl.CssClass = "SmallText"
        lbl.Text = "View data for the last: "
        Return lbl
    End Function

    ''' <summary>
    ''' No items are added to the list here, so it starts empty.
    ''' </summary>
    Private Function BuildLstDateRange() As Global.System.Web.UI.WebControls.DropDownList
        Dim lst As New Global.System.Web.UI.WebControls.DropDownList()
        lstDateRange = lst
        lst.ApplyStyleSheetSkin(Me.Page)
        lst.ID = "lstDateRange"
        ' AutoPostBack makes each change of selection post the page back at once, without a
        ' separate submit button.
        lst.AutoPostBack = True
        Return lst
    End Function

    ''' <summary>
    ''' The heading label sits in the second table row, centred above the chart, with bold font set
    ''' directly rather than through a CSS class.
    ''' </summary>
    Private Function BuildLabel2() As Global.System.Web.UI.WebControls.Label
        Dim lbl As New Global.System.Web.UI.WebControls.Label()
        Label2 = lbl
        lbl.ApplyStyleSheetSkin(Me.Page)
        lbl.ID = "Label2"
        lbl.Font.Bold = True
        lbl.Text = "SpamCenter Activity"
        Return lbl
    End Function

    ''' <summary>
    ''' Creates a series that has a name but no data points; the name "S0" is the only handle for
    ''' finding it in the chart's Series collection.
    ''' </summary>
    Private Function BuildSeriesS0() As Global.ComponentArt.Charting.Series
        Dim series As New Global.ComponentArt.Charting.Series()
        series.Name = "S0"
        Return series
    End Function

    ''' <summary>
    ''' Same as BuildSeriesS0 but named "S1", giving the chart a second, empty series.
    ''' </summary>
    Private Function BuildSeriesS1() As Global.ComponentArt.Charting.Series
        Dim series As New Global.ComponentArt.Charting.Series()
        series.Name = "S1"
        Return series
    End Function

    ''' <summary>
    ''' Adds S0 before S1, so S0 is at index 0 and S1 at index 1 of the chart's series collection.
    ''' </summary>
    Private Sub BuildSeries(ByVal collection As Global.ComponentArt.Charting.SeriesCollection)
        collection.Add(BuildSeriesS0())
        collection.Add(BuildSeriesS1())
    End Sub

    ''' <summary>
    ''' A 12-point Arial font with a transparent frame colour, so the frame draws no visible border
    ''' colour against the page.
    ''' </summary>
    Private Function BuildFrame() As Global.ComponentArt.Charting.ChartFrame
        Dim frame As New Global.ComponentArt.Charting.ChartFrame()
        frame.Font = New Global.System.Drawing.Font("Arial", 12.0F)
        frame.FrameColor = Global.System.Drawing.Color.Transparent
        Return frame
    End Function

    ''' <summary>
    ''' Y-axis strip set for the YZ plane; it leaves Layer and Visible at their defaults, unlike its
    ''' Z-axis partner.
    ''' </summary>
    Private Function BuildStripYinPlaneYZ() As Global.ComponentArt.Charting.StripSet
        Dim strip As New Global.ComponentArt.Charting.StripSet()
        strip.AxisOrientation = Global.ComponentArt.Charting.AxisOrientation.YAxis
        strip.Name = "YinPlaneYZ"
        Return strip
    End Function

    ''' <summary>
    ''' Z-axis strip in the YZ plane, put on layer 1 and hidden; every plane follows this pattern of
    ''' one default strip set and one hidden layer-1 strip set.
    ''' </summary>
    Private Function BuildStripZinPlaneYZ() As Global.ComponentArt.Charting.StripSet
        Dim strip As New Global.ComponentArt.Charting.StripSet()
        strip.AxisOrientation = Global.ComponentArt.Charting.AxisOrientation.ZAxis
        strip.Layer = 1
        strip.Name = "ZinPlaneYZ"
        strip.Visible = False
        Return strip
    End Function

    ''' <summary>
    ''' Adds the Y strip set before the Z strip set; the names, not the positions, are what
    ''' distinguish them.
    ''' </summary>
    Private Sub BuildPlaneYZStripSets(ByVal collection As Global.ComponentArt.Charting.StripSetCollection)
        collection.Add(BuildStripYinPlaneYZ())
        collection.Add(BuildStripZinPlaneYZ())
    End Sub

    ''' <summary>
    ''' Grid lines along Y that step across Z, drawn with the line style named "CoordinateLine"; the
    ''' pair built below swaps the two orientations.
    ''' </summary>
    Private Function BuildGridYinPlaneYZ() As Global.ComponentArt.Charting.Grid
        Dim chartGrid As New Global.ComponentArt.Charting.Grid()
        chartGrid.AxisOrientation = Global.ComponentArt.Charting.AxisOrientation.YAxis
        chartGrid.AxisOrientation2 = Global.ComponentArt.Charting.AxisOrientation.ZAxis
        chartGrid.LineStyleName = "CoordinateLine"
        chartGrid.Name = "YinPlaneYZ"
        Return chartGrid
    End Function

    ''' <summary>
    ''' Mirror of BuildGridYinPlaneYZ with AxisOrientation and AxisOrientation2 swapped, so the YZ
    ''' plane gets lines in both directions.
    ''' </summary>
    Private Function BuildGridZinPlaneYZ() As Global.ComponentArt.Charting.Grid
        Dim chartGrid As New Global.ComponentArt.Charting.Grid()
        chartGrid.AxisOrientation = Global.ComponentArt.Charting.AxisOrientation.ZAxis
        chartGrid.AxisOrientation2 = Global.ComponentArt.Charting.AxisOrientation.YAxis
        chartGrid.LineStyleName = "CoordinateLine"
        chartGrid.Name = "ZinPlaneYZ"
        Return chartGrid
    End Function

    ''' <summary>
    ''' Adds the Y-direction grid before the Z-direction grid of the YZ plane.
    ''' </summary>
    Private Sub BuildPlaneYZGrids(ByVal collection As Global.ComponentArt.Charting.GridCollection)
        collection.Add(BuildGridYinPlaneYZ())
        collection.Add(BuildGridZinPlaneYZ())
    End Sub

    ''' <summary>
    ''' Fills the new plane's own StripSets and Grids collections in place, so the plane is complete
    ''' before BuildCoordinateSystem assigns it.
    ''' </summary>
    Private Function BuildPlaneYZ() As Global.ComponentArt.Charting.CoordinatePlane
        Dim plane As New Global.ComponentArt.Charting.CoordinatePlane()
        BuildPlaneYZStripSets(plane.StripSets)
        BuildPlaneYZGrids(plane.Grids)
        Return plane
    End Function

    ''' <summary>
    ''' First of four annotation lines for the Y axis, placed at the maximum of Z; of the four it is
    ''' the only one not set hidden.
    ''' </summary>
    Private Function BuildAnnotationYAtZmax() As Global.ComponentArt.Charting.AxisAnnotation
        Dim annotation As New Global.ComponentArt.Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Global.ComponentArt.Charting.AxisOrientation.ZAxis
        ' All twelve axis annotations in this control use the same LiftZ of 0.2.
        annotation.LiftZ = 0.2
        annotation.Name = "Y@Zmax"
        annotation.PositionKind = Global.ComponentArt.Charting.AxisLinePositionKind.MaxValue
        ' "Default" names a tick-mark style built in BuildTickMarkStyles, which is Inner with
        ' length 5 and line style "AxisLine".
        annotation.TickMarkStyleName = "Default"
        Return annotation
    End Function

    ''' <summary>
    ''' Y annotation at the minimum of X, built but hidden, so it can be shown later without
    ''' rebuilding the axis.
    ''' </summary>
    Private Function BuildAnnotationYAtXmin() As Global.ComponentArt.Charting.AxisAnnotation
        Dim annotation As New Global.ComponentArt.Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Global.ComponentArt.Charting.AxisOrientation.XAxis
        annotation.LiftZ = 0.2
        annotation.Name = "Y@Xmin"
        annotation.PositionKind = Global.ComponentArt.Charting.AxisLinePositionKind.MinValue
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    ''' <summary>
    ''' Y annotation at the maximum of X; hidden like Y@Xmin.
    ''' </summary>
    Private Function BuildAnnotationYAtXmax() As Global.ComponentArt.Charting.AxisAnnotation
        Dim annotation As New Global.ComponentArt.Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Global.ComponentArt.Charting.AxisOrientation.XAxis
        annotation.LiftZ = 0.2
        annotation.Name = "Y@Xmax"
        annotation.PositionKind = Global.ComponentArt.Charting.AxisLinePositionKind.MaxValue
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    ''' <summary>
    ''' Y annotation at the minimum of Z; hidden, so Y@Zmax is the only Y annotation left at its
    ''' default visibility.
    ''' </summary>
    Private Function BuildAnnotationYAtZmin() As Global.ComponentArt.Charting.AxisAnnotation
        Dim annotation As New Global.ComponentArt.Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Global.ComponentArt.Charting.AxisOrientation.ZAxis
        annotation.LiftZ = 0.2
        annotation.Name = "Y@Zmin"
        annotation.PositionKind = Global.ComponentArt.Charting.AxisLinePositionKind.MinValue
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    ''' <summary>
    ''' Adds the four Y annotations in the order Zmax, Xmin, Xmax, Zmin; each axis gets one
    ''' annotation for the min and max of both other axes.
    ''' </summary>
    Private Sub BuildYAxisAnnotations(ByVal collection As Global.ComponentArt.Charting.AxisAnnotationCollection)
        collection.Add(BuildAnnotationYAtZmax())
        collection.Add(BuildAnnotationYAtXmin())
        collection.Add(BuildAnnotationYAtXmax())
        collection.Add(BuildAnnotationYAtZmin())
    End Sub

    ''' <summary>
    ''' Builds a Y axis that has only its annotations filled in and leaves every other axis setting
    ''' at its default.
    ''' </summary>
    Private Function BuildYAxis() As Global.ComponentArt.Charting.Axis
        Dim axis As New Global.ComponentArt.Charting.Axis()
        BuildYAxisAnnotations(axis.AxisAnnotations)
        Return axis
    End Function

    ''' <summary>
    ''' X-axis strip in the XY plane, on layer 1 and hidden, matching the hidden Z strip of the YZ
    ''' plane.
    ''' </summary>
    Private Function BuildStripXinPlaneXY() As Global.ComponentArt.Charting.StripSet
        Dim strip As New Global.ComponentArt.Charting.StripSet()
        strip.AxisOrientation = Global.ComponentArt.Charting.AxisOrientation.XAxis
        strip.Layer = 1
        strip.Name = "XinPlaneXY"
        strip.Visible = False
        Return strip
    End Function

    ''' <summary>
    ''' Y-axis strip in the XY plane, left visible at default layer.
    ''' </summary>
    Private Function BuildStripYinPlaneXY() As Global.ComponentArt.Charting.StripSet
        Dim strip As New Global.ComponentArt.Charting.StripSet()
        strip.AxisOrientation = Global.ComponentArt.Charting.AxisOrientation.YAxis
        strip.Name = "YinPlaneXY"
        Return strip
    End Function

    ''' <summary>
    ''' Adds the hidden X strip set first and the Y strip set second; this order differs from the YZ
    ''' plane, where the visible strip comes first.
    ''' </summary>
    Private Sub BuildPlaneXYStripSets(ByVal collection As Global.ComponentArt.Charting.StripSetCollection)
        collection.Add(BuildStripXinPlaneXY())
        collection.Add(BuildStripYinPlaneXY())
    End Sub

    ''' <summary>
    ''' Y-direction grid lines stepping across X in the XY plane, sharing the "CoordinateLine" style
    ''' with the other five grids.
    ''' </summary>
    Private Function BuildGridYinPlaneXY() As Global.ComponentArt.Charting.Grid
        Dim chartGrid As New Global.ComponentArt.Charting.Grid()
        chartGrid.AxisOrientation = Global.ComponentArt.Charting.AxisOrientation.YAxis
        chartGrid.AxisOrientation2 = Global.ComponentArt.Charting.AxisOrientation.XAxis
        chartGrid.LineStyleName = "CoordinateLine"
        chartGrid.Name = "YinPlaneXY"
        Return chartGrid
    End Function

    ''' <summary>
    ''' Mirror of BuildGridYinPlaneXY with the two orientations swapped.
    ''' </summary>
    Private Function BuildGridXinPlaneXY() As Global.ComponentArt.Charting.Grid
        Dim chartGrid As New Global.ComponentArt.Charting.Grid()
        chartGrid.AxisOrientation = Global.ComponentArt.Charting.AxisOrientation.XAxis
        chartGrid.AxisOrientation2 = Global.ComponentArt.Charting.AxisOrientation.YAxis
        chartGrid.LineStyleName = "CoordinateLine"
        chartGrid.Name = "XinPlaneXY"
        Return chartGrid
    End Function

    ''' <summary>
    ''' Adds the Y grid before the X grid for the XY plane.
    ''' </summary>
    Private Sub BuildPlaneXYGrids(ByVal collection As Global.ComponentArt.Charting.GridCollection)
        collection.Add(BuildGridYinPlaneXY())
        collection.Add(BuildGridXinPlaneXY())
    End Sub

    ''' <summary>
    ''' Builds the XY plane the same way as BuildPlaneYZ, filling the plane's own collections before
    ''' returning it.
    ''' </summary>
    Private Function BuildPlaneXY() As Global.ComponentArt.Charting.CoordinatePlane
        Dim plane As New Global.ComponentArt.Charting.CoordinatePlane()
        BuildPlaneXYStripSets(plane.StripSets)
        BuildPlaneXYGrids(plane.Grids)
        Return plane
    End Function

    ''' <summary>
    ''' Z-axis strip in the ZX plane, on layer 1 and hidden.
    ''' </summary>
    Private Function BuildStripZinPlaneZX() As Global.ComponentArt.Charting.StripSet
        Dim strip As New Global.ComponentArt.Charting.StripSet()
        strip.AxisOrientation = Global.ComponentArt.Charting.AxisOrientation.ZAxis
        strip.Layer = 1
        strip.Name = "ZinPlaneZX"
        strip.Visible = False
        Return strip
    End Function

    ''' <summary>
    ''' X-axis strip in the ZX plane, left visible.
    ''' </summary>
    Private Function BuildStripXinPlaneZX() As Global.ComponentArt.Charting.StripSet
        Dim strip As New Global.ComponentArt.Charting.StripSet()
        strip.AxisOrientation = Global.ComponentArt.Charting.AxisOrientation.XAxis
        strip.Name = "XinPlaneZX"
        Return strip
    End Function

    ''' <summary>
    ''' Adds the hidden Z strip set before the visible X strip set.
    ''' </summary>
    Private Sub BuildPlaneZXStripSets(ByVal collection As Global.ComponentArt.Charting.StripSetCollection)
        collection.Add(BuildStripZinPlaneZX())
        collection.Add(BuildStripXinPlaneZX())
    End Sub

    ''' <summary>
    ''' X-direction grid lines stepping across Z in the ZX plane.
    ''' </summary>
    Private Function BuildGridXinPlaneZX() As Global.ComponentArt.Charting.Grid
        Dim chartGrid As New Global.ComponentArt.Charting.Grid()
        chartGrid.AxisOrientation = Global.ComponentArt.Charting.AxisOrientation.XAxis
        chartGrid.AxisOrientation2 = Global.ComponentArt.Charting.AxisOrientation.ZAxis
        chartGrid.LineStyleName = "CoordinateLine"
        chartGrid.Name = "XinPlaneZX"
        Return chartGrid
    End Function

    ''' <summary>
    ''' Mirror of BuildGridXinPlaneZX with the orientations swapped.
    ''' </summary>
    Private Function BuildGridZinPlaneZX() As Global.ComponentArt.Charting.Grid
        Dim chartGrid As New Global.ComponentArt.Charting.Grid()
        chartGrid.AxisOrientation = Global.ComponentArt.Charting.AxisOrientation.ZAxis
        chartGrid.AxisOrientation2 = Global.ComponentArt.Charting.AxisOrientation.XAxis
        chartGrid.LineStyleName = "CoordinateLine"
        chartGrid.Name = "ZinPlaneZX"
        Return chartGrid
    End Function

    ''' <summary>
    ''' Adds the X grid before the Z grid for the ZX plane.
    ''' </summary>
    Private Sub BuildPlaneZXGrids(ByVal collection As Global.ComponentArt.Charting.GridCollection)
        collection.Add(BuildGridXinPlaneZX())
        collection.Add(BuildGridZinPlaneZX())
    End Sub

    ''' <summary>
    ''' Completes the third plane; together the three planes give each axis pair one strip pair and
    ''' one grid pair.
    ''' </summary>
    Private Function BuildPlaneZX() As Global.ComponentArt.Charting.CoordinatePlane
        Dim plane As New Global.ComponentArt.Charting.CoordinatePlane()
        BuildPlaneZXStripSets(plane.StripSets)
        BuildPlaneZXGrids(plane.Grids)
        Return plane
    End Function

    ''' <summary>
    ''' X annotation at the maximum of Z, the only one of the four X annotations not set hidden.
    ''' </summary>
    Private Function BuildAnnotationXAtZmax() As Global.ComponentArt.Charting.AxisAnnotation
        Dim annotation As New Global.ComponentArt.Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Global.ComponentArt.Charting.AxisOrientation.ZAxis
        annotation.LiftZ = 0.2
        annotation.Name = "X@Zmax"
        annotation.PositionKind = Global.ComponentArt.Charting.AxisLinePositionKind.MaxValue
        annotation.TickMarkStyleName = "Default"
        Return annotation
    End Function

    ''' <summary>
    ''' X annotation at the minimum of Y, built hidden.
    ''' </summary>
    Private Function BuildAnnotationXAtYmin() As Global.ComponentArt.Charting.AxisAnnotation
        Dim annotation As New Global.ComponentArt.Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Global.ComponentArt.Charting.AxisOrientation.YAxis
        annotation.LiftZ = 0.2
        annotation.Name = "X@Ymin"
        annotation.PositionKind = Global.ComponentArt.Charting.AxisLinePositionKind.MinValue
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    ''' <summary>
    ''' X annotation at the maximum of Y, built hidden.
    ''' </summary>
    Private Function BuildAnnotationXAtYmax() As Global.ComponentArt.Charting.AxisAnnotation
        Dim annotation As New Global.ComponentArt.Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Global.ComponentArt.Charting.AxisOrientation.YAxis
        annotation.LiftZ = 0.2
        annotation.Name = "X@Ymax"
        annotation.PositionKind = Global.ComponentArt.Charting.AxisLinePositionKind.MaxValue
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    ''' <summary>
    ''' X annotation at the minimum of Z, built hidden.
    ''' </summary>
    Private Function BuildAnnotationXAtZmin() As Global.ComponentArt.Charting.AxisAnnotation
        Dim annotation As New Global.ComponentArt.Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Global.ComponentArt.Charting.AxisOrientation.ZAxis
        annotation.LiftZ = 0.2
        annotation.Name = "X@Zmin"
        annotation.PositionKind = Global.ComponentArt.Charting.AxisLinePositionKind.MinValue
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    ''' <summary>
    ''' Adds the four X annotations in the order Zmax, Ymin, Ymax, Zmin.
    ''' </summary>
    Private Sub BuildXAxisAnnotations(ByVal collection As Global.ComponentArt.Charting.AxisAnnotationCollection)
        collection.Add(BuildAnnotationXAtZmax())
        collection.Add(BuildAnnotationXAtYmin())
        collection.Add(BuildAnnotationXAtYmax())
        collection.Add(BuildAnnotationXAtZmin())
    End Sub

    ''' <summary>
    ''' Builds an X axis that sets only its annotation collection.
    ''' </summary>
    Private Function BuildXAxis() As Global.ComponentArt.Charting.Axis
        Dim axis As New Global.ComponentArt.Charting.Axis()
        BuildXAxisAnnotations(axis.AxisAnnotations)
        Return axis
    End Function

    ''' <summary>
    ''' Z annotation at the maximum of X, the only one of the four Z annotations not set hidden.
    ''' </summary>
    Private Function BuildAnnotationZAtXmax() As Global.ComponentArt.Charting.AxisAnnotation
        Dim annotation As New Global.ComponentArt.Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Global.ComponentArt.Charting.AxisOrientation.XAxis
        annotation.LiftZ = 0.2
        annotation.Name = "Z@Xmax"
        annotation.PositionKind = Global.ComponentArt.Charting.AxisLinePositionKind.MaxValue
        annotation.TickMarkStyleName = "Default"
        Return annotation
    End Function

    ''' <summary>
    ''' Z annotation at the minimum of X, built hidden.
    ''' </summary>
    Private Function BuildAnnotationZAtXmin() As Global.ComponentArt.Charting.AxisAnnotation
        Dim annotation As New Global.ComponentArt.Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Global.ComponentArt.Charting.AxisOrientation.XAxis
        annotation.LiftZ = 0.2
        annotation.Name = "Z@Xmin"
        annotation.PositionKind = Global.ComponentArt.Charting.AxisLinePositionKind.MinValue
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    ''' <summary>
    ''' Z annotation at the maximum of Y, built hidden.
    ''' </summary>
    Private Function BuildAnnotationZAtYmax() As Global.ComponentArt.Charting.AxisAnnotation
        Dim annotation As New Global.ComponentArt.Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Global.ComponentArt.Charting.AxisOrientation.YAxis
        annotation.LiftZ = 0.2
        annotation.Name = "Z@Ymax"
        annotation.PositionKind = Global.ComponentArt.Charting.AxisLinePositionKind.MaxValue
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    ''' <summary>
    ''' Z annotation at the minimum of Y, built hidden.
    ''' </summary>
    Private Function BuildAnnotationZAtYmin() As Global.ComponentArt.Charting.AxisAnnotation
        Dim annotation As New Global.ComponentArt.Charting.AxisAnnotation()
        annotation.AlternateAxisOrientation = Global.ComponentArt.Charting.AxisOrientation.YAxis
        annotation.LiftZ = 0.2
        annotation.Name = "Z@Ymin"
        annotation.PositionKind = Global.ComponentArt.Charting.AxisLinePositionKind.MinValue
        annotation.TickMarkStyleName = "Default"
        annotation.Visible = False
        Return annotation
    End Function

    ''' <summary>
    ''' Adds the four Z annotations in the order Xmax, Xmin, Ymax, Ymin.
    ''' </summary>
    Private Sub BuildZAxisAnnotations(ByVal collection As Global.ComponentArt.Charting.AxisAnnotationCollection)
        collection.Add(BuildAnnotationZAtXmax())
        collection.Add(BuildAnnotationZAtXmin())
        collection.Add(BuildAnnotationZAtYmax())
        collection.Add(BuildAnnotationZAtYmin())
    End Sub

    ''' <summary>
    ''' Builds a Z axis that sets only its annotation collection.
    ''' </summary>
    Private Function BuildZAxis() As Global.ComponentArt.Charting.Axis
        Dim axis As New Global.ComponentArt.Charting.Axis()
        BuildZAxisAnnotations(axis.AxisAnnotations)
        Return axis
    End Function

    ''' <summary>
    ''' Builds each plane and axis fresh and assigns it to the new system, so no plane or axis
    ''' object is shared between two charts.
    ''' </summary>
    Private Function BuildCoordinateSystem() As Global.ComponentArt.Charting.CoordinateSystem
        Dim system As New Global.ComponentArt.Charting.CoordinateSystem()
        system.PlaneYZ = BuildPlaneYZ()
        system.YAxis = BuildYAxis()
        system.PlaneXY = BuildPlaneXY()
        system.PlaneZX = BuildPlaneZX()
        system.XAxis = BuildXAxis()
        system.ZAxis = BuildZAxis()
        Return system
    End Function

    ''' <summary>
    ''' Hides the legend and makes its background, border and font colours transparent, so nothing
    ''' shows even if Visible is later turned on without changing these colours.
    ''' </summary>
    Private Function BuildLegend() As Global.ComponentArt.Charting.Legend
        Dim legend As New Global.ComponentArt.Charting.Legend()
        legend.BackColor = Global.System.Drawing.Color.Transparent
        legend.BorderColor = Global.System.Drawing.Color.Transparent
        legend.Font = New Global.System.Drawing.Font("Arial", 10.0F)
        legend.FontColor = Global.System.Drawing.Color.Transparent
        legend.Visible = False
        Return legend
    End Function

    ''' <summary>
    ''' Pairs a gradient kind with the name that other chart settings can use to look it up.
    ''' </summary>
    Private Function BuildGradientStyle(ByVal kind As Global.ComponentArt.Charting.GradientKind, ByVal name As String) As Global.ComponentArt.Charting.GradientStyle
        Dim style As New Global.ComponentArt.Charting.GradientStyle()
        style.GradientKind = kind
        style.Name = name
        Return style
    End Function

    ''' <summary>
    ''' Registers ten gradient styles, each named after its own kind; for example "Vertical" maps to
    ''' GradientKind.Vertical, the same kind BuildChart1 sets directly for the chart background.
    ''' </summary>
    Private Sub BuildGradientStyles(ByVal collection As Global.ComponentArt.Charting.GradientStyleCollection)
        collection.Add(BuildGradientStyle(Global.ComponentArt.Charting.GradientKind.None, "None"))
        collection.Add(BuildGradientStyle(Global.ComponentArt.Charting.GradientKind.Horizontal, "Horizontal"))
        collection.Add(BuildGradientStyle(Global.ComponentArt.Charting.GradientKind.Vertical, "Vertical"))
        collection.Add(BuildGradientStyle(Global.ComponentArt.Charting.GradientKind.DiagonalRight, "DiagonalRight"))
        collection.Add(BuildGradientStyle(Global.ComponentArt.Charting.GradientKind.DiagonalLeft, "DiagonalLeft"))
        collection.Add(BuildGradientStyle(Global.ComponentArt.Charting.GradientKind.Center, "Center"))
        collection.Add(BuildGradientStyle(Global.ComponentArt.Charting.GradientKind.HorizontalCenter, "HorizontalCenter"))
        collection.Add(BuildGradientStyle(Global.ComponentArt.Charting.GradientKind.VerticalCenter, "VerticalCenter"))
        collection.Add(BuildGradientStyle(Global.ComponentArt.Charting.GradientKind.DiagonalRightCenter, "DiagonalRightCenter"))
        collection.Add(BuildGradientStyle(Global.ComponentArt.Charting.GradientKind.DiagonalLeftCenter, "DiagonalLeftCenter"))
    End Sub

    ''' <summary>
    ''' Sets a perspective of 57 and a view direction parsed from a three-component text vector;
    ''' changing either alters the camera angle on the 3D cylinders.
    ''' </summary>
    Private Function BuildView() As Global.ComponentArt.Charting.Mapping
        Dim view As New Global.ComponentArt.Charting.Mapping()
        view.Perspective = 57
        view.ViewDirection = New Global.ComponentArt.Charting.Vector3D("(2.8,7,22.2)")
        Return view
    End Function

    ''' <summary>
    ''' Every tick-mark style built here has length 5.0 and draws with the "AxisLine" line style;
    ''' only the kind and the name vary.
    ''' </summary>
    Private Function BuildTickMarkStyle(ByVal kind As Global.ComponentArt.Charting.TickMarkKind, ByVal name As String) As Global.ComponentArt.Charting.TickMarkStyle
        Dim style As New Global.ComponentArt.Charting.TickMarkStyle()
        style.Kind = kind
        style.Length = 5.0
        style.LineStyleName = "AxisLine"
        style.Name = name
        Return style
    End Function

    ''' <summary>
    ''' "Default" and "Inner" both use the Inner kind, so the annotations that name "Default" draw
    ''' the same ticks as "Inner" would.
    ''' </summary>
    Private Sub BuildTickMarkStyles(ByVal collection As Global.ComponentArt.Charting.TickMarkStyleCollection)
        collection.Add(BuildTickMarkStyle(Global.ComponentArt.Charting.TickMarkKind.Inner, "Default"))
        collection.Add(BuildTickMarkStyle(Global.ComponentArt.Charting.TickMarkKind.Inner, "Inner"))
        collection.Add(BuildTickMarkStyle(Global.ComponentArt.Charting.TickMarkKind.Outer, "Outer"))
        collection.Add(BuildTickMarkStyle(Global.ComponentArt.Charting.TickMarkKind.Centered, "Centered"))
    End Sub

    ''' <summary>
    ''' FromArgb(0, 0, 0, 0) gives an alpha of 0, so this line style is fully transparent and any
    ''' tick mark drawn with "AxisLine" has no visible colour.
    ''' </summary>
    Private Function BuildLineStyleAxisLine() As Global.ComponentArt.Charting.LineStyle2D
        Dim style As New Global.ComponentArt.Charting.LineStyle2D()
        style.Color = Global.System.Drawing.Color.FromArgb(0, 0, 0, 0)
        style.Name = "AxisLine"
        Return style
    End Function

    ''' <summary>
    ''' Registers "AxisLine" as the only 2D line style built in this control.
    ''' </summary>
    Private Sub BuildLineStyles(ByVal collection As Global.ComponentArt.Charting.LineStyle2DCollection)
        collection.Add(BuildLineStyleAxisLine())
    End Sub

    ''' <summary>
    ''' Stores the chart in Chart1 before configuring it, then sets plain properties first and
    ''' attaches the nested series, frame, coordinate system, legend, styles and view last.
    ''' </summary>
    Private Function BuildChart1() As Global.ComponentArt.Charting.WebChart
        Dim chart As New Global.ComponentArt.Charting.WebChart()
        Chart1 = chart
        chart.ApplyStyleSheetSkin(Me.Page)
        chart.ID = "Chart1"
        ' Fixes the chart at 500 by 350 pixels; 500 matches the width given to the surrounding
        ' table in BuildControlTree.
        chart.Height = New Global.System.Web.UI.WebControls.Unit(350.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        chart.Width = New Global.System.Web.UI.WebControls.Unit(500.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' With SaveImageOnDisk False, the chart does not write its rendered image to a file on the
        ' server.
        chart.SaveImageOnDisk = False
        chart.BackGradientKind = Global.ComponentArt.Charting.GradientKind.Vertical
        chart.BackColor = Global.System.Drawing.Color.Transparent
        ' Background gradient runs vertically, but both its start colour (BackColor) and end
        ' colour are transparent, so the page shows through.
        chart.BackGradientEndingColor = Global.System.Drawing.Color.Transparent
        chart.ForeColor = Global.System.Drawing.SystemColors.ControlText
        ' "Cylinder" selects the chart's main drawing style, and "Default" selects the palette
        ' used to colour S0 and S1.
        chart.MainStyle = "Cylinder"
        chart.RenderingPrecision = 0.3
        chart.SelectedPaletteName = "Default"
        BuildSeries(chart.Series)
        chart.Frame = BuildFrame()
        chart.CoordinateSystem = BuildCoordinateSystem()
        chart.Legend = BuildLegend()
        BuildGradientStyles(chart.GradientStyles)
        chart.View = BuildView()
        BuildTickMarkStyles(chart.TickMarkStyles)
        BuildLineStyles(chart.LineStyles2D)
        Return chart
    End Function

    ''' <summary>
    ''' Hidden column holding activityID; the grid level also uses activityID as its DataKeyField,
    ''' so each row keeps its key without showing it.
    ''' </summary>
    Private Function BuildColumnActivityID() As Global.ComponentArt.Web.UI.GridColumn
        Dim column As New Global.ComponentArt.Web.UI.GridColumn()
        column.DataField = "activityID"
        column.Visible = False
        Return column
    End Function

    ''' <summary>
    ''' Date column; grouping is turned off for this and each of the numeric columns.
    ''' </summary>
    Private Function BuildColumnActivityDate() As Global.ComponentArt.Web.UI.GridColumn
        Dim column As New Global.ComponentArt.Web.UI.GridColumn()
        column.AllowGrouping = Global.ComponentArt.Web.UI.InheritBool.[False]
        column.DataField = "activityDate"
        column.HeadingText = "Date"
        Return column
    End Function

    ''' <summary>
    ''' Right-aligns the "newMessages" counts under the heading "Blocked".
    ''' </summary>
    Private Function BuildColumnNewMessages() As Global.ComponentArt.Web.UI.GridColumn
        Dim column As New Global.ComponentArt.Web.UI.GridColumn()
        column.Align = Global.ComponentArt.Web.UI.TextAlign.Right
        column.AllowGrouping = Global.ComponentArt.Web.UI.InheritBool.[False]
        column.DataField = "newMessages"
        column.HeadingText = "Blocked"
        Return column
    End Function

    ''' <summary>
    ''' Right-aligns the "releasedMessages" counts under the heading "Released".
    ''' </summary>
    Private Function BuildColumnReleasedMessages() As Global.ComponentArt.Web.UI.GridColumn
        Dim column As New Global.ComponentArt.Web.UI.GridColumn()
        column.Align = Global.ComponentArt.Web.UI.TextAlign.Right
        column.AllowGrouping = Global.ComponentArt.Web.UI.InheritBool.[False]
        column.DataField = "releasedMessages"
        column.HeadingText = "Released"
        Return column
    End Function

    ''' <summary>
    ''' Right-aligns the "logins" counts under the heading "Logins".
    ''' </summary>
    Private Function BuildColumnLogins() As Global.ComponentArt.Web.UI.GridColumn
        Dim column As New Global.ComponentArt.Web.UI.GridColumn()
        column.Align = Global.ComponentArt.Web.UI.TextAlign.Right
        column.AllowGrouping = Global.ComponentArt.Web.UI.InheritBool.[False]
        column.DataField = "logins"
        column.HeadingText = "Logins"
        Return column
    End Function

    ''' <summary>
    ''' Column order here is display order: hidden ID, then Date, Blocked, Released and Logins.
    ''' </summary>
    Private Sub BuildGridColumns(ByVal collection As Global.ComponentArt.Web.UI.GridColumnCollection)
        collection.Add(BuildColumnActivityID())
        collection.Add(BuildColumnActivityDate())
        collection.Add(BuildColumnNewMessages())
        collection.Add(BuildColumnReleasedMessages())
        collection.Add(BuildColumnLogins())
    End Sub

    ''' <summary>
    ''' Describes the grid's single level; every CssClass value names a stylesheet class, and the
    ''' sort arrow images are file names that the grid resolves against its image folders.
    ''' </summary>
    Private Function BuildGridLevel() As Global.ComponentArt.Web.UI.GridLevel
        Dim level As New Global.ComponentArt.Web.UI.GridLevel()
        level.AlternatingRowCssClass = "AlternatingRow"
        level.DataCellCssClass = "DataCell"
        ' Rows are keyed by activityID, which matches the hidden first column.
        level.DataKeyField = "activityID"
        level.HeadingCellCssClass = "HeadingCell"
        level.HeadingRowCssClass = "HeadingRow"
        level.HeadingTextCssClass = "HeadingCellText"
        level.RowCssClass = "Row"
        level.SelectedRowCssClass = "SelectedRow"
        ' ShowSelectorCells adds a selector cell at the start of each row.
        level.ShowSelectorCells = True
        level.SortAscendingImageUrl = "asc.gif"
        level.SortDescendingImageUrl = "desc.gif"
        BuildGridColumns(level.Columns)
        Return level
    End Function

    Private Sub BuildGridLevels(ByVal collection As Global.ComponentArt.Web.UI.GridLevelCollection)
        collection.Add(BuildGridLevel())
    End Sub

    ''' <summary>
    ''' The ID must stay equal to LoadingPanelClientTemplateId in BuildGrid1, or the grid cannot
    ''' find its loading panel; the markup comes from the string resource, so it depends on
    ''' SetStringResourcePointer having run first.
    ''' </summary>
    Private Function BuildLoadingFeedbackTemplate() As Global.ComponentArt.Web.UI.ClientTemplate
        Dim template As New Global.ComponentArt.Web.UI.ClientTemplate()
        LoadingFeedbackTemplate = template
        template.ID = "LoadingFeedbackTemplate"
        Dim parser As Global.System.Web.UI.IParserAccessor = template
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8527, 490, True))
        Return template
    End Function

    ''' <summary>
    ''' The ID must stay equal to SliderPopupClientTemplateId in BuildGrid1; like the loading
    ''' template, its content is read from the string resource.
    ''' </summary>
    Private Function BuildSliderTemplate() As Global.ComponentArt.Web.UI.ClientTemplate
        Dim template As New Global.ComponentArt.Web.UI.ClientTemplate()
        SliderTemplate = template
        template.ID = "SliderTemplate"
        Dim parser As Global.System.Web.UI.IParserAccessor = template
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9017, 384, True))
        Return template
    End Function

    ''' <summary>
    ''' Adds both templates to the grid's ClientTemplates list, where the grid looks them up by ID.
    ''' </summary>
    Private Sub BuildClientTemplates(ByVal collection As Global.System.Collections.ArrayList)
        collection.Add(BuildLoadingFeedbackTemplate())
        collection.Add(BuildSliderTemplate())
    End Sub

    ''' <summary>
    ''' Builds a read-only grid: editing is off and every auto callback or postback on insert,
    ''' update and delete is off.
    ''' </summary>
    Private Function BuildGrid1() As Global.ComponentArt.Web.UI.Grid
        Dim dataGrid As New Global.ComponentArt.Web.UI.Grid()
        Grid1 = dataGrid
        dataGrid.ApplyStyleSheetSkin(Me.Page)
        dataGrid.ID = "Grid1"
        dataGrid.AllowEditing = False
        dataGrid.AllowTextSelection = False
        dataGrid.AutoAdjustPageSize = False
        dataGrid.AutoCallBackOnDelete = False
        dataGrid.AutoCallBackOnInsert = False
        dataGrid.AutoCallBackOnUpdate = False
        dataGrid.AutoPostBackOnUpdate = False
        dataGrid.CollapseSlide = Global.ComponentArt.Web.UI.SlideType.None
        dataGrid.CssClass = "Grid"
        dataGrid.EmptyGridText = "No data found"
        dataGrid.EnableViewState = True
        dataGrid.FillContainer = False
        dataGrid.FooterCssClass = "GridFooter"
        dataGrid.HeaderCssClass = "GridHeader"
        ' These URLs start with "~", so they resolve against the application root rather than the
        ' page's folder.
        dataGrid.ImagesBaseUrl = "~/library/images"
        dataGrid.LoadingPanelClientTemplateId = "LoadingFeedbackTemplate"
        dataGrid.LoadingPanelPosition = Global.ComponentArt.Web.UI.GridRelativePosition.MiddleCenter
        dataGrid.PagerButtonHeight = 22
        dataGrid.PagerButtonWidth = 41
        dataGrid.PagerImagesFolderUrl = "~/library/images/pager"
        dataGrid.PagerTextCssClass = "GridFooterText"
        ' Shows 30 rows per page, sorted by activityDate, in Callback running mode, so paging and
        ' sorting go through callbacks instead of full page postbacks.
        dataGrid.PageSize = 30
        dataGrid.RunningMode = Global.ComponentArt.Web.UI.GridRunningMode.Callback
        dataGrid.SearchOnKeyPress = False
        ' The header and footer are both hidden, so the pager and slider settings above have no
        ' footer to appear in unless ShowFooter is turned on.
        dataGrid.ShowHeader = False
        dataGrid.SliderGripWidth = 10
        dataGrid.SliderHeight = 10
        dataGrid.SliderPopupClientTemplateId = "SliderTemplate"
        dataGrid.SliderPopupOffsetX = 100
        dataGrid.SliderWidth = 150
        dataGrid.Sort = "activityDate"
        dataGrid.TreeLineImageHeight = 19
        dataGrid.TreeLineImagesFolderUrl = "~/library/images/lines"
        dataGrid.TreeLineImageWidth = 22
        ' The grid is 400 pixels wide, so it sits centred inside the 500-pixel table cell.
        dataGrid.Width = New Global.System.Web.UI.WebControls.Unit(400.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        dataGrid.ShowFooter = False
        ' Levels and client templates are added after the plain properties; the template IDs
        ' referenced above resolve only once these templates are in the collection.
        BuildGridLevels(dataGrid.Levels)
        BuildClientTemplates(dataGrid.ClientTemplates)
        Return dataGrid
    End Function

    ''' <summary>
    ''' Date-range label at extra-extra-small font size; no text is set here, so it renders empty
    ''' until Text is assigned.
    ''' </summary>
    Private Function BuildDateRange() As Global.System.Web.UI.WebControls.Label
        Dim lbl As New Global.System.Web.UI.WebControls.Label()
        DateRange = lbl
        lbl.ApplyStyleSheetSkin(Me.Page)
        lbl.ID = "DateRange"
        lbl.Font.Size = Global.System.Web.UI.WebControls.FontUnit.XXSmall
        Return lbl
    End Function

    ''' <summary>
    ''' Adds children in render order, alternating literal table markup with controls; each Build
    ''' call runs here, so every control field is set once this method returns.
    ''' </summary>
    Private Sub BuildControlTree(ByVal ctrl As Reports_Blocked)
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        ' Opens a 500-pixel-wide table; its first row, right-aligned, holds the prompt label and
        ' the drop-down.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & "<table style=""width: 500px"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""right"">" & vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLabel1())
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLstDateRange())
        ' Closes the first row and opens the second, centred row for the heading.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>          " & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""center"">" & vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLabel2())
        ' Third row is centred and holds the chart.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""center"" >" & vbCrLf & "            "))
        parser.AddParsedSubObject(BuildChart1())
        ' Fourth row is centred and holds the grid.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""center"" >" & vbCrLf & "            "))
        parser.AddParsedSubObject(BuildGrid1())
        ' Fifth row holds the date-range label, and the next literal closes the table.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td>" & vbCrLf & "            "))
        parser.AddParsedSubObject(BuildDateRange())
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Runs base initialization first, then sets the resource pointer, then builds the tree; the
    ''' two client templates read markup from that resource, so building the tree before the pointer
    ''' is set would leave them with nothing to read.
    ''' </summary>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Points this instance at the resource loaded by the first constructor call, starting at
        ' position 0.
        Me.SetStringResourcePointer(stringResource, 0)
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
