' Serves a help page that explains how users list senders, domains and subject phrases whose mail
' goes straight to the inbox. The partial class derives from BasePage and adds no members, so the
' ASP class supplies the page's own behaviour. Its constructor fixes the virtual path and script
' timeout and, on the first construction, wraps four dependency files into shared fields.
' FrameworkInitialize builds the tree, attaches those dependencies and enables request validation.
' The tree fills help.master's ContentPlaceHolder1 with one Localize control. That control's text
' and the page title are read from local resources after the culture is taken from the browser.
Public Partial Class user_help_safelist
    Inherits BasePage

End Class

Namespace ASP
    ''' <summary>
    ''' This derives from user_help_safelist and therefore from BasePage, unlike the default help
    ''' page, which derives directly from Page.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class user_help_safelist_aspx
        Inherits Global.user_help_safelist
        Implements System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Each construction sets the per-request values. Only the first construction also builds
        ''' the shared dependency list.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/user/help/safelist.aspx"
            If Not __initialized Then
                ' There are four paths, 0 to 3: this page's markup and code file, then help.master
                ' and its code file. The list is attached to the page in FrameworkInitialize.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/user/help/safelist.aspx"
                dependencies(1) = "~/help.master"
                dependencies(2) = "~/help.master.vb"
                dependencies(3) = "~/user/help/safelist.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' About 347 days expressed in seconds, reset on every construction.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                ' With name-based wiring off, any Page_Load added to user_help_safelist would need
                ' a Handles clause, as the change-password page uses.
                Return False
            End Get
        End Property

        Private Function __BuildControlLocalize1() As System.Web.UI.WebControls.Localize
            Dim ctrl As System.Web.UI.WebControls.Localize = New System.Web.UI.WebControls.Localize()
            Me.Localize1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Localize1"
            ' This is the markup copy of the help text. The next assignment replaces it with
            ' Localize1Resource1.Text from the page's resources, so translations and edits belong
            ' there.
            ctrl.Text = "<h3>" & vbCrLf & _
                "        My Safe Lists</h3>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        The My Safe Lists page contains ways to identify email messages that you would like to" & vbCrLf & _
                "        have automatically delivered to your inbox. Even if a message is assigned a high" & vbCrLf & _
                "        score by the Exchange spam system, it will be automatically delivered to your inbox" & vbCrLf & _
                "        with no delay. This is particularly useful for newsletters or other messages that" & vbCrLf & _
                "        look like spam to the Exchange spam system, but are in fact messages that you would" & vbCrLf & _
                "        like to receive.</p>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        A My Safe List can include phrases that are compared against the message's subject" & vbCrLf & _
                "        line, as well as lists of email addresses and domains that you trust." & vbCrLf & _
                "    </p>" & vbCrLf & _
                "    <h5>" & vbCrLf & _
                "        Adding a Safe Phrase</h5>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        A Safe Phrase is any phrase that commonly appears in messages that you want to receive." & vbCrLf & _
                "        An example phrase might be ""Monthly Newsletter"", which would match all messages" & vbCrLf & _
                "        that included this phrase in their subject line.</p>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        To add a phrase, click on the Safe Subject List tab and enter the phrase in the" & vbCrLf & _
                "        text box.&nbsp; Then press the Add button.</p>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        A phrase is not case sensitive.</p>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        &nbsp;</p>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "    </p>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        <strong>Adding a Safe Sender</strong></p>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        To add an individual address (like ‘info@welrarel.example’) to the Safe Sender list, type" & vbCrLf & _
                "        in that address and press the ""Add Address"" button. Mail originating from that email" & vbCrLf & _
                "        address will now be delivered to your inbox. To certify an entire domain, type in" & vbCrLf & _
                "        the domain name (like ‘welrarel.example’) and press the Add Address button. All main originating" & vbCrLf & _
                "        from that domain will now be delivered to your inbox." & vbCrLf & _
                "    </p>" & vbCrLf & _
                "    <h5>" & vbCrLf & _
                "        Removing an Entry</h5>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        If you wish to remove an entry from the Safe Sender or Safe Subject List, select the entry and press" & vbCrLf & _
                "        the ""Remove"" button. This change will take effect immediately.</p>" & vbCrLf & _
                "    <h5>" & vbCrLf & _
                "        Viewing Other Accounts" & vbCrLf & _
                "    </h5>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        By default, you will be able to change the Safe Sender List for your email address." & vbCrLf & _
                "        However if you have been authorized to manage other email addresses, you can use" & vbCrLf & _
                "        the drop down menu to change email accounts. Any changes you make will now be applied" & vbCrLf & _
                "        to that email address.</p>" & vbCrLf & _
                "    <p class=""Hint"">" & vbCrLf & _
                "        <strong>Hint:</strong> Because Outlook 2003 also has anti-spam features, the message" & vbCrLf & _
                "        may be delivered to your ""Junk Mail"" folder, rather than your Inbox. This is because" & vbCrLf & _
                "        the message looks like spam to Outlook as well." & vbCrLf & _
                "    </p>" & vbCrLf & _
                "    "
            ctrl.Text = System.Convert.ToString(Me.GetLocalResourceObject("Localize1Resource1.Text"), System.Globalization.CultureInfo.CurrentCulture)
            Return ctrl
        End Function

        ''' <summary>
        ''' Places the Localize control between an indented line break and a closing line break,
        ''' matching the spacing written in the markup.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim localize As System.Web.UI.WebControls.Localize = Me.__BuildControlLocalize1()
            parser.AddParsedSubObject(localize)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal __ctrl As user_help_safelist_aspx)
            __ctrl.MasterPageFile = "~/help.master"
            ' The placeholder title and the culture settings come before InitializeCulture, so the
            ' browser's culture is in force before PageResource1.Title replaces the title at the
            ' end of this method.
            __ctrl.Title = "Untitled Page"
            __ctrl.Culture = "auto"
            __ctrl.UICulture = "auto"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            ' The template key must equal a ContentPlaceHolder ID in help.master. The builder runs
            ' only when the master page instantiates that placeholder.
            Me.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
            __ctrl.Title = System.Convert.ToString(Me.GetLocalResourceObject("PageResource1.Title"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' The order matters here. The tree must exist before the dependencies are attached and
        ''' before later lifecycle stages, and validation is enabled last so that it covers input
        ''' read during the rest of the request.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return 894176639
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
