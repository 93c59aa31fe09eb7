Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class login_aspx
        Inherits Global.login
        Implements System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/login.aspx"
            If Not login_aspx.__initialized Then
                login_aspx.__stringResource = Me.ReadStringResource()
                Dim dependencies(5) As String
                dependencies(0) = "~/login.aspx"
                dependencies(1) = "~/master.master"
                dependencies(2) = "~/master.master.vb"
                dependencies(3) = "~/login.aspx.vb"
                dependencies(4) = "~/controls/unauthenticated.ascx"
                dependencies(5) = "~/controls/unauthenticated.ascx.vb"
                login_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                login_aspx.__initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function __BuildControlUnauthenticated1() As controls_unauthenticated_ascx
            Dim __ctrl As New controls_unauthenticated_ascx()
            Me.Unauthenticated1 = __ctrl
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "Unauthenticated1"
            Return __ctrl
        End Function

        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim __ctrl1 As controls_unauthenticated_ascx = Me.__BuildControlUnauthenticated1()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Function __BuildControlPageTitle() As System.Web.UI.WebControls.Literal
            Dim __ctrl As New System.Web.UI.WebControls.Literal()
            Me.PageTitle = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "PageTitle"
            __ctrl.Text = "SpamCenter Login"
            Return __ctrl
        End Function

        Private Function __BuildControlHelpButton() As System.Web.UI.WebControls.ImageButton
            Dim __ctrl As New System.Web.UI.WebControls.ImageButton()
            Me.HelpButton = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "HelpButton"
            __ctrl.ImageUrl = "~/library/images/help.gif"
            Return __ctrl
        End Function

        Private Function __BuildControllblDomain() As System.Web.UI.WebControls.Label
            Dim __ctrl As New System.Web.UI.WebControls.Label()
            Me.lblDomain = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblDomain"
            __ctrl.AssociatedControlID = "txtDomain"
            __ctrl.Text = "Label"
            __ctrl.Visible = False
            Return __ctrl
        End Function

        Private Function __BuildControltxtDomain() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As New System.Web.UI.WebControls.TextBox()
            Me.txtDomain = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtDomain"
            __ctrl.Visible = False
            __ctrl.Width = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return __ctrl
        End Function

        Private Function __BuildControlDomainRequired() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim __ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            Me.DomainRequired = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "DomainRequired"
            __ctrl.ControlToValidate = "txtDomain"
            __ctrl.Enabled = False
            __ctrl.ErrorMessage = "*"
            Return __ctrl
        End Function

        Private Function __BuildControllblUserName() As System.Web.UI.WebControls.Label
            Dim __ctrl As New System.Web.UI.WebControls.Label()
            Me.lblUserName = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblUserName"
            __ctrl.AssociatedControlID = "txtUserName"
            __ctrl.Text = "Label"
            Return __ctrl
        End Function

        Private Function __BuildControltxtUserName() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As New System.Web.UI.WebControls.TextBox()
            Me.txtUserName = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtUserName"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return __ctrl
        End Function

        Private Function __BuildControlUserNameRequired() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim __ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            Me.UserNameRequired = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "UserNameRequired"
            __ctrl.ControlToValidate = "txtUserName"
            __ctrl.ErrorMessage = "*"
            Return __ctrl
        End Function

        Private Function __BuildControlEmailNameRequired() As System.Web.UI.WebControls.RegularExpressionValidator
            Dim __ctrl As New System.Web.UI.WebControls.RegularExpressionValidator()
            Me.EmailNameRequired = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "EmailNameRequired"
            __ctrl.ControlToValidate = "txtUserName"
            __ctrl.CssClass = "SmallText"
            __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            __ctrl.Enabled = False
            __ctrl.ErrorMessage = "Login name must be in the form of an email address."
            __ctrl.ValidationExpression = "\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*"
            Return __ctrl
        End Function

        Private Function __BuildControllblPassword() As System.Web.UI.WebControls.Label
            Dim __ctrl As New System.Web.UI.WebControls.Label()
            Me.lblPassword = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblPassword"
            __ctrl.Text = "Label"
            Return __ctrl
        End Function

        Private Function __BuildControltxtPassword() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As New System.Web.UI.WebControls.TextBox()
            Me.txtPassword = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtPassword"
            __ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            __ctrl.Width = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return __ctrl
        End Function

        Private Function __BuildControlPasswordRequired() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim __ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            Me.PasswordRequired = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PasswordRequired"
            __ctrl.ControlToValidate = "txtPassword"
            __ctrl.ErrorMessage = "*"
            Return __ctrl
        End Function

        Private Function __BuildControlchkRememberMe() As System.Web.UI.WebControls.CheckBox
            Dim __ctrl As New System.Web.UI.WebControls.CheckBox()
            Me.chkRememberMe = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkRememberMe"
            __ctrl.Checked = True
            __ctrl.CssClass = "SmallText"
            Return __ctrl
        End Function

        Private Function __BuildControlbtnLogin() As System.Web.UI.WebControls.Button
            Dim __ctrl As New System.Web.UI.WebControls.Button()
            Me.btnLogin = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnLogin"
            __ctrl.Text = "Log In"
            Return __ctrl
        End Function

        Private Function __BuildControlResult() As System.Web.UI.WebControls.Label
            Dim __ctrl As New System.Web.UI.WebControls.Label()
            Me.Result = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Result"
            __ctrl.CssClass = "SmallText"
            __ctrl.ForeColor = System.Drawing.Color.Red
            __ctrl.Text = "Label"
            __ctrl.Visible = False
            Return __ctrl
        End Function

        Private Function __BuildControllocalhelp() As System.Web.UI.WebControls.HyperLink
            Dim __ctrl As New System.Web.UI.WebControls.HyperLink()
            Me.localhelp = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "localhelp"
            __ctrl.CssClass = "SmallText"
            Return __ctrl
        End Function

        Private Function __BuildControlMyPanel() As System.Web.UI.WebControls.Panel
            Dim __ctrl As New System.Web.UI.WebControls.Panel()
            Me.MyPanel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "MyPanel"
            __ctrl.CssClass = "Panel"
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <table >" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim __ctrl1 As System.Web.UI.WebControls.Label = Me.__BuildControllblDomain()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim __ctrl2 As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtDomain()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim __ctrl3 As System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlDomainRequired()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim __ctrl4 As System.Web.UI.WebControls.Label = Me.__BuildControllblUserName()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim __ctrl5 As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtUserName()
            __parser.AddParsedSubObject(__ctrl5)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim __ctrl6 As System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlUserNameRequired()
            __parser.AddParsedSubObject(__ctrl6)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<br />" & vbCrLf & "                        "))
            Dim __ctrl7 As System.Web.UI.WebControls.RegularExpressionValidator = Me.__BuildControlEmailNameRequired()
            __parser.AddParsedSubObject(__ctrl7)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim __ctrl8 As System.Web.UI.WebControls.Label = Me.__BuildControllblPassword()
            __parser.AddParsedSubObject(__ctrl8)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim __ctrl9 As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtPassword()
            __parser.AddParsedSubObject(__ctrl9)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim __ctrl10 As System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlPasswordRequired()
            __parser.AddParsedSubObject(__ctrl10)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>" & vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim __ctrl11 As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkRememberMe()
            __parser.AddParsedSubObject(__ctrl11)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>" & vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim __ctrl12 As System.Web.UI.WebControls.Button = Me.__BuildControlbtnLogin()
            __parser.AddParsedSubObject(__ctrl12)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>" & vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim __ctrl13 As System.Web.UI.WebControls.Label = Me.__BuildControlResult()
            __parser.AddParsedSubObject(__ctrl13)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td align=""center"" colspan=""2"">" & vbCrLf & "                        "))
            Dim __ctrl14 As System.Web.UI.WebControls.HyperLink = Me.__BuildControllocalhelp()
            __parser.AddParsedSubObject(__ctrl14)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        "))
            Return __ctrl
        End Function

        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim __ctrl1 As System.Web.UI.WebControls.Literal = Me.__BuildControlPageTitle()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            Dim __ctrl2 As System.Web.UI.WebControls.ImageButton = Me.__BuildControlHelpButton()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
            Dim __ctrl3 As System.Web.UI.WebControls.Panel = Me.__BuildControlMyPanel()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal __ctrl As login_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel SpamCenter :: Login"
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("Menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(login_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(login_aspx.__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return 100265122
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
