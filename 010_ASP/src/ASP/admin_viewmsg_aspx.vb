' Builds the control tree of the admin message-view page. The tree has a head with title,
' stylesheet and script, then a form. The form holds a drop-down menu, Delete and Release image
' buttons, labels for sender, recipient, date and subject, a spam-score image, two option
' checkboxes, a body panel and two hidden fields. FrameworkInitialize drives everything: it points
' the page at the shared string resource, then __BuildControlTree calls one builder per element.
' Each builder stores its control in the same-named field, so the inherited page code can fill and
' read it. The shared fields are filled on first construction and reused by later instances, and
' the order of each AddParsedSubObject sequence is the render order.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP

    ''' <summary>
    ''' Request handler for the ~/admin/viewmsg.aspx path; it adds markup construction on top of
    ''' admin_viewmsg, whose same-named members receive every named control built below.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class admin_viewmsg_aspx
        Inherits admin_viewmsg
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Guards setup of the two shared fields below; once True, later instances reuse them
        ''' instead of rereading the resource and dependencies.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' String resource whose slices become large literal blocks; FrameworkInitialize must
        ''' attach it before any CreateResourceBasedLiteralControl call reads from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Dependency list for the markup and code files, attached to each instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Sets the virtual path on every instance, but only the first instance populates the
        ''' shared resource and dependency fields.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' Path the framework uses to identify this page and to resolve its relative and ~/
            ' URLs.
            Me.AppRelativeVirtualPath = "~/admin/viewmsg.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Upper bound 1 in Visual Basic gives two slots, indices 0 and 1.
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/viewmsg.aspx"
                dependencies(1) = "~/admin/viewmsg.aspx.vb"
                ' GetWrappedFileDependencies turns the two paths into the stored form that
                ' AddWrappedFileDependencies later attaches to each instance.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 is about 347 days (30000000 / 86400 ≈
            ' 347.2); it is assigned again on every construction.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False stops the page from binding Page_Load-style methods by their names, so
        ''' page events reach handlers only through explicit wiring.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Title element for the head; its text is added as a parsed literal child rather than
        ''' through a Text property.
        ''' </summary>
        Private Function __BuildControlTitle() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = CType(title, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("View Message"))
            Return title
        End Function

        ''' <summary>
        ''' Stylesheet link with a site-rooted href that is emitted as written; unlike the ~/ paths
        ''' further down, it is not resolved against the application root.
        ''' </summary>
        Private Function __BuildControlStyleLink() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "/spamcenter/library/styles/default.css"
            ' rel and type are set as raw attributes through IAttributeAccessor, so they render
            ' verbatim.
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Head order is title, stylesheet link, then a literal with the base script and inline
        ''' style; the inline body rule comes after the linked sheet, so it wins over
        ''' equal-specificity body rules there.
        ''' </summary>
        Private Function __BuildControlHead() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim title As HtmlTitle = __BuildControlTitle()
            Dim parser As IParserAccessor = CType(head, IParserAccessor)
            parser.AddParsedSubObject(title)
            Dim link As HtmlLink = __BuildControlStyleLink()
            parser.AddParsedSubObject(link)
            ' overflow:hidden on body removes the window scrollbars, so content taller than the
            ' window is clipped unless an inner element scrolls.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script src=""/spamcenter/library/scripts/base.js"" type=""text/javascript""></script>" & vbCrLf & "    <style type=""text/css"">" & vbCrLf & "        body" & vbCrLf & "        {" & vbCrLf & "          margin:0px;" & vbCrLf & "          overflow:hidden;" & vbCrLf & "        }" & vbCrLf & "    </style>" & vbCrLf))
            Return head
        End Function

        ''' <summary>
        ''' Look for the three top-level entries; File, Actions and Help reference its LookId
        ''' string, so renaming it here means changing those three items too.
        ''' </summary>
        Private Function __BuildControlTopItemLook() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "TopMenuItem"
            look.ExpandedCssClass = "TopMenuItemExpanded"
            look.HoverCssClass = "TopMenuItemHover"
            look.LabelPaddingBottom = New Unit(2.0, UnitType.Pixel)
            look.LabelPaddingLeft = New Unit(10.0, UnitType.Pixel)
            look.LabelPaddingRight = New Unit(10.0, UnitType.Pixel)
            look.LabelPaddingTop = New Unit(2.0, UnitType.Pixel)
            look.LookId = "TopItemLook"
            Return look
        End Function

        ''' <summary>
        ''' Applied through the menu's DefaultItemLookId to every item without its own LookId, and
        ''' also to the scroll arrows; its 20 by 18 pixel left-icon area holds the Release, Delete
        ''' and Show Help icons.
        ''' </summary>
        Private Function __BuildControlDefaultItemLook() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "MenuItem"
            look.ExpandedCssClass = "MenuItemHover"
            look.HoverCssClass = "MenuItemHover"
            look.LabelPaddingBottom = New Unit(4.0, UnitType.Pixel)
            look.LabelPaddingLeft = New Unit(10.0, UnitType.Pixel)
            look.LabelPaddingRight = New Unit(10.0, UnitType.Pixel)
            look.LabelPaddingTop = New Unit(3.0, UnitType.Pixel)
            look.LeftIconHeight = New Unit(18.0, UnitType.Pixel)
            look.LeftIconWidth = New Unit(20.0, UnitType.Pixel)
            look.LookId = "DefaultItemLook"
            Return look
        End Function

        ''' <summary>
        ''' Separator look; this LookId must match the value __BuildControlBreakItem assigns.
        ''' </summary>
        Private Function __BuildControlBreakItemLook() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "MenuBreak"
            look.LookId = "BreakItem"
            Return look
        End Function

        ''' <summary>
        ''' Registers the three looks on the menu; every LookId that an item or the menu names must
        ''' appear in this collection.
        ''' </summary>
        Private Sub __BuildControlItemLooks(ByVal __ctrl As ComponentArt.Web.UI.ItemLookCollection)
            Dim topLook As ComponentArt.Web.UI.ItemLook = __BuildControlTopItemLook()
            __ctrl.Add(topLook)
            Dim defaultLook As ComponentArt.Web.UI.ItemLook = __BuildControlDefaultItemLook()
            __ctrl.Add(defaultLook)
            Dim breakLook As ComponentArt.Web.UI.ItemLook = __BuildControlBreakItemLook()
            __ctrl.Add(breakLook)
        End Sub

        ''' <summary>
        ''' Runs window.close() in the browser only, so selecting it sends nothing to the server.
        ''' </summary>
        Private Function __BuildControlCloseWindow() As ComponentArt.Web.UI.MenuItem
            Dim item As New ComponentArt.Web.UI.MenuItem()
            CloseWindow = item
            ' The skin is applied before the explicit settings, so the properties set below
            ' override any theme values; every builder keeps this order.
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Close Window"
            item.ClientSideCommand = "window.close();"
            item.ID = "CloseWindow"
            Return item
        End Function

        ''' <summary>
        ''' The File submenu holds a single entry.
        ''' </summary>
        Private Sub __BuildControlFileItems(ByVal __ctrl As ComponentArt.Web.UI.MenuItemCollection)
            Dim closeItem As ComponentArt.Web.UI.MenuItem = __BuildControlCloseWindow()
            __ctrl.Add(closeItem)
        End Sub

        ''' <summary>
        ''' Top-level File entry; its child collection is filled only after its own properties are
        ''' set.
        ''' </summary>
        Private Function __BuildControlFile() As ComponentArt.Web.UI.MenuItem
            Dim item As New ComponentArt.Web.UI.MenuItem()
            File = item
            item.ApplyStyleSheetSkin(Me)
            item.LookId = "TopItemLook"
            item.Text = "File"
            item.ID = "File"
            __BuildControlFileItems(item.Items)
            Return item
        End Function

        ''' <summary>
        ''' Calls useCallback in the browser with a string key. The three junk entries differ only
        ''' in text and key ('addBlocked', 'addSafe', 'addSafeDomain'), so a new list action needs a
        ''' new key the callback recognises.
        ''' </summary>
        Private Function __BuildControlAddSenderBlocked() As ComponentArt.Web.UI.MenuItem
            Dim item As New ComponentArt.Web.UI.MenuItem()
            AddSenderBlocked = item
            item.ApplyStyleSheetSkin(Me)
            item.ClientSideCommand = "useCallback('addBlocked');"
            item.Text = "Add Sender to Blocked Senders List"
            item.ID = "AddSenderBlocked"
            Return item
        End Function

        Private Function __BuildControlAddSenderSafe() As ComponentArt.Web.UI.MenuItem
            Dim item As New ComponentArt.Web.UI.MenuItem()
            AddSenderSafe = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "AddSenderSafe"
            item.ClientSideCommand = "useCallback('addSafe');"
            item.Text = "Add Sender to Safe Senders List"
            Return item
        End Function

        Private Function __BuildControlAddSenderDomain() As ComponentArt.Web.UI.MenuItem
            Dim item As New ComponentArt.Web.UI.MenuItem()
            AddSenderDomain = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "AddSenderDomain"
            item.ClientSideCommand = "useCallback('addSafeDomain');"
            ' The @example.com here is fixed label text and is not filled from the message's
            ' sender.
            item.Text = "Add Sender's Domain (@example.com) to Safe Senders List"
            Return item
        End Function

        ''' <summary>
        ''' The order of the three Add calls fixes the submenu's display order.
        ''' </summary>
        Private Sub __BuildControlJunkEmailItems(ByVal __ctrl As ComponentArt.Web.UI.MenuItemCollection)
            Dim blockedItem As ComponentArt.Web.UI.MenuItem = __BuildControlAddSenderBlocked()
            __ctrl.Add(blockedItem)
            Dim safeItem As ComponentArt.Web.UI.MenuItem = __BuildControlAddSenderSafe()
            __ctrl.Add(safeItem)
            Dim domainItem As ComponentArt.Web.UI.MenuItem = __BuildControlAddSenderDomain()
            __ctrl.Add(domainItem)
        End Sub

        ''' <summary>
        ''' The right-arrow icons mark this entry as opening a submenu; the bare file names resolve
        ''' against the menu's ImagesBaseUrl.
        ''' </summary>
        Private Function __BuildControlJunkEmail() As ComponentArt.Web.UI.MenuItem
            Dim item As New ComponentArt.Web.UI.MenuItem()
            JunkEmail = item
            item.ApplyStyleSheetSkin(Me)
            item.Look.HoverRightIconUrl = "arrow_right_hover.gif"
            item.Look.RightIconUrl = "arrow_right.gif"
            item.Look.RightIconWidth = New Unit(15.0, UnitType.Pixel)
            item.Text = "Junk E-mail"
            item.ID = "JunkEmail"
            __BuildControlJunkEmailItems(item.Items)
            Return item
        End Function

        ''' <summary>
        ''' Separator with no ID and no field; it exists only for its BreakItem look, and page code
        ''' cannot reference it.
        ''' </summary>
        Private Function __BuildControlBreakItem() As ComponentArt.Web.UI.MenuItem
            Dim item As New ComponentArt.Web.UI.MenuItem()
            item.ApplyStyleSheetSkin(Me)
            item.LookId = "BreakItem"
            Return item
        End Function

        ''' <summary>
        ''' AutoPostBackOnSelect makes choosing this entry post the form back, so server code runs,
        ''' with the hidden fields and checkbox states sent along, unlike the client-command
        ''' entries.
        ''' </summary>
        Private Function __BuildControlmnuRelease() As ComponentArt.Web.UI.MenuItem
            Dim item As New ComponentArt.Web.UI.MenuItem()
            mnuRelease = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "mnuRelease"
            item.AutoPostBackOnSelect = True
            item.Look.HoverLeftIconUrl = "icon_rel_over.gif"
            item.Look.LeftIconUrl = "icon_rel.gif"
            item.Text = "Release"
            Return item
        End Function

        ''' <summary>
        ''' Posts back on select like mnuRelease; its icon names resolve against the same
        ''' ImagesBaseUrl.
        ''' </summary>
        Private Function __BuildControlmnuDelete() As ComponentArt.Web.UI.MenuItem
            Dim item As New ComponentArt.Web.UI.MenuItem()
            mnuDelete = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "mnuDelete"
            item.AutoPostBackOnSelect = True
            item.Look.HoverLeftIconUrl = "icon_del_over.gif"
            item.Look.LeftIconUrl = "icon_del.gif"
            item.Text = "Delete"
            Return item
        End Function

        ''' <summary>
        ''' Actions submenu order: Junk E-mail with its own submenu, a separator, Release, then
        ''' Delete.
        ''' </summary>
        Private Sub __BuildControlActionsItems(ByVal __ctrl As ComponentArt.Web.UI.MenuItemCollection)
            Dim junkItem As ComponentArt.Web.UI.MenuItem = __BuildControlJunkEmail()
            __ctrl.Add(junkItem)
            Dim breakItem As ComponentArt.Web.UI.MenuItem = __BuildControlBreakItem()
            __ctrl.Add(breakItem)
            Dim releaseItem As ComponentArt.Web.UI.MenuItem = __BuildControlmnuRelease()
            __ctrl.Add(releaseItem)
            Dim deleteItem As ComponentArt.Web.UI.MenuItem = __BuildControlmnuDelete()
            __ctrl.Add(deleteItem)
        End Sub

        Private Function __BuildControlActions() As ComponentArt.Web.UI.MenuItem
            Dim item As New ComponentArt.Web.UI.MenuItem()
            Actions = item
            item.ApplyStyleSheetSkin(Me)
            item.LookId = "TopItemLook"
            item.Text = "Actions"
            item.ID = "Actions"
            __BuildControlActionsItems(item.Items)
            Return item
        End Function

        ''' <summary>
        ''' Passes a help page path to the client function showHelp; NoWrap is written as a raw
        ''' attribute through IAttributeAccessor.
        ''' </summary>
        Private Function __BuildControlShowHelp() As ComponentArt.Web.UI.MenuItem
            Dim item As New ComponentArt.Web.UI.MenuItem()
            ShowHelp = item
            item.ApplyStyleSheetSkin(Me)
            item.Look.HoverLeftIconUrl = "icon_help_over.gif"
            item.Look.LeftIconUrl = "icon_help.gif"
            item.ClientSideCommand = "showHelp('help/viewmsg.aspx');"
            CType(item, IAttributeAccessor).SetAttribute("NoWrap", "true")
            item.Text = "Show Help"
            item.ID = "ShowHelp"
            Return item
        End Function

        Private Sub __BuildControlHelpItems(ByVal __ctrl As ComponentArt.Web.UI.MenuItemCollection)
            Dim showHelpItem As ComponentArt.Web.UI.MenuItem = __BuildControlShowHelp()
            __ctrl.Add(showHelpItem)
        End Sub

        ''' <summary>
        ''' The order of ID, LookId and Text here has no effect, unlike ApplyStyleSheetSkin, which
        ''' must come first.
        ''' </summary>
        Private Function __BuildControlHelp() As ComponentArt.Web.UI.MenuItem
            Dim item As New ComponentArt.Web.UI.MenuItem()
            Help = item
            item.ApplyStyleSheetSkin(Me)
            item.ID = "Help"
            item.LookId = "TopItemLook"
            item.Text = "Help"
            __BuildControlHelpItems(item.Items)
            Return item
        End Function

        ''' <summary>
        ''' The top bar shows File, Actions and Help in this order.
        ''' </summary>
        Private Sub __BuildControlMenuItems(ByVal __ctrl As ComponentArt.Web.UI.MenuItemCollection)
            Dim fileItem As ComponentArt.Web.UI.MenuItem = __BuildControlFile()
            __ctrl.Add(fileItem)
            Dim actionsItem As ComponentArt.Web.UI.MenuItem = __BuildControlActions()
            __ctrl.Add(actionsItem)
            Dim helpItem As ComponentArt.Web.UI.MenuItem = __BuildControlHelp()
            __ctrl.Add(helpItem)
        End Sub

        ''' <summary>
        ''' Menu root with ExpandOnClick set, so top groups open on click, with an ExpandDelay of
        ''' 100. ImagesBaseUrl is the folder every icon name resolves against, for example
        ''' icon_rel.gif becomes ~/library/images/icon_rel.gif.
        ''' </summary>
        Private Function __BuildControlMenu1() As ComponentArt.Web.UI.Menu
            Dim menu As New ComponentArt.Web.UI.Menu()
            Menu1 = menu
            menu.ApplyStyleSheetSkin(Me)
            menu.ID = "Menu1"
            menu.CssClass = "TopGroup"
            menu.DefaultGroupCssClass = "MenuGroup"
            menu.DefaultGroupItemSpacing = New Unit(1.0, UnitType.Pixel)
            menu.DefaultItemLookId = "DefaultItemLook"
            menu.ExpandDelay = 100
            menu.ExpandOnClick = True
            menu.ImagesBaseUrl = "~/library/images/"
            menu.ClientTarget = ComponentArt.Web.UI.ClientTargetLevel.Auto
            menu.ScrollDownLookId = "DefaultItemLook"
            menu.ScrollUpLookId = "DefaultItemLook"
            menu.TopGroupItemSpacing = New Unit(1.0, UnitType.Pixel)
            ' Looks are registered before the items that name them.
            __BuildControlItemLooks(menu.ItemLooks)
            __BuildControlMenuItems(menu.Items)
            Return menu
        End Function

        ''' <summary>
        ''' Toolbar Delete button; as an image button it submits the form when clicked, and its ~/
        ''' image URL is resolved against the application root.
        ''' </summary>
        Private Function __BuildControlDelete() As ImageButton
            Dim button As New ImageButton()
            Delete = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "Delete"
            button.ImageAlign = ImageAlign.Bottom
            button.ImageUrl = "~/library/images/delete_document_n.gif"
            Return button
        End Function

        Private Function __BuildControlRelease() As ImageButton
            Dim button As New ImageButton()
            Release = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "Release"
            button.ImageAlign = ImageAlign.Bottom
            button.ImageUrl = "~/library/images/send_mail_n.gif"
            Return button
        End Function

        ''' <summary>
        ''' Toolbar end cap; its properties are rebuilt here on each request, so nothing is lost by
        ''' not keeping them in view state.
        ''' </summary>
        Private Function __BuildControlImage1() As System.Web.UI.WebControls.Image
            Dim img As New System.Web.UI.WebControls.Image()
            Image1 = img
            img.ApplyStyleSheetSkin(Me)
            img.ID = "Image1"
            img.EnableViewState = False
            img.ImageAlign = ImageAlign.AbsBottom
            img.ImageUrl = "~/library/images/toolbar_end.gif"
            Return img
        End Function

        ''' <summary>
        ''' The lbl* labels carry fixed bold captions as literal children, while the matching txt*
        ''' labels start empty for page code to fill.
        ''' </summary>
        Private Function __BuildControllblFrom() As Label
            Dim lbl As New Label()
            lblFrom = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblFrom"
            lbl.Font.Bold = True
            lbl.CssClass = "SmallText"
            Dim parser As IParserAccessor = CType(lbl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("From:"))
            Return lbl
        End Function

        Private Function __BuildControltxtFrom() As Label
            Dim lbl As New Label()
            txtFrom = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "txtFrom"
            lbl.CssClass = "SmallText"
            Return lbl
        End Function

        Private Function __BuildControllblSpamScore() As Label
            Dim lbl As New Label()
            lblSpamScore = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblSpamScore"
            lbl.Font.Bold = True
            lbl.CssClass = "SmallText"
            Dim parser As IParserAccessor = CType(lbl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("Spam Score: "))
            Return lbl
        End Function

        ''' <summary>
        ''' No ImageUrl is set here, so the spam-score image has no source until page code assigns
        ''' one.
        ''' </summary>
        Private Function __BuildControlimgSCL() As System.Web.UI.WebControls.Image
            Dim img As New System.Web.UI.WebControls.Image()
            imgSCL = img
            img.ApplyStyleSheetSkin(Me)
            img.ID = "imgSCL"
            img.ImageAlign = ImageAlign.AbsBottom
            Return img
        End Function

        Private Function __BuildControllblTo() As Label
            Dim lbl As New Label()
            lblTo = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblTo"
            lbl.CssClass = "SmallText"
            lbl.Font.Bold = True
            Dim parser As IParserAccessor = CType(lbl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("To:"))
            Return lbl
        End Function

        Private Function __BuildControltxtTo() As Label
            Dim lbl As New Label()
            txtTo = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "txtTo"
            lbl.CssClass = "SmallText"
            Return lbl
        End Function

        Private Function __BuildControllblDate() As Label
            Dim lbl As New Label()
            lblDate = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblDate"
            lbl.Font.Bold = True
            lbl.CssClass = "SmallText"
            Dim parser As IParserAccessor = CType(lbl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("Date:"))
            Return lbl
        End Function

        Private Function __BuildControltxtDate() As Label
            Dim lbl As New Label()
            txtDate = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "txtDate"
            lbl.CssClass = "SmallText"
            Return lbl
        End Function

        Private Function __BuildControllblSubject() As Label
            Dim lbl As New Label()
            lblSubject = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblSubject"
            lbl.Font.Bold = True
            lbl.CssClass = "SmallText"
            Dim parser As IParserAccessor = CType(lbl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("Subject:"))
            Return lbl
        End Function

        Private Function __BuildControltxtSubject() As Label
            Dim lbl As New Label()
            txtSubject = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "txtSubject"
            lbl.CssClass = "SmallText"
            Return lbl
        End Function

        ''' <summary>
        ''' AutoPostBack makes toggling this box post the form at once, so the page can render the
        ''' message again with the new setting.
        ''' </summary>
        Private Function __BuildControlchkShowImages() As CheckBox
            Dim chk As New CheckBox()
            chkShowImages = chk
            chk.ApplyStyleSheetSkin(Me)
            chk.ID = "chkShowImages"
            chk.AutoPostBack = True
            chk.Text = "Show Images"
            chk.ToolTip = "Displaying images may present a security risk"
            chk.CssClass = "SmallText"
            Return chk
        End Function

        ''' <summary>
        ''' Without AutoPostBack, this box's state reaches the server only with the next postback,
        ''' such as Release or Delete.
        ''' </summary>
        Private Function __BuildControlchkAddSafeSender() As CheckBox
            Dim chk As New CheckBox()
            chkAddSafeSender = chk
            chk.ApplyStyleSheetSkin(Me)
            chk.ID = "chkAddSafeSender"
            chk.Text = "Add Sender To Safe Sender List"
            chk.CssClass = "SmallText"
            Return chk
        End Function

        ''' <summary>
        ''' View state is off, so whatever page code writes into Literal1 is gone after a postback
        ''' unless it is written again on that request.
        ''' </summary>
        Private Function __BuildControlLiteral1() As Literal
            Dim lit As New Literal()
            Literal1 = lit
            lit.ID = "Literal1"
            lit.EnableViewState = False
            Return lit
        End Function

        ''' <summary>
        ''' Body wrapper at 95 percent of its container's width; it holds only a whitespace literal
        ''' and Literal1, also with view state off.
        ''' </summary>
        Private Function __BuildControlPanel2() As Panel
            Dim pnl As New Panel()
            Panel2 = pnl
            pnl.ApplyStyleSheetSkin(Me)
            pnl.ID = "Panel2"
            pnl.EnableViewState = False
            pnl.Width = New Unit(95.0, UnitType.Percentage)
            pnl.CssClass = "clearPanel"
            pnl.BackColor = System.Drawing.Color.White
            Dim parser As IParserAccessor = CType(pnl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim lit As Literal = __BuildControlLiteral1()
            parser.AddParsedSubObject(lit)
            Return pnl
        End Function

        Private Function __BuildControlbtnClose() As Button
            Dim btn As New Button()
            btnClose = btn
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnClose"
            btn.Text = "Button"
            Return btn
        End Function

        ''' <summary>
        ''' Hidden field preset to "True"; any value changed in the browser comes back on postback
        ''' and replaces this default.
        ''' </summary>
        Private Function __BuildControlFromGrid() As HiddenField
            Dim field As New HiddenField()
            FromGrid = field
            field.ID = "FromGrid"
            field.Value = "True"
            Return field
        End Function

        ''' <summary>
        ''' Starts with no value; any value comes from page code or the browser and is posted back
        ''' with the form.
        ''' </summary>
        Private Function __BuildControlitemID() As HiddenField
            Dim field As New HiddenField()
            itemID = field
            field.ID = "itemID"
            Return field
        End Function

        ''' <summary>
        ''' Children render in the order added. Three chunks come from the string resource rather
        ''' than inline strings. The inline literals open and close table rows and cells, so an
        ''' inserted control must keep each opening tag paired with its closing tag in a later
        ''' literal.
        ''' </summary>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim parser As IParserAccessor = CType(form, IParserAccessor)
            ' Arguments are offset, length and an ASCII-only flag into the shared resource
            ' attached in FrameworkInitialize.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14929, 408, True))
            Dim menu As ComponentArt.Web.UI.Menu = __BuildControlMenu1()
            parser.AddParsedSubObject(menu)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15337, 420, True))
            Dim deleteButton As ImageButton = __BuildControlDelete()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    &nbsp;"))
            Dim releaseButton As ImageButton = __BuildControlRelease()
            parser.AddParsedSubObject(releaseButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    &nbsp;" & vbCrLf & "                    "))
            Dim toolbarEnd As System.Web.UI.WebControls.Image = __BuildControlImage1()
            parser.AddParsedSubObject(toolbarEnd)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15757, 258, True))
            Dim fromLabel As Label = __BuildControllblFrom()
            parser.AddParsedSubObject(fromLabel)
            ' First row: From caption, a 600-pixel sender cell, then a right-aligned 150-pixel
            ' cell holding the spam-score caption and image.
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td style=""width: 600px"">" & vbCrLf & "                    "))
            Dim fromText As Label = __BuildControltxtFrom()
            parser.AddParsedSubObject(fromText)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td align=""right"" style=""width: 150px"">" & vbCrLf & "                    "))
            Dim spamScoreLabel As Label = __BuildControllblSpamScore()
            parser.AddParsedSubObject(spamScoreLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim sclImage As System.Web.UI.WebControls.Image = __BuildControlimgSCL()
            parser.AddParsedSubObject(sclImage)
            ' The To, Date and Subject rows use a 63-pixel caption cell and a value cell spanning
            ' two columns, matching the three cells of the first row.
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""width: 63px"">" & vbCrLf & "                    "))
            Dim toLabel As Label = __BuildControllblTo()
            parser.AddParsedSubObject(toLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim toText As Label = __BuildControltxtTo()
            parser.AddParsedSubObject(toText)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr >" & vbCrLf & "                <td style=""width: 63px"" >" & vbCrLf & "                    "))
            Dim dateLabel As Label = __BuildControllblDate()
            parser.AddParsedSubObject(dateLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td colspan=""2"" >" & vbCrLf & "                    "))
            Dim dateText As Label = __BuildControltxtDate()
            parser.AddParsedSubObject(dateText)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr >" & vbCrLf & "                <td style=""width: 63px"" >" & vbCrLf & "                    "))
            Dim subjectLabel As Label = __BuildControllblSubject()
            parser.AddParsedSubObject(subjectLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim subjectText As Label = __BuildControltxtSubject()
            parser.AddParsedSubObject(subjectText)
            ' The checkbox row spans all three columns.
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr >" & vbCrLf & "                <td colspan=""3"">" & vbCrLf & "                    "))
            Dim showImagesCheck As CheckBox = __BuildControlchkShowImages()
            parser.AddParsedSubObject(showImagesCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    &nbsp; &nbsp;"))
            Dim safeSenderCheck As CheckBox = __BuildControlchkAddSafeSender()
            parser.AddParsedSubObject(safeSenderCheck)
            ' The table ends here, so the body panel sits below the header fields, outside the
            ' table.
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table> " & vbCrLf & "            "))
            Dim bodyPanel As Panel = __BuildControlPanel2()
            parser.AddParsedSubObject(bodyPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <p>" & vbCrLf & "          </p>" & vbCrLf & "        <p></p>" & vbCrLf & "        "))
            Dim closeButton As Button = __BuildControlbtnClose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl("            " & vbCrLf & "        "))
            Dim fromGridField As HiddenField = __BuildControlFromGrid()
            parser.AddParsedSubObject(fromGridField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim itemIdField As HiddenField = __BuildControlitemID()
            parser.AddParsedSubObject(itemIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     </div>     " & vbCrLf & "    "))
            Return form
        End Function

        ''' <summary>
        ''' Page-level settings come before any child is added. Culture and UICulture set to Auto
        ''' take the culture from the browser's language header. InitializeCulture runs after both
        ''' are set, so that choice applies before controls are built.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_viewmsg_aspx)
            __ctrl.Title = "Welrarel Spamcenter :: View Message"
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            ' With event validation off, posted values and event arguments are not checked against
            ' what was rendered.
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' The doctype and opening html tag are plain literals; their closing tags are the last
            ' child this method adds.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf))
            Dim head As HtmlHead = __BuildControlHead()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body bgcolor=""#ece9d8"" onactivate=""self.focus"">" & vbCrLf & "    " & vbCrLf & "    "))
            Dim form As HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Order matters here. The resource pointer must be set before the tree is built, because
        ''' the form builder reads resource slices. The file dependencies then tie this page to its
        ''' two files. ValidateInput comes last and turns on checking of form, query string and
        ''' cookie values as they are read.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Fixed value the page framework uses for this type, for example when verifying view
        ''' state; it must stay the same across requests.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -944723033
        End Function

        ''' <summary>
        ''' Hands the request to the base page processing, which runs the page lifecycle, including
        ''' FrameworkInitialize.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
