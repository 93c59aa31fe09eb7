Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class admin_help_mailboxes_aspx
    Inherits admin_help_mailboxes

    Private Shared initialized As Boolean
    Private Shared fileDependencies As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/help/mailboxes.aspx"
        If Not initialized Then
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/help/mailboxes.aspx"
            dependencies(1) = "~/help.master"
            dependencies(2) = "~/help.master.vb"
            dependencies(3) = "~/admin/help/mailboxes.aspx.vb"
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
            "        View Mailboxes</h3>" & vbCrLf &
            "    This page provides a listing of all of the mailboxes that are active within your" & vbCrLf &
            "    site, including their last Login or Activity date, and the last time they received" & vbCrLf &
            "    a SpamCenter Update.<br />" & vbCrLf &
            "    <br />" & vbCrLf &
            "    <ul>" & vbCrLf &
            "        <li>To view the contents of a mailbox's quarantine, click the mailbox name.</li><li>To review or change a mailbox's settings, click the ""Settings"" link in the Actions column.</li><li>To delete a mailbox from SpamCenter, click the ""Delete"" link in the Actions column.</li></ul>" & vbCrLf &
            "    <p class=""Hint"">" & vbCrLf &
            "        <b>Warning</b> - Deleting a mailbox will remove the mailbox, along with all of the mailbox's" & vbCrLf &
            "        blocked messages. There is no way to recover from this action.</p>" & vbCrLf &
            "    <p>" & vbCrLf &
            "        Even if you delete a mailbox, it may be recreated later by the system:</p>" & vbCrLf &
            "    <ul>" & vbCrLf &
            "        <li>if a user logs into" & vbCrLf &
            "        SpamCenter in the future using that email address</li><li>if a spam message arrives for that mailbox and the address is validated by Active Directory</li></ul>" & vbCrLf &
            "    <br />" & vbCrLf &
            "    <br />"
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

    Private Sub BuildControlTree(ByVal pageControl As admin_help_mailboxes_aspx)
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
