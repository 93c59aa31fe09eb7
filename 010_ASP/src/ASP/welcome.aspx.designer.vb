Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class user_help_welcome_aspx
    Inherits user_help_welcome
    Implements System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __fileDependencies As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/user/help/welcome.aspx"
        If Not __initialized Then
            Dim dependencies(3) As String
            dependencies(0) = "~/user/help/welcome.aspx"
            dependencies(1) = "~/help.master"
            dependencies(2) = "~/help.master.vb"
            dependencies(3) = "~/user/help/welcome.aspx.vb"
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
            "        Welcome</h3>" & vbCrLf & _
            "    <p >" & vbCrLf & _
            "        Welcome to Welrarel SpamCenter for Microsoft Exchange. Welrarel SpamCenter allows you to review the messages that have been blocked" & vbCrLf & _
            "        by Exchange. You can review these blocked" & vbCrLf & _
            "        messages to verify that no legitimate mail has been caught, as well as build lists" & vbCrLf & _
            "        of Safe Senders and Blocked Senders.</p>" & vbCrLf & _
            "    <blockquote style=""margin-right: 0px"">" & vbCrLf & _
            "        <p >" & vbCrLf & _
            "            <strong>View Blocked Mail</strong> – Allows" & vbCrLf & _
            "            you to view the messages that have been blocked by Exchange.</p>" & vbCrLf & _
            "        <p >" & vbCrLf & _
            "            <strong>My Safe Lists</strong> – Allows you to specify" & vbCrLf & _
            "            email senders or domains that should never be blocked. You can also provide phrases to match against a message's subject.</p>" & vbCrLf & _
            "        <p>" & vbCrLf & _
            "            <strong>My Blocked Lists</strong> – Allows you to" & vbCrLf & _
            "            specify email senders or domains that should always be deleted. You can also provide phrases to match against a message's" & vbCrLf & _
            "            subject. Their messages will never appear in your quarantine.</p>" & vbCrLf & _
            "        <p>" & vbCrLf & _
            "            <strong>Set Options</strong> – Allows you to customize Welrarel Spam Manager for your" & vbCrLf & _
            "            preferences.</p>" & vbCrLf & _
            "        <p >" & vbCrLf & _
            "            <strong>Manage Other Mailbox</strong> – Allows you to specify other email" & vbCrLf & _
            "            accounts that you’d like to manage.</p>" & vbCrLf & _
            "    </blockquote>" & vbCrLf & _
            "    "
        ctrl.Text = Convert.ToString(Me.GetLocalResourceObject("Localize1Resource1.Text"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim localizeControl As Localize = __BuildControlLocalize1()
        parser.AddParsedSubObject(localizeControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    Private Sub __BuildControlTree(ByVal __ctrl As user_help_welcome_aspx)
        __ctrl.MasterPageFile = "~/help.master"
        __ctrl.Title = "Untitled Page"
        __ctrl.Culture = "auto"
        __ctrl.UICulture = "auto"
        __ctrl.EnableEventValidation = False
        InitializeCulture()
        AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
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
