' Builds the help page about Settings Administrators with the same structure as the license help
' page: ~/help.master as master, one content template for ContentPlaceHolder1, and a Localize
' control as its only server control. The long inline HTML and the hard-coded title are both
' replaced by local resource values while the tree is built. Because of this, changing the visible
' text means changing those resource entries. The dependency list is cached once per type through
' the shared flag.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class system_help_superadmins_aspx
        Inherits Global.system_help_superadmins
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across instances, so only the first construction builds the four-entry dependency
        ''' list.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/system/help/superadmins.aspx"
            If Not __initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/system/help/superadmins.aspx"
                dependencies(1) = "~/system/help/superadmins.aspx.vb"
                dependencies(2) = "~/help.master"
                dependencies(3) = "~/help.master.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Set on every construction, unlike the cached dependencies.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function __BuildControlLocalize1() As System.Web.UI.WebControls.Localize
            Dim ctrl As System.Web.UI.WebControls.Localize = New System.Web.UI.WebControls.Localize()
            Me.Localize1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Localize1"
            ' Only an initial value: the next assignment replaces this whole block with the
            ' "Localize1Resource1.Text" resource, so this HTML is not what renders.
            ctrl.Text = "<h3>" & vbCrLf & "    Manage Settings Administrators" & vbCrLf & "</h3>" & vbCrLf & _
                "<p>Settings Administrators are the highest level of SpamCenter administrator. They are also also referred to as ""SuperAdmins""." & vbCrLf & "</p>" & vbCrLf & _
                "<p>Settings Administrators can create and delete SpamCenter <a href=""../../admin/help/site.aspx"">" & vbCrLf & _
                "        sites</a>, as well as manage settings and policies in any site. In addition, " & vbCrLf & _
                "they can manage the overall operation of Spamcenter by managing the <a href=""options.aspx"">" & vbCrLf & _
                "        System Settings</a>.</p>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        There must always be at least one Settings Administrator. A Settings Administrator" & vbCrLf & _
                "        can add other Settings Administrators to the system.&nbsp; The email address used" & vbCrLf & _
                "        for a Settings Administrator must be supported within one of the existing SpamCenter" & vbCrLf & _
                "        sites. If the mail address does not exist within SpamCenter, it will be created.</p>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        To add a new Settings Administrator, type in an email address and press the Add" & vbCrLf & _
                "        button.</p>" & vbCrLf & _
                "    <p>" & vbCrLf & _
                "        To remove a Settings Administrator, select the email address and press the Remove" & vbCrLf & _
                "        button.</p>" & vbCrLf
            ' The resource object is converted to text with CurrentCulture, after
            ' InitializeCulture has already set the culture in __BuildControlTree.
            ctrl.Text = System.Convert.ToString(Me.GetLocalResourceObject("Localize1Resource1.Text"), System.Globalization.CultureInfo.CurrentCulture)
            Return ctrl
        End Function

        Private Sub __BuildControlContent1(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            Dim localize As System.Web.UI.WebControls.Localize = Me.__BuildControlLocalize1()
            parser.AddParsedSubObject(localize)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal page As system_help_superadmins_aspx)
            page.MasterPageFile = "~/help.master"
            page.Title = "Welrarel SpamCenter :: SettingsAdministrators"
            page.Culture = "auto"
            page.UICulture = "auto"
            page.EnableEventValidation = False
            ' Applies the "auto" culture before the content template runs and before the title
            ' lookup below, so both resources resolve for the browser's language.
            Me.InitializeCulture()
            Me.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = page
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
            ' Replaces the hard-coded title set above with the "PageResource1.Title" resource.
            page.Title = System.Convert.ToString(Me.GetLocalResourceObject("PageResource1.Title"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Request validation is enabled once the tree and dependencies are in place.
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value for this page type, distinct from the other page classes shown.
            Return 894176639
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
