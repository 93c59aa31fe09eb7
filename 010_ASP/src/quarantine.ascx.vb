Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts
Imports System.Net.Mail
Imports System.Web.Security
Imports Welrarel.RSS.Net
Imports System.Globalization
Imports System.Xml
Imports System.Text
Imports System.Web.ApplicationServices
Imports ComponentArt.Web.UI

Public Class user_quarantine
  Inherits BaseControl
  Implements System.Web.UI.ICallbackEventHandler

#Region " Properties "
  Protected WithEvents nowViewing As Label
  Protected WithEvents rssButton As ImageButton

  Protected WithEvents ActionTemplate As ComponentArt.Web.UI.ClientTemplate
  Protected WithEvents SenderTemplate As ComponentArt.Web.UI.ClientTemplate
  Protected WithEvents SCLTemplate As ComponentArt.Web.UI.ClientTemplate
  Protected WithEvents EmailIconTemplate As ComponentArt.Web.UI.ClientTemplate
  Protected WithEvents SubjectTemplate As ComponentArt.Web.UI.ClientTemplate
  Protected WithEvents LoadingFeedbackTemplate As ComponentArt.Web.UI.ClientTemplate
  Protected WithEvents SliderTemplate As ComponentArt.Web.UI.ClientTemplate
  Protected WithEvents Grid1 As Grid
  Protected WithEvents Label1 As Label
  Protected WithEvents deleteAll As Button
  Protected WithEvents chkAddSafeSender As CheckBox
  Protected WithEvents Delete As ComponentArt.Web.UI.MenuItem
  Protected WithEvents Release As ComponentArt.Web.UI.MenuItem
  Protected WithEvents GridContextMenu As ComponentArt.Web.UI.Menu
#End Region

  Protected Shadows ReadOnly Property Profile() As ProfileCommon
    Get
      Return CType(Me.Context.Profile, ProfileCommon)
    End Get
  End Property

  Protected Shadows ReadOnly Property ApplicationInstance() As ASP.global_asax
    Get
      Return CType(Me.Context.ApplicationInstance, ASP.global_asax)
    End Get
  End Property

  Dim MyCallBack As CallBack

  Public Sub RaiseCallbackEvent(ByVal eventArgument As String) Implements System.Web.UI.ICallbackEventHandler.RaiseCallbackEvent

    Dim argument As String = eventArgument
    argument = argument.Substring(argument.IndexOf(" ") + 1)
    Dim MySplit() As String = argument.Split(","c)
    ' Only a message of the grid's own mailbox is released.
    UpdateGrid()
    ' New Guid throws on text that is not a GUID, which ends the callback with an error.
    If CType(Grid1.DataSource, System.Data.DataTable).Rows.Find(New Guid(MySplit(0))) Is Nothing Then Exit Sub
    Dim mh As New MailHelper
    mh.ReleaseMessage(New Guid(MySplit(0)))
    ' The flag comes from the JavaScript checkbox value, so it is "true" or "false"; Boolean.Parse
    ' accepts either regardless of case.
    If Boolean.Parse(MySplit(1)) Then
      'Update the whitelist
      Dim wlta As New SpamCenterDSTableAdapters.WhiteListTableAdapter
      Dim wlt As New SpamCenterDS.WhiteListDataTable
      ' Adds one new whitelist row per released message, with a fresh id and the sender text from
      ' the third field.
      Dim whiteListRow As SpamCenterDS.WhiteListRow = wlt.NewWhiteListRow
      whiteListRow.id = System.Guid.NewGuid
      whiteListRow.userID = UserToShow
      whiteListRow.address = MySplit(2)
      wlt.AddWhiteListRow(whiteListRow)
      wlta.Update(wlt)
    End If

  End Sub

  ''' <summary>
  ''' The empty string is ignored by the client: onRelease only tells the grid to reload itself
  ''' through its own callback.
  ''' </summary>
  Public Function GetCallbackResult() As String Implements System.Web.UI.ICallbackEventHandler.GetCallbackResult

    ' Return results to the callback event handler.
    Return ""

  End Function

  Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    ' The master page's litHead literal is overwritten, not appended to, so it ends up holding
    ' only the RSS alternate link.
    Dim litHead As Literal = CType(Me.Page.Master.FindControl("litHead"), Literal)
    Dim baseURL As String = ""
    ' The base URL is everything before the first "/user", or, failing that, before the first
    ' "/admin". For a request ending in ".../app/user/q.aspx" it ends at ".../app". With neither
    ' segment present it stays empty, and the href becomes the root-relative "/rss.aspx?User=...".
    If Request.Url.AbsoluteUri.IndexOf("/user") > -1 Then
      baseURL = Me.Page.Request.Url.AbsoluteUri.Substring(0, Request.Url.AbsoluteUri.IndexOf("/user"))
    ElseIf Request.Url.AbsoluteUri.IndexOf("/admin") > -1 Then
      baseURL = Me.Page.Request.Url.AbsoluteUri.Substring(0, Request.Url.AbsoluteUri.IndexOf("/admin"))
    End If
    If litHead IsNot Nothing Then
      With litHead
        .Text = "<link rel=""alternate"" type=""application/rss+xml"" title=""" & Resources.Menus.ViewBlockedMail & """ href=""" & baseURL & "/rss.aspx?User=" & UserToShow.ToString & """>"
      End With
    End If
    ' Captions and grid layout are set once, on the first request; later requests rely on view
    ' state to keep them.
    If Not IsPostBack Then
      ' The inline handler cancels the button's postback when confirmDelete returns false.
      deleteAll.Attributes.Add("onclick", "if (!confirmDelete()) return false;")
      deleteAll.Text = Resources.WebAdmin.DeleteAll
      chkAddSafeSender.Text = Resources.WebAdmin.AddSafeSender

      SetupGrid()
    End If

    Dim PageClientScript As ClientScriptManager = Page.ClientScript

    ' Each script block is registered under this control's type and a fixed key, so several
    ' instances on one page emit it once.
    If Not PageClientScript.IsClientScriptBlockRegistered(Me.GetType(), "ConfirmScript") Then
      Dim sbClick As New StringBuilder
      sbClick.Append("<script type=""text/javascript"">" & vbCrLf)
      sbClick.Append("    function confirmDelete() " & vbCrLf)
      sbClick.Append("    { " & vbCrLf)
      sbClick.Append("      return allowPostback(confirm('" + Resources.WebAdmin.DeleteConfirm + "'));" & vbCrLf)
      sbClick.Append("    } " & vbCrLf)
      sbClick.Append("    function allowPostback(v)" & vbCrLf)
      sbClick.Append("    { " & vbCrLf)
      ' In browsers exposing document.all, the pending event is cancelled as well, so a declined
      ' confirm also stops the submit.
      sbClick.Append("       if (!v && document.all) event.returnValue = false;" & vbCrLf)
      sbClick.Append("       return v;" & vbCrLf)
      sbClick.Append("    } " & vbCrLf)
      sbClick.Append("  </script>" & vbCrLf)
      PageClientScript.RegisterClientScriptBlock(Me.GetType(), "ConfirmScript", sbClick.ToString(), False)
    End If
    ' Inside a web part the data is loaded on every request. Otherwise the parent must contain a
    ' ComponentArt CallBack named Callback1, which the generated selector function drives.
    If TypeOf Me.Parent Is GenericWebPart Then
      UpdateGrid()
    Else
      MyCallBack = CType(Me.Parent.FindControl("Callback1"), ComponentArt.Web.UI.CallBack)
      If Not PageClientScript.IsClientScriptBlockRegistered(Me.GetType(), "UserCallbackScript") Then
        Dim sbClick As New StringBuilder
        sbClick.Append("<script type=""text/javascript"">" & vbCrLf)
        ' Admin pages (path containing "/admin/", compared in lower case) get selectSite and other
        ' pages get selectUser. Either one passes the selected option's value to the CallBack.
        If My.Request.Url.AbsolutePath.ToLower.IndexOf("/admin/") > -1 Then
          sbClick.Append("    function selectSite(param) " & vbCrLf)
        Else
          sbClick.Append("    function selectUser(param) " & vbCrLf)
        End If
        sbClick.Append("    { " & vbCrLf)
        sbClick.Append("    var userId = param.options[param.selectedIndex].value; " & vbCrLf)
        sbClick.Append("      " & MyCallBack.ClientObjectId & ".Callback(userId); " & vbCrLf)
        sbClick.Append("    } " & vbCrLf)
        sbClick.Append("  </script>" & vbCrLf)
        PageClientScript.RegisterClientScriptBlock(Me.GetType(), "UserCallbackScript", sbClick.ToString(), False)
      End If
    End If

    If Not PageClientScript.IsClientScriptBlockRegistered(Me.GetType(), "RefreshGrid") Then
      Dim sbClick As New StringBuilder
      sbClick.Append("<script type=""text/javascript"">" & vbCrLf)
      sbClick.Append("    function RefreshGrid()" & vbCrLf)
      sbClick.Append("    { " & vbCrLf)
      sbClick.Append("    " & Me.Grid1.ClientObjectId & ".Callback();" & vbCrLf)
      sbClick.Append("    } " & vbCrLf)
      sbClick.Append("  </script>" & vbCrLf)
      PageClientScript.RegisterClientScriptBlock(Me.GetType(), "RefreshGrid", sbClick.ToString(), False)
    End If
    If Not PageClientScript.IsClientScriptBlockRegistered(Me.GetType(), "Row_js") Then
      Dim sbClick As New StringBuilder
      sbClick.Append("<script type=""text/javascript"">" & vbCrLf)
      sbClick.Append("    function deleteMsg(rowId)" & vbCrLf)
      sbClick.Append("    { " & vbCrLf)
      sbClick.Append("        " & Me.Grid1.ClientObjectId & ".Delete(" & Me.Grid1.ClientObjectId & ".GetRowFromClientId(rowId));" & vbCrLf)
      sbClick.Append("    } " & vbCrLf)
      sbClick.Append("" & vbCrLf)
      sbClick.Append("    function onDelete(item)" & vbCrLf)
      sbClick.Append("    { " & vbCrLf)
      sbClick.Append("        return true;" & vbCrLf)
      sbClick.Append("    } " & vbCrLf)
      sbClick.Append("" & vbCrLf)
      sbClick.Append("    function releaseMsg(rowId)" & vbCrLf)
      sbClick.Append("    { " & vbCrLf)
      sbClick.Append("        var doSafeList = document.getElementById('" & chkAddSafeSender.ClientID & "');" & vbCrLf)
      sbClick.Append("        var gridRow = " & Me.Grid1.ClientObjectId & ".GetRowFromClientId(rowId);" & vbCrLf)
      sbClick.Append("        var senderName = gridRow.GetMember('sender').Value;" & vbCrLf)
      ' Sends "rowId,checked,sender" through the page callback to RaiseCallbackEvent. onRelease is
      ' the completion handler, and it refreshes the grid.
      sbClick.Append("        UseCallback(rowId + ',' + doSafeList.checked + ',' + senderName, """");" & vbCrLf)
      sbClick.Append("    } " & vbCrLf)
      sbClick.Append("" & vbCrLf)
      ' GetCallbackEventReference produces the script call that posts arg to this control's
      ' ICallbackEventHandler.
      Dim js As String = PageClientScript.GetCallbackEventReference(Me, "arg", "onRelease", "context")
      sbClick.Append("    function UseCallback(arg, context)" & vbCrLf)
      sbClick.Append("    { " & vbCrLf)
      sbClick.Append("        " & js & ";" & vbCrLf)
      sbClick.Append("    } " & vbCrLf)
      sbClick.Append("" & vbCrLf)
      sbClick.Append("    function onRelease(arg, context)" & vbCrLf)
      sbClick.Append("    { " & vbCrLf)
      sbClick.Append("        " & Me.Grid1.ClientObjectId & ".Callback();" & vbCrLf)
      sbClick.Append("    } " & vbCrLf)
      sbClick.Append("" & vbCrLf)
      sbClick.Append("    function ShowContextMenu(item, column, evt)" & vbCrLf)
      sbClick.Append("    { " & vbCrLf)
      sbClick.Append("       " & Me.GridContextMenu.ClientObjectId & ".ShowContextMenu(evt); " & vbCrLf)
      ' The clicked grid item is stored on the menu as ContextData. Returning false suppresses the
      ' browser's own context menu.
      sbClick.Append("       " & Me.GridContextMenu.ClientObjectId & ".ContextData = item; " & vbCrLf)
      sbClick.Append("       return false;" & vbCrLf)
      sbClick.Append("    } " & vbCrLf)
      sbClick.Append("" & vbCrLf)
      sbClick.Append("  </script>" & vbCrLf)

      PageClientScript.RegisterClientScriptBlock(Me.GetType(), "Row_js", sbClick.ToString(), False)
    End If
    If Not PageClientScript.IsClientScriptBlockRegistered(Me.GetType(), "ShowMessage") Then
      Dim sbClick As New StringBuilder
      sbClick.Append("<script type=""text/javascript"">" & vbCrLf)
      sbClick.Append("    function ShowMessage(URL) " & vbCrLf)
      sbClick.Append("    { " & vbCrLf)
      sbClick.Append("    day = new Date();" & vbCrLf)
      ' A millisecond timestamp gives each popup a distinct window name, so every call opens a new
      ' window. It also gives a distinct global variable, page<id>, created through eval.
      sbClick.Append("    id = day.getTime();" & vbCrLf)
      sbClick.Append("    eval(""page"" + id + "" = window.open(URL, '"" + id + ""', 'toolbar=0,scrollbars=1,location=0,statusbar=0,menubar=0,resizable=0,width=730,height=600');"");" & vbCrLf)
      sbClick.Append("    } " & vbCrLf)
      sbClick.Append("  </script>" & vbCrLf)

      PageClientScript.RegisterClientScriptBlock(Me.GetType(), "ShowMessage", sbClick.ToString(), False)
    End If
    ' On postbacks, binding is left to the grid's NeedDataSource and NeedRebind events.
    If Not IsPostBack Then
      UpdateGrid()
      Grid1.DataBind()
    End If
  End Sub

  ''' <summary>
  ''' Marks the message as deleted through the message table's status rather than removing the row
  ''' here. The msgID cell must hold GUID text.
  ''' </summary>
  Protected Sub Grid1_DeleteCommand(sender As Object, e As ComponentArt.Web.UI.GridItemEventArgs) Handles Grid1.DeleteCommand
    Dim itemtd As GridItem = Nothing
    itemtd = e.Item
    Dim msgta As New SpamCenterDSTableAdapters.MessagesTableAdapter
    msgta.UpdateMessageDeletedStatus(True, New Guid(itemtd("msgID").ToString))
  End Sub

  ''' <summary>
  ''' Binds with whatever DataSource is current; OnNeedDataSource supplies it through UpdateGrid.
  ''' </summary>
  Public Sub OnNeedRebind(ByVal sender As Object, ByVal oArgs As EventArgs) Handles Grid1.NeedRebind
    Grid1.DataBind()
  End Sub 'OnNeedRebind

  Public Sub OnNeedDataSource(ByVal sender As Object, ByVal oArgs As EventArgs) Handles Grid1.NeedDataSource
    UpdateGrid()
  End Sub

  Public Sub OnPageChanged(ByVal sender As Object, ByVal oArgs As GridPageIndexChangedEventArgs) Handles Grid1.PageIndexChanged
    ' This handler and the sort, filter and group handlers below only store the requested state on
    ' the grid. Loading and binding happen through the NeedDataSource and NeedRebind handlers.
    Grid1.CurrentPageIndex = oArgs.NewIndex
  End Sub 'OnPageChanged

  Public Sub OnSort(ByVal sender As Object, ByVal oArgs As GridSortCommandEventArgs) Handles Grid1.SortCommand
    Grid1.Sort = oArgs.SortExpression
  End Sub 'OnSort

  Public Sub OnFilter(ByVal sender As Object, ByVal oArgs As GridFilterCommandEventArgs) Handles Grid1.FilterCommand
    Grid1.Filter = oArgs.FilterExpression
  End Sub 'OnFilter

  Public Sub OnGroup(ByVal sender As Object, ByVal oArgs As GridGroupCommandEventArgs) Handles Grid1.GroupCommand
    Grid1.GroupBy = oArgs.GroupExpression
  End Sub 'OnGroup
  Private Sub SetupGrid()
    ' Columns are addressed by position, so indexes 3 to 6 must stay the sender, subject, received
    ' and actions columns of level 0.
    Grid1.Levels(0).Columns(3).HeadingText = Resources.WebAdmin.Sender
    Grid1.Levels(0).Columns(4).HeadingText = Resources.WebAdmin.Subject
    Grid1.Levels(0).Columns(5).HeadingText = Resources.WebAdmin.Received
    ' Combines the current culture's short date and time patterns; for en-US that gives "M/d/yyyy
    ' h:mm tt".
    Grid1.Levels(0).Columns(5).FormatString = CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern & " " & CultureInfo.CurrentCulture.DateTimeFormat.ShortTimePattern
    Grid1.Levels(0).Columns(6).HeadingText = Resources.WebAdmin.Actions
    Grid1.SearchText = Resources.WebAdmin.Search & ":"
    Grid1.GroupingNotificationText = Resources.WebAdmin.Grid_GroupText
    ' Page size comes from the user's profile setting GridItems.
    Grid1.PageSize = Profile.GridItems
    Grid1.EmptyGridText = Resources.WebAdmin.NoMessages
    ' The menu items are found by the ids "Release" and "Delete". Their Value, not their
    ' translated Text, is what GridContextMenu_ItemSelected tests.
    Dim MyMenuItem As ComponentArt.Web.UI.MenuItem = GridContextMenu.FindItemById("Release")
    MyMenuItem.Text = Resources.WebAdmin.Release
    MyMenuItem = GridContextMenu.FindItemById("Delete")
    MyMenuItem.Text = Resources.WebAdmin.Delete
  End Sub

  ''' <summary>
  ''' Loads the messages of UserToShow and sets the "now viewing" caption. It sets DataSource but
  ''' does not bind, so each caller decides when to call DataBind.
  ''' </summary>
  Sub UpdateGrid()
    Dim ta As New SpamCenterDSTableAdapters.GetSiteMessagesTableAdapter
    Dim dt As New SpamCenterDS.GetSiteMessagesDataTable
    ' Any ShowAll query parameter, whatever its value, switches to the all-messages query.
    If My.Request.QueryString("ShowAll") Is Nothing Then
      dt = ta.GetDataByUserID(UserToShow)
    Else
      dt = ta.GetAllMessagesByUserId(UserToShow)
    End If
    Dim mu As MembershipUser = Membership.GetUser(UserToShow)
    ' Membership.GetUser looks the user up by provider key. If no user is found, the caption is
    ' formatted with an empty email.
    nowViewing.Text = String.Format(Resources.WebAdmin.Quarantine_Viewing, If(mu Is Nothing, String.Empty, mu.Email))
    Grid1.DataSource = dt
  End Sub

  Protected Sub GridContextMenu_ItemSelected(sender As Object, e As ComponentArt.Web.UI.MenuItemEventArgs) Handles GridContextMenu.ItemSelected
    ' Acts on every selected row, not only the row that was right-clicked.
    Dim itemcol As GridItemCollection = Grid1.SelectedItems
    Trace.Write(itemcol.Count)
    For Each itemtd As GridItem In itemcol
      Dim MyGuid As Guid = New Guid(itemtd("msgID").ToString)
      ' The menu value is compared in lower case, so "Delete" and "delete" both match. Other
      ' values do nothing for that row.
      If e.Item.Value.ToLower = "delete" Then
        Dim mta As New SpamCenterDSTableAdapters.MessagesTableAdapter
        mta.UpdateMessageDeletedStatus(True, MyGuid)
      ElseIf e.Item.Value.ToLower = "release" Then
        Dim mta As New SpamCenterDSTableAdapters.MessagesTableAdapter
        ' Stamps the release time with the server's local Now before MailHelper releases the
        ' message.
        mta.UpdateMessageReleasedStatus(Now, MyGuid)
        Dim mh As New MailHelper
        mh.ReleaseMessage(MyGuid)
        ' Reads the server-side checkbox state posted with the request. One whitelist row is added
        ' per released item, so two selected messages from one sender add two rows.
        If chkAddSafeSender.Checked Then
          'Update the whitelist
          Dim wlta As New SpamCenterDSTableAdapters.WhiteListTableAdapter
          Dim wlt As New SpamCenterDS.WhiteListDataTable
          Dim whiteListRow As SpamCenterDS.WhiteListRow = wlt.NewWhiteListRow
          whiteListRow.id = System.Guid.NewGuid
          whiteListRow.userID = UserToShow
          whiteListRow.address = itemtd("sender").ToString
          wlt.AddWhiteListRow(whiteListRow)
          wlta.Update(wlt)
        End If
      End If
    Next
    ' Reload and rebind so deleted or released rows disappear from the grid.
    UpdateGrid()
    Grid1.DataBind()
  End Sub

  Protected Sub rssButton_Click(sender As Object, e As System.Web.UI.ImageClickEventArgs) Handles rssButton.Click
    ' Sends the browser to the feed for the user being viewed, the same URL that Page_Load
    ' advertises in the page head.
    Response.Redirect("~/rss.aspx?User=" & UserToShow.ToString)
  End Sub

  Protected Sub deleteAll_Click(sender As Object, e As System.EventArgs) Handles deleteAll.Click
    Dim ta As New SpamCenterDSTableAdapters.QueriesTableAdapter
    ' Removes all of UserToShow's messages in one query, then reloads the now-empty grid.
    ta.DeleteUserMessages(UserToShow)
    UpdateGrid()
    Grid1.DataBind()
  End Sub
End Class
