' Lets a user change their password with a ChangePassword control whose captions and messages come
' from shared resources. The partial class supplies the Load handler, and the ASP class builds the
' tree: a Menu template holding the User1 control, and a Content template holding the PageTitle
' literal and a panel that wraps ChangePassword1. FrameworkInitialize builds the tree with the
' captions and URLs written in markup before Load runs. On the first request the handler replaces
' those captions, and on postbacks the replaced values return through view state. Only the browser
' title is reset on every request.
Partial Public Class user_changepassword
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' The handler is attached with Handles Me.Load because SupportAutoEvents is False in the page
    ''' class below, so name-based wiring would not attach it.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The page title is the shared prefix followed by the same text shown in PageTitle. The
        ' title is not kept in view state, so it is set on every request.
        Me.Page.Title = Resources.PageTitles.TitlePrefix & Resources.Password.ChangePasswordTitleText
        ' Captions are set only on the first request and overwrite the markup values. For example,
        ' PasswordRecoveryText changes from "Recover your password" to
        ' Resources.Password.PasswordRecoveryText. Postbacks then depend on view state to keep
        ' these values.
        If Not IsPostBack Then
            ChangePassword1.ChangePasswordButtonText = Resources.Password.ChangePasswordButtonText
            ChangePassword1.ChangePasswordFailureText = Resources.Password.ChangePasswordFailureText
            ' The control's own heading is left empty because the same title text is shown in the
            ' PageTitle literal at the end of this block.
            ChangePassword1.ChangePasswordTitleText = ""
            ChangePassword1.ConfirmNewPasswordLabelText = Resources.Password.ConfirmNewPasswordLabelText
            ChangePassword1.ConfirmPasswordCompareErrorMessage = Resources.Password.ConfirmPasswordCompareErrorMessage
            ChangePassword1.ConfirmPasswordRequiredErrorMessage = Resources.Password.ConfirmPasswordRequiredErrorMessage
            ChangePassword1.ContinueButtonText = Resources.Password.Continue
            ChangePassword1.CancelButtonText = Resources.Password.Cancel
            ChangePassword1.CreateUserText = Resources.Password.CreateUserText
            ChangePassword1.EditProfileText = Resources.Password.EditProfileText
            ChangePassword1.NewPasswordLabelText = Resources.Password.NewPasswordLabelText
            ChangePassword1.NewPasswordRegularExpressionErrorMessage = Resources.Password.NewPasswordRegularExpressErrorMessage
            ChangePassword1.NewPasswordRequiredErrorMessage = Resources.Password.NewPasswordRequiredErrorMessage
            ChangePassword1.PasswordRecoveryText = Resources.Password.PasswordRecoveryText
            ChangePassword1.PasswordRequiredErrorMessage = Resources.Password.PasswordRequiredErrorMessage
            ChangePassword1.SuccessText = Resources.Password.SuccessText
            ChangePassword1.SuccessTitleText = Resources.Password.SuccessTitleText
            ChangePassword1.UserNameLabelText = Resources.Password.UserNameLabelText
            ChangePassword1.UserNameRequiredErrorMessage = Resources.Password.UserNameRequiredErrorMessage
            ChangePassword1.PasswordLabelText = Resources.Password.PasswordLabelText
            PageTitle.Text = Resources.Password.ChangePasswordTitleText
        End If
    End Sub

End Class

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class user_changepassword_aspx
        Inherits Global.user_changepassword
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' These fields are shared, so the first instance constructed wraps the six dependency
        ''' paths for all later ones.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/user/changepassword.aspx"
            If Not __initialized Then
                ' There are six entries, 0 to 5: the page, master.master and controls/user.ascx,
                ' each followed by its code file.
                Dim dependencies As String() = New String(5) {}
                dependencies(0) = "~/user/changepassword.aspx"
                dependencies(1) = "~/master.master"
                dependencies(2) = "~/master.master.vb"
                dependencies(3) = "~/user/changepassword.aspx.vb"
                dependencies(4) = "~/controls/user.ascx"
                dependencies(5) = "~/controls/user.ascx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                ' Because this is False, user_changepassword has to wire Page_Load with Handles.
                Return False
            End Get
        End Property

        Private Function __BuildControlPageTitle() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            Me.PageTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PageTitle"
            Return ctrl
        End Function

        ''' <summary>
        ''' These are the markup values. Page_Load replaces captions such as CreateUserText and
        ''' EditProfileText on the first request, while the URLs and style classes stay as set here.
        ''' </summary>
        Private Function __BuildControlChangePassword1() As System.Web.UI.WebControls.ChangePassword
            Dim ctrl As System.Web.UI.WebControls.ChangePassword = New System.Web.UI.WebControls.ChangePassword()
            Me.ChangePassword1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ChangePassword1"
            ' Relative URLs resolve against ~/user/. So ../recover.aspx and ../register.aspx point
            ' at the site root, while default.aspx and MyOptions.aspx stay in ~/user/.
            ctrl.PasswordRecoveryUrl = "../recover.aspx"
            ctrl.PasswordRecoveryText = "Recover your password"
            ctrl.CssClass = "SmallText"
            ctrl.CreateUserUrl = "../register.aspx"
            ctrl.CreateUserText = "Create new account"
            ctrl.ContinueDestinationPageUrl = "default.aspx"
            ctrl.EditProfileText = "Set your options"
            ctrl.EditProfileUrl = "MyOptions.aspx"
            ctrl.TitleTextStyle.CssClass = "PageTitle"
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the 350-pixel panel that contains ChangePassword1, with whitespace literals
        ''' before and after it.
        ''' </summary>
        Private Function __BuildControlMyPanel() As System.Web.UI.WebControls.Panel
            Dim ctrl As System.Web.UI.WebControls.Panel = New System.Web.UI.WebControls.Panel()
            Me.MyPanel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MyPanel"
            ctrl.CssClass = "Panel"
            ctrl.Width = New System.Web.UI.WebControls.Unit(350.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim changePassword As System.Web.UI.WebControls.ChangePassword = Me.__BuildControlChangePassword1()
            parser.AddParsedSubObject(changePassword)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Return ctrl
        End Function

        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The output runs in this order: a Title div around PageTitle, an empty Help div, then
            ' a Content div around MyPanel. Only PageTitle and MyPanel are server controls in this
            ' template.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim title As System.Web.UI.WebControls.Literal = Me.__BuildControlPageTitle()
            parser.AddParsedSubObject(title)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>    " & vbCrLf & "    <div id=""Help"">" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">   " & vbCrLf & "    "))
            Dim panel As System.Web.UI.WebControls.Panel = Me.__BuildControlMyPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        Private Function __BuildControlUser1() As controls_user_ascx
            Dim ctrl As controls_user_ascx = New controls_user_ascx()
            Me.User1 = ctrl
            ' The user control is tied to the page so that its own tree is set up before it joins
            ' the Menu template.
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "User1"
            Return ctrl
        End Function

        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim userControl As controls_user_ascx = Me.__BuildControlUser1()
            parser.AddParsedSubObject(userControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal __ctrl As user_changepassword_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            ' This is a placeholder, because Page_Load assigns Me.Page.Title on every request.
            __ctrl.Title = "Welrarel SpamCenter :: Change Password"
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            ' Each key must match a ContentPlaceHolder ID in master.master. Content receives the
            ' title and password panel, and Menu receives User1. Both builders run only when the
            ' master page instantiates them.
            Me.AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Me.AddContentTemplate("Menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Only whitespace is added at page level. All visible content goes through the two
            ' templates.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' The tree is built before Load so that ChangePassword1 and PageTitle exist when Page_Load
        ''' sets them. Then the shared dependencies are attached and request validation is turned
        ''' on.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return -982628965
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
