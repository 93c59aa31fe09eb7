Imports System.Runtime.CompilerServices
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' The page type that is served for the app-relative path set in the constructor. It inherits
    ''' the page logic from user_MyOptions and builds the control tree whose controls fill that
    ''' class's WithEvents fields.
    ''' </summary>
    <CompilerGlobalScope()> _
    Public Class user_myoptions_aspx
        Inherits user_MyOptions
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' This shared flag makes the string resource and the dependency list load only in the
        ''' first instance of this type. Every later instance reuses the shared values.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the handle returned by ReadStringResource. FrameworkInitialize binds it to each
        ''' instance through SetStringResourcePointer.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the ten paths listed in the constructor. FrameworkInitialize
        ''' registers it on each instance, so those files count as dependencies of this page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' The virtual path and the script timeout are set on every instance, but the shared fields
        ''' are filled only while __initialized is still False.
        ''' </summary>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/user/MyOptions.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' dependencies(9) gives ten slots, indices 0 to 9. Adding an eleventh path means
                ' raising the bound, or its assignment throws IndexOutOfRangeException.
                Dim dependencies(9) As String
                dependencies(0) = "~/controls/user.ascx"
                dependencies(1) = "~/controls/ctl_userlist.ascx"
                dependencies(2) = "~/user/MyOptions.aspx.vb"
                dependencies(3) = "~/controls/user.ascx.vb"
                dependencies(4) = "~/user/MyOptions.aspx"
                dependencies(5) = "~/controls/options.ascx.vb"
                dependencies(6) = "~/master.master"
                dependencies(7) = "~/controls/ctl_userlist.ascx.vb"
                dependencies(8) = "~/controls/options.ascx"
                dependencies(9) = "~/master.master.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 / 86400 comes to about 347 days.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of handlers by method name. The handlers in
        ''' user_MyOptions are attached through their Handles clauses instead.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' The literal is stored in the inherited PageTitle field as it is created, so Page_Load
        ''' can replace the static "My Options" text with the resource string.
        ''' </summary>
        Private Function __BuildControlPageTitle() As Literal
            Dim ctrl As New Literal()
            PageTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PageTitle"
            ctrl.Text = "My Options"
            Return ctrl
        End Function

        ''' <summary>
        ''' User controls are initialised against Me.Page rather than given a TemplateControl. This
        ''' lets them load their own markup before they are added to the tree.
        ''' </summary>
        Private Function __BuildControlCtl_userlist1() As controls_ctl_userlist_ascx
            Dim ctrl As New controls_ctl_userlist_ascx()
            Ctl_userlist1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Ctl_userlist1"
            Return ctrl
        End Function

        ''' <summary>
        ''' CausesValidation is off so a click never runs validators. Page_Load adds a client
        ''' onClick that returns false, which stops the click from posting back.
        ''' </summary>
        Private Function __BuildControlHelpButton() As ImageButton
            Dim ctrl As New ImageButton()
            HelpButton = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HelpButton"
            ctrl.CausesValidation = False
            ctrl.ImageAlign = ImageAlign.AbsBottom
            ctrl.ImageUrl = "~/library/images/help.gif"
            Return ctrl
        End Function

        Private Function __BuildControlOptions1() As controls_options_ascx
            Dim ctrl As New controls_options_ascx()
            Options1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Options1"
            Return ctrl
        End Function

        ''' <summary>
        ''' MyPanel wraps Options1 between whitespace literals. The callback handler renders this
        ''' panel as its response, so whatever Options1 shows after ShowNewUser is what the client
        ''' receives.
        ''' </summary>
        Private Function __BuildControlMyPanel() As Panel
            Dim ctrl As New Panel()
            MyPanel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MyPanel"
            ctrl.CssClass = "Panel"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim options As controls_options_ascx = __BuildControlOptions1()
            parser.AddParsedSubObject(options)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Return ctrl
        End Function

        ''' <summary>
        ''' This content object is assigned to Callback1.Content rather than added as a child. It is
        ''' not kept in a field of its own.
        ''' </summary>
        Private Function __BuildControlCallbackContent() As ComponentArt.Web.UI.CallBackContent
            Dim ctrl As New ComponentArt.Web.UI.CallBackContent()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim panel As Panel = __BuildControlMyPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Return ctrl
        End Function

        ''' <summary>
        ''' The builders run depth-first: Callback1, its content, MyPanel, then Options1. Each one
        ''' assigns its field as it is created, so all four are set once this returns.
        ''' </summary>
        Private Function __BuildControlCallback1() As ComponentArt.Web.UI.CallBack
            Dim ctrl As New ComponentArt.Web.UI.CallBack()
            Callback1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Callback1"
            Dim content As ComponentArt.Web.UI.CallBackContent = __BuildControlCallbackContent()
            ctrl.Content = content
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "Content" placeholder. It holds four divs, Title, ChooseList, Help and
        ''' Content, which contain the title, user list, help button and callback in that order.
        ''' Each div opens in one literal and closes in the next, so the tags must stay paired when
        ''' markup is edited.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim title As Literal = __BuildControlPageTitle()
            parser.AddParsedSubObject(title)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""ChooseList"">" & vbCrLf & "        "))
            Dim userList As controls_ctl_userlist_ascx = __BuildControlCtl_userlist1()
            parser.AddParsedSubObject(userList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            Dim help As ImageButton = __BuildControlHelpButton()
            parser.AddParsedSubObject(help)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
            Dim callback As ComponentArt.Web.UI.CallBack = __BuildControlCallback1()
            parser.AddParsedSubObject(callback)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        Private Function __BuildControlUser1() As controls_user_ascx
            Dim ctrl As New controls_user_ascx()
            User1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "User1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "Menu" placeholder, which holds only User1 between whitespace literals.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim userControl As controls_user_ascx = __BuildControlUser1()
            parser.AddParsedSubObject(userControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Culture and UICulture are set to "Auto" before InitializeCulture runs, because that call
        ''' reads them. The two content templates are registered by placeholder name and run only
        ''' when the master page instantiates them, so the fields they assign stay empty until then.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As user_myoptions_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel SpamCenter :: My Options"
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            __ctrl.EnableEventValidation = False
            InitializeCulture()
            AddContentTemplate("Content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            AddContentTemplate("Menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' The order matters: the base setup runs first, then the shared string resource is bound,
        ''' the tree is built and the dependencies are registered. ValidateInput comes last and
        ''' marks the request collections to be checked when they are read.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value as this page type's hash.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 660569483
        End Function

        ''' <summary>
        ''' Only forwards to the base implementation, which provides the IHttpHandler entry point on
        ''' this type.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
