Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class admin_admins_aspx
        Inherits admin_admins
        Implements System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/admin/admins.aspx"
            If Not __initialized Then
                Dim dependencies(9) As String
                dependencies(0) = "~/controls/rolemanager.ascx"
                dependencies(1) = "~/admin/admins.aspx.vb"
                dependencies(2) = "~/controls/ctl_sites.ascx"
                dependencies(3) = "~/controls/ctl_sites.ascx.vb"
                dependencies(4) = "~/controls/admin.ascx"
                dependencies(5) = "~/controls/admin.ascx.vb"
                dependencies(6) = "~/admin/admins.aspx"
                dependencies(7) = "~/master.master"
                dependencies(8) = "~/controls/rolemanager.ascx.vb"
                dependencies(9) = "~/master.master.vb"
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
            ctrl.CausesValidation = False
            ctrl.ImageUrl = "~/library/images/help.gif"
            Return ctrl
        End Function

        Private Function __BuildControlWelcome() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            Me.Welcome = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Welcome"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Label"
            Return ctrl
        End Function

        Private Function __BuildControlDescription() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            Me.Description = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Description"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Label"
            Return ctrl
        End Function

        Private Function __BuildControlRolemanager1() As controls_rolemanager_ascx
            Dim ctrl As New controls_rolemanager_ascx()
            Me.Rolemanager1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Rolemanager1"
            Return ctrl
        End Function

        Private Function __BuildControlMyPanel() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            Me.MyPanel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MyPanel"
            ctrl.CssClass = "Panel"
            ctrl.Width = New System.Web.UI.WebControls.Unit(450.0, System.Web.UI.WebControls.UnitType.Pixel)
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim welcomeLabel As System.Web.UI.WebControls.Label = Me.__BuildControlWelcome()
            parser.AddParsedSubObject(welcomeLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <br />" & vbCrLf & "                    <br />" & vbCrLf & "                    "))
            Dim descriptionLabel As System.Web.UI.WebControls.Label = Me.__BuildControlDescription()
            parser.AddParsedSubObject(descriptionLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <br />" & vbCrLf & "                    <br />" & vbCrLf & "                    "))
            Dim roleManager As controls_rolemanager_ascx = Me.__BuildControlRolemanager1()
            parser.AddParsedSubObject(roleManager)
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

        Private Sub __BuildControlTree(ByVal __ctrl As admin_admins_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel SpamCenter :: Manage Administrators"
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
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return 633073024
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
