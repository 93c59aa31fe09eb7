' Shows the top sending domains for the site as a grid and a bar-style chart, with a dropdown
' limiting the list to the top 10, 25 or 50. Page_Load fills the dropdown and grid headings, then
' UpdateGrid runs one query whose table feeds both the grid and the chart. The grid's
' NeedDataSource and NeedRebind events and the dropdown's change event repeat the query and bind.
' UpdateGrid reads the dropdown's selected item, so the list must be filled first.
Imports System.Data.SqlClient
Imports ComponentArt.Charting

Public Class admin_reports_topdomains
    Inherits BaseControl

    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lstTopN As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Chart1 As Global.ComponentArt.Charting.WebChart
    Protected WithEvents ActionTemplate As Global.ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents LoadingFeedbackTemplate As Global.ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents Grid1 As Global.ComponentArt.Web.UI.Grid

    ''' <summary>
    ''' Holds the latest query result. Each UpdateGrid call replaces it, and the grid and chart both
    ''' bind to this same table.
    ''' </summary>
    Private MyTable As SpamCenterDS.ReportsDataTable

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Inside a GenericWebPart the list is rebuilt on every request, postbacks included. The
        ' current choice is saved before the list is cleared.
        If TypeOf Parent Is System.Web.UI.WebControls.WebParts.GenericWebPart Then
            LoadResources()
            Dim selectedTopN As String = lstTopN.SelectedValue
            lstTopN.Items.Clear()
            Dim item As New System.Web.UI.WebControls.ListItem(String.Format(Resources.WebAdmin.TopN, 10), 10)
            lstTopN.Items.Add(item)
            item = New System.Web.UI.WebControls.ListItem(String.Format(Resources.WebAdmin.TopN, 25), 25)
            lstTopN.Items.Add(item)
            item = New System.Web.UI.WebControls.ListItem(String.Format(Resources.WebAdmin.TopN, 50), 50)
            lstTopN.Items.Add(item)
            ' The saved choice is restored only if it is still one of the options. Otherwise the
            ' first item, 10, stays selected.
            If lstTopN.Items.FindByValue(selectedTopN) IsNot Nothing Then lstTopN.SelectedValue = selectedTopN
            SetupGrid()
            UpdateGrid()
            Grid1.DataBind()
        Else
            ' Outside a web part the list survives postbacks through view state, so it is built
            ' only on the first request.
            If Not IsPostBack Then
                LoadResources()
                lstTopN.Items.Clear()
                Dim item As New System.Web.UI.WebControls.ListItem(String.Format(Resources.WebAdmin.TopN, 10), 10)
                lstTopN.Items.Add(item)
                item = New System.Web.UI.WebControls.ListItem(String.Format(Resources.WebAdmin.TopN, 25), 25)
                lstTopN.Items.Add(item)
                item = New System.Web.UI.WebControls.ListItem(String.Format(Resources.WebAdmin.TopN, 50), 50)
                lstTopN.Items.Add(item)
                SetupGrid()
                UpdateGrid()
                Grid1.DataBind()
            End If
        End If
    End Sub

    Private Sub LoadResources()
        Label1.Text = Resources.WebAdmin.Show & "&nbsp;"
        Label2.Text = Resources.Menus.TopSendingDomains
    End Sub

    Private Sub SetupGrid()
        ' Headings are set by column position, so they assume the grid's first three columns are
        ' Domain, Messages and Actions in that order.
        Grid1.Levels(0).Columns(0).HeadingText = Resources.WebAdmin.Domain
        Grid1.Levels(0).Columns(1).HeadingText = Resources.WebAdmin.Messages
        Grid1.Levels(0).Columns(2).HeadingText = Resources.WebAdmin.Actions
        Grid1.EmptyGridText = Resources.PostItems.NoData
    End Sub

    Private Sub UpdateGrid()
        Dim rptAdapter As New SpamCenterDSTableAdapters.ReportsTableAdapter
        MyTable = New SpamCenterDS.ReportsDataTable
        ' The selected value, for example "25", is converted to 25 and passed with SiteToShow. The
        ' table created on the line above is replaced here.
        MyTable = rptAdapter.GetDataByTopSpamDomains(CInt(lstTopN.SelectedItem.Value), SiteToShow)

        Grid1.DataSource = MyTable
        ' With no rows the chart is hidden, and the grid shows the EmptyGridText set in SetupGrid.
        If MyTable.Rows.Count > 0 Then
            Chart1.Visible = True
            'apply data source to the chart
            Chart1.Series.Clear()
            Dim serie As New Series
            serie.Name = "S0"
            serie.LegendText = Resources.WebAdmin.Messages
            Chart1.Series.Add(serie)
            ' These value paths feed the Messages column to the y values and the Domain column to
            ' the x values of series "S0". They only work while the series keeps that name.
            Chart1.DefineValuePath("S0:y", "Messages")
            Chart1.DefineValuePath("S0:x", "Domain")
            Chart1.DataSource = MyTable
            Chart1.CoordinateSystem.XAxis.AxisAnnotations(0).Rotate = True
            Chart1.View.Margins.Bottom = 18


            ' Tell the Component Art Charting package to generate HTML for click areas (hotspots) so that your users can interact
            ' with your charts 
            Chart1.RenderAreaMap = True

            ' Annotate the points with two variable parameters. The #[Param(...)] construct causes an attribute with value
            ' set to a parameter.  In this case, it will be the x and y parameters defined above (domain, messages).
            serie.Parameters("pointAreaAttributes") = "alt=""#[Param(x)]" & System.Environment.NewLine & "#[Param(y)] " & serie.LegendText & """"
            ' Ok, bind data source to the chart
            Chart1.DataBind()

            ' Hide the z axis annotation
            Dim ann As New AxisAnnotation()
            ' Looks up the z-axis annotation by its name, "Z@Xmax", and hides it.
            ann = Chart1.CoordinateSystem.ZAxis.AxisAnnotations("Z@Xmax")
            ann.Visible = False

            Chart1.Legend.Visible = True
            Chart1.Legend.LegendPosition = LegendPositionKind.BottomCenter
        Else
            Chart1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads the data into the grid's source without binding. Binding happens in NeedRebind.
    ''' </summary>
    Protected Sub Grid1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedDataSource
        UpdateGrid()
    End Sub

    Protected Sub Grid1_NeedRebind(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedRebind
        Grid1.DataBind()
    End Sub

    ''' <summary>
    ''' Despite its name, this handles lstTopN. Picking a new count re-runs the query and rebinds
    ''' the grid, which also rebuilds the chart.
    ''' </summary>
    Protected Sub lstDateRange_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTopN.SelectedIndexChanged
        UpdateGrid()
        Grid1.DataBind()
    End Sub
End Class
