' Builds the license help page, which uses ~/help.master and fills its ContentPlaceHolder1 with a
' single Localize control. Both the visible text and the page title come from local resources,
' replacing the literal values assigned first. The shared flag caches the dependency list once per
' type, and SupportAutoEvents is off, as on the other pages shown.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class system_help_license_aspx
        Inherits Global.system_help_license
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Guards one-time creation of the shared dependency object; later instances skip the block
        ''' in the constructor.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/system/help/license.aspx"
            If Not __initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/system/help/license.aspx"
                dependencies(1) = "~/help.master"
                dependencies(2) = "~/help.master.vb"
                dependencies(3) = "~/system/help/license.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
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
            ctrl.Text = "<h3>" & vbCrLf & "    SpamCenter Licenses</h3>" & vbCrLf & "    "
            ' This overwrites the literal assigned just above, so the displayed heading is always
            ' the "Localize1Resource1.Text" resource for the current UI culture.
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

        Private Sub __BuildControlTree(ByVal page As system_help_license_aspx)
            page.MasterPageFile = "~/help.master"
            page.Title = "Untitled Page"
            ' "auto" picks the culture from the browser; InitializeCulture below applies it before
            ' the resource lookup at the end of this method.
            page.Culture = "auto"
            page.UICulture = "auto"
            page.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = page
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
            ' Runs after the template is registered and replaces "Untitled Page" with the
            ' localized title.
            page.Title = System.Convert.ToString(Me.GetLocalResourceObject("PageResource1.Title"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for this request's input collections.
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return -1107864534
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
