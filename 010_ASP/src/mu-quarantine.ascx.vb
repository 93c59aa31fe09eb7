Option Explicit On
Imports System.Security.Permissions
Imports Welrarel.SpamCenter.Common
Imports System.Text
Imports Welrarel.Email
Imports System.Web.Security

Partial Public Class mu_quarantine
    Inherits BaseControl
    Implements System.Web.UI.ICallbackEventHandler

    ''' <summary>
    ''' Set only when the control is not hosted in a GenericWebPart: it is the sibling CallBack
    ''' named Callback1, whose client object id goes into the generated selectSite/selectUser
    ''' script.
    ''' </summary>
    Private MyCallBack As ComponentArt.Web.UI.CallBack

    ''' <summary>
    ''' Casts the request's profile to ProfileCommon so SetupGrid can read the user's GridItems
    ''' setting as the grid page size.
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

#Region "Callback Event Handler Implementation"

    ''' <summary>
    ''' Serves the WebForms callback that the client function UseCallback fires from releaseMsg,
    ''' which sends "rowId,checked,sender"; the message is relayed through MailHelper and, if the
    ''' checkbox was ticked, the sender is whitelisted for the mailbox being viewed.
    ''' </summary>
    Public Sub RaiseCallbackEvent(ByVal eventArgument As String) Implements System.Web.UI.ICallbackEventHandler.RaiseCallbackEvent
        Dim Argument = eventArgument
        ' Drops everything up to and including the first space; with no space IndexOf gives -1 and
        ' Substring(0) keeps the whole string, so "x abc,true,a@b" and "abc,true,a@b" both become
        ' "abc,true,a@b".
        Argument = Argument.Substring(Argument.IndexOf(" ") + 1)
        ' Splitting on commas gives args(0) the message Guid text, args(1) the checkbox state and
        ' args(2) the sender; a sender that itself contains a comma is cut at that comma, since
        ' only the third piece is read.
        Dim args() As String = Argument.Split(","c)
        ' Only a message of the grid's own mailbox is released.
        UpdateGrid()
        ' UpdateGrid must run first so that Grid1.DataSource holds the current table for this
        ' mailbox; Rows.Find looks the Guid up through the table's primary key, and a Guid that is
        ' not found ends the callback with nothing released.
        If CType(Grid1.DataSource, System.Data.DataTable).Rows.Find(New Guid(args(0))) Is Nothing Then Exit Sub
        Dim mh As New MailHelper
        mh.ReleaseMessage(New Guid(args(0)))

        ' Boolean.Parse reads the JavaScript "true"/"false" text of doSafeList.checked, ignoring
        ' case.
        If Boolean.Parse(args(1)) Then
            ' We had a free add; now add this guy to the whitelist!
            Dim wAdapter As New SpamCenterDSTableAdapters.WhiteListTableAdapter
            ' A fresh typed table holds just the one new row, so Update inserts only that row,
            ' with a new id, the viewed mailbox as its owner and the sender address.
            Dim wTable As New SpamCenterDS.WhiteListDataTable()
            Dim wRow As SpamCenterDS.WhiteListRow = wTable.NewWhiteListRow()
            wRow.id = Guid.NewGuid()
            wRow.userID = UserToShow
            wRow.address = args(2)
            wTable.AddWhiteListRow(wRow)
            wAdapter.Update(wTable)
        End If
    End Sub

    ''' <summary>
    ''' The result is always an empty string; the client's onRelease ignores it and simply asks the
    ''' grid to call back for fresh data.
    ''' </summary>
    Public Function GetCallbackResult() As String Implements System.Web.UI.ICallbackEventHandler.GetCallbackResult
        Return ""
    End Function

#End Region

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Captions, the confirm handler and grid setup are applied only on the first request, and
        ' view state keeps them across postbacks.
        If IsPostBack = False Then
            'Add the Confirmation
            Me.deleteAll.Attributes.Add("onclick", "if (!confirmDelete()) return false;")
            Me.deleteAll.Text = Resources.WebAdmin.DeleteAll
            Me.chkAddSafeSender.Text = Resources.WebAdmin.AddSafeSender
            Me.Label1.Text = Resources.WebAdmin.SelectMultiple
            SetupGrid()
        End If
        Dim myScript As System.Web.UI.ClientScriptManager = Page.ClientScript

        ' Each script block is registered under a fixed key for this control type, so it is
        ' written to the page once even if several instances load.
        If Not myScript.IsClientScriptBlockRegistered(Me.GetType, "ConfirmScript") Then
            Dim scriptString As New StringBuilder()
            scriptString.Append("<script type=""text/javascript"">" & vbCrLf)
            scriptString.Append("    function confirmDelete() " & vbCrLf)
            scriptString.Append("    { " & vbCrLf)
            scriptString.Append("      return allowPostback(confirm('" & Resources.WebAdmin.DeleteConfirm & "'));" & vbCrLf)
            scriptString.Append("    } " & vbCrLf)

            scriptString.Append("    function allowPostback(v)" & vbCrLf)
            scriptString.Append("    { " & vbCrLf)
            ' In browsers that expose document.all, a cancelled confirm also clears
            ' event.returnValue so the default action is blocked.
            scriptString.Append("       if (!v && document.all) event.returnValue = false;" & vbCrLf)
            scriptString.Append("       return v;" & vbCrLf)
            scriptString.Append("    } " & vbCrLf)

            scriptString.Append("  </script>" & vbCrLf)
            myScript.RegisterClientScriptBlock(Me.GetType, "ConfirmScript", scriptString.ToString(), False)


        End If

        ' Inside a GenericWebPart the grid is bound from data on every request; otherwise the
        ' parent must contain a control with id Callback1, because its ClientObjectId is read when
        ' the selector script is built.
        If (TypeOf Parent Is System.Web.UI.WebControls.WebParts.GenericWebPart) Then
            UpdateGrid()
        Else
            MyCallBack = CType(Parent.FindControl("Callback1"), ComponentArt.Web.UI.CallBack)

            If Not myScript.IsClientScriptBlockRegistered(Me.GetType, "UserCallbackScript") Then
                Dim scriptString As New StringBuilder()
                scriptString.Append("<script type=""text/javascript"">" & vbCrLf)
                ' Under an /admin/ path the generated function is named selectSite, elsewhere
                ' selectUser; either one passes the selected option's value to the Callback1
                ' client object.
                If My.Request.Url.AbsolutePath.ToLower.IndexOf("/admin/") > -1 Then
                    scriptString.Append("    function selectSite(param) " & vbCrLf)
                Else
                    scriptString.Append("    function selectUser(param) " & vbCrLf)
                End If

                scriptString.Append("    { " & vbCrLf)
                scriptString.Append("    var userId = param.options[param.selectedIndex].value; " & vbCrLf)
                scriptString.Append("      " & MyCallBack.ClientObjectId & ".Callback(userId); " & vbCrLf)
                scriptString.Append("    } " & vbCrLf)
                scriptString.Append("  </script>" & vbCrLf)
                myScript.RegisterClientScriptBlock(Me.GetType, "UserCallbackScript", scriptString.ToString(), False)
            End If
        End If

        'Register Refresh Script
        If Not myScript.IsClientScriptBlockRegistered(Me.GetType, "RefreshGrid") Then
            Dim scriptString As New StringBuilder()
            scriptString.Append("<script type=""text/javascript"">" & vbCrLf)
            scriptString.Append("    function RefreshGrid()" & vbCrLf)
            scriptString.Append("    { " & vbCrLf)
            ' RefreshGrid makes the grid issue its own callback, which on the server raises
            ' NeedDataSource and NeedRebind.
            scriptString.Append("    " & Grid1.ClientObjectId & ".Callback();" & vbCrLf)
            scriptString.Append("    } " & vbCrLf)
            scriptString.Append("  </script>" & vbCrLf)
            myScript.RegisterClientScriptBlock(Me.GetType, "RefreshGrid", scriptString.ToString(), False)
        End If
        If Not myScript.IsClientScriptBlockRegistered(Me.GetType, "Row_js") Then
            Dim scriptString As New StringBuilder()
            scriptString.Append("<script type=""text/javascript"">" & vbCrLf)
            scriptString.Append("    function deleteMsg(rowId)" & vbCrLf)
            scriptString.Append("    { " & vbCrLf)
            ' deleteMsg deletes the grid row client-side, which raises Grid1_DeleteCommand on the
            ' server.
            scriptString.Append("        " & Grid1.ClientObjectId & ".Delete(" & Grid1.ClientObjectId & ".GetRowFromClientId(rowId));" & vbCrLf)
            scriptString.Append("    } " & vbCrLf)
            scriptString.Append(vbCrLf)
            scriptString.Append("    function onDelete(item)" & vbCrLf)
            scriptString.Append("    { " & vbCrLf)
            scriptString.Append("        return true;" & vbCrLf)
            scriptString.Append("    } " & vbCrLf)
            scriptString.Append(vbCrLf)
            scriptString.Append("    function releaseMsg(rowId)" & vbCrLf)
            scriptString.Append("    { " & vbCrLf)
            ' releaseMsg reads the safe-sender checkbox and the row's sender column and sends
            ' them, with the row id, through UseCallback to RaiseCallbackEvent.
            scriptString.Append("        var doSafeList = document.getElementById('" & Me.chkAddSafeSender.ClientID & "');" & vbCrLf)
            scriptString.Append("        var gridRow = " & Grid1.ClientObjectId & ".GetRowFromClientId(rowId);" & vbCrLf)
            scriptString.Append("        var senderName = gridRow.GetMember('sender').Value;" & vbCrLf)
            scriptString.Append("        UseCallback(rowId + ',' + doSafeList.checked + ',' + senderName, """");" & vbCrLf)
            scriptString.Append("    } " & vbCrLf)
            scriptString.Append(vbCrLf)

            ' Insert any client-side script using the WebForms callback mech
            Dim cbReference As String = myScript.GetCallbackEventReference(Me, _
                "arg", "onRelease", "context")

            scriptString.Append("    function UseCallback(arg, context)" & vbCrLf)
            scriptString.Append("    { " & vbCrLf)
            scriptString.Append("        " & cbReference & ";" & vbCrLf)
            scriptString.Append("    } " & vbCrLf)
            scriptString.Append(vbCrLf)
            scriptString.Append("    function onRelease(arg, context)" & vbCrLf)
            scriptString.Append("    { " & vbCrLf)
            scriptString.Append("        " & Grid1.ClientObjectId & ".Callback();" & vbCrLf)
            scriptString.Append("    } " & vbCrLf)
            scriptString.Append(vbCrLf)
            scriptString.Append("    function ShowContextMenu(item, column, evt)" & vbCrLf)
            scriptString.Append("    { " & vbCrLf)
            ' ShowContextMenu opens the grid's context menu at the mouse event and stores the
            ' clicked item as its ContextData; returning false suppresses the browser's own menu.
            scriptString.Append("       " & GridContextMenu.ClientObjectId & ".ShowContextMenu(evt); " & vbCrLf)
            scriptString.Append("       " & GridContextMenu.ClientObjectId & ".ContextData = item; " & vbCrLf)
            scriptString.Append("       return false;" & vbCrLf)
            scriptString.Append("    } " & vbCrLf)
            scriptString.Append(vbCrLf)
            scriptString.Append("  </script>" & vbCrLf)
            myScript.RegisterClientScriptBlock(Me.GetType, "Row_js", scriptString.ToString(), False)
        End If

        If Not myScript.IsClientScriptBlockRegistered(Me.GetType, "ShowMessage") Then
            Dim scriptString As New StringBuilder()
            scriptString.Append("<script type=""text/javascript"">" & vbCrLf)
            scriptString.Append("    function ShowMessage(URL) " & vbCrLf)
            scriptString.Append("    { " & vbCrLf)
            scriptString.Append("    day = new Date();" & vbCrLf)
            ' The millisecond timestamp serves as the window name, so each ShowMessage call opens
            ' a separate 730 by 600 popup instead of reusing the last one.
            scriptString.Append("    id = day.getTime();" & vbCrLf)
            scriptString.Append("    eval(""page"" + id + "" = window.open(URL, '"" + id + ""', 'toolbar=0,scrollbars=1,location=0,statusbar=0,menubar=0,resizable=0,width=730,height=600');"");" & vbCrLf)
            scriptString.Append("    } " & vbCrLf)

            scriptString.Append("  </script>" & vbCrLf)
            myScript.RegisterClientScriptBlock(Me.GetType, "ShowMessage", scriptString.ToString(), False)
        End If

        ' The initial bind happens only on the first request; on grid callbacks the data comes
        ' from OnNeedDataSource and binding from OnNeedRebind.
        If IsPostBack = False Then
            UpdateGrid()
            Grid1.DataBind()
        End If
    End Sub

    ''' <summary>
    ''' A delete from the grid only sets the message's deleted flag through the adapter; the row is
    ''' not removed from storage.
    ''' </summary>
    Protected Sub Grid1_DeleteCommand(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.GridItemEventArgs) Handles Grid1.DeleteCommand
        Dim MessageItem As ComponentArt.Web.UI.GridItem = Nothing
        MessageItem = e.Item
        Dim aMessages As New SpamCenterDSTableAdapters.MessagesTableAdapter
        aMessages.UpdateMessageDeletedStatus(True, New Guid(MessageItem("msgID").ToString()))
    End Sub

    Public Sub OnNeedRebind(ByVal sender As Object, ByVal oArgs As EventArgs) Handles Grid1.NeedRebind
        Grid1.DataBind()
    End Sub

    Public Sub OnNeedDataSource(ByVal sender As Object, ByVal oArgs As EventArgs) Handles Grid1.NeedDataSource
        UpdateGrid()
    End Sub

    ''' <summary>
    ''' Page, sort, filter and group handlers only store the new setting on the grid; the grid then
    ''' raises NeedDataSource and NeedRebind to reload and bind with it.
    ''' </summary>
    Public Sub OnPageChanged(ByVal sender As Object, ByVal oArgs As ComponentArt.Web.UI.GridPageIndexChangedEventArgs) Handles Grid1.PageIndexChanged
        Grid1.CurrentPageIndex = oArgs.NewIndex
    End Sub

    Public Sub OnSort(ByVal sender As Object, ByVal oArgs As ComponentArt.Web.UI.GridSortCommandEventArgs) Handles Grid1.SortCommand
        Grid1.Sort = oArgs.SortExpression
    End Sub

    Public Sub OnFilter(ByVal sender As Object, ByVal oArgs As ComponentArt.Web.UI.GridFilterCommandEventArgs) Handles Grid1.FilterCommand
        Grid1.Filter = oArgs.FilterExpression
    End Sub

    Public Sub OnGroup(ByVal sender As Object, ByVal oArgs As ComponentArt.Web.UI.GridGroupCommandEventArgs) Handles Grid1.GroupCommand
        Grid1.GroupBy = oArgs.GroupExpression
    End Sub

    Private Sub SetupGrid()
        ' Columns are addressed by fixed positions 2, 3, 5 and 6 in the first level, so reordering
        ' the grid's column markup changes which headings get these captions.
        Grid1.Levels(0).Columns(2).HeadingText = Resources.WebAdmin.Sender

        Grid1.Levels(0).Columns(3).HeadingText = Resources.WebAdmin.Subject
        Grid1.Levels(0).Columns(5).HeadingText = Resources.WebAdmin.Received
        ' The format joins the culture's short date and short time patterns with a space, for
        ' example "M/d/yyyy h:mm tt" under en-US.
        Grid1.Levels(0).Columns(5).FormatString = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern & " " & Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortTimePattern
        Grid1.Levels(0).Columns(6).HeadingText = Resources.WebAdmin.Actions
        Grid1.SearchText = Resources.WebAdmin.Search & ":"
        Grid1.GroupingNotificationText = Resources.WebAdmin.Grid_GroupText
        Grid1.PageSize = Me.Profile.GridItems
        Grid1.EmptyGridText = Resources.WebAdmin.NoMessages

        Me.Label1.Text = Resources.WebAdmin.SelectMultiple

        ' The same variable is reused to caption both the Release and the Delete menu items, which
        ' are looked up by their ids.
        Dim releaseMenu As ComponentArt.Web.UI.MenuItem = GridContextMenu.FindItemById("Release")
        releaseMenu.Text = Resources.WebAdmin.Release
        releaseMenu = GridContextMenu.FindItemById("Delete")
        releaseMenu.Text = Resources.WebAdmin.Delete
    End Sub

    ''' <summary>
    ''' Chooses the data source by the mailbox in UserToShow and sets the "now viewing" caption to
    ''' match, without binding; callers bind afterwards when needed.
    ''' </summary>
    Public Sub UpdateGrid()
        Dim selectedUser As Guid = UserToShow
        ' When UserToShow equals this fixed Guid, messages come from GetSiteMessages filtered by
        ' the signed-in user's provider key, and the caption reads the all-mailboxes text.
        If selectedUser = New Guid("2FF642DE-7854-480e-AC59-DA682941CBDA") Then
            Dim aAdapter As New SpamCenterDSTableAdapters.GetSiteMessagesTableAdapter()
            Dim aTable As New SpamCenterDS.GetSiteMessagesDataTable()
            Dim agentUser As MembershipUser = Membership.GetUser(My.User.Name)
            aTable = aAdapter.GetDataByUserID(CType(agentUser.ProviderUserKey, Guid?))
            Grid1.DataSource = aTable
            Me.nowViewing.Text = String.Format(Resources.WebAdmin.Quarantine_Viewing, Resources.WebAdmin.AllMailboxes)

        Else
            Dim aAdapter As New SpamCenterDSTableAdapters.MessagesTableAdapter()
            Dim aTable As New SpamCenterDS.MessagesDataTable()
            aTable = aAdapter.GetNonDeletedByUserID(UserToShow)
            Grid1.DataSource = aTable
            ' For a single mailbox the caption shows that member's email, or an empty string when
            ' no membership user has that key.
            Dim currentUser As MembershipUser = Membership.GetUser(UserToShow)
            Me.nowViewing.Text = String.Format(Resources.WebAdmin.Quarantine_Viewing, If(currentUser Is Nothing, String.Empty, currentUser.Email))

        End If

    End Sub

    ''' <summary>
    ''' Acts on every selected grid row, not on the right-clicked one; the menu item's value,
    ''' compared in lower case, picks delete or release.
    ''' </summary>
    Protected Sub GridContextMenu_ItemSelected(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.MenuItemEventArgs) Handles GridContextMenu.ItemSelected
        Dim rows As ComponentArt.Web.UI.GridItemCollection = Grid1.SelectedItems
        Trace.Write(CStr(rows.Count))
        For Each MessageItem As ComponentArt.Web.UI.GridItem In rows
            Dim lMsgID As New Guid(MessageItem("msgID").ToString())
            If e.Item.Value.ToLower = "delete" Then
                Dim aMessages As New SpamCenterDSTableAdapters.MessagesTableAdapter
                aMessages.UpdateMessageDeletedStatus(True, lMsgID)
            ElseIf e.Item.Value.ToLower = "release" Then
                Dim aMessages As New SpamCenterDSTableAdapters.MessagesTableAdapter
                ' Release stamps the message with the current server time and then relays it
                ' through MailHelper.
                aMessages.UpdateMessageReleasedStatus(Now, lMsgID)
                Dim mh As New MailHelper
                mh.ReleaseMessage(lMsgID)
                ' The checkbox is read once per released row, so releasing several messages from
                ' the same sender inserts one whitelist row for each of them.
                If Me.chkAddSafeSender.Checked = True Then
                    ' We had a free add; now add this guy to the whitelist!
                    Dim wAdapter As New SpamCenterDSTableAdapters.WhiteListTableAdapter
                    Dim wTable As New SpamCenterDS.WhiteListDataTable()
                    Dim wRow As SpamCenterDS.WhiteListRow = wTable.NewWhiteListRow()
                    wRow.id = Guid.NewGuid()
                    wRow.userID = UserToShow
                    wRow.address = MessageItem("sender").ToString()
                    wTable.AddWhiteListRow(wRow)
                    wAdapter.Update(wTable)
                End If
            End If
        Next
        ' The grid is reloaded and rebound after the loop so that deleted or released rows drop
        ' out of the view.
        UpdateGrid()
        Grid1.DataBind()
    End Sub

    Protected Sub rssButton_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles rssButton.Click
        ' Builds the feed link from the referring page; if the referrer does not contain
        ' "user/MyQuarantine.aspx", Replace leaves it unchanged and the redirect goes back to the
        ' referrer itself.
        Response.Redirect(My.Request.UrlReferrer.AbsoluteUri.Replace("user/MyQuarantine.aspx", "rss.aspx?User=" & UserToShow.ToString))

    End Sub

    Protected Sub deleteAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles deleteAll.Click
        ' Update all items for the current mailbox to Deleted.
        Dim messagesAdapter As New SpamCenterDSTableAdapters.MessagesTableAdapter

        Dim currentTable As New SpamCenterDS.MessagesDataTable
        ' Only the viewed mailbox's non-deleted rows are loaded, and each gets its own update
        ' call; an empty mailbox makes no calls and just rebinds.
        currentTable = messagesAdapter.GetNonDeletedByUserID(Me.UserToShow)
        For Each row As SpamCenterDS.MessagesRow In currentTable
            messagesAdapter.UpdateMessageDeletedStatus(True, row.msgID)
        Next
        UpdateGrid()
        Grid1.DataBind()
    End Sub

End Class
