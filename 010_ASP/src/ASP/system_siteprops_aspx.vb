' Builds the site properties page's control tree in code. The tree is an XHTML shell with a head
' and a form, and the form holds a title literal, a help image button and a panel. The panel
' contains a two-tab strip, a two-view multipage, save and close buttons and a hidden result
' label. FrameworkInitialize drives the build through BuildControlTree, which calls down to one
' Build method per control, and each of those methods stores its control in a base-class field so
' page logic can reach it. The first constructor fills the shared string resource and file
' dependencies, and later constructions reuse them. The Active Directory fields are assigned only
' when the group box instantiates its template.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
    ''' <summary>
    ''' Serves requests for ~/system/siteprops.aspx as an IHttpHandler. Page behavior and the
    ''' control fields come from system_siteprops, and this class only constructs the control tree
    ''' and wires up its resources.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class system_siteprops_aspx
        Inherits system_siteprops
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by all instances. It is False until the first constructor has loaded
        ''' stringResource and fileDependencies, and after that every later constructor skips that
        ''' work.
        ''' </summary>
        Private Shared initialized As Boolean
        ''' <summary>
        ''' Handle returned by ReadStringResource. FrameworkInitialize passes it to
        ''' SetStringResourcePointer so that the CreateResourceBasedLiteralControl calls in
        ''' BuildHead and BuildActiveDirectoryTemplate can read their markup from it by offset and
        ''' length.
        ''' </summary>
        Private Shared stringResource As Object
        ''' <summary>
        ''' Wrapped list of the page file and its code file. It is built once and registered with
        ''' every instance through AddWrappedFileDependencies in FrameworkInitialize.
        ''' </summary>
        Private Shared fileDependencies As Object

        ''' <summary>
        ''' Sets the app-relative path on each instance before anything else reads it. The shared
        ''' resource and the dependency array are built only on the first construction, guarded by
        ''' initialized.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/system/siteprops.aspx"
            If Not initialized Then
                ' Read once into the shared field, so every instance later points at the same
                ' resource.
                stringResource = Me.ReadStringResource()
                ' An upper bound of 1 gives exactly two slots, filled at indexes 0 and 1 below.
                Dim dependencies(1) As String
                dependencies(0) = "~/system/siteprops.aspx"
                dependencies(1) = "~/system/siteprops.aspx.vb"
                ' GetWrappedFileDependencies turns the path array into the form that
                ' AddWrappedFileDependencies takes later in FrameworkInitialize.
                fileDependencies = GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' Sits outside the initialized guard, so it runs on every construction and sets the
            ' request time limit that Server.ScriptTimeout holds in seconds.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' False means handlers such as Page_Load are not wired up by their names. Any page event
        ''' handler in the base class has to be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' The title text goes in as a parsed literal child, which HtmlTitle renders between its
        ''' tags.
        ''' </summary>
        Private Function BuildHeadTitle() As HtmlTitle
            Dim ctrl As New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Welrarel SpamCenter :: Site Properties"))
            Return ctrl
        End Function

        ''' <summary>
        ''' The rel and type values go through IAttributeAccessor because HtmlLink exposes them only
        ''' as raw attributes, while Href has its own property.
        ''' </summary>
        Private Function BuildStyleLink() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "/spamcenter/library/styles/default.css"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        ''' <summary>
        ''' The order of AddParsedSubObject calls is the render order: title, stylesheet link, then
        ''' a block of markup read from the string resource. That last call depends on
        ''' SetStringResourcePointer having run first in FrameworkInitialize.
        ''' </summary>
        Private Function BuildHead() As HtmlHead
            Dim ctrl As New HtmlHead("head")
            Dim title As HtmlTitle = BuildHeadTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(title)
            Dim link As HtmlLink = BuildStyleLink()
            parser.AddParsedSubObject(link)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19658, 658, True))
            Return ctrl
        End Function

        ''' <summary>
        ''' The base-class field is assigned before the ID so page code can reach the literal. A
        ''' Literal with no Text renders nothing, so this one stays empty until Text is set
        ''' elsewhere.
        ''' </summary>
        Private Function BuildControlPageTitle() As Literal
            Dim ctrl As New Literal()
            PageTitle = ctrl
            ctrl.ID = "PageTitle"
            Return ctrl
        End Function

        Private Function BuildControlHelpButton() As ImageButton
            Dim ctrl As New ImageButton()
            HelpButton = ctrl
            ' ApplyStyleSheetSkin runs before the property assignments below, so any
            ' stylesheet-theme skin values are overridden by the values set here. Every Build
            ' method keeps this same order.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HelpButton"
            ' The ~ prefix is resolved against the application root when the image renders, so the
            ' path holds wherever the application is mounted.
            ctrl.ImageUrl = "~/library/images/help.gif"
            Return ctrl
        End Function

        ''' <summary>
        ''' This look is registered under LookId "DefaultTabLook". The tab strip names it as its
        ''' default item look and as all four of its scroll looks.
        ''' </summary>
        Private Function BuildDefaultTabLook() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "DefaultTab"
            look.HoverCssClass = "DefaultTabHover"
            look.HoverLeftIconUrl = "hover_tab_left_icon.gif"
            look.HoverRightIconUrl = "hover_tab_right_icon.gif"
            look.LabelPaddingBottom = New Unit(4, UnitType.Pixel)
            look.LabelPaddingLeft = New Unit(10, UnitType.Pixel)
            look.LabelPaddingRight = New Unit(10, UnitType.Pixel)
            look.LabelPaddingTop = New Unit(5, UnitType.Pixel)
            look.LeftIconHeight = New Unit(21, UnitType.Pixel)
            look.LeftIconUrl = "tab_left_icon.gif"
            look.LeftIconWidth = New Unit(3, UnitType.Pixel)
            look.LookId = "DefaultTabLook"
            look.RightIconHeight = New Unit(21, UnitType.Pixel)
            look.RightIconUrl = "tab_right_icon.gif"
            look.RightIconWidth = New Unit(3, UnitType.Pixel)
            Return look
        End Function

        ''' <summary>
        ''' Differs from the default look in two ways: a top padding of 4 instead of 5, and no hover
        ''' class or hover icons, so the selected tab keeps its look under the pointer. It is
        ''' registered as "SelectedTabLook".
        ''' </summary>
        Private Function BuildSelectedTabLook() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "SelectedTab"
            look.LabelPaddingBottom = New Unit(4, UnitType.Pixel)
            look.LabelPaddingLeft = New Unit(10, UnitType.Pixel)
            look.LabelPaddingRight = New Unit(10, UnitType.Pixel)
            look.LabelPaddingTop = New Unit(4, UnitType.Pixel)
            look.LeftIconHeight = New Unit(21, UnitType.Pixel)
            look.LeftIconUrl = "selected_tab_left_icon.gif"
            look.LeftIconWidth = New Unit(3, UnitType.Pixel)
            look.LookId = "SelectedTabLook"
            look.RightIconHeight = New Unit(21, UnitType.Pixel)
            look.RightIconUrl = "selected_tab_right_icon.gif"
            look.RightIconWidth = New Unit(3, UnitType.Pixel)
            Return look
        End Function

        ''' <summary>
        ''' Both looks must be in the strip's ItemLooks for the LookId strings set in
        ''' BuildControlTabStrip1 to find them.
        ''' </summary>
        Private Sub BuildItemLooks(ByVal looks As ComponentArt.Web.UI.ItemLookCollection)
            Dim defaultLook As ComponentArt.Web.UI.ItemLook = BuildDefaultTabLook()
            looks.Add(defaultLook)
            Dim selectedLook As ComponentArt.Web.UI.ItemLook = BuildSelectedTabLook()
            looks.Add(selectedLook)
        End Sub

        ''' <summary>
        ''' The ID and Text are set through the NavigationNode cast, and Text is the caption the tab
        ''' shows.
        ''' </summary>
        Private Function BuildControlTabStripTab1() As ComponentArt.Web.UI.TabStripTab
            Dim tab As New ComponentArt.Web.UI.TabStripTab()
            TabStripTab1 = tab
            DirectCast(tab, Control).ApplyStyleSheetSkin(Me)
            DirectCast(tab, ComponentArt.Web.UI.NavigationNode).ID = "TabStripTab1"
            DirectCast(tab, ComponentArt.Web.UI.NavigationNode).Text = "Basic Settings"
            Return tab
        End Function

        Private Function BuildControlTabStripTab2() As ComponentArt.Web.UI.TabStripTab
            Dim tab As New ComponentArt.Web.UI.TabStripTab()
            TabStripTab2 = tab
            DirectCast(tab, Control).ApplyStyleSheetSkin(Me)
            DirectCast(tab, ComponentArt.Web.UI.NavigationNode).ID = "TabStripTab2"
            DirectCast(tab, ComponentArt.Web.UI.NavigationNode).Text = "Active Directory"
            Return tab
        End Function

        ''' <summary>
        ''' Tabs are added in the same order as BuildPageViews adds the page views, Basic Settings
        ''' first and then Active Directory.
        ''' </summary>
        Private Sub BuildTabs(ByVal tabs As ComponentArt.Web.UI.TabStripTabCollection)
            Dim firstTab As ComponentArt.Web.UI.TabStripTab = BuildControlTabStripTab1()
            tabs.Add(firstTab)
            Dim secondTab As ComponentArt.Web.UI.TabStripTab = BuildControlTabStripTab2()
            tabs.Add(secondTab)
        End Sub

        ''' <summary>
        ''' The strip is tied to the multipage through MultiPageId "MultiPage1", which has to equal
        ''' the ID that BuildControlMultiPage1 assigns. The item look IDs name looks that
        ''' BuildItemLooks adds.
        ''' </summary>
        Private Function BuildControlTabStrip1() As ComponentArt.Web.UI.TabStrip
            Dim ctrl As New ComponentArt.Web.UI.TabStrip()
            TabStrip1 = ctrl
            DirectCast(ctrl, Control).ApplyStyleSheetSkin(Me)
            DirectCast(ctrl, Control).ID = "TabStrip1"
            DirectCast(ctrl, ComponentArt.Web.UI.WebControl).ClientTarget = ComponentArt.Web.UI.ClientTargetLevel.Auto
            DirectCast(ctrl, WebControl).CssClass = "TopGroup"
            DirectCast(ctrl, ComponentArt.Web.UI.BaseMenu).DefaultDisabledItemLookId = "DisabledTabLook"
            ctrl.DefaultGroupTabSpacing = New Unit(1, UnitType.Pixel)
            DirectCast(ctrl, ComponentArt.Web.UI.BaseMenu).DefaultItemLookId = "DefaultTabLook"
            DirectCast(ctrl, ComponentArt.Web.UI.BaseMenu).DefaultSelectedItemLookId = "SelectedTabLook"
            DirectCast(ctrl, ComponentArt.Web.UI.BaseNavigator).ImagesBaseUrl = "~/library/images/"
            DirectCast(ctrl, ComponentArt.Web.UI.BaseNavigator).MultiPageId = "MultiPage1"
            ctrl.ScrollDownLookId = "DefaultTabLook"
            ctrl.ScrollLeftLookId = "DefaultTabLook"
            ctrl.ScrollRightLookId = "DefaultTabLook"
            ctrl.ScrollUpLookId = "DefaultTabLook"
            ctrl.TopGroupTabSpacing = New Unit(1, UnitType.Pixel)
            ' Looks and tabs are filled only after the strip's own properties are set, and before
            ' the strip is added to the panel.
            BuildItemLooks(DirectCast(ctrl, ComponentArt.Web.UI.BaseMenu).ItemLooks)
            BuildTabs(ctrl.Tabs)
            Return ctrl
        End Function

        ''' <summary>
        ''' The placeholder text "Label" renders unless page code sets Text before render.
        ''' </summary>
        Private Function BuildControllblSiteName() As Label
            Dim ctrl As New Label()
            lblSiteName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblSiteName"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Label"
            Return ctrl
        End Function

        Private Function BuildControltxtSite() As TextBox
            Dim ctrl As New TextBox()
            ' The txtSite field is the box that NameRequired checks by its ID.
            txtSite = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSite"
            ctrl.CssClass = "SmallText"
            ctrl.Width = New Unit(200, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Rejects an empty or whitespace-only site name. With Display Dynamic, the "*" takes no
        ''' layout space until it is shown, and since no Text is set, the ErrorMessage itself is
        ''' what appears.
        ''' </summary>
        Private Function BuildControlNameRequired() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            NameRequired = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "NameRequired"
            ' ControlToValidate is looked up by ID within the same naming container, so it has to
            ' stay equal to the ID set in BuildControltxtSite.
            ctrl.ControlToValidate = "txtSite"
            ctrl.CssClass = "SmallText"
            ctrl.Display = ValidatorDisplay.Dynamic
            ctrl.ErrorMessage = "*"
            Return ctrl
        End Function

        Private Function BuildControllblAdminEmail() As Label
            Dim ctrl As New Label()
            lblAdminEmail = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblAdminEmail"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Label"
            Return ctrl
        End Function

        Private Function BuildControltxtEmail() As TextBox
            Dim ctrl As New TextBox()
            ' Two validators, EmailRequired and ValidEmail, both point at the ID set below.
            txtEmail = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtEmail"
            ctrl.CssClass = "SmallText"
            ctrl.Width = New Unit(200, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Needed alongside ValidEmail because a RegularExpressionValidator passes an empty value.
        ''' Without this validator, a blank address would be accepted.
        ''' </summary>
        Private Function BuildControlEmailRequired() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            EmailRequired = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "EmailRequired"
            ctrl.ControlToValidate = "txtEmail"
            ctrl.CssClass = "SmallText"
            ctrl.Display = ValidatorDisplay.Dynamic
            ctrl.ErrorMessage = "*"
            Return ctrl
        End Function

        Private Function BuildControlValidEmail() As RegularExpressionValidator
            Dim ctrl As New RegularExpressionValidator()
            ValidEmail = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidEmail"
            ctrl.ControlToValidate = "txtEmail"
            ctrl.CssClass = "SmallText"
            ctrl.Display = ValidatorDisplay.Dynamic
            ctrl.ErrorMessage = "Not a valid email address"
            ctrl.ValidationExpression = "\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*"
            Return ctrl
        End Function

        Private Function BuildControllblDomains() As Label
            Dim ctrl As New Label()
            lblDomains = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblDomains"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Label"
            Return ctrl
        End Function

        ''' <summary>
        ''' MultiLine renders a textarea, 30px high and 200px wide, for the domains list.
        ''' </summary>
        Private Function BuildControltxtDomains() As TextBox
            Dim ctrl As New TextBox()
            txtDomains = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtDomains"
            ctrl.CssClass = "SmallText"
            ctrl.Height = New Unit(30, UnitType.Pixel)
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.Width = New Unit(200, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Placed in the third column of the domains row, beside the textarea, and shows "Label"
        ''' until page code sets its Text.
        ''' </summary>
        Private Function BuildControlInstructions() As Label
            Dim ctrl As New Label()
            Instructions = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Instructions"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Label"
            Return ctrl
        End Function

        ''' <summary>
        ''' Only checks that the domains box is not empty. The format of the text is not validated
        ''' on this page.
        ''' </summary>
        Private Function BuildControlDomainsRequired() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            DomainsRequired = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DomainsRequired"
            ctrl.ControlToValidate = "txtDomains"
            ctrl.CssClass = "SmallText"
            ctrl.Display = ValidatorDisplay.Dynamic
            ctrl.ErrorMessage = "*"
            Return ctrl
        End Function

        ''' <summary>
        ''' Content for the first tab: a three-row table of labels, inputs and validators for site
        ''' name, admin email and domains. The literals open and close the table cells around each
        ''' control, so moving a control means moving its matching literals too.
        ''' </summary>
        Private Function BuildBasicSettingsView() As ComponentArt.Web.UI.PageView
            Dim view As New ComponentArt.Web.UI.PageView()
            DirectCast(view, Control).ApplyStyleSheetSkin(Me)
            Dim parser As IParserAccessor = view
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <table cellspacing=""5"" class=""table"" style=""width: 100%"">" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td align=""right"">" & vbCrLf & "                                    "))
            Dim siteNameLabel As Label = BuildControllblSiteName()
            parser.AddParsedSubObject(siteNameLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td colspan=""2"">" & vbCrLf & "                                    "))
            Dim siteBox As TextBox = BuildControltxtSite()
            parser.AddParsedSubObject(siteBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim nameValidator As RequiredFieldValidator = BuildControlNameRequired()
            parser.AddParsedSubObject(nameValidator)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td align=""right"" class=""SmallText"">" & vbCrLf & "                                    "))
            Dim adminEmailLabel As Label = BuildControllblAdminEmail()
            parser.AddParsedSubObject(adminEmailLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td class=""SmallText"" colspan=""2"">" & vbCrLf & "                                    "))
            Dim emailBox As TextBox = BuildControltxtEmail()
            parser.AddParsedSubObject(emailBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim emailValidator As RequiredFieldValidator = BuildControlEmailRequired()
            parser.AddParsedSubObject(emailValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            ' Both email validators share the one cell after the text box, and with Dynamic
            ' display each one takes space only when it fails.
            Dim emailFormatValidator As RegularExpressionValidator = BuildControlValidEmail()
            parser.AddParsedSubObject(emailFormatValidator)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td align=""right"" valign=""top"">" & vbCrLf & "                                    "))
            Dim domainsLabel As Label = BuildControllblDomains()
            parser.AddParsedSubObject(domainsLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td valign=""top"">" & vbCrLf & "                                    "))
            Dim domainsBox As TextBox = BuildControltxtDomains()
            parser.AddParsedSubObject(domainsBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td valign=""top"">" & vbCrLf & "                                    "))
            Dim instructionsLabel As Label = BuildControlInstructions()
            parser.AddParsedSubObject(instructionsLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim domainsValidator As RequiredFieldValidator = BuildControlDomainsRequired()
            parser.AddParsedSubObject(domainsValidator)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    "))
            Return view
        End Function

        ''' <summary>
        ''' TemplateControl is set to the page because this control is created inside the group
        ''' box's template. That way, relative paths and expressions resolve against this page
        ''' rather than against the template container.
        ''' </summary>
        Private Function BuildControlchkUseAd() As CheckBox
            Dim ctrl As New CheckBox()
            chkUseAd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkUseAd"
            ctrl.CssClass = "SmallText"
            Return ctrl
        End Function

        ''' <summary>
        ''' AssociatedControlID makes the label render as an HTML label element tied to txtAdDomain.
        ''' The ID has to match the one set in BuildControltxtAdDomain.
        ''' </summary>
        Private Function BuildControllblAdDomain() As Label
            Dim ctrl As New Label()
            lblAdDomain = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblAdDomain"
            ctrl.AssociatedControlID = "txtAdDomain"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Label"
            Return ctrl
        End Function

        Private Function BuildControltxtAdDomain() As TextBox
            Dim ctrl As New TextBox()
            txtAdDomain = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAdDomain"
            ctrl.CssClass = "SmallText"
            ctrl.Width = New Unit(250, UnitType.Pixel)
            Return ctrl
        End Function

        Private Function BuildControllblAdServer() As Label
            Dim ctrl As New Label()
            lblAdServer = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblAdServer"
            ctrl.AssociatedControlID = "txtAdServer"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Label"
            Return ctrl
        End Function

        Private Function BuildControltxtAdServer() As TextBox
            Dim ctrl As New TextBox()
            txtAdServer = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAdServer"
            ctrl.CssClass = "SmallText"
            ctrl.Width = New Unit(250, UnitType.Pixel)
            Return ctrl
        End Function

        Private Function BuildControllblAdPath() As Label
            Dim ctrl As New Label()
            lblAdPath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblAdPath"
            ctrl.AssociatedControlID = "txtAdPath"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Label"
            Return ctrl
        End Function

        Private Function BuildControltxtAdPath() As TextBox
            Dim ctrl As New TextBox()
            txtAdPath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAdPath"
            ctrl.CssClass = "SmallText"
            ctrl.Width = New Unit(250, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' The parsed literal "User Name:" replaces the earlier Text "Label", because a Label with
        ''' no child controls takes a literal sub-object as its Text.
        ''' </summary>
        Private Function BuildControllblAdUserName() As Label
            Dim ctrl As New Label()
            lblAdUserName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblAdUserName"
            ctrl.AssociatedControlID = "txtAdUserName"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Label"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("User Name:"))
            Return ctrl
        End Function

        Private Function BuildControltxtAdUserName() As TextBox
            Dim ctrl As New TextBox()
            txtAdUserName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAdUserName"
            ctrl.CssClass = "SmallText"
            ctrl.Width = New Unit(250, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' As with the user name label, the literal "Password:" becomes the label's Text in place
        ''' of "Label".
        ''' </summary>
        Private Function BuildControllblAdPassword() As Label
            Dim ctrl As New Label()
            lblAdPassword = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblAdPassword"
            ctrl.AssociatedControlID = "txtAdPassword"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Label"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Password:"))
            Return ctrl
        End Function

        Private Function BuildControltxtAdPassword() As TextBox
            Dim ctrl As New TextBox()
            txtAdPassword = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAdPassword"
            ' Password mode renders an input of type password and does not write the value back
            ' into the page on postback. The box is therefore empty after each round trip unless
            ' page code fills it.
            ctrl.TextMode = TextBoxMode.Password
            ctrl.CssClass = "SmallText"
            ctrl.Width = New Unit(250, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs when the group box instantiates its template, using the container that the group
        ''' box supplies. Only then are chkUseAd and the other Active Directory fields assigned, and
        ''' each instantiation reassigns them to the new controls.
        ''' </summary>
        Private Sub BuildActiveDirectoryTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            ' Markup from the shared string resource opens the layout before the checkbox. The
            ' closing tags in the literals that follow assume that markup, so the two must change
            ' together.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20316, 395, True))
            Dim useAdBox As CheckBox = BuildControlchkUseAd()
            parser.AddParsedSubObject(useAdBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                                <tr>" & vbCrLf & "                                                    <td align=""right"">" & vbCrLf & "                                                        "))
            Dim adDomainLabel As Label = BuildControllblAdDomain()
            parser.AddParsedSubObject(adDomainLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                    <td colspan=""2"">" & vbCrLf & "                                                        "))
            Dim adDomainBox As TextBox = BuildControltxtAdDomain()
            parser.AddParsedSubObject(adDomainBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                                <tr>" & vbCrLf & "                                                    <td align=""right"">" & vbCrLf & "                                                        "))
            Dim adServerLabel As Label = BuildControllblAdServer()
            parser.AddParsedSubObject(adServerLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                    <td colspan=""2"">" & vbCrLf & "                                                        "))
            Dim adServerBox As TextBox = BuildControltxtAdServer()
            parser.AddParsedSubObject(adServerBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                                <tr>" & vbCrLf & "                                                    <td align=""right"">" & vbCrLf & "                                                        "))
            Dim adPathLabel As Label = BuildControllblAdPath()
            parser.AddParsedSubObject(adPathLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                    <td colspan=""2"">" & vbCrLf & "                                                        "))
            Dim adPathBox As TextBox = BuildControltxtAdPath()
            parser.AddParsedSubObject(adPathBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                                <tr>" & vbCrLf & "                                                    <td align=""right"">" & vbCrLf & "                                                        "))
            Dim adUserNameLabel As Label = BuildControllblAdUserName()
            parser.AddParsedSubObject(adUserNameLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                    <td colspan=""2"">" & vbCrLf & "                                                        "))
            Dim adUserNameBox As TextBox = BuildControltxtAdUserName()
            parser.AddParsedSubObject(adUserNameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                                <tr>" & vbCrLf & "                                                    <td align=""right"">" & vbCrLf & "                                                        "))
            Dim adPasswordLabel As Label = BuildControllblAdPassword()
            parser.AddParsedSubObject(adPasswordLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                    <td colspan=""2"">" & vbCrLf & "                                                        "))
            Dim adPasswordBox As TextBox = BuildControltxtAdPassword()
            parser.AddParsedSubObject(adPasswordBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                            </table>" & vbCrLf & "                                        "))
        End Sub

        ''' <summary>
        ''' The template is wrapped in a CompiledTemplateBuilder whose delegate points at
        ''' BuildActiveDirectoryTemplate. Its contents are therefore built by the group box when it
        ''' instantiates the template, not by this method.
        ''' </summary>
        Private Function BuildControlWebGroupBox1() As Infragistics.WebUI.Misc.WebGroupBox
            Dim ctrl As New Infragistics.WebUI.Misc.WebGroupBox()
            WebGroupBox1 = ctrl
            DirectCast(ctrl, Control).ApplyStyleSheetSkin(Me)
            DirectCast(ctrl, Infragistics.WebUI.WebControls.WebPanelBase).Template = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildActiveDirectoryTemplate))
            DirectCast(ctrl, Control).ID = "WebGroupBox1"
            DirectCast(ctrl, WebControl).CssClass = "SmallText"
            DirectCast(ctrl, Infragistics.WebUI.WebControls.WebControlBase).ImageDirectory = "~/library/images/"
            ctrl.Text = "Active Directory"
            ' Width is 95 percent of the enclosing cell, which spans the view's full-width table.
            DirectCast(ctrl, WebControl).Width = New Unit(95, UnitType.Percentage)
            Return ctrl
        End Function

        ''' <summary>
        ''' Content for the second tab: a one-cell table holding the group box, whose template
        ''' carries the Active Directory fields.
        ''' </summary>
        Private Function BuildActiveDirectoryView() As ComponentArt.Web.UI.PageView
            Dim view As New ComponentArt.Web.UI.PageView()
            DirectCast(view, Control).ApplyStyleSheetSkin(Me)
            Dim parser As IParserAccessor = view
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <table cellspacing=""5"" class=""table"" style=""width: 100%"">" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td colspan=""3"" valign=""top"">" & vbCrLf & "                                    "))
            Dim groupBox As Infragistics.WebUI.Misc.WebGroupBox = BuildControlWebGroupBox1()
            parser.AddParsedSubObject(groupBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    "))
            Return view
        End Function

        ''' <summary>
        ''' Views go into the multipage's Controls in tab order, so index 0 is the basic settings
        ''' view and index 1 is the Active Directory view.
        ''' </summary>
        Private Sub BuildPageViews(ByVal views As ControlCollection)
            Dim basicView As ComponentArt.Web.UI.PageView = BuildBasicSettingsView()
            views.Add(basicView)
            Dim adView As ComponentArt.Web.UI.PageView = BuildActiveDirectoryView()
            views.Add(adView)
        End Sub

        ''' <summary>
        ''' The ID "MultiPage1" is what the tab strip's MultiPageId refers to. Views are built and
        ''' added after the ID and width are set, and the 450px width matches the enclosing panel.
        ''' </summary>
        Private Function BuildControlMultiPage1() As ComponentArt.Web.UI.MultiPage
            Dim ctrl As New ComponentArt.Web.UI.MultiPage()
            MultiPage1 = ctrl
            DirectCast(ctrl, Control).ApplyStyleSheetSkin(Me)
            DirectCast(ctrl, Control).ID = "MultiPage1"
            DirectCast(ctrl, WebControl).CssClass = "MultiPage"
            DirectCast(ctrl, WebControl).Width = New Unit(450, UnitType.Pixel)
            BuildPageViews(ctrl.Controls)
            Return ctrl
        End Function

        ''' <summary>
        ''' No Text is assigned here, unlike btnClose, which is given its caption below.
        ''' </summary>
        Private Function BuildControlbtnSaveSite() As Button
            Dim ctrl As New Button()
            btnSaveSite = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSaveSite"
            Return ctrl
        End Function

        Private Function BuildControlbtnClose() As Button
            Dim ctrl As New Button()
            btnClose = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnClose"
            ctrl.Text = "Close Window"
            Return ctrl
        End Function

        Private Function BuildControltxtResult() As Label
            Dim ctrl As New Label()
            txtResult = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtResult"
            ctrl.CssClass = "SmallText"
            ctrl.Font.Bold = True
            ' Starts hidden, so it renders nothing until page code sets Visible to True. The bold
            ' font applies once it is shown.
            ctrl.Visible = False
            Return ctrl
        End Function

        ''' <summary>
        ''' The panel wraps the tab strip, the multipage and a table holding the buttons and the
        ''' result label. The call order below sets the render order, so the strip appears above the
        ''' multipage.
        ''' </summary>
        Private Function BuildControlMyPanel() As Panel
            Dim ctrl As New Panel()
            MyPanel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MyPanel"
            ctrl.CssClass = "Panel"
            ctrl.Width = New Unit(450, UnitType.Pixel)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim tabStrip As ComponentArt.Web.UI.TabStrip = BuildControlTabStrip1()
            parser.AddParsedSubObject(tabStrip)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim multiPage As ComponentArt.Web.UI.MultiPage = BuildControlMultiPage1()
            parser.AddParsedSubObject(multiPage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <table cellspacing=""5"" class=""table"" style=""width: 100%"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td align=""center"" colspan=""3"" valign=""top"">" & vbCrLf & "                            "))
            Dim saveButton As Button = BuildControlbtnSaveSite()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim closeButton As Button = BuildControlbtnClose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td align=""center"" colspan=""3"" valign=""top"">" & vbCrLf & "                            "))
            Dim resultLabel As Label = BuildControltxtResult()
            parser.AddParsedSubObject(resultLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            "))
            Return ctrl
        End Function

        ''' <summary>
        ''' The form holds three divs, Title, Help and Content, each wrapping one control. The
        ''' validators, buttons and text boxes sit inside this HtmlForm, so their values and clicks
        ''' post back through it.
        ''' </summary>
        Private Function BuildControlform1() As HtmlForm
            Dim ctrl As New HtmlForm()
            form1 = ctrl
            ctrl.ID = "form1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""Title"">" & vbCrLf & "            "))
            Dim titleLiteral As Literal = BuildControlPageTitle()
            parser.AddParsedSubObject(titleLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>        " & vbCrLf & "        <div id=""Help"">" & vbCrLf & "            "))
            Dim helpImage As ImageButton = BuildControlHelpButton()
            parser.AddParsedSubObject(helpImage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div id=""Content"">" & vbCrLf & "            "))
            Dim contentPanel As Panel = BuildControlMyPanel()
            parser.AddParsedSubObject(contentPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Culture and UICulture set to "Auto" take the culture from the browser's language header.
        ''' Both are set before InitializeCulture runs, so an override of that method sees them and
        ''' can change them before any control is built.
        ''' </summary>
        Private Sub BuildControlTree(ByVal page As system_siteprops_aspx)
            page.Culture = "Auto"
            page.UICulture = "Auto"
            ' With event validation off, postback values and event arguments are not checked
            ' against what the page rendered.
            page.EnableEventValidation = False
            InitializeCulture()
            Dim parser As IParserAccessor = page
            ' This literal carries the doctype and the opening html tag. The matching closing tags
            ' come in the last literal, after the head and the form.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf))
            Dim head As HtmlHead = BuildHead()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim form As HtmlForm = BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Order matters here. The resource pointer must be set before BuildControlTree, since
        ''' BuildHead reads markup from it. The tree is then built before the file dependencies are
        ''' attached and input validation is switched on.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            AddWrappedFileDependencies(fileDependencies)
            ' ValidateInput marks the request so that form, query string and cookie values are
            ' checked for dangerous markup when they are read.
            Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value that is the same for every instance of the type.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 79375899
        End Function

        ''' <summary>
        ''' Handles each request by passing it straight to the base page's processing.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class
End Namespace
