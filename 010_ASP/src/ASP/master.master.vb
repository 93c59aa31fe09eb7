' Builds the full control tree of a master page each time an instance initializes: an HTML head
' with title, a literal, a stylesheet link and inline script and style, and a form. The form holds
' a login-aware header, a two-pane splitter and a footer. FrameworkInitialize points the control
' at a string resource, which the constructor reads into a shared field, and then starts the
' build, so markup fragments can come from that resource or from inline literals. Each builder
' creates one control, often stores it in a matching field declared on the base class, sets its
' properties and returns it. The parent builder then adds it in document order. The "Menu" and
' "Content" placeholders are filled from templates supplied by a content page, or fall back to
' whitespace.
Imports System
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.Security

Namespace ASP
    ''' <summary>
    ''' Master page class that inherits the fields it fills (masterHeader, form1, LoginView1,
    ''' Splitter1 and others) from master, so code in that base class can reach the built controls
    ''' by name.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class master_master
        Inherits master

        ''' <summary>
        ''' Menu template, taken from ContentTemplates or set through Template_Menu; Nothing means
        ''' the placeholder keeps its default whitespace.
        ''' </summary>
        Private __Template_Menu As ITemplate
        ''' <summary>
        ''' Content template, with the same rules as the Menu template field.
        ''' </summary>
        Private __Template_Content As ITemplate
        ''' <summary>
        ''' Shared across every instance; once True, later constructors skip reading the string
        ''' resource.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the string resource that FrameworkInitialize hands to SetStringResourcePointer
        ''' before any resource-based literal is created.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Runs before FrameworkInitialize, so the shared resource is loaded by the time the tree
        ''' is built.
        ''' </summary>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/master.master"
            ' After the first instance sets the flag, later instances reuse the stored resource
            ' instead of reading it again.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                __initialized = True
            End If
            ' Registers the placeholder names in lower case, while the placeholders built later
            ' use the IDs "Menu" and "Content"; these names and IDs must be kept in step when
            ' either is renamed.
            ContentPlaceHolders.Add("menu")
            ContentPlaceHolders.Add("content")
        End Sub

        ''' <summary>
        ''' TemplateInstance.Single marks the template as instantiated once, so the controls inside
        ''' it can be reached directly; __BuildControlMenu may overwrite the backing field from
        ''' ContentTemplates.
        ''' </summary>
        <TemplateContainer(GetType(MasterPage))>
        <TemplateInstanceAttribute(TemplateInstance.Single)>
        Public Overridable Property Template_Menu As ITemplate
            Get
                Return __Template_Menu
            End Get
            Set(ByVal value As ITemplate)
                __Template_Menu = value
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as Template_Menu, read by __BuildControlContent.
        ''' </summary>
        <TemplateContainer(GetType(MasterPage))>
        <TemplateInstanceAttribute(TemplateInstance.Single)>
        Public Overridable Property Template_Content As ITemplate
            Get
                Return __Template_Content
            End Get
            Set(ByVal value As ITemplate)
                __Template_Content = value
            End Set
        End Property

        ''' <summary>
        ''' Gives the head a default title as a child literal; a content page that sets a title
        ''' replaces what is shown.
        ''' </summary>
        Private Function __BuildControlTitle() As HtmlTitle
            Dim title As HtmlTitle = New HtmlTitle()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(New LiteralControl("Untitled Page"))
            Return title
        End Function

        ''' <summary>
        ''' Stored in the litHead field so other code can inject head markup through it; it renders
        ''' nothing until its Text is set.
        ''' </summary>
        Private Function __BuildControllitHead() As Literal
            Dim headLiteral As Literal = New Literal()
            litHead = headLiteral
            headLiteral.ID = "litHead"
            Return headLiteral
        End Function

        ''' <summary>
        ''' HtmlLink exposes only Href as a typed property, so rel and type are written through
        ''' IAttributeAccessor as raw attributes.
        ''' </summary>
        Private Function __BuildControlStylesheetLink() As HtmlLink
            Dim link As HtmlLink = New HtmlLink()
            link.Href = "/spamcenter/library/styles/default.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Child order here is render order: title, then litHead, then the stylesheet, then the
        ''' inline script and style. Markup placed in litHead therefore comes before the stylesheet.
        ''' </summary>
        Private Function __BuildControlmasterHeader() As HtmlHead
            Dim head As HtmlHead = New HtmlHead("head")
            masterHeader = head
            head.ID = "masterHeader"
            Dim title As HtmlTitle = __BuildControlTitle()
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(title)
            Dim headLiteral As Literal = __BuildControllitHead()
            parser.AddParsedSubObject(headLiteral)
            Dim link As HtmlLink = __BuildControlStylesheetLink()
            parser.AddParsedSubObject(link)
            ' Zero body margin with overflow hidden stops the page itself from scrolling;
            ' scrolling is left to the content pane, which sets AllowScrolling to True.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "    <script type=""text/javascript"" src=""/spamcenter/library/scripts/base.js""></script>" & vbCrLf &
                "    <style type=""text/css"">" & vbCrLf &
                "        body" & vbCrLf &
                "        {" & vbCrLf &
                "          margin:0px;" & vbCrLf &
                "          overflow:hidden;" & vbCrLf &
                "        }" & vbCrLf &
                "    </style>" & vbCrLf))
            Return head
        End Function

        ''' <summary>
        ''' Built inside the logged-in template, so it is given the master as TemplateControl and is
        ''' not stored in a field; reaching it from code means searching the LoginView's
        ''' instantiated template.
        ''' </summary>
        Private Function __BuildControltxtWelcome() As Label
            Dim welcomeLabel As Label = New Label()
            welcomeLabel.TemplateControl = Me
            welcomeLabel.ApplyStyleSheetSkin(Me.Page)
            welcomeLabel.ID = "txtWelcome"
            welcomeLabel.Font.Bold = True
            ' 10.0 with UnitType.Point gives a 10pt bold font, matching the name label next to it.
            welcomeLabel.Font.Size = New FontUnit(New Unit(10.0, UnitType.Point))
            welcomeLabel.Text = "Welcome,"
            Return welcomeLabel
        End Function

        ''' <summary>
        ''' Starts empty; its text is expected to be set at run time, since nothing here sets it.
        ''' </summary>
        Private Function __BuildControltxtName() As Label
            Dim nameLabel As Label = New Label()
            nameLabel.TemplateControl = Me
            nameLabel.ApplyStyleSheetSkin(Me.Page)
            nameLabel.ID = "txtName"
            nameLabel.Font.Bold = True
            nameLabel.Font.Size = New FontUnit(New Unit(10.0, UnitType.Point))
            Return nameLabel
        End Function

        ''' <summary>
        ''' Static caption "Role:" placed before the txtUserRole value label.
        ''' </summary>
        Private Function __BuildControltxtRole() As Label
            Dim roleLabel As Label = New Label()
            roleLabel.TemplateControl = Me
            roleLabel.ApplyStyleSheetSkin(Me.Page)
            roleLabel.ID = "txtRole"
            roleLabel.Text = "Role:"
            Return roleLabel
        End Function

        ''' <summary>
        ''' The text "Label" is shown unless code replaces it.
        ''' </summary>
        Private Function __BuildControltxtUserRole() As Label
            Dim userRoleLabel As Label = New Label()
            userRoleLabel.TemplateControl = Me
            userRoleLabel.ApplyStyleSheetSkin(Me.Page)
            userRoleLabel.ID = "txtUserRole"
            userRoleLabel.Text = "Label"
            Return userRoleLabel
        End Function

        ''' <summary>
        ''' Logged-in variant of the login status control; white text so it stays readable in the
        ''' header. Its ID differs from the anonymous one, keeping the two templates' IDs distinct.
        ''' </summary>
        Private Function __BuildControlAuthLoginStatus() As LoginStatus
            Dim status As LoginStatus = New LoginStatus()
            status.TemplateControl = Me
            status.ApplyStyleSheetSkin(Me.Page)
            status.ID = "AuthLoginStatus"
            status.ForeColor = System.Drawing.Color.White
            Return status
        End Function

        ''' <summary>
        ''' Called through CompiledTemplateBuilder when LoginView instantiates its LoggedInTemplate
        ''' into container. The labels and status control are added in render order, between the
        ''' opening and closing markup of a one-cell table.
        ''' </summary>
        Private Sub __BuildControlLoggedInTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                                <table border=""0"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <td align=""center"">" & vbCrLf &
                "                                            "))
            Dim welcomeLabel As Label = __BuildControltxtWelcome()
            parser.AddParsedSubObject(welcomeLabel)
            ' A non-breaking space keeps "Welcome," and the user name separated when rendered.
            parser.AddParsedSubObject(New LiteralControl("&nbsp;" & vbCrLf & "                                            "))
            Dim nameLabel As Label = __BuildControltxtName()
            parser.AddParsedSubObject(nameLabel)
            ' Markup between the name and role labels is taken from the shared string resource
            ' rather than written inline.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10715, 284, True))
            Dim roleLabel As Label = __BuildControltxtRole()
            parser.AddParsedSubObject(roleLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim userRoleLabel As Label = __BuildControltxtUserRole()
            parser.AddParsedSubObject(userRoleLabel)
            ' A second resource-based fragment separates the role value from the login status
            ' link.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10999, 264, True))
            Dim status As LoginStatus = __BuildControlAuthLoginStatus()
            parser.AddParsedSubObject(status)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                </table>" & vbCrLf &
                "                            "))
        End Sub

        ''' <summary>
        ''' Anonymous variant of the login status control, kept under its own ID so the two
        ''' templates never share one.
        ''' </summary>
        Private Function __BuildControlAnonLoginStatus() As LoginStatus
            Dim status As LoginStatus = New LoginStatus()
            status.TemplateControl = Me
            status.ApplyStyleSheetSkin(Me.Page)
            status.ID = "AnonLoginStatus"
            status.ForeColor = System.Drawing.Color.White
            Return status
        End Function

        ''' <summary>
        ''' Used when LoginView shows the anonymous template: a login status control followed by two
        ''' line breaks, giving a shorter header block than the logged-in table.
        ''' </summary>
        Private Sub __BuildControlAnonymousTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim status As LoginStatus = __BuildControlAnonLoginStatus()
            parser.AddParsedSubObject(status)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                                <br />" & vbCrLf &
                "                                <br />" & vbCrLf &
                "                            "))
        End Sub

        ''' <summary>
        ''' LoginView instantiates only the template that fits the current user's authentication
        ''' state. Wrapping the two builders as delegates means neither control set is built until
        ''' LoginView chooses it.
        ''' </summary>
        Private Function __BuildControlLoginView1() As LoginView
            Dim loginView As LoginView = New LoginView()
            LoginView1 = loginView
            loginView.ApplyStyleSheetSkin(Me.Page)
            loginView.LoggedInTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlLoggedInTemplate))
            loginView.AnonymousTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlAnonymousTemplate))
            loginView.ID = "LoginView1"
            Return loginView
        End Function

        ''' <summary>
        ''' Header title on the right side of the header, styled by the HeaderTitle CSS class; it
        ''' shows "Label" until code sets Text.
        ''' </summary>
        Private Function __BuildControlProduct() As Label
            Dim productLabel As Label = New Label()
            Product = productLabel
            productLabel.ApplyStyleSheetSkin(Me.Page)
            productLabel.ID = "Product"
            productLabel.CssClass = "HeaderTitle"
            productLabel.Text = "Label"
            Return productLabel
        End Function

        ''' <summary>
        ''' Navigation pane fixed at 165 pixels, with no resizing or scrolling. PaneContentId
        ''' "NavBar" must equal the ID given in __BuildControlNavBar, or the pane loses its content.
        ''' </summary>
        Private Function __BuildControlNavBarPane() As ComponentArt.Web.UI.SplitterPane
            Dim pane As ComponentArt.Web.UI.SplitterPane = New ComponentArt.Web.UI.SplitterPane()
            CType(pane, Control).ApplyStyleSheetSkin(Me.Page)
            pane.AllowResizing = False
            pane.AllowScrolling = False
            pane.PaneContentId = "NavBar"
            pane.Width = New Unit(165.0, UnitType.Pixel)
            Return pane
        End Function

        ''' <summary>
        ''' No width is set, so sizing is left to the splitter; scrolling is enabled here because
        ''' the body hides overflow.
        ''' </summary>
        Private Function __BuildControlContentPane() As ComponentArt.Web.UI.SplitterPane
            Dim pane As ComponentArt.Web.UI.SplitterPane = New ComponentArt.Web.UI.SplitterPane()
            CType(pane, Control).ApplyStyleSheetSkin(Me.Page)
            pane.AllowResizing = False
            pane.AllowScrolling = True
            pane.PaneContentId = "ScContent"
            Return pane
        End Function

        ''' <summary>
        ''' Adds the navigation pane first and the content pane second, so the navigation pane comes
        ''' first in the group.
        ''' </summary>
        Private Sub __BuildControlPanes(ByVal controls As ControlCollection)
            Dim navBarPane As ComponentArt.Web.UI.SplitterPane = __BuildControlNavBarPane()
            controls.Add(navBarPane)
            Dim contentPane As ComponentArt.Web.UI.SplitterPane = __BuildControlContentPane()
            controls.Add(contentPane)
        End Sub

        ''' <summary>
        ''' Horizontal orientation with the panes from __BuildControlPanes gives the navigation and
        ''' content panes side by side.
        ''' </summary>
        Private Function __BuildControlPaneGroup() As ComponentArt.Web.UI.SplitterPaneGroup
            Dim paneGroup As ComponentArt.Web.UI.SplitterPaneGroup = New ComponentArt.Web.UI.SplitterPaneGroup()
            CType(paneGroup, Control).ApplyStyleSheetSkin(Me.Page)
            paneGroup.Orientation = ComponentArt.Web.UI.SplitterOrientation.Horizontal
            __BuildControlPanes(paneGroup.Controls)
            Return paneGroup
        End Function

        ''' <summary>
        ''' One layout whose Panes is the single pane group; the splitter receives only this layout.
        ''' </summary>
        Private Function __BuildControlLayout() As ComponentArt.Web.UI.SplitterLayout
            Dim layout As ComponentArt.Web.UI.SplitterLayout = New ComponentArt.Web.UI.SplitterLayout()
            CType(layout, Control).ApplyStyleSheetSkin(Me.Page)
            Dim paneGroup As ComponentArt.Web.UI.SplitterPaneGroup = __BuildControlPaneGroup()
            layout.Panes = paneGroup
            Return layout
        End Function

        Private Sub __BuildControlLayouts(ByVal layouts As ComponentArt.Web.UI.SplitterLayoutCollection)
            Dim layout As ComponentArt.Web.UI.SplitterLayout = __BuildControlLayout()
            layouts.Add(layout)
        End Sub

        ''' <summary>
        ''' When a content page supplied a "Menu" template it replaces the field; if
        ''' ContentTemplates exists but has no such key, the field becomes Nothing. When
        ''' ContentTemplates is Nothing, a template set earlier through Template_Menu is kept and
        ''' used.
        ''' </summary>
        Private Function __BuildControlMenu() As ContentPlaceHolder
            Dim placeHolder As ContentPlaceHolder = New ContentPlaceHolder()
            Menu = placeHolder
            placeHolder.ID = "Menu"
            If ContentTemplates IsNot Nothing Then
                __Template_Menu = CType(ContentTemplates("Menu"), ITemplate)
            End If
            Dim parser As IParserAccessor
            ' With no template the placeholder renders only whitespace, so the navigation div
            ' stays empty.
            If __Template_Menu IsNot Nothing Then
                __Template_Menu.InstantiateIn(placeHolder)
            Else
                parser = placeHolder
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            End If
            Return placeHolder
        End Function

        ''' <summary>
        ''' Wraps the Menu placeholder in a div with the MasterNavbar class. ID "NavBar" is what
        ''' links this content to the navigation pane.
        ''' </summary>
        Private Function __BuildControlNavBar() As ComponentArt.Web.UI.SplitterPaneContent
            Dim paneContent As ComponentArt.Web.UI.SplitterPaneContent = New ComponentArt.Web.UI.SplitterPaneContent()
            NavBar = paneContent
            CType(paneContent, Control).ApplyStyleSheetSkin(Me.Page)
            CType(paneContent, Control).ID = "NavBar"
            Dim parser As IParserAccessor = paneContent
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                        <div class=""MasterNavbar"">" & vbCrLf &
                "                            "))
            Dim placeHolder As ContentPlaceHolder = __BuildControlMenu()
            parser.AddParsedSubObject(placeHolder)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                        </div>" & vbCrLf &
                "                    "))
            Return paneContent
        End Function

        ''' <summary>
        ''' Same lookup-and-fallback rules as __BuildControlMenu, keyed on "Content" and using the
        ''' Template_Content field.
        ''' </summary>
        Private Function __BuildControlContent() As ContentPlaceHolder
            Dim placeHolder As ContentPlaceHolder = New ContentPlaceHolder()
            Content = placeHolder
            placeHolder.ID = "Content"
            If ContentTemplates IsNot Nothing Then
                __Template_Content = CType(ContentTemplates("Content"), ITemplate)
            End If
            Dim parser As IParserAccessor
            If __Template_Content IsNot Nothing Then
                __Template_Content.InstantiateIn(placeHolder)
            Else
                parser = placeHolder
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            End If
            Return placeHolder
        End Function

        ''' <summary>
        ''' Puts the content page's output in a div with 20px top and left padding; ID "ScContent"
        ''' matches the content pane's PaneContentId.
        ''' </summary>
        Private Function __BuildControlScContent() As ComponentArt.Web.UI.SplitterPaneContent
            Dim paneContent As ComponentArt.Web.UI.SplitterPaneContent = New ComponentArt.Web.UI.SplitterPaneContent()
            ScContent = paneContent
            CType(paneContent, Control).ApplyStyleSheetSkin(Me.Page)
            CType(paneContent, Control).ID = "ScContent"
            Dim parser As IParserAccessor = paneContent
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                        <div style=""padding-top:20px; padding-left:20px;"">" & vbCrLf &
                "                            "))
            Dim placeHolder As ContentPlaceHolder = __BuildControlContent()
            parser.AddParsedSubObject(placeHolder)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                        </div>" & vbCrLf &
                "                    "))
            Return paneContent
        End Function

        ''' <summary>
        ''' Both pane contents go into the splitter's Content collection; each is tied to a pane by
        ''' ID, not by position.
        ''' </summary>
        Private Sub __BuildControlPaneContents(ByVal contents As ComponentArt.Web.UI.SplitterPaneContentCollection)
            Dim navBarContent As ComponentArt.Web.UI.SplitterPaneContent = __BuildControlNavBar()
            contents.Add(navBarContent)
            Dim mainContent As ComponentArt.Web.UI.SplitterPaneContent = __BuildControlScContent()
            contents.Add(mainContent)
        End Sub

        ''' <summary>
        ''' FillHeight and FillWidth let the splitter fill the space below the header. ImagesBaseUrl
        ''' is app-relative ("~"), unlike the root-relative stylesheet path.
        ''' </summary>
        Private Function __BuildControlSplitter1() As ComponentArt.Web.UI.Splitter
            Dim splitter As ComponentArt.Web.UI.Splitter = New ComponentArt.Web.UI.Splitter()
            Splitter1 = splitter
            CType(splitter, Control).ApplyStyleSheetSkin(Me.Page)
            CType(splitter, Control).ID = "Splitter1"
            splitter.FillHeight = True
            splitter.FillWidth = True
            splitter.ImagesBaseUrl = "~/library/images/"
            ' Layouts are filled before contents, so the pane IDs exist when the content
            ' collection is populated.
            __BuildControlLayouts(splitter.Layouts)
            __BuildControlPaneContents(splitter.Content)
            Return splitter
        End Function

        ''' <summary>
        ''' Footer label with white small text; nothing here sets its text, so it renders empty
        ''' until code fills it.
        ''' </summary>
        Private Function __BuildControlLicenseInfo() As Label
            Dim licenseLabel As Label = New Label()
            LicenseInfo = licenseLabel
            licenseLabel.ApplyStyleSheetSkin(Me.Page)
            licenseLabel.ID = "LicenseInfo"
            licenseLabel.CssClass = "SmallText"
            licenseLabel.ForeColor = System.Drawing.Color.White
            Return licenseLabel
        End Function

        ''' <summary>
        ''' A LinkButton posts back, so it must sit inside the server form, which
        ''' __BuildControlform1 provides. Its "About..." child literal becomes the visible link
        ''' text.
        ''' </summary>
        Private Function __BuildControllnkAbout() As LinkButton
            Dim aboutLink As LinkButton = New LinkButton()
            lnkAbout = aboutLink
            aboutLink.ApplyStyleSheetSkin(Me.Page)
            aboutLink.ID = "lnkAbout"
            aboutLink.CssClass = "SmallText"
            aboutLink.ForeColor = System.Drawing.Color.White
            Dim parser As IParserAccessor = aboutLink
            parser.AddParsedSubObject(New LiteralControl("About..."))
            Return aboutLink
        End Function

        ''' <summary>
        ''' Builds the single server form that holds every interactive control, which the
        ''' LoginStatus and LinkButton postbacks need. Children are added in render order: header
        ''' markup, LoginView, Product, splitter, footer markup, LicenseInfo and lnkAbout.
        ''' </summary>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As HtmlForm = New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim parser As IParserAccessor = form
            ' This resource fragment opens the header markup that the inline literals after
            ' LoginView and Product close, so the two must be edited together.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11263, 436, True))
            Dim loginView As LoginView = __BuildControlLoginView1()
            parser.AddParsedSubObject(loginView)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    </td>" & vbCrLf &
                "                    <td align=""right"" style=""padding-right: 15px"">" & vbCrLf &
                "                        "))
            Dim productLabel As Label = __BuildControlProduct()
            parser.AddParsedSubObject(productLabel)
            ' Closes the header table and div that were opened by the resource fragment at the
            ' start of the form.
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "            </table>" & vbCrLf &
                "            </div>" & vbCrLf &
                "            <!-- Header end ----------------------------------------------------------------------->" & vbCrLf &
                "            " & vbCrLf &
                "            "))
            Dim splitter As ComponentArt.Web.UI.Splitter = __BuildControlSplitter1()
            parser.AddParsedSubObject(splitter)
            ' Opens the footer markup from the string resource; the literal after lnkAbout closes
            ' it.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11699, 443, True))
            Dim licenseLabel As Label = __BuildControlLicenseInfo()
            parser.AddParsedSubObject(licenseLabel)
            ' Three non-breaking spaces keep the license text and the About link apart.
            parser.AddParsedSubObject(New LiteralControl("&nbsp;&nbsp;&nbsp;" & vbCrLf & "                        "))
            Dim aboutLink As LinkButton = __BuildControllnkAbout()
            parser.AddParsedSubObject(aboutLink)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "            </table>" & vbCrLf &
                "            </div>" & vbCrLf &
                "            <!-- Footer end ----------------------------------------------------------------------->            " & vbCrLf &
                "        "))
            Return form
        End Function

        ''' <summary>
        ''' Writes the doctype and opening html tag as a literal, then the server-side head, the
        ''' body wrapper, the form and the closing tags. Everything outside head and form is static
        ''' text.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal ctrl As master_master)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf &
                "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf &
                "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf))
            Dim head As HtmlHead = __BuildControlmasterHeader()
            parser.AddParsedSubObject(head)
            ' The body carries an extra xmlns attribute that is emitted to the browser as-is.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "<body xmlns=""http://schemas.componentart.com/intellisense/webui/"">" & vbCrLf &
                "    <div>" & vbCrLf &
                "        "))
            Dim form As HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "    </div>    " & vbCrLf &
                "</body>" & vbCrLf &
                "</html>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' The base initialization runs first, then the string resource pointer is set. This must
        ''' happen before __BuildControlTree, because every CreateResourceBasedLiteralControl call
        ''' reads from that resource.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
