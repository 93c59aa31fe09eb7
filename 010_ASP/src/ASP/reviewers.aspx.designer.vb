Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class admin_help_reviewers_aspx
    Inherits admin_help_reviewers

    Private Shared initialized As Boolean
    Private Shared fileDependencies As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/help/reviewers.aspx"
        If Not initialized Then
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/help/reviewers.aspx"
            dependencies(1) = "~/help.master"
            dependencies(2) = "~/help.master.vb"
            dependencies(3) = "~/admin/help/reviewers.aspx.vb"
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
        localizeControl.Text = vbCrLf &
            "    <h3>" & vbCrLf &
            "        Reviewer Role</h3>" & vbCrLf &
            "    <p>" & vbCrLf &
            "        <b>Reviewer:</b> This role allows the user to review the blocked messages for any quarantine their site, much as an administrator does. " & vbCrLf &
            "        However, this role does not have any ability to change site settings, including Site Safe Lists or Site Blocked Lists. " & vbCrLf &
            "        The reviewer role would be given to a helpdesk technician, or perhaps to a trusted administrative assistant.</p>" & vbCrLf &
            "    "
        localizeControl.Text = Convert.ToString(GetLocalResourceObject("Localize1Resource1.Text"), System.Globalization.CultureInfo.CurrentCulture)
        Return localizeControl
    End Function

    Private Sub BuildControlContent1(ByVal container As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        Dim localizeControl As System.Web.UI.WebControls.Localize = BuildControlLocalize1()
        parser.AddParsedSubObject(localizeControl)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    Private Sub BuildControlTree(ByVal pageControl As admin_help_reviewers_aspx)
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
