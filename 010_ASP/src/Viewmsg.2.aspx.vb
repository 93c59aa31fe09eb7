Imports System.Text.RegularExpressions
Imports System.Web.Security

Partial Class user_viewmsg
    Inherits BasePage
    Implements System.Web.UI.ICallbackEventHandler

    ''' <summary>
    ''' Both fields are filled in Page_Load on every request that carries msgID, so the callback,
    ''' click and menu handlers can read MessageDT only because Load runs before them.
    ''' </summary>
    Private MsgID As Guid
	Private MessageDT As SpamCenterDS.MessagesDataTable
    ''' <summary>
    ''' RaiseCallbackEvent sets this and GetCallbackResult returns it to the client. An unrecognised
    ''' callback argument leaves it Nothing.
    ''' </summary>
    Private _callbackResult As String

    Public Sub New()
        AddHandler Load, AddressOf Page_Load
    End Sub

    ''' <summary>
    ''' Resources load first, so the labels are localised even when there is no message. A missing
    ''' msgID ends at NoMessageToView, and only the first returned row is ever shown.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadResources()
        If Request.QueryString("msgID") Is Nothing Then
            NoMessageToView()
            Exit Sub
        End If
        ' New Guid throws if the query value is not in a GUID format, and nothing here catches
        ' that.
        MsgID = New Guid(Request.QueryString("msgID"))
        MessageDT = GetMessage(MsgID)
        If MessageDT.Rows.Count = 0 Then
            NoMessageToView()
        Else
            ' The id is kept in the hidden field so ReleaseMessage can read it back on postback.
            itemID.Value = MsgID.ToString
            ShowMessage(CType(MessageDT.Rows(0), SpamCenterDS.MessagesRow))
        End If
    End Sub

    Public Function GetCallbackResult() As String Implements System.Web.UI.ICallbackEventHandler.GetCallbackResult
        Return _callbackResult
    End Function

    ''' <summary>
    ''' Each case reads MessageDT.Rows(0), so a callback needs a msgID that returned at least one
    ''' row. The sender is HTML-encoded before it goes into the result string that the client
    ''' receives.
    ''' </summary>
    Public Sub RaiseCallbackEvent(ByVal eventArgument As String) Implements System.Web.UI.ICallbackEventHandler.RaiseCallbackEvent

        Select Case eventArgument
            Case "addBlocked"
                Dim BlackTA As New SpamCenterDSTableAdapters.BlackListTableAdapter
                Dim MsgRow As SpamCenterDS.MessagesRow
                Dim ID As Guid
                MsgRow = CType(MessageDT.Rows(0), SpamCenterDS.MessagesRow)
                BlackTA.addBlackListSender(MsgRow.userID, MsgRow.sender, ID)
                _callbackResult = String.Format(Resources.WebAdmin.BlockedSenderAdded, Server.HtmlEncode(MsgRow.sender))
            Case "addSafe"

                Dim WhiteTA As New SpamCenterDSTableAdapters.WhiteListTableAdapter
                Dim MsgRow As SpamCenterDS.MessagesRow
                Dim ID As Guid
                MsgRow = CType(MessageDT.Rows(0), SpamCenterDS.MessagesRow)
                WhiteTA.addWhiteListSender(MsgRow.userID, MsgRow.sender, ID)

                _callbackResult = String.Format(Resources.WebAdmin.SafeSenderAdded, Server.HtmlEncode(MsgRow.sender))
            Case "addSafeDomain"
                Dim WhiteTA As New SpamCenterDSTableAdapters.WhiteListTableAdapter
                Dim MsgRow As SpamCenterDS.MessagesRow
                Dim ID As Guid
                MsgRow = CType(MessageDT.Rows(0), SpamCenterDS.MessagesRow)
                ' Only the Domain value from Mailbox is added to the safe list, not the full
                ' sender address.
                Dim Domain As New Mailbox(MsgRow.sender)
                WhiteTA.addWhiteListSender(MsgRow.userID, Domain.Domain, ID)

                _callbackResult = String.Format(Resources.WebAdmin.SafeSenderAdded, Server.HtmlEncode(Domain.Domain))
            Case Else

        End Select

    End Sub

    Private Sub LoadResources()
        Delete.ToolTip = Resources.WebAdmin.Delete
        Release.ToolTip = Resources.WebAdmin.Release
        chkAddSafeSender.Text = Resources.WebAdmin.AddSafeSender
        chkShowImages.Text = Resources.WebAdmin.ViewMessage_ShowImages
        lblDate.Text = Resources.WebAdmin.Date & ":"
        lblFrom.Text = Resources.WebAdmin.From & ":"
        lblTo.Text = Resources.WebAdmin.To & ":"
        lblSpamScore.Text = Resources.WebAdmin.Spam_Score & ":"
        lblSubject.Text = Resources.WebAdmin.Subject & ":"
        chkShowImages.ToolTip = Resources.WebAdmin.ViewMessage_Tooltip
        btnClose.Text = Resources.WebAdmin.Close_Window
		Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.ViewMessage

        ' Every ID looked up here must exist in Menu1, because the Text assignment runs on
        ' whatever FindItemById returns. mnuDelete and mnuRelease are also matched in
        ' Menu1_ItemSelected.
        Dim i As ComponentArt.Web.UI.MenuItem
        i = Menu1.FindItemById("File")
        i.Text = Resources.Menus.File
        i = Menu1.FindItemById("CloseWindow")
        i.Text = Resources.Menus.CloseWindow

        i = Menu1.FindItemById("Actions")
        i.Text = Resources.WebAdmin.Actions
        i = Menu1.FindItemById("JunkEmail")
        i.Text = Resources.Menus.JunkEmail
        i = Menu1.FindItemById("AddSenderBlocked")
        i.Text = Resources.Menus.AddSenderBlockedSenderList
        i = Menu1.FindItemById("AddSenderSafe")
        i.Text = Resources.Menus.AddSenderSafeSenderList
        i = Menu1.FindItemById("AddSenderDomain")
        i.Text = Resources.Menus.AddSendersDomainSafeSender
        i = Menu1.FindItemById("mnuRelease")
        i.Text = Resources.WebAdmin.Release
        i = Menu1.FindItemById("mnuDelete")
        i.Text = Resources.WebAdmin.Delete
        i = Menu1.FindItemById("Help")
        i.Text = Resources.Menus.Help
        i = Menu1.FindItemById("ShowHelp")
        i.Text = Resources.Menus.ShowHelp
    End Sub

    Private Sub ShowMessage(ByVal Message As SpamCenterDS.MessagesRow)
		' Show the message
		txtSubject.Text = Server.HtmlEncode(Message.subject)
		' The SCL value picks the image file name, so SCL 5 gives ~/library/images/5.gif.
		imgSCL.ImageUrl = "~/library/images/" & Message.SCL & ".gif"
		imgSCL.ToolTip = "SCL: " & Message.SCL
		txtFrom.Text = Server.HtmlEncode(Message.sender)
		' The To field shows the e-mail of the account that owns the message, looked up by userID.
		Dim User As MembershipUser = Membership.GetUser(Message.userID)
		txtTo.Text = User.Email
		' The pattern joins the current culture's long date and short time, for example "dddd,
		' MMMM d, yyyy h:mm tt" under en-US.
		txtDate.Text = Format(Message.receivedDate, System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.LongDatePattern & " " & System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortTimePattern)

		Dim m As New Message(Message.message, True)

		' A message with no HTML body shows its encoded text body. Otherwise the HTML body goes
		' through RemoveActiveContent.
		If m.HTMLBody = "" Then
			Literal1.Text = Server.HtmlEncode(m.TextBody)
            Trace.Warn(m.TextBody)
		Else
			Literal1.Text = RemoveActiveContent(m.HTMLBody)
		End If
		' Each tag is matched lazily up to its first '>', so <img src="a.gif"> becomes the
		' bracketed Image text. In the plain-text case the body is already encoded, so an encoded
		' &lt;img never matches.
		If chkShowImages.Checked = False Then
			Literal1.Text = Regex.Replace(Literal1.Text, "<(\/{0,1})img(.|[\n\r])*?(\/{0,1})\>", "[" & Resources.WebAdmin.Image & "]", RegexOptions.IgnoreCase)
			Literal1.Text = Regex.Replace(Literal1.Text, "<(\/{0,1})object(.|[\n\r])*?(\/{0,1})\>", "[" & Resources.WebAdmin.Object & "]", RegexOptions.IgnoreCase)
			Literal1.Text = Regex.Replace(Literal1.Text, "<(\/{0,1})script(.|[\n\r])*?(\/{0,1})\>", "[" & Resources.WebAdmin.Script & "]", RegexOptions.IgnoreCase)
		End If

	End Sub
	''' <summary>
	''' The passes run in order. Script blocks go with their content first, since pass two removes
	''' only the listed tags and would leave script text visible. Then on* attributes become a
	''' space, and URL attributes pass through CleanUrlAttribute. Finally, expression, behavior or
	''' -moz-binding before ':' or '(' becomes x. The lookbehind limits passes three to five to text
	''' inside an unclosed tag. For example, &lt;a href="javascript:go()" onclick="x()"&gt; becomes
	''' &lt;a href="#" &gt;.
	''' </summary>
	Friend Shared Function RemoveActiveContent(ByVal Html As String) As String
		Html = Regex.Replace(Html, "<script\b[\s\S]*?</script\s*>", "", RegexOptions.IgnoreCase)
		Html = Regex.Replace(Html, "</?(script|iframe|frame|frameset|object|embed|applet|meta|link|base|form)\b[^>]*>", "", RegexOptions.IgnoreCase)
		Html = Regex.Replace(Html, "(?<=<[^<>]*)[\s/""']on\w+\s*=\s*(""[^""]*""|'[^']*'|[^\s>]*)", " ", RegexOptions.IgnoreCase)
		Html = Regex.Replace(Html, "(?<=<[^<>]*)[\s/""'](href|src|action|background|dynsrc|lowsrc)\s*=\s*(""[^""]*""|'[^']*'|[^\s>]*)", New MatchEvaluator(AddressOf CleanUrlAttribute), RegexOptions.IgnoreCase)
		Html = Regex.Replace(Html, "(?<=<[^<>]*)(expression|behavior|-moz-binding)(\s*[:(])", "x$2", RegexOptions.IgnoreCase)
		Return Html
	End Function
	''' <summary>
	''' The value, still with its quotes, is entity-decoded and stripped of whitespace, control
	''' characters and quotes. So "&amp;#106;ava script:x" becomes javascript:x and is caught. A
	''' match is replaced by a space, the attribute name and ="#", which also replaces the separator
	''' character the pattern consumed.
	''' </summary>
	Private Shared Function CleanUrlAttribute(ByVal m As Match) As String
		Dim Url As String = Regex.Replace(HttpUtility.HtmlDecode(m.Groups(2).Value), "[\s\x00-\x1f""']", "")
		If Regex.IsMatch(Url, "^(javascript|vbscript|livescript):", RegexOptions.IgnoreCase) Then
			Return " " & m.Groups(1).Value & "=""#"""
		End If
		Return m.Value
	End Function
	''' <summary>
	''' The returned table may hold no rows; Page_Load checks for that.
	''' </summary>
	Private Function GetMessage(ByVal MsgID As Guid) As SpamCenterDS.MessagesDataTable
		Dim TA As New SpamCenterDSTableAdapters.MessagesTableAdapter
        Return TA.GetDataByViewMessage(MsgID)
	End Function
	''' <summary>
	''' Actions are disabled and fields hidden, while the header labels and txtTo keep their state.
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
    ''' This is a soft delete: rows are flagged and Update writes the change, so they stay in the
    ''' table.
    ''' </summary>
    Private Sub DeleteMessage()
        Dim TA As New SpamCenterDSTableAdapters.MessagesTableAdapter
        For Each MsgRow As SpamCenterDS.MessagesRow In MessageDT
            MsgRow.deleted = True
        Next

        TA.Update(MessageDT)

        Dim CS As System.Web.UI.ClientScriptManager = Page.ClientScript
        ' Only the exact string "false" skips calling RefreshGrid on the opener; any other value,
        ' including empty, refreshes it before closing.
        If FromGrid.Value = "false" Then
            cs.RegisterStartupScript(Me.GetType, "closeScript", "<script language=JavaScript>window.close()</script>")
        Else
            cs.RegisterStartupScript(Me.GetType, "closeScript", "<script language=JavaScript>window.opener.execScript(""RefreshGrid()"",""JavaScript"");window.close()</script>")
        End If
    End Sub

    Private Sub ReleaseMessage()
        Dim M As New MailHelper
        ' The id comes from the hidden field set in Page_Load, not from the MsgID field.
        M.ReleaseMessage(New Guid(itemID.Value))

		If chkAddSafeSender.Checked Then
			Dim whiteTA As New SpamCenterDSTableAdapters.WhiteListTableAdapter
			Dim whiteDT As New SpamCenterDS.WhiteListDataTable
			Dim whiteRow As SpamCenterDS.WhiteListRow
			whiteRow = whiteDT.NewWhiteListRow
			whiteRow.id = Guid.NewGuid
			' UserToShow comes from BasePage and sets which user's safe list receives the row.
			whiteRow.userID = UserToShow
			' Page_Load reruns ShowMessage before this click handler, so txtFrom holds the encoded
			' sender. Decoding it restores the raw address.
			whiteRow.address = Server.HtmlDecode(txtFrom.Text)
			whiteDT.AddWhiteListRow(whiteRow)
			whiteTA.Update(whiteDT)
		End If
        Dim CS As System.Web.UI.ClientScriptManager = Page.ClientScript
        If FromGrid.Value = "false" Then
            cs.RegisterStartupScript(Me.GetType, "closeScript", "<script language=JavaScript>window.close()</script>")
        Else
            cs.RegisterStartupScript(Me.GetType, "closeScript", "<script language=JavaScript>window.opener.execScript(""RefreshGrid()"",""JavaScript"");window.close()</script>")
        End If
    End Sub

    ''' <summary>
    ''' Menu Delete and Release call the same methods as the image buttons. Other item IDs do
    ''' nothing on the server.
    ''' </summary>
    Protected Sub Menu1_ItemSelected(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.MenuItemEventArgs) Handles Menu1.ItemSelected
        If e.Item.ID = "mnuDelete" Then
            DeleteMessage()
        ElseIf e.Item.ID = "mnuRelease" Then
            ReleaseMessage()
        End If
    End Sub

End Class
