Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class admin_help_options_aspx
    Inherits admin_help_options

    Private Shared initialized As Boolean
    Private Shared fileDependencies As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/help/options.aspx"
        If Not initialized Then
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/help/options.aspx"
            dependencies(1) = "~/help.master"
            dependencies(2) = "~/help.master.vb"
            dependencies(3) = "~/admin/help/options.aspx.vb"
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
            "        Site Options</h3>" & vbCrLf &
            "    <p>" & vbCrLf &
            "        This page allows you to manage the settings for your site," & vbCrLf &
            "        as well as create policies for users." & vbCrLf &
            "    </p>" & vbCrLf &
            "    <h5>" & vbCrLf &
            "        Domains</h5>" & vbCrLf &
            "    <p>" & vbCrLf &
            "        Each site consists of at least one Internet domain name that receives email.&nbsp; For example, a site could consist solely of your domain name, such as yourcompany.example.</p>" & vbCrLf &
            "    <p>" & vbCrLf &
            "        If you receive mail at multiple domain names, or at separate sub-domains (such as" & vbCrLf &
            "        us.yourcompany.example), you can include these in the same site, or create a new site and" & vbCrLf &
            "        manage them independently. SpamCenter Settings Administrators are responsible for creating" & vbCrLf &
            "        new sites.</p>" & vbCrLf &
            "    <ul>" & vbCrLf &
            "        <li><strong>Domain add/remove</strong> - To add a new domain name to your site, enter" & vbCrLf &
            "            the name and press the Add button.&nbsp; To remove a name, select the name and press" & vbCrLf &
            "            Remove. Each site must have at least one domain name associated with it.&nbsp;</li><li><strong>SpamCenter URL - </strong>enter the web path to the SpamCenter web, for" & vbCrLf &
            "            example, ""<strong>http://myserver/spamcenter""</strong>.&nbsp; This" & vbCrLf &
            "            setting is used in notification messages to users. </li>" & vbCrLf &
            "    </ul>" & vbCrLf &
            "    <h5>" & vbCrLf &
            "        Blocked Messages</h5>" & vbCrLf &
            "    <ul>" & vbCrLf &
            "        <li><strong>Delete email after N days</strong> - Enter the sitedefault value to use" & vbCrLf &
            "            for deleting blocked messages. Unless overridden by users, messages will be deleted" & vbCrLf &
            "            after this number of days. </li>" & vbCrLf &
            "        <li><strong>Allow users to set retention time</strong> - Check this box if you wish" & vbCrLf &
            "            to allow users to set their own deletion schedule. </li>" & vbCrLf &
            "        <li><strong>Maximum days</strong> - If you allow users to set their own deletion interval," & vbCrLf &
            "            choose the maximum number of days that they should be able to choose.<br />" & vbCrLf &
            "        </li>" & vbCrLf &
            "        <li><strong>Delete email with SCL greater than</strong> - If you choose, the system" & vbCrLf &
            "            will automatically delete mail based on SCL value. Enter the value that you wish" & vbCrLf &
            "            to use for this process.&nbsp; Entering a value of 9 will delete no messages. </li>" & vbCrLf &
            "        <li><strong>Allow users to set personal SCL value</strong> - If you choose, users can" & vbCrLf &
            "            set their own value that may be lower than the system value.&nbsp; The cannot set" & vbCrLf &
            "            a value higher than the system default, however. Check this box to allow them to" & vbCrLf &
            "            set their own values. </li>" & vbCrLf &
            "        <li><strong>Minimum SCL setting</strong> - If you choose to allow users to set their" & vbCrLf &
            "            own SCL values for email deletion, you may want to set a minimum level.&nbsp; Enter" & vbCrLf &
            "            the lowest level that users should be able to set in their personal options.</li><li><strong>Allow users to view images in blocked messages</strong> - When viewing messages" & vbCrLf &
            "            in a quarantine, messages are initially shown with images removed for security purposes." & vbCrLf &
            "            If you choose, you can allow users to view messages with images enabled.</li></ul>" & vbCrLf &
            "    <p class=""Hint""> " & vbCrLf &
            "        <strong>Hint</strong> -" & vbCrLf &
            "        Viewing messages with images enabled may send ""spam beacons"" back to spam senders," & vbCrLf &
            "        validating an email address as ""live"".<br />" & vbCrLf &
            "    </p>" & vbCrLf &
            "        <h5>" & vbCrLf &
            "            Notifications</h5>" & vbCrLf &
            "    <p>" & vbCrLf &
            "        Notifications are email messages that are sent to users describing the new arrivals" & vbCrLf &
            "        to their SpamCenter quarantine.</p>" & vbCrLf &
            "    <ul>" & vbCrLf &
            "        <li><strong>Deliver list of blocked email every N days</strong> - Enter the site default" & vbCrLf &
            "            value to use for delivering notifications to users of the mail in their quarantine.&nbsp;" & vbCrLf &
            "            The default is 1, which means to deliver a message every day. </li>" & vbCrLf &
            "        <li><strong>Allow users to choose email frequency</strong> - Check this box if you wish" & vbCrLf &
            "            to allow users to set their own notification delivery schedule.&nbsp; The maximum" & vbCrLf &
            "            value they will be able to set is determined by their spam settings. </li>" & vbCrLf &
            "        <li><strong>Include subject lines from spam</strong> - Check this box if you wish to" & vbCrLf &
            "            include the subject lines from the spam messages in the notification message.&nbsp;" & vbCrLf &
            "            Spam subject lines can contain offensive words and phrases, which some users may" & vbCrLf &
            "            find objectionable.&nbsp; Also, the notification email that contains a list of these" & vbCrLf &
            "            spam subject lines may be inadvertently blocked by spam filters at some point before" & vbCrLf &
            "            it is delivered. </li>" & vbCrLf &
            "        <li><strong>Address used to send notifications</strong> - Enter the ""from"" address used" & vbCrLf &
            "            to create user email messages and notifications</li></ul>"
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

    Private Sub BuildControlTree(ByVal pageControl As admin_help_options_aspx)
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
