Imports ComponentArt.Web.UI
Imports Welrarel.Email.Inbound
Imports SpamCenterDSTableAdapters
Imports System.Text.RegularExpressions
Imports System.Web.Security
Imports System.Web.UI

Partial Public Class admin_viewmsg
    Inherits BasePage
    Implements System.Web.UI.ICallbackEventHandler, System.Web.SessionState.IRequiresSessionState

#Region " Web Form Designer Generated Code "

    ''' <summary>
    ''' Menu1_ItemSelected dispatches on the item's ID string rather than on these fields, so the
    ''' IDs "mnuDelete" and "mnuRelease" must match the IDs that LoadResources looks up.
    ''' </summary>
    Protected WithEvents CloseWindow As ComponentArt.Web.UI.MenuItem
    Protected WithEvents File As ComponentArt.Web.UI.MenuItem
    Protected WithEvents AddSenderBlocked As ComponentArt.Web.UI.MenuItem
    Protected WithEvents AddSenderSafe As ComponentArt.Web.UI.MenuItem
    Protected WithEvents AddSenderDomain As ComponentArt.Web.UI.MenuItem
    Protected WithEvents JunkEmail As ComponentArt.Web.UI.MenuItem
    Protected WithEvents mnuRelease As ComponentArt.Web.UI.MenuItem
    Protected WithEvents mnuDelete As ComponentArt.Web.UI.MenuItem
    Protected WithEvents Actions As ComponentArt.Web.UI.MenuItem
    Protected WithEvents ShowHelp As ComponentArt.Web.UI.MenuItem
    Protected WithEvents Help As ComponentArt.Web.UI.MenuItem
    Protected WithEvents Menu1 As ComponentArt.Web.UI.Menu
    Protected WithEvents Delete As System.Web.UI.WebControls.ImageButton
    Protected WithEvents Release As System.Web.UI.WebControls.ImageButton
    Protected WithEvents Image1 As System.Web.UI.WebControls.Image
    Protected WithEvents lblFrom As System.Web.UI.WebControls.Label
    Protected WithEvents txtFrom As System.Web.UI.WebControls.Label
    Protected WithEvents lblSpamScore As System.Web.UI.WebControls.Label
    Protected WithEvents imgSCL As System.Web.UI.WebControls.Image
    Protected WithEvents lblTo As System.Web.UI.WebControls.Label
    Protected WithEvents txtTo As System.Web.UI.WebControls.Label
    Protected WithEvents lblDate As System.Web.UI.WebControls.Label
    Protected WithEvents txtDate As System.Web.UI.WebControls.Label
    Protected WithEvents lblSubject As System.Web.UI.WebControls.Label
    Protected WithEvents txtSubject As System.Web.UI.WebControls.Label
    Protected WithEvents chkShowImages As System.Web.UI.WebControls.CheckBox
    Protected WithEvents chkAddSafeSender As System.Web.UI.WebControls.CheckBox
    Protected WithEvents Literal1 As System.Web.UI.WebControls.Literal
    Protected WithEvents Panel2 As System.Web.UI.WebControls.Panel
    Protected WithEvents btnClose As System.Web.UI.WebControls.Button
    ''' <summary>
    ''' DeleteMessage and ReleaseMessage compare this to the exact text "false". Any other value,
    ''' including an empty one, makes the closing script also call RefreshGrid on the opener window.
    ''' </summary>
    Protected WithEvents FromGrid As System.Web.UI.WebControls.HiddenField
    ''' <summary>
    ''' Holds the message Guid as text. ReleaseMessage parses it back with New Guid, so it must hold
    ''' a well-formed Guid when Release is posted.
    ''' </summary>
    Protected WithEvents itemID As System.Web.UI.WebControls.HiddenField
    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

#End Region

    ''' <summary>
    ''' Filled again by Page_Load on every request. The callback and the delete path read MessageDT
    ''' directly, so they depend on Page_Load having loaded it earlier in the same request.
    ''' </summary>
    Dim MsgID As Guid
    Dim MessageDT As SpamCenterDS.MessagesDataTable

    ''' <summary>
    ''' Set by RaiseCallbackEvent and returned by GetCallbackResult. It stays Nothing when the
    ''' argument matches no case.
    ''' </summary>
    Dim _callbackResult As String

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Labels are localized before the msgID check, so the page is labelled even when no message is
    ''' shown.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadResources()
        If Request.QueryString("msgID") Is Nothing Then
            NoMessageToView()
            Exit Sub
        End If
        ' New Guid throws a FormatException if the query value is not a well-formed Guid.
        MsgID = New Guid(Request.QueryString("msgID"))
        MessageDT = GetMessage(MsgID)
        ' An ID that matches no stored message gets the same empty view as a missing ID.
        If MessageDT.Rows.Count = 0 Then
            NoMessageToView()
        Else
            ' The ID is stored in a hidden field so that ReleaseMessage can read it back from the
            ' posted form.
            itemID.Value = MsgID.ToString
            ShowMessage(CType(MessageDT.Rows(0), SpamCenterDS.MessagesRow))
        End If
    End Sub

    Public Function GetCallbackResult() As String _
        Implements System.Web.UI.ICallbackEventHandler.GetCallbackResult
        Return _callbackResult
    End Function

    ''' <summary>
    ''' The client callback sends one of three action names. Any other string leaves _callbackResult
    ''' untouched, and the page returns that value to the client.
    ''' </summary>
    Public Sub RaiseCallbackEvent(ByVal eventArgument As String) _
        Implements System.Web.UI.ICallbackEventHandler.RaiseCallbackEvent
        Select Case eventArgument
            Case "addBlocked"
                Dim BLA As New BlackListTableAdapter
                Dim Mes As SpamCenterDS.MessagesRow
                Mes = MessageDT.Rows(0)
                BLA.addBlackListSender(Mes.userID, Mes.sender, Nothing)
                ' The sender is HTML-encoded because the formatted text is returned to the browser
                ' and may be inserted into the page there.
                _callbackResult = String.Format(Resources.WebAdmin.BlockedSenderAdded, Server.HtmlEncode(Mes.sender))
            Case "addSafe"
                Dim WLA As New WhiteListTableAdapter
                Dim Mes As SpamCenterDS.MessagesRow
                Mes = MessageDT.Rows(0)
                WLA.addWhiteListSender(Mes.userID, Mes.sender, Nothing)
                _callbackResult = String.Format(Resources.WebAdmin.SafeSenderAdded, Server.HtmlEncode(Mes.sender))
            Case "addSafeDomain"
                Dim WLA As New WhiteListTableAdapter
                Dim Mes As SpamCenterDS.MessagesRow
                Mes = MessageDT.Rows(0)
                ' Only the Domain value from Mailbox's parse of the sender is stored. It uses the
                ' same adapter call as a single address, so the whole domain goes on the user's
                ' safe list.
                Dim Mail As New Mailbox(Mes.sender)
                WLA.addWhiteListSender(Mes.userID, Mail.Domain, Nothing)
                _callbackResult = String.Format(Resources.WebAdmin.SafeSenderAdded, Server.HtmlEncode(Mail.Domain))
        End Select
    End Sub

    Private Sub LoadResources()
        Delete.ToolTip = Resources.WebAdmin.Delete
        Release.ToolTip = Resources.WebAdmin.Release

        chkAddSafeSender.Text = Resources.WebAdmin.AddSafeSender
        chkShowImages.Text = Resources.WebAdmin.ViewMessage_ShowImages
        ' Each caption gets a trailing colon, so a resource "Date" shows as "Date:".
        lblDate.Text = Resources.WebAdmin.Date & ":"
        lblFrom.Text = Resources.WebAdmin.From & ":"
        lblTo.Text = Resources.WebAdmin.To & ":"
        lblSpamScore.Text = Resources.WebAdmin.Spam_Score & ":"
        lblSubject.Text = Resources.WebAdmin.Subject & ":"
        chkShowImages.ToolTip = Resources.WebAdmin.ViewMessage_Tooltip

        btnClose.Text = Resources.WebAdmin.Close_Window

        Me.Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.ViewMessage

        Dim item As NavigationNode
        item = Menu1.FindItemById("File")
        item.Text = Resources.Menus.File

        item = Menu1.FindItemById("CloseWindow")
        item.Text = Resources.Menus.CloseWindow

        item = Menu1.FindItemById("Actions")
        item.Text = Resources.WebAdmin.Actions

        item = Menu1.FindItemById("JunkEmail")
        item.Text = Resources.Menus.JunkEmail

        item = Menu1.FindItemById("AddSenderBlocked")
        item.Text = Resources.Menus.AddSenderBlockedSenderList

        item = Menu1.FindItemById("AddSenderSafe")
        item.Text = Resources.Menus.AddSenderSafeSenderList

        item = Menu1.FindItemById("AddSenderDomain")
        item.Text = Resources.Menus.AddSendersDomainSafeSender

        item = Menu1.FindItemById("mnuRelease")
        item.Text = Resources.WebAdmin.Release

        item = Menu1.FindItemById("mnuDelete")
        item.Text = Resources.WebAdmin.Delete

        item = Menu1.FindItemById("Help")
        item.Text = Resources.Menus.Help

        item = Menu1.FindItemById("ShowHelp")
        item.Text = Resources.Menus.ShowHelp
    End Sub

    ''' <summary>
    ''' Header fields are filled first, then the body is built and filtered into Literal1.
    ''' </summary>
    Private Sub ShowMessage(ByVal Message As SpamCenterDS.MessagesRow)
        txtSubject.Text = Server.HtmlEncode(Message.subject)
        ' The SCL value picks the image file directly. For example, SCL 7 gives
        ' "~/library/images/7.gif".
        imgSCL.ImageUrl = "~/library/images/" & Message.SCL & ".gif"
        imgSCL.ToolTip = "SCL: " & Message.SCL
        txtFrom.Text = Server.HtmlEncode(Message.sender)
        ' The To field shows the email of the user who owns the message, looked up by userID, not
        ' a recipient taken from the message headers.
        Dim User As MembershipUser = Membership.GetUser(Message.userID)
        txtTo.Text = User.Email
        ' The long date and short time patterns of the current culture are joined with a space.
        ' Under en-US this gives something like "Monday, March 3, 2008 4:05 PM".
        txtDate.Text = Format(Message.receivedDate, _
          System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.LongDatePattern & " " & _
          System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortTimePattern)

        Dim msg As New Global.Message(Message.message, True)

        ' With no HTML part, the text body is encoded. Its angle brackets become entities, so the
        ' tag-stripping regexes below find nothing in it. An HTML body is passed through
        ' user_viewmsg.RemoveActiveContent instead.
        If msg.HTMLBody = "" Then
            Literal1.Text = Server.HtmlEncode(msg.TextBody)
            Trace.Warn(msg.TextBody)
        Else
            Literal1.Text = user_viewmsg.RemoveActiveContent(msg.HTMLBody)
        End If
        ' On any request where the box is unchecked, each img, object or script tag, opening or
        ' closing, is replaced by a bracketed localized word. The lazy match stops at the first
        ' ">", so <img src="a.gif" /> becomes "[" plus the Image resource plus "]".
        If chkShowImages.Checked = False Then
            Literal1.Text = Regex.Replace(Literal1.Text, "<(\/{0,1})img(.|[\n\r])*?(\/{0,1})\>", "[" & Resources.WebAdmin.Image & "]", RegexOptions.IgnoreCase)
            Literal1.Text = Regex.Replace(Literal1.Text, "<(\/{0,1})object(.|[\n\r])*?(\/{0,1})\>", "[" & Resources.WebAdmin.Object & "]", RegexOptions.IgnoreCase)
            Literal1.Text = Regex.Replace(Literal1.Text, "<(\/{0,1})script(.|[\n\r])*?(\/{0,1})\>", "[" & Resources.WebAdmin.Script & "]", RegexOptions.IgnoreCase)
        End If
    End Sub

    ''' <summary>
    ''' The rows come from the adapter's GetDataByViewMessage query for this one ID. Callers treat
    ''' zero rows as "no message".
    ''' </summary>
    Private Function GetMessage(ByVal MsgID As Guid) As SpamCenterDS.MessagesDataTable
        Dim msgTa As New SpamCenterDSTableAdapters.MessagesTableAdapter
        Return msgTa.GetDataByViewMessage(MsgID)
    End Function

    ''' <summary>
    ''' Disables the actions and hides the header fields, so the page shows only the "no message"
    ''' text.
    ''' </summary>
    Private Sub NoMessageToView()
        Literal1.Text = "<strong>" & Resources.WebAdmin.NoMessage & "</strong>"
        Delete.Enabled = False
        Release.Enabled = False
        chkAddSafeSender.Visible = False
        chkShowImages.Visible = False
        txtDate.Visible = False
        txtFrom.Visible = False
        imgSCL.Visible = False
        txtSubject.Visible = False
    End Sub

    Protected Sub Release_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles Release.Click
        ReleaseMessage()
    End Sub

    Protected Sub Delete_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles Delete.Click
        DeleteMessage()
    End Sub

    ''' <summary>
    ''' Rows are flagged as deleted rather than removed. Update then writes the changed flag back
    ''' through the adapter.
    ''' </summary>
    Private Sub DeleteMessage()
        Dim MsgTa = New SpamCenterDSTableAdapters.MessagesTableAdapter
        For Each item As SpamCenterDS.MessagesRow In MessageDT
            item.deleted = True
        Next
        MsgTa.Update(MessageDT)
        Dim cs As ClientScriptManager = Page.ClientScript

        ' Opened on its own, the window just closes. Opened from the grid, it first asks the
        ' opener to refresh so the deleted message disappears from the list.
        If FromGrid.Value = "false" Then
            cs.RegisterStartupScript(Me.GetType, "closeScript", "<script language=JavaScript>window.close()</script>")
        Else
            cs.RegisterStartupScript(Me.GetType, "closeScript", "<script language=JavaScript>window.opener.execScript(""RefreshGrid()"",""JavaScript"");window.close()</script>")
        End If
    End Sub

    ''' <summary>
    ''' The release uses the ID from the hidden field, not MsgID, so it works from the posted form
    ''' value.
    ''' </summary>
    Private Sub ReleaseMessage()
        Dim helper As New MailHelper
        helper.ReleaseMessage(New Guid(itemID.Value))
        ' The safe-sender row is added through a fresh DataTable, and Update inserts it. This
        ' differs from the callback's addWhiteListSender path: the user comes from UserToShow
        ' rather than from the message row.
        If chkAddSafeSender.Checked Then
            Dim WLTA As New WhiteListTableAdapter
            Dim WLdt As New SpamCenterDS.WhiteListDataTable
            Dim dr As SpamCenterDS.WhiteListRow = WLdt.NewWhiteListRow
            dr.id = Guid.NewGuid
            dr.userID = UserToShow
            ' ShowMessage HTML-encoded the sender into txtFrom, so decoding it here restores the
            ' raw address before it is saved.
            dr.address = Server.HtmlDecode(txtFrom.Text)
            WLdt.AddWhiteListRow(dr)
            WLTA.Update(WLdt)
        End If

        Dim cs As ClientScriptManager = Page.ClientScript

        If FromGrid.Value = "false" Then
            cs.RegisterStartupScript(Me.GetType, "closeScript", "<script language=JavaScript>window.close()</script>")
        Else
            cs.RegisterStartupScript(Me.GetType, "closeScript", "<script language=JavaScript>window.opener.execScript(""RefreshGrid()"",""JavaScript"");window.close()</script>")
        End If
    End Sub

    ''' <summary>
    ''' Menu choices reuse the same routines as the image buttons. Any other item ID does nothing on
    ''' the server.
    ''' </summary>
    Protected Sub Menu1_ItemSelected(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.MenuItemEventArgs) Handles Menu1.ItemSelected
        If e.Item.ID = "mnuDelete" Then
            DeleteMessage()
        ElseIf e.Item.ID = "mnuRelease" Then
            ReleaseMessage()
        End If
    End Sub
End Class
