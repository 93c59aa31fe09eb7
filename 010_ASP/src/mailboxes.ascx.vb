' Drives the mailbox grid. Page_Load registers the browser functions that the grid's templates and
' client events call, and fills localized headings on the first request; when the control is
' hosted in a web part, it also loads and binds data on that first request. Update loads user rows
' for SiteToShow, converts their dates to local time, shows or hides the lock-out column and sets
' the rows as the grid's source; NeedDataSource calls Update and NeedRebind rebinds. Other grid
' events copy paging, sort, group and filter state onto the grid, save lock-out changes, and
' delete users from both the application tables and Membership.
Imports System.Text
Imports System.Web.UI
Imports System.Web.Security

Partial Class controls_mailboxes
    Inherits BaseControl

    ''' <summary>
    ''' Set only outside a web part, from the parent's Callback1 control; its client id is written
    ''' into selectSite.
    ''' </summary>
    Private MyCallback As ComponentArt.Web.UI.CallBack

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim cs As ClientScriptManager = Page.ClientScript
        ' Inside a web part, the control binds itself. Otherwise the parent must contain a
        ' CallBack named Callback1, and selectSite sends the selected option's value to it.
        If TypeOf (Me.Parent) Is System.Web.UI.WebControls.WebParts.GenericWebPart Then
            ' this is a web part
            If Not IsPostBack Then
                Update()
                DataBind()
            End If
        Else
            MyCallback = Parent.FindControl("Callback1")

            ' Add the Javascript here instead of the ASpX page
            If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "CallbackScript") Then
                Dim sScript As New StringBuilder
                sScript.Append("<script type=""text/javascript"">" & vbCrLf)
                sScript.Append("    function selectSite(param) " & vbCrLf)
                sScript.Append("    { " & vbCrLf)
                sScript.Append("    var userId = param.options[param.selectedIndex].value; " & vbCrLf)
                sScript.Append("      " & MyCallback.ClientObjectId & ".Callback(userId); " & vbCrLf)
                sScript.Append("    } " & vbCrLf)
                sScript.Append("  </script>" + vbCrLf)
                sScript.Append("" + vbCrLf)
                cs.RegisterClientScriptBlock(Me.GetType(), "CallbackScript", sScript.ToString(), False)
            End If
        End If

        ' Keyed by type and name as well, so only the first instance on a page writes its Grid1
        ' client id into deleteRow and onCheckChanged.
        If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "MailboxJS") Then

            Dim sScript As New StringBuilder
            sScript.Append("<script type=""text/javascript"">" + vbCrLf)

            sScript.Append("    function ShowMb(URL) " + vbCrLf)
            sScript.Append("    { " + vbCrLf)
            sScript.Append("    day = new Date();" + vbCrLf)
            sScript.Append("    id = day.getTime();" + vbCrLf)
            ' Uses the current time in milliseconds as the window name, so each call opens a new
            ' 550 by 375 popup instead of reusing one.
            sScript.Append("    eval(""page"" + id + "" = window.open(URL, '"" + id + ""', 'toolbar=0,scrollbars=0,location=0,statusbar=0,menubar=0,resizable=0,width=550,height=375');"");" + vbCrLf)
            sScript.Append("    } " + vbCrLf)
            sScript.Append("" + vbCrLf)
            sScript.Append("    function onDelete(item) " + vbCrLf)
            sScript.Append("    { " + vbCrLf)
            ' The confirmation text comes from resources, and the user's answer is returned to the
            ' grid's client delete event.
            sScript.Append("      if (confirm(""" & Resources.WebAdmin.Delete_Mailbox & """))" + vbCrLf)
            sScript.Append("        return true; " + vbCrLf)
            sScript.Append("      else " + vbCrLf)
            sScript.Append("        return false; " + vbCrLf)
            sScript.Append("    } " + vbCrLf)
            sScript.Append("" + vbCrLf)
            sScript.Append("    function deleteRow(rowId) " + vbCrLf)
            sScript.Append("    { " + vbCrLf)
            ' The server inserts Grid1's client object id so the script finds the row in this grid
            ' and deletes it.
            sScript.Append("        " & Me.Grid1.ClientObjectId & ".Delete(" & Me.Grid1.ClientObjectId & ".GetRowFromClientId(rowId)); " + vbCrLf)
            sScript.Append("    } " + vbCrLf)
            sScript.Append("" + vbCrLf)
            ' Flips the checkbox cell's stored value, re-renders the grid in the browser and
            ' returns true.
            sScript.Append("    function onCheckChanged(item, col, checkbox) " + vbCrLf)
            sScript.Append("    { " + vbCrLf)
            sScript.Append("     var isLoading = false;" + vbCrLf)
            sScript.Append("     (!isLoading)" + vbCrLf)
            sScript.Append("     { " + vbCrLf)
            sScript.Append("         if (item.Cells[col].Value)" + vbCrLf)
            sScript.Append("         { " + vbCrLf)
            sScript.Append("             item.SetValue(col, false); " + vbCrLf)
            sScript.Append("         } " + vbCrLf)
            sScript.Append("         else " + vbCrLf)
            sScript.Append("         { " + vbCrLf)
            sScript.Append("             item.SetValue(col, true); " + vbCrLf)
            sScript.Append("         } " + vbCrLf)
            sScript.Append("         " & Me.Grid1.ClientObjectId & ".Render();" + vbCrLf)
            sScript.Append("     } " + vbCrLf)
            sScript.Append("     return true;" + vbCrLf)
            sScript.Append("    } " + vbCrLf)
            sScript.Append("" + vbCrLf)
            sScript.Append("  </script>" + vbCrLf)
            cs.RegisterClientScriptBlock(Me.GetType(), "MailboxJS", sScript.ToString(), False)
        End If

        If Not IsPostBack Then

            LoadResources()
        End If

    End Sub
    Private Sub LoadResources()

        ' Indexes 3 to 6 are the last-login, last-message, locked-out and actions columns in the
        ' order BuildColumns adds them; columns 0 to 2 keep the headings set when they were built.
        Grid1.Levels(0).Columns(3).HeadingText = Resources.WebAdmin.LastLoginDate
        Grid1.Levels(0).Columns(4).HeadingText = Resources.WebAdmin.LastMessageSent
        Grid1.Levels(0).Columns(5).HeadingText = Resources.WebAdmin.LockedOut
        Grid1.Levels(0).Columns(6).HeadingText = Resources.WebAdmin.Actions
        Grid1.SearchText = Resources.WebAdmin.Search
        Grid1.GroupingNotificationText = Resources.WebAdmin.Grid_GroupText
        Grid1.EmptyGridText = Resources.WebAdmin.NoMailboxes

    End Sub


    Sub Update()
        Dim ta As New SpamCenterDSTableAdapters.UserInfoTableAdapter
        Dim mbData As New SpamCenterDS.UserInfoDataTable
        ' The rows are fetched for the site given by SiteToShow.
        mbData = ta.GetData(SiteToShow)
        For Each row As SpamCenterDS.UserInfoRow In mbData
            ' ToLocalTime converts the stored values to the server's time zone before display;
            ' CreateDate is converted too, although no column shows it.
            row.CreateDate = row.CreateDate.ToLocalTime
            row.LastLoginDate = row.LastLoginDate.ToLocalTime
        Next
        Dim sOpts As New SiteOptions(SiteToShow)
        ' The lock-out column (index 5) is shown only when the site does not use AD
        ' authentication.
        If sOpts.UseAdAuthentication = False Then
            Grid1.Levels(0).Columns(5).Visible = True
        Else
            Grid1.Levels(0).Columns(5).Visible = False
        End If
        ' Only sets the source; binding happens through DataBind in Page_Load or in OnNeedRebind.
        Grid1.DataSource = mbData

    End Sub


    Protected Sub Grid1_ItemCheckChanged(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.GridItemCheckChangedEventArgs) Handles Grid1.ItemCheckChanged
        ' UserID is read from the hidden column 0; New Guid throws if the value is not in Guid
        ' form.
        Dim usrid As New Guid(e.Item("UserID").ToString)
        Dim qr As New SpamCenterDSTableAdapters.QueriesTableAdapter
        ' The new checkbox state is passed with the user's Guid to SetMailBoxStatus, so each tick
        ' is saved at once.
        qr.SetMailBoxStatus(usrid, e.Checked)
    End Sub

    Sub OnNeedRebind(ByVal sender As Object, ByVal oArgs As EventArgs) Handles Grid1.NeedRebind
        'there are no template columns
        Grid1.DataBind()
    End Sub

    ''' <summary>
    ''' Refills the data source whenever the grid asks for data during a callback.
    ''' </summary>
    Sub OnNeedDataSource(ByVal sender As Object, ByVal oArgs As EventArgs) Handles Grid1.NeedDataSource
        Update()
    End Sub

    '-- Data retrieval and handling stuff --

    Sub OnPageChanged(ByVal sender As Object, ByVal oArgs As ComponentArt.Web.UI.GridPageIndexChangedEventArgs) Handles Grid1.PageIndexChanged


        ' Paging, sorting, grouping and filtering each copy the requested state onto Grid1, which
        ' applies it when the data is bound again.
        Grid1.CurrentPageIndex = oArgs.NewIndex

    End Sub

    Sub OnSort(ByVal sender As Object, ByVal oArgs As ComponentArt.Web.UI.GridSortCommandEventArgs) Handles Grid1.SortCommand

        Grid1.Sort = oArgs.SortExpression

    End Sub

    Sub OnGroup(ByVal sender As Object, ByVal oArgs As ComponentArt.Web.UI.GridGroupCommandEventArgs) Handles Grid1.GroupCommand

        Grid1.GroupBy = oArgs.GroupExpression

    End Sub

    Protected Sub Grid1_DeleteCommand(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.GridItemEventArgs) Handles Grid1.DeleteCommand
        Dim item As ComponentArt.Web.UI.GridItem = Nothing
        item = e.Item
        Dim qr As New SpamCenterDSTableAdapters.QueriesTableAdapter

        ' Application rows for the user are removed first, by the same Guid the grid carries in
        ' its hidden column.
        qr.DeleteUser(New Guid(item("UserID").ToString))

        ' Then delete the AccountName from the Membership database
        ' It throws an exception against a lingering reference
        Dim user As MembershipUser
        ' GetUser looks the account up by its provider key; if it finds none it returns Nothing,
        ' and reading UserName then throws after the application rows are already gone.
        user = Membership.GetUser(New Guid(item("UserID").ToString))
        ' True asks Membership to remove the account's related data along with the user.
        Membership.DeleteUser(user.UserName, True)

    End Sub

    Sub OnFilter(ByVal sender As Object, ByVal oArgs As ComponentArt.Web.UI.GridFilterCommandEventArgs) Handles Grid1.FilterCommand

        Grid1.Filter = oArgs.FilterExpression

    End Sub

    ''' <summary>
    ''' Nothing is saved here; the only editable column, the lock-out checkbox, is saved by
    ''' Grid1_ItemCheckChanged.
    ''' </summary>
    Protected Sub Grid1_UpdateCommand(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.GridItemEventArgs) Handles Grid1.UpdateCommand

    End Sub

End Class
