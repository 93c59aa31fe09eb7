Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class user_help_rss_aspx
    Inherits user_help_rss
    Implements System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __fileDependencies As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/user/help/rss.aspx"
        If Not __initialized Then
            Dim dependencies(3) As String
            dependencies(0) = "~/user/help/rss.aspx"
            dependencies(1) = "~/help.master"
            dependencies(2) = "~/help.master.vb"
            dependencies(3) = "~/user/help/rss.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Private Function __BuildControlLocalize1() As Localize
        Dim ctrl As New Localize()
        Localize1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Localize1"
        ctrl.Text = "<h3>" & vbCrLf & _
            "        Viewing your Blocked Messages with RSS</h3>" & vbCrLf & _
            "    <p >" & vbCrLf & _
            "        RSS stands for Really Simple Syndication, and is an alternate way for you to be" & vbCrLf & _
            "        notified when a new message has been added to your My Blocked Messages list.</p>" & vbCrLf & _
            "    <p >" & vbCrLf & _
            "        Using an RSS client, you would add SpamCenter's RSS page to the list of pages that" & vbCrLf & _
            "        you're monitoring.&nbsp; As new messages arrive in your quarantine, you'll be able" & vbCrLf & _
            "        to see a summary of these in your RSS client.</p>" & vbCrLf & _
            "    <p >" & vbCrLf & _
            "        Viewing your messages in an RSS client is a process primarily for advanced users." & vbCrLf & _
            "        The steps to use RSS for viewing your messages appear below:</p>" & vbCrLf & _
            "    <ol>" & vbCrLf & _
            "        <li>        " & vbCrLf & _
            "                Make sure you have an RSS client installed. There are many to choose from. Click" & vbCrLf & _
            "                <a href=""http://www.google.com/search?hl=en&lr=&rls=GGLD%2CGGLD%3A2005-13%2CGGLD%3Aen&q=%22rss+client%22+OR+%22rss+reader%22""" & vbCrLf & _
            "                    target=""_blank"">here</a> for more information." & vbCrLf & _
            "        </li>" & vbCrLf & _
            "        <li>            " & vbCrLf & _
            "                Find your RSS feed page in SpamCenter.&nbsp; You can do this by going to your My" & vbCrLf & _
            "                Blocked Messages page and clicking the orange ""RSS"" image.&nbsp; This page is often" & vbCrLf & _
            "                something like 'http://myserver/SpamCenter/rss.aspx?User=f335511c-7431-4a52-82eb-6277e6a6bc6c'." & vbCrLf & _
            "            The value on the command line is specific to your account, so you must get the correct" & vbCrLf & _
            "            value by clicking on the orange ""RSS"" image.</li><li>" & vbCrLf & _
            "                Add the URL address of this page as a ""New Feed"" in your RSS client.&nbsp; The steps" & vbCrLf & _
            "                to do this will vary according to your RSS client software." & vbCrLf & _
            "        </li>" & vbCrLf & _
            "        <li>" & vbCrLf & _
            "                View the RSS feed in your RSS client. " & vbCrLf & _
            "        </li>" & vbCrLf & _
            "    </ol>" & vbCrLf
        ctrl.Text = Convert.ToString(Me.GetLocalResourceObject("Localize1Resource1.Text"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim localizeControl As Localize = __BuildControlLocalize1()
        parser.AddParsedSubObject(localizeControl)
        parser.AddParsedSubObject(New LiteralControl("    " & vbCrLf))
    End Sub

    Private Sub __BuildControlTree(ByVal __ctrl As user_help_rss_aspx)
        __ctrl.MasterPageFile = "~/help.master"
        __ctrl.Title = "Untitled Page"
        __ctrl.Culture = "auto"
        __ctrl.UICulture = "auto"
        __ctrl.EnableEventValidation = False
        InitializeCulture()
        AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        __ctrl.Title = Convert.ToString(Me.GetLocalResourceObject("PageResource1.Title"), CultureInfo.CurrentCulture)
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    Public Overrides Function GetTypeHashCode() As Integer
        Return -1107864534
    End Function

    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
