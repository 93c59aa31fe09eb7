Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class admin_help_safelist_aspx
    Inherits admin_help_safelist

    Private Shared initialized As Boolean
    Private Shared fileDependencies As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/help/safelist.aspx"
        If Not initialized Then
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/help/safelist.aspx"
            dependencies(1) = "~/help.master"
            dependencies(2) = "~/help.master.vb"
            dependencies(3) = "~/admin/help/safelist.aspx.vb"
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
            "        Site Safe Lists</h3>" & vbCrLf &
            "    <p>" & vbCrLf &
            "        This page allows you to manage the <a href=""site.aspx"">site's</a> Site Safe Lists. As messages arrive" & vbCrLf &
            "        in the SpamCenter, they are first checked against the site-wide" & vbCrLf &
            "        Blocked Lists" & vbCrLf &
            "        and Safe Lists, which are maintained by the site administrator.&nbsp; After" & vbCrLf &
            "        that, messages are checked against user's personal lists.</p>" & vbCrLf &
            "    <h5>" & vbCrLf &
            "        Adding a Safe Phrase</h5>" & vbCrLf &
            "    <p>" & vbCrLf &
            "        A Safe Phrase is any phrase that commonly appears in messages that you want to receive." & vbCrLf &
            "        An example phrase might be ""Monthly Newsletter"", which would match all messages" & vbCrLf &
            "        that included this phrase in their subject line.</p>" & vbCrLf &
            "    <p>" & vbCrLf &
            "        To add a phrase, click on the Safe Subject List tab and enter the phrase in the" & vbCrLf &
            "        text box.&nbsp; Then press the Add button.</p>" & vbCrLf &
            "    <p>" & vbCrLf &
            "        A phrase is not case sensitive.</p>    " & vbCrLf &
            "    <br />" & vbCrLf &
            "    <p>" & vbCrLf &
            "        The Safe Sender list contains those email addresses or domains that you would like" & vbCrLf &
            "        to have automatically delivered to your inbox. Even if a message from a Safe Sender" & vbCrLf &
            "        is assigned a high score by the Exchange spam system, it will be automatically delivered" & vbCrLf &
            "        to your inbox with no delay. This is particularly useful for newsletters or other" & vbCrLf &
            "        messages that somewhat like spam to the Exchange spam system, but are in fact messages" & vbCrLf &
            "        from senders that you’d like to receive." & vbCrLf &
            "    </p>" & vbCrLf &
            "    " & vbCrLf &
            "    <h5>" & vbCrLf &
            "        Adding a Safe Sender" & vbCrLf &
            "    </h5>" & vbCrLf &
            "    <p>" & vbCrLf &
            "        To add an individual address (like ‘info@yourcompany.example’) to the Safe Sender list, type" & vbCrLf &
            "        in that address and press the ""Add Address"" button. Mail originating from that email" & vbCrLf &
            "        address will now be delivered to your inbox. To certify an entire domain, type in" & vbCrLf &
            "        the domain name (like ‘yourcompany.example’) and press the Add Address button. All main originating" & vbCrLf &
            "        from that domain will now be delivered to your inbox." & vbCrLf &
            "    </p>" & vbCrLf &
            "    <h5>" & vbCrLf &
            "        Removing an Entry</h5>" & vbCrLf &
            "    <p>" & vbCrLf &
            "        If you wish to remove an entry from the Safe Sender or Safe Subject List, select" & vbCrLf &
            "        the entry and press the ""Remove"" button. This change will take effect immediately.</p>" & vbCrLf &
            "    " & vbCrLf &
            "        <p class=""Hint"">" & vbCrLf &
            "            <strong>Hint:</strong> Because Outlook 2003 also has some anti-spam features, the message" & vbCrLf &
            "            may be delivered to a user's ""Junk Mail"" folder, rather than their Inbox. This is" & vbCrLf &
            "            because the message was originally assigned a high Spam Score by Exchange, and Outlook" & vbCrLf &
            "            rules place it into the Junk Mail folder.</p>" & vbCrLf &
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

    Private Sub BuildControlTree(ByVal pageControl As admin_help_safelist_aspx)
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
        Return 894176639
    End Function

    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
