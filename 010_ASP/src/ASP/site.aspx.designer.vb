Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class admin_help_site_aspx
    Inherits admin_help_site

    Private Shared initialized As Boolean
    Private Shared fileDependencies As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/help/site.aspx"
        If Not initialized Then
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/help/site.aspx"
            dependencies(1) = "~/help.master"
            dependencies(2) = "~/help.master.vb"
            dependencies(3) = "~/admin/help/site.aspx.vb"
            fileDependencies = GetWrappedFileDependencies(dependencies)
            initialized = True
        End If
        Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Private Function BuildControlLocalize1() As System.Web.UI.WebControls.Localize
        Dim localizeControl As New System.Web.UI.WebControls.Localize()
        Localize1 = localizeControl
        localizeControl.TemplateControl = Me
        localizeControl.ID = "Localize1"
        localizeControl.Text = "<h3>" & vbCrLf &
            "        What Is A Site?</h3>" & vbCrLf &
            "    A site is a logical grouping of SpamCenter users and policies." & vbCrLf &
            "Site can be managed independently, and can have their own set of administrators" & vbCrLf &
            "    and site settings. " & vbCrLf &
            "    <br />" & vbCrLf &
            "    <br />" & vbCrLf &
            "    For example, one site can have Active Directory authentication," & vbCrLf &
            "    while another site can use SpamCenter authentication. One site can be set to automatically" & vbCrLf &
            "    delete spam after 7 days, while a different site may delete spam after 30 days." & vbCrLf &
            "    <br />" & vbCrLf &
            "    <br />" & vbCrLf &
            "    Each site consists of at least one Internet domain name that receives email. For" & vbCrLf &
            "    example, a site could consist solely of your domain name, such as yourcompany.example. If" & vbCrLf &
            "    you receive mail at multiple domain names, or at separate sub-domains (such as us.yourcompany.example" & vbCrLf &
            "    and uk.yourcompany.example)," & vbCrLf &
            "    you can include these in the same site, or create a new site and manage them independently.<br />" & vbCrLf &
            "    <br />" & vbCrLf &
            "    If you only receive mail on one domain (for example, yourcompany.example), you may only create" & vbCrLf &
            "    a single site.<br />" & vbCrLf &
            "    <br />" & vbCrLf &
            "    Sites are created and managed by SpamCenter Settings Administrators." & vbCrLf &
            "    "
        localizeControl.Text = Convert.ToString(GetLocalResourceObject("Localize1Resource1.Text"), System.Globalization.CultureInfo.CurrentCulture)
        Return localizeControl
    End Function

    Private Sub BuildControlContent1(ByVal container As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim localizeControl As System.Web.UI.WebControls.Localize = BuildControlLocalize1()
        parser.AddParsedSubObject(localizeControl)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    Private Sub BuildControlTree(ByVal pageControl As admin_help_site_aspx)
        pageControl.MasterPageFile = "~/help.master"
        pageControl.Title = "Untitled Page"
        pageControl.Culture = "auto"
        pageControl.UICulture = "auto"
        pageControl.EnableEventValidation = False
        InitializeCulture()
        AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(AddressOf BuildControlContent1))
        Dim parser As System.Web.UI.IParserAccessor = pageControl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        pageControl.Title = Convert.ToString(GetLocalResourceObject("PageResource1.Title"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
        AddWrappedFileDependencies(fileDependencies)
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
