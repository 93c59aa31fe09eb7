' Serves a help page about managing additional email accounts, building its whole control tree in
' code and acting as its own HTTP handler. The constructor records the virtual path and script
' timeout, and only the first instance wraps the list of dependency files into shared fields.
' FrameworkInitialize builds the tree, attaches those dependencies and turns on request
' validation. The tree registers a deferred template for help.master's ContentPlaceHolder1, and
' that template creates a Localize control whose text comes from local resources.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class user_help_manage_aspx
        Inherits Global.user_help_manage
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by all instances, so after the first construction the wrapped dependency list in
        ''' __fileDependencies is reused rather than rebuilt.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/user/help/manage.aspx"
            If Not __initialized Then
                ' New String(3) gives four slots, 0 to 3: the page markup, help.master, and the
                ' code file behind each.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/user/help/manage.aspx"
                dependencies(1) = "~/help.master"
                dependencies(2) = "~/help.master.vb"
                dependencies(3) = "~/user/help/manage.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This is set on every construction, so it applies to each request. ScriptTimeout is
            ' in seconds, so 30000000 is about 347 days.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                ' Name-based event wiring is off, so a method called Page_Load would run only if
                ' attached explicitly.
                Return False
            End Get
        End Property

        Private Function __BuildControlLocalize1() As System.Web.UI.WebControls.Localize
            Dim ctrl As System.Web.UI.WebControls.Localize = New System.Web.UI.WebControls.Localize()
            Me.Localize1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Localize1"
            ' The resource lookup below overwrites this string, so the rendered help comes from
            ' Localize1Resource1.Text for the current UI culture. Edits here alone do not show.
            ctrl.Text = "<h3>" & vbCrLf & _
                "        Manage Other Email Accounts</h3>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        By default, you have access to your primary email account, as listed in your company’s" & vbCrLf & _
                "        directory. However, in some situations, you may wish to manage another email account" & vbCrLf & _
                "        as well. For example, your email address is user@company.example, which is your primary" & vbCrLf & _
                "        email address. However, since you are in the sales department, you also wish to" & vbCrLf & _
                "        review messages that were sent to <strong>sales@company.example</strong>, but are now in the quarantine." & vbCrLf & _
                "    </p>" & vbCrLf & _
                "    <h5>" & vbCrLf & _
                "        Adding another email account</h5>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        Type the email account in the text box, and press Add Account. An authorization" & vbCrLf & _
                "        email address will be generated and sent to that email address. Once you or another" & vbCrLf & _
                "        person receives this message and authorizes access, you will be allowed to review" & vbCrLf & _
                "        messages sent to this account and perform other basic maintenance." & vbCrLf & _
                "    </p>" & vbCrLf & _
                "    <h5>" & vbCrLf & _
                "        Removing an email account</h5>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        To remove a mailbox from management, view the <a href=""managing_now.aspx"">list of mailboxes</a> that you're managing and choose Delete." & vbCrLf & _
                "    </p>" & vbCrLf & _
                " "
            ctrl.Text = System.Convert.ToString(Me.GetLocalResourceObject("Localize1Resource1.Text"), System.Globalization.CultureInfo.CurrentCulture)
            Return ctrl
        End Function

        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim localize As System.Web.UI.WebControls.Localize = Me.__BuildControlLocalize1()
            parser.AddParsedSubObject(localize)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal __ctrl As user_help_manage_aspx)
            ' The title set here is a placeholder that PageResource1.Title replaces at the end.
            ' With Culture set to "auto", the culture is taken from the browser, and it is applied
            ' by InitializeCulture before the resource reads.
            __ctrl.MasterPageFile = "~/help.master"
            __ctrl.Title = "Untitled Page"
            __ctrl.Culture = "auto"
            __ctrl.UICulture = "auto"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            ' The key must match a ContentPlaceHolder ID in help.master. The builder is only
            ' stored here and runs when the master page instantiates that placeholder.
            Me.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
            __ctrl.Title = System.Convert.ToString(Me.GetLocalResourceObject("PageResource1.Title"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Validation is switched on after the tree and dependencies are in place, so form,
            ' query string and cookie values are checked when later code reads them.
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return -1107864534
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
