Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class user_safelist_aspx
        Inherits Global.user_safelist
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every request for this page type. The first constructor run sets it to True,
        ''' so the string resource and the dependency list are loaded only once per application
        ''' domain.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's embedded string resource. It is read once and handed to each instance
        ''' in FrameworkInitialize.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of files whose change invalidates this page. It is filled once and
        ''' reattached to every new instance.
        ''' </summary>
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/user/safelist.aspx"
            ' Only the first instance reads the resource and builds the dependency list. Later
            ' instances reuse the shared values.
            If Not user_safelist_aspx.__initialized Then
                user_safelist_aspx.__stringResource = Me.ReadStringResource()
                ' VB arrays are sized by upper bound, so dependencies(9) holds ten paths at
                ' indexes 0 to 9, and every slot is filled below.
                Dim dependencies(9) As String
                dependencies(0) = "~/controls/user.ascx"
                dependencies(1) = "~/user/safelist.aspx"
                dependencies(2) = "~/controls/ctl_userlist.ascx"
                dependencies(3) = "~/controls/user.ascx.vb"
                dependencies(4) = "~/controls/safelist.ascx.vb"
                dependencies(5) = "~/master.master"
                dependencies(6) = "~/user/safelist.aspx.vb"
                dependencies(7) = "~/controls/safelist.ascx"
                dependencies(8) = "~/controls/ctl_userlist.ascx.vb"
                dependencies(9) = "~/master.master.vb"
                user_safelist_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                user_safelist_aspx.__initialized = True
            End If
            ' ScriptTimeout is measured in seconds, so 30000000 lets a request run roughly 347
            ' days before the runtime aborts it.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off wiring of handlers by method name. Handlers in the code-behind
        ''' run only because they use Handles clauses.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Each builder assigns the new control to the code-behind field before configuring it.
        ''' Page_Load and the callback handler therefore reach the same instance that goes into the
        ''' tree.
        ''' </summary>
        Private Function __BuildControlPageTitle() As Global.System.Web.UI.WebControls.Label
            Dim __ctrl As New Global.System.Web.UI.WebControls.Label
            Me.PageTitle = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PageTitle"
            Return __ctrl
        End Function

        Private Function __BuildControlCtl_userlist1() As Global.ASP.controls_ctl_userlist_ascx
            Dim __ctrl As New Global.ASP.controls_ctl_userlist_ascx
            Me.Ctl_userlist1 = __ctrl
            ' InitializeAsUserControl binds the user control to the hosting page, so its own
            ' lifecycle events run once it joins the tree.
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "Ctl_userlist1"
            ' Created hidden: the user list is in the control tree but renders nothing unless the
            ' code-behind sets Visible to True.
            __ctrl.Visible = False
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

        Private Function __BuildControlSafelist1() As Global.ASP.controls_safelist_ascx
            Dim __ctrl As New Global.ASP.controls_safelist_ascx
            Me.Safelist1 = __ctrl
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "Safelist1"
            Return __ctrl
        End Function

        ''' <summary>
        ''' The panel wraps the safe-list control between whitespace literals. It is the unit that
        ''' Callback1_Callback renders back to the client.
        ''' </summary>
        Private Function __BuildControlMyPanel() As Global.System.Web.UI.WebControls.Panel
            Dim __ctrl As New Global.System.Web.UI.WebControls.Panel
            Me.MyPanel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "MyPanel"
            __ctrl.CssClass = "Panel"
            Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim __ctrl1 As Global.ASP.controls_safelist_ascx = Me.__BuildControlSafelist1()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
            Return __ctrl
        End Function

        ''' <summary>
        ''' This callback content is kept in no field. It is reachable only through
        ''' Callback1.Content.
        ''' </summary>
        Private Function __BuildControl__control2() As Global.ComponentArt.Web.UI.CallBackContent
            Dim __ctrl As New Global.ComponentArt.Web.UI.CallBackContent
            Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim __ctrl1 As Global.System.Web.UI.WebControls.Panel = Me.__BuildControlMyPanel()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        "))
            Return __ctrl
        End Function

        Private Function __BuildControlCallback1() As Global.ComponentArt.Web.UI.CallBack
            Dim __ctrl As New Global.ComponentArt.Web.UI.CallBack
            Me.Callback1 = __ctrl
            CType(__ctrl, Global.System.Web.UI.Control).TemplateControl = Me
            CType(__ctrl, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me)
            CType(__ctrl, Global.System.Web.UI.Control).ID = "Callback1"
            ' Placing MyPanel under Callback1 puts it inside the callback region, so a callback
            ' can re-render it without a full postback.
            Dim __ctrl1 As Global.ComponentArt.Web.UI.CallBackContent = Me.__BuildControl__control2()
            __ctrl.Content = __ctrl1
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fills the master page's "Content" placeholder. Controls render in the order they are
        ''' added: title, hidden user list, help button, then the callback region, each inside its
        ''' own div.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal __ctrl As Global.System.Web.UI.Control)
            Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<div id=""Title"">" & vbCrLf & "        "))
            Dim __ctrl1 As Global.System.Web.UI.WebControls.Label = Me.__BuildControlPageTitle()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""ChooseList"">" & vbCrLf & "        "))
            Dim __ctrl2 As Global.ASP.controls_ctl_userlist_ascx = Me.__BuildControlCtl_userlist1()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            Dim __ctrl3 As Global.System.Web.UI.WebControls.ImageButton = Me.__BuildControlHelpButton()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "    "))
            Dim __ctrl4 As Global.ComponentArt.Web.UI.CallBack = Me.__BuildControlCallback1()
            __parser.AddParsedSubObject(__ctrl4)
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
        ''' Fills the master page's "Menu" placeholder with the user control alone.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
            Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim __ctrl1 As Global.ASP.controls_user_ascx = Me.__BuildControlUser1()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' The master page is set before content templates are registered, and the culture values
        ''' are set before InitializeCulture applies them.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As user_safelist_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            ' Page_Load replaces this title with resource text on the first, non-postback request.
            __ctrl.Title = "Welrarel SpamCenter : My Safe Lists"
            ' With event validation off, postback and callback arguments are not checked against
            ' values the page rendered.
            __ctrl.EnableEventValidation = False
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            Me.InitializeCulture()
            ' Templates are stored as delegates. The builder methods run later, when the master
            ' page instantiates its placeholders.
            Me.AddContentTemplate("Content", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Me.AddContentTemplate("Menu", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' The string resource pointer is set before the tree is built, and file dependencies and
        ''' input validation are attached only after the tree exists.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(user_safelist_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(user_safelist_aspx.__fileDependencies)
            ' Turns on request validation, so later reads of Form, QueryString or Cookies throw
            ' HttpRequestValidationException when they hold markup-like input.
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return -375666653
        End Function

        ''' <summary>
        ''' Delegates to the base page, which runs the full page lifecycle.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
