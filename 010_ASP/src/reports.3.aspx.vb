' Serves the admin help page that explains each spam report, how its data ages and how to print
' it. As on the exclude page, a code-behind derived from BasePage is paired with a handler
' subclass. The constructor fixes the virtual path and caches the dependency list once, and
' FrameworkInitialize builds the tree. A template then fills the help master's ContentPlaceHolder1
' with one Localize control. The visible title and body are both read from local resources keyed
' PageResource1.Title and Localize1Resource1.Text, after InitializeCulture has run.
Imports SpamCenter.Common.ExchangeObjects
Imports SpamCenter.Common.Administration
Imports SpamCenter.Common
Imports SpamCenter.Common.Reporting
Imports System.Data.SqlClient
Imports SpamCenter.Common.Data

Partial Public Class admin_help_reports
    Inherits BasePage

End Class

Namespace ASP
    ''' <summary>
    ''' Handler type for ~/admin/help/reports.aspx; a Page is not reusable, so each request gets its
    ''' own instance through the constructor below.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class admin_help_reports_aspx
        Inherits Global.admin_help_reports
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Stays False until the first constructor finishes the dependency list; because it is
        ''' Shared, it lives for the whole application domain.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            ' Set on every instance, before the dependency check, so the page knows its own
            ' virtual path.
            Me.AppRelativeVirtualPath = "~/admin/help/reports.aspx"
            If Not __initialized Then
                ' Four entries: the page, the help master and their two code-behind files, which
                ' are the files the framework tracks for changes to this page.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/help/reports.aspx"
                dependencies(1) = "~/help.master"
                dependencies(2) = "~/help.master.vb"
                dependencies(3) = "~/admin/help/reports.aspx.vb"
                ' Wraps the paths once; the result is stored in the shared field and reused by
                ' AddWrappedFileDependencies on every request.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Applied on each construction: 30,000,000 seconds is far beyond any ordinary request,
            ' so this effectively removes the execution limit.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                ' Page lifecycle events are not bound by method name for this page.
                Return False
            End Get
        End Property

        Private Function __BuildControlLocalize1() As System.Web.UI.WebControls.Localize
            ' Builds the help text control and returns it to __BuildControlContent1, which adds it
            ' to the placeholder.
            Dim ctrl As New System.Web.UI.WebControls.Localize()
            Me.Localize1 = ctrl
            ' Records this page as the template that contains the control.
            ctrl.TemplateControl = Me
            ctrl.ID = "Localize1"
            ctrl.Text = "<h3>" & vbCrLf & _
                "        Reports</h3>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        This page shows several interesting reports to help you better understand how Welrarel" & vbCrLf & _
                "        SpamCenter is being used." & vbCrLf & _
                "    </p>" & vbCrLf & _
                "    <ul>" & vbCrLf & _
                "        <li><strong>Messages Blocked By Hour -</strong> Shows the number of messages that were" & vbCrLf & _
                "            blocked during each hour during the specified date range. This report is limited" & vbCrLf & _
                "            by the number of messages that remain in the quarantine, so if you've chosen to" & vbCrLf & _
                "            delete messages after 7 days, choosing the 14 day or 30 day options will have no" & vbCrLf & _
                "            effect on this report.&nbsp; Messages that are ""deleted"" by users will still be" & vbCrLf & _
                "            counted in this report. </li>" & vbCrLf & _
                "        <li><strong>Messages Blocked By Day</strong> - Shows the number of messages that were" & vbCrLf & _
                "            blocked each day by the Exchange Intelligent Message Filter and added to Welrarel" & vbCrLf & _
                "            SpamCenter. </li>" & vbCrLf & _
                "        <li><strong>Message Releases By Day</strong> - Shows the number of messages that were" & vbCrLf & _
                "            released by end users each day.&nbsp; One reason that message might be released" & vbCrLf & _
                "            is because they were incorrectly identified as spam.&nbsp; If you notice a high" & vbCrLf & _
                "            number, you may consider changing the minimum SCL level that you block with the" & vbCrLf & _
                "            Exchange IMF. </li>" & vbCrLf & _
                "        <li><strong>Messages By SCL Level</strong> - Shows the breakdown by SCL level for messages" & vbCrLf & _
                "            that were blocked by Exchange IMF and added to the Welrarel SpamCenter. </li>" & vbCrLf & _
                "        <li><strong>Active Users By Day</strong> - Shows the number of users that logged into" & vbCrLf & _
                "            Welrarel SpamCenter at least once each day. </li>" & vbCrLf & _
                "        <li><strong>Top Receivers -</strong> This report shows the top receivers of spam (blocked" & vbCrLf & _
                "            messages) within your organization. </li>" & vbCrLf & _
                "        <li><strong>Top Senders -</strong> This report shows the top senders of spam (blocked" & vbCrLf & _
                "            messages).&nbsp; Remember that spam senders frequently change or disguise their" & vbCrLf & _
                "            address, so blocking these senders may have little effect. </li>" & vbCrLf & _
                "        <li><strong>Top Sending Domains -</strong> This report shows the top domains from which" & vbCrLf & _
                "            spam originated.&nbsp; Remember that spam senders frequently change or disguise" & vbCrLf & _
                "            their domain address, so blocking these domains may have little effect.</li></ul>" & vbCrLf & _
                "    <h5>" & vbCrLf & _
                "        Data Aging</h5>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        Data for the following reports is generated nightly by the SpamCenter Manager service.&nbsp;" & vbCrLf & _
                "        This data is then stored for 30 days.&nbsp; Even if a message is deleted by the" & vbCrLf & _
                "        system, the data is still available for use in reports:" & vbCrLf & _
                "    </p>" & vbCrLf & _
                "    <ul>" & vbCrLf & _
                "        <li>Messages Blocked By Day </li>" & vbCrLf & _
                "        <li>Message Releases By Day </li>" & vbCrLf & _
                "        <li>Active Users By Day</li></ul>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        Data for the following reports is generated on demand when viewing reports.&nbsp;" & vbCrLf & _
                "        If a message is deleted by the system, the message will no longer appear in reports:" & vbCrLf & _
                "    </p>" & vbCrLf & _
                "    <ul>" & vbCrLf & _
                "        <li>Messages Blocked By Hour </li>" & vbCrLf & _
                "        <li>Messages By SCL Level </li>" & vbCrLf & _
                "        <li>Top Receivers </li>" & vbCrLf & _
                "        <li>Top Senders </li>" & vbCrLf & _
                "        <li>Top Sending Domains</li></ul>" & vbCrLf & _
                "    <h5>" & vbCrLf & _
                "        Printing</h5>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        Each report was designed to print on a single page.&nbsp; Click the 'Print' command" & vbCrLf & _
                "        at the top of the page to begin printing the report." & vbCrLf & _
                "    </p>"
            ' The reports help body that users see is this resource value; if the lookup yields
            ' Nothing, Convert.ToString returns an empty string and the content area renders
            ' blank.
            ctrl.Text = System.Convert.ToString(Me.GetLocalResourceObject("Localize1Resource1.Text"), System.Globalization.CultureInfo.CurrentCulture)
            Return ctrl
        End Function

        ''' <summary>
        ''' Content template for ContentPlaceHolder1; the IParserAccessor cast adds children exactly
        ''' as parsed markup would.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim localize As System.Web.UI.WebControls.Localize = Me.__BuildControlLocalize1()
            parser.AddParsedSubObject(localize)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal __ctrl As admin_help_reports_aspx)
            ' Points the page at the help master page; this has to happen during
            ' FrameworkInitialize, before the master is loaded in PreInit.
            __ctrl.MasterPageFile = "~/help.master"
            __ctrl.Title = "Untitled Page"
            __ctrl.Culture = "auto"
            __ctrl.UICulture = "auto"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Two line breaks placed directly on the page; they are the only page-level content
            ' outside the content template.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
            ' Runs after InitializeCulture, so the title resource matches the browser's language;
            ' with the cultures set to auto, a request without a usable language falls back to the
            ' server default.
            __ctrl.Title = System.Convert.ToString(Me.GetLocalResourceObject("PageResource1.Title"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The tree is built right after base initialization, so the master page and culture
            ' settings exist before the rest of the lifecycle starts.
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' ValidateInput only marks the collections; the check happens when Form, QueryString
            ' or Cookies is first accessed, and a failure throws HttpRequestValidationException.
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            ' Constant handed to the framework as this page type's hash.
            Return 894176639
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' No extra work: the override forwards the context unchanged to Page.ProcessRequest.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
