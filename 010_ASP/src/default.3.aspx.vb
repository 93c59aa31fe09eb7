' Serves the welcome page. Signed-in users are sent to the user area. For anyone else, on a first
' visit, the page texts are filled from resources, and the account links may be hidden based on a
' configuration setting. The ASP.default_aspx class derived from it builds the control tree and
' registers "Content" and "Menu" templates for the master page. In those templates, the intro
' text, the account links and the login link are Literal controls inside a 600-pixel panel. The
' fields the handler writes are the ones the build functions assign, so IDs and fields must stay
' in step.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Globalization

Partial Public Class _default
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState


    ''' <summary>
    ''' Wired with Handles because the derived class turns SupportAutoEvents off; without the clause
    ''' this handler would never run.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If User.Identity.IsAuthenticated Then
            ' Passing False avoids ending the response with a thread abort, so the rest of the
            ' page lifecycle still runs. The Else branch keeps this handler from setting any texts
            ' for these users.
            Response.Redirect("~/user/default.aspx", False)
        Else
            ' Texts are set on the first request only. On postbacks the literals keep their text
            ' and visibility through view state.
            If Not Page.IsPostBack Then
                Dim ce As New ConfigEditor(IO.Path.Combine(AppDir, "config", "spamcenter.config"))
                ' The value is lowercased before the comparison, so "Always" or "ALWAYS" also hide
                ' Literal1. Literal1 holds the create-account and retrieve-password items, so only
                ' the login item remains.
                If ce.Item("ShowADAuth").Value.ToLower = "always" Then
                    Literal1.Visible = False
                End If
                ' Literal1 gets its text even when hidden, so the Visible flag alone decides
                ' whether those links show.
                Literal1.Text = Resources.WebAdmin.default_literal1
                Literal2.Text = Resources.WebAdmin.default_literal2
                PageTitle.Text = Resources.WebAdmin.default_literal3
                Literal4.Text = Resources.WebAdmin.default_literal4
                ' Replaces the title set while the tree was built with the resource prefix
                ' followed by the same heading text that PageTitle shows.
                Me.Page.Title = Resources.PageTitles.TitlePrefix + Resources.WebAdmin.default_literal3
            End If
        End If
    End Sub

End Class

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class default_aspx
        Inherits Global._default
        Implements IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/default.aspx"
            ' The first constructor fills the shared string resource and dependency list; once the
            ' flag is set, later instances reuse them.
            If Not default_aspx.__initialized Then
                default_aspx.__stringResource = Me.ReadStringResource()
                Dim dependencies(5) As String
                dependencies(0) = "~/default.aspx"
                dependencies(1) = "~/master.master"
                dependencies(2) = "~/master.master.vb"
                dependencies(3) = "~/default.aspx.vb"
                dependencies(4) = "~/controls/unauthenticated.ascx"
                dependencies(5) = "~/controls/unauthenticated.ascx.vb"
                default_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                default_aspx.__initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Off, which is why Page_Load in the base class declares Handles Me.Load.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function __BuildControllocalize() As Localize
            Dim ctrl As New Localize()
            Me.localize = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "localize"
            Return ctrl
        End Function

        Private Function __BuildControlPageTitle() As Literal
            Dim ctrl As New Literal()
            Me.PageTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PageTitle"
            ctrl.Text = "Welcome to Welrarel SpamCenter!"
            Return ctrl
        End Function

        Private Function __BuildControlLiteral2() As Literal
            Dim ctrl As New Literal()
            Me.Literal2 = ctrl
            ctrl.ID = "Literal2"
            ctrl.Text = "<p>" & vbCrLf & "        " & vbCrLf & "    Welrarel SpamCenter will help you manage the messages that have been blocked by the" & vbCrLf & "        Exchange spam filter, as well as create your own personal Safe Lists and Blocked" & vbCrLf & "        Lists.</p>" & vbCrLf & "    <h2>" & vbCrLf & "        To Get Started:</h2>"
            Return ctrl
        End Function

        ''' <summary>
        ''' Holds two list items, linking to register.aspx and recover.aspx. Page_Load hides this
        ''' whole literal when ShowADAuth is "always", so both items disappear together.
        ''' </summary>
        Private Function __BuildControlLiteral1() As Literal
            Dim ctrl As New Literal()
            Me.Literal1 = ctrl
            ctrl.ID = "Literal1"
            ctrl.Text = vbCrLf & "        <li><strong>" & vbCrLf & "            Create Your Account</strong> - If this is your first time using Welrarel SpamCenter," & vbCrLf & "            <a href=""register.aspx"">create your personal account</a>." & vbCrLf & "        </li>" & vbCrLf & "        <li><strong>Retrieve Your Password</strong> - If SpamCenter or your administrator has" & vbCrLf & "            already created your account, <a href=""recover.aspx"">retrieve your password</a>." & vbCrLf & "        </li>" & vbCrLf & "                "
            Return ctrl
        End Function

        Private Function __BuildControlLiteral4() As Literal
            Dim ctrl As New Literal()
            Me.Literal4 = ctrl
            ctrl.ID = "Literal4"
            ctrl.Text = vbCrLf & "            <strong>Log In</strong> - <a href=""login.aspx"">Log in</a> to begin using SpamCenter"
            Return ctrl
        End Function

        ''' <summary>
        ''' Appends in call order to build the panel. The intro paragraph and heading come first,
        ''' then a ul containing the items from Literal1, then an li wrapping Literal4. Literal1
        ''' sits inside the ul, so its text must keep producing complete li elements.
        ''' </summary>
        Private Function __BuildControlMyPanel() As Panel
            Dim ctrl As New Panel()
            Me.MyPanel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MyPanel"
            ctrl.Width = New Unit(600.0R, UnitType.Pixel)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim introLiteral As Literal = Me.__BuildControlLiteral2()
            parser.AddParsedSubObject(introLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <ul>" & vbCrLf & "                "))
            Dim accountLiteral As Literal = Me.__BuildControlLiteral1()
            parser.AddParsedSubObject(accountLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <li>" & vbCrLf & "                    "))
            Dim loginLiteral As Literal = Me.__BuildControlLiteral4()
            parser.AddParsedSubObject(loginLiteral)
            parser.AddParsedSubObject(New LiteralControl("</li>" & vbCrLf & "            </ul>" & vbCrLf & "        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the "Content" placeholder with the Localize control, the title div and a content
        ''' div holding the panel. There are no ChooseList or Help divs here, unlike the recover
        ''' page.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim localizeControl As Localize = Me.__BuildControllocalize()
            parser.AddParsedSubObject(localizeControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim title As Literal = Me.__BuildControlPageTitle()
            parser.AddParsedSubObject(title)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
            Dim panel As Panel = Me.__BuildControlMyPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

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
        ''' The title is set twice here: first to fixed text, then, after the templates are
        ''' registered, to the local resource entry PageResource1.Title in the culture chosen by
        ''' InitializeCulture. Convert.ToString turns a null resource value into an empty string.
        ''' Page_Load later overwrites the title again on first requests.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As default_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel SpamCenter :: Welcome"
            __ctrl.Culture = "auto"
            __ctrl.UICulture = "auto"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("Content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Me.AddContentTemplate("Menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            __ctrl.Title = Convert.ToString(Me.GetLocalResourceObject("PageResource1.Title"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Same order as the recover page: base setup, string resource pointer, tree, dependencies,
        ''' then request validation on first read of form, query string and cookies.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(default_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(default_aspx.__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return 252463868
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
