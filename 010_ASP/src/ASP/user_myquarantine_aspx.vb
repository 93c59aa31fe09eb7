' Builds the control tree of the blocked-mail page at "~/user/MyQuarantine.aspx" on top of
' user_MyQuarantine, which supplies the fields that each builder fills in. On first construction,
' the constructor reads the shared string resource and the list of ten dependency files into
' shared fields. FrameworkInitialize then points the page at that resource, builds the tree and
' registers the dependencies. The tree builder attaches the master page and two content templates.
' "Menu" holds the User1 control. "Content" holds the title, the user list, the help button and a
' callback whose panel wraps the hidden email lookup controls and the Quarantine1 control. Request
' handling itself is passed straight to the base page.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Partial Public Class user_myquarantine_aspx
        Inherits Global.user_MyQuarantine
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' The first instance sets this, and every later instance reads it. Together with the two
        ''' fields below, it forms process-wide state shared by all requests for this page.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/user/MyQuarantine.aspx"
            ' Only the first construction in the process fills the shared resource and dependency
            ' fields. Later instances reuse them, so a change to the list below takes effect only
            ' in a new process.
            If Not user_myquarantine_aspx.__initialized Then
                user_myquarantine_aspx.__stringResource = Me.ReadStringResource()
                ' Dim dependencies(9) gives ten slots, indices 0 to 9, so adding a path means
                ' raising the bound as well.
                Dim dependencies(9) As String
                dependencies(0) = "~/controls/user.ascx"
                dependencies(1) = "~/controls/ctl_userlist.ascx"
                dependencies(2) = "~/controls/user.ascx.vb"
                dependencies(3) = "~/controls/quarantine.ascx"
                dependencies(4) = "~/user/MyQuarantine.aspx.vb"
                dependencies(5) = "~/controls/quarantine.ascx.vb"
                dependencies(6) = "~/user/MyQuarantine.aspx"
                dependencies(7) = "~/master.master"
                dependencies(8) = "~/controls/ctl_userlist.ascx.vb"
                dependencies(9) = "~/master.master.vb"
                ' The wrapped list is kept in the shared field and added to every instance again
                ' in FrameworkInitialize.
                user_myquarantine_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                user_myquarantine_aspx.__initialized = True
            End If
            ' This runs on every construction, not just the first, so each instance serving a
            ' request gets this ScriptTimeout value in seconds.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False means handlers are not wired up by method name, so the base class must
        ''' attach its event handlers with Handles clauses or AddHandler.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Each builder of this shape stores the new control in the matching base-class field
        ''' before returning it, so code in user_MyQuarantine can reach it by name. User controls
        ''' are initialised against the hosting page before their ID is set.
        ''' </summary>
        Private Function __BuildControlUser1() As Global.ASP.controls_user_ascx
            Dim ctrl As New Global.ASP.controls_user_ascx
            Me.User1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "User1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the "Menu" content template with User1 between whitespace literals. It runs when
        ''' the template is instantiated, not while __BuildControlTree runs.
        ''' </summary>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim userControl As Global.ASP.controls_user_ascx = Me.__BuildControlUser1()
            parser.AddParsedSubObject(userControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Function __BuildControlPageTitle() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal
            Me.PageTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "PageTitle"
            ctrl.Text = "My Blocked Mail"
            Return ctrl
        End Function

        Private Function __BuildControlCtl_userlist1() As Global.ASP.controls_ctl_userlist_ascx
            Dim ctrl As New Global.ASP.controls_ctl_userlist_ascx
            Me.Ctl_userlist1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Ctl_userlist1"
            Return ctrl
        End Function

        ''' <summary>
        ''' The help image path is app-relative ("~"). It resolves against this page because
        ''' TemplateControl is set before the URL.
        ''' </summary>
        Private Function __BuildControlHelpButton() As System.Web.UI.WebControls.ImageButton
            Dim ctrl As New System.Web.UI.WebControls.ImageButton
            Me.HelpButton = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HelpButton"
            ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.AbsBottom
            ctrl.ImageUrl = "~/library/images/help.gif"
            Return ctrl
        End Function

        ''' <summary>
        ''' The label, textbox, View link and result label built by the builders that follow all
        ''' start hidden, so the email lookup row is absent from the output until the base page
        ''' makes them visible.
        ''' </summary>
        Private Function __BuildControltxtEmailAddress() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label
            Me.txtEmailAddress = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtEmailAddress"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Enter email address:"
            ctrl.Visible = False
            Return ctrl
        End Function

        Private Function __BuildControlEmailAddress() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox
            Me.EmailAddress = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "EmailAddress"
            ' AutoPostBack makes a change of text in this box post the form back without a click
            ' on ShowUser.
            ctrl.AutoPostBack = True
            ctrl.CssClass = "SmallText"
            ctrl.Visible = False
            ctrl.Width = New System.Web.UI.WebControls.Unit(200.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        Private Function __BuildControlShowUser() As System.Web.UI.WebControls.LinkButton
            Dim ctrl As New System.Web.UI.WebControls.LinkButton
            Me.ShowUser = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ShowUser"
            ctrl.CssClass = "SmallText"
            ctrl.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("View"))
            Return ctrl
        End Function

        Private Function __BuildControlResult() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label
            Me.Result = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Result"
            ctrl.CssClass = "SmallText"
            ctrl.Visible = False
            Return ctrl
        End Function

        Private Function __BuildControlQuarantine1() As Global.ASP.controls_quarantine_ascx
            Dim ctrl As New Global.ASP.controls_quarantine_ascx
            Me.Quarantine1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Quarantine1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Child order here is render order: email label, line break, textbox, View link,
        ''' non-breaking space, result label, line break, then the quarantine control.
        ''' </summary>
        Private Function __BuildControlMyPanel() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel
            Me.MyPanel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MyPanel"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim emailLabel As System.Web.UI.WebControls.Label = Me.__BuildControltxtEmailAddress()
            parser.AddParsedSubObject(emailLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<br />" & vbCrLf & "                        "))
            Dim emailBox As System.Web.UI.WebControls.TextBox = Me.__BuildControlEmailAddress()
            parser.AddParsedSubObject(emailBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim showUserButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControlShowUser()
            parser.AddParsedSubObject(showUserButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;"))
            Dim resultLabel As System.Web.UI.WebControls.Label = Me.__BuildControlResult()
            parser.AddParsedSubObject(resultLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<br />" & vbCrLf & "                        "))
            Dim quarantineControl As Global.ASP.controls_quarantine_ascx = Me.__BuildControlQuarantine1()
            parser.AddParsedSubObject(quarantineControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' This content gets no ID and no field, so it is reachable only through Callback1.Content.
        ''' </summary>
        Private Function __BuildControl__control2() As ComponentArt.Web.UI.CallBackContent
            Dim ctrl As New ComponentArt.Web.UI.CallBackContent
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim panel As System.Web.UI.WebControls.Panel = Me.__BuildControlMyPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Return ctrl
        End Function

        ''' <summary>
        ''' The callback is cast to Control to set the base-class members. PostState is switched on
        ''' so the form's field values, such as EmailAddress.Text, go with each callback.
        ''' </summary>
        Private Function __BuildControlCallback1() As ComponentArt.Web.UI.CallBack
            Dim ctrl As New ComponentArt.Web.UI.CallBack
            Me.Callback1 = ctrl
            CType(ctrl, System.Web.UI.Control).TemplateControl = Me
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me)
            CType(ctrl, System.Web.UI.Control).ID = "Callback1"
            ctrl.PostState = True
            Dim content As ComponentArt.Web.UI.CallBackContent = Me.__BuildControl__control2()
            ctrl.Content = content
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the "Content" template as four divs with ids Title, ChooseList, Help and Content.
        ''' The literals carry the surrounding markup, so renaming a div id here changes what
        ''' stylesheets and scripts find.
        ''' </summary>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        <div id=""Title"">" & vbCrLf & "            "))
            Dim titleLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControlPageTitle()
            parser.AddParsedSubObject(titleLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("            " & vbCrLf & "        </div>" & vbCrLf & "        <div id=""ChooseList"">" & vbCrLf & "            "))
            Dim userList As Global.ASP.controls_ctl_userlist_ascx = Me.__BuildControlCtl_userlist1()
            parser.AddParsedSubObject(userList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div id=""Help"">" & vbCrLf & "            "))
            Dim helpImage As System.Web.UI.WebControls.ImageButton = Me.__BuildControlHelpButton()
            parser.AddParsedSubObject(helpImage)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div id=""Content"">" & vbCrLf & "            "))
            Dim callbackControl As ComponentArt.Web.UI.CallBack = Me.__BuildControlCallback1()
            parser.AddParsedSubObject(callbackControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("             " & vbCrLf & "        </div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Order matters here. MasterPageFile and the "Auto" cultures are set before
        ''' InitializeCulture runs, so the culture comes from the request's browser languages before
        ''' any content template is added.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As user_myquarantine_aspx)
            __ctrl.MasterPageFile = "~/master.master"
            __ctrl.Title = "Welrarel Spamcenter :: My Blocked Messages"
            __ctrl.EnableEventValidation = False
            __ctrl.Culture = "Auto"
            __ctrl.UICulture = "Auto"
            Me.InitializeCulture()
            ' The keys "Menu" and "Content" must match ContentPlaceHolder IDs in master.master.
            ' The templates are only stored here and are run later.
            Me.AddContentTemplate("Menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Called once per instance before any lifecycle event. It relies on the constructor having
        ''' already loaded the shared resource and dependencies it attaches.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(user_myquarantine_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(user_myquarantine_aspx.__fileDependencies)
            ' ValidateInput turns on request validation for Form, QueryString and Cookies. The
            ' check is applied when those collections are next read.
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return -1287655858
        End Function

        ''' <summary>
        ''' Passes the context unchanged to the base page, which runs the full page lifecycle.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
