Imports ComponentArt.Web.UI
Imports Welrarel.SpamCenter.Common
Imports Welrarel.SpamCenter.License
Imports System.Text
Imports System.Web.UI

Partial Public Class admin_allblocked
    Inherits BasePage
    Implements System.Web.UI.ICallbackEventHandler
    ''' <summary>
    ''' Holds the table most recently fetched by UpdateGrid, which is also what Grid1 is bound to;
    ''' it is refilled on each call and lives only for the current request's page instance.
    ''' </summary>
    Dim MessagesDT As SpamCenterDS.GetSiteMessagesDataTable
    ''' <summary>
    ''' Set to Callback1 in Page_Load only when the page is not hosted in a GenericWebPart; its
    ''' client object id is then written into the selectSite/selectUser script.
    ''' </summary>
    Dim MyCallBack As ComponentArt.Web.UI.CallBack

#Region " Web Form Designer Generated Code "
    Protected WithEvents Admin1 As ASP.controls_admin_ascx
    Protected WithEvents PageTitle As System.Web.UI.WebControls.Literal
    Protected WithEvents Ctl_sites1 As ASP.controls_ctl_sites_ascx
    Protected WithEvents HelpButton As System.Web.UI.WebControls.ImageButton
    Protected WithEvents nowViewing As System.Web.UI.WebControls.Label

    Protected WithEvents SCLTemplate As ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents ActionTemplate As ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents MailboxTemplate As ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents SenderTemplate As ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents EmailIconTemplate As ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents SubjectTemplate As ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents LoadingFeedbackTemplate As ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents SliderTemplate As ComponentArt.Web.UI.ClientTemplate

#End Region
    Protected WithEvents Grid1 As Grid
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents deleteAll As System.Web.UI.WebControls.Button
    Protected WithEvents chkAddSafeSender As System.Web.UI.WebControls.CheckBox
    Protected WithEvents MyPanel As System.Web.UI.WebControls.Panel
    Protected WithEvents Callback1 As ComponentArt.Web.UI.CallBack
    Protected WithEvents MenuItem1 As ComponentArt.Web.UI.MenuItem
    Protected WithEvents MenuItem2 As ComponentArt.Web.UI.MenuItem
    Protected WithEvents GridContextMenu As ComponentArt.Web.UI.Menu

    ''' <summary>
    ''' Casts the request's profile to ProfileCommon; SetupGrid reads GridItems from it for the
    ''' grid's page size.
    ''' </summary>
    Protected ReadOnly Property Profile() As ProfileCommon
        Get
            Return CType(Me.Context.Profile, ProfileCommon)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not IsPostBack Then
            ' The injected onclick returns false when confirmDelete returns false, which stops the
            ' postback, so deleteAll_Click runs only after the user confirms.
            deleteAll.Attributes.Add("onclick", "if (!confirmDelete()) return false;")
            deleteAll.Text = Resources.WebAdmin.DeleteAll
            Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.AllBlockedMessages
            PageTitle.Text = Resources.PageTitles.AllBlockedMessages
            chkAddSafeSender.Text = Resources.WebAdmin.AddSafeSender
            HelpButton.Attributes.Add("onClick", "showHelp('help/blockedlist.aspx'); return false;")
            SetupGrid()
        End If

        Dim cs As ClientScriptManager = Page.ClientScript

        ' Each script block is keyed by page type and name; the check keeps a block from being
        ' registered twice in the same request, and the blocks are rebuilt on every request
        ' because registration is not kept across requests.
        If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "ConfirmScript") Then
            Dim sb As New StringBuilder
            sb.Append("<script type=""text/javascript"">" & vbCrLf)
            sb.Append("    function confirmDelete() " & vbCrLf)
            sb.Append("    { " & vbCrLf)
            ' confirmDelete shows the localized confirmation text and passes the answer through
            ' allowPostback.
            sb.Append("      return allowPostback(confirm('" & Resources.WebAdmin.DeleteConfirm & "'));" & vbCrLf)
            sb.Append("    } " & vbCrLf)

            sb.Append("    function allowPostback(v)" & vbCrLf)
            sb.Append("    { " & vbCrLf)
            ' When the user cancels, allowPostback also sets event.returnValue to false in
            ' browsers that expose document.all, so the default action is suppressed there as
            ' well; the answer is returned unchanged.
            sb.Append("       if (!v && document.all) event.returnValue = false;" & vbCrLf)
            sb.Append("       return v;" & vbCrLf)
            sb.Append("    } " & vbCrLf)
            sb.Append("  </script>" & vbCrLf)
            cs.RegisterClientScriptBlock(Me.GetType(), "ConfirmScript", sb.ToString(), False)
        End If

        ' Inside a GenericWebPart the grid's data source is set on every request; otherwise
        ' Callback1 is wired up so a dropdown can reload the panel for another site or user.
        If TypeOf Me.Parent Is System.Web.UI.WebControls.WebParts.GenericWebPart Then
            UpdateGrid()
        Else
            ' we need a callback if on User page
            MyCallBack = Callback1
            If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "UserCallbackScript") Then
                Dim sb As New StringBuilder
                sb.Append("<script type=""text/javascript"">" & vbCrLf)
                ' The function name depends on the URL: a path containing "/admin/" in any letter
                ' case gets selectSite, any other path gets selectUser. Both send the selected
                ' option's value, which Callback1_Callback parses as a Guid.
                If Request.Url.AbsolutePath.ToLower.IndexOf("/admin/") > -1 Then
                    sb.Append("    function selectSite(param) " & vbCrLf)
                Else
                    sb.Append("    function selectUser(param) " & vbCrLf)
                End If
                sb.Append("    { " & vbCrLf)
                sb.Append("    var userId = param.options[param.selectedIndex].value; " & vbCrLf)
                sb.Append("      " & MyCallBack.ClientObjectId & ".Callback(userId); " & vbCrLf)
                sb.Append("    } " & vbCrLf)
                sb.Append("  </script>" & vbCrLf)
                cs.RegisterClientScriptBlock(Me.GetType(), "UserCallbackScript", sb.ToString(), False)
            End If
        End If

        If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "RefreshGrid") Then
            Dim sb As New StringBuilder
            sb.Append("<script type=""text/javascript"">" & vbCrLf)
            sb.Append("    function RefreshGrid()" & vbCrLf)
            sb.Append("    { " & vbCrLf)
            ' RefreshGrid makes the client grid perform a callback instead of a full postback.
            sb.Append("    " & Grid1.ClientObjectId & ".Callback();" & vbCrLf)
            sb.Append("    } " & vbCrLf)
            sb.Append("  </script>" & vbCrLf)
            cs.RegisterClientScriptBlock(Me.GetType(), "RefreshGrid", sb.ToString(), False)
        End If

        If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "Row_js") Then
            Dim sb As New StringBuilder
            sb.Append("<script type=""text/javascript"">" & vbCrLf)

            'Delete function
            sb.Append("    function deleteMsg(rowId)" & vbCrLf)
            sb.Append("    { " & vbCrLf)
            ' deleteMsg resolves the row from its client id and asks the grid to delete it; the
            ' server side of a grid delete is Grid1_DeleteCommand.
            sb.Append("        " & Grid1.ClientObjectId & _
              ".Delete(" & Grid1.ClientObjectId & ".GetRowFromClientId(rowId));" & vbCrLf)
            sb.Append("    } " & vbCrLf)
            sb.Append(vbCrLf)

            'OnDelete callback 
            sb.Append("    function onDelete(item)" & vbCrLf)
            sb.Append("    { " & vbCrLf)
            ' Returning true lets every delete go ahead with no client-side check.
            sb.Append("        return true;" & vbCrLf)
            sb.Append("    } " & vbCrLf)
            sb.Append(vbCrLf)

            'Action links of the grid's rows
            sb.Append("    function ProcessAction(action, rowId)" & vbCrLf)
            sb.Append("    { " & vbCrLf)
            ' Any action other than 'delete' is treated as a release.
            sb.Append("        if (action == 'delete') deleteMsg(rowId); else releaseMsg(rowId);" & vbCrLf)
            sb.Append("    } " & vbCrLf)
            sb.Append(vbCrLf)

            'SCL image of the grid's rows
            sb.Append("    function SurgicalSCL(scl)" & vbCrLf)
            sb.Append("    { " & vbCrLf)
            ' The images folder is resolved once, when the script is built. For example, with the
            ' application at the site root, an scl of 5 gives "/library/images/5.gif".
            sb.Append("        return '" & ResolveUrl("~/library/images/") & "' + scl + '.gif';" & vbCrLf)
            sb.Append("    } " & vbCrLf)
            sb.Append(vbCrLf)

            'Release function
            sb.Append("    function releaseMsg(rowId)" & vbCrLf)
            sb.Append("    { " & vbCrLf)
            sb.Append("        var doSafeList = document.getElementById('" & chkAddSafeSender.ClientID & "');" & vbCrLf)
            sb.Append("        var gridRow = " & Grid1.ClientObjectId & ".GetRowFromClientId(rowId);" & vbCrLf)
            sb.Append("        var senderName = gridRow.GetMember('sender').Value;" & vbCrLf)
            ' The callback argument has the form "rowId,checked,sender", for example
            ' "<rowId>,true,<sender>"; RaiseCallbackEvent splits it on commas, so the fields must
            ' stay in this order.
            sb.Append("        UseCallback(rowId + ',' + doSafeList.checked + ',' + senderName, """");" & vbCrLf)
            sb.Append("    } " & vbCrLf)
            sb.Append(vbCrLf)

            ' Produces client code that sends "arg" to RaiseCallbackEvent and then calls onRelease
            ' with GetCallbackResult's value; UseCallback wraps it.
            Dim cbReference As String = cs.GetCallbackEventReference(Me, "arg", "onRelease", "context")

            'Callback function
            sb.Append("    function UseCallback(arg, context)" & vbCrLf)
            sb.Append("    { " & vbCrLf)
            sb.Append("        " & cbReference & ";" & vbCrLf)
            sb.Append("    } " & vbCrLf)
            sb.Append(vbCrLf)

            'called on return of callback 
            sb.Append("    function onRelease(arg, context)" & vbCrLf)
            sb.Append("    { " & vbCrLf)
            ' onRelease ignores the returned value, which is always empty, and reloads the grid so
            ' the released message's new state is shown.
            sb.Append("        " & Grid1.ClientObjectId & ".Callback();" & vbCrLf)
            sb.Append("    } " & vbCrLf)
            sb.Append(vbCrLf)

            sb.Append("    function ShowContextMenu(item, column, evt)" & vbCrLf)
            sb.Append("    { " & vbCrLf)
            ' Opens the menu at the event position and stores the clicked item as ContextData;
            ' returning false suppresses the browser's own menu. The server-side handler acts on
            ' Grid1.SelectedItems, not on ContextData.
            sb.Append("       " & GridContextMenu.ClientObjectId & ".ShowContextMenu(evt); " & vbCrLf)
            sb.Append("       " & GridContextMenu.ClientObjectId & ".ContextData = item; " & vbCrLf)
            sb.Append("       return false;" & vbCrLf)
            sb.Append("    } " & vbCrLf)
            sb.Append(vbCrLf)

            sb.Append("  </script>" & vbCrLf)

            cs.RegisterClientScriptBlock(Me.GetType(), "Row_js", sb.ToString(), False)
        End If

        If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "ShowMessage") Then
            Dim sb As New StringBuilder
            sb.Append("<script type=""text/javascript"">" & vbCrLf)

            sb.Append("    function ShowMessage(URL) " & vbCrLf)
            sb.Append("    { " & vbCrLf)
            sb.Append("    day = new Date();" & vbCrLf)
            sb.Append("    id = day.getTime();" & vbCrLf)
            ' The current timestamp serves as both a global variable suffix and the window name,
            ' so each call opens a new popup instead of reusing an existing one.
            sb.Append("    eval(""page"" + id + "" = window.open(URL, '"" + id + ""', 'toolbar=0,scrollbars=1,location=0,statusbar=0,menubar=0,resizable=0,width=730,height=600');"");" & vbCrLf)
            sb.Append("    } " & vbCrLf)

            sb.Append("  </script>" & vbCrLf)

            cs.RegisterClientScriptBlock(Me.GetType(), "ShowMessage", sb.ToString(), False)
        End If

        ' Binding happens only on the first request; later requests rebind through the grid's
        ' event handlers or the explicit DataBind calls in the action handlers.
        If Not IsPostBack Then
            UpdateGrid()
            Grid1.DataBind()
        End If
    End Sub

    ''' <summary>
    ''' Text up to and including the first space is dropped, the first comma field is parsed as the
    ''' message Guid and the second as a Boolean; the sender field sent by the client is not read,
    ''' because the address comes from the database row. A non-GUID id makes New Guid throw, and a
    ''' message not found for the current site ends the call with no action.
    ''' </summary>
    Public Sub RaiseCallbackEvent(ByVal eventArgument As String) Implements System.Web.UI.ICallbackEventHandler.RaiseCallbackEvent
        Dim args As String = eventArgument
        ' With no space, IndexOf returns -1, so Substring(0) keeps the whole argument.
        args = args.Substring(args.IndexOf(" ") + 1)
        Dim args_array As String() = args.Split(","c)
        ' The lookup only covers messages of SiteToShow, so an id from another site is ignored.
        Dim msgRow As SpamCenterDS.GetSiteMessagesRow = FindSiteMessage(New Guid(args_array(0)))
        If msgRow Is Nothing Then
            Exit Sub
        End If
        ' first, release message
        Dim MyHelper As New MailHelper
        ' Only MailHelper.ReleaseMessage is called here, while GridContextMenu_ItemSelected also
        ' records the release time through MessagesTableAdapter.
        MyHelper.ReleaseMessage(msgRow.msgId)

        ' next, add sender to safe list if asked
        If Boolean.Parse(args_array(1)) Then
            Dim myWLTA As New SpamCenterDSTableAdapters.WhiteListTableAdapter
            Dim myWLDataTable As New SpamCenterDS.WhiteListDataTable
            Dim myWLRow As SpamCenterDS.WhiteListRow = myWLDataTable.NewWhiteListRow
            ' Each whitelist entry gets a fresh id and is stored for UserToShow, with the
            ' message's sender column as the address.
            myWLRow.id = Guid.NewGuid
            myWLRow.userID = UserToShow
            myWLRow.address = msgRow("sender").ToString
            myWLDataTable.AddWhiteListRow(myWLRow)
            myWLTA.Update(myWLDataTable)
        End If

    End Sub

    ''' <summary>
    ''' Loads every message of SiteToShow and scans the rows in order, so each lookup costs one full
    ''' query for the site; returns Nothing when no msgId matches.
    ''' </summary>
    Private Function FindSiteMessage(ByVal msgId As Guid) As SpamCenterDS.GetSiteMessagesRow
        Dim MyTA As New SpamCenterDSTableAdapters.GetSiteMessagesTableAdapter
        For Each row As SpamCenterDS.GetSiteMessagesRow In MyTA.GetDataBySiteId(SiteToShow)
            If row.msgId.Equals(msgId) Then
                Return row
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The client's onRelease ignores this value, so an empty string is enough.
    ''' </summary>
    Public Function GetCallbackResult() As String Implements System.Web.UI.ICallbackEventHandler.GetCallbackResult
        Return ""
    End Function

    'Delete and release commands
    Protected Sub Grid1_DeleteCommand(ByVal sender As System.Object, ByVal e As ComponentArt.Web.UI.GridItemEventArgs) Handles Grid1.DeleteCommand
        ' The row's msgID is checked against the current site's messages before the message is
        ' flagged as deleted; the row itself is not removed.
        Dim oItem As GridItem = Nothing
        oItem = e.Item
        Dim msgRow As SpamCenterDS.GetSiteMessagesRow = FindSiteMessage(New Guid(oItem("msgID").ToString))
        If msgRow Is Nothing Then
            Exit Sub
        End If
        Dim MyTA As New SpamCenterDSTableAdapters.MessagesTableAdapter
        MyTA.UpdateMessageDeletedStatus(True, msgRow.msgId)
    End Sub

    Public Sub OnNeedRebind(ByVal sender As Object, ByVal oArgs As EventArgs) Handles Grid1.NeedRebind
        ' Binds to whatever DataSource is set at that moment, which OnNeedDataSource fills through
        ' UpdateGrid.
        Grid1.DataBind()
    End Sub

    Public Sub OnGroup(ByVal sender As Object, ByVal oArgs As GridGroupCommandEventArgs) Handles Grid1.GroupCommand
        ' Grouping, paging, sorting and filtering only store the grid's requested expression or
        ' index, so the next bind applies it.
        Grid1.GroupBy = oArgs.GroupExpression
    End Sub
    Public Sub OnNeedDataSource(ByVal sender As Object, ByVal oArgs As EventArgs) Handles Grid1.NeedDataSource
        UpdateGrid()
    End Sub

    Public Sub OnPageChanged(ByVal sender As Object, ByVal oArgs As GridPageIndexChangedEventArgs) Handles Grid1.PageIndexChanged
        Grid1.CurrentPageIndex = oArgs.NewIndex
    End Sub

    Public Sub OnSort(ByVal sender As Object, ByVal oArgs As GridSortCommandEventArgs) Handles Grid1.SortCommand
        Grid1.Sort = oArgs.SortExpression
    End Sub

    Public Sub OnFilter(ByVal sender As Object, ByVal oArgs As GridFilterCommandEventArgs) Handles Grid1.FilterCommand
        Grid1.Filter = oArgs.FilterExpression
    End Sub

    Private Sub SetupGrid()
        ' Column indexes 4 to 7 are positional, so reordering the grid's columns in markup means
        ' updating these indexes.
        Grid1.Levels(0).Columns(4).HeadingText = Resources.WebAdmin.Sender
        Grid1.Levels(0).Columns(5).HeadingText = Resources.WebAdmin.Subject
        Grid1.Levels(0).Columns(6).HeadingText = Resources.WebAdmin.Received
        ' Joins the current culture's short date and short time patterns; under en-US this gives
        ' "M/d/yyyy h:mm tt".
        Grid1.Levels(0).Columns(6).FormatString = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern & " " & System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortTimePattern
        Grid1.Levels(0).Columns(7).HeadingText = Resources.WebAdmin.Actions
        Grid1.SearchText = Resources.WebAdmin.Search & ":"

        Grid1.EmptyGridText = Resources.WebAdmin.NoMessages
        Grid1.GroupingNotificationText = Resources.WebAdmin.Grid_GroupText

        Grid1.PageSize = Profile.GridItems
        Label1.Text = Resources.WebAdmin.SelectMultiple

        ' if we are coming with a URL-specified search, set it up
        If Not (Request.QueryString("search") Is Nothing) Then
            Grid1.Search = Request.QueryString("search")
            nowViewing.Text = "Filter: " & Server.HtmlEncode(Request.QueryString("search"))
            Grid1.ShowSearchBox = False
            deleteAll.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fetches the site's messages and sets them as DataSource without binding; callers call
    ''' DataBind themselves when they need the grid refreshed.
    ''' </summary>
    Public Sub UpdateGrid()
        Dim MyTA As New SpamCenterDSTableAdapters.GetSiteMessagesTableAdapter
        MessagesDT = New SpamCenterDS.GetSiteMessagesDataTable
        MessagesDT = MyTA.GetDataBySiteId(SiteToShow)
        Grid1.DataSource = MessagesDT
    End Sub

    Protected Sub GridContextMenu_ItemSelected(ByVal sender As System.Object, ByVal e As ComponentArt.Web.UI.MenuItemEventArgs) Handles GridContextMenu.ItemSelected
        ' apply the selected menu command to all selected items

        Dim myItems As GridItemCollection
        ' Works on every selected row rather than on the right-clicked item alone.
        myItems = Grid1.SelectedItems

        ' Writes the selection count to the ASP.NET trace output.
        Trace.Write(myItems.Count)
        Dim itm As GridItem

        For Each itm In myItems
            Dim r As Guid = New Guid(itm("msgID").ToString)

            ' The menu value is compared in lower case; a value other than delete or release
            ' leaves the items untouched.
            If e.Item.Value.ToLower = "delete" Then
                'Delete selected item
                Dim MyTA As New SpamCenterDSTableAdapters.MessagesTableAdapter
                MyTA.UpdateMessageDeletedStatus(True, r)
            ElseIf e.Item.Value.ToLower = "release" Then
                Dim MyTA As New SpamCenterDSTableAdapters.MessagesTableAdapter
                ' The release is stamped with the server's local time before MailHelper sends the
                ' message.
                MyTA.UpdateMessageReleasedStatus(Now, r)
                ' Do the mailhelper release thing
                Dim MyMailHelper As New MailHelper
                MyMailHelper.ReleaseMessage(r)

                ' Reads the checkbox state posted with the menu postback, so the safe-list choice
                ' applies to every selected row.
                If chkAddSafeSender.Checked Then
                    Dim myWLTA As New SpamCenterDSTableAdapters.WhiteListTableAdapter
                    Dim myWLDataTable As New SpamCenterDS.WhiteListDataTable
                    Dim myWLRow As SpamCenterDS.WhiteListRow = myWLDataTable.NewWhiteListRow
                    myWLRow.id = Guid.NewGuid
                    myWLRow.userID = UserToShow
                    myWLRow.address = itm("sender").ToString
                    myWLDataTable.AddWhiteListRow(myWLRow)
                    myWLTA.Update(myWLDataTable)
                End If

            End If
        Next

        ' Reloads and rebinds once after the loop, so the grid reflects all the changes together.
        UpdateGrid()
        Grid1.DataBind()
    End Sub

    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.CallBackEventArgs) Handles Callback1.Callback
        ' The parameter is the option value sent by selectSite/selectUser; a value that is not a
        ' GUID makes New Guid throw.
        SiteToShow = New Guid(e.Parameter)
        UpdateGrid()
        ' Binds the whole page, then renders only MyPanel into the callback output.
        Me.DataBind()
        MyPanel.RenderControl(e.Output)
    End Sub

    Protected Sub deleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteAll.Click
        ' get a datatable of all the blocked messages

        Dim MyTA As New SpamCenterDSTableAdapters.GetSiteMessagesTableAdapter
        Dim dt As SpamCenterDS.GetSiteMessagesDataTable = New SpamCenterDS.GetSiteMessagesDataTable()
        ' Fetches every message of SiteToShow and sends one deleted-flag update per row; an empty
        ' site makes no updates.
        dt = MyTA.GetDataBySiteId(SiteToShow)
        ' delete each 

        Dim UpMyTA As New SpamCenterDSTableAdapters.MessagesTableAdapter

        For Each row As SpamCenterDS.GetSiteMessagesRow In dt
            UpMyTA.UpdateMessageDeletedStatus(True, row.msgId)
        Next
        UpdateGrid()
        Grid1.DataBind()
    End Sub
End Class
