' Builds the registration page's control tree in code on top of the register code-behind class and
' serves the page as an HTTP handler. The constructor fills shared state once: the string resource
' and the list of source files the page depends on. FrameworkInitialize then points the page at
' that resource, builds the tree and registers the dependencies. The tree attaches the master page
' and two content templates, Content and Menu. Their builder methods create each control, store it
' in the matching base-class field so the code-behind's handlers can reach it, and append it with
' the surrounding markup literals in rendering order.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class register_aspx
        Inherits Global.register
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Set by the first instance that is constructed. The two fields below are then shared by
        ''' every later instance of the page.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/register.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' An upper bound of 5 gives six entries: the page, its master page and the user
                ' control, plus the code file behind each of them.
                Dim dependencies(5) As String
                dependencies(0) = "~/register.aspx"
                dependencies(1) = "~/master.master"
                dependencies(2) = "~/master.master.vb"
                dependencies(3) = "~/register.aspx.vb"
                dependencies(4) = "~/controls/unauthenticated.ascx"
                dependencies(5) = "~/controls/unauthenticated.ascx.vb"
                ' These are wrapped once here and re-added to each page instance in
                ' FrameworkInitialize, so that a change to any listed file invalidates the page.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' False turns off name-based event wiring. The code-behind attaches Page_Load and the
        ''' button click through Handles clauses instead.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' This markup text is only the default. Page_Load replaces it with a localized title on
        ''' the first request.
        ''' </summary>
        Private Function __BuildControlPageTitle() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            Me.PageTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PageTitle"
            ctrl.Text = "Create Your SpamCenter Account"
            Return ctrl
        End Function

        Private Function __BuildControltxtEmail() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            ' The base-class field is assigned before returning so that the code-behind can read
            ' txtEmail.Text after a postback. Every builder below follows the same pattern.
            Me.txtEmail = ctrl
            ' Applies any theme skin for this control type first, so the explicit settings below
            ' take precedence over it.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtEmail"
            ctrl.CssClass = "SmallText"
            ctrl.Width = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        Private Function __BuildControlRequiredFieldValidator1() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            Me.RequiredFieldValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ' The validator refers to the text box by ID. Both validators must therefore stay in
            ' the same naming container as txtEmail, which is the mypanel panel.
            ctrl.ControlToValidate = "txtEmail"
            ctrl.ErrorMessage = "*"
            Return ctrl
        End Function

        Private Function __BuildControlRegularExpressionValidator1() As System.Web.UI.WebControls.RegularExpressionValidator
            Dim ctrl As New System.Web.UI.WebControls.RegularExpressionValidator()
            Me.RegularExpressionValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RegularExpressionValidator1"
            ctrl.ControlToValidate = "txtEmail"
            ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            ctrl.ErrorMessage = "Email address incorrect format"
            ctrl.ValidationExpression = "\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*"
            Return ctrl
        End Function

        Private Function __BuildControlbtnRegister() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            Me.btnRegister = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnRegister"
            ctrl.Text = "Create Account"
            Return ctrl
        End Function

        Private Function __BuildControlResult() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            Me.Result = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Result"
            ctrl.CssClass = "SmallText"
            ctrl.Font.Bold = True
            ctrl.Text = "Label"
            ' The label stays hidden until the code-behind sets a message and makes it visible.
            ' The click handler clears the placeholder text before that happens.
            ctrl.Visible = False
            Return ctrl
        End Function

        Private Function __BuildControlmypanel() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            Me.mypanel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "mypanel"
            ctrl.CssClass = "Panel"
            ctrl.Width = New System.Web.UI.WebControls.Unit(500.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The leading markup is taken from the page's string resource at the given offset and
            ' length. It therefore depends on the resource pointer set in FrameworkInitialize.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12142, 556, True))
            Dim emailBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtEmail()
            parser.AddParsedSubObject(emailBox)
            ' Children render in the order they are added, so these literals must stay between the
            ' controls to keep the table rows well formed.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim requiredValidator As System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(requiredValidator)
            Dim formatValidator As System.Web.UI.WebControls.RegularExpressionValidator = Me.__BuildControlRegularExpressionValidator1()
            parser.AddParsedSubObject(formatValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td align=""right"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim registerButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnRegister()
            parser.AddParsedSubObject(registerButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td align=""right"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim resultLabel As System.Web.UI.WebControls.Label = Me.__BuildControlResult()
            parser.AddParsedSubObject(resultLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the master page's Content placeholder, as registered in __BuildControlTree. It
        ''' adds the title block first, then the panel holding the form.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim titleLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControlPageTitle()
            parser.AddParsedSubObject(titleLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""ChooseList"">" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
            Dim contentPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlmypanel()
            parser.AddParsedSubObject(contentPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf))
        End Sub

        Private Function __BuildControlUnauthenticated1() As controls_unauthenticated_ascx
            Dim ctrl As New controls_unauthenticated_ascx()
            Me.Unauthenticated1 = ctrl
            ' This call is needed because the user control is created with New rather than loaded.
            ' It ties the control to this page before the control joins the tree.
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Unauthenticated1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the master page's Menu placeholder with the Unauthenticated1 user control, set
        ''' between line breaks.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim menuControl As controls_unauthenticated_ascx = Me.__BuildControlUnauthenticated1()
            parser.AddParsedSubObject(menuControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal __ctrl As register_aspx)
            ' The master page supplies the layout. The two templates added below fill its Content
            ' and Menu placeholders.
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel SpamCenter :: Create Account"
            ' Auto takes the culture from the browser's language preferences, and
            ' InitializeCulture applies it. CreateUser later picks the mail template language from
            ' the resulting CurrentCulture.
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControlContent2))
            Me.AddContentTemplate("Menu", New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControlContent1))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This must come before the tree is built, because the resource-based literal in the
            ' panel reads through this pointer.
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so posted form values, query strings and cookies are
            ' checked for markup-like input when they are read.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value that the page framework uses to identify this page type.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1133970682
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
