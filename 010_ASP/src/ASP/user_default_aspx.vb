' Builds the control tree for a user home page on top of the user_default code-behind class, and
' serves it as an HTTP handler. The constructor fills shared per-type state: the string resource
' and the wrapped file dependency list. FrameworkInitialize applies that state to each instance
' and calls __BuildControlTree. The tree builder sets the master page and culture, then registers
' two content templates whose builder methods run only when the master instantiates them. Those
' methods call the per-control builders, which assign each new control to its code-behind field,
' apply theme skins, set properties and call small style setters. The order of the
' AddParsedSubObject calls fixes the render order.
Imports System.Drawing
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts

Namespace ASP

    ''' <summary>
    ''' Inherits the code-behind class, so every field assigned below (User1, Left, Right, Center,
    ''' ContextMenu, MyPanel and the rest) must be declared there with a compatible type. This class
    ''' only creates the controls and stores them in those fields.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class user_default_aspx
        Inherits user_default
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Becomes True after the first constructor run has filled the two shared fields below.
        ''' Every later instance skips that work and reuses the same objects.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Read once per type and shared by all instances. FrameworkInitialize attaches it to each
        ''' page through SetStringResourcePointer.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the 14-entry path list built in the constructor. It is handed to
        ''' AddWrappedFileDependencies on every request rather than rebuilt.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' An instance is created per request. The virtual path and the script timeout are set on
        ''' every construction, while the shared fields are filled only while __initialized is still
        ''' False.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' Relative URLs and ~ paths for this instance resolve against this
            ' application-relative path.
            Me.AppRelativeVirtualPath = "~/user/default.aspx"
            If Not __initialized Then
                ' Stored in a shared field, so each later instance points at the same resource
                ' data instead of reading it again.
                __stringResource = Me.ReadStringResource()
                ' Dim(13) gives 14 slots, indices 0 through 13. They hold the page and its code
                ' file, the master and its code file, and five user controls each listed with
                ' markup and code file: 2 + 2 + 10 = 14. Adding a file means raising the upper
                ' bound as well.
                Dim dependencies(13) As String
                dependencies(0) = "~/controls/user.ascx"
                dependencies(1) = "~/controls/logo.ascx"
                dependencies(2) = "~/controls/user.ascx.vb"
                dependencies(3) = "~/controls/logo.ascx.vb"
                dependencies(4) = "~/controls/quarantine.ascx"
                dependencies(5) = "~/controls/userstats.ascx.vb"
                dependencies(6) = "~/user/default.aspx.vb"
                dependencies(7) = "~/controls/userstats.ascx"
                dependencies(8) = "~/controls/options.ascx.vb"
                dependencies(9) = "~/controls/quarantine.ascx.vb"
                dependencies(10) = "~/master.master"
                dependencies(11) = "~/controls/options.ascx"
                dependencies(12) = "~/master.master.vb"
                dependencies(13) = "~/user/default.aspx"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' Set only after both shared fields are assigned, so an instance that sees True
                ' finds them filled.
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds. It sits outside the once-only block, so it is
            ' applied on every construction.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False stops the page from binding Page_Load-style methods by name. Page event
        ''' handlers must therefore be attached explicitly, for example with Handles clauses.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Creates the user control shown in the Menu area and stores it in User1 as a side effect.
        ''' InitializeAsUserControl ties the control to this page before it joins the tree, and the
        ''' ID is assigned afterwards.
        ''' </summary>
        Private Function __BuildControlUser1() As controls_user_ascx
            Dim ctrl As New controls_user_ascx()
            Me.User1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "User1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Template body for the Menu placeholder: a whitespace literal, the User1 control, then a
        ''' line break, appended in that order. It runs when the master instantiates the template,
        ''' not when the page is constructed.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim userControl As controls_user_ascx = Me.__BuildControlUser1()
            parser.AddParsedSubObject(userControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' The title text set here is only the starting value. A Literal renders its text with no
        ''' enclosing tag, so the surrounding div in Content2 supplies the markup.
        ''' </summary>
        Private Function __BuildControlPageTitle() As Literal
            Dim ctrl As New Literal()
            Me.PageTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PageTitle"
            ctrl.Text = "My SpamCenter Today"
            Return ctrl
        End Function

        ''' <summary>
        ''' This manager coordinates every zone and part on the page. Content2 appends it before
        ''' MyPanel, because ASP.NET requires the WebPartManager to precede every zone in the
        ''' control tree.
        ''' </summary>
        Private Function __BuildControlWebPartManager1() As WebPartManager
            Dim ctrl As New WebPartManager()
            Me.WebPartManager1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "WebPartManager1"
            Return ctrl
        End Function

        ''' <summary>
        ''' ApplyStyleSheetSkin runs before the ID and other properties are assigned. Values set
        ''' after it override anything the stylesheet theme's skin supplied; the same order holds in
        ''' each builder below.
        ''' </summary>
        Private Function __BuildControllblPageActions() As Label
            Dim ctrl As New Label()
            Me.lblPageActions = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPageActions"
            Return ctrl
        End Function

        ''' <summary>
        ''' AutoPostBack posts the form as soon as the selection changes. This builder adds no
        ''' items, so the list starts empty.
        ''' </summary>
        Private Function __BuildControlDropDownList1() As DropDownList
            Dim ctrl As New DropDownList()
            Me.DropDownList1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DropDownList1"
            ctrl.AutoPostBack = True
            ctrl.CssClass = "SmallText"
            Return ctrl
        End Function

        ''' <summary>
        ''' TextAlign.Left draws the caption to the left of the box. With AutoPostBack, each click
        ''' posts back immediately.
        ''' </summary>
        Private Function __BuildControlchkModifyShared() As CheckBox
            Dim ctrl As New CheckBox()
            Me.chkModifyShared = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkModifyShared"
            ctrl.AutoPostBack = True
            ctrl.CssClass = "SmallText"
            ctrl.TextAlign = TextAlign.Left
            Return ctrl
        End Function

        ''' <summary>
        ''' The ~ in ImageUrl resolves from the application root, so the image path does not depend
        ''' on the page's folder.
        ''' </summary>
        Private Function __BuildControlHelpButton() As ImageButton
            Dim ctrl As New ImageButton()
            Me.HelpButton = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HelpButton"
            ctrl.ImageUrl = "~/library/images/help.gif"
            Return ctrl
        End Function

        ''' <summary>
        ''' Starts with the text "Test"; any other text comes from assignments made after this
        ''' builder runs.
        ''' </summary>
        Private Function __BuildControlnowViewing() As Label
            Dim ctrl As New Label()
            Me.nowViewing = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "nowViewing"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Test"
            Return ctrl
        End Function

        ''' <summary>
        ''' Setters 2 through 12 each style one sub-style of the Left zone, passed in by
        ''' __BuildControlLeft. The three-argument FromArgb gives fully opaque colors from red,
        ''' green and blue values.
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
            ' Em sizes scale from the inherited font size. For example, with a 10pt parent, 0.8em
            ' renders at 8pt.
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
        End Sub

        Private Sub __BuildControl__control5(ByVal __ctrl As Style)
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control6(ByVal __ctrl As Style)
            __ctrl.BackColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.BorderStyle = BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1.0R, UnitType.Pixel)
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        ''' <summary>
        ''' Header text of the zone is centered at 0.7em; with a 10pt parent that is 7pt.
        ''' </summary>
        Private Sub __BuildControl__control7(ByVal __ctrl As TitleStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(0.7!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(204, 204, 204)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        Private Sub __BuildControl__control8(ByVal __ctrl As Style)
            __ctrl.BorderColor = Color.FromArgb(93, 123, 157)
            __ctrl.BorderStyle = BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1.0R, UnitType.Pixel)
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control9(ByVal __ctrl As TableStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control10(ByVal __ctrl As Style)
            ' At 0.6em the title bar verbs are the smallest text in the zone: 6pt under a 10pt
            ' parent. Underline is switched off explicitly.
            __ctrl.Font.Size = New FontUnit(New Unit(0.6!, UnitType.Em))
            __ctrl.Font.Underline = False
            __ctrl.ForeColor = Color.White
        End Sub

        ''' <summary>
        ''' Styles the popup verb menu with the same dark blue (93,123,157) used by the part title
        ''' bar in setter 12.
        ''' </summary>
        Private Sub __BuildControl__control11(ByVal __ctrl As WebPartMenuStyle)
            __ctrl.BackColor = Color.FromArgb(93, 123, 157)
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.BorderWidth = New Unit(1.0R, UnitType.Pixel)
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
        ''' Builds the Left zone and routes each of its eleven sub-styles through its own setter.
        ''' The Right and Center zones repeat the same values through separate setters (13 to 23 and
        ''' 56 to 66). A look change made here does not reach those zones unless it is repeated
        ''' there.
        ''' </summary>
        Private Function __BuildControlLeft() As WebPartZone
            Dim ctrl As New WebPartZone()
            Me.Left = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Left"
            ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            ctrl.Font.Names = New String() {"Verdana"}
            ' Sets the padding between the zone's border and the parts inside it.
            ctrl.Padding = 6
            ' WebControl keeps this in its Attributes collection, so it is written out as a title
            ' attribute on the zone's outer element.
            CType(ctrl, IAttributeAccessor).SetAttribute("Title", "Left Zone")
            Me.__BuildControl__control2(ctrl.PartChromeStyle)
            Me.__BuildControl__control3(ctrl.MenuLabelHoverStyle)
            Me.__BuildControl__control4(ctrl.EmptyZoneTextStyle)
            Me.__BuildControl__control5(ctrl.MenuLabelStyle)
            Me.__BuildControl__control6(ctrl.MenuVerbHoverStyle)
            Me.__BuildControl__control7(ctrl.HeaderStyle)
            Me.__BuildControl__control8(ctrl.MenuVerbStyle)
            Me.__BuildControl__control9(ctrl.PartStyle)
            Me.__BuildControl__control10(ctrl.TitleBarVerbStyle)
            Me.__BuildControl__control11(ctrl.MenuPopupStyle)
            Me.__BuildControl__control12(ctrl.PartTitleStyle)
            Return ctrl
        End Function

        ''' <summary>
        ''' Setters 13 through 23 match setters 2 through 12 value for value, but they style the
        ''' Right zone.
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
            __ctrl.BorderStyle = BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1.0R, UnitType.Pixel)
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control18(ByVal __ctrl As TitleStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(0.7!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(204, 204, 204)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        Private Sub __BuildControl__control19(ByVal __ctrl As Style)
            __ctrl.BorderColor = Color.FromArgb(93, 123, 157)
            __ctrl.BorderStyle = BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1.0R, UnitType.Pixel)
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
            __ctrl.BorderWidth = New Unit(1.0R, UnitType.Pixel)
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
        ''' Matches __BuildControlLeft in structure and values, except for the ID, the title
        ''' attribute and the group of setters it calls.
        ''' </summary>
        Private Function __BuildControlRight() As WebPartZone
            Dim ctrl As New WebPartZone()
            Me.Right = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Right"
            ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            ctrl.Font.Names = New String() {"Verdana"}
            ctrl.Padding = 6
            CType(ctrl, IAttributeAccessor).SetAttribute("Title", "Right Zone")
            Me.__BuildControl__control13(ctrl.PartChromeStyle)
            Me.__BuildControl__control14(ctrl.MenuLabelHoverStyle)
            Me.__BuildControl__control15(ctrl.EmptyZoneTextStyle)
            Me.__BuildControl__control16(ctrl.MenuLabelStyle)
            Me.__BuildControl__control17(ctrl.MenuVerbHoverStyle)
            Me.__BuildControl__control18(ctrl.HeaderStyle)
            Me.__BuildControl__control19(ctrl.MenuVerbStyle)
            Me.__BuildControl__control20(ctrl.PartStyle)
            Me.__BuildControl__control21(ctrl.TitleBarVerbStyle)
            Me.__BuildControl__control22(ctrl.MenuPopupStyle)
            Me.__BuildControl__control23(ctrl.PartTitleStyle)
            Return ctrl
        End Function

        ''' <summary>
        ''' Options part offered in the catalog. When a plain user control is wrapped in a
        ''' GenericWebPart, the wrapper reads its Title attribute, so this value becomes the part's
        ''' title.
        ''' </summary>
        Private Function __BuildControl__control26() As controls_options_ascx
            Dim ctrl As New controls_options_ascx()
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Options"
            ' The string comes from the Menus global resource file and is resolved under the UI
            ' culture chosen by UICulture Auto. If the lookup yields Nothing, Convert.ToString
            ' gives an empty title instead of throwing.
            CType(ctrl, IAttributeAccessor).SetAttribute("Title", Convert.ToString(Me.GetGlobalResourceObject("Menus", "Options"), CultureInfo.CurrentCulture))
            Return ctrl
        End Function

        ''' <summary>
        ''' Statistics part, titled the same way from the Menus key MyStatistics.
        ''' </summary>
        Private Function __BuildControl__control27() As controls_userstats_ascx
            Dim ctrl As New controls_userstats_ascx()
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "UserStats"
            CType(ctrl, IAttributeAccessor).SetAttribute("Title", Convert.ToString(Me.GetGlobalResourceObject("Menus", "MyStatistics"), CultureInfo.CurrentCulture))
            Return ctrl
        End Function

        ''' <summary>
        ''' Quarantine part, titled from the Menus key ViewBlockedMail.
        ''' </summary>
        Private Function __BuildControl__control28() As controls_quarantine_ascx
            Dim ctrl As New controls_quarantine_ascx()
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Quarantine"
            CType(ctrl, IAttributeAccessor).SetAttribute("Title", Convert.ToString(Me.GetGlobalResourceObject("Menus", "ViewBlockedMail"), CultureInfo.CurrentCulture))
            Return ctrl
        End Function

        ''' <summary>
        ''' Logo part; unlike the other three, its title comes from the WebAdmin resource file.
        ''' </summary>
        Private Function __BuildControl__control29() As controls_logo_ascx
            Dim ctrl As New controls_logo_ascx()
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Logo"
            CType(ctrl, IAttributeAccessor).SetAttribute("Title", Convert.ToString(Me.GetGlobalResourceObject("WebAdmin", "SiteImage"), CultureInfo.CurrentCulture))
            Return ctrl
        End Function

        ''' <summary>
        ''' Template body of the declarative catalog. It appends Options, UserStats, Quarantine and
        ''' Logo in that order, which is the order the catalog lists them. Each call creates fresh
        ''' instances, so two instantiations of the template produce two separate sets.
        ''' </summary>
        Private Sub __BuildControl__control25(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim optionsControl As controls_options_ascx = Me.__BuildControl__control26()
            parser.AddParsedSubObject(optionsControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim statsControl As controls_userstats_ascx = Me.__BuildControl__control27()
            parser.AddParsedSubObject(statsControl)
            parser.AddParsedSubObject(New LiteralControl("                                        " & vbCrLf & "                                       " & vbCrLf & "                                        "))
            Dim quarantineControl As controls_quarantine_ascx = Me.__BuildControl__control28()
            parser.AddParsedSubObject(quarantineControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim logoControl As controls_logo_ascx = Me.__BuildControl__control29()
            parser.AddParsedSubObject(logoControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        ''' <summary>
        ''' WebPartsTemplate holds a builder, not controls, so the four parts exist only once the
        ''' catalog instantiates the template. The catalog's own title is localized from
        ''' Menus/WebParts.
        ''' </summary>
        Private Function __BuildControlDeclarativeCatalogPart1() As DeclarativeCatalogPart
            Dim ctrl As New DeclarativeCatalogPart()
            Me.DeclarativeCatalogPart1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.WebPartsTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control25))
            ctrl.ID = "DeclarativeCatalogPart1"
            ctrl.Title = Convert.ToString(Me.GetGlobalResourceObject("Menus", "WebParts"), CultureInfo.CurrentCulture)
            Return ctrl
        End Function

        ''' <summary>
        ''' PageCatalogPart lists parts the user has closed on this page so they can be added again.
        ''' Its title comes from Menus/ClosedWebParts.
        ''' </summary>
        Private Function __BuildControlPageCatalogPart1() As PageCatalogPart
            Dim ctrl As New PageCatalogPart()
            Me.PageCatalogPart1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PageCatalogPart1"
            ctrl.Title = Convert.ToString(Me.GetGlobalResourceObject("Menus", "ClosedWebParts"), CultureInfo.CurrentCulture)
            Return ctrl
        End Function

        ''' <summary>
        ''' Zone template for CatalogZone1: the declarative catalog first, then the closed-parts
        ''' catalog, so they appear in that order.
        ''' </summary>
        Private Sub __BuildControl__control24(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim declarativePart As DeclarativeCatalogPart = Me.__BuildControlDeclarativeCatalogPart1()
            parser.AddParsedSubObject(declarativePart)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim pagePart As PageCatalogPart = Me.__BuildControlPageCatalogPart1()
            parser.AddParsedSubObject(pagePart)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        End Sub

        ''' <summary>
        ''' Setters 30 through 42 style CatalogZone1. Most of them repeat the 0.8em size with dark
        ''' grey (51,51,51) text.
        ''' </summary>
        Private Sub __BuildControl__control30(ByVal __ctrl As Style)
            __ctrl.Font.Bold = False
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.Font.Underline = False
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control31(ByVal __ctrl As TitleStyle)
            __ctrl.BackColor = Color.FromArgb(93, 123, 157)
            __ctrl.Font.Bold = True
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control32(ByVal __ctrl As Style)
            __ctrl.BorderColor = Color.FromArgb(226, 222, 214)
            __ctrl.BorderStyle = BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1.0R, UnitType.Pixel)
        End Sub

        Private Sub __BuildControl__control33(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control34(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
        End Sub

        Private Sub __BuildControl__control35(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control36(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control37(ByVal __ctrl As Style)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        ''' <summary>
        ''' The 5px border uses the zone's own background color (247,246,243), so it shows as a
        ''' margin around each part rather than as a visible line.
        ''' </summary>
        Private Sub __BuildControl__control38(ByVal __ctrl As TableStyle)
            __ctrl.BorderColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderWidth = New Unit(5.0R, UnitType.Pixel)
        End Sub

        Private Sub __BuildControl__control39(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
        End Sub

        ''' <summary>
        ''' Right alignment pushes footer verbs to the right edge of the zone.
        ''' </summary>
        Private Sub __BuildControl__control40(ByVal __ctrl As TitleStyle)
            __ctrl.BackColor = Color.FromArgb(226, 222, 214)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
        End Sub

        Private Sub __BuildControl__control41(ByVal __ctrl As TitleStyle)
            __ctrl.BackColor = Color.FromArgb(226, 222, 214)
            __ctrl.Font.Bold = True
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control42(ByVal __ctrl As Style)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        ''' <summary>
        ''' Like the catalog parts, the zone's contents come from a template builder and are created
        ''' only when the zone instantiates it. The explicit properties below again override skin
        ''' values.
        ''' </summary>
        Private Function __BuildControlCatalogZone1() As CatalogZone
            Dim ctrl As New CatalogZone()
            Me.CatalogZone1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ZoneTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control24))
            ctrl.ID = "CatalogZone1"
            ctrl.BackColor = Color.FromArgb(247, 246, 243)
            ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            ctrl.BorderWidth = New Unit(1.0R, UnitType.Pixel)
            ctrl.Font.Names = New String() {"Verdana"}
            ctrl.Padding = 6
            ' Fixed 200px width, the same as EditorZone1 and both editor parts.
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            Me.__BuildControl__control30(ctrl.HeaderVerbStyle)
            Me.__BuildControl__control31(ctrl.PartTitleStyle)
            Me.__BuildControl__control32(ctrl.PartChromeStyle)
            Me.__BuildControl__control33(ctrl.InstructionTextStyle)
            Me.__BuildControl__control34(ctrl.PartLinkStyle)
            Me.__BuildControl__control35(ctrl.EmptyZoneTextStyle)
            Me.__BuildControl__control36(ctrl.LabelStyle)
            Me.__BuildControl__control37(ctrl.VerbStyle)
            Me.__BuildControl__control38(ctrl.PartStyle)
            Me.__BuildControl__control39(ctrl.SelectedPartLinkStyle)
            Me.__BuildControl__control40(ctrl.FooterStyle)
            Me.__BuildControl__control41(ctrl.HeaderStyle)
            Me.__BuildControl__control42(ctrl.EditUIStyle)
            Return ctrl
        End Function

        ''' <summary>
        ''' AppearanceEditorPart edits settings such as the title, size and chrome type of the part
        ''' being edited. It is 200px wide like its zone.
        ''' </summary>
        Private Function __BuildControlAppearanceEditorPart1() As AppearanceEditorPart
            Dim ctrl As New AppearanceEditorPart()
            Me.AppearanceEditorPart1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "AppearanceEditorPart1"
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' LayoutEditorPart edits the chrome state, zone and position within the zone of the part
        ''' being edited.
        ''' </summary>
        Private Function __BuildControlLayoutEditorPart1() As LayoutEditorPart
            Dim ctrl As New LayoutEditorPart()
            Me.LayoutEditorPart1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LayoutEditorPart1"
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Zone template for EditorZone1: the appearance editor first, then the layout editor.
        ''' </summary>
        Private Sub __BuildControl__control43(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim appearancePart As AppearanceEditorPart = Me.__BuildControlAppearanceEditorPart1()
            parser.AddParsedSubObject(appearancePart)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim layoutPart As LayoutEditorPart = Me.__BuildControlLayoutEditorPart1()
            parser.AddParsedSubObject(layoutPart)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        End Sub

        Private Sub __BuildControl__control44(ByVal __ctrl As TitleStyle)
            __ctrl.BackColor = Color.FromArgb(226, 222, 214)
            __ctrl.Font.Bold = True
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control45(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control46(ByVal __ctrl As Style)
            __ctrl.Font.Bold = False
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.Font.Underline = False
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control47(ByVal __ctrl As Style)
            __ctrl.BorderColor = Color.FromArgb(226, 222, 214)
            __ctrl.BorderStyle = BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1.0R, UnitType.Pixel)
        End Sub

        ''' <summary>
        ''' Same spacing border as CatalogZone1's PartStyle: 5px in the zone background color.
        ''' </summary>
        Private Sub __BuildControl__control48(ByVal __ctrl As TableStyle)
            __ctrl.BorderColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderWidth = New Unit(5.0R, UnitType.Pixel)
        End Sub

        Private Sub __BuildControl__control49(ByVal __ctrl As TitleStyle)
            __ctrl.BackColor = Color.FromArgb(226, 222, 214)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
        End Sub

        Private Sub __BuildControl__control50(ByVal __ctrl As Style)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control51(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control52(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
        End Sub

        Private Sub __BuildControl__control53(ByVal __ctrl As Style)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control54(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control55(ByVal __ctrl As TitleStyle)
            __ctrl.Font.Bold = True
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        ''' <summary>
        ''' Built like CatalogZone1 but with its own setters, 44 through 55. ErrorStyle receives
        ''' only a font size, so error text keeps whatever color it inherits.
        ''' </summary>
        Private Function __BuildControlEditorZone1() As EditorZone
            Dim ctrl As New EditorZone()
            Me.EditorZone1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ZoneTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control43))
            ctrl.ID = "EditorZone1"
            ctrl.BackColor = Color.FromArgb(247, 246, 243)
            ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            ctrl.BorderWidth = New Unit(1.0R, UnitType.Pixel)
            ctrl.Font.Names = New String() {"Verdana"}
            ctrl.Padding = 6
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            Me.__BuildControl__control44(ctrl.HeaderStyle)
            Me.__BuildControl__control45(ctrl.LabelStyle)
            Me.__BuildControl__control46(ctrl.HeaderVerbStyle)
            Me.__BuildControl__control47(ctrl.PartChromeStyle)
            Me.__BuildControl__control48(ctrl.PartStyle)
            Me.__BuildControl__control49(ctrl.FooterStyle)
            Me.__BuildControl__control50(ctrl.EditUIStyle)
            Me.__BuildControl__control51(ctrl.InstructionTextStyle)
            Me.__BuildControl__control52(ctrl.ErrorStyle)
            Me.__BuildControl__control53(ctrl.VerbStyle)
            Me.__BuildControl__control54(ctrl.EmptyZoneTextStyle)
            Me.__BuildControl__control55(ctrl.PartTitleStyle)
            Return ctrl
        End Function

        ''' <summary>
        ''' Setters 56 through 66 repeat the Left zone values for the Center zone.
        ''' </summary>
        Private Sub __BuildControl__control56(ByVal __ctrl As Style)
            __ctrl.BackColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderColor = Color.FromArgb(226, 222, 214)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control57(ByVal __ctrl As Style)
            __ctrl.ForeColor = Color.FromArgb(226, 222, 214)
        End Sub

        Private Sub __BuildControl__control58(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
        End Sub

        Private Sub __BuildControl__control59(ByVal __ctrl As Style)
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control60(ByVal __ctrl As Style)
            __ctrl.BackColor = Color.FromArgb(247, 246, 243)
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.BorderStyle = BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1.0R, UnitType.Pixel)
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control61(ByVal __ctrl As TitleStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(0.7!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(204, 204, 204)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        Private Sub __BuildControl__control62(ByVal __ctrl As Style)
            __ctrl.BorderColor = Color.FromArgb(93, 123, 157)
            __ctrl.BorderStyle = BorderStyle.Solid
            __ctrl.BorderWidth = New Unit(1.0R, UnitType.Pixel)
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control63(ByVal __ctrl As TableStyle)
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.FromArgb(51, 51, 51)
        End Sub

        Private Sub __BuildControl__control64(ByVal __ctrl As Style)
            __ctrl.Font.Size = New FontUnit(New Unit(0.6!, UnitType.Em))
            __ctrl.Font.Underline = False
            __ctrl.ForeColor = Color.White
        End Sub

        Private Sub __BuildControl__control65(ByVal __ctrl As WebPartMenuStyle)
            __ctrl.BackColor = Color.FromArgb(93, 123, 157)
            __ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            __ctrl.BorderWidth = New Unit(1.0R, UnitType.Pixel)
            __ctrl.Font.Names = New String() {"Verdana"}
            __ctrl.Font.Size = New FontUnit(New Unit(0.6!, UnitType.Em))
        End Sub

        Private Sub __BuildControl__control66(ByVal __ctrl As TitleStyle)
            __ctrl.BackColor = Color.FromArgb(93, 123, 157)
            __ctrl.Font.Bold = True
            __ctrl.Font.Size = New FontUnit(New Unit(0.8!, UnitType.Em))
            __ctrl.ForeColor = Color.White
        End Sub

        ''' <summary>
        ''' Placed in the second table row of MyPanel, below the other zones. Its styling matches
        ''' Left and Right value for value.
        ''' </summary>
        Private Function __BuildControlCenter() As WebPartZone
            Dim ctrl As New WebPartZone()
            Me.Center = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Center"
            ctrl.BorderColor = Color.FromArgb(204, 204, 204)
            ctrl.Font.Names = New String() {"Verdana"}
            ctrl.Padding = 6
            CType(ctrl, IAttributeAccessor).SetAttribute("Title", "Center Zone")
            Me.__BuildControl__control56(ctrl.PartChromeStyle)
            Me.__BuildControl__control57(ctrl.MenuLabelHoverStyle)
            Me.__BuildControl__control58(ctrl.EmptyZoneTextStyle)
            Me.__BuildControl__control59(ctrl.MenuLabelStyle)
            Me.__BuildControl__control60(ctrl.MenuVerbHoverStyle)
            Me.__BuildControl__control61(ctrl.HeaderStyle)
            Me.__BuildControl__control62(ctrl.MenuVerbStyle)
            Me.__BuildControl__control63(ctrl.PartStyle)
            Me.__BuildControl__control64(ctrl.TitleBarVerbStyle)
            Me.__BuildControl__control65(ctrl.MenuPopupStyle)
            Me.__BuildControl__control66(ctrl.PartTitleStyle)
            Return ctrl
        End Function

        ''' <summary>
        ''' Default look for menu items. Its LookId must equal the Menu's DefaultItemLookId for it
        ''' to act as the default. Label padding is 3px top, 4px bottom and 10px on each side, and
        ''' left icons get a 20 by 18 pixel box. Hover and expanded share one CSS class, so an open
        ''' submenu parent looks the same as a hovered item.
        ''' </summary>
        Private Function __BuildControl__control68() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "MenuItem"
            look.ExpandedCssClass = "MenuItemHover"
            look.HoverCssClass = "MenuItemHover"
            look.LabelPaddingBottom = New Unit(4.0R, UnitType.Pixel)
            look.LabelPaddingLeft = New Unit(10.0R, UnitType.Pixel)
            look.LabelPaddingRight = New Unit(10.0R, UnitType.Pixel)
            look.LabelPaddingTop = New Unit(3.0R, UnitType.Pixel)
            look.LeftIconHeight = New Unit(18.0R, UnitType.Pixel)
            look.LeftIconWidth = New Unit(20.0R, UnitType.Pixel)
            look.LookId = "DefaultItemLook"
            Return look
        End Function

        ''' <summary>
        ''' Look for separator items, addressed by the id BreakItem. It sets only a CSS class.
        ''' </summary>
        Private Function __BuildControl__control69() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "MenuBreak"
            look.LookId = "BreakItem"
            Return look
        End Function

        ''' <summary>
        ''' Adds the default look first, then the break look, to the menu's ItemLooks.
        ''' </summary>
        Private Sub __BuildControl__control67(ByVal __ctrl As ComponentArt.Web.UI.ItemLookCollection)
            Dim defaultLook As ComponentArt.Web.UI.ItemLook = Me.__BuildControl__control68()
            __ctrl.Add(defaultLook)
            Dim breakLook As ComponentArt.Web.UI.ItemLook = Me.__BuildControl__control69()
            __ctrl.Add(breakLook)
        End Sub

        ''' <summary>
        ''' Context menu placed after the zone table. Choosing an item calls the client function
        ''' named in ClientSideOnItemSelect, and AutoPostBackOnSelect also posts the form. View
        ''' state is off, so settings or items changed after this builder are not restored from view
        ''' state on postback.
        ''' </summary>
        Private Function __BuildControlContextMenu() As ComponentArt.Web.UI.Menu
            Dim ctrl As New ComponentArt.Web.UI.Menu()
            Me.ContextMenu = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ' Names a client-side script function, so renaming either side breaks item selection
            ' on the browser.
            ctrl.ClientSideOnItemSelect = "clickHandler"
            ctrl.CollapseTransition = CType(3, ComponentArt.Web.UI.TransitionType)
            ctrl.ContextMenu = CType(1, ComponentArt.Web.UI.ContextMenuType)
            ctrl.DefaultGroupCssClass = "MenuGroup"
            ctrl.DefaultGroupItemSpacing = New Unit(1.0R, UnitType.Pixel)
            ctrl.DefaultItemLookId = "DefaultItemLook"
            ctrl.EnableViewState = False
            ctrl.ExpandDelay = 200
            ctrl.ExpandTransition = CType(3, ComponentArt.Web.UI.TransitionType)
            ' Base URL for relative item image paths; the ~ resolves from the application root.
            ctrl.ImagesBaseUrl = "~/library/images/"
            ctrl.Orientation = CType(0, ComponentArt.Web.UI.GroupOrientation)
            ctrl.ID = "ContextMenu"
            ctrl.AutoPostBackOnSelect = True
            Me.__BuildControl__control67(ctrl.ItemLooks)
            Return ctrl
        End Function

        ''' <summary>
        ''' Panel holding the page's table layout. The literal fragments carry the table markup: the
        ''' first row has a cell for Left, a cell for Right, and a third cell holding the catalog
        ''' and editor zones. The second row holds Center, and the context menu follows the table.
        ''' AddParsedSubObject appends, so moving a call moves that control in the HTML. The literal
        ''' fragments around it must move with it, or the table tags no longer pair up.
        ''' </summary>
        Private Function __BuildControlMyPanel() As Panel
            Dim ctrl As New Panel()
            Me.MyPanel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MyPanel"
            ctrl.CssClass = "Panel"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <table cellpadding=""5"" style=""width: 98%"">                " & vbCrLf & "                <tr>" & vbCrLf & "                    <td valign=""top"">" & vbCrLf & "                        "))
            Dim leftZone As WebPartZone = Me.__BuildControlLeft()
            parser.AddParsedSubObject(leftZone)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td align=""left"" valign=""top"">" & vbCrLf & "                        "))
            Dim rightZone As WebPartZone = Me.__BuildControlRight()
            parser.AddParsedSubObject(rightZone)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td align=""left"" valign=""top"">" & vbCrLf & "                        "))
            Dim catalogZone As CatalogZone = Me.__BuildControlCatalogZone1()
            parser.AddParsedSubObject(catalogZone)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim editorZone As EditorZone = Me.__BuildControlEditorZone1()
            parser.AddParsedSubObject(editorZone)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td align=""center"" colspan=""2"">" & vbCrLf & "                        "))
            Dim centerZone As WebPartZone = Me.__BuildControlCenter()
            parser.AddParsedSubObject(centerZone)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "            "))
            Dim menu As ComponentArt.Web.UI.Menu = Me.__BuildControlContextMenu()
            parser.AddParsedSubObject(menu)
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf & "        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Hint shown below the panel. Its text is fixed English, unlike the catalog and part
        ''' titles, which come from resources.
        ''' </summary>
        Private Function __BuildControlInstructions() As Label
            Dim ctrl As New Label()
            Me.Instructions = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Instructions"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "To add content to this page, choose Catalog from the Modify Page list."
            Return ctrl
        End Function

        ''' <summary>
        ''' Template body for the Content placeholder. It emits the title div, then the chooser div
        ''' with manager, label, drop-down and checkbox, then the help div, then the content div
        ''' with label, panel and instructions. The manager is appended before MyPanel so it is in
        ''' the tree ahead of every zone.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim titleLiteral As Literal = Me.__BuildControlPageTitle()
            parser.AddParsedSubObject(titleLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""ChooseList"">" & vbCrLf & "        "))
            Dim manager As WebPartManager = Me.__BuildControlWebPartManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim actionsLabel As Label = Me.__BuildControllblPageActions()
            parser.AddParsedSubObject(actionsLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim modeList As DropDownList = Me.__BuildControlDropDownList1()
            parser.AddParsedSubObject(modeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <br />" & vbCrLf & "        "))
            Dim sharedCheck As CheckBox = Me.__BuildControlchkModifyShared()
            parser.AddParsedSubObject(sharedCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            Dim helpImage As ImageButton = Me.__BuildControlHelpButton()
            parser.AddParsedSubObject(helpImage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
            Dim viewingLabel As Label = Me.__BuildControlnowViewing()
            parser.AddParsedSubObject(viewingLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim panel As Panel = Me.__BuildControlMyPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim instructionsLabel As Label = Me.__BuildControlInstructions()
            parser.AddParsedSubObject(instructionsLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>    " & vbCrLf))
        End Sub

        ''' <summary>
        ''' Called from FrameworkInitialize with Me as its argument. Culture and UICulture are set
        ''' to Auto before InitializeCulture runs. The browser's language preference therefore picks
        ''' the cultures used by the resource lookups in the template builders.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As user_default_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel SpamCenter :: My SpamCenter Today"
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            ' Turns off event validation, so postback and callback arguments are not checked
            ' against values registered during rendering.
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            ' Each name must match a ContentPlaceHolder ID in the master page. The builder methods
            ' run later, when the master instantiates these templates.
            Me.AddContentTemplate("Menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("Content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' Only whitespace from outside the Content blocks is added directly to the page; all
            ' visible output comes through the two templates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Base initialization runs first, then the shared string resource is attached, then the
        ''' tree is built, then the dependencies are registered. The resource pointer is set on each
        ''' instance even though the resource itself was read only once.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for this request. Later reads of form, query string and
            ' cookie values are checked as they are accessed.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns the same constant for every instance of this page type instead of computing one.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1652765298
        End Function

        ''' <summary>
        ''' Adds nothing to the base behavior. The page life cycle, including the
        ''' FrameworkInitialize call above, runs inside MyBase.ProcessRequest.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
