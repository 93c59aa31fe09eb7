' Shows the top sending domains in a ComponentArt grid and, when there are rows, registers a map
' script with one pin per domain. Page_Load fills the top-N list with 10, 25 and 50, sets the grid
' headings from resources and calls UpdateGrid. UpdateGrid queries the reports adapter for the
' selected count and SiteToShow, binds the grid and registers the map script once per page. Inside
' a GenericWebPart the list is rebuilt on every load while keeping the chosen value; elsewhere it
' is built only on the first request. Later changes arrive through the grid's NeedDataSource event
' and the list's SelectedIndexChanged handler.
Imports Welrarel.SpamCenter.Common.Constants
Imports System.DirectoryServices.Protocols
Imports System.Web.Configuration
Imports Welrarel.SpamCenter.Common
Imports System.Text
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Partial Class geo_admin_reports_topdomains
    Inherits BaseControl

    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lstTopN As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ActionTemplate As Global.ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents LoadingFeedbackTemplate As Global.ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents Grid1 As Global.ComponentArt.Web.UI.Grid

    ''' <summary>
    ''' Holds the last query result, and only UpdateGrid reads and writes it.
    ''' </summary>
    Private MyTable As SpamCenterDS.ReportsDataTable

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' When hosted as a web part, the list is cleared and refilled on each load. The selected
        ' value is read first and restored only if it is still 10, 25 or 50; otherwise the first
        ' item (10) applies.
        If TypeOf Me.Parent Is WebParts.GenericWebPart Then
            LoadResources()
            Dim SelectedTopN As String = lstTopN.SelectedValue
            lstTopN.Items.Clear()
            Dim MyItem As New ListItem(String.Format(Resources.WebAdmin.TopN, 10), 10)
            lstTopN.Items.Add(MyItem)
            MyItem = New ListItem(String.Format(Resources.WebAdmin.TopN, 25), 25)
            lstTopN.Items.Add(MyItem)
            MyItem = New ListItem(String.Format(Resources.WebAdmin.TopN, 50), 50)
            lstTopN.Items.Add(MyItem)
            If lstTopN.Items.FindByValue(SelectedTopN) IsNot Nothing Then lstTopN.SelectedValue = SelectedTopN
            SetupGrid()
            UpdateGrid()
            Grid1.DataBind()
        Else
            ' Outside a web part, the DropDownList keeps its items in view state across postbacks,
            ' so setup runs only on the first request.
            If Not IsPostBack Then
                LoadResources()
                lstTopN.Items.Clear()
                Dim MyItem As New ListItem(String.Format(Resources.WebAdmin.TopN, 10), 10)
                lstTopN.Items.Add(MyItem)
                MyItem = New ListItem(String.Format(Resources.WebAdmin.TopN, 25), 25)
                lstTopN.Items.Add(MyItem)
                MyItem = New ListItem(String.Format(Resources.WebAdmin.TopN, 50), 50)
                lstTopN.Items.Add(MyItem)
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
        Grid1.Levels(0).Columns(0).HeadingText = Resources.WebAdmin.Domain
        Grid1.Levels(0).Columns(1).HeadingText = Resources.WebAdmin.Messages
        Grid1.Levels(0).Columns(2).HeadingText = Resources.WebAdmin.Actions
        Grid1.EmptyGridText = Resources.PostItems.NoData

    End Sub
    Private Sub UpdateGrid()
        Dim ta As New SpamCenterDSTableAdapters.ReportsTableAdapter
        MyTable = New SpamCenterDS.ReportsDataTable
        ' CInt on the selected value gives 10, 25 or 50 as the row limit for the query.
        MyTable = ta.GetDataByTopSpamDomains(CInt(lstTopN.SelectedItem.Value), SiteToShow)
        Grid1.DataSource = MyTable
        Grid1.DataBind()
        'Set up Virtual earth
        If MyTable.Rows.Count > 0 Then
            Dim cs As ClientScriptManager = Page.ClientScript
            ' The key "MapScript" together with this control's type registers the script only once
            ' per page. A second UpdateGrid in the same request, for example from NeedDataSource
            ' after Page_Load, leaves the first script in place.
            If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "MapScript") Then
                Dim sb As New StringBuilder
                sb.Append("<script src=""http://dev.virtualearth.net/mapcontrol/v4/mapcontrol.js""></script>" & vbCrLf)
                sb.Append(vbCrLf)
                sb.Append("<script type=""text/javascript"">" & vbCrLf)
                sb.Append("    var map = null; " & vbCrLf)
                sb.Append("    function GetMap() " & vbCrLf)
                sb.Append("    { " & vbCrLf)
                sb.Append("         map = new VEMap('myMap');" & vbCrLf)
                sb.Append("         map.LoadMap();" & vbCrLf)
                sb.Append("         map.SetCenter(new VELatLong(28.613, -29.882));" & vbCrLf)
                sb.Append("         map.SetZoomLevel(1);" & vbCrLf)
                sb.Append("         map.HideDashboard();" & vbCrLf)
                sb.Append(vbCrLf)
                ' The sum of Messages over all rows is the denominator for each domain's share
                ' below.
                Dim totalmessages As Integer
                For Each MyRow As SpamCenterDS.ReportsRow In MyTable.Rows
                    totalmessages += CInt(MyRow.Item("Messages"))
                Next
                Dim i As Integer = 0
                For Each MyRow As SpamCenterDS.ReportsRow In MyTable.Rows
                    'Does a geolookup and adds a push pin
                    Dim MyLoc As New Locator.LocationInfo
                    Dim theLocator As New Locator.Locator
                    MyLoc = theLocator.GetLocationFromDomain(MyRow.Item("Domain"))
                    Dim MyString As String = ""
                    If Not String.IsNullOrEmpty(MyLoc.City) Then MyString = MyLoc.City & ","
                    If Not String.IsNullOrEmpty(MyLoc.Region) Then MyString &= " " & MyLoc.Region
                    ' Builds "City, Region Country" from the parts present. City "Lyon", no region
                    ' and Country "France" give "Lyon," and then "Lyon, France". Only this
                    ' location text is HTML-encoded; the <br /> and message count appended after
                    ' it stay as markup.
                    If Not String.IsNullOrEmpty(MyLoc.Country) Then MyString = MyString.Trim & " " & MyLoc.Country
                    MyString = System.Web.HttpUtility.HtmlEncode(MyString.Trim)
                    MyString = MyString & "<br />(" & _
                        MyRow.Item("Messages") & " " & Resources.WebAdmin.Messages & ")"
                    Dim circleimage As String
                    ' A domain with more than 10% of all messages gets the red circle: 30 of 200
                    ' is 0.15, so red, while 20 of 200 is exactly 0.1, so yellow. CDbl makes the
                    ' division floating-point, so all-zero counts give 0/0 = NaN, which fails the
                    ' test and yields yellow rather than an exception.
                    If CDbl(MyRow.Item("Messages")) / totalmessages > 0.1 Then 'we are an outlier
                        circleimage = BaseUri & "/library/images/red_circle.png"
                    Else
                        circleimage = BaseUri & "/library/images/yellow_circle.png"
                    End If
                    ' Invariant culture keeps the decimal separator a dot; a comma separator would
                    ' split each coordinate into two JavaScript arguments.
                    sb.Append("         var loc = new VELatLong(" & _
                        Convert.ToString(MyLoc.Latitude, System.Globalization.CultureInfo.InvariantCulture) & "," & _
                        Convert.ToString(MyLoc.Longitude, System.Globalization.CultureInfo.InvariantCulture) & ");" & vbCrLf)
                    ' The counter i makes the pin ids pinid0, pinid1 and so on unique within the
                    ' script.
                    sb.Append("         var pin = new VEPushpin('pinid" & i & "', loc,'" & _
                        JsString(circleimage) & "','" & _
                        JsString(System.Web.HttpUtility.HtmlEncode(CStr(MyRow.Item("Domain")))) & "', '" & _
                        JsString(MyString) & "');" & vbCrLf)
                    sb.Append("         map.AddPushpin(pin);" & vbCrLf)
                    i += 1 'increment our counter to create unique pushpin ids
                Next
                sb.Append("    } " & vbCrLf)
                sb.Append("  </script>" & vbCrLf)
                sb.Append(vbCrLf)
                cs.RegisterClientScriptBlock(Me.GetType(), "MapScript", sb.ToString, False)
            End If
        End If
    End Sub

    Private Shared Function JsString(ByVal value As String) As String
        If String.IsNullOrEmpty(value) Then Return String.Empty
        Dim result As New StringBuilder(value.Length)
        For Each c As Char In value
            Select Case c
                Case "\"c
                    result.Append("\\")
                Case "'"c
                    result.Append("\'")
                Case """"c
                    result.Append("\""")
                Case "<"c, ">"c, "&"c
                    result.Append("\u" & AscW(c).ToString("x4"))
                Case Else
                    If AscW(c) < 32 OrElse AscW(c) = &H2028 OrElse AscW(c) = &H2029 Then
                        result.Append("\u" & AscW(c).ToString("x4"))
                    Else
                        result.Append(c)
                    End If
            End Select
        Next
        Return result.ToString()
    End Function

    ''' <summary>
    ''' Re-queries with the current top-N value whenever the grid asks for data. UpdateGrid binds
    ''' the grid as well.
    ''' </summary>
    Protected Sub Grid1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedDataSource
        UpdateGrid()
    End Sub

    Protected Sub Grid1_NeedRebind(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedRebind
        Grid1.DataBind()
    End Sub

    ''' <summary>
    ''' Handles lstTopN changes by reloading the grid for the newly chosen count.
    ''' </summary>
    Protected Sub lstDateRange_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTopN.SelectedIndexChanged
        UpdateGrid()
    End Sub
End Class
