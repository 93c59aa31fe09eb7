Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class user_help_blockedlist_aspx
    Inherits user_help_blockedlist
    Implements System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __fileDependencies As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/user/help/blockedlist.aspx"
        If Not __initialized Then
            Dim dependencies(3) As String
            dependencies(0) = "~/user/help/blockedlist.aspx"
            dependencies(1) = "~/help.master"
            dependencies(2) = "~/help.master.vb"
            dependencies(3) = "~/user/help/blockedlist.aspx.vb"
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
            "        My Blocked List</h3>" & vbCrLf & _
            "    <p>" & vbCrLf & _
            "        The My Blocked Lists page allows you to add criteria that they will use to block messages" & vbCrLf & _
            "        from appearing in their quarantine. Instead, Welrarel SpamCenter will automatically" & vbCrLf & _
            "        delete these messages as they arrive. These criteria can include a phrase to search" & vbCrLf & _
            "        for in the message subject, or the sender's email address or domain." & vbCrLf & _
            "    </p>" & vbCrLf & _
            "    <h5>" & vbCrLf & _
            "        Adding a Blocked Phrase</h5>" & vbCrLf & _
            "    <p>" & vbCrLf & _
            "        The phrases that you enter are compared with the message's subject." & vbCrLf & _
            "        If there is a match, the message is deleted." & vbCrLf & _
            "        Phrases are not case sensitive, and the phrase can appear anywhere in the subject" & vbCrLf & _
            "        line. Entering the phrase ""spam"" will match the following message subject lines:</p>" & vbCrLf & _
            "    <ul>" & vbCrLf & _
            "        <li><strong>Spam</strong> can make you millions</li><li>How to be a <strong>spam</strong>mer</li><li>Don't you like <strong>SPAM</strong>?</li></ul>" & vbCrLf & _
            "    <p class=""Hint"">" & vbCrLf & _
            "        <strong>Hint:</strong> Spammers frequently use a part of your email address in the" & vbCrLf & _
            "        message subject line." & vbCrLf & vbCrLf & _
            "        For example, if your email address is 'jdoe@example.com', they will frequently" & vbCrLf & _
            "        include the phrase 'jdoe' in the subject." & vbCrLf & vbCrLf & _
            "        Blocking the first portion of your email address is usually a good idea.</p>" & vbCrLf & _
            "    <h5 class=""Note"" dir=""ltr"">" & vbCrLf & _
            "        Adding a Blocked Sender</h5>" & vbCrLf & _
            "    <ul>" & vbCrLf & _
            "        <li>To add an individual address (like ‘spammer@spammer.com’) to the Blocked Sender" & vbCrLf & _
            "            List, type in that address and press the ""Add Address"" button. Mail originating" & vbCrLf & _
            "            from that email address will not appear in your quarantine. </li>" & vbCrLf & _
            "        <li>To block an entire domain, type in the domain name (like ‘spammer.com’) and press" & vbCrLf & _
            "            the Add Address button. All main originating from that domain will now be blocked." & vbCrLf & _
            "        </li>" & vbCrLf & _
            "    </ul>" & vbCrLf & _
            "    <p class=""Hint"">" & vbCrLf & _
            "        <strong class="".Note"">Hint:</strong> Spammers frequently change their ""From"" address." & vbCrLf & _
            "        Blocking an email address or a domain will not prevent you from receiving spam." & vbCrLf & _
            "    </p>" & vbCrLf & _
            "    <br />" & vbCrLf & _
            "    <p class=""Hint"" dir=""ltr"" style=""margin-right: 0px"">" & vbCrLf & _
            "        <strong class="".Note"">Hint:</strong> Adding an entry to the Blocked Sender List" & vbCrLf & _
            "        will only block the message if it is first assigned a high score by the Exchange" & vbCrLf & _
            "        spam system. Messages with low spam scores will not be received by Welrarel SpamCenter." & vbCrLf & _
            "        Because of this, they cannot be blocked by SpamCenter alone. See your administrator" & vbCrLf & _
            "        if you need to permanently block a domain." & vbCrLf & _
            "    </p>" & vbCrLf & _
            "    <h5>" & vbCrLf & _
            "        Removing an item&nbsp; from the Blocked list" & vbCrLf & _
            "    </h5>" & vbCrLf & _
            "    <p>" & vbCrLf & _
            "        If you wish to remove an entry from the Blocked Sender List, select the entry and" & vbCrLf & _
            "        press the ""Remove"" button." & vbCrLf & _
            "    </p>" & vbCrLf & _
            "    <h5>" & vbCrLf & _
            "        Viewing Other Accounts" & vbCrLf & _
            "    </h5>" & vbCrLf & _
            "    <p>" & vbCrLf & _
            "        By default, you will be able to change the Blocked Sender List for your email address." & vbCrLf & _
            "        However if you have been authorized to manage other email addresses, you can use" & vbCrLf & _
            "        the drop down menu to change email accounts. Any changes you make will now be applied" & vbCrLf & _
            "        to that email address" & vbCrLf & _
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

    Private Sub __BuildControlTree(ByVal __ctrl As user_help_blockedlist_aspx)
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
        Return 894176639
    End Function

    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
