Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class user_help_viewmsg_aspx
    Inherits user_help_viewmsg
    Implements System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __fileDependencies As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/user/help/viewmsg.aspx"
        If Not __initialized Then
            Dim dependencies(3) As String
            dependencies(0) = "~/user/help/viewmsg.aspx"
            dependencies(1) = "~/help.master"
            dependencies(2) = "~/help.master.vb"
            dependencies(3) = "~/user/help/viewmsg.aspx.vb"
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
            "    <p class=""Hint"">When you first view a message, all images and scripts in the message are disabled in order to protect your security. Images will be replaced by the text ""[Image]"" to let you know that an image had been blocked." & vbCrLf & _
            "    If you choose, you can restore the message to its original state by pressing the ""Show Images"" button. This may allow spammers to verify that your address is valid, so your administrator may have disabled this feature." & vbCrLf & _
            "    </p>" & vbCrLf & _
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

    Private Sub __BuildControlTree(ByVal __ctrl As user_help_viewmsg_aspx)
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
