' Builds the control tree of the password recovery page on top of its code-behind class. The
' constructor fills shared caches of the string resource and file dependencies.
' FrameworkInitialize then points the page at that resource, builds the tree and attaches the
' dependencies. __BuildControlTree does not place the form on the page directly: it sets the
' master page and registers "Content" and "Menu" templates, whose delegates fill the master's
' placeholders when they are instantiated. Each __BuildControl function creates one control,
' stores it in the matching base-class field, sets its properties and returns it to a parent,
' which appends it between fixed markup fragments.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class recover_aspx
        Inherits Global.recover
        Implements IHttpHandler

        ''' <summary>
        ''' Shared by every instance of this page type; set by the first constructor that runs,
        ''' after the two caches below are filled, so later instances skip reading the string
        ''' resource and wrapping the dependencies again.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/recover.aspx"
            If Not recover_aspx.__initialized Then
                recover_aspx.__stringResource = Me.ReadStringResource()
                ' An upper bound of 5 gives six slots, indices 0 to 5, one per path below; adding
                ' a dependency means raising the bound too.
                Dim dependencies(5) As String
                dependencies(0) = "~/recover.aspx"
                dependencies(1) = "~/master.master"
                dependencies(2) = "~/master.master.vb"
                dependencies(3) = "~/recover.aspx.vb"
                dependencies(4) = "~/controls/unauthenticated.ascx"
                dependencies(5) = "~/controls/unauthenticated.ascx.vb"
                recover_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                recover_aspx.__initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off name-based wiring of page events, so a handler in the base
        ''' class runs only if it is attached explicitly, for example with a Handles clause.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function __BuildControlPageTitle() As Literal
            Dim ctrl As New Literal()
            Me.PageTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PageTitle"
            ctrl.Text = "Forgot Your Password?"
            Return ctrl
        End Function

        ''' <summary>
        ''' ApplyStyleSheetSkin runs before the other properties are set, so the values assigned
        ''' afterwards win over any stylesheet-theme skin. AssociatedControlID makes the label
        ''' render as an HTML label bound to the email box.
        ''' </summary>
        Private Function __BuildControllblInstructions() As Label
            Dim ctrl As New Label()
            Me.lblInstructions = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblInstructions"
            ctrl.AssociatedControlID = "txtEmail"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Label"
            Return ctrl
        End Function

        ''' <summary>
        ''' Both labels point at txtEmail. The ID resolves because both controls are added to the
        ''' same panel and so share a naming container.
        ''' </summary>
        Private Function __BuildControllblEmail() As Label
            Dim ctrl As New Label()
            Me.lblEmail = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblEmail"
            ctrl.AssociatedControlID = "txtEmail"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Label"
            Return ctrl
        End Function

        Private Function __BuildControltxtEmail() As TextBox
            Dim ctrl As New TextBox()
            Me.txtEmail = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtEmail"
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Catches an empty box. Only the asterisk is shown next to the field, and with Dynamic
        ''' display no space is reserved while the input is valid.
        ''' </summary>
        Private Function __BuildControlEmailRequired() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.EmailRequired = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "EmailRequired"
            ctrl.ControlToValidate = "txtEmail"
            ctrl.Display = ValidatorDisplay.Dynamic
            ctrl.Text = "*"
            Return ctrl
        End Function

        ''' <summary>
        ''' A regular expression validator treats empty input as valid, which is why the required
        ''' validator above is also needed. The pattern must match the whole value. It takes word
        ''' characters with optional single -, +, . or ' separators, then @, then word-character
        ''' parts joined by - or ., with a dot before a final part.
        ''' </summary>
        Private Function __BuildControlEmailFormat() As RegularExpressionValidator
            Dim ctrl As New RegularExpressionValidator()
            Me.EmailFormat = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "EmailFormat"
            ctrl.ControlToValidate = "txtEmail"
            ctrl.CssClass = "SmallText"
            ctrl.Display = ValidatorDisplay.Dynamic
            ctrl.ErrorMessage = "RegularExpressionValidator"
            ctrl.ValidationExpression = "\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*"
            Return ctrl
        End Function

        Private Function __BuildControlbtnSubmit() As Button
            Dim ctrl As New Button()
            Me.btnSubmit = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSubmit"
            ctrl.Text = "Button"
            Return ctrl
        End Function

        ''' <summary>
        ''' Starts bold and hidden. It is not rendered at all until its Visible property is set to
        ''' True, so text assigned while it is hidden does not appear.
        ''' </summary>
        Private Function __BuildControlResult() As Label
            Dim ctrl As New Label()
            Me.Result = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Result"
            ctrl.CssClass = "SmallText"
            ctrl.Font.Bold = True
            ctrl.Text = "Label"
            ctrl.Visible = False
            Return ctrl
        End Function

        ''' <summary>
        ''' AddParsedSubObject appends in call order, so the fragments and controls interleave into
        ''' a four-row table: instructions; the email label with its box and both validators; the
        ''' centred submit button; and the result label indented by 100 pixels. Tags open in one
        ''' fragment and close in a later one, so moving or dropping a fragment breaks the markup.
        ''' </summary>
        Private Function __BuildControlMyPanel() As Panel
            Dim ctrl As New Panel()
            Me.MyPanel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MyPanel"
            ctrl.CssClass = "Panel"
            ctrl.Width = New Unit(400.0R, UnitType.Pixel)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <table cellpadding=""5"" cellspacing=""0"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"" style=""height: 25px"">" & vbCrLf & "                        "))
            Dim instructions As Label = Me.__BuildControllblInstructions()
            parser.AddParsedSubObject(instructions)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim emailLabel As Label = Me.__BuildControllblEmail()
            parser.AddParsedSubObject(emailLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim emailBox As TextBox = Me.__BuildControltxtEmail()
            parser.AddParsedSubObject(emailBox)
            parser.AddParsedSubObject(New LiteralControl("&nbsp;"))
            Dim requiredValidator As RequiredFieldValidator = Me.__BuildControlEmailRequired()
            parser.AddParsedSubObject(requiredValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim formatValidator As RegularExpressionValidator = Me.__BuildControlEmailFormat()
            parser.AddParsedSubObject(formatValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td align=""center"" colspan=""2"">" & vbCrLf & "                        "))
            Dim submitButton As Button = Me.__BuildControlbtnSubmit()
            parser.AddParsedSubObject(submitButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td align=""left"" colspan=""2"" style=""padding-left: 100px;"">" & vbCrLf & "                        "))
            Dim resultLabel As Label = Me.__BuildControlResult()
            parser.AddParsedSubObject(resultLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the master's "Content" placeholder with three parts: a title div holding
        ''' PageTitle, two empty divs, and a content div holding the panel.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim title As Literal = Me.__BuildControlPageTitle()
            parser.AddParsedSubObject(title)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""ChooseList"">" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
            Dim panel As Panel = Me.__BuildControlMyPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' InitializeAsUserControl ties the user control to this page before it receives its ID and
        ''' is added to the Menu template.
        ''' </summary>
        Private Function __BuildControlUnauthenticated1() As controls_unauthenticated_ascx
            Dim ctrl As New controls_unauthenticated_ascx()
            Me.Unauthenticated1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Unauthenticated1"
            Return ctrl
        End Function

        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim menu As controls_unauthenticated_ascx = Me.__BuildControlUnauthenticated1()
            parser.AddParsedSubObject(menu)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' The master page is set before any content template is registered, because templates are
        ''' matched by placeholder ID against that master. Culture and UICulture are assigned before
        ''' InitializeCulture so the culture applies before controls are built; "Auto" takes it from
        ''' the browser's language headers.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As recover_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel SpamCenter :: Recover Password"
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("Content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Me.AddContentTemplate("Menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' The steps run in a fixed order: base setup, string resource pointer, tree, then the
        ''' dependencies cached by the constructor. ValidateInput comes last and marks form, query
        ''' string and cookie values to be checked for dangerous content when they are first read.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(recover_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(recover_aspx.__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns the same fixed value for every instance of this type.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1065657628
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
