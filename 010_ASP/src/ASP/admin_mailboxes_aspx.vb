' Builds the page at ~/admin/mailboxes.aspx. The constructor records the page's virtual path. The
' first instance also loads the string resource and wraps the list of files the page depends on
' into shared fields that later instances reuse. FrameworkInitialize then sets the master page,
' title and culture, registers templates for the master's "Menu" and "Content" placeholders, and
' adds those dependencies. Each __BuildControl function creates one control, stores it in the
' matching inherited field, sets its ID and returns it so a parent can add it, nesting Mailboxes1
' inside MyPanel inside Callback1 inside the "Content" template.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class admin_mailboxes_aspx
        Inherits admin_mailboxes
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by all instances of the page; only the first constructed instance fills the two
        ''' fields below, and every later instance reuses them.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/mailboxes.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' The upper bound 9 gives ten slots, one per file listed below, so adding or
                ' removing a file means changing the bound as well.
                Dim dependencies(9) As String
                dependencies(0) = "~/admin/mailboxes.aspx"
                dependencies(1) = "~/controls/ctl_sites.ascx"
                dependencies(2) = "~/admin/mailboxes.aspx.vb"
                dependencies(3) = "~/controls/ctl_sites.ascx.vb"
                dependencies(4) = "~/controls/mailboxes.ascx.vb"
                dependencies(5) = "~/controls/admin.ascx"
                dependencies(6) = "~/controls/mailboxes.ascx"
                dependencies(7) = "~/master.master"
                dependencies(8) = "~/controls/admin.ascx.vb"
                dependencies(9) = "~/master.master.vb"
                ' The wrapped list is kept and later passed to AddWrappedFileDependencies in
                ' FrameworkInitialize.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Set outside the initialization block, so it applies on every construction and not
            ' only the first one.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False stops the page from binding handlers such as Page_Load by method name,
        ''' so events must be hooked with Handles clauses or explicit handlers.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Each builder that has a named field assigns it before returning, so the inherited page
        ''' code works with the same instance that sits in the control tree.
        ''' </summary>
        Private Function __BuildControlAdmin1() As controls_admin_ascx
            Dim ctrl As New controls_admin_ascx()
            Me.Admin1 = ctrl
            ' The user control is tied to this page with InitializeAsUserControl before its ID is
            ' set.
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Admin1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the master's "Menu" placeholder with the Admin1 user control, surrounded by
        ''' whitespace literals.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim admin As controls_admin_ascx = Me.__BuildControlAdmin1()
            parser.AddParsedSubObject(admin)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Function __BuildControlPageTitle() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            Me.PageTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PageTitle"
            Return ctrl
        End Function

        Private Function __BuildControlCtl_sites1() As controls_ctl_sites_ascx
            Dim ctrl As New controls_ctl_sites_ascx()
            Me.Ctl_sites1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Ctl_sites1"
            Return ctrl
        End Function

        Private Function __BuildControlHelpButton() As System.Web.UI.WebControls.ImageButton
            Dim ctrl As New System.Web.UI.WebControls.ImageButton()
            Me.HelpButton = ctrl
            ctrl.TemplateControl = Me
            ' The skin is applied before ImageAlign and ImageUrl are set, so these explicit values
            ' override any skin values.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HelpButton"
            ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.AbsBottom
            ctrl.ImageUrl = "~/library/images/help.gif"
            Return ctrl
        End Function

        Private Function __BuildControlMailboxes1() As controls_mailboxes_ascx
            Dim ctrl As New controls_mailboxes_ascx()
            Me.Mailboxes1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Mailboxes1"
            Return ctrl
        End Function

        ''' <summary>
        ''' MyPanel places Mailboxes1 between indentation literals and is itself wrapped in the
        ''' callback content built next.
        ''' </summary>
        Private Function __BuildControlMyPanel() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            Me.MyPanel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MyPanel"
            ctrl.CssClass = "Panel"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim mailboxes As controls_mailboxes_ascx = Me.__BuildControlMailboxes1()
            parser.AddParsedSubObject(mailboxes)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Return ctrl
        End Function

        ''' <summary>
        ''' This container has no field and no ID; it exists only to become Callback1.Content.
        ''' </summary>
        Private Function __BuildControl__control2() As ComponentArt.Web.UI.CallBackContent
            Dim ctrl As New ComponentArt.Web.UI.CallBackContent()
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim panel As System.Web.UI.WebControls.Panel = Me.__BuildControlMyPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Return ctrl
        End Function

        Private Function __BuildControlCallback1() As ComponentArt.Web.UI.CallBack
            Dim ctrl As New ComponentArt.Web.UI.CallBack()
            Me.Callback1 = ctrl
            ' The CallBack's Control members are reached through explicit casts to
            ' System.Web.UI.Control.
            CType(ctrl, System.Web.UI.Control).TemplateControl = Me
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me)
            CType(ctrl, System.Web.UI.Control).ID = "Callback1"
            Dim content As ComponentArt.Web.UI.CallBackContent = Me.__BuildControl__control2()
            ctrl.Content = content
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the "Content" placeholder. Literal markup opens and closes the Title, ChooseList,
        ''' Help and Content divs, with PageTitle, Ctl_sites1, HelpButton and Callback1 inserted in
        ''' that order, so the rendered layout follows this sequence.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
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

        ''' <summary>
        ''' The page settings are assigned before InitializeCulture runs, so the "Auto" culture
        ''' values are in place when culture is applied; event validation is switched off for this
        ''' page.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_mailboxes_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel SpamCenter :: Site Mailboxes"
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            ' Only the template builders are registered here; the __BuildControlContent methods,
            ' and the field assignments inside them, run when the master page instantiates its
            ' placeholders.
            Me.AddContentTemplate("Menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' The steps run in a fixed order: base initialization, the string resource pointer, the
        ''' control tree, the file dependencies, and then an explicit call to request input
        ''' validation.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed constant instead of computing a hash from the page.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1524001060
        End Function

        ''' <summary>
        ''' Passes the request straight to the base page handler.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
