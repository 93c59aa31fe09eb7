' Defines a page handler that serves an administrative help welcome page. On each request,
' ProcessRequest runs the base page pipeline, which calls FrameworkInitialize. That method builds
' the control tree, registers the source files the page depends on, and turns on request input
' validation. The tree attaches the page to a master page and supplies one content template, whose
' single localized control carries the help text. The page title and the body text both come from
' local resources for the current culture, and the shared dependency list is built once and reused
' by later instances.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class admin_help_welcome_aspx
        Inherits admin_help_welcome
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances, so the dependency list below is built only by the first
        ''' instance constructed.
        ''' </summary>
        Private Shared initialized As Boolean
        Private Shared fileDependencies As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/admin/help/welcome.aspx"
            If Not initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/help/welcome.aspx"
                dependencies(1) = "~/help.master"
                dependencies(2) = "~/help.master.vb"
                dependencies(3) = "~/admin/help/welcome.aspx.vb"
                fileDependencies = GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' Raises the request time limit, which is measured in seconds, each time an instance
            ' is created.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False means handlers such as Page_Load are not wired up by name and must be
        ''' attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function BuildControlLocalize1() As System.Web.UI.WebControls.Localize
            Dim control As New System.Web.UI.WebControls.Localize()
            Localize1 = control
            control.TemplateControl = Me
            control.ID = "Localize1"
            ' This inline markup is only a default, because the next statement overwrites it, so
            ' edits to the visible page text belong in the resource file.
            control.Text = "<h3>" & vbCrLf & _
                "        Welcome</h3>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        Welcome to the Administration console for Welrarel Spam Manager. Here you can manage" & vbCrLf & _
                "        the system, create usage policies, and get reports about system status and operation." & vbCrLf & _
                "    </p>" & vbCrLf & _
                "    <blockquote dir=""ltr"" style=""margin-right: 0px"">" & vbCrLf & _
                "        <p>" & vbCrLf & _
                "            <strong>View Blocked Email – </strong>Allows you to view blocked email for any SpamCenter" & vbCrLf & _
                "            user." & vbCrLf & _
                "        </p>" & vbCrLf & _
                "        <p>" & vbCrLf & _
                "            <strong>Site Safe Lists – </strong>Allows you to create site-wide Safe Lists." & vbCrLf & _
                "        </p>" & vbCrLf & _
                "        <p>" & vbCrLf & _
                "            <strong>Site Blocked Lists – </strong>Allows you to create site-wide Blocked Lists." & vbCrLf & _
                "        </p>" & vbCrLf & _
                "        <p>" & vbCrLf & _
                "            <strong>Exclude Mailboxes - </strong>Exclude specific mailboxes from any spam blocking" & vbCrLf & _
                "            or quaranting.</p>" & vbCrLf & _
                "        <p>" & vbCrLf & _
                "            <strong>Site Options</strong> – Allows you to change system settings and create" & vbCrLf & _
                "            usage policies for the system end users." & vbCrLf & _
                "        </p>" & vbCrLf & _
                "        <p>" & vbCrLf & _
                "            <strong>View Reports</strong> – Allows you to view a dashboard showing recent system" & vbCrLf & _
                "            operational data." & vbCrLf & _
                "        </p>" & vbCrLf & _
                "    </blockquote>" & vbCrLf & _
                "    <h5 dir=""ltr"">" & vbCrLf & _
                "        System Statistics</h5>" & vbCrLf & _
                "    <p dir=""ltr"">" & vbCrLf & _
                "        The system statistics shown are the values from 12:00 midnight to the current time," & vbCrLf & _
                "        with the exception of Messages in Quarantine, which displays the total number of" & vbCrLf & _
                "        messages held in the SpamCenter quarantine.</p>" & vbCrLf & _
                "    <p dir=""ltr"">" & vbCrLf & _
                "        To view the messages in a specific user's quarantine, click their email address" & vbCrLf & _
                "        in the ""Top Recipients"" list, or manually enter their name in the View Blocked Mail" & vbCrLf & _
                "        page.</p>" & vbCrLf & _
                "        "
            ' Looks up the text for the current UI culture, which InitializeCulture has already
            ' set by the time the template builds this control.
            control.Text = Convert.ToString(Me.GetLocalResourceObject("Localize1Resource1.Text"), Globalization.CultureInfo.CurrentCulture)
            Return control
        End Function

        ''' <summary>
        ''' Fills the master's placeholder in markup order: a whitespace literal, then the localized
        ''' help control, then a line break.
        ''' </summary>
        Private Sub BuildControlContent1(ByVal ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim localize As System.Web.UI.WebControls.Localize = BuildControlLocalize1()
            parser.AddParsedSubObject(localize)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Sub BuildControlTree(ByVal ctrl As admin_help_welcome_aspx)
            ctrl.MasterPageFile = "~/help.master"
            ctrl.Title = "Welrarel SpamCenter :: My Admin Today"
            ctrl.Culture = "auto"
            ctrl.UICulture = "auto"
            ctrl.EnableEventValidation = False
            ' Applies the "auto" culture settings above, taking the language from the browser
            ' request, so that every later resource lookup uses it.
            InitializeCulture()
            ' The master page instantiates this template for its ContentPlaceHolder1 later, and
            ' that is when BuildControlContent1 runs.
            AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(AddressOf BuildControlContent1))
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
            ' Replaces the fixed title set above with the localized one, which depends on the
            ' culture already being initialized.
            ctrl.Title = Convert.ToString(Me.GetLocalResourceObject("PageResource1.Title"), Globalization.CultureInfo.CurrentCulture)
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            ' Lets the page be rebuilt when any of the four listed files change.
            AddWrappedFileDependencies(fileDependencies)
            ' Turns on validation of form, query string and cookie values at the moment they are
            ' read.
            Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value that identifies this page type to the framework.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1107864534
        End Function

        ''' <summary>
        ''' Delegates to the standard page pipeline, which triggers FrameworkInitialize before the
        ''' page events.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
