' Shows a report of the mailboxes with the most quarantined messages, as a grid and a chart built
' from the same table. Page_Load fills the top-N list with 10, 25 and 50, sets localized text,
' then calls UpdateGrid before binding the grid. UpdateGrid loads the rows for the chosen limit
' and SiteToShow into MyTable and binds the chart directly. The grid events and the list change
' reuse UpdateGrid, so the grid and chart always read the same freshly loaded table.
Imports System.Web.UI.WebControls
Imports ComponentArt.Web.UI
Imports ComponentArt.Charting

Partial Class admin_reports_topquarantines
    Inherits BaseControl

    Private MyTable As SpamCenterDS.ReportsDataTable

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Inside a GenericWebPart the list is rebuilt on every load, so the current choice is
        ' saved first and restored only if it is still offered; choosing 25 keeps 25 after the
        ' rebuild.
        If TypeOf (Me.Parent) Is System.Web.UI.WebControls.WebParts.GenericWebPart Then
            Dim selectedTopN As String = lstTopN.SelectedValue
            lstTopN.Items.Clear()
            Dim item As ListItem
            item = New ListItem(String.Format(Resources.WebAdmin.TopN, 10), CStr(10))
            lstTopN.Items.Add(item)
            item = New ListItem(String.Format(Resources.WebAdmin.TopN, 25), CStr(25))
            lstTopN.Items.Add(item)
            item = New ListItem(String.Format(Resources.WebAdmin.TopN, 50), CStr(50))
            lstTopN.Items.Add(item)
            If lstTopN.Items.FindByValue(selectedTopN) IsNot Nothing Then lstTopN.SelectedValue = selectedTopN

            LoadResources()
            SetupGrid()
            UpdateGrid()
            Me.Grid1.DataBind()
        Else
            ' Outside a web part, setup runs only on the first request; postbacks rely on view
            ' state and the handlers below.
            If IsPostBack = False Then
                lstTopN.Items.Clear()
                Dim item As ListItem
                item = New ListItem(String.Format(Resources.WebAdmin.TopN, 10), CStr(10))
                lstTopN.Items.Add(item)
                item = New ListItem(String.Format(Resources.WebAdmin.TopN, 25), CStr(25))
                lstTopN.Items.Add(item)
                item = New ListItem(String.Format(Resources.WebAdmin.TopN, 50), CStr(50))
                lstTopN.Items.Add(item)

                LoadResources()
                SetupGrid()
                UpdateGrid()
                Me.Grid1.DataBind()
            End If
        End If
    End Sub

    Private Sub LoadResources()
        Label1.Text = Resources.WebAdmin.Show & "&nbsp;"
        Label2.Text = Resources.Menus.TopQuarantines
    End Sub

    Private Sub SetupGrid()
        ' Columns 2 and 3 of the first grid level are the Mailbox and Messages columns.
        grid1.Levels(0).Columns(2).HeadingText = Resources.WebAdmin.Mailbox
        grid1.Levels(0).Columns(3).HeadingText = Resources.WebAdmin.Messages

        grid1.EmptyGridText = Resources.PostItems.NoData
    End Sub

    Private Sub UpdateGrid()
        Dim ta As New SpamCenterDSTableAdapters.ReportsTableAdapter
        MyTable = New SpamCenterDS.ReportsDataTable
        ' The selected value (10, 25 or 50) is the row limit, and the returned table replaces the
        ' empty one created above.
        MyTable = ta.GetTopQuarantines(CInt(lstTopN.SelectedItem.Value), SiteToShow)

        Grid1.DataSource = MyTable

        ' With no rows, the chart is hidden and the grid shows EmptyGridText.
        If MyTable.Rows.Count > 0 Then
            'We need to setup the series
            Chart1.Series.Clear()

            Dim s1 As New Series
            s1.Name = "S0"
            s1.LegendText = Resources.WebAdmin.Messages
            Chart1.Series.Add(s1)

            ' Series S0 takes its y values from the Messages column and its x values from the
            ' Mailbox column.
            Chart1.DefineValuePath("S0:y", "Messages")
            Chart1.DefineValuePath("S0:x", "Mailbox")

            Chart1.DataSource = MyTable
            Chart1.CoordinateSystem.XAxis.AxisAnnotations(0).Rotate = True
            Chart1.View.Margins.Bottom = 18
            Chart1.RenderAreaMap = True
            ' Each chart area's alt text is x, a newline, then y and the legend text, for example
            ' a mailbox name followed by "12 Messages".
            s1.Parameters("pointAreaAttributes") = "alt=""#[Param(x)]" & Environment.NewLine & "#[Param(y)] " & s1.LegendText & """"
            Chart1.DataBind()

            'Fix some UI glitches in the webchart
            Dim theAnnotation As New AxisAnnotation
            theAnnotation = Chart1.CoordinateSystem.ZAxis.AxisAnnotations("Z@Xmax")
            theAnnotation.Visible = False

            Dim theAnotation2 As New AxisAnnotation
            theAnotation2 = Chart1.CoordinateSystem.XAxis.AxisAnnotations(0)
            For Each al As AxisLabel In theAnotation2.Labels
                ' Axis labels are cut at the first "@", so "name@domain" is shown as "name".
                If al.Text.IndexOf("@") > -1 Then
                    al.Text = al.Text.Substring(0, al.Text.IndexOf("@"))
                End If
            Next

            Chart1.Legend.Visible = True
            Chart1.Legend.LegendPosition = LegendPositionKind.Bottom
        Else
            Chart1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads the data, whereas NeedRebind only rebinds the current DataSource.
    ''' </summary>
    Protected Sub Grid1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedDataSource
        UpdateGrid()
    End Sub

    Protected Sub Grid1_NeedRebind(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedRebind
        Grid1.DataBind()
    End Sub

    ''' <summary>
    ''' Runs when lstTopN changes and reloads the data for the new limit.
    ''' </summary>
    Protected Sub lstDateRange_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTopN.SelectedIndexChanged
        UpdateGrid()
        Grid1.DataBind()
    End Sub

End Class
