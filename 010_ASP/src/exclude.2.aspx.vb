' Serves the admin help page about excluding mailboxes from spam blocking. The constructor records
' the page's source dependencies once per application domain. FrameworkInitialize then builds the
' control tree: it attaches the page to the help master page and fills the master's
' ContentPlaceHolder1 through a template that creates a single Localize control. The title and the
' help text are both replaced by local resource values after the request culture is set, so users
' see text in their browser language rather than the inline markup.
Imports SpamCenter.Common.ExchangeObjects
Imports SpamCenter.Common.Administration
Imports SpamCenter.Common
Imports SpamCenter.Common.Reporting
Imports System.Data.SqlClient
Imports SpamCenter.Common.Data

Partial Public Class admin_help_exclude
    Inherits BasePage

End Class

Namespace ASP
    ''' <summary>
    ''' Request-handling subclass of the code-behind class, which derives from BasePage; it answers
    ''' requests as an IHttpHandler.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class admin_help_exclude_aspx
        Inherits Global.admin_help_exclude
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance: once this is true, later constructors skip rebuilding the
        ''' dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/help/exclude.aspx"
            If Not __initialized Then
                ' New String(3) gives four slots, indexes 0 through 3, matching the four paths
                ' assigned below; a fifth path needs a larger bound.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/help/exclude.aspx"
                dependencies(1) = "~/help.master"
                dependencies(2) = "~/help.master.vb"
                dependencies(3) = "~/admin/help/exclude.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout counts seconds, so 30,000,000 lets a request run about 347 days
            ' (30,000,000 / 86,400) before the server ends it.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False means methods such as Page_Load are not hooked up by their names, so any
        ''' handler has to be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function __BuildControlLocalize1() As System.Web.UI.WebControls.Localize
            Dim ctrl As New System.Web.UI.WebControls.Localize()
            Me.Localize1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Localize1"
            ctrl.Text = "<h3>" & vbCrLf & _
                "        Exclude Mailboxes</h3>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        This page allows you to exclude mailboxes from any spam blocking or quarantining.</p>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        If you add a mailbox to this list, any system policies will still be applied (for" & vbCrLf & _
                "        example, <a href=""options.aspx"">maximum SCL policies</a>, system <a href=""safelist.aspx"">" & vbCrLf & _
                "            Safe Lists</a>, system <a href=""blockedlist.aspx"">Blocked Lists</a>). However," & vbCrLf & _
                "        any message that passes system policies will be automatically delivered to the mailbox" & vbCrLf & _
                "        rather than being added to the mailbox quarantine.</p>" & vbCrLf & _
                "    <h5 style=""font-size: 10pt; font-family: Verdana; background-color: #ffffff"">" & vbCrLf & _
                "        Adding a Mailbox</h5>" & vbCrLf & _
                "    <p style=""font-size: 10pt; font-family: Verdana; background-color: #ffffff"">" & vbCrLf & _
                "        To add a mailbox, enter the full mailbox name (e.g. sales@yourcompany.example) and press" & vbCrLf & _
                "        the Add button.</p>" & vbCrLf & _
                "    <h5 style=""font-size: 10pt; font-family: Verdana; background-color: #ffffff"">" & vbCrLf & _
                "        Removing a Mailbox</h5>" & vbCrLf & _
                "    <p style=""font-size: 10pt; font-family: Verdana; background-color: #ffffff"">" & vbCrLf & _
                "        To remove a mailbox, select a mailbox from the list and press the Remove button.&nbsp;" & vbCrLf & _
                "        The mailbox will be removed from the list, and will be given the <a href=""options.aspx"">" & vbCrLf & _
                "            site default settings</a> for quarantine deletion, email notification and" & vbCrLf & _
                "        other options.</p>" & vbCrLf & _
                "    <p class=""Hint"" style=""top: 0px"">" & vbCrLf & _
                "        <strong>Hint:</strong> An email address must already exist in SpamCenter before" & vbCrLf & _
                "        it can be excluded.</p>"
            ' Because this assignment comes last, the rendered text is the Localize1Resource1.Text
            ' resource for the current culture, not the markup above.
            ctrl.Text = System.Convert.ToString(Me.GetLocalResourceObject("Localize1Resource1.Text"), System.Globalization.CultureInfo.CurrentCulture)
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs when the master page fills ContentPlaceHolder1, and adds children in markup order:
        ''' leading whitespace, the localized text, then a line break.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim localize As System.Web.UI.WebControls.Localize = Me.__BuildControlLocalize1()
            parser.AddParsedSubObject(localize)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal __ctrl As admin_help_exclude_aspx)
            __ctrl.MasterPageFile = "~/help.master"
            __ctrl.Title = "Untitled Page"
            __ctrl.Culture = "auto"
            __ctrl.UICulture = "auto"
            __ctrl.EnableEventValidation = False
            ' Applies the automatic cultures now, so the title lookup at the end of this method
            ' reads the resource for the request's culture.
            Me.InitializeCulture()
            ' Only registers the template here; its content is built later, when the master page
            ' fills its ContentPlaceHolder1.
            Me.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
            __ctrl.Title = System.Convert.ToString(Me.GetLocalResourceObject("PageResource1.Title"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Enables request validation, so form, query string and cookie values are checked for
            ' markup when they are first read.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' The framework uses this fixed number to recognise the page type, for example in view
        ''' state checks; the managed and reports help pages return the same value.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 894176639
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
