' Agent-status page logic: on the first request only, it wires the help button to a client-side
' script, applies localized titles and grid labels, then fills Grid1 from the agents table.
' Postbacks skip all of it.
Imports System
Imports System.Data
Imports System.Web
Imports System.Web.Mail
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl
Imports ComponentArt.Web.UI

Public Partial Class system_agents
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState
    
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            HelpButton.Attributes.Add("onClick", "showHelp('help/agents.aspx'); return false;")
            LoadResources()
            Call SetupGrid()
            Call UpdateGrid()
        End If
    End Sub
    
    Private Sub LoadResources()
        PageTitle.Text = Resources.WebAdmin.Agent_Status
        Me.Page.Title = Resources.PageTitles.TitlePrefix & Resources.WebAdmin.Agent_Status
    End Sub
                
    ''' <summary>
    ''' Indexes 1 and 2 are the server and active columns; index 0 is the hidden agentID column.
    ''' </summary>
    Private Sub SetupGrid()
        Grid1.Levels(0).Columns(1).HeadingText = Resources.WebAdmin.Server
        Grid1.Levels(0).Columns(2).HeadingText = Resources.WebAdmin.LastActive
        Grid1.SearchText = Resources.WebAdmin.Search & ":"
        Grid1.GroupingNotificationText = Resources.WebAdmin.Grid_GroupText
    End Sub
    
    ''' <summary>
    ''' Queries every agent row through the table adapter and binds them all at once, with no
    ''' server-side paging or filter.
    ''' </summary>
    Private Sub UpdateGrid()
        Dim srv As New SpamCenterDS.AgentsDataTable
        Dim srvTA As New SpamCenterDSTableAdapters.AgentsTableAdapter
        srv = srvTA.GetData
        Grid1.DataSource = srv
        Grid1.DataBind()
    End Sub
    
End Class
