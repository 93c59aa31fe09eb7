' Builds the control tree for the blocked-list admin page at ~/admin/blockedlist.aspx on top of
' the admin_blockedlist class, whose Page_Load and Callback1 handler then work on the controls
' placed here. FrameworkInitialize calls __BuildControlTree, which sets the master page and
' registers two content templates. When the master instantiates them, the Menu template builds
' Admin1, and the Content template builds the title, site chooser, help button and Callback1.
' Callback1 wraps MyPanel, which wraps blockedlist1, so the callback handler can re-render just
' that panel. Each __BuildControl function stores its control in the matching base-class field
' before returning it.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class admin_blockedlist_aspx
        Inherits Global.admin_blockedlist
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by all instances: the first constructed page builds the wrapped dependency list
        ''' once and caches it in __fileDependencies, and later instances skip that block and reuse
        ''' the cached object.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/blockedlist.aspx"
            If Not __initialized Then
                ' Ten entries, indexes 0 to 9: the page, its master, the three user controls it
                ' hosts and their code files, all registered by FrameworkInitialize as this page's
                ' file dependencies.
                Dim dependencies(9) As String
                dependencies(0) = "~/controls/ctl_sites.ascx"
                dependencies(1) = "~/controls/blockedlist.ascx.vb"
                dependencies(2) = "~/controls/ctl_sites.ascx.vb"
                dependencies(3) = "~/controls/admin.ascx"
                dependencies(4) = "~/master.master"
                dependencies(5) = "~/controls/admin.ascx.vb"
                dependencies(6) = "~/controls/blockedlist.ascx"
                dependencies(7) = "~/admin/blockedlist.aspx"
                dependencies(8) = "~/master.master.vb"
                dependencies(9) = "~/admin/blockedlist.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Unlike the dependency list, this runs on every construction, so each request served
            ' by this page gets the raised timeout (ScriptTimeout is counted in seconds).
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' False turns off automatic wiring of Page_* methods, so handlers must be bound with
        ''' Handles clauses, as Page_Load and Callback1_Callback are.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function __BuildControlAdmin1() As controls_admin_ascx
            Dim ctrl As controls_admin_ascx = New controls_admin_ascx()
            Me.Admin1 = ctrl
            ' A user control created in code has to be initialized against the owning page before
            ' it joins the tree.
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Admin1"
            Return ctrl
        End Function

        Private Sub __BuildControlContent1(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            ' The Menu placeholder gets only Admin1, padded by whitespace literals.
            Dim admin As controls_admin_ascx = Me.__BuildControlAdmin1()
            parser.AddParsedSubObject(admin)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Function __BuildControlPageTitle() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            Me.PageTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PageTitle"
            ' Starting text only; on the first, non-postback load Page_Load replaces it with the
            ' localized SiteBlockLists title.
            ctrl.Text = "Site Block Lists"
            Return ctrl
        End Function

        Private Function __BuildControlCtl_sites1() As controls_ctl_sites_ascx
            Dim ctrl As controls_ctl_sites_ascx = New controls_ctl_sites_ascx()
            Me.Ctl_sites1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Ctl_sites1"
            Return ctrl
        End Function

        Private Function __BuildControlHelpButton() As System.Web.UI.WebControls.ImageButton
            Dim ctrl As System.Web.UI.WebControls.ImageButton = New System.Web.UI.WebControls.ImageButton()
            Me.HelpButton = ctrl
            ctrl.TemplateControl = Me
            ' The theme's style sheet skin is applied first, so the explicit ImageAlign and
            ' ImageUrl set below take precedence over it.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HelpButton"
            ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.AbsBottom
            ctrl.ImageUrl = "~/library/images/help.gif"
            Return ctrl
        End Function

        Private Function __BuildControlblockedlist1() As controls_blockedlist_ascx
            Dim ctrl As controls_blockedlist_ascx = New controls_blockedlist_ascx()
            Me.blockedlist1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "blockedlist1"
            Return ctrl
        End Function

        ''' <summary>
        ''' This panel is the unit that Callback1_Callback renders into the callback output, so
        ''' everything inside it, here only blockedlist1, is refreshed without a full postback.
        ''' </summary>
        Private Function __BuildControlMyPanel() As System.Web.UI.WebControls.Panel
            Dim ctrl As System.Web.UI.WebControls.Panel = New System.Web.UI.WebControls.Panel()
            Me.MyPanel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MyPanel"
            ctrl.CssClass = "Panel"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim list As controls_blockedlist_ascx = Me.__BuildControlblockedlist1()
            parser.AddParsedSubObject(list)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Return ctrl
        End Function

        ''' <summary>
        ''' The content has no ID or field of its own and is reachable only through
        ''' Callback1.Content.
        ''' </summary>
        Private Function __BuildControl__control2() As ComponentArt.Web.UI.CallBackContent
            Dim ctrl As ComponentArt.Web.UI.CallBackContent = New ComponentArt.Web.UI.CallBackContent()
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim panel As System.Web.UI.WebControls.Panel = Me.__BuildControlMyPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Return ctrl
        End Function

        Private Function __BuildControlCallback1() As ComponentArt.Web.UI.CallBack
            Dim ctrl As ComponentArt.Web.UI.CallBack = New ComponentArt.Web.UI.CallBack()
            Me.Callback1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Callback1"
            ' Built before assignment, so the whole MyPanel subtree already exists when Callback1
            ' is returned.
            Dim content As ComponentArt.Web.UI.CallBackContent = Me.__BuildControl__control2()
            ctrl.Content = content
            Return ctrl
        End Function

        Private Sub __BuildControlContent2(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            ' The literals reproduce the static div wrappers (Title, ChooseList, Help, Content)
            ' around the server controls, in their page order.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim title As System.Web.UI.WebControls.Literal = Me.__BuildControlPageTitle()
            parser.AddParsedSubObject(title)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""ChooseList"">" & vbCrLf & "        "))
            Dim sites As controls_ctl_sites_ascx = Me.__BuildControlCtl_sites1()
            parser.AddParsedSubObject(sites)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            Dim help As System.Web.UI.WebControls.ImageButton = Me.__BuildControlHelpButton()
            parser.AddParsedSubObject(help)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
            Dim callback As ComponentArt.Web.UI.CallBack = Me.__BuildControlCallback1()
            parser.AddParsedSubObject(callback)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal page As admin_blockedlist_aspx)
            page.MasterPageFile = "~/master.master"
            page.Title = "Welrarel SpamCenter :: Site Blocked Lists"
            ' Auto takes the culture from the browser's language preferences; InitializeCulture is
            ' called right after so these settings apply before any resources are read. The Title
            ' set above is overwritten by Page_Load on the first load.
            page.Culture = "Auto"
            page.UICulture = "Auto"
            page.EnableEventValidation = False
            Me.InitializeCulture()
            ' Keys must match ContentPlaceHolder IDs in ~/master.master; the builder methods run
            ' when the master builds those placeholders.
            Me.AddContentTemplate("Menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = page
            ' Only whitespace sits outside the content regions.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The tree is built first so the master page and content templates are registered
            ' before the dependencies are attached and before later page stages use the controls.
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Enables request validation for this request's form, query string and cookie values,
            ' checked when those collections are read.
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value for this page type; it differs from the values returned by the other
            ' page classes shown.
            Return -1002658902
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
