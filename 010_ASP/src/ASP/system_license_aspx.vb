' Builds the license page's control tree in code and serves it as an HTTP handler on top of the
' system_license class. FrameworkInitialize drives the work in this order: it points the page at
' the shared string resource, then calls __BuildControlTree, then registers file dependencies and
' turns on request validation. __BuildControlTree sets the master page and culture and registers
' two content templates. The "Content" template nests a panel holding a tab strip and a multi-page
' with four page views: summary, registration, mailbox-license grid and site detail. Each builder
' method creates its controls, stores them in inherited fields, and appends them between literal
' HTML fragments. Shared fields are filled by the first constructed instance and reused by every
' later one.
Namespace ASP

    <Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class system_license_aspx
        Inherits system_license
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Becomes True once the two fields below are filled. While it is False, each new instance
        ''' redoes the loading work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's string resource, read once through ReadStringResource.
        ''' CreateResourceBasedLiteralControl calls in the summary view and the loading template
        ''' take their markup from it, so SetStringResourcePointer must run before those literals
        ''' are built.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the page, master and user-control files. It is added to every instance
        ''' so that a change to any of those files invalidates the compiled page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' ASP.NET creates a new instance of this handler for each request, so this constructor
        ''' runs per request, while the shared block inside it does its work only on the first
        ''' instance.
        ''' </summary>
        Public Sub New()
            ' Set before anything else, because it gives the page its identity and the base that ~
            ' paths resolve from.
            Me.AppRelativeVirtualPath = "~/system/license.aspx"
            ' Only the first instance pays for reading the resource and wrapping the dependencies;
            ' later instances reuse the shared values.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Declaring the array with upper bound 7 gives eight slots, indices 0 through 7,
                ' one per file below. Adding a file means raising the bound as well.
                Dim dependencies(7) As String
                dependencies(0) = "~/system/license.aspx"
                dependencies(1) = "~/master.master"
                dependencies(2) = "~/master.master.vb"
                dependencies(3) = "~/system/license.aspx.vb"
                dependencies(4) = "~/controls/superadmin.ascx"
                dependencies(5) = "~/controls/superadmin.ascx.vb"
                dependencies(6) = "~/controls/siteinfo.ascx"
                dependencies(7) = "~/controls/siteinfo.ascx.vb"
                ' Wraps the array into the form AddWrappedFileDependencies expects, so later
                ' requests do not rebuild it.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' Set only after both shared fields hold their values.
                __initialized = True
            End If
            ' ScriptTimeout is in seconds. 30,000,000 / 86,400 is about 347 days, so in practice a
            ' request on this page is not cut off by the timeout.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False stops ASP.NET from binding methods such as Page_Load by name. Page event
        ''' handlers must be attached explicitly, for example with Handles clauses, or they will not
        ''' run.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Creates the superadmin user control for the "Menu" placeholder. InitializeAsUserControl
        ''' hands it this page so its own framework initialization runs even though it is created
        ''' with New. ID is set afterwards, which gives it Superadmin1 within its naming container.
        ''' </summary>
        Private Function __BuildControlSuperadmin1() As controls_superadmin_ascx
            Dim control As New controls_superadmin_ascx()
            ' The inherited field points at the control before it initializes, so code using
            ' Superadmin1 sees this instance.
            Me.Superadmin1 = control
            control.InitializeAsUserControl(Me.Page)
            control.ID = "Superadmin1"
            Return control
        End Function

        ''' <summary>
        ''' Fills the "Menu" content template when the master page instantiates it: a whitespace
        ''' literal, the superadmin control, then a trailing line break, in that render order.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = DirectCast(__ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim superadmin As controls_superadmin_ascx = Me.__BuildControlSuperadmin1()
            parser.AddParsedSubObject(superadmin)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Page heading literal placed inside the Title div by __BuildControlContent2.
        ''' </summary>
        Private Function __BuildControlPageTitle() As System.Web.UI.WebControls.Literal
            Dim literal As New System.Web.UI.WebControls.Literal()
            Me.PageTitle = literal
            ' Created inside a content template rather than directly under the page, so
            ' TemplateControl ties it back to this page for path and resource resolution.
            literal.TemplateControl = Me
            literal.ID = "PageTitle"
            literal.Text = "SpamCenter License Information"
            Return literal
        End Function

        ''' <summary>
        ''' Help image button. Because it is an ImageButton, a click posts the page back.
        ''' </summary>
        Private Function __BuildControlHelpButton() As System.Web.UI.WebControls.ImageButton
            Dim button As New System.Web.UI.WebControls.ImageButton()
            Me.HelpButton = button
            button.TemplateControl = Me
            ' Applies the theme's stylesheet skin for ImageButton, if a theme defines one.
            ' Properties set on the lines after it override the skin.
            button.ApplyStyleSheetSkin(Me)
            button.ID = "HelpButton"
            button.ImageAlign = System.Web.UI.WebControls.ImageAlign.AbsBottom
            ' The leading ~ resolves from the application root, so the image path stays correct
            ' regardless of the page's folder.
            button.ImageUrl = "~/library/images/help.gif"
            Return button
        End Function

        ''' <summary>
        ''' Normal tab appearance. Its LookId "DefaultTabLook" is the key the tab strip uses for
        ''' DefaultItemLookId and all four scroll looks, so renaming it breaks those references.
        ''' Left and right icons are 3 by 21 px around a label with 10 px side padding, 5 px top and
        ''' 4 px bottom.
        ''' </summary>
        Private Function __BuildControlDefaultTabLook() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "DefaultTab"
            look.HoverCssClass = "DefaultTabHover"
            look.HoverLeftIconUrl = "hover_tab_left_icon.gif"
            look.HoverRightIconUrl = "hover_tab_right_icon.gif"
            look.LabelPaddingBottom = New System.Web.UI.WebControls.Unit(4.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LabelPaddingLeft = New System.Web.UI.WebControls.Unit(10.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LabelPaddingRight = New System.Web.UI.WebControls.Unit(10.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LabelPaddingTop = New System.Web.UI.WebControls.Unit(5.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LeftIconHeight = New System.Web.UI.WebControls.Unit(21.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' Icon names are relative file names, resolved against the tab strip's ImagesBaseUrl
            ' of ~/library/images/.
            look.LeftIconUrl = "tab_left_icon.gif"
            look.LeftIconWidth = New System.Web.UI.WebControls.Unit(3.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LookId = "DefaultTabLook"
            look.RightIconHeight = New System.Web.UI.WebControls.Unit(21.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.RightIconUrl = "tab_right_icon.gif"
            look.RightIconWidth = New System.Web.UI.WebControls.Unit(3.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return look
        End Function

        ''' <summary>
        ''' Selected tab appearance, found through DefaultSelectedItemLookId = "SelectedTabLook".
        ''' Unlike the default look it has no hover class or hover icons, and its top padding is 4
        ''' px instead of 5.
        ''' </summary>
        Private Function __BuildControlSelectedTabLook() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "SelectedTab"
            look.LabelPaddingBottom = New System.Web.UI.WebControls.Unit(4.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LabelPaddingLeft = New System.Web.UI.WebControls.Unit(10.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LabelPaddingRight = New System.Web.UI.WebControls.Unit(10.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LabelPaddingTop = New System.Web.UI.WebControls.Unit(4.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LeftIconHeight = New System.Web.UI.WebControls.Unit(21.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LeftIconUrl = "selected_tab_left_icon.gif"
            look.LeftIconWidth = New System.Web.UI.WebControls.Unit(3.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.LookId = "SelectedTabLook"
            look.RightIconHeight = New System.Web.UI.WebControls.Unit(21.0R, System.Web.UI.WebControls.UnitType.Pixel)
            look.RightIconUrl = "selected_tab_right_icon.gif"
            look.RightIconWidth = New System.Web.UI.WebControls.Unit(3.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return look
        End Function

        ''' <summary>
        ''' The tab strip resolves look ids against this collection, so a look only takes effect
        ''' once it is added here.
        ''' </summary>
        Private Sub __BuildControlItemLooks(ByVal __ctrl As ComponentArt.Web.UI.ItemLookCollection)
            Dim defaultLook As ComponentArt.Web.UI.ItemLook = Me.__BuildControlDefaultTabLook()
            __ctrl.Add(defaultLook)
            Dim selectedLook As ComponentArt.Web.UI.ItemLook = Me.__BuildControlSelectedTabLook()
            __ctrl.Add(selectedLook)
        End Sub

        ''' <summary>
        ''' Each tab builder stores its tab in an inherited field and sets only its caption. The tab
        ''' shows whichever page view sits at the same position in the multi-page.
        ''' </summary>
        Private Function __BuildControlTabStripTab1() As ComponentArt.Web.UI.TabStripTab
            Dim tab As New ComponentArt.Web.UI.TabStripTab()
            Me.TabStripTab1 = tab
            ' Applies any theme skin before the ID and caption are set.
            tab.ApplyStyleSheetSkin(Me)
            tab.ID = "TabStripTab1"
            tab.Text = "Summary"
            Return tab
        End Function

        Private Function __BuildControlTabStripTab2() As ComponentArt.Web.UI.TabStripTab
            Dim tab As New ComponentArt.Web.UI.TabStripTab()
            Me.TabStripTab2 = tab
            tab.ApplyStyleSheetSkin(Me)
            tab.ID = "TabStripTab2"
            tab.Text = "Registration"
            Return tab
        End Function

        Private Function __BuildControlTabStripTab3() As ComponentArt.Web.UI.TabStripTab
            Dim tab As New ComponentArt.Web.UI.TabStripTab()
            Me.TabStripTab3 = tab
            tab.ApplyStyleSheetSkin(Me)
            tab.ID = "TabStripTab3"
            tab.Text = "Mailbox Licenses"
            Return tab
        End Function

        Private Function __BuildControlTabStripTab4() As ComponentArt.Web.UI.TabStripTab
            Dim tab As New ComponentArt.Web.UI.TabStripTab()
            Me.TabStripTab4 = tab
            tab.ApplyStyleSheetSkin(Me)
            tab.ID = "TabStripTab4"
            tab.Text = "Site Detail"
            Return tab
        End Function

        ''' <summary>
        ''' Adds the tabs in display order: Summary, Registration, Mailbox Licenses, Site Detail.
        ''' This is the same order as __BuildControlPageViews, and the two lists must stay aligned
        ''' when a tab is added or moved.
        ''' </summary>
        Private Sub __BuildControlTabs(ByVal __ctrl As ComponentArt.Web.UI.TabStripTabCollection)
            Dim tab1 As ComponentArt.Web.UI.TabStripTab = Me.__BuildControlTabStripTab1()
            __ctrl.Add(tab1)
            Dim tab2 As ComponentArt.Web.UI.TabStripTab = Me.__BuildControlTabStripTab2()
            __ctrl.Add(tab2)
            Dim tab3 As ComponentArt.Web.UI.TabStripTab = Me.__BuildControlTabStripTab3()
            __ctrl.Add(tab3)
            Dim tab4 As ComponentArt.Web.UI.TabStripTab = Me.__BuildControlTabStripTab4()
            __ctrl.Add(tab4)
        End Sub

        ''' <summary>
        ''' MultiPageId links this strip to MultiPage1 by ID, so selecting a tab switches the
        ''' visible page view; the string must match the ID set in __BuildControlMultiPage1. The
        ''' look-id properties only name looks; the looks themselves are added at the end.
        ''' </summary>
        Private Function __BuildControlTabStrip1() As ComponentArt.Web.UI.TabStrip
            Dim tabStrip As New ComponentArt.Web.UI.TabStrip()
            Me.TabStrip1 = tabStrip
            tabStrip.ApplyStyleSheetSkin(Me)
            tabStrip.ID = "TabStrip1"
            ' Auto lets the control choose its rendering from the requesting browser.
            tabStrip.ClientTarget = ComponentArt.Web.UI.ClientTargetLevel.Auto
            tabStrip.CssClass = "TopGroup"
            tabStrip.DefaultDisabledItemLookId = "DisabledTabLook"
            ' A 1 px gap between neighbouring tabs, repeated for the top group.
            tabStrip.DefaultGroupTabSpacing = New System.Web.UI.WebControls.Unit(1.0R, System.Web.UI.WebControls.UnitType.Pixel)
            tabStrip.DefaultItemLookId = "DefaultTabLook"
            tabStrip.DefaultSelectedItemLookId = "SelectedTabLook"
            ' Base folder for the relative icon file names given in the item looks.
            tabStrip.ImagesBaseUrl = "~/library/images/"
            tabStrip.MultiPageId = "MultiPage1"
            tabStrip.ScrollDownLookId = "DefaultTabLook"
            tabStrip.ScrollLeftLookId = "DefaultTabLook"
            tabStrip.ScrollRightLookId = "DefaultTabLook"
            tabStrip.ScrollUpLookId = "DefaultTabLook"
            tabStrip.TopGroupTabSpacing = New System.Web.UI.WebControls.Unit(1.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' Looks and tabs are added last, after every property that refers to them by id has
            ' been set.
            Me.__BuildControlItemLooks(tabStrip.ItemLooks)
            Me.__BuildControlTabs(tabStrip.Tabs)
            Return tabStrip
        End Function

        ''' <summary>
        ''' Summary rows pair a bold lbl label on the left with a plain txt label on the right.
        ''' Every one of them starts with the text "Label", which shows on screen unless something
        ''' sets Text later.
        ''' </summary>
        Private Function __BuildControllblUser() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblUser = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblUser"
            label.CssClass = "SmallText"
            label.Font.Bold = True
            label.Text = "Label"
            Return label
        End Function

        ''' <summary>
        ''' Value half of the user row, right-aligned by its table cell and not bold.
        ''' </summary>
        Private Function __BuildControltxtUser() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.txtUser = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "txtUser"
            label.CssClass = "SmallText"
            label.Text = "Label"
            Return label
        End Function

        Private Function __BuildControllblOrg() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblOrg = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblOrg"
            label.CssClass = "SmallText"
            label.Font.Bold = True
            label.Text = "Label"
            Return label
        End Function

        Private Function __BuildControltxtOrg() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.txtOrg = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "txtOrg"
            label.CssClass = "SmallText"
            label.Text = "Label"
            Return label
        End Function

        Private Function __BuildControllblExpires() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblExpires = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblExpires"
            label.CssClass = "SmallText"
            label.Font.Bold = True
            label.Text = "Label"
            Return label
        End Function

        Private Function __BuildControltxtExpires() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.txtExpires = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "txtExpires"
            label.CssClass = "SmallText"
            label.Text = "Label"
            Return label
        End Function

        ''' <summary>
        ''' Current-mailbox caption. It is the label that follows the resource-based literal in the
        ''' summary table.
        ''' </summary>
        Private Function __BuildControllblCurrentMb() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblCurrentMb = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblCurrentMb"
            label.CssClass = "SmallText"
            label.Font.Bold = True
            label.Text = "Label"
            Return label
        End Function

        Private Function __BuildControltxtCurrentMb() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.txtCurrentMb = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "txtCurrentMb"
            label.CssClass = "SmallText"
            label.Text = "Label"
            Return label
        End Function

        Private Function __BuildControllblLicensedMb() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblLicensedMb = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblLicensedMb"
            label.CssClass = "SmallText"
            label.Font.Bold = True
            label.Text = "Label"
            Return label
        End Function

        Private Function __BuildControltxtLicensedMb() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.txtLicensedMb = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "txtLicensedMb"
            label.CssClass = "SmallText"
            label.Text = "Label"
            Return label
        End Function

        ''' <summary>
        ''' Builds the Summary view as a two-column table 475 px wide with rows for user,
        ''' organization, expiry, current mailboxes and licensed mailboxes. Each label or value is
        ''' preceded by a literal that opens its cell and followed by one that closes it.
        ''' </summary>
        Private Function __BuildControlSummaryPageView() As ComponentArt.Web.UI.PageView
            Dim pageView As New ComponentArt.Web.UI.PageView()
            pageView.ApplyStyleSheetSkin(Me)
            Dim parser As System.Web.UI.IParserAccessor = DirectCast(pageView, System.Web.UI.IParserAccessor)
            ' LiteralControl text renders verbatim, so each <td> or <tr> opened in one literal has
            ' to be closed by a later literal.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <table border=""0"" cellspacing=""5"" width=""475"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            Dim userLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblUser()
            parser.AddParsedSubObject(userLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td align=""right"">" & vbCrLf & "                                "))
            Dim userText As System.Web.UI.WebControls.Label = Me.__BuildControltxtUser()
            parser.AddParsedSubObject(userText)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            Dim orgLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblOrg()
            parser.AddParsedSubObject(orgLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td align=""right"">" & vbCrLf & "                                "))
            Dim orgText As System.Web.UI.WebControls.Label = Me.__BuildControltxtOrg()
            parser.AddParsedSubObject(orgText)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            Dim expiresLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblExpires()
            parser.AddParsedSubObject(expiresLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td align=""right"">" & vbCrLf & "                                "))
            Dim expiresText As System.Web.UI.WebControls.Label = Me.__BuildControltxtExpires()
            parser.AddParsedSubObject(expiresText)
            ' This fragment comes from the shared string resource set up in FrameworkInitialize;
            ' the arguments pick the fragment within that resource. Its markup therefore isn't
            ' visible here, and edits to nearby literals must still fit around it.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21472, 325, True))
            Dim currentMbLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblCurrentMb()
            parser.AddParsedSubObject(currentMbLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td align=""right"">" & vbCrLf & "                                "))
            Dim currentMbText As System.Web.UI.WebControls.Label = Me.__BuildControltxtCurrentMb()
            parser.AddParsedSubObject(currentMbText)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            Dim licensedMbLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblLicensedMb()
            parser.AddParsedSubObject(licensedMbLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td align=""right"">" & vbCrLf & "                                "))
            Dim licensedMbText As System.Web.UI.WebControls.Label = Me.__BuildControltxtLicensedMb()
            parser.AddParsedSubObject(licensedMbText)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                "))
            Return pageView
        End Function

        ''' <summary>
        ''' Instruction text for the Registration view. No Text is set, so it renders empty until
        ''' something fills it.
        ''' </summary>
        Private Function __BuildControllblRegInstructions() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblRegInstructions = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblRegInstructions"
            label.CssClass = "SmallText"
            Return label
        End Function

        ''' <summary>
        ''' AssociatedControlID makes this label render as an HTML label element pointing at
        ''' txtRegUser, so clicking it focuses that box. The string must match the text box ID
        ''' exactly.
        ''' </summary>
        Private Function __BuildControllblRegUser() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblRegUser = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblRegUser"
            label.AssociatedControlID = "txtRegUser"
            label.CssClass = "SmallText"
            label.Font.Bold = True
            Return label
        End Function

        ''' <summary>
        ''' Single-line text box for the registrant's name, reachable through the inherited
        ''' txtRegUser field.
        ''' </summary>
        Private Function __BuildControltxtRegUser() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            Me.txtRegUser = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtRegUser"
            textBox.CssClass = "SmallText"
            Return textBox
        End Function

        ''' <summary>
        ''' Label tied to txtRegOrg in the same way as the user label.
        ''' </summary>
        Private Function __BuildControllblRegOrg() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblRegOrg = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblRegOrg"
            label.AssociatedControlID = "txtRegOrg"
            label.CssClass = "SmallText"
            label.Font.Bold = True
            Return label
        End Function

        Private Function __BuildControltxtRegOrg() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            Me.txtRegOrg = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtRegOrg"
            textBox.CssClass = "SmallText"
            Return textBox
        End Function

        ''' <summary>
        ''' Label tied to txtSerial, in bold like the other registration captions.
        ''' </summary>
        Private Function __BuildControllblSerial() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblSerial = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblSerial"
            label.AssociatedControlID = "txtSerial"
            label.CssClass = "SmallText"
            label.Font.Bold = True
            Return label
        End Function

        ''' <summary>
        ''' Text box for the serial number; nothing here limits its length or format.
        ''' </summary>
        Private Function __BuildControltxtSerial() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            Me.txtSerial = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtSerial"
            textBox.CssClass = "SmallText"
            Return textBox
        End Function

        ''' <summary>
        ''' Neither a caption nor a click handler is set here; both have to come from code using the
        ''' btnRegister field.
        ''' </summary>
        Private Function __BuildControlbtnRegister() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            Me.btnRegister = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnRegister"
            Return button
        End Function

        ''' <summary>
        ''' Result label, starting empty and, unlike the other labels, with no SmallText class.
        ''' </summary>
        Private Function __BuildControlResult() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.Result = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Result"
            Return label
        End Function

        ''' <summary>
        ''' Registration view: a full-width instruction row, then label/text-box rows for user,
        ''' organization and serial, then centered full-width rows for the register button and the
        ''' result label. The 475 px table matches the Summary view's width.
        ''' </summary>
        Private Function __BuildControlRegistrationPageView() As ComponentArt.Web.UI.PageView
            Dim pageView As New ComponentArt.Web.UI.PageView()
            pageView.ApplyStyleSheetSkin(Me)
            Dim parser As System.Web.UI.IParserAccessor = DirectCast(pageView, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <table border=""0"" cellspacing=""5"" width=""475"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                "))
            Dim instructionsLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblRegInstructions()
            parser.AddParsedSubObject(instructionsLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            Dim regUserLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblRegUser()
            parser.AddParsedSubObject(regUserLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td align=""right"">" & vbCrLf & "                                "))
            Dim regUserText As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtRegUser()
            parser.AddParsedSubObject(regUserText)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            Dim regOrgLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblRegOrg()
            parser.AddParsedSubObject(regOrgLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td align=""right"">" & vbCrLf & "                                "))
            Dim regOrgText As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtRegOrg()
            parser.AddParsedSubObject(regOrgText)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            Dim serialLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblSerial()
            parser.AddParsedSubObject(serialLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td align=""right"">" & vbCrLf & "                                "))
            Dim serialText As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtSerial()
            parser.AddParsedSubObject(serialText)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td align=""center"" colspan=""2"">" & vbCrLf & "                                "))
            Dim registerButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnRegister()
            parser.AddParsedSubObject(registerButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td align=""center"" colspan=""2"">" & vbCrLf & "                                "))
            Dim resultLabel As System.Web.UI.WebControls.Label = Me.__BuildControlResult()
            parser.AddParsedSubObject(resultLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                "))
            Return pageView
        End Function

        ''' <summary>
        ''' Hidden, read-only key column. Its DataField matches the level's DataKeyField, so each
        ''' row keeps its licenseID for delete and update callbacks even though users never see it.
        ''' </summary>
        Private Function __BuildControlLicenseIdColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.DataField = "licenseID"
            column.AllowEditing = ComponentArt.Web.UI.InheritBool.[False]
            column.Visible = False
            Return column
        End Function

        ''' <summary>
        ''' Serial column, 300 px wide. It is the only data column not marked read-only, so editing
        ''' a row changes just the serial.
        ''' </summary>
        Private Function __BuildControlSerialColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.DataField = "serial"
            column.Width = 300
            column.HeadingText = "Serial Number"
            Return column
        End Function

        ''' <summary>
        ''' Right-aligned, read-only mailbox count. FormatString N0 adds thousands separators and
        ''' drops decimals, so 1234.0 shows as "1,234" under an en-US culture.
        ''' </summary>
        Private Function __BuildControlUserCountColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.Align = ComponentArt.Web.UI.TextAlign.Right
            column.AllowEditing = ComponentArt.Web.UI.InheritBool.[False]
            column.DataField = "UserCount"
            column.HeadingText = "Mailboxes"
            column.FormatString = "N0"
            Return column
        End Function

        ''' <summary>
        ''' Action cell. Each data cell renders the EditTemplate Delete link, and EditControlType
        ''' EditCommand makes the cell show the edit-command template while its row is being edited.
        ''' </summary>
        Private Function __BuildControlActionsColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.Align = ComponentArt.Web.UI.TextAlign.Center
            column.DataCellClientTemplateId = "EditTemplate"
            column.EditControlType = ComponentArt.Web.UI.GridColumnEditControlType.EditCommand
            column.HeadingText = "Actions"
            column.Width = 100
            Return column
        End Function

        ''' <summary>
        ''' Columns are added in display order, with the hidden key column first.
        ''' </summary>
        Private Sub __BuildControlGridColumns(ByVal __ctrl As ComponentArt.Web.UI.GridColumnCollection)
            Dim licenseIdColumn As ComponentArt.Web.UI.GridColumn = Me.__BuildControlLicenseIdColumn()
            __ctrl.Add(licenseIdColumn)
            Dim serialColumn As ComponentArt.Web.UI.GridColumn = Me.__BuildControlSerialColumn()
            __ctrl.Add(serialColumn)
            Dim userCountColumn As ComponentArt.Web.UI.GridColumn = Me.__BuildControlUserCountColumn()
            __ctrl.Add(userCountColumn)
            Dim actionsColumn As ComponentArt.Web.UI.GridColumn = Me.__BuildControlActionsColumn()
            __ctrl.Add(actionsColumn)
        End Sub

        ''' <summary>
        ''' Single grid level. EditCommandClientTemplateId and InsertCommandClientTemplateId name
        ''' the client templates built below by ID, so these strings must stay equal to the template
        ''' IDs. Grouping is off and selector cells are hidden.
        ''' </summary>
        Private Function __BuildControlGridLevel() As ComponentArt.Web.UI.GridLevel
            Dim level As New ComponentArt.Web.UI.GridLevel()
            level.AllowGrouping = False
            level.AlternatingRowCssClass = "AlternatingRow"
            level.DataCellCssClass = "DataCell"
            level.DataKeyField = "licenseID"
            level.EditCellCssClass = "EditDataCell"
            level.EditCommandClientTemplateId = "EditCommandTemplate"
            level.EditFieldCssClass = "EditDataField"
            level.GroupHeadingCssClass = "GroupHeading"
            level.HeadingCellCssClass = "HeadingCell"
            level.HeadingRowCssClass = "HeadingRow"
            level.HeadingTextCssClass = "HeadingCellText"
            level.InsertCommandClientTemplateId = "InsertCommandTemplate"
            level.RowCssClass = "Row"
            level.SelectedRowCssClass = "SelectedRow"
            level.ShowSelectorCells = False
            level.SortAscendingImageUrl = "asc.gif"
            level.SortDescendingImageUrl = "desc.gif"
            Me.__BuildControlGridColumns(level.Columns)
            Return level
        End Function

        ''' <summary>
        ''' Only one level is added, so the grid shows a flat list without child tables.
        ''' </summary>
        Private Sub __BuildControlGridLevels(ByVal __ctrl As ComponentArt.Web.UI.GridLevelCollection)
            Dim level As ComponentArt.Web.UI.GridLevel = Me.__BuildControlGridLevel()
            __ctrl.Add(level)
        End Sub

        ''' <summary>
        ''' Per-row Delete link. The ## DataItem.ClientId ## expression is filled in on the client
        ''' for each row, so deleteRow receives that row's client id.
        ''' </summary>
        Private Function __BuildControlEditTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            Me.EditTemplate = template
            template.ID = "EditTemplate"
            Dim parser As System.Web.UI.IParserAccessor = DirectCast(template, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <a href=""javascript:deleteRow('## DataItem.ClientId ##')"">Delete</a>" & vbCrLf & "            "))
            Return template
        End Function

        ''' <summary>
        ''' Shown in the action cell while a row is being edited. Update calls a page-level editRow
        ''' function, and Cancel calls EditCancel on the grid's client object ctl00_Content_Grid1.
        ''' That name is Grid1's client id inside the master page's Content placeholder, so renaming
        ''' the grid or the placeholder, or moving the grid into another naming container, breaks
        ''' these links.
        ''' </summary>
        Private Function __BuildControlEditCommandTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            Me.EditCommandTemplate = template
            template.ID = "EditCommandTemplate"
            Dim parser As System.Web.UI.IParserAccessor = DirectCast(template, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <a href=""javascript:editRow();"">Update</a> | <a href=""javascript:ctl00_Content_Grid1.EditCancel();"">" & vbCrLf & "                    Cancel</a>" & vbCrLf & "            "))
            Return template
        End Function

        ''' <summary>
        ''' Shown for a newly added row: Save calls insertRow, and Cancel uses the same grid client
        ''' object as the edit template.
        ''' </summary>
        Private Function __BuildControlInsertCommandTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            Me.InsertCommandTemplate = template
            template.ID = "InsertCommandTemplate"
            Dim parser As System.Web.UI.IParserAccessor = DirectCast(template, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <a href=""javascript:insertRow();"">Save</a> | <a href=""javascript:ctl00_Content_Grid1.EditCancel();"">" & vbCrLf & "                    Cancel</a>" & vbCrLf & "            "))
            Return template
        End Function

        ''' <summary>
        ''' Loading-panel markup taken from the string resource. The grid finds it through the ID
        ''' LoadingFeedbackTemplate and shows it while a callback is pending.
        ''' </summary>
        Private Function __BuildControlLoadingFeedbackTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            Me.LoadingFeedbackTemplate = template
            template.ID = "LoadingFeedbackTemplate"
            Dim parser As System.Web.UI.IParserAccessor = DirectCast(template, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21797, 432, True))
            Return template
        End Function

        ''' <summary>
        ''' The grid and its level find these templates by ID, not by their position in the list.
        ''' </summary>
        Private Sub __BuildControlClientTemplates(ByVal __ctrl As System.Collections.ArrayList)
            Dim editTemplateControl As ComponentArt.Web.UI.ClientTemplate = Me.__BuildControlEditTemplate()
            __ctrl.Add(editTemplateControl)
            Dim editCommandTemplateControl As ComponentArt.Web.UI.ClientTemplate = Me.__BuildControlEditCommandTemplate()
            __ctrl.Add(editCommandTemplateControl)
            Dim insertCommandTemplateControl As ComponentArt.Web.UI.ClientTemplate = Me.__BuildControlInsertCommandTemplate()
            __ctrl.Add(insertCommandTemplateControl)
            Dim loadingFeedbackTemplateControl As ComponentArt.Web.UI.ClientTemplate = Me.__BuildControlLoadingFeedbackTemplate()
            __ctrl.Add(loadingFeedbackTemplateControl)
        End Sub

        ''' <summary>
        ''' Editable grid of mailbox licenses. RunningMode Client keeps the rows on the browser
        ''' side, while the three AutoCallBackOn flags send each delete, insert and update back to
        ''' the server as a callback.
        ''' </summary>
        Private Function __BuildControlGrid1() As ComponentArt.Web.UI.Grid
            Dim grid As New ComponentArt.Web.UI.Grid()
            Me.Grid1 = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "Grid1"
            grid.AllowEditing = True
            grid.AllowMultipleSelect = False
            grid.AllowPaging = False
            grid.AutoCallBackOnDelete = True
            grid.AutoCallBackOnInsert = True
            grid.AutoCallBackOnUpdate = True
            grid.AutoFocusSearchBox = False
            ' These properties name client-side functions, onDelete, onInsert and onUpdate, that
            ' the rendered page must define for the grid to call on those actions.
            grid.ClientSideOnDelete = "onDelete"
            grid.ClientSideOnInsert = "onInsert"
            grid.ClientSideOnUpdate = "onUpdate"
            grid.CssClass = "Grid"
            grid.EmptyGridText = "No mailbox licenses"
            grid.FooterCssClass = "GridFooter"
            grid.GroupByTextCssClass = "GroupByText"
            grid.GroupingNotificationTextCssClass = "GridHeaderText"
            grid.GroupingPageSize = 5
            grid.HeaderCssClass = "GridHeader"
            grid.ImagesBaseUrl = "~/library/images"
            grid.KeyboardEnabled = False
            ' Must equal the loading template's ID set in __BuildControlLoadingFeedbackTemplate.
            grid.LoadingPanelClientTemplateId = "LoadingFeedbackTemplate"
            ' Centers the loading panel over the grid.
            grid.LoadingPanelPosition = ComponentArt.Web.UI.GridRelativePosition.MiddleCenter
            grid.PagerButtonHeight = 0
            grid.PagerButtonWidth = 0
            grid.PagerImagesFolderUrl = "~/library/images/pager"
            grid.PagerStyle = ComponentArt.Web.UI.GridPagerStyle.Slider
            grid.PagerTextCssClass = "GridHeaderText"
            grid.PageSize = 15
            grid.PreExpandOnGroup = True
            grid.RunningMode = ComponentArt.Web.UI.GridRunningMode.Client
            grid.SearchOnKeyPress = False
            grid.ShowFooter = False
            grid.ShowHeader = False
            grid.ShowSearchBox = False
            ' Fixes the grid at 300 px inside the 500 px multi-page.
            grid.Width = New System.Web.UI.WebControls.Unit(300.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' Levels and client templates are added after the grid's own properties, including the
            ' template ids that refer to them.
            Me.__BuildControlGridLevels(grid.Levels)
            Me.__BuildControlClientTemplates(grid.ClientTemplates)
            Return grid
        End Function

        ''' <summary>
        ''' "Add License" link that runs client script instead of navigating. It calls Table.AddRow
        ''' on the same ctl00_Content_Grid1 object the command templates use, so it depends on that
        ''' client id too.
        ''' </summary>
        Private Function __BuildControlhypAddLicense() As System.Web.UI.WebControls.HyperLink
            Dim link As New System.Web.UI.WebControls.HyperLink()
            Me.hypAddLicense = link
            link.ApplyStyleSheetSkin(Me)
            link.ID = "hypAddLicense"
            link.CssClass = "SmallText"
            link.NavigateUrl = "javascript:ctl00_Content_Grid1.Table.AddRow();"
            Dim parser As System.Web.UI.IParserAccessor = DirectCast(link, System.Web.UI.IParserAccessor)
            ' The link text is a child literal rather than the Text property, so it renders as the
            ' anchor's content.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Add License"))
            Return link
        End Function

        ''' <summary>
        ''' Mailbox Licenses view: the grid followed by the add-license link, with no table around
        ''' them.
        ''' </summary>
        Private Function __BuildControlMailboxLicensesPageView() As ComponentArt.Web.UI.PageView
            Dim pageView As New ComponentArt.Web.UI.PageView()
            pageView.ApplyStyleSheetSkin(Me)
            Dim parser As System.Web.UI.IParserAccessor = DirectCast(pageView, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim grid As ComponentArt.Web.UI.Grid = Me.__BuildControlGrid1()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim addLicenseLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControlhypAddLicense()
            parser.AddParsedSubObject(addLicenseLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Return pageView
        End Function

        ''' <summary>
        ''' Site detail user control, initialized against this page like the superadmin control so
        ''' its own setup runs although it is created with New.
        ''' </summary>
        Private Function __BuildControlSiteinfo1() As controls_siteinfo_ascx
            Dim control As New controls_siteinfo_ascx()
            Me.Siteinfo1 = control
            control.InitializeAsUserControl(Me.Page)
            control.ID = "Siteinfo1"
            Return control
        End Function

        ''' <summary>
        ''' Site Detail view holding only the site-info control between whitespace literals.
        ''' </summary>
        Private Function __BuildControlSiteDetailPageView() As ComponentArt.Web.UI.PageView
            Dim pageView As New ComponentArt.Web.UI.PageView()
            pageView.ApplyStyleSheetSkin(Me)
            Dim parser As System.Web.UI.IParserAccessor = DirectCast(pageView, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim siteInfo As controls_siteinfo_ascx = Me.__BuildControlSiteinfo1()
            parser.AddParsedSubObject(siteInfo)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Return pageView
        End Function

        ''' <summary>
        ''' Adds the four views to the multi-page in the same order as the tabs, so tab N reveals
        ''' view N.
        ''' </summary>
        Private Sub __BuildControlPageViews(ByVal __ctrl As System.Web.UI.ControlCollection)
            Dim summaryView As ComponentArt.Web.UI.PageView = Me.__BuildControlSummaryPageView()
            __ctrl.Add(summaryView)
            Dim registrationView As ComponentArt.Web.UI.PageView = Me.__BuildControlRegistrationPageView()
            __ctrl.Add(registrationView)
            Dim mailboxLicensesView As ComponentArt.Web.UI.PageView = Me.__BuildControlMailboxLicensesPageView()
            __ctrl.Add(mailboxLicensesView)
            Dim siteDetailView As ComponentArt.Web.UI.PageView = Me.__BuildControlSiteDetailPageView()
            __ctrl.Add(siteDetailView)
        End Sub

        ''' <summary>
        ''' 500 px container for the page views, 10 px narrower than the 510 px panel around it. Its
        ''' ID must match the tab strip's MultiPageId.
        ''' </summary>
        Private Function __BuildControlMultiPage1() As ComponentArt.Web.UI.MultiPage
            Dim multiPage As New ComponentArt.Web.UI.MultiPage()
            Me.MultiPage1 = multiPage
            multiPage.ApplyStyleSheetSkin(Me)
            multiPage.ID = "MultiPage1"
            multiPage.CssClass = "MultiPage"
            multiPage.Width = New System.Web.UI.WebControls.Unit(500.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Me.__BuildControlPageViews(multiPage.Controls)
            Return multiPage
        End Function

        ''' <summary>
        ''' Panel wrapping the tab strip and multi-page. The tab strip is added first, so it renders
        ''' above the pages.
        ''' </summary>
        Private Function __BuildControlMyPanel() As System.Web.UI.WebControls.Panel
            Dim panel As New System.Web.UI.WebControls.Panel()
            Me.MyPanel = panel
            ' Like the title literal, the panel is built inside a content template, so
            ' TemplateControl points it back at this page.
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "MyPanel"
            panel.CssClass = "Panel"
            panel.Width = New System.Web.UI.WebControls.Unit(510.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Dim parser As System.Web.UI.IParserAccessor = DirectCast(panel, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim tabStrip As ComponentArt.Web.UI.TabStrip = Me.__BuildControlTabStrip1()
            parser.AddParsedSubObject(tabStrip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim multiPage As ComponentArt.Web.UI.MultiPage = Me.__BuildControlMultiPage1()
            parser.AddParsedSubObject(multiPage)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
            Return panel
        End Function

        ''' <summary>
        ''' Fills the "Content" placeholder with a Title div holding the page title, an empty
        ''' ChooseList div, a Help div with the help button, and a Content div with the panel. The
        ''' div ids are plain HTML, not server controls.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = DirectCast(__ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim title As System.Web.UI.WebControls.Literal = Me.__BuildControlPageTitle()
            parser.AddParsedSubObject(title)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""ChooseList"">" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            Dim help As System.Web.UI.WebControls.ImageButton = Me.__BuildControlHelpButton()
            parser.AddParsedSubObject(help)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
            Dim panel As System.Web.UI.WebControls.Panel = Me.__BuildControlMyPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Page-level setup, applied to the page itself before its content exists. MasterPageFile
        ''' has to be set before the page's Init stage, which this framework initialization
        ''' precedes.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As system_license_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel SpamCenter :: Licenses"
            ' "Auto" takes both cultures from the browser's Accept-Language header.
            ' InitializeCulture on the next lines applies them, so formatting in controls created
            ' afterwards follows that culture.
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            ' With event validation off, posted values and callback arguments are not checked
            ' against what the page rendered.
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            ' Registers the two builders as templates keyed by placeholder ID. "Menu" and
            ' "Content" must match ContentPlaceHolder IDs in master.master, and the builders run
            ' only when the master page instantiates the templates.
            Me.AddContentTemplate("Menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = DirectCast(__ctrl, System.Web.UI.IParserAccessor)
            ' Line breaks between the content blocks; they add no visible output.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Order matters here: the base call comes first, then the string resource pointer must be
        ''' set before building the tree, and file dependencies and validation follow.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Points this instance at the shared resource from its start, so resource-based
            ' literals can read from it.
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            ' Attaches the shared dependency list to this instance so edits to any listed file are
            ' detected.
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so later reads of Form, QueryString or Cookies throw
            ' HttpRequestValidationException when a value looks like markup.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a constant, so every instance reports the same type hash. ASP.NET mixes this
        ''' value into view-state validation, so changing it invalidates view state posted from
        ''' pages rendered before the change.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 901632182
        End Function

        ''' <summary>
        ''' IHttpHandler entry point; it hands the request straight to the normal page pipeline.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
