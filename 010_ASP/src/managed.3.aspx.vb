Imports ComponentArt.Web.UI

''' <summary>
''' Managed Mailboxes: who manages which mailbox of the site, and removing such a relationship.
''' </summary>
Partial Public Class admin_managed
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Fields for the markup's controls, matched by ID; WithEvents lets the Handles clauses below
    ''' attach to Grid1 and Callback1.
    ''' </summary>
    Protected WithEvents Admin1 As ASP.controls_admin_ascx
    Protected WithEvents PageTitle As System.Web.UI.WebControls.Literal
    Protected WithEvents Ctl_sites1 As ASP.controls_ctl_sites_ascx
    Protected WithEvents HelpButton As System.Web.UI.WebControls.ImageButton
    Protected WithEvents Grid1 As Grid
    Protected WithEvents Callback1 As CallBack
    Protected WithEvents ActionTemplate As ClientTemplate
    Protected WithEvents SenderTemplate As ClientTemplate
    Protected WithEvents OwnerTemplate As ClientTemplate
    Protected WithEvents MailboxIconTemplate As ClientTemplate
    Protected WithEvents LoadingFeedbackTemplate As ClientTemplate
    Protected WithEvents SliderTemplate As ClientTemplate

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the first request sets the help link and titles and binds the grid; later requests
        ' get their data through NeedDataSource or the callback.
        If Not IsPostBack Then
            ' Returning false keeps the image button from posting back after the help window
            ' opens.
            HelpButton.Attributes.Add("onClick", "showHelp('help/managed.aspx'); return false;")
            Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.ManagedMailboxes
            PageTitle.Text = Resources.PageTitles.ManagedMailboxes
            UpdateGrid()
        End If

        Dim cs As ClientScriptManager = Page.ClientScript
        ' The key "Row_js" keeps the block from being written twice in one response.
        If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "Row_js") Then
            Dim sb As New System.Text.StringBuilder
            sb.Append("<script type=""text/javascript"">" & vbCrLf)
            sb.Append("    function selectSite(param) " & vbCrLf)
            sb.Append("    { " & vbCrLf)
            ' selectSite sends the selected option's value as the callback parameter.
            ' Callback1_Callback reads it with New Guid, so a value that is not a Guid throws
            ' FormatException.
            sb.Append("      " & Callback1.ClientObjectId & ".Callback(param.options[param.selectedIndex].value); " & vbCrLf)
            sb.Append("    } " & vbCrLf)
            sb.Append("    function deleteRow(rowId)" & vbCrLf)
            sb.Append("    { " & vbCrLf)
            ' deleteRow finds the grid row by its client id and deletes it; onDelete approves
            ' every deletion.
            sb.Append("        " & Grid1.ClientObjectId & ".Delete(" & Grid1.ClientObjectId & ".GetRowFromClientId(rowId));" & vbCrLf)
            sb.Append("    } " & vbCrLf)
            sb.Append("    function onDelete(item)" & vbCrLf)
            sb.Append("    { " & vbCrLf)
            sb.Append("        return true;" & vbCrLf)
            sb.Append("    } " & vbCrLf)
            sb.Append("  </script>" & vbCrLf)
            cs.RegisterClientScriptBlock(Me.GetType(), "Row_js", sb.ToString(), False)
        End If
    End Sub

    ' Mailboxes of the site that others manage (level 0) and their managers (level 1).
    Private Sub UpdateGrid()
        Dim ds As New SpamCenterDS
        Dim ta As New SpamCenterDSTableAdapters.UserGroupsTableAdapter
        ta.FillUserGroupsInSite(ds.UserGroupsInSite, SiteToShow)
        ta.FillManagedMBs(ds.ManagedMBs, SiteToShow)
        ' Links each mailbox (otherID) to its managers (ManagedId). With createConstraints False,
        ' no unique or foreign-key constraint is added, so a mailbox listed twice or a manager row
        ' without a mailbox does not throw.
        ds.Relations.Add("MailboxManagers", ds.UserGroupsInSite.otherIDColumn, ds.ManagedMBs.ManagedIdColumn, False)
        Grid1.DataSource = ds
        Grid1.DataBind()
    End Sub

    Protected Sub Grid1_DeleteCommand(ByVal sender As Object, ByVal e As GridItemEventArgs) Handles Grid1.DeleteCommand
        Dim Queries As New SpamCenterDSTableAdapters.QueriesTableAdapter
        ' Deletes the relationship by the row's groupID; this handler does not rebind the grid
        ' itself.
        Queries.DeleteUserGroup(New Guid(e.Item("groupID").ToString))
    End Sub

    Public Sub OnNeedDataSource(ByVal sender As Object, ByVal oArgs As EventArgs) Handles Grid1.NeedDataSource
        UpdateGrid()
    End Sub

    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As CallBackEventArgs) Handles Callback1.Callback
        ' SiteToShow is set before UpdateGrid, which reads it, and only the grid's HTML goes back
        ' through e.Output.
        SiteToShow = New Guid(e.Parameter)
        UpdateGrid()
        Grid1.RenderControl(e.Output)
    End Sub

End Class
