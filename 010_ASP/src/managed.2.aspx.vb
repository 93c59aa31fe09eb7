' Serves the admin help page describing the managed mailboxes list. The code-behind class inherits
' System.Web.UI.Page directly. The handler subclass records its four source dependencies on first
' construction. On initialization it builds a tree whose only visible content is one Localize
' control, placed in the help master's ContentPlaceHolder1. Both the text and the title come from
' local resources, which are looked up after the request culture is applied.
Imports SpamCenter.Common.ExchangeObjects
Imports SpamCenter.Common.Administration
Imports SpamCenter.Common
Imports SpamCenter.Common.Reporting
Imports System.Data.SqlClient
Imports SpamCenter.Common.Data

Partial Public Class admin_help_managed
    Inherits System.Web.UI.Page

End Class

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class admin_help_managed_aspx
        Inherits Global.admin_help_managed
        Implements System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Filled by the first constructor and shared, so every later instance reuses the same
        ''' wrapped list in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/help/managed.aspx"
            ' Checks the shared flag so the path list below is wrapped only the first time; the
            ' flag is set right after the list is stored.
            If Not __initialized Then
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/help/managed.aspx"
                dependencies(1) = "~/help.master"
                dependencies(2) = "~/help.master.vb"
                dependencies(3) = "~/admin/help/managed.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function __BuildControlLocalize1() As System.Web.UI.WebControls.Localize
            Dim ctrl As New System.Web.UI.WebControls.Localize()
            ' Exposes the new control through the page's Localize1 member before it is populated.
            Me.Localize1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Localize1"
            ' Unlike the exclude, reports and preview help pages, this markup starts with a line
            ' break; the resource assignment below replaces it either way.
            ctrl.Text = vbCrLf & _
                "    <h3>" & vbCrLf & _
                "        Managed Mailboxes</h3>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        This page shows a list of all of the managed mailboxes in your site.&nbsp; <a href=""../../user/help/manage.aspx"">Managed mailboxes</a>" & vbCrLf & _
                "        are those mailboxes that users can monitor, usually by requesting access, without" & vbCrLf & _
                "        becoming an administrator or reviewer.</p>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        To view the users that have access to monitor a specific mailbox, click on the expand" & vbCrLf & _
                "        symbol to show the list of Mailbox Managers.</p>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        To remove a user from managing a mailbox, click the Remove link.</p>" & vbCrLf & _
                "    "
            ' Final value of Text: the current culture's Localize1Resource1.Text entry, converted
            ' to a string with that culture.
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

        Private Sub __BuildControlTree(ByVal __ctrl As admin_help_managed_aspx)
            __ctrl.MasterPageFile = "~/help.master"
            ' Temporary title; the PageResource1.Title lookup at the end of this method overwrites
            ' it.
            __ctrl.Title = "Untitled Page"
            __ctrl.Culture = "auto"
            __ctrl.UICulture = "auto"
            ' Postback and callback arguments are not checked against the values registered during
            ' rendering.
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
            __ctrl.Title = System.Convert.ToString(Me.GetLocalResourceObject("PageResource1.Title"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Order matters here: base setup runs first, then the control tree (which sets the master
        ''' page and the culture), then the file dependencies, then request validation.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Same constant as the exclude and reports help pages, unlike the message preview page.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 894176639
        End Function

        ''' <summary>
        ''' IHttpHandler entry point; all request work is done by the base Page.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
