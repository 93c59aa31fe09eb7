' Shows the mailboxes that received the most messages, as a grid and a chart, limited by a count
' the user picks from 10, 25 or 50. Page_Load fills the count list and then calls SetupGrid and
' UpdateGrid. UpdateGrid queries with the chosen count and SiteToShow, and binds the result to
' both the grid and the chart. The grid's data events and a change of count run the query again,
' so the list must be filled before any of them.
Imports System.Web.UI.WebControls

Partial Class admin_reports_topreceivers
    Inherits BaseControl
    ''' <summary>
    ''' Holds the latest query result. Each UpdateGrid call replaces it, and the grid and chart both
    ''' read from it.
    ''' </summary>
    Dim MyTable As SpamCenterDS.ReportsDataTable

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If TypeOf Parent Is System.Web.UI.WebControls.WebParts.GenericWebPart Then
            'I am in dashboard mode
            Loadresources()
            ' The choice is saved before the list is cleared so that the rebuild on every
            ' dashboard load keeps the user's count.
            Dim selectedTopN As String = lstTopN.SelectedValue
            lstTopN.Items.Clear()
            Dim ListItem As ListItem
            ListItem = New ListItem(String.Format(Resources.WebAdmin.TopN, 10), CStr(10))
            lstTopN.Items.Add(ListItem)
            ListItem = New ListItem(String.Format(Resources.WebAdmin.TopN, 25), CStr(25))
            lstTopN.Items.Add(ListItem)
            ListItem = New ListItem(String.Format(Resources.WebAdmin.TopN, 50), CStr(50))
            lstTopN.Items.Add(ListItem)
            ' The choice is restored only if it matches an item, because setting SelectedValue to
            ' a missing value throws.
            If lstTopN.Items.FindByValue(selectedTopN) IsNot Nothing Then lstTopN.SelectedValue = selectedTopN
            SetupGrid()
            UpdateGrid()
            Grid1.DataBind()
        Else
            ' Outside the dashboard the list and grid are built only on the first request. On
            ' postbacks, view state keeps them, and the event handlers refresh the data.
            If Not IsPostBack Then
                Loadresources()
                lstTopN.Items.Clear()
                Dim ListItem As ListItem
                ListItem = New ListItem(String.Format(Resources.WebAdmin.TopN, 10), CStr(10))
                lstTopN.Items.Add(ListItem)
                ListItem = New ListItem(String.Format(Resources.WebAdmin.TopN, 25), CStr(25))
                lstTopN.Items.Add(ListItem)
                ListItem = New ListItem(String.Format(Resources.WebAdmin.TopN, 50), CStr(50))
                lstTopN.Items.Add(ListItem)
                SetupGrid()
                UpdateGrid()
                Grid1.DataBind()
            End If
        End If

    End Sub

    Private Sub Loadresources()
        Label1.Text = Resources.WebAdmin.Show & "&nbsp;"
        Label2.Text = Resources.Menus.TopReceivers
    End Sub

    Private Sub SetupGrid()
        Grid1.Levels(0).Columns(2).HeadingText = Resources.WebAdmin.Mailbox
        Grid1.Levels(0).Columns(3).HeadingText = Resources.WebAdmin.Messages
        Grid1.EmptyGridText = Resources.PostItems.NoData
    End Sub

    Private Sub UpdateGrid()
        Dim ta As New SpamCenterDSTableAdapters.ReportsTableAdapter

        MyTable = New SpamCenterDS.ReportsDataTable
        ' The selected value is the text "10", "25" or "50", which CInt turns into the row limit.
        ' This needs the list to be filled first.
        MyTable = ta.GetDataByTopReceivers(CInt(lstTopN.SelectedItem.Value), SiteToShow)
        Grid1.DataSource = MyTable
        If MyTable.Rows.Count > 0 Then
            Chart1.Series.Clear()
            Dim serie0 As ComponentArt.Charting.Series = New ComponentArt.Charting.Series()
            With serie0
                .Name = "S0"
                .LegendText = Resources.WebAdmin.Messages

                Chart1.Series.Add(serie0)
                ' Series S0 takes its y values from the Messages column and its x values from the
                ' Mailbox column.
                Chart1.DefineValuePath("S0:y", "Messages")
                Chart1.DefineValuePath("S0:x", "Mailbox")

                Chart1.DataSource = MyTable
                Chart1.CoordinateSystem.XAxis.AxisAnnotations(0).Rotate = True
                Chart1.View.Margins.Bottom = 18
                Chart1.RenderAreaMap = True
                ' Each point's area-map alt text shows its x value, then its y value and the
                ' legend text on a new line.
                .Parameters("pointAreaAttributes") = "alt=""#[Param(x)]" & Environment.NewLine & "#[Param(y)] " & .LegendText & """"
            End With
            Grid1.DataBind()
            Chart1.DataBind()
            Dim MyAnnotation As New ComponentArt.Charting.AxisAnnotation
            MyAnnotation = Chart1.CoordinateSystem.ZAxis.AxisAnnotations("Z@Xmax")
            MyAnnotation.Visible = False

            Dim AnnotationX As New ComponentArt.Charting.AxisAnnotation
            AnnotationX = Chart1.CoordinateSystem.XAxis.AxisAnnotations(0)
            ' Each x-axis label is cut at its first "@", so "sales@host" shows as "sales". Labels
            ' without "@" are left unchanged.
            For Each MyLabel As ComponentArt.Charting.AxisLabel In AnnotationX.Labels
                If MyLabel.Text.IndexOf("@") > -1 Then
                    MyLabel.Text = MyLabel.Text.Substring(0, MyLabel.Text.IndexOf("@"))

                End If

            Next
            Chart1.Legend.Visible = True
            Chart1.Legend.LegendPosition = ComponentArt.Charting.LegendPositionKind.BottomCenter

        Else
            ' With no rows the chart is hidden, and the grid shows its empty text instead.
            Chart1.Visible = False
        End If

    End Sub


    Protected Sub Grid1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedDataSource
        ' The grid asks for data again, for example when paging, so the query runs again with the
        ' current count.
        UpdateGrid()
    End Sub

    Protected Sub Grid1_NeedRebind(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedRebind
        Grid1.DataBind()
    End Sub



    ''' <summary>
    ''' Handles a new choice in lstTopN by running the query with the new count and binding the grid
    ''' again.
    ''' </summary>
    Protected Sub lstDateRange_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTopN.SelectedIndexChanged
        UpdateGrid()
        Grid1.DataBind()
    End Sub

End Class
