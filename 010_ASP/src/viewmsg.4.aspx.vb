' Serves the admin help page for message preview, which covers deleting and releasing messages,
' the sender-list actions and the image blocking shown in previews. Its code-behind derives
' straight from System.Web.UI.Page. The handler subclass caches four dependency paths on first
' construction and builds a tree based on the master page during FrameworkInitialize. That tree
' places one resource-backed Localize control into ContentPlaceHolder1. The culture is resolved
' from the request before the title resource is read.
Imports SpamCenter.Common.ExchangeObjects
Imports SpamCenter.Common.Administration
Imports SpamCenter.Common
Imports SpamCenter.Common.Reporting
Imports System.Data.SqlClient
Imports SpamCenter.Common.Data

Partial Public Class admin_help_viewmsg
    Inherits System.Web.UI.Page

End Class

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class admin_help_viewmsg_aspx
        Inherits Global.admin_help_viewmsg
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Guard for the one-time dependency setup; it is shared by all instances of this page
        ''' type.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Runs on each request: sets the virtual path, builds the shared dependency list only the
        ''' first time, then raises the script timeout.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/help/viewmsg.aspx"
            If Not __initialized Then
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/help/viewmsg.aspx"
                dependencies(1) = "~/help.master"
                dependencies(2) = "~/help.master.vb"
                dependencies(3) = "~/admin/help/viewmsg.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Same 30,000,000-second timeout as the other help pages, assigned on each
            ' construction.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Creates the preview help control, registers it as Localize1 and sets its ID, text and
        ''' template owner before handing it back.
        ''' </summary>
        Private Function __BuildControlLocalize1() As System.Web.UI.WebControls.Localize
            Dim ctrl As New System.Web.UI.WebControls.Localize()
            Me.Localize1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Localize1"
            ' Inline help markup; the resource assignment that follows replaces it in the rendered
            ' page.
            ctrl.Text = "<h3>" & vbCrLf & _
                "        Message Preview</h3>" & vbCrLf & _
                "    The message preview feature allows you to inspect a message to determine if the" & vbCrLf & _
                "    message is spam or legitimate email.<br />" & vbCrLf & _
                "    <br />" & vbCrLf & _
                "    <ul>" & vbCrLf & _
                "        <li>If the message is spam, you can delete it and return to the <a href=""MyQuarantine.aspx"">" & vbCrLf & _
                "            My Blocked Messages</a> area.</li><li>If the message is legitimate, you can release the message and have it delivered" & vbCrLf & _
                "            to your Exchange inbox.</li><li>You can also add a message sender to your <a href=""safelist.aspx"">Safe Sender List</a>," & vbCrLf & _
                "            or your <a href=""blockedlist.aspx"">Blocked Sender List</a>, by selecting an option" & vbCrLf & _
                "            from the Actions menu.</li></ul>" & vbCrLf & _
                "    <p class=""Hint"">" & vbCrLf & _
                "        When you first view a message, all images and scripts in the message are disabled" & vbCrLf & _
                "        in order to protect your security. Images will be replaced by the text ""[Image]""" & vbCrLf & _
                "        to let you know that an image had been blocked. If you choose, you can restore the" & vbCrLf & _
                "        message to its original state by pressing the ""Show Images"" button. However, this may allow" & vbCrLf & _
                "        spammers to verify that the recipient's email address is valid, so you may choose to <a href=""options.aspx"">disable this option</a> for your users." & vbCrLf & _
                "    </p>" & vbCrLf & _
                "    "
            ' For a culture that has its own resource file, this yields that culture's text;
            ' otherwise the framework's resource fallback applies.
            ctrl.Text = System.Convert.ToString(Me.GetLocalResourceObject("Localize1Resource1.Text"), System.Globalization.CultureInfo.CurrentCulture)
            Return ctrl
        End Function

        ''' <summary>
        ''' Called with the placeholder container as __ctrl, not the page, so the children go into
        ''' that container.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim localize As System.Web.UI.WebControls.Localize = Me.__BuildControlLocalize1()
            parser.AddParsedSubObject(localize)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal __ctrl As admin_help_viewmsg_aspx)
            __ctrl.MasterPageFile = "~/help.master"
            __ctrl.Title = "Untitled Page"
            ' With auto, Culture follows the first language in the request's Accept-Language
            ' header.
            __ctrl.Culture = "auto"
            __ctrl.UICulture = "auto"
            __ctrl.EnableEventValidation = False
            ' Registers the template under the master's placeholder ID; the ID must match a
            ' ContentPlaceHolder in help.master, or the page fails to load.
            Me.InitializeCulture()
            Me.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
            ' Final title from PageResource1.Title; a missing value would leave the title empty
            ' rather than Untitled Page.
            __ctrl.Title = System.Convert.ToString(Me.GetLocalResourceObject("PageResource1.Title"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Builds the tree on this instance, after base setup and before the dependencies and
            ' validation are added.
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Request validation is turned on here even though event validation was switched off
            ' in the tree.
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            ' Differs from the constant in the other three help pages; the framework treats it as
            ' this type's identifier.
            Return -1107864534
        End Function

        ''' <summary>
        ''' Standard handler entry that forwards to the base page lifecycle.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
