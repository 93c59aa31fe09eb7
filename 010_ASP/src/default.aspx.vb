' Serves a help page that explains how a user customizes their home page, with the text supplied
' by local resources. The partial class adds nothing to System.Web.UI.Page, so the ASP class
' supplies all the behaviour. Its constructor sets the path and script timeout and wraps four
' dependency files once for all instances. FrameworkInitialize builds the tree, attaches the
' dependencies and enables validation. The tree takes the culture from the browser, then reads the
' title and the Localize text from resources.
Public Partial Class user_help_default
    Inherits System.Web.UI.Page

End Class

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class user_help_default_aspx
        Inherits Global.user_help_default
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' These are shared fields, so only the first instance wraps the dependency list. Later
        ''' instances skip straight to the timeout.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/user/help/default.aspx"
            If Not __initialized Then
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/user/help/default.aspx"
                dependencies(1) = "~/help.master"
                dependencies(2) = "~/help.master.vb"
                dependencies(3) = "~/user/help/default.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This runs for every instance, which means every request. 30000000 seconds is about
            ' 347 days.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                ' Name-based wiring is off, and user_help_default declares no handlers, so only
                ' the built-in page lifecycle runs.
                Return False
            End Get
        End Property

        Private Function __BuildControlLocalize1() As System.Web.UI.WebControls.Localize
            Dim ctrl As System.Web.UI.WebControls.Localize = New System.Web.UI.WebControls.Localize()
            Me.Localize1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Localize1"
            ' The next line overwrites this text with Localize1Resource1.Text, so this string is
            ' not what renders. Changes belong in the resource entry for each culture.
            ctrl.Text = "<h3>" & vbCrLf & _
                "    My SpamCenter Today" & vbCrLf & _
                "</h3>" & vbCrLf & _
                "<p>" & vbCrLf & _
                "My SpamCenter Today is your ""home"" page for Welrarel SpamCenter. This is the default page you see whenever you log in." & vbCrLf & _
                "</p>" & vbCrLf & _
                "<p>You can customize the content of the My SpamCenter Today page by using the Modify Page menu, or by right-clicking anywhere on the page.</p>" & vbCrLf & _
                "    <ul>" & vbCrLf & _
                "        <li>To add content to the SpamCenter Today page, choose ""Catalog"" from the menu, and" & vbCrLf & _
                "            then select a content item to add to the page.&nbsp; You can add a content item" & vbCrLf & _
                "            to the left column, the right column, or the bottom row, which spans both columns.</li><li>To rearrange content on the page, choose ""Design"".&nbsp; You can then move content" & vbCrLf & _
                "            from one location to another.</li><li>To end page editing, choose ""Browse"" from the menu.</li></ul>" & vbCrLf
            ctrl.Text = System.Convert.ToString(Me.GetLocalResourceObject("Localize1Resource1.Text"), System.Globalization.CultureInfo.CurrentCulture)
            Return ctrl
        End Function

        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            Dim localize As System.Web.UI.WebControls.Localize = Me.__BuildControlLocalize1()
            parser.AddParsedSubObject(localize)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal __ctrl As user_help_default_aspx)
            __ctrl.MasterPageFile = "~/help.master"
            __ctrl.Title = "Untitled Page"
            __ctrl.Culture = "auto"
            __ctrl.UICulture = "auto"
            __ctrl.EnableEventValidation = False
            ' This call must come after the "auto" culture settings and before
            ' GetLocalResourceObject, otherwise the title and help text would not be read for the
            ' browser's culture.
            Me.InitializeCulture()
            ' The builder is stored now. When help.master instantiates ContentPlaceHolder1, it
            ' invokes __BuildControlContent1, which creates the Localize control.
            Me.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
            __ctrl.Title = System.Convert.ToString(Me.GetLocalResourceObject("PageResource1.Title"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turned on after the tree is built, so form, query string and cookie values are
            ' checked when they are later read.
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return 894176639
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
