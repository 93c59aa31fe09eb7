' Serves an admin reports page that picks one report user control by the reportId query value and
' can reload it for a chosen site through a client callback. Page_Load localizes the page on its
' first request and registers a script function, selectSite. When a list calls selectSite, the
' selected option value is sent to Callback1. Callback1_Callback turns that value into SiteToShow,
' rebuilds the same report in MyPanel and renders it back to the browser.
Imports System.Text

Partial Class admin_reports
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Casts the request's profile to the strongly typed ProfileCommon, so pages get typed access
    ''' to profile values.
    ''' </summary>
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

    Protected Overloads Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs only on the first request, so the help handler and localized texts are not set
        ' again on postbacks.
        If Not Page.IsPostBack Then

            Me.HelpButton.Attributes.Add("onClick", "showHelp('help/reports.aspx'); return false;")
            LoadResources()
        End If

        ' The key "UserCallbackScript" with this page's type ensures the selectSite script block
        ' is emitted once per page.
        Dim cs As System.Web.UI.ClientScriptManager = Page.ClientScript
        If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "UserCallbackScript") Then
            Dim sb As New StringBuilder
            sb.Append("<script type=""text/javascript"">" + vbCrLf)
            sb.Append("    function selectSite(param) " + vbCrLf)
            sb.Append("    { " + vbCrLf)
            sb.Append("    var userId = param.options[param.selectedIndex].value; " + vbCrLf)
            ' Inserts Callback1's client object id, so selectSite sends the selected option value,
            ' which the server parses as a Guid, to this page's callback.
            sb.Append("      " + Me.Callback1.ClientObjectId + ".Callback(userId); " + vbCrLf)
            sb.Append("    } " + vbCrLf)
            sb.Append("  </script>" + vbCrLf)
            cs.RegisterClientScriptBlock(Me.GetType(), "UserCallbackScript", sb.ToString(), False)
        End If

        ' Skipped during a callback because Callback1_Callback clears MyPanel and loads the
        ' control itself.
        If Not Callback1.IsCallback Then
            ' reportId values "1" to "5" each map to one control. A missing or other value matches
            ' no branch and leaves MyPanel empty.
            Dim rId As String = Request.QueryString("reportId")
            If rId = "1" Then
                'report 1 = Blocked by SpamCenter
                Dim t As System.Web.UI.Control = LoadControl("reports/blocked.ascx")
                Me.MyPanel.Controls.Add(t)
            ElseIf rId = "2" Then
                'report2 = Top Domains
                Dim t As System.Web.UI.Control
                ' LCase makes "GEO" and "geo" both select the geo variant. Any other or missing
                ' view value loads the default control.
                If LCase(Request.QueryString("view")) = "geo" Then
                    t = LoadControl("reports/geo_topdomains.ascx")
                Else
                    t = LoadControl("reports/topdomains.ascx")
                End If
                Me.MyPanel.Controls.Add(t)
            ElseIf rId = "3" Then
                Dim t As System.Web.UI.Control = LoadControl("reports/topquarantines.ascx")
                Me.MyPanel.Controls.Add(t)
            ElseIf rId = "4" Then
                Dim t As System.Web.UI.Control = LoadControl("reports/topreceivers.ascx")
                Me.MyPanel.Controls.Add(t)
            ElseIf rId = "5" Then
                Dim t As System.Web.UI.Control
                If LCase(Request.QueryString("view")) = "geo" Then
                    t = LoadControl("reports/geo_topsenders.ascx")
                Else
                    t = LoadControl("reports/topsenders.ascx")
                End If
                Me.MyPanel.Controls.Add(t)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Localizes the page title and menu texts. Each item id must exist in Menu1, or setting
    ''' dm.Text fails on a null item.
    ''' </summary>
    Private Sub LoadResources()
        Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.SpamCenterReports
        Me.PageTitle.Text = Resources.PageTitles.SpamCenterReports

        Dim dm As New ComponentArt.Web.UI.MenuItem
        dm = Menu1.FindItemById("MenuTop")
        dm.Text = Resources.Menus.ChooseReport

        dm = Menu1.FindItemById("mnuSpamCenterActivity")
        dm.Text = Resources.Menus.SpamCenterActivity

        dm = Menu1.FindItemById("mnuTopQuarantines")
        dm.Text = Resources.Menus.TopQuarantines

        dm = Menu1.FindItemById("mnuTopReceivers")
        dm.Text = Resources.Menus.TopReceivers

        dm = Menu1.FindItemById("mnuTopSenders")
        dm.Text = Resources.Menus.TopSenders

        dm = Menu1.FindItemById("menuTopDomains")
        dm.Text = Resources.Menus.TopSendingDomains
    End Sub

    ''' <summary>
    ''' Rebuilds the report for the site picked on the client, using the same reportId and view
    ''' rules as Page_Load.
    ''' </summary>
    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.CallBackEventArgs) Handles Callback1.Callback
        ' New Guid throws a FormatException if the parameter is not a valid Guid string.
        ' SiteToShow is set before the control is loaded and rendered.
        SiteToShow = New Guid(e.Parameter)
        ' Clearing first keeps the rendered output to just the newly loaded report control.
        MyPanel.Controls.Clear()
        Dim rId As String = Request.QueryString("reportId")
        If rId = "1" Then
            'report 1 = Blocked by SpamCenter
            Dim t As System.Web.UI.Control = LoadControl("reports/blocked.ascx")
            Me.MyPanel.Controls.Add(t)
        ElseIf rId = "2" Then
            'report2 = Top Domains
            Dim t As System.Web.UI.Control
            If LCase(Request.QueryString("view")) = "geo" Then
                t = LoadControl("reports/geo_topdomains.ascx")
            Else
                t = LoadControl("reports/topdomains.ascx")
            End If

            Me.MyPanel.Controls.Add(t)
        ElseIf rId = "3" Then
            Dim t As System.Web.UI.Control = LoadControl("reports/topquarantines.ascx")
            Me.MyPanel.Controls.Add(t)
        ElseIf rId = "4" Then
            Dim t As System.Web.UI.Control = LoadControl("reports/topreceivers.ascx")
            Me.MyPanel.Controls.Add(t)
        ElseIf rId = "5" Then
            Dim t As System.Web.UI.Control
            If LCase(Request.QueryString("view")) = "geo" Then
                t = LoadControl("reports/geo_topsenders.ascx")
            Else
                t = LoadControl("reports/topsenders.ascx")
            End If
            Me.MyPanel.Controls.Add(t)
        End If

        ' Writes the panel's markup into the callback response, which the client callback uses in
        ' place of a full page render.
        Me.MyPanel.RenderControl(e.Output)
    End Sub
End Class
