Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class user_validate_aspx
        Inherits Global.user_validate
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every request for this page type. It flips to True after the first constructor
        ''' loads the resource and dependencies.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' The page's embedded string resource, read once. CreateResourceBasedLiteralControl later
        ''' draws static markup from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped dependency list, filled once and reattached to every instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/user/validate.aspx"
            ' Only the first instance reads the resource and builds the dependency list. Later
            ' instances reuse the shared fields.
            If Not user_validate_aspx.__initialized Then
                user_validate_aspx.__stringResource = Me.ReadStringResource()
                ' dependencies(5) declares six slots at indexes 0 to 5. They cover the page, the
                ' master page and the user control, each with its code file.
                Dim dependencies(5) As String
                dependencies(0) = "~/user/validate.aspx"
                dependencies(1) = "~/master.master"
                dependencies(2) = "~/master.master.vb"
                dependencies(3) = "~/user/validate.aspx.vb"
                dependencies(4) = "~/controls/user.ascx"
                dependencies(5) = "~/controls/user.ascx.vb"
                user_validate_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                user_validate_aspx.__initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 allows roughly 347 days before the runtime
            ' aborts the request.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' False disables name-based event wiring. Page_Load and btnEnter_Click are hooked up only
        ''' through their Handles clauses.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' The field is assigned before configuration so the code-behind sees this instance. The
        ''' text set here is a default that LoadResources overwrites on the first request.
        ''' </summary>
        Private Function __BuildControlPageTitle() As Global.System.Web.UI.WebControls.Label
            Dim __ctrl As New Global.System.Web.UI.WebControls.Label
            Me.PageTitle = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PageTitle"
            __ctrl.CssClass = "PageTitle"
            __ctrl.Text = "Confirm Mailbox Access"
            Return __ctrl
        End Function

        Private Function __BuildControlHelpButton() As Global.System.Web.UI.WebControls.ImageButton
            Dim __ctrl As New Global.System.Web.UI.WebControls.ImageButton
            Me.HelpButton = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "HelpButton"
            __ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.AbsBottom
            __ctrl.ImageUrl = "~/library/images/help.gif"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Created without text. LoadResources fills it from resources on the first request.
        ''' </summary>
        Private Function __BuildControlPageDescription() As Global.System.Web.UI.WebControls.Label
            Dim __ctrl As New Global.System.Web.UI.WebControls.Label
            Me.PageDescription = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PageDescription"
            __ctrl.CssClass = "SmallText"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Gets a fixed 200-pixel width. Its Text is what btnEnter_Click passes to CheckCode.
        ''' </summary>
        Private Function __BuildControltxtCode() As Global.System.Web.UI.WebControls.TextBox
            Dim __ctrl As New Global.System.Web.UI.WebControls.TextBox
            Me.txtCode = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtCode"
            __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(200.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
            Return __ctrl
        End Function

        ''' <summary>
        ''' No caption is set here; LoadResources supplies it. Clicks reach btnEnter_Click through
        ''' its Handles clause.
        ''' </summary>
        Private Function __BuildControlbtnEnter() As Global.System.Web.UI.WebControls.Button
            Dim __ctrl As New Global.System.Web.UI.WebControls.Button
            Me.btnEnter = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnEnter"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Stays empty until CheckCode writes the outcome. btnEnter_Click clears it before each
        ''' check.
        ''' </summary>
        Private Function __BuildControlResult() As Global.System.Web.UI.WebControls.Label
            Dim __ctrl As New Global.System.Web.UI.WebControls.Label
            Me.Result = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Result"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Lays the form out in a two-column table inside a 350 by 50 pixel panel. The description
        ''' spans both columns, a 12-pixel spacer row follows, then the code box on the left and the
        ''' button with the result label on the right.
        ''' </summary>
        Private Function __BuildControlMyPanel() As Global.System.Web.UI.WebControls.Panel
            Dim __ctrl As New Global.System.Web.UI.WebControls.Panel
            Me.MyPanel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "MyPanel"
            __ctrl.CssClass = "Panel"
            __ctrl.Height = New Global.System.Web.UI.WebControls.Unit(50.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
            __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(350.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
            Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        <table width=""100%"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">"))
            Dim __ctrl1 As Global.System.Web.UI.WebControls.Label = Me.__BuildControlPageDescription()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""height: 12px;"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"">"))
            Dim __ctrl2 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtCode()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td align=""right"">"))
            Dim __ctrl3 As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnEnter()
            __parser.AddParsedSubObject(__ctrl3)
            ' Emits 265 characters of static markup from the shared string resource, starting at
            ' offset 497. This relies on SetStringResourcePointer having already run in
            ' FrameworkInitialize.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(497, 265, True))
            Dim __ctrl4 As Global.System.Web.UI.WebControls.Label = Me.__BuildControlResult()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "     "))
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fills the "Content" placeholder in render order: a title div, a help div, then a content
        ''' div holding the panel.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal __ctrl As Global.System.Web.UI.Control)
            Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim __ctrl1 As Global.System.Web.UI.WebControls.Label = Me.__BuildControlPageTitle()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>    " & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            Dim __ctrl2 As Global.System.Web.UI.WebControls.ImageButton = Me.__BuildControlHelpButton()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "    "))
            Dim __ctrl3 As Global.System.Web.UI.WebControls.Panel = Me.__BuildControlMyPanel()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        Private Function __BuildControlUser1() As Global.ASP.controls_user_ascx
            Dim __ctrl As New Global.ASP.controls_user_ascx
            Me.User1 = __ctrl
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "User1"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fills the "Menu" placeholder with the user control only.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
            Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim __ctrl1 As Global.ASP.controls_user_ascx = Me.__BuildControlUser1()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' The master page is assigned before content templates are registered. Culture values are
        ''' set before InitializeCulture applies them.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As user_validate_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            ' Page_Load replaces this title with resource text on the first request.
            __ctrl.Title = "Welrarel SpamCenter :: Validate Code"
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            ' Only delegates are registered here. The builders run when the master page
            ' instantiates its placeholders.
            Me.AddContentTemplate("Content", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Me.AddContentTemplate("Menu", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' The string resource pointer must be in place before any resource-based literal is built.
        ''' Dependencies and validation are attached after the tree.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(user_validate_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(user_validate_aspx.__fileDependencies)
            ' With validation on, the "id" query value read in Page_Load throws
            ' HttpRequestValidationException if it holds markup-like input.
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return -885939375
        End Function

        ''' <summary>
        ''' Delegates to the base page lifecycle.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
