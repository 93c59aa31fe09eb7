Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports ComponentArt.Web.UI
Imports Infragistics.WebUI.Misc
Imports Infragistics.WebUI.WebDataInput

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class admin_options_aspx
    Inherits admin_options
    Implements System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/options.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(7) As String
            dependencies(0) = "~/admin/options.aspx"
            dependencies(1) = "~/admin/options.aspx.vb"
            dependencies(2) = "~/master.master"
            dependencies(3) = "~/master.master.vb"
            dependencies(4) = "~/controls/ctl_sites.ascx"
            dependencies(5) = "~/controls/ctl_sites.ascx.vb"
            dependencies(6) = "~/controls/admin.ascx"
            dependencies(7) = "~/controls/admin.ascx.vb"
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
        Dim ctrl As controls_admin_ascx = New controls_admin_ascx()
        Admin1 = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "Admin1"
        Return ctrl
    End Function

    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlAdmin1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    Private Function __BuildControlPageTitle() As Literal
        Dim ctrl As Literal = New Literal()
        PageTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "PageTitle"
        Return ctrl
    End Function

    Private Function __BuildControlCtl_sites1() As controls_ctl_sites_ascx
        Dim ctrl As controls_ctl_sites_ascx = New controls_ctl_sites_ascx()
        Ctl_sites1 = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "Ctl_sites1"
        Return ctrl
    End Function

    Private Function __BuildControlHelpButton() As ImageButton
        Dim ctrl As ImageButton = New ImageButton()
        HelpButton = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "HelpButton"
        ctrl.CausesValidation = False
        ctrl.ImageUrl = "~/library/images/help.gif"
        Return ctrl
    End Function

    Private Function __BuildControl__control4() As ItemLook
        Dim look As ItemLook = New ItemLook()
        look.CssClass = "DefaultTab"
        look.HoverCssClass = "DefaultTabHover"
        look.HoverLeftIconUrl = "hover_tab_left_icon.gif"
        look.HoverRightIconUrl = "hover_tab_right_icon.gif"
        look.LabelPaddingBottom = New Unit(4, UnitType.Pixel)
        look.LabelPaddingLeft = New Unit(10, UnitType.Pixel)
        look.LabelPaddingRight = New Unit(10, UnitType.Pixel)
        look.LabelPaddingTop = New Unit(5, UnitType.Pixel)
        look.LeftIconHeight = New Unit(21, UnitType.Pixel)
        look.LeftIconUrl = "tab_left_icon.gif"
        look.LeftIconWidth = New Unit(3, UnitType.Pixel)
        look.LookId = "DefaultTabLook"
        look.RightIconHeight = New Unit(21, UnitType.Pixel)
        look.RightIconUrl = "tab_right_icon.gif"
        look.RightIconWidth = New Unit(3, UnitType.Pixel)
        Return look
    End Function

    Private Function __BuildControl__control5() As ItemLook
        Dim look As ItemLook = New ItemLook()
        look.CssClass = "SelectedTab"
        look.LabelPaddingBottom = New Unit(4, UnitType.Pixel)
        look.LabelPaddingLeft = New Unit(10, UnitType.Pixel)
        look.LabelPaddingRight = New Unit(10, UnitType.Pixel)
        look.LabelPaddingTop = New Unit(4, UnitType.Pixel)
        look.LeftIconHeight = New Unit(21, UnitType.Pixel)
        look.LeftIconUrl = "selected_tab_left_icon.gif"
        look.LeftIconWidth = New Unit(3, UnitType.Pixel)
        look.LookId = "SelectedTabLook"
        look.RightIconHeight = New Unit(21, UnitType.Pixel)
        look.RightIconUrl = "selected_tab_right_icon.gif"
        look.RightIconWidth = New Unit(3, UnitType.Pixel)
        Return look
    End Function

    Private Sub __BuildControl__control3(ByVal __ctrl As ItemLookCollection)
        __ctrl.Add(Me.__BuildControl__control4())
        __ctrl.Add(Me.__BuildControl__control5())
    End Sub

    Private Function __BuildControlTabStripTab3() As TabStripTab
        Dim tab As TabStripTab = New TabStripTab()
        TabStripTab3 = tab
        tab.ApplyStyleSheetSkin(Me)
        tab.ID = "TabStripTab3"
        tab.DefaultSubGroupTabSpacing = New Unit(1, UnitType.Pixel)
        tab.SubGroupTabSpacing = New Unit(1, UnitType.Pixel)
        tab.Text = "General"
        Return tab
    End Function

    Private Function __BuildControlTabStripTab1() As TabStripTab
        Dim tab As TabStripTab = New TabStripTab()
        TabStripTab1 = tab
        tab.ApplyStyleSheetSkin(Me)
        tab.ID = "TabStripTab1"
        tab.DefaultSubGroupTabSpacing = New Unit(1, UnitType.Pixel)
        tab.SubGroupTabSpacing = New Unit(1, UnitType.Pixel)
        tab.Text = "Domains"
        Return tab
    End Function

    Private Function __BuildControlTabStripTab2() As TabStripTab
        Dim tab As TabStripTab = New TabStripTab()
        TabStripTab2 = tab
        tab.ApplyStyleSheetSkin(Me)
        tab.ID = "TabStripTab2"
        tab.DefaultSubGroupTabSpacing = New Unit(1, UnitType.Pixel)
        tab.SubGroupTabSpacing = New Unit(1, UnitType.Pixel)
        tab.Text = "Blocked Messages"
        Return tab
    End Function

    Private Function __BuildControlTabStripTab4() As TabStripTab
        Dim tab As TabStripTab = New TabStripTab()
        TabStripTab4 = tab
        tab.ApplyStyleSheetSkin(Me)
        tab.ID = "TabStripTab4"
        tab.DefaultSubGroupTabSpacing = New Unit(1, UnitType.Pixel)
        tab.SubGroupTabSpacing = New Unit(1, UnitType.Pixel)
        tab.Text = "Notifications"
        Return tab
    End Function

    Private Sub __BuildControl__control6(ByVal __ctrl As TabStripTabCollection)
        __ctrl.Add(Me.__BuildControlTabStripTab3())
        __ctrl.Add(Me.__BuildControlTabStripTab1())
        __ctrl.Add(Me.__BuildControlTabStripTab2())
        __ctrl.Add(Me.__BuildControlTabStripTab4())
    End Sub

    Private Function __BuildControlTabStrip1() As TabStrip
        Dim ctrl As TabStrip = New TabStrip()
        TabStrip1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TabStrip1"
        ctrl.ClientTarget = ClientTargetLevel.Auto
        ctrl.CssClass = "TopGroup"
        ctrl.DefaultDisabledItemLookId = "DisabledTabLook"
        ctrl.DefaultGroupTabSpacing = New Unit(1, UnitType.Pixel)
        ctrl.DefaultItemLookId = "DefaultTabLook"
        ctrl.DefaultSelectedItemLookId = "SelectedTabLook"
        ctrl.ImagesBaseUrl = "~/library/images/"
        ctrl.MultiPageId = "MultiPage1"
        ctrl.ScrollDownLookId = "DefaultTabLook"
        ctrl.ScrollLeftLookId = "DefaultTabLook"
        ctrl.ScrollRightLookId = "DefaultTabLook"
        ctrl.ScrollUpLookId = "DefaultTabLook"
        ctrl.TopGroupTabSpacing = New Unit(1, UnitType.Pixel)
        Me.__BuildControl__control3(ctrl.ItemLooks)
        Me.__BuildControl__control6(ctrl.Tabs)
        Return ctrl
    End Function

    Private Function __BuildControllblImageUrl() As Label
        Dim ctrl As Label = New Label()
        lblImageUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblImageUrl"
        ctrl.CssClass = "SmallText"
        Return ctrl
    End Function

    Private Function __BuildControltxtImageUrl() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtImageUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtImageUrl"
        ctrl.CssClass = "SmallText"
        ctrl.Width = New Unit(300, UnitType.Pixel)
        Return ctrl
    End Function

    Private Function __BuildControllblWebUrl() As Label
        Dim ctrl As Label = New Label()
        lblWebUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblWebUrl"
        ctrl.CssClass = "SmallText"
        Return ctrl
    End Function

    Private Function __BuildControlWebURL() As TextBox
        Dim ctrl As TextBox = New TextBox()
        WebURL = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "WebURL"
        ctrl.CssClass = "SmallText"
        ctrl.Width = New Unit(300, UnitType.Pixel)
        Return ctrl
    End Function

    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <table class=""SmallText"" width=""450"">" & vbCrLf & "                                        <tr>" & vbCrLf & "                                            <td align=""right"">" & vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControllblImageUrl())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width:325px;"">" & vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControltxtImageUrl())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16015, 258, True))
        parser.AddParsedSubObject(Me.__BuildControllblWebUrl())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width:325px;"">" & vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControlWebURL())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    Private Function __BuildControlgrpGeneral() As WebGroupBox
        Dim ctrl As WebGroupBox = New WebGroupBox()
        grpGeneral = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Template = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
        ctrl.ID = "grpGeneral"
        ctrl.CssClass = "GroupBox"
        Return ctrl
    End Function

    Private Function __BuildControl__control8() As PageView
        Dim view As PageView = New PageView()
        view.ApplyStyleSheetSkin(Me)
        Dim parser As IParserAccessor = view
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControlgrpGeneral())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return view
    End Function

    Private Function __BuildControltxtAddDomain() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtAddDomain = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAddDomain"
        ctrl.CssClass = "SmallText"
        ctrl.Width = New Unit(250, UnitType.Pixel)
        Return ctrl
    End Function

    Private Function __BuildControlbtnAddDomain() As Button
        Dim ctrl As Button = New Button()
        btnAddDomain = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnAddDomain"
        Return ctrl
    End Function

    Private Function __BuildControllblCurrentDomains() As Label
        Dim ctrl As Label = New Label()
        lblCurrentDomains = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCurrentDomains"
        ctrl.CssClass = "SmallText"
        Return ctrl
    End Function

    Private Function __BuildControllstDomains() As ListBox
        Dim ctrl As ListBox = New ListBox()
        lstDomains = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lstDomains"
        ctrl.CssClass = "SmallText"
        ctrl.Width = New Unit(360, UnitType.Pixel)
        Return ctrl
    End Function

    Private Function __BuildControlbtnRemove() As Button
        Dim ctrl As Button = New Button()
        btnRemove = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnRemove"
        Return ctrl
    End Function

    Private Sub __BuildControl__control11(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16273, 391, True))
        parser.AddParsedSubObject(Me.__BuildControltxtAddDomain())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControlbtnAddDomain())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                        <tr>" & vbCrLf & "                                            <td align=""right"" valign=""top"">" & vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControllblCurrentDomains())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                            <td align=""right"">" & vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControllstDomains())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16664, 340, True))
        parser.AddParsedSubObject(Me.__BuildControlbtnRemove())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    Private Function __BuildControlgrpDomain() As WebGroupBox
        Dim ctrl As WebGroupBox = New WebGroupBox()
        grpDomain = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Template = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
        ctrl.ID = "grpDomain"
        ctrl.CssClass = "GroupBox"
        Return ctrl
    End Function

    Private Function __BuildControl__control10() As PageView
        Dim view As PageView = New PageView()
        view.ApplyStyleSheetSkin(Me)
        Dim parser As IParserAccessor = view
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControlgrpDomain())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return view
    End Function

    Private Function __BuildControllblDeleteAfterNDays() As Label
        Dim ctrl As Label = New Label()
        lblDeleteAfterNDays = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblDeleteAfterNDays"
        ctrl.AssociatedControlID = "DeleteAfterNDays"
        ctrl.CssClass = "SmallText"
        Return ctrl
    End Function

    Private Function __BuildControlDeleteAfterNDays() As WebNumericEdit
        Dim ctrl As WebNumericEdit = New WebNumericEdit()
        DeleteAfterNDays = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "DeleteAfterNDays"
        ctrl.CssClass = "SmallText"
        ctrl.DataMode = NumericDataMode.UInt
        ctrl.ImageDirectory = "~/library/images"
        ctrl.MaxValue = 30
        ctrl.MinValue = 0
        ctrl.Nullable = False
        ctrl.Width = New Unit(30, UnitType.Pixel)
        Return ctrl
    End Function

    Private Function __BuildControlchkAllowPersonalDeletion() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkAllowPersonalDeletion = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkAllowPersonalDeletion"
        ctrl.CssClass = "SmallText"
        ctrl.Text = "Allow users to set a personal retention time"
        ctrl.TextAlign = System.Web.UI.WebControls.TextAlign.Left
        Return ctrl
    End Function

    Private Function __BuildControllblMaxDeleteDays() As Label
        Dim ctrl As Label = New Label()
        lblMaxDeleteDays = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblMaxDeleteDays"
        ctrl.AssociatedControlID = "MaxDeleteDays"
        ctrl.CssClass = "SmallText"
        Return ctrl
    End Function

    Private Function __BuildControlMaxDeleteDays() As WebNumericEdit
        Dim ctrl As WebNumericEdit = New WebNumericEdit()
        MaxDeleteDays = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "MaxDeleteDays"
        ctrl.CssClass = "SmallText"
        ctrl.DataMode = NumericDataMode.UInt
        ctrl.ImageDirectory = "~/library/images"
        ctrl.MaxValue = 30
        ctrl.MinValue = 0
        ctrl.Nullable = False
        ctrl.Width = New Unit(30, UnitType.Pixel)
        Return ctrl
    End Function

    Private Sub __BuildControl__control13(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17004, 264, True))
        parser.AddParsedSubObject(Me.__BuildControllblDeleteAfterNDays())
        parser.AddParsedSubObject(Me.__BuildControlDeleteAfterNDays())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17268, 287, True))
        parser.AddParsedSubObject(Me.__BuildControlchkAllowPersonalDeletion())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                        <tr>" & vbCrLf & "                                            <td align=""right"" style=""padding-right: 40px;"">" & vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControllblMaxDeleteDays())
        parser.AddParsedSubObject(Me.__BuildControlMaxDeleteDays())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    Private Function __BuildControlgrpMessageDeletion() As WebGroupBox
        Dim ctrl As WebGroupBox = New WebGroupBox()
        grpMessageDeletion = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Template = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control13))
        ctrl.ID = "grpMessageDeletion"
        ctrl.CssClass = "GroupBox"
        ctrl.ImageDirectory = "~/library/images"
        ctrl.Text = "Message Deletion Options"
        Return ctrl
    End Function

    Private Function __BuildControllblDeleteSCLGreaterThan() As Label
        Dim ctrl As Label = New Label()
        lblDeleteSCLGreaterThan = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblDeleteSCLGreaterThan"
        ctrl.AssociatedControlID = "DeleteSCLGreaterThan"
        ctrl.CssClass = "SmallText"
        Return ctrl
    End Function

    Private Function __BuildControlDeleteSCLGreaterThan() As WebNumericEdit
        Dim ctrl As WebNumericEdit = New WebNumericEdit()
        DeleteSCLGreaterThan = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "DeleteSCLGreaterThan"
        ctrl.CssClass = "SmallText"
        ctrl.DataMode = NumericDataMode.UInt
        ctrl.ImageDirectory = "~/library/images"
        ctrl.MaxValue = 9
        ctrl.MinValue = 0
        ctrl.Nullable = False
        ctrl.Width = New Unit(30, UnitType.Pixel)
        Return ctrl
    End Function

    Private Function __BuildControlchkAllowUsersToSetSCL() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkAllowUsersToSetSCL = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkAllowUsersToSetSCL"
        ctrl.CssClass = "SmallText"
        ctrl.Text = "Allow users to set a personal retention time"
        ctrl.TextAlign = System.Web.UI.WebControls.TextAlign.Left
        Return ctrl
    End Function

    Private Function __BuildControllblMinSCL() As Label
        Dim ctrl As Label = New Label()
        lblMinSCL = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblMinSCL"
        ctrl.AssociatedControlID = "MinSCL"
        ctrl.CssClass = "SmallText"
        Return ctrl
    End Function

    Private Function __BuildControlMinSCL() As WebNumericEdit
        Dim ctrl As WebNumericEdit = New WebNumericEdit()
        MinSCL = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "MinSCL"
        ctrl.CssClass = "SmallText"
        ctrl.DataMode = NumericDataMode.UInt
        ctrl.ImageDirectory = "~/library/images"
        ctrl.MaxValue = 9
        ctrl.MinValue = 0
        ctrl.Nullable = False
        ctrl.Width = New Unit(30, UnitType.Pixel)
        Return ctrl
    End Function

    Private Sub __BuildControl__control14(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17555, 264, True))
        parser.AddParsedSubObject(Me.__BuildControllblDeleteSCLGreaterThan())
        parser.AddParsedSubObject(Me.__BuildControlDeleteSCLGreaterThan())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17819, 287, True))
        parser.AddParsedSubObject(Me.__BuildControlchkAllowUsersToSetSCL())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                        <tr>" & vbCrLf & "                                            <td align=""right"" style=""padding-right: 40px;"">" & vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControllblMinSCL())
        parser.AddParsedSubObject(Me.__BuildControlMinSCL())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    Private Function __BuildControlgrpSCLPolicy() As WebGroupBox
        Dim ctrl As WebGroupBox = New WebGroupBox()
        grpSCLPolicy = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Template = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14))
        ctrl.ID = "grpSCLPolicy"
        ctrl.CssClass = "GroupBox"
        ctrl.ImageDirectory = "~/library/images"
        ctrl.Text = "SCL Policy Options"
        Return ctrl
    End Function

    Private Function __BuildControlchkAllowViewImages() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkAllowViewImages = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkAllowViewImages"
        ctrl.CssClass = "SmallText"
        ctrl.Text = "Allow users to view images in blocked messages"
        ctrl.TextAlign = System.Web.UI.WebControls.TextAlign.Left
        Return ctrl
    End Function

    Private Function __BuildControl__control12() As PageView
        Dim view As PageView = New PageView()
        view.ApplyStyleSheetSkin(Me)
        Dim parser As IParserAccessor = view
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControlgrpMessageDeletion())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControlgrpSCLPolicy())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div align=""right"" style=""padding-right: 65px; padding-bottom: 10px; padding-top: 10px;"">" & vbCrLf & "                                "))
        parser.AddParsedSubObject(Me.__BuildControlchkAllowViewImages())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                        "))
        Return view
    End Function

    Private Function __BuildControllblDeliverSummaryEveryNDays() As Label
        Dim ctrl As Label = New Label()
        lblDeliverSummaryEveryNDays = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblDeliverSummaryEveryNDays"
        ctrl.AssociatedControlID = "DeliverSummaryEveryNDays"
        ctrl.CssClass = "SmallText"
        Return ctrl
    End Function

    Private Function __BuildControlDeliverSummaryEveryNDays() As WebNumericEdit
        Dim ctrl As WebNumericEdit = New WebNumericEdit()
        DeliverSummaryEveryNDays = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "DeliverSummaryEveryNDays"
        ctrl.CssClass = "SmallText"
        ctrl.DataMode = NumericDataMode.UInt
        ctrl.MaxValue = 7
        ctrl.MinValue = 0
        ctrl.Nullable = False
        ctrl.Width = New Unit(30, UnitType.Pixel)
        Return ctrl
    End Function

    Private Function __BuildControlchkAllowUsersToChooseFrequency() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkAllowUsersToChooseFrequency = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkAllowUsersToChooseFrequency"
        ctrl.CssClass = "SmallText"
        ctrl.TextAlign = System.Web.UI.WebControls.TextAlign.Left
        Return ctrl
    End Function

    Private Function __BuildControlchkIncludeSubjects() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkIncludeSubjects = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkIncludeSubjects"
        ctrl.CssClass = "SmallText"
        ctrl.TextAlign = System.Web.UI.WebControls.TextAlign.Left
        Return ctrl
    End Function

    Private Function __BuildControllblEmailFrom() As Label
        Dim ctrl As Label = New Label()
        lblEmailFrom = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblEmailFrom"
        ctrl.AssociatedControlID = "EmailFrom"
        ctrl.CssClass = "SmallText"
        Return ctrl
    End Function

    Private Function __BuildControlEmailFrom() As TextBox
        Dim ctrl As TextBox = New TextBox()
        EmailFrom = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "EmailFrom"
        ctrl.CssClass = "SmallText"
        ctrl.Width = New Unit(150, UnitType.Pixel)
        Return ctrl
    End Function

    Private Function __BuildControlhypTestNotification() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        hypTestNotification = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "hypTestNotification"
        ctrl.CssClass = "SmallText"
        Return ctrl
    End Function

    Private Sub __BuildControl__control16(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18106, 264, True))
        parser.AddParsedSubObject(Me.__BuildControllblDeliverSummaryEveryNDays())
        parser.AddParsedSubObject(Me.__BuildControlDeliverSummaryEveryNDays())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18370, 287, True))
        parser.AddParsedSubObject(Me.__BuildControlchkAllowUsersToChooseFrequency())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                        <tr>" & vbCrLf & "                                            <td align=""right"" style=""padding-right: 55px;"">" & vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControlchkIncludeSubjects())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                        <tr>" & vbCrLf & "                                            <td align=""right"" style=""padding-right: 10px;"">" & vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControllblEmailFrom())
        parser.AddParsedSubObject(New LiteralControl("&nbsp;"))
        parser.AddParsedSubObject(Me.__BuildControlEmailFrom())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                        <tr>" & vbCrLf & "                                            <td align=""center"">" & vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControlhypTestNotification())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    Private Function __BuildControlgrpNotifications() As WebGroupBox
        Dim ctrl As WebGroupBox = New WebGroupBox()
        grpNotifications = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Template = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control16))
        ctrl.ID = "grpNotifications"
        ctrl.CssClass = "GroupBox"
        ctrl.Text = "Notification"
        Return ctrl
    End Function

    Private Function __BuildControl__control15() As PageView
        Dim view As PageView = New PageView()
        view.ApplyStyleSheetSkin(Me)
        Dim parser As IParserAccessor = view
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControlgrpNotifications())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <br />" & vbCrLf & "                        "))
        Return view
    End Function

    Private Sub __BuildControl__control7(ByVal __ctrl As ControlCollection)
        __ctrl.Add(Me.__BuildControl__control8())
        __ctrl.Add(Me.__BuildControl__control10())
        __ctrl.Add(Me.__BuildControl__control12())
        __ctrl.Add(Me.__BuildControl__control15())
    End Sub

    Private Function __BuildControlMultiPage1() As MultiPage
        Dim ctrl As MultiPage = New MultiPage()
        MultiPage1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "MultiPage1"
        ctrl.CssClass = "MultiPage"
        ctrl.Width = New Unit(500, UnitType.Pixel)
        Me.__BuildControl__control7(ctrl.Controls)
        Return ctrl
    End Function

    Private Function __BuildControlbtnSave() As Button
        Dim ctrl As Button = New Button()
        btnSave = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        Return ctrl
    End Function

    Private Function __BuildControlResult() As Label
        Dim ctrl As Label = New Label()
        Result = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Result"
        ctrl.CssClass = "SmallText"
        ctrl.Font.Bold = True
        ctrl.Visible = False
        Return ctrl
    End Function

    Private Function __BuildControlMyPanel() As Panel
        Dim ctrl As Panel = New Panel()
        MyPanel = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "MyPanel"
        ctrl.CssClass = "Panel"
        ctrl.Width = New Unit(530, UnitType.Pixel)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlTabStrip1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlMultiPage1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div style=""margin-left: auto; margin-right: auto; text-align: center"">" & vbCrLf & "                        <br />" & vbCrLf & "                        "))
        parser.AddParsedSubObject(Me.__BuildControlbtnSave())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <br />" & vbCrLf & "                        "))
        parser.AddParsedSubObject(Me.__BuildControlResult())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
        Return ctrl
    End Function

    Private Function __BuildControl__control2() As CallBackContent
        Dim content As CallBackContent = New CallBackContent()
        Dim parser As IParserAccessor = content
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        parser.AddParsedSubObject(Me.__BuildControlMyPanel())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Return content
    End Function

    Private Function __BuildControlCallback1() As CallBack
        Dim ctrl As CallBack = New CallBack()
        Callback1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Callback1"
        ctrl.Content = Me.__BuildControl__control2()
        Return ctrl
    End Function

    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
        parser.AddParsedSubObject(Me.__BuildControlPageTitle())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""ChooseList"">" & vbCrLf & "        "))
        parser.AddParsedSubObject(Me.__BuildControlCtl_sites1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
        parser.AddParsedSubObject(Me.__BuildControlHelpButton())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
        parser.AddParsedSubObject(Me.__BuildControlCallback1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        " & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    Private Sub __BuildControlTree(ByVal __ctrl As admin_options_aspx)
        __ctrl.MasterPageFile = "~/master.master"
        __ctrl.Title = "Welrarel SpamCenter :: Site Options"
        __ctrl.Culture = "Auto"
        __ctrl.UICulture = "Auto"
        __ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        Me.AddContentTemplate("Menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("Content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    Public Overrides Function GetTypeHashCode() As Integer
        Return 951804682
    End Function

    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
