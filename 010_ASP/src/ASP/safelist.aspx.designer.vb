Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class admin_safelist_aspx
        Inherits admin_safelist
        Implements System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/admin/safelist.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(9) As String
                dependencies(0) = "~/controls/ctl_sites.ascx"
                dependencies(1) = "~/controls/ctl_sites.ascx.vb"
                dependencies(2) = "~/admin/safelist.aspx.vb"
                dependencies(3) = "~/controls/admin.ascx.vb"
                dependencies(4) = "~/controls/admin.ascx"
                dependencies(5) = "~/controls/safelist.ascx.vb"
                dependencies(6) = "~/master.master"
                dependencies(7) = "~/controls/safelist.ascx"
                dependencies(8) = "~/master.master.vb"
                dependencies(9) = "~/admin/safelist.aspx"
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

        Private Function __BuildControlAdmin1() As controls_admin_ascx
            Dim ctrl As New controls_admin_ascx()
            Me.Admin1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Admin1"
            Return ctrl
        End Function

        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim admin As controls_admin_ascx = Me.__BuildControlAdmin1()
            parser.AddParsedSubObject(admin)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Function __BuildControlPageTitle() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            Me.PageTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PageTitle"
            ctrl.Text = "Site Safe Lists"
            Return ctrl
        End Function

        Private Function __BuildControlCtl_sites1() As controls_ctl_sites_ascx
            Dim ctrl As New controls_ctl_sites_ascx()
            Me.Ctl_sites1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Ctl_sites1"
            Return ctrl
        End Function

        Private Function __BuildControlHelpButton() As System.Web.UI.WebControls.ImageButton
            Dim ctrl As New System.Web.UI.WebControls.ImageButton()
            Me.HelpButton = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HelpButton"
            ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.AbsBottom
            ctrl.ImageUrl = "~/library/images/help.gif"
            Return ctrl
        End Function

        Private Function __BuildControlSafelist1() As controls_safelist_ascx
            Dim ctrl As New controls_safelist_ascx()
            Me.Safelist1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Safelist1"
            Return ctrl
        End Function

        Private Function __BuildControlMyPanel() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            Me.MyPanel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MyPanel"
            ctrl.CssClass = "Panel"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim safelist As controls_safelist_ascx = Me.__BuildControlSafelist1()
            parser.AddParsedSubObject(safelist)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Return ctrl
        End Function

        Private Function __BuildControlCallbackContent() As ComponentArt.Web.UI.CallBackContent
            Dim ctrl As New ComponentArt.Web.UI.CallBackContent()
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim panel As System.Web.UI.WebControls.Panel = Me.__BuildControlMyPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Return ctrl
        End Function

        Private Function __BuildControlCallback1() As ComponentArt.Web.UI.CallBack
            Dim ctrl As New ComponentArt.Web.UI.CallBack()
            Me.Callback1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Callback1"
            Dim content As ComponentArt.Web.UI.CallBackContent = Me.__BuildControlCallbackContent()
            ctrl.Content = content
            Return ctrl
        End Function

        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim title As System.Web.UI.WebControls.Literal = Me.__BuildControlPageTitle()
            parser.AddParsedSubObject(title)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""ChooseList"">" & vbCrLf & "        "))
            Dim sites As controls_ctl_sites_ascx = Me.__BuildControlCtl_sites1()
            parser.AddParsedSubObject(sites)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            Dim help As System.Web.UI.WebControls.ImageButton = Me.__BuildControlHelpButton()
            parser.AddParsedSubObject(help)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
            Dim callback As ComponentArt.Web.UI.CallBack = Me.__BuildControlCallback1()
            parser.AddParsedSubObject(callback)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal __ctrl As admin_safelist_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel SpamCenter :: Site Safe Lists"
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("Menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return -909320211
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
