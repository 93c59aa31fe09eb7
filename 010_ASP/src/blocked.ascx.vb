' Reports a site's activity over a chosen number of days, with daily blocked, released and login
' counts shown in a grid and in a three-series chart. Page_Load fills the day-range list.
' UpdateGrid then queries the activity table adapter from that many days back for SiteToShow. It
' puts the result in MyTable, which both the grid and the chart bind to. UpdateGrid runs again
' when the range changes or the grid raises NeedDataSource. LoadResources sets labels and grid
' headings before the first UpdateGrid.
Imports SpamCenter.Common

Partial Class admin_reports_blocked
    Inherits BaseControl
    Dim MyTable As SpamCenterDS.ActivityDataTable
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Inside a web part the list is rebuilt on every load, including postbacks. Otherwise it
        ' is built only on the first request.
        If TypeOf Parent Is WebParts.GenericWebPart Then
            'If were in a Web Part then we need to just page load
            'to get data
            Me.LoadResources()
            Dim selectedValue As String = lstDateRange.SelectedValue
            lstDateRange.Items.Clear()
            Dim lstItem As ListItem
            ' Each item's text is the resource pattern filled with the day count, and its value is
            ' the count itself, which UpdateGrid converts with CInt.
            lstItem = New ListItem(String.Format(Resources.WebAdmin.NDays, 7), 7)
            lstDateRange.Items.Add(lstItem)
            lstItem = New ListItem(String.Format(Resources.WebAdmin.NDays, 15), 15)
            lstDateRange.Items.Add(lstItem)
            lstItem = New ListItem(String.Format(Resources.WebAdmin.NDays, 30), 30)
            lstDateRange.Items.Add(lstItem)
            If lstDateRange.Items.FindByValue(selectedValue) IsNot Nothing Then lstDateRange.SelectedValue = selectedValue
            Me.UpdateGrid()
            Grid1.DataBind()

        ElseIf Not IsPostBack Then
            Me.LoadResources()
            lstDateRange.Items.Clear()
            Dim lstItem As ListItem
            lstItem = New ListItem(String.Format(Resources.WebAdmin.NDays, 7), 7)
            lstDateRange.Items.Add(lstItem)
            lstItem = New ListItem(String.Format(Resources.WebAdmin.NDays, 15), 15)
            lstDateRange.Items.Add(lstItem)
            lstItem = New ListItem(String.Format(Resources.WebAdmin.NDays, 30), 30)
            lstDateRange.Items.Add(lstItem)
            Me.UpdateGrid()
            Grid1.DataBind()

        End If
    End Sub
    Private Sub LoadResources()
        Me.Label1.Text = Resources.WebAdmin.Report_Ndays & "&nbsp;"
        Me.Label2.Text = Resources.Menus.SpamCenterActivity
        Me.DateRange.Text = Resources.WebAdmin.Report_DateRange
        Me.SetupGrid()
    End Sub
    Private Sub SetupGrid()
        Dim culture As New System.Globalization.CultureInfo(Profile.Culture)
        ' The date column uses the profile culture's long date pattern, so a bad Profile.Culture
        ' name fails here.
        Grid1.Levels(0).Columns(1).FormatString = culture.DateTimeFormat.LongDatePattern
        Grid1.Levels(0).Columns(1).HeadingText = Resources.WebAdmin.Date
        Grid1.Levels(0).Columns(2).HeadingText = Resources.Menus.Blocked
        Grid1.Levels(0).Columns(3).HeadingText = Resources.Menus.Released
        Grid1.Levels(0).Columns(4).HeadingText = Resources.Menus.Logins
        Grid1.EmptyGridText = Resources.PostItems.NoData
    End Sub
    Public Sub UpdateGrid()
        Dim ta As New SpamCenterDSTableAdapters.ActivityTableAdapter
        MyTable = New SpamCenterDS.ActivityDataTable
        ' The start date is now minus the selected count; choosing 15 queries from 15 days before
        ' the current time. The empty table made on 57 is replaced by the adapter's result.
        MyTable = ta.GetDataBySiteID(Now.AddDays(-1 * CInt(Me.lstDateRange.SelectedItem.Value)), SiteToShow)
        Grid1.DataSource = MyTable
        ' The chart is only shown when rows exist; with no rows it is hidden and the grid shows
        ' EmptyGridText.
        If MyTable.Rows.Count > 0 Then
            Chart1.Visible = True
            ' Clearing first stops repeated calls from stacking duplicate series.
            Chart1.Series.Clear()
            Dim blockedSeries As ComponentArt.Charting.Series = New ComponentArt.Charting.Series()
            Dim releasedSeries As ComponentArt.Charting.Series = New ComponentArt.Charting.Series()
            Dim loginSeries As ComponentArt.Charting.Series = New ComponentArt.Charting.Series()

            blockedSeries.Name = "Blocked"
            blockedSeries.LegendText = Resources.Menus.Blocked
            releasedSeries.Name = "Released"
            releasedSeries.LegendText = Resources.Menus.Released
            loginSeries.Name = "Logins"
            loginSeries.LegendText = Resources.Menus.Logins

            Chart1.Series.Add(blockedSeries)
            Chart1.Series.Add(releasedSeries)
            Chart1.Series.Add(loginSeries)

            Chart1.DefineValuePath("Blocked:y", "newMessages")
            Chart1.DefineValuePath("Blocked:x", "activityDate")
            Chart1.DefineValuePath("Released:y", "releasedMessages")
            Chart1.DefineValuePath("Released:x", "activityDate")
            Chart1.DefineValuePath("Logins:y", "logins")
            Chart1.DefineValuePath("Logins:x", "activityDate")

            Chart1.DataSource = MyTable
            Chart1.CoordinateSystem.XAxis.AxisAnnotations(0).Rotate = True
            Chart1.View.Margins.Bottom = 18

            'Enable the areamap (i.e. tooltips)
            Chart1.RenderAreaMap = True

            'Set areamap tooltips for each series
            blockedSeries.Parameters("pointAreaAttributes") = "alt=""#[Param(x)]" & Environment.NewLine & "#[Param(y)] " & blockedSeries.LegendText & """"
            releasedSeries.Parameters("pointAreaAttributes") = "alt=""#[Param(x)]" & Environment.NewLine & "#[Param(y)] " & releasedSeries.LegendText & """"
            loginSeries.Parameters("pointAreaAttributes") = "alt=""#[Param(x)]" & Environment.NewLine & "#[Param(y)] " & loginSeries.LegendText & """"

            Chart1.DataBind()
            'set the axis lines off
            Dim anno As ComponentArt.Charting.AxisAnnotation
            anno = New ComponentArt.Charting.AxisAnnotation
            ' The annotation made on 100 is discarded. The one looked up by key is hidden.
            anno = Chart1.CoordinateSystem.ZAxis.AxisAnnotations("Z@Xmax")
            anno.Visible = False
            Chart1.Legend.Visible = True
            Chart1.Legend.LegendPosition = 4
        Else
            Chart1.Visible = False
        End If
        ' The end date is yesterday. With 7 selected, the label covers seven days back through
        ' yesterday. This replaces the unfilled pattern set in LoadResources.
        Me.DateRange.Text = String.Format(Resources.WebAdmin.Report_DateRange, Now.AddDays(-1 * CInt(Me.lstDateRange.SelectedItem.Value)).ToShortDateString, Now.AddDays(-1).ToShortDateString)
    End Sub

    ''' <summary>
    ''' The grid asks for data, so the table is queried again. NeedRebind below only rebinds the
    ''' DataSource already set.
    ''' </summary>
    Protected Sub Grid1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedDataSource
        Call UpdateGrid()
    End Sub

    Protected Sub Grid1_NeedRebind(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedRebind
        Grid1.DataBind()
    End Sub

    ''' <summary>
    ''' A new range re-runs the query, rebuilding the chart and the date label.
    ''' </summary>
    Protected Sub lstDateRange_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDateRange.SelectedIndexChanged
        Call UpdateGrid()
    End Sub


End Class
