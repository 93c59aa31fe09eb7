' Shows a report of the top sending addresses as a grid and as pins on a map, with a list that
' chooses 10, 25 or 50 rows. Page_Load fills the count list and grid headings, then UpdateGrid
' fetches that many rows for SiteToShow through the reports table adapter and binds them. When
' rows exist, UpdateGrid also registers a client script with one pushpin per sender, placed by the
' location of the sender's domain and coloured by its share of all listed messages. Grid events
' and list changes lead back into UpdateGrid or a rebind.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts
Imports Welrarel.SpamCenter.Common
Imports System.Text

Partial Public Class geo_admin_reports_topsenders
    Inherits BaseControl

    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents lstTopN As System.Web.UI.WebControls.DropDownList
    Protected WithEvents Label2 As System.Web.UI.WebControls.Label
    Protected WithEvents ActionTemplate As ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents LoadingFeedbackTemplate As ComponentArt.Web.UI.ClientTemplate
    ''' <summary>
    ''' The grid's first level has three columns in this order: sender, message count and actions.
    ''' SetupGrid titles them by index.
    ''' </summary>
    Protected WithEvents Grid1 As ComponentArt.Web.UI.Grid

    ''' <summary>
    ''' Holds the rows from the last UpdateGrid call; the same table feeds both the grid and the map
    ''' pins.
    ''' </summary>
    Private MyTable As SpamCenterDS.ReportsDataTable
    Protected ReadOnly Property Profile() As ProfileCommon
        Get
            Return CType(Context.Profile, ProfileCommon)
        End Get
    End Property
    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When hosted in a GenericWebPart, the setup runs on every request. In that case the
        ' current selection is saved before the list is rebuilt, so it is not lost.
        If TypeOf Parent Is GenericWebPart Then
            LoadResources()

            'data for lstTopN

            Dim selectedTopN As String = lstTopN.SelectedValue
            Me.lstTopN.Items.Clear()
            ' Each item's value is the plain count ("10", "25", "50"), which UpdateGrid parses.
            ' The text is the TopN resource formatted with that count.
            Dim theItem As New ListItem(String.Format(Resources.WebAdmin.TopN, 10), 10)
            lstTopN.Items.Add(theItem)
            theItem = New ListItem(String.Format(Resources.WebAdmin.TopN, 25), 25)
            lstTopN.Items.Add(theItem)
            theItem = New ListItem(String.Format(Resources.WebAdmin.TopN, 50), 50)
            lstTopN.Items.Add(theItem)
            ' Restores the earlier choice only if it is still one of the three values; otherwise
            ' the first item (10) stays selected.
            If lstTopN.Items.FindByValue(selectedTopN) IsNot Nothing Then lstTopN.SelectedValue = selectedTopN

            SetupGrid()
            UpdateGrid()
            Grid1.DataBind()
        Else
            ' Only run the following once because it is 
            ' common for server controls to keep their state
            ' across successive GET requests for the same page.
            If Not IsPostBack Then
                LoadResources()
                'data for lstTopN

                Me.lstTopN.Items.Clear()
                Dim theItem As New ListItem(String.Format(Resources.WebAdmin.TopN, 10), 10)
                lstTopN.Items.Add(theItem)
                theItem = New ListItem(String.Format(Resources.WebAdmin.TopN, 25), 25)
                lstTopN.Items.Add(theItem)
                theItem = New ListItem(String.Format(Resources.WebAdmin.TopN, 50), 50)
                lstTopN.Items.Add(theItem)

                SetupGrid()
                UpdateGrid()
                Grid1.DataBind()
            End If
        End If
    End Sub
    Private Sub LoadResources()
        Label1.Text = Resources.WebAdmin.Show & "&nbsp;"
        Label2.Text = Resources.Menus.TopSenders
    End Sub
    Private Sub SetupGrid()

        Me.Grid1.Levels(0).Columns(0).HeadingText = Resources.WebAdmin.Sender
        Me.Grid1.Levels(0).Columns(1).HeadingText = Resources.WebAdmin.Messages
        Me.Grid1.Levels(0).Columns(2).HeadingText = Resources.WebAdmin.Actions

        Grid1.EmptyGridText = Resources.PostItems.NoData
    End Sub
    Private Sub UpdateGrid()
        Dim theTableAdapter As New SpamCenterDSTableAdapters.ReportsTableAdapter
        MyTable = New SpamCenterDS.ReportsDataTable
        ' The selected value is parsed as the row count, so the list must already hold items
        ' before this runs.
        MyTable = theTableAdapter.GetDataByTopSpammers(CInt(Me.lstTopN.SelectedItem.Value), SiteToShow)
        Me.Grid1.DataSource = MyTable
        Me.Grid1.DataBind()

        If MyTable.Rows.Count > 0 Then

            Dim myScriptManager As ClientScriptManager = Page.ClientScript
            ' The key "MapScript" lets the block be added only once per page, even if UpdateGrid
            ' runs again in the same request.
            If Not myScriptManager.IsClientScriptBlockRegistered(Me.GetType(), "MapScript") Then

                Dim theScript As New System.Text.StringBuilder
                theScript.Append("<script src=""http://dev.virtualearth.net/mapcontrol/v4/mapcontrol.js""></script>" & vbCrLf)
                theScript.Append("" & vbCrLf)
                theScript.Append("<script type=""text/javascript"">" & vbCrLf)
                theScript.Append("    var map = null; " & vbCrLf)
                theScript.Append("    function GetMap() " & vbCrLf)
                theScript.Append("    { " & vbCrLf)
                theScript.Append("         map = new VEMap('myMap');" & vbCrLf)
                theScript.Append("         map.LoadMap();" & vbCrLf)
                theScript.Append("         map.SetCenter(new VELatLong(28.613, -29.882));" & vbCrLf)
                theScript.Append("         map.SetZoomLevel(1);" & vbCrLf)
                theScript.Append("         map.HideDashboard();" & vbCrLf)
                theScript.Append("" & vbCrLf)
                Dim iTotalCount As Integer
                ' The first pass sums all messages so that each row's share can be computed in the
                ' second pass.
                For Each theRow As SpamCenterDS.ReportsRow In MyTable.Rows
                    iTotalCount += CInt(theRow.Item("Messages"))
                Next

                Dim iCount As Integer = 0
                For Each theRow As SpamCenterDS.ReportsRow In MyTable.Rows

                    Dim theLocation As New Locator.LocationInfo
                    Dim theLocator As New Locator.Locator()
                    ' Keeps the text after the first "@". If there is no "@", IndexOf gives -1, so
                    ' Substring(0) keeps the whole sender.
                    Dim sDomain As String = theRow.Item("Sender").ToString.Substring(theRow.Item("Sender").ToString.IndexOf("@") + 1)
                    theLocation = theLocator.GetLocationFromDomain(sDomain)

                    ' Setting up the location string
                    Dim sLocation As String = ""
                    If Not String.IsNullOrEmpty(theLocation.City) Then
                        sLocation = theLocation.City & ","
                    End If
                    If Not String.IsNullOrEmpty(theLocation.Region) Then
                        sLocation &= " " & theLocation.Region
                    End If
                    If Not String.IsNullOrEmpty(theLocation.Country) Then
                        ' Builds "City, Region Country" from whichever parts exist. For example,
                        ' City A, Region B and Country C give "A," then "A, B" and finally "A, B
                        ' C". With only Country C, the trims leave just "C".
                        sLocation = sLocation.Trim() & " " & theLocation.Country
                    End If
                    sLocation = sLocation.Trim()

                    ' Setting up the Messages string
                    sLocation &= "<br />(" & theRow.Item("Messages") & " " & Resources.WebAdmin.Messages & ")"


                    Dim sImageUrl As String
                    ' VB's "/" returns a Double. With 100 messages in total, a sender with 15 gets
                    ' 0.15 and a red pin. A sender with exactly 10 gets 0.1, which is not above
                    ' the limit, so its pin is yellow.
                    Dim dPercentage As Double = CInt(theRow.Item("Messages")) / iTotalCount
                    If (dPercentage > 0.1) Then
                        sImageUrl = String.Format("{0}/library/images/red_circle.png", BaseUri)
                    Else
                        sImageUrl = String.Format("{0}/library/images/yellow_circle.png", BaseUri)
                    End If

                    ' The invariant culture writes coordinates with a dot. A comma decimal
                    ' separator would split each number into two JavaScript arguments.
                    theScript.Append("         var loc = new VELatLong(" & Convert.ToString(theLocation.Latitude, System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(theLocation.Longitude, System.Globalization.CultureInfo.InvariantCulture) & ");" & vbCrLf)
                    ' iCount gives each pin a distinct id (pinid0, pinid1, …). The sender is
                    ' HTML-encoded and then escaped for the single-quoted JavaScript string.
                    theScript.Append("         var pin = new VEPushpin('pinid" & iCount & "', loc,'" & sImageUrl & "','" & EncodeJsString(HttpUtility.HtmlEncode(theRow.Item("Sender").ToString())) & "', '" & EncodeJsString(sLocation) & "');" & vbCrLf)
                    theScript.Append("         map.AddPushpin(pin);" & vbCrLf)
                    iCount += 1
                Next


                theScript.Append("    } " & vbCrLf)
                theScript.Append("  </script>" & vbCrLf)
                theScript.Append("" & vbCrLf)
                myScriptManager.RegisterClientScriptBlock(Me.GetType(), "MapScript", theScript.ToString, False)

            End If
        End If
    End Sub

    ' Makes a value safe to place inside a single-quoted JavaScript string.
    Private Shared Function EncodeJsString(ByVal value As String) As String
        ' Backslashes are doubled first, so the escapes added after them are not doubled again.
        ' "<" becomes \x3C so that a literal "</script>" in the data cannot close the script block
        ' early.
        Return value.Replace("\", "\\").Replace("'", "\'").Replace("<", "\x3C").Replace(vbCr, "\r").Replace(vbLf, "\n")
    End Function


    Protected Sub Grid1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedDataSource
        ' The grid asks for data, so the rows are fetched again with the current count.
        UpdateGrid()
    End Sub
    Protected Sub Grid1_NeedRebind(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedRebind
        Grid1.DataBind()
    End Sub

    ''' <summary>
    ''' Although named for a date range, this handles lstTopN and refetches using the newly chosen
    ''' count.
    ''' </summary>
    Protected Sub lstDateRange_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTopN.SelectedIndexChanged
        UpdateGrid()
    End Sub


End Class
