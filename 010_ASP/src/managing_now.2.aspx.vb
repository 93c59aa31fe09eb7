Imports ComponentArt
Imports ComponentArt.Web
Imports ComponentArt.Web.UI
Imports System.Data.SqlClient
Imports System.Web.Security
Imports System.Web.UI

''' <summary>
''' Lists the groups linked to the signed-in member in Grid1. Rows are deleted through a registered
''' client script that calls the grid's client-side Delete.
''' </summary>
Public Class user_managing_now
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

#Region " Web Form Designer Generated Code "
    Protected WithEvents User1 As ASP.controls_user_ascx
    Protected WithEvents PageTitle As System.Web.UI.WebControls.Literal
    Protected WithEvents HelpButton As System.Web.UI.WebControls.ImageButton

#End Region

#Region "client templates"
    Protected WithEvents SenderTemplate As ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents EditTemplate As ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents UserIconTemplate As ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents LoadingFeedbackTemplate As ComponentArt.Web.UI.ClientTemplate
#End Region
    Protected WithEvents Grid1 As ComponentArt.Web.UI.Grid
    Protected WithEvents MyPanel As System.Web.UI.WebControls.Panel

#Region "Load grid"
    ''' <summary>
    ''' Resources and data load only on the first request. The registration check applies to the
    ''' current response only, so the script block is emitted on postbacks too.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not (IsPostBack) Then

            HelpButton.Attributes.Add("onClick", "showHelp('help/managing_now.aspx'); return false;")
            LoadResources()
            UpdateGrid()

        End If
        Dim cs As ClientScriptManager = Page.ClientScript
        If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "Row_js") Then
            Dim js As New System.Text.StringBuilder
            js.Append("<script type=""text/javascript"">" & vbNewLine)

            js.Append("    function deleteRow(rowId)" & vbNewLine)
            js.Append("    { " & vbNewLine)
            ' Splicing in Grid1.ClientObjectId makes deleteRow target this grid's client object.
            ' rowId is the value that Grid1_ItemContentCreated writes into each row's delete link.
            js.Append("    " & Grid1.ClientObjectId & ".Delete(" & Grid1.ClientObjectId & ".GetRowFromClientId(rowId));" & vbNewLine)
            js.Append("    } " & vbNewLine)
            js.Append("" & vbNewLine)
            js.Append("    function onDelete(item)" & vbNewLine)
            js.Append("    { " & vbNewLine)
            ' onDelete returns true for every item, so the client handler never cancels a
            ' deletion.
            js.Append("        return true;" & vbNewLine)
            js.Append("    } " & vbNewLine)
            js.Append("" & vbNewLine)
            js.Append("  </script>" & vbNewLine)
            cs.RegisterClientScriptBlock(Me.GetType(), "Row_js", js.ToString, False)
        End If


    End Sub
    Private Sub LoadResources()

        Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.ManagedMailboxes
        PageTitle.Text = Resources.PageTitles.ManagedMailboxes

        ' The columns are addressed by position within level 0. Reordering the columns in markup
        ' would put these headings on different columns.
        Grid1.Levels(0).Columns(2).HeadingText = Resources.WebAdmin.Mailbox
        Grid1.Levels(0).Columns(3).HeadingText = Resources.WebAdmin.Actions

        Grid1.EmptyGridText = Resources.WebAdmin.NoMailboxes



    End Sub

    ''' <summary>
    ''' Looks up the member by the signed-in name and loads groups by its ProviderUserKey. The
    ''' adapter's result replaces the empty table created on the line before. Without a matching
    ''' member, GetUser returns Nothing and reading ProviderUserKey throws.
    ''' </summary>
    Private Sub UpdateGrid()

        Dim CurrentUser As MembershipUser = Membership.GetUser(My.User.Name)
        Dim GroupsAdapter As New SpamCenterDSTableAdapters.UserGroupsTableAdapter
        Dim GroupsTable As New SpamCenterDS.UserGroupsDataTable
        GroupsTable = GroupsAdapter.GetDataByUserID(CurrentUser.ProviderUserKey)

        Grid1.GroupingNotificationText = ""

        Grid1.DataSource = GroupsTable

        Grid1.DataBind()


    End Sub

    ''' <summary>
    ''' Appending "" turns the groupID cell into a string before parsing. A value that is not a GUID
    ''' makes the constructor throw, and no delete runs.
    ''' </summary>
    Protected Sub Grid1_DeleteCommand(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.GridItemEventArgs) Handles Grid1.DeleteCommand

        Dim Row As GridItem = Nothing
        Row = e.Item

        Dim Queries As New SpamCenterDSTableAdapters.QueriesTableAdapter

        Queries.DeleteUserGroup(New Guid((Row("groupID") & "")))

    End Sub


    ''' <summary>
    ''' NeedRebind binds again to the current DataSource, while NeedDataSource reloads it from the
    ''' database through UpdateGrid.
    ''' </summary>
    Public Sub OnNeedRebind(ByVal sender As Object, ByVal oArgs As EventArgs) Handles Grid1.NeedRebind
        Grid1.DataBind()
    End Sub

    Public Sub OnNeedDataSource(ByVal sender As Object, ByVal oArgs As EventArgs) Handles Grid1.NeedDataSource
        UpdateGrid()
    End Sub

    ''' <summary>
    ''' The page, sort and filter handlers only store the new value on the grid; no data is fetched
    ''' here.
    ''' </summary>
    Public Sub OnPageChanged(ByVal sender As Object, ByVal oArgs As GridPageIndexChangedEventArgs) Handles Grid1.PageIndexChanged
        Grid1.CurrentPageIndex = oArgs.NewIndex
    End Sub

    Public Sub OnSort(ByVal sender As Object, ByVal oArgs As GridSortCommandEventArgs) Handles Grid1.SortCommand
        Grid1.Sort = oArgs.SortExpression
    End Sub

    Public Sub OnFilter(ByVal sender As Object, ByVal oArgs As GridFilterCommandEventArgs) Handles Grid1.FilterCommand
        Grid1.Filter = oArgs.FilterExpression
    End Sub

    ''' <summary>
    ''' Runs for each item's content. It finds the "hypDelete" link and gives it a deleteRow call
    ''' with the item's msgID, both as the href and as onClick. If FindControl returns Nothing, the
    ''' NavigateUrl assignment throws.
    ''' </summary>
    Protected Sub Grid1_ItemContentCreated(ByVal sender As Object, ByVal e As GridItemContentCreatedEventArgs) Handles Grid1.ItemContentCreated
        Dim myLink As New System.Web.UI.WebControls.HyperLink
        myLink = e.Content.FindControl("hypDelete")
        Dim linkvalue As String = "javascript:deleteRow('" & e.Item("msgID").ToString & "');return false;"
        myLink.NavigateUrl = linkvalue
        myLink.ToolTip = Resources.WebAdmin.Delete
        myLink.Text = Resources.WebAdmin.Delete

        myLink.Attributes.Add("onClick", linkvalue)


    End Sub

#End Region

End Class
