' Builds the control tree for the manage page at ~/user/manage.aspx on top of the user_manage
' code-behind class. FrameworkInitialize points the page at the shared string resource, calls
' __BuildControlTree, then registers the file dependencies. The tree method sets the master page
' and culture and registers two content templates. Their builder methods create each control,
' assign it to the matching code-behind field, and add it between literal HTML fragments. The
' first instance fills the shared fields once and later instances reuse them. The code-behind uses
' these fields in Page_Load and btnAdd_Click, so the IDs and field assignments here must stay in
' step with it.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class user_manage_aspx
        Inherits Global.user_manage
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Set by the first constructor run, so the string resource and dependency list below are
        ''' built once and shared by every later instance of the page.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's string resource, read once and handed to SetStringResourcePointer in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the six dependency paths, registered again on each request by
        ''' AddWrappedFileDependencies in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        Public Sub New()
            ' Assigned for every instance, unlike the shared fields set inside the guard below.
            Me.AppRelativeVirtualPath = "~/user/manage.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' New String(5) has an upper bound of 5, which gives the six slots filled below:
                ' the page, the master page and the user control, each with its code file.
                Dim dependencies As String() = New String(5) {}
                dependencies(0) = "~/user/manage.aspx"
                dependencies(1) = "~/master.master"
                dependencies(2) = "~/master.master.vb"
                dependencies(3) = "~/user/manage.aspx.vb"
                dependencies(4) = "~/controls/user.ascx"
                dependencies(5) = "~/controls/user.ascx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Set outside the initialization guard, so it applies on every construction and not
            ' only the first.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off name-based wiring of page events, so the code-behind must keep
        ''' attaching Page_Load and btnAdd_Click through its Handles clauses.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function __BuildControlPageTitle() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            ' Each builder assigns the new control to its code-behind field before configuring it,
            ' which is how Page_Load and btnAdd_Click reach these controls.
            PageTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PageTitle"
            Return ctrl
        End Function

        Private Function __BuildControlHelpButton() As System.Web.UI.WebControls.ImageButton
            Dim ctrl As New System.Web.UI.WebControls.ImageButton()
            HelpButton = ctrl
            ctrl.TemplateControl = Me
            ' The theme skin, if any, is applied before the explicit property settings below, so
            ' those settings take precedence over it.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HelpButton"
            ' Kept False so that a help click never runs the email validators; Page_Load also adds
            ' a client onClick that returns false, so the click stays in the browser.
            ctrl.CausesValidation = False
            ctrl.ImageUrl = "~/library/images/help.gif"
            Return ctrl
        End Function

        Private Function __BuildControlPage_Instructions() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            Page_Instructions = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Page_Instructions"
            ' The "Label" text is a placeholder that Page_Load replaces on the first request, and
            ' view state carries the replacement across postbacks.
            ctrl.Text = "Label"
            ctrl.CssClass = "SmallText"
            Return ctrl
        End Function

        Private Function __BuildControlPage_Prompt() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            Page_Prompt = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Page_Prompt"
            ctrl.Font.Bold = True
            ctrl.Text = "Label"
            Return ctrl
        End Function

        Private Function __BuildControlPage_Example() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            Page_Example = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Page_Example"
            ctrl.CssClass = "SmallText"
            ctrl.Font.Bold = False
            ctrl.Text = "Label"
            Return ctrl
        End Function

        Private Function __BuildControlEmailAddress() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            EmailAddress = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "EmailAddress"
            ctrl.Width = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        Private Function __BuildControlbtnAdd() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnAdd = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnAdd"
            Return ctrl
        End Function

        Private Function __BuildControlEmailValidate() As System.Web.UI.WebControls.RegularExpressionValidator
            Dim ctrl As New System.Web.UI.WebControls.RegularExpressionValidator()
            EmailValidate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "EmailValidate"
            ' Must equal the ID given in __BuildControlEmailAddress, because the validator finds
            ' its target by that ID.
            ctrl.ControlToValidate = "EmailAddress"
            ' Dynamic display takes no layout space until the message appears, so the two
            ' validators can share one table cell without a gap.
            ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            ctrl.ErrorMessage = "Email address not in the proper format"
            ctrl.ValidationExpression = "\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*"
            ctrl.CssClass = "SmallText"
            Return ctrl
        End Function

        Private Function __BuildControlEmailRequired() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            EmailRequired = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "EmailRequired"
            ' Catches the empty case that the regular-expression validator lets through.
            ctrl.ControlToValidate = "EmailAddress"
            ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            ctrl.ErrorMessage = "Please enter an email address."
            ctrl.CssClass = "SmallText"
            Return ctrl
        End Function

        Private Function __BuildControlResult() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            Result = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Result"
            ctrl.Text = "Label"
            ctrl.CssClass = "SmallText"
            ' Stays hidden until btnAdd_Click fills in a message and shows it.
            ctrl.Visible = False
            ctrl.Font.Bold = True
            Return ctrl
        End Function

        Private Function __BuildControlMyPanel() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            MyPanel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MyPanel"
            ctrl.CssClass = "Panel"
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' Children render in the order they are added. The literal HTML fragments, interleaved
            ' with the built controls, form a two-column table with the text box on the left and
            ' btnAdd on the right, followed by validator and result rows that span both columns.
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <table>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td colspan=""2"">" & vbCrLf & "                            "))
            Dim instructions As System.Web.UI.WebControls.Label = __BuildControlPage_Instructions()
            parser.AddParsedSubObject(instructions)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td colspan=""2"" style=""padding-top: 10px"">" & vbCrLf & "                            "))
            Dim prompt As System.Web.UI.WebControls.Label = __BuildControlPage_Prompt()
            parser.AddParsedSubObject(prompt)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<br />" & vbCrLf & "                            "))
            Dim example As System.Web.UI.WebControls.Label = __BuildControlPage_Example()
            parser.AddParsedSubObject(example)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td valign=""bottom"" align=""left"">" & vbCrLf & "                            "))
            Dim address As System.Web.UI.WebControls.TextBox = __BuildControlEmailAddress()
            parser.AddParsedSubObject(address)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                        <td width=""325"" valign=""bottom"">"))
            Dim addButton As System.Web.UI.WebControls.Button = __BuildControlbtnAdd()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("                            " & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td align=""left"" colspan=""2"">" & vbCrLf & "                            "))
            Dim validateEmail As System.Web.UI.WebControls.RegularExpressionValidator = __BuildControlEmailValidate()
            parser.AddParsedSubObject(validateEmail)
            Dim requireEmail As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlEmailRequired()
            parser.AddParsedSubObject(requireEmail)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td align=""left"" colspan=""2"">" & vbCrLf & "                            "))
            Dim resultLabel As System.Web.UI.WebControls.Label = __BuildControlResult()
            parser.AddParsedSubObject(resultLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            "))
            Return ctrl
        End Function

        Private Function __BuildControlHyperLink1() As System.Web.UI.WebControls.HyperLink
            Dim ctrl As New System.Web.UI.WebControls.HyperLink()
            HyperLink1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HyperLink1"
            ctrl.CssClass = "SmallText"
            ctrl.NavigateUrl = "~/user/managing_now.aspx"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' Supplies the link's content in markup; Page_Load assigns Text from a resource string
            ' on the first request.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("View My Managed Mailboxes"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the "Content" region of the master page with the title, help button, input panel
        ''' and link, each placed inside its div.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim title As System.Web.UI.WebControls.Literal = __BuildControlPageTitle()
            parser.AddParsedSubObject(title)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""ChooseList"">" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            Dim help As System.Web.UI.WebControls.ImageButton = __BuildControlHelpButton()
            parser.AddParsedSubObject(help)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        " & vbCrLf & "            "))
            Dim panel As System.Web.UI.WebControls.Panel = __BuildControlMyPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
            Dim link As System.Web.UI.WebControls.HyperLink = __BuildControlHyperLink1()
            parser.AddParsedSubObject(link)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf & vbCrLf))
        End Sub

        Private Function __BuildControlUser1() As controls_user_ascx
            Dim ctrl As New controls_user_ascx()
            User1 = ctrl
            ' The user control is initialized against the hosting page before its ID is set, so it
            ' is tied to this page when it joins the tree.
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "User1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the "Menu" region of the master page with the user control alone.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim userControl As controls_user_ascx = __BuildControlUser1()
            parser.AddParsedSubObject(userControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal __ctrl As user_manage_aspx)
            ' The master page is named before the content templates are registered; the template
            ' methods run later, when the master page instantiates its placeholders.
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel SpamCenter :: Manager Other Mailbox"
            ' Auto resolves the culture from the browser's preferred languages.
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            __ctrl.EnableEventValidation = False
            InitializeCulture()
            ' The keys "Content" and "Menu" must match ContentPlaceHolder IDs in the master page,
            ' or the templates have no place to go.
            AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            AddContentTemplate("Menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Points the page at the shared string resource before the tree is built.
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked for
            ' markup when they are read.
            Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value that is the same for every instance of this page type.
            Return 1833975257
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
