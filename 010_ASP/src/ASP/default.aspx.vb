' Builds the server control tree for a web-parts settings page that runs inside the master page
' "~/master.master". The constructor fills two Shared fields once per type, and
' FrameworkInitialize then calls __BuildControlTree, which registers templates for the master's
' "Menu" and "Content" placeholders. The "Content" template lays out a heading, a drop-down, a
' check box, a help button and a panel. That panel's HTML table holds three web-part zones, a
' catalog zone, an editor zone and a context menu. Catalog and editor parts are built through
' template delegates, so they exist only once their zone instantiates its template.
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts

Namespace ASP
    ''' <summary>
    ''' Page class that adds the declared controls on top of config_default. The fields it fills
    ''' (Superadmin1, PageTitle, Left, Right, Center, MyPanel and the rest) are assigned here but
    ''' are not declared in this class.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class system_default_aspx
        Inherits config_default
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared, so the resource read and the dependency list in the constructor happen once per
        ''' type for the life of the application domain. They do not repeat for every request; the
        ''' flag is set True after the first constructor has filled both fields below.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' String resource handle shared by every instance. FrameworkInitialize passes it to
        ''' SetStringResourcePointer, which works only because the constructor always runs, and
        ''' loads this, before FrameworkInitialize.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped form of the twelve dependency paths, built once in the constructor and attached
        ''' again to each instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            ' Records the page's own location relative to the application root; the same path also
            ' appears as dependency 4 below.
            Me.AppRelativeVirtualPath = "~/system/default.aspx"
            ' Only the first construction enters this block; later instances reuse the Shared
            ' values already stored.
            If (system_default_aspx.__initialized = False) Then
                system_default_aspx.__stringResource = Me.ReadStringResource()
                ' VB array bounds are inclusive, so New String(11) makes 12 slots, indices 0
                ' through 11, which exactly fit the twelve paths assigned below. Adding a path
                ' means raising this bound as well, or the new index overflows the array.
                Dim dependencies() As String = New String(11) {}
                dependencies(0) = "~/controls/siteinfo.ascx.vb"
                dependencies(1) = "~/controls/superadmin.ascx.vb"
                dependencies(2) = "~/controls/overallstats.ascx"
                dependencies(3) = "~/controls/ctl_SuperAdmins.ascx.vb"
                dependencies(4) = "~/system/default.aspx"
                dependencies(5) = "~/controls/superadmin.ascx"
                dependencies(6) = "~/controls/ctl_SuperAdmins.ascx"
                dependencies(7) = "~/master.master"
                dependencies(8) = "~/controls/overallstats.ascx.vb"
                dependencies(9) = "~/controls/siteinfo.ascx"
                dependencies(10) = "~/system/default.aspx.vb"
                dependencies(11) = "~/master.master.vb"
                ' Converts the plain path list into the wrapped form that
                ' AddWrappedFileDependencies accepts, so the framework can track these master,
                ' control and code files for this page.
                system_default_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' Set only after both Shared fields hold values, so a later instance that finds
                ' the flag True also finds the resource and the dependencies ready.
                system_default_aspx.__initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 works out to about 347 days (30000000 /
            ' 86400). This line sits outside the one-time block and runs on every construction.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off wiring of handlers by method name (Page_Load and the like) for
        ''' this page. Any event handler therefore has to be attached explicitly, for example with a
        ''' Handles clause.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Creates the superadmin user control and stores it in Superadmin1 before returning, so
        ''' page code can reach it through that field. InitializeAsUserControl binds it to the
        ''' hosting Page before it joins the tree.
        ''' </summary>
        Private Function __BuildControlSuperadmin1() As controls_superadmin_ascx
            Dim __ctrl As controls_superadmin_ascx = New controls_superadmin_ascx()
            Me.Superadmin1 = __ctrl
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "Superadmin1"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Template body for the master's "Menu" placeholder. AddParsedSubObject appends children
        ''' in call order, so the whitespace, the Superadmin1 control and the trailing newline
        ''' render exactly in this sequence.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim superadmin As controls_superadmin_ascx = Me.__BuildControlSuperadmin1()
            __parser.AddParsedSubObject(superadmin)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Creates the PageTitle literal with fixed heading text shown inside the "Title" div; the
        ''' browser window title is set separately in __BuildControlTree.
        ''' </summary>
        Private Function __BuildControlPageTitle() As Literal
            Dim __ctrl As Literal = New Literal()
            Me.PageTitle = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "PageTitle"
            __ctrl.Text = "SpamCenter Settings"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Creates the page's WebPartManager, which keeps web-part personalization and display
        ''' mode, and stores it in WebPartManager1 for page code.
        ''' </summary>
        Private Function __BuildControlWebPartManager1() As WebPartManager
            Dim __ctrl As WebPartManager = New WebPartManager()
            Me.WebPartManager1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "WebPartManager1"
            Return __ctrl
        End Function

        ''' <summary>
        ''' The label gets no Text here. ApplyStyleSheetSkin gives it any stylesheet skin the page's
        ''' theme defines for Label.
        ''' </summary>
        Private Function __BuildControllblPageActions() As Label
            Dim __ctrl As Label = New Label()
            Me.lblPageActions = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblPageActions"
            Return __ctrl
        End Function

        ''' <summary>
        ''' AutoPostBack posts the form back as soon as the selection changes. No items are declared
        ''' here, so the list is empty as built.
        ''' </summary>
        Private Function __BuildControlDropDownList1() As DropDownList
            Dim __ctrl As DropDownList = New DropDownList()
            Me.DropDownList1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "DropDownList1"
            __ctrl.AutoPostBack = True
            __ctrl.CssClass = "SmallText"
            Return __ctrl
        End Function

        ''' <summary>
        ''' AutoPostBack posts back on every change of the check state. TextAlign.Left places any
        ''' text to the left of the box.
        ''' </summary>
        Private Function __BuildControlchkModifyShared() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.chkModifyShared = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkModifyShared"
            __ctrl.AutoPostBack = True
            __ctrl.CssClass = "SmallText"
            __ctrl.TextAlign = System.Web.UI.WebControls.TextAlign.Left
            Return __ctrl
        End Function

        ''' <summary>
        ''' ImageUrl begins with ~/ so it resolves against the application root, not against the
        ''' /system/ folder that holds this page.
        ''' </summary>
        Private Function __BuildControlHelpButton() As ImageButton
            Dim __ctrl As ImageButton = New ImageButton()
            Me.HelpButton = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "HelpButton"
            __ctrl.ImageUrl = "~/library/images/help.gif"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Helpers control2 through control12 each fill one sub-style of the Left zone.
        ''' Color.FromArgb(r, g, b) takes red, green and blue values from 0 to 255 with full
        ''' opacity.
        ''' </summary>
        Private Sub __BuildControl__control2(ByVal __ctrl As Style)
            __ctrl.BackColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderColor = Color.FromArgb(226, 222, 214)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control3(ByVal __ctrl As Style)
            __ctrl.ForeColor = Color.FromArgb(226, 222, 214)
        End Sub

        Private Sub __BuildControl__control4(ByVal __ctrl As Style)
            ' Em units scale with the inherited font size; for example 0.8em under a 12-pixel
            ' parent gives about 9.6 pixels.
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
        End Sub

        Private Sub __BuildControl__control5(ByVal __ctrl As Style)
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control6(ByVal __ctrl As Style)
            __ctrl.BackColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        ''' <summary>
        ''' Zone header text at 0.7em, centred, smaller than the 0.8em used for parts.
        ''' </summary>
        Private Sub __BuildControl__control7(ByVal __ctrl As TitleStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(0.7!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(204, 204, 204)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        End Sub

        Private Sub __BuildControl__control8(ByVal __ctrl As Style)
            __ctrl.BorderColor = Color.FromArgb(93, 123, 157)
            __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control9(ByVal __ctrl As TableStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control10(ByVal __ctrl As Style)
            ' Title-bar verbs render smallest, at 0.6em, with underline explicitly turned off.
            __ctrl.Font.Size = New FontUnit(New Unit(0.6!, UnitType.Em))
            __ctrl.Font.Underline = False
            __ctrl.ForeColor = Color.White
        End Sub

        ''' <summary>
        ''' Popup verb menu: Verdana at 0.6em on the same blue (93, 123, 157) used for part title
        ''' bars, with a 1-pixel border.
        ''' </summary>
        Private Sub __BuildControl__control11(ByVal __ctrl As WebPartMenuStyle)
            __ctrl.BackColor = Color.FromArgb(93, 123, 157)
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Font.Size = New FontUnit(New Unit(0.6!, UnitType.Em))
        End Sub

        Private Sub __BuildControl__control12(ByVal __ctrl As TitleStyle)
            __ctrl.BackColor = Color.FromArgb(93, 123, 157)
            __ctrl.Font.Bold = True
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.White
        End Sub

        ''' <summary>
        ''' Builds the Left zone and stores it in Left. The zone's own border colour, font and
        ''' 6-pixel padding are set first, then eleven helper calls fill its sub-styles, each helper
        ''' receiving the sub-style object it changes in place.
        ''' </summary>
        Private Function __BuildControlLeft() As WebPartZone
            Dim __ctrl As WebPartZone = New WebPartZone()
            Me.Left = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Left"
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Padding = 6
            ' Title is set through IAttributeAccessor as a plain attribute; neither the Right nor
            ' the Center zone receives one.
            CType(__ctrl, IAttributeAccessor).SetAttribute("Title", "Left Zone")
            Me.__BuildControl__control2(__ctrl.PartChromeStyle)
            Me.__BuildControl__control3(__ctrl.MenuLabelHoverStyle)
            Me.__BuildControl__control4(__ctrl.EmptyZoneTextStyle)
            Me.__BuildControl__control5(__ctrl.MenuLabelStyle)
            Me.__BuildControl__control6(__ctrl.MenuVerbHoverStyle)
            Me.__BuildControl__control7(__ctrl.HeaderStyle)
            Me.__BuildControl__control8(__ctrl.MenuVerbStyle)
            Me.__BuildControl__control9(__ctrl.PartStyle)
            Me.__BuildControl__control10(__ctrl.TitleBarVerbStyle)
            Me.__BuildControl__control11(__ctrl.MenuPopupStyle)
            Me.__BuildControl__control12(__ctrl.PartTitleStyle)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Helpers control13 through control23 repeat control2 through control12 value for value. A
        ''' style change made for one zone must be copied to the other two, or Left, Right and
        ''' Center stop looking alike.
        ''' </summary>
        Private Sub __BuildControl__control13(ByVal __ctrl As Style)
            __ctrl.BackColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderColor = Color.FromArgb(226, 222, 214)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control14(ByVal __ctrl As Style)
            __ctrl.ForeColor = Color.FromArgb(226, 222, 214)
        End Sub

        Private Sub __BuildControl__control15(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
        End Sub

        Private Sub __BuildControl__control16(ByVal __ctrl As Style)
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control17(ByVal __ctrl As Style)
            __ctrl.BackColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control18(ByVal __ctrl As TitleStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(0.7!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(204, 204, 204)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        End Sub

        Private Sub __BuildControl__control19(ByVal __ctrl As Style)
            __ctrl.BorderColor = Color.FromArgb(93, 123, 157)
            __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control20(ByVal __ctrl As TableStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control21(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.6!, UnitType.Em))
            __ctrl.Font.Underline = False
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control22(ByVal __ctrl As WebPartMenuStyle)
            __ctrl.BackColor = Color.FromArgb(93, 123, 157)
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Font.Size = New FontUnit(New Unit(0.6!, UnitType.Em))
        End Sub

        Private Sub __BuildControl__control23(ByVal __ctrl As TitleStyle)
            __ctrl.BackColor = Color.FromArgb(93, 123, 157)
            __ctrl.Font.Bold = True
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.White
        End Sub

        ''' <summary>
        ''' Built exactly like the Left zone, including the same eleven sub-styles, except that no
        ''' Title attribute is set.
        ''' </summary>
        Private Function __BuildControlRight() As WebPartZone
            Dim __ctrl As WebPartZone = New WebPartZone()
            Me.Right = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Right"
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Padding = 6
            Me.__BuildControl__control13(__ctrl.PartChromeStyle)
            Me.__BuildControl__control14(__ctrl.MenuLabelHoverStyle)
            Me.__BuildControl__control15(__ctrl.EmptyZoneTextStyle)
            Me.__BuildControl__control16(__ctrl.MenuLabelStyle)
            Me.__BuildControl__control17(__ctrl.MenuVerbHoverStyle)
            Me.__BuildControl__control18(__ctrl.HeaderStyle)
            Me.__BuildControl__control19(__ctrl.MenuVerbStyle)
            Me.__BuildControl__control20(__ctrl.PartStyle)
            Me.__BuildControl__control21(__ctrl.TitleBarVerbStyle)
            Me.__BuildControl__control22(__ctrl.MenuPopupStyle)
            Me.__BuildControl__control23(__ctrl.PartTitleStyle)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Creates the OverallStats user control offered by the declarative catalog. Unlike
        ''' Superadmin1, it is not stored in any page field, so it is reachable only through the
        ''' control tree.
        ''' </summary>
        Private Function __BuildControl__control26() As controls_overallstats_ascx
            Dim __ctrl As controls_overallstats_ascx = New controls_overallstats_ascx()
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "OverallStats"
            ' The title comes from global resource class "Menus", key "OverallStatistics",
            ' converted to a string with the current culture. With Culture set to "Auto", that
            ' culture follows the browser's preferred languages.
            CType(__ctrl, IAttributeAccessor).SetAttribute("Title", Convert.ToString(Me.GetGlobalResourceObject("Menus", "OverallStatistics"), System.Globalization.CultureInfo.CurrentCulture))
            Return __ctrl
        End Function

        Private Function __BuildControl__control27() As controls_siteinfo_ascx
            Dim __ctrl As controls_siteinfo_ascx = New controls_siteinfo_ascx()
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "SiteInfo"
            ' Same pattern as OverallStats, but the title is read from resource class "WebAdmin",
            ' key "SiteInformation".
            CType(__ctrl, IAttributeAccessor).SetAttribute("Title", Convert.ToString(Me.GetGlobalResourceObject("WebAdmin", "SiteInformation"), System.Globalization.CultureInfo.CurrentCulture))
            Return __ctrl
        End Function

        Private Function __BuildControl__control28() As controls_ctl_superadmins_ascx
            Dim __ctrl As controls_ctl_superadmins_ascx = New controls_ctl_superadmins_ascx()
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "SuperAdmins"
            ' Title from resource class "WebAdmin", key "SettingAdministrators"; this control is
            ' also kept in no field.
            CType(__ctrl, IAttributeAccessor).SetAttribute("Title", Convert.ToString(Me.GetGlobalResourceObject("WebAdmin", "SettingAdministrators"), System.Globalization.CultureInfo.CurrentCulture))
            Return __ctrl
        End Function

        ''' <summary>
        ''' Body of the DeclarativeCatalogPart's WebPartsTemplate. The three user controls it adds
        ''' are what the catalog offers for placing into zones, in this order.
        ''' </summary>
        Private Sub __BuildControl__control25(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim overallStats As controls_overallstats_ascx = Me.__BuildControl__control26()
            __parser.AddParsedSubObject(overallStats)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim siteInfo As controls_siteinfo_ascx = Me.__BuildControl__control27()
            __parser.AddParsedSubObject(siteInfo)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim superAdmins As controls_ctl_superadmins_ascx = Me.__BuildControl__control28()
            __parser.AddParsedSubObject(superAdmins)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        ''' <summary>
        ''' The WebPartsTemplate holds only a delegate to control25, so the three user controls are
        ''' created whenever the part instantiates that template, not when this method runs.
        ''' </summary>
        Private Function __BuildControlDeclarativeCatalogPart1() As DeclarativeCatalogPart
            Dim __ctrl As DeclarativeCatalogPart = New DeclarativeCatalogPart()
            Me.DeclarativeCatalogPart1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.WebPartsTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control25))
            __ctrl.ID = "DeclarativeCatalogPart1"
            __ctrl.Title = Convert.ToString(Me.GetGlobalResourceObject("Menus", "WebParts"), System.Globalization.CultureInfo.CurrentCulture)
            Return __ctrl
        End Function

        ''' <summary>
        ''' PageCatalogPart lists web parts that have been closed on this page, letting a user add
        ''' them back; its title comes from resource key "ClosedWebParts".
        ''' </summary>
        Private Function __BuildControlPageCatalogPart1() As PageCatalogPart
            Dim __ctrl As PageCatalogPart = New PageCatalogPart()
            Me.PageCatalogPart1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PageCatalogPart1"
            __ctrl.Title = Convert.ToString(Me.GetGlobalResourceObject("Menus", "ClosedWebParts"), System.Globalization.CultureInfo.CurrentCulture)
            Return __ctrl
        End Function

        ''' <summary>
        ''' ZoneTemplate body for CatalogZone1: the declarative catalog comes first and the
        ''' closed-parts catalog second, which sets their order in the zone.
        ''' </summary>
        Private Sub __BuildControl__control24(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim declarativePart As DeclarativeCatalogPart = Me.__BuildControlDeclarativeCatalogPart1()
            __parser.AddParsedSubObject(declarativePart)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim pagePart As PageCatalogPart = Me.__BuildControlPageCatalogPart1()
            __parser.AddParsedSubObject(pagePart)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        End Sub

        ''' <summary>
        ''' Helpers control29 through control41 style CatalogZone1. Most set 0.8em text in dark grey
        ''' (51, 51, 51), with blue title bars matching the web-part zones.
        ''' </summary>
        Private Sub __BuildControl__control29(ByVal __ctrl As Style)
            __ctrl.Font.Bold = False
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.Font.Underline = False
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control30(ByVal __ctrl As TitleStyle)
            __ctrl.BackColor = Color.FromArgb(93, 123, 157)
            __ctrl.Font.Bold = True
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control31(ByVal __ctrl As Style)
            __ctrl.BorderColor = Color.FromArgb(226, 222, 214)
            __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
        End Sub

        Private Sub __BuildControl__control32(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control33(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
        End Sub

        Private Sub __BuildControl__control34(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control35(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control36(ByVal __ctrl As Style)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        ''' <summary>
        ''' Parts get a 5-pixel border in (247, 246, 243), the same colour as the catalog zone's
        ''' BackColor. The border therefore reads as spacing around each part.
        ''' </summary>
        Private Sub __BuildControl__control37(ByVal __ctrl As TableStyle)
            __ctrl.BorderColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderWidth = New Unit(5, UnitType.Pixel)
        End Sub

        Private Sub __BuildControl__control38(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
        End Sub

        ''' <summary>
        ''' Footer uses the beige (226, 222, 214) of the part borders with right-aligned content.
        ''' </summary>
        Private Sub __BuildControl__control39(ByVal __ctrl As TitleStyle)
            __ctrl.BackColor = Color.FromArgb(226, 222, 214)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        End Sub

        Private Sub __BuildControl__control40(ByVal __ctrl As TitleStyle)
            __ctrl.BackColor = Color.FromArgb(226, 222, 214)
            __ctrl.Font.Bold = True
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control41(ByVal __ctrl As Style)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        ''' <summary>
        ''' Builds CatalogZone1 and stores it in its field. The zone's contents come from the
        ''' control24 template; the zone then gets background, border, font, padding, width and
        ''' thirteen sub-styles.
        ''' </summary>
        Private Function __BuildControlCatalogZone1() As CatalogZone
            Dim __ctrl As CatalogZone = New CatalogZone()
            Me.CatalogZone1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            ' The template is only a builder wrapping control24, so neither catalog part exists
            ' until the zone instantiates it.
            __ctrl.ZoneTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control24))
            __ctrl.ID = "CatalogZone1"
            __ctrl.BackColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Padding = 6
            ' 200 pixels matches the EditorZone and both editor parts, which share the same table
            ' cell, so that column keeps one width.
            __ctrl.Width = New Unit(200, UnitType.Pixel)
            Me.__BuildControl__control29(__ctrl.HeaderVerbStyle)
            Me.__BuildControl__control30(__ctrl.PartTitleStyle)
            Me.__BuildControl__control31(__ctrl.PartChromeStyle)
            Me.__BuildControl__control32(__ctrl.InstructionTextStyle)
            Me.__BuildControl__control33(__ctrl.PartLinkStyle)
            Me.__BuildControl__control34(__ctrl.EmptyZoneTextStyle)
            Me.__BuildControl__control35(__ctrl.LabelStyle)
            Me.__BuildControl__control36(__ctrl.VerbStyle)
            Me.__BuildControl__control37(__ctrl.PartStyle)
            Me.__BuildControl__control38(__ctrl.SelectedPartLinkStyle)
            Me.__BuildControl__control39(__ctrl.FooterStyle)
            Me.__BuildControl__control40(__ctrl.HeaderStyle)
            Me.__BuildControl__control41(__ctrl.EditUIStyle)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Editor part for a web part's appearance settings, 200 pixels wide to fit the editor
        ''' zone.
        ''' </summary>
        Private Function __BuildControlAppearanceEditorPart1() As AppearanceEditorPart
            Dim __ctrl As AppearanceEditorPart = New AppearanceEditorPart()
            Me.AppearanceEditorPart1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "AppearanceEditorPart1"
            __ctrl.Width = New Unit(200, UnitType.Pixel)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Editor part for a web part's layout settings, also 200 pixels wide.
        ''' </summary>
        Private Function __BuildControlLayoutEditorPart1() As LayoutEditorPart
            Dim __ctrl As LayoutEditorPart = New LayoutEditorPart()
            Me.LayoutEditorPart1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "LayoutEditorPart1"
            __ctrl.Width = New Unit(200, UnitType.Pixel)
            Return __ctrl
        End Function

        ''' <summary>
        ''' ZoneTemplate body for EditorZone1: appearance editor first, layout editor second.
        ''' </summary>
        Private Sub __BuildControl__control42(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim appearancePart As AppearanceEditorPart = Me.__BuildControlAppearanceEditorPart1()
            __parser.AddParsedSubObject(appearancePart)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim layoutPart As LayoutEditorPart = Me.__BuildControlLayoutEditorPart1()
            __parser.AddParsedSubObject(layoutPart)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        End Sub

        ''' <summary>
        ''' Helpers control43 through control54 style EditorZone1. They mirror the catalog zone's
        ''' values closely, for example the beige header and footer and the 5-pixel part border.
        ''' </summary>
        Private Sub __BuildControl__control43(ByVal __ctrl As TitleStyle)
            __ctrl.BackColor = Color.FromArgb(226, 222, 214)
            __ctrl.Font.Bold = True
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control44(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control45(ByVal __ctrl As Style)
            __ctrl.Font.Bold = False
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.Font.Underline = False
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control46(ByVal __ctrl As Style)
            __ctrl.BorderColor = Color.FromArgb(226, 222, 214)
            __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
        End Sub

        ''' <summary>
        ''' Same 5-pixel border in the zone background colour as the catalog zone's PartStyle.
        ''' </summary>
        Private Sub __BuildControl__control47(ByVal __ctrl As TableStyle)
            __ctrl.BorderColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderWidth = New Unit(5, UnitType.Pixel)
        End Sub

        Private Sub __BuildControl__control48(ByVal __ctrl As TitleStyle)
            __ctrl.BackColor = Color.FromArgb(226, 222, 214)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
        End Sub

        Private Sub __BuildControl__control49(ByVal __ctrl As Style)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control50(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control51(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
        End Sub

        Private Sub __BuildControl__control52(ByVal __ctrl As Style)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control53(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control54(ByVal __ctrl As TitleStyle)
            __ctrl.Font.Bold = True
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        ''' <summary>
        ''' Builds EditorZone1 with the same background, border, font, padding and width as
        ''' CatalogZone1. Its parts come from the control42 template, created only when the zone
        ''' instantiates it.
        ''' </summary>
        Private Function __BuildControlEditorZone1() As EditorZone
            Dim __ctrl As EditorZone = New EditorZone()
            Me.EditorZone1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ZoneTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control42))
            __ctrl.ID = "EditorZone1"
            __ctrl.BackColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Padding = 6
            __ctrl.Width = New Unit(200, UnitType.Pixel)
            Me.__BuildControl__control43(__ctrl.HeaderStyle)
            Me.__BuildControl__control44(__ctrl.LabelStyle)
            Me.__BuildControl__control45(__ctrl.HeaderVerbStyle)
            Me.__BuildControl__control46(__ctrl.PartChromeStyle)
            Me.__BuildControl__control47(__ctrl.PartStyle)
            Me.__BuildControl__control48(__ctrl.FooterStyle)
            Me.__BuildControl__control49(__ctrl.EditUIStyle)
            Me.__BuildControl__control50(__ctrl.InstructionTextStyle)
            ' ErrorStyle gets a size only; its colour comes from the zone defaults or the theme.
            Me.__BuildControl__control51(__ctrl.ErrorStyle)
            Me.__BuildControl__control52(__ctrl.VerbStyle)
            Me.__BuildControl__control53(__ctrl.EmptyZoneTextStyle)
            Me.__BuildControl__control54(__ctrl.PartTitleStyle)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Helpers control55 through control65 repeat the Left and Right zone styles for the Center
        ''' zone, value for value.
        ''' </summary>
        Private Sub __BuildControl__control55(ByVal __ctrl As Style)
            __ctrl.BackColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderColor = Color.FromArgb(226, 222, 214)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control56(ByVal __ctrl As Style)
            __ctrl.ForeColor = Color.FromArgb(226, 222, 214)
        End Sub

        Private Sub __BuildControl__control57(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
        End Sub

        Private Sub __BuildControl__control58(ByVal __ctrl As Style)
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control59(ByVal __ctrl As Style)
            __ctrl.BackColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control60(ByVal __ctrl As TitleStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(0.7!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(204, 204, 204)
            __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        End Sub

        Private Sub __BuildControl__control61(ByVal __ctrl As Style)
            __ctrl.BorderColor = Color.FromArgb(93, 123, 157)
            __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control62(ByVal __ctrl As TableStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control63(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.6!, UnitType.Em))
            __ctrl.Font.Underline = False
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control64(ByVal __ctrl As WebPartMenuStyle)
            __ctrl.BackColor = Color.FromArgb(93, 123, 157)
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.BorderWidth = New Unit(1, UnitType.Pixel)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Font.Size = New FontUnit(New Unit(0.6!, UnitType.Em))
        End Sub

        Private Sub __BuildControl__control65(ByVal __ctrl As TitleStyle)
            __ctrl.BackColor = Color.FromArgb(93, 123, 157)
            __ctrl.Font.Bold = True
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.White
        End Sub

        ''' <summary>
        ''' Builds the Center zone the same way as Right: identical styles and no Title attribute.
        ''' </summary>
        Private Function __BuildControlCenter() As WebPartZone
            Dim __ctrl As WebPartZone = New WebPartZone()
            Me.Center = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Center"
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Padding = 6
            Me.__BuildControl__control55(__ctrl.PartChromeStyle)
            Me.__BuildControl__control56(__ctrl.MenuLabelHoverStyle)
            Me.__BuildControl__control57(__ctrl.EmptyZoneTextStyle)
            Me.__BuildControl__control58(__ctrl.MenuLabelStyle)
            Me.__BuildControl__control59(__ctrl.MenuVerbHoverStyle)
            Me.__BuildControl__control60(__ctrl.HeaderStyle)
            Me.__BuildControl__control61(__ctrl.MenuVerbStyle)
            Me.__BuildControl__control62(__ctrl.PartStyle)
            Me.__BuildControl__control63(__ctrl.TitleBarVerbStyle)
            Me.__BuildControl__control64(__ctrl.MenuPopupStyle)
            Me.__BuildControl__control65(__ctrl.PartTitleStyle)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Default look for context-menu items. The normal, hover and expanded states use CSS
        ''' classes from the site stylesheet. The label is padded 10 pixels on left and right, 3
        ''' pixels on top and 4 on the bottom, with a 20 by 18 pixel left icon area.
        ''' </summary>
        Private Function __BuildControl__control67() As ComponentArt.Web.UI.ItemLook
            Dim __ctrl As ComponentArt.Web.UI.ItemLook = New ComponentArt.Web.UI.ItemLook()
            __ctrl.CssClass = "MenuItem"
            __ctrl.ExpandedCssClass = "MenuItemHover"
            __ctrl.HoverCssClass = "MenuItemHover"
            __ctrl.LabelPaddingBottom = New Unit(4, UnitType.Pixel)
            __ctrl.LabelPaddingLeft = New Unit(10, UnitType.Pixel)
            __ctrl.LabelPaddingRight = New Unit(10, UnitType.Pixel)
            __ctrl.LabelPaddingTop = New Unit(3, UnitType.Pixel)
            __ctrl.LeftIconHeight = New Unit(18, UnitType.Pixel)
            __ctrl.LeftIconWidth = New Unit(20, UnitType.Pixel)
            ' The menu's DefaultItemLookId names this same string, which links items without their
            ' own look to this one. Renaming one side means renaming the other.
            __ctrl.LookId = "DefaultItemLook"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Second look, used for separator items through its "MenuBreak" CSS class.
        ''' </summary>
        Private Function __BuildControl__control68() As ComponentArt.Web.UI.ItemLook
            Dim __ctrl As ComponentArt.Web.UI.ItemLook = New ComponentArt.Web.UI.ItemLook()
            __ctrl.CssClass = "MenuBreak"
            __ctrl.LookId = "BreakItem"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fills the menu's ItemLooks collection with the default look first and the break look
        ''' second.
        ''' </summary>
        Private Sub __BuildControl__control66(ByVal __ctrl As ComponentArt.Web.UI.ItemLookCollection)
            Dim defaultLook As ComponentArt.Web.UI.ItemLook = Me.__BuildControl__control67()
            __ctrl.Add(defaultLook)
            Dim breakLook As ComponentArt.Web.UI.ItemLook = Me.__BuildControl__control68()
            __ctrl.Add(breakLook)
        End Sub

        ''' <summary>
        ''' Builds the ComponentArt context menu, stores it in ContextMenu, and sets its behaviour,
        ''' timing, CSS classes and look collection.
        ''' </summary>
        Private Function __BuildControlContextMenu() As ComponentArt.Web.UI.Menu
            Dim __ctrl As ComponentArt.Web.UI.Menu = New ComponentArt.Web.UI.Menu()
            Me.ContextMenu = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ContextMenu"
            ' Selecting an item posts the form back, and the client-side function named
            ' "clickHandler" is also called on selection. That script function must be available
            ' in the rendered page.
            __ctrl.AutoPostBackOnSelect = True
            __ctrl.ClientSideOnItemSelect = "clickHandler"
            __ctrl.CollapseTransition = CType(3, ComponentArt.Web.UI.TransitionType)
            __ctrl.ContextMenu = CType(1, ComponentArt.Web.UI.ContextMenuType)
            __ctrl.DefaultGroupCssClass = "MenuGroup"
            __ctrl.DefaultGroupItemSpacing = New Unit(1, UnitType.Pixel)
            __ctrl.DefaultItemLookId = "DefaultItemLook"
            ' View state is off, so whatever items the menu holds are not carried across postbacks
            ' by view state.
            __ctrl.EnableViewState = False
            ' ExpandDelay of 200 is the wait before a submenu opens.
            __ctrl.ExpandDelay = 200
            __ctrl.ExpandTransition = CType(3, ComponentArt.Web.UI.TransitionType)
            ' Base path for item image URLs, in the same "~/library/images/" folder as the help
            ' button image.
            __ctrl.ImagesBaseUrl = "~/library/images/"
            __ctrl.Orientation = CType(0, ComponentArt.Web.UI.GroupOrientation)
            Me.__BuildControl__control66(__ctrl.ItemLooks)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds MyPanel. Its children alternate between raw HTML literals and server controls, so
        ''' the zones land inside table cells.
        ''' </summary>
        Private Function __BuildControlMyPanel() As Panel
            Dim __ctrl As Panel = New Panel()
            Me.MyPanel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "MyPanel"
            __ctrl.CssClass = "Panel"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' The <table>, <tr> and <td> tags only balance across all the literals in this method
            ' taken together. Moving or dropping one AddParsedSubObject call leaves the HTML
            ' malformed.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <table cellpadding=""5"" style=""width: 98%"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td valign=""top"">" & vbCrLf & "                        "))
            Dim leftZone As WebPartZone = Me.__BuildControlLeft()
            __parser.AddParsedSubObject(leftZone)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td align=""left"" valign=""top"">" & vbCrLf & "                        "))
            Dim rightZone As WebPartZone = Me.__BuildControlRight()
            __parser.AddParsedSubObject(rightZone)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td align=""left"" valign=""top"">" & vbCrLf & "                        "))
            ' CatalogZone1 and EditorZone1 share the third cell of the first row, stacked one
            ' above the other.
            Dim catalogZone As CatalogZone = Me.__BuildControlCatalogZone1()
            __parser.AddParsedSubObject(catalogZone)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim editorZone As EditorZone = Me.__BuildControlEditorZone1()
            __parser.AddParsedSubObject(editorZone)
            ' The first row closes and the second row opens with a cell spanning two columns that
            ' holds the Center zone.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td align=""center"" colspan=""2"">" & vbCrLf & "                        "))
            Dim centerZone As WebPartZone = Me.__BuildControlCenter()
            __parser.AddParsedSubObject(centerZone)
            ' A third row with an empty two-column cell follows, then the table closes. The
            ' context menu is added after the table but still inside the panel.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td align=""left"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "            "))
            Dim menu As ComponentArt.Web.UI.Menu = Me.__BuildControlContextMenu()
            __parser.AddParsedSubObject(menu)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Return __ctrl
        End Function

        ''' <summary>
        ''' Label with fixed guidance text, rendered after the panel inside the "Content" div.
        ''' </summary>
        Private Function __BuildControlInstructions() As Label
            Dim __ctrl As Label = New Label()
            Me.Instructions = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Instructions"
            __ctrl.CssClass = "SmallText"
            __ctrl.Text = "To add content to this page, choose Catalog from the Modify Page list."
            Return __ctrl
        End Function

        ''' <summary>
        ''' Template body for the master's "Content" placeholder. It opens four divs (Title,
        ''' ChooseList, Help, Content), and the literals and controls interleave in exactly this
        ''' order.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim pageTitleLiteral As Literal = Me.__BuildControlPageTitle()
            __parser.AddParsedSubObject(pageTitleLiteral)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""ChooseList"">" & vbCrLf & "        "))
            ' The WebPartManager is added before MyPanel, which holds every zone. Web-part zones
            ' require the manager to appear earlier on the page, so it must stay ahead of the
            ' panel.
            Dim partManager As WebPartManager = Me.__BuildControlWebPartManager1()
            __parser.AddParsedSubObject(partManager)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim pageActionsLabel As Label = Me.__BuildControllblPageActions()
            __parser.AddParsedSubObject(pageActionsLabel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim modeList As DropDownList = Me.__BuildControlDropDownList1()
            __parser.AddParsedSubObject(modeList)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <br />" & vbCrLf & "        "))
            Dim modifySharedCheckBox As CheckBox = Me.__BuildControlchkModifyShared()
            __parser.AddParsedSubObject(modifySharedCheckBox)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            Dim helpImageButton As ImageButton = Me.__BuildControlHelpButton()
            __parser.AddParsedSubObject(helpImageButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
            Dim contentPanel As Panel = Me.__BuildControlMyPanel()
            __parser.AddParsedSubObject(contentPanel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim instructionsLabel As Label = Me.__BuildControlInstructions()
            __parser.AddParsedSubObject(instructionsLabel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets page-level properties, then registers the two content templates and adds two
        ''' newline literals directly to the page.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As system_default_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel SpamCenter :: Settings Home"
            ' "Auto" for both Culture and UICulture takes the culture from the browser's language
            ' list. This drives the resource lookups used for the catalog titles.
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            __ctrl.EnableEventValidation = False
            ' Called after Culture and UICulture are assigned, so an override of InitializeCulture
            ' sees, and can replace, the "Auto" settings.
            Me.InitializeCulture()
            ' The keys "Menu" and "Content" must match ContentPlaceHolder IDs in the master page.
            ' The builders run when the master instantiates those templates, not here.
            Me.AddContentTemplate("Menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("Content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' These newlines come from text outside the Content sections of the page markup.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Per-instance setup. The base runs first, then the string resource is attached, the
        ''' control tree is built and the dependencies are added; the string resource must be in
        ''' place before the tree is built.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(system_default_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(system_default_aspx.__fileDependencies)
            ' Turns on request validation for the incoming form, query string and cookies, which
            ' is checked when those collections are read.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value, so every instance of this page type reports the same hash.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -331412015
        End Function

        ''' <summary>
        ''' Serves the request entirely through the base page pipeline; this override adds nothing
        ''' of its own.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
