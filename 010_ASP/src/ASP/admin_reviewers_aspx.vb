' Builds the page at ~/admin/reviewers.aspx on top of its code-behind class admin_reviewers.
' FrameworkInitialize calls __BuildControlTree, which sets page-level settings and registers two
' content templates, "Menu" and "Content", for the master page. Each template method adds controls
' in render order, using small builder functions that store each control in the matching page
' field before returning it, so code-behind can reach the controls. In the Content template, a
' CallBack holds a CallBackContent that holds MyPanel, which holds the Welcome and Description
' labels and the Rolemanager1 user control. The first constructor call builds the file dependency
' list and stores it in shared fields, and later instances reuse it.
Namespace ASP
    <Global.System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class admin_reviewers_aspx
        Inherits Global.admin_reviewers
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by all instances of the page. It becomes True once the dependency list below has
        ''' been built, so later constructors skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the result of GetWrappedFileDependencies. FrameworkInitialize passes it to
        ''' AddWrappedFileDependencies, so the constructor must fill it first.
        ''' </summary>
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/reviewers.aspx"
            If Not admin_reviewers_aspx.__initialized Then
                ' In VB, dependencies(9) gives ten slots, indices 0 to 9, to match the ten paths
                ' below. Adding a path means raising this bound.
                Dim dependencies(9) As String
                dependencies(0) = "~/controls/rolemanager.ascx"
                dependencies(1) = "~/controls/ctl_sites.ascx"
                dependencies(2) = "~/admin/reviewers.aspx"
                dependencies(3) = "~/controls/ctl_sites.ascx.vb"
                dependencies(4) = "~/controls/admin.ascx"
                dependencies(5) = "~/controls/rolemanager.ascx.vb"
                dependencies(6) = "~/admin/reviewers.aspx.vb"
                dependencies(7) = "~/master.master"
                dependencies(8) = "~/controls/admin.ascx.vb"
                dependencies(9) = "~/master.master.vb"
                admin_reviewers_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                admin_reviewers_aspx.__initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30,000,000 allows about 347 days (30,000,000 /
            ' 86,400 ≈ 347.2). It is set on every construction, not only the first.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False means Page_* handler methods are not wired up by name. Event handlers
        ''' must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function __BuildControlAdmin1() As controls_admin_ascx
            Dim userControl As controls_admin_ascx = New controls_admin_ascx()
            Me.Admin1 = userControl
            ' Passes the owning page so the user control runs its own initialization within this
            ' page before it joins the tree.
            userControl.InitializeAsUserControl(Me.Page)
            userControl.ID = "Admin1"
            Return userControl
        End Function

        ''' <summary>
        ''' Fills the "Menu" placeholder with the Admin1 user control between whitespace literals.
        ''' ctrl is the container that the CompiledTemplateBuilder supplies.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim adminControl As controls_admin_ascx = Me.__BuildControlAdmin1()
            parser.AddParsedSubObject(adminControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Function __BuildControlPageTitle() As System.Web.UI.WebControls.Literal
            Dim literal As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            Me.PageTitle = literal
            ' TemplateControl ties the literal to this page, so path resolution and naming are
            ' relative to the page.
            literal.TemplateControl = Me
            literal.ID = "PageTitle"
            Return literal
        End Function

        Private Function __BuildControlCtl_sites1() As controls_ctl_sites_ascx
            Dim userControl As controls_ctl_sites_ascx = New controls_ctl_sites_ascx()
            Me.Ctl_sites1 = userControl
            userControl.InitializeAsUserControl(Me.Page)
            userControl.ID = "Ctl_sites1"
            Return userControl
        End Function

        ''' <summary>
        ''' CausesValidation is False, so a click posts back without running validators. The "~" in
        ''' ImageUrl resolves against the application root.
        ''' </summary>
        Private Function __BuildControlHelpButton() As System.Web.UI.WebControls.ImageButton
            Dim button As System.Web.UI.WebControls.ImageButton = New System.Web.UI.WebControls.ImageButton()
            Me.HelpButton = button
            button.TemplateControl = Me
            ' The skin is applied before the explicit settings below, so those settings win over
            ' skin values.
            button.ApplyStyleSheetSkin(Me)
            button.ID = "HelpButton"
            button.CausesValidation = False
            button.ImageAlign = System.Web.UI.WebControls.ImageAlign.AbsBottom
            button.ImageUrl = "~/library/images/help.gif"
            Return button
        End Function

        Private Function __BuildControlWelcome() As System.Web.UI.WebControls.Label
            Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            Me.Welcome = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Welcome"
            label.CssClass = "SmallText"
            ' This placeholder text shows unless the code-behind replaces it.
            label.Text = "Label"
            Return label
        End Function

        Private Function __BuildControlDescription() As System.Web.UI.WebControls.Label
            Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            Me.Description = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Description"
            label.CssClass = "SmallText"
            label.Text = "Label"
            Return label
        End Function

        Private Function __BuildControlRolemanager1() As controls_rolemanager_ascx
            Dim userControl As controls_rolemanager_ascx = New controls_rolemanager_ascx()
            Me.Rolemanager1 = userControl
            userControl.InitializeAsUserControl(Me.Page)
            userControl.ID = "Rolemanager1"
            Return userControl
        End Function

        ''' <summary>
        ''' The panel is 450 pixels wide. The order of the AddParsedSubObject calls sets render
        ''' order: Welcome, two line breaks, Description, two line breaks, then Rolemanager1.
        ''' </summary>
        Private Function __BuildControlMyPanel() As System.Web.UI.WebControls.Panel
            Dim panel As System.Web.UI.WebControls.Panel = New System.Web.UI.WebControls.Panel()
            Me.MyPanel = panel
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "MyPanel"
            panel.CssClass = "Panel"
            panel.Width = New System.Web.UI.WebControls.Unit(450.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Dim parser As System.Web.UI.IParserAccessor = panel
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim welcomeLabel As System.Web.UI.WebControls.Label = Me.__BuildControlWelcome()
            parser.AddParsedSubObject(welcomeLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <br />" & vbCrLf & "                    <br />" & vbCrLf & "                    "))
            Dim descriptionLabel As System.Web.UI.WebControls.Label = Me.__BuildControlDescription()
            parser.AddParsedSubObject(descriptionLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <br />" & vbCrLf & "                    <br />" & vbCrLf & "                    "))
            Dim roleManagerControl As controls_rolemanager_ascx = Me.__BuildControlRolemanager1()
            parser.AddParsedSubObject(roleManagerControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Return panel
        End Function

        ''' <summary>
        ''' The CallBackContent gets no ID and no field. It is reachable only through
        ''' Callback1.Content.
        ''' </summary>
        Private Function __BuildControl__control2() As ComponentArt.Web.UI.CallBackContent
            Dim content As ComponentArt.Web.UI.CallBackContent = New ComponentArt.Web.UI.CallBackContent()
            Dim parser As System.Web.UI.IParserAccessor = content
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim panel As System.Web.UI.WebControls.Panel = Me.__BuildControlMyPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Return content
        End Function

        ''' <summary>
        ''' The content is attached through the Content property rather than added as a child. The
        ''' CallBack control decides when it renders.
        ''' </summary>
        Private Function __BuildControlCallback1() As ComponentArt.Web.UI.CallBack
            Dim callBackControl As ComponentArt.Web.UI.CallBack = New ComponentArt.Web.UI.CallBack()
            Me.Callback1 = callBackControl
            callBackControl.TemplateControl = Me
            callBackControl.ApplyStyleSheetSkin(Me)
            callBackControl.ID = "Callback1"
            Dim content As ComponentArt.Web.UI.CallBackContent = Me.__BuildControl__control2()
            callBackControl.Content = content
            Return callBackControl
        End Function

        ''' <summary>
        ''' Fills the "Content" placeholder with four divs in order: Title with PageTitle,
        ''' ChooseList with Ctl_sites1, Help with HelpButton, and Content with Callback1.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim titleLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControlPageTitle()
            parser.AddParsedSubObject(titleLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""ChooseList"">" & vbCrLf & "        "))
            Dim sitesControl As controls_ctl_sites_ascx = Me.__BuildControlCtl_sites1()
            parser.AddParsedSubObject(sitesControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            Dim helpImageButton As System.Web.UI.WebControls.ImageButton = Me.__BuildControlHelpButton()
            parser.AddParsedSubObject(helpImageButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
            Dim callBackControl As ComponentArt.Web.UI.CallBack = Me.__BuildControlCallback1()
            parser.AddParsedSubObject(callBackControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Page-level settings come first, because the culture settings must be in place before
        ''' InitializeCulture runs.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal ctrl As admin_reviewers_aspx)
            ctrl.MasterPageFile = "~/master.master"
            ctrl.Title = "Welrarel SpamCenter :: Manage Reviewers"
            ' "Auto" takes the culture and UI culture from the languages the browser sends with
            ' the request.
            ctrl.Culture = "Auto"
            ctrl.UICulture = "Auto"
            ' With event validation off, postback and callback event arguments are not checked
            ' against the values recorded when the page rendered.
            ctrl.EnableEventValidation = False
            ' Runs after Culture and UICulture are assigned, so the "Auto" values apply to this
            ' request.
            Me.InitializeCulture()
            ' Each key must match a ContentPlaceHolder ID in ~/master.master. The templates are
            ' built only when the master page instantiates them.
            Me.AddContentTemplate("Menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' Only whitespace literals are added to the page itself. All visible markup arrives
            ' through the two content templates.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Order matters here: the base setup runs first, then the tree and templates are built,
        ''' then the shared dependencies are registered, and finally request validation is turned
        ''' on.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(admin_reviewers_aspx.__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked for
            ' markup when they are first read.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed integer, the same for every instance of this page class.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 633073024
        End Function

        ''' <summary>
        ''' Delegates all request processing to the base page class, which meets the IHttpHandler
        ''' contract declared on this class.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
