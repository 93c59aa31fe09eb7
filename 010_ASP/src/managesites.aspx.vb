' Admin page that lists sites in a ComponentArt grid and lets the user add or delete them.
' Page_Load sets captions and page size on the first request, registers client functions that
' drive the grid's client object, and then rebinds the grid from the Sites table on every request.
' Insert and delete commands write through typed table adapters. Delete also removes each member
' account linked to the site, and resets SiteToShow when that site was the one shown. The paging,
' sorting, grouping and filtering handlers only copy the requested expression onto the grid.
Imports System.Web.Security
Imports System.Web.UI
Imports System.Text

Partial Class config_managesites
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Help link, captions and page size are set only on the first request, not on postbacks.
        If Not IsPostBack Then
            HelpButton.Attributes.Add("onClick", "showHelp('help/managesite.aspx'); return false;")
            PageTitle.Text = Resources.WebAdmin.ManageSite_PageTitle
            Me.Page.Title = Resources.PageTitles.TitlePrefix & Resources.WebAdmin.ManageSite_PageTitle
            Warning.Text = ""
            SetupGrid()

        End If

        Dim cs As ClientScriptManager = Page.ClientScript
        ' The key check stops the script block from being registered twice in one request.
        If (cs.IsClientScriptBlockRegistered(Me.GetType(), "CallbackScript") = False) Then
            Dim cstext As New StringBuilder()
            cstext.Append("<script type=""text/javascript"">" & vbCrLf)

            cstext.Append("    function showSite(URL) " & vbCrLf)
            cstext.Append("    { " & vbCrLf)
            cstext.Append("      day = new Date();" & vbCrLf)
            cstext.Append("      id = day.getTime();" & vbCrLf)
            ' The window name comes from the current millisecond timestamp, so each click opens a
            ' separate popup instead of reusing one. The handle is kept in a global named "page"
            ' followed by that number.
            cstext.Append("      eval(""page"" + id + "" = window.open(URL, '"" + id + ""', 'toolbar=0,scrollbars=0,location=0,statusbar=0,menubar=0,resizable=0,width=525,height=500');"");" & vbCrLf)
            cstext.Append("    } " & vbCrLf)

            cstext.Append(vbCrLf)
            cstext.Append("     function insertSite()" & vbCrLf)
            cstext.Append("     {" & vbCrLf)
            ' The grid's client object id is written into the script, so these functions reach the
            ' grid under whatever id it renders with.
            cstext.Append("         " & Grid1.ClientObjectId & ".EditComplete();" & vbCrLf)
            cstext.Append("     }" & vbCrLf)

            cstext.Append(vbCrLf)
            cstext.Append("     function deleteSite(rowId)" & vbCrLf)
            cstext.Append("     {" & vbCrLf)
            cstext.Append("         " & Grid1.ClientObjectId & ".Delete(" & Grid1.ClientObjectId & ".GetRowFromClientId(rowId));" & vbCrLf)
            cstext.Append("     }" & vbCrLf)

            cstext.Append(vbCrLf)
            cstext.Append("     function onInsert()" & vbCrLf)
            cstext.Append("     {" & vbCrLf)
            cstext.Append("         return true;" & vbCrLf)
            cstext.Append("     }" & vbCrLf)

            cstext.Append(vbCrLf)
            cstext.Append("     function onUpdate()" & vbCrLf)
            cstext.Append("     {" & vbCrLf)
            cstext.Append("         return true;" & vbCrLf)
            cstext.Append("     }" & vbCrLf)

            cstext.Append(vbCrLf)
            cstext.Append("     function onDelete()" & vbCrLf)
            cstext.Append("     {" & vbCrLf)
            ' Returns true only when the user confirms the localized warning.
            cstext.Append("         if (confirm('" & Resources.WebAdmin.DeleteSite_Warning & "'))" & vbCrLf)
            cstext.Append("             return true;" & vbCrLf)
            cstext.Append("         else" & vbCrLf)
            cstext.Append("             return false;" & vbCrLf)
            cstext.Append("     }" & vbCrLf)

            cstext.Append(vbCrLf)
            cstext.Append("    function RefreshGrid()" & vbCrLf)
            cstext.Append("    { " & vbCrLf)
            cstext.Append("    " & Grid1.ClientObjectId & ".Callback();" & vbCrLf)
            cstext.Append("    } " & vbCrLf)

            cstext.Append("  </script>")
            cs.RegisterClientScriptBlock(Me.GetType(), "CallbackScript", cstext.ToString(), False)
        End If


        ' The grid is rebound on every request, postbacks included, after the script is
        ' registered.
        UpdateGrid()

    End Sub

    Private Sub SetupGrid()
        Grid1.Levels(0).Columns(1).HeadingText = Resources.WebAdmin.Site
        Grid1.Levels(0).Columns(2).HeadingText = Resources.WebAdmin.Created
        Grid1.Levels(0).Columns(3).HeadingText = Resources.WebAdmin.Actions

        Grid1.SearchText = Resources.WebAdmin.Search & ":"
        Grid1.GroupingNotificationText = Resources.WebAdmin.Grid_GroupText

        ' Rows per page come from the current user's profile setting.
        Grid1.PageSize = Profile.GridItems

    End Sub

    Private Sub UpdateGrid()
        Dim ds As New SpamCenterDS.SitesDataTable
        Dim ta As New SpamCenterDSTableAdapters.SitesTableAdapter

        ' The empty table created above is replaced by GetData's result, and every returned site
        ' row is bound.
        ds = ta.GetData
        Grid1.DataSource = ds
        Grid1.DataBind()
    End Sub

    Protected Sub Grid1_DeleteCommand(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.GridItemEventArgs) Handles Grid1.DeleteCommand
        Dim gridItem As ComponentArt.Web.UI.GridItem = Nothing
        gridItem = e.Item
        ' The SiteID cell text must parse as a Guid for this constructor to succeed.
        Dim siteID As New Guid(gridItem("SiteID").ToString)

        Dim users As New SpamCenterDS.UsersInSiteDataTable
        Dim usta As New SpamCenterDSTableAdapters.UsersInSiteTableAdapter
        users = usta.GetDataBySiteId(siteID)
        Dim qta As New SpamCenterDSTableAdapters.QueriesTableAdapter
        ' Each user of the site is first removed from the application tables through DeleteUser.
        ' It is then removed from membership, where True also deletes its related data. A user
        ' with no membership account skips only that second step.
        For Each r As SpamCenterDS.UsersInSiteRow In users
            qta.DeleteUser(r.UserId)
            Dim user As MembershipUser = Membership.GetUser(r.UserId)
            If user IsNot Nothing Then Membership.DeleteUser(user.UserName, True)
        Next

        Dim sta As New SpamCenterDSTableAdapters.QueriesTableAdapter
        ' The site row is deleted only after its users have been processed.
        sta.DeleteSite(siteID)

        UpdateGrid()

        ' If the deleted site was the one being shown, SiteToShow falls back to the site
        ' MailHelper finds for the signed-in user.
        If siteID = SiteToShow Then
            Dim mh As New MailHelper
            SiteToShow = mh.GetSiteID(My.User.Name)

        End If

    End Sub

    Protected Sub Grid1_InsertCommand(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.GridItemEventArgs) Handles Grid1.InsertCommand
        Dim sta As New SpamCenterDSTableAdapters.SitesTableAdapter
        Dim ds As New SpamCenterDS.SitesDataTable
        Dim row As SpamCenterDS.SitesRow = ds.NewSitesRow

        row.siteID = Guid.NewGuid
        Dim user As MembershipUser = Membership.GetUser(My.User.Name)
        ' The admin is the signed-in user, whose ProviderUserKey is cast to Guid.
        row.adminID = CType(user.ProviderUserKey, Guid)
        row.created = Now

        Dim gridItem As ComponentArt.Web.UI.GridItem = Nothing
        gridItem = e.Item
        row.name = gridItem("name").ToString
        ' Every new site gets the same fixed logo image address.
        row.logo = "http://www.welrarel.com/lib/images/logo_mini.gif"
        ds.AddSitesRow(row)
        ' Update writes the single added row as an insert. The grid is not rebound here, so the
        ' new row appears only when the grid next binds.
        sta.Update(ds)


    End Sub

    Protected Sub Grid1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Grid1.NeedDataSource
        ' NeedDataSource reloads the table from the database, while NeedRebind below only rebinds
        ' the current source.
        UpdateGrid()

    End Sub

    Protected Sub Grid1_NeedRebind(ByVal sender As Object, ByVal e As EventArgs) Handles Grid1.NeedRebind
        Grid1.DataBind()
    End Sub

    Sub OnPageChanged(ByVal sender As Object, ByVal oArgs As ComponentArt.Web.UI.GridPageIndexChangedEventArgs) Handles Grid1.PageIndexChanged
        ' Only the page index is changed here; the rows come from the next bind.
        Grid1.CurrentPageIndex = oArgs.NewIndex
    End Sub


    Sub OnSort(ByVal sender As Object, ByVal oArgs As ComponentArt.Web.UI.GridSortCommandEventArgs) Handles Grid1.SortCommand
        Grid1.Sort = oArgs.SortExpression
    End Sub


    Sub OnGroup(ByVal sender As Object, ByVal oArgs As ComponentArt.Web.UI.GridGroupCommandEventArgs) Handles Grid1.GroupCommand
        Grid1.GroupBy = oArgs.GroupExpression
    End Sub

    Sub OnFilter(ByVal sender As Object, ByVal oArgs As ComponentArt.Web.UI.GridFilterCommandEventArgs) Handles Grid1.FilterCommand
        Grid1.Filter = oArgs.FilterExpression
    End Sub


End Class
