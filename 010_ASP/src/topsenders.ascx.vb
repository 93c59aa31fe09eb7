' Shows a top-senders report as a grid and a chart, with a drop-down that picks 10, 25 or 50 rows.
' Page_Load fills the drop-down and the grid headings, then calls UpdateGrid. UpdateGrid queries
' the reports adapter for the chosen count and SiteToShow, and binds the same table to both the
' grid and the chart. The grid's NeedDataSource event and the drop-down's change event both rerun
' UpdateGrid, so the query reads whatever count is selected at that moment.
Imports ComponentArt.Charting
Imports ComponentArt.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports Welrarel.SpamCenter.Common

Partial Public Class admin_reports_topsenders
    Inherits BaseControl
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lstTopN As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Chart1 As Global.ComponentArt.Charting.WebChart
    Protected WithEvents ActionTemplate As Global.ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents LoadingFeedbackTemplate As Global.ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents Grid1 As Global.ComponentArt.Web.UI.Grid
    ''' <summary>
    ''' Holds the result of the latest query. UpdateGrid replaces it on each call, and the grid and
    ''' the chart both read it.
    ''' </summary>
    Private MyTable As SpamCenterDS.ReportsDataTable
    Protected ReadOnly Property Profile() As ProfileCommon
        Get
            Return Context.Profile
        End Get
    End Property
    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Inside a GenericWebPart the list is rebuilt on every request, postbacks included.
        ' Otherwise it is built only on the first request, and later requests rely on the items
        ' kept in view state.
        If TypeOf Me.Parent Is WebParts.GenericWebPart Then
            LoadResources()
            ' The selection is read before Items.Clear so it survives the rebuild. It is put back
            ' only if that value is still in the list; otherwise the first item, 10, stays
            ' selected.
            Dim selectedTopN As String = lstTopN.SelectedValue
            lstTopN.Items.Clear()
            Dim li As New ListItem(String.Format(Resources.WebAdmin.TopN, 10), 10)
            lstTopN.Items.Add(li)
            li = New ListItem(String.Format(Resources.WebAdmin.TopN, 25), 25)
            lstTopN.Items.Add(li)
            li = New ListItem(String.Format(Resources.WebAdmin.TopN, 50), 50)
            lstTopN.Items.Add(li)
            If lstTopN.Items.FindByValue(selectedTopN) IsNot Nothing Then lstTopN.SelectedValue = selectedTopN
            SetupGrid()
            UpdateGrid()
            Grid1.DataBind()
        ElseIf Not IsPostBack Then
            LoadResources()
            lstTopN.Items.Clear()
            Dim li As New ListItem(String.Format(Resources.WebAdmin.TopN, 10), 10)
            lstTopN.Items.Add(li)
            li = New ListItem(String.Format(Resources.WebAdmin.TopN, 25), 25)
            lstTopN.Items.Add(li)
            li = New ListItem(String.Format(Resources.WebAdmin.TopN, 50), 50)
            lstTopN.Items.Add(li)
            SetupGrid()
            UpdateGrid()
            Grid1.DataBind()
        End If
    End Sub
    Private Sub LoadResources()
        Label1.Text = Resources.WebAdmin.Show & "&nbsp;"
        Label2.Text = Resources.Menus.TopSenders
    End Sub
    Private Sub SetupGrid()
        Grid1.Levels(0).Columns(0).HeadingText = Resources.WebAdmin.Sender
        Grid1.Levels(0).Columns(1).HeadingText = Resources.WebAdmin.Messages
        Grid1.Levels(0).Columns(2).HeadingText = Resources.WebAdmin.Actions
        Grid1.EmptyGridText = Resources.PostItems.NoData
    End Sub
    Private Sub UpdateGrid()
        Dim dta As New SpamCenterDSTableAdapters.ReportsTableAdapter
        MyTable = New SpamCenterDS.ReportsDataTable
        ' SelectedItem must not be Nothing here, which holds because Page_Load fills the list
        ' before calling this method. The empty table made on the line above is replaced by the
        ' adapter's result.
        MyTable = dta.GetDataByTopSpammers(CInt(lstTopN.SelectedItem.Value), SiteToShow)
        Grid1.DataSource = MyTable
        If MyTable.Rows.Count > 0 Then
            Chart1.Series.Clear()
            Dim S As New ComponentArt.Charting.Series
            S.Name = "S0"
            S.LegendText = Resources.Menus.Blocked
            Chart1.Series.Add(S)
            ' Maps series S0 to the table's columns: Messages gives the bar height and Sender
            ' gives the category.
            Chart1.DefineValuePath("S0:y", "Messages")
            Chart1.DefineValuePath("S0:x", "Sender")
            Chart1.DataSource = MyTable
            Chart1.CoordinateSystem.XAxis.AxisAnnotations(0).Rotate = True
            Chart1.View.Margins.Bottom = 18
            Chart1.RenderAreaMap = True
            ' Builds the alt text for each bar's image-map area: the sender, a line break, then
            ' the count and the legend text, for example a count of 12 followed by the Blocked
            ' text.
            S.Parameters("pointAreaAttributes") = "alt=""#[Param(x)]" & Environment.NewLine & "#[Param(y)] " & S.LegendText & """"
            Grid1.DataBind()
            Chart1.DataBind()
            Dim zyax As New AxisAnnotation
            zyax = Chart1.CoordinateSystem.ZAxis.AxisAnnotations("Z@Xmax")
            zyax.Visible = False
            Dim xax As New AxisAnnotation
            xax = Chart1.CoordinateSystem.XAxis.AxisAnnotations(0)
            ' Runs after Chart1.DataBind, so the axis labels already exist. Each label is cut at
            ' its first "@", so "name@host" becomes "name".
            For Each al As AxisLabel In xax.Labels
                If al.Text.IndexOf("@") > -1 Then
                    al.Text = al.Text.Substring(0, al.Text.IndexOf("@"))
                End If
            Next
            Chart1.Legend.Visible = True
            Chart1.Legend.LegendPosition = ComponentArt.Charting.LegendPositionKind.TopRight
        Else
            ' With no rows the chart is hidden, and the grid shows the EmptyGridText set in
            ' SetupGrid.
            Chart1.Visible = False
        End If
    End Sub
    Protected Sub Grid1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedDataSource
        UpdateGrid()
    End Sub
    Protected Sub Grid1_NeedRebind(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedRebind
        ' Rebinds to whatever DataSource the last UpdateGrid call set, without querying again.
        Grid1.DataBind()
    End Sub

    Protected Sub lstDateRange_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTopN.SelectedIndexChanged
        UpdateGrid()
    End Sub
End Class
