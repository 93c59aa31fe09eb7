Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Partial Public Class system_options_aspx
        Inherits config_options

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/system/options.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies As String() = New String(5) {}
                dependencies(0) = "~/system/options.aspx"
                dependencies(1) = "~/system/options.aspx.vb"
                dependencies(2) = "~/master.master"
                dependencies(3) = "~/master.master.vb"
                dependencies(4) = "~/controls/superadmin.ascx"
                dependencies(5) = "~/controls/superadmin.ascx.vb"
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

        Private Function __BuildControlSuperadmin1() As controls_superadmin_ascx
            Dim control As New controls_superadmin_ascx()
            Superadmin1 = control
            control.InitializeAsUserControl(Me.Page)
            control.ID = "Superadmin1"
            Return control
        End Function

        Private Sub __BuildControlContent1(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim superadmin As controls_superadmin_ascx = __BuildControlSuperadmin1()
            parser.AddParsedSubObject(superadmin)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        Private Function __BuildControlPageTitle() As Literal
            Dim control As New Literal()
            PageTitle = control
            control.TemplateControl = Me
            control.ID = "PageTitle"
            Return control
        End Function

        Private Function __BuildControlHelpButton() As ImageButton
            Dim control As New ImageButton()
            HelpButton = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "HelpButton"
            control.ImageAlign = ImageAlign.AbsBottom
            control.ImageUrl = "~/library/images/help.gif"
            Return control
        End Function

        Private Function __BuildControllblIntroduction() As Label
            Dim control As New Label()
            lblIntroduction = control
            control.ApplyStyleSheetSkin(Me)
            control.ID = "lblIntroduction"
            control.CssClass = "SmallText"
            control.Text = "Label"
            Return control
        End Function

        Private Function __BuildControlDefaultTabLook() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "DefaultTab"
            look.HoverCssClass = "DefaultTabHover"
            look.HoverLeftIconUrl = "hover_tab_left_icon.gif"
            look.HoverRightIconUrl = "hover_tab_right_icon.gif"
            look.LabelPaddingBottom = Unit.Pixel(4)
            look.LabelPaddingLeft = Unit.Pixel(10)
            look.LabelPaddingRight = Unit.Pixel(10)
            look.LabelPaddingTop = Unit.Pixel(5)
            look.LeftIconHeight = Unit.Pixel(21)
            look.LeftIconUrl = "tab_left_icon.gif"
            look.LeftIconWidth = Unit.Pixel(3)
            look.LookId = "DefaultTabLook"
            look.RightIconHeight = Unit.Pixel(21)
            look.RightIconUrl = "tab_right_icon.gif"
            look.RightIconWidth = Unit.Pixel(3)
            Return look
        End Function

        Private Function __BuildControlSelectedTabLook() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "SelectedTab"
            look.LabelPaddingBottom = Unit.Pixel(4)
            look.LabelPaddingLeft = Unit.Pixel(10)
            look.LabelPaddingRight = Unit.Pixel(10)
            look.LabelPaddingTop = Unit.Pixel(4)
            look.LeftIconHeight = Unit.Pixel(21)
            look.LeftIconUrl = "selected_tab_left_icon.gif"
            look.LeftIconWidth = Unit.Pixel(3)
            look.LookId = "SelectedTabLook"
            look.RightIconHeight = Unit.Pixel(21)
            look.RightIconUrl = "selected_tab_right_icon.gif"
            look.RightIconWidth = Unit.Pixel(3)
            Return look
        End Function

        Private Sub __BuildControlItemLooks(ByVal looks As ComponentArt.Web.UI.ItemLookCollection)
            Dim defaultLook As ComponentArt.Web.UI.ItemLook = __BuildControlDefaultTabLook()
            looks.Add(defaultLook)
            Dim selectedLook As ComponentArt.Web.UI.ItemLook = __BuildControlSelectedTabLook()
            looks.Add(selectedLook)
        End Sub

        Private Function __BuildControlTabStripTab1() As ComponentArt.Web.UI.TabStripTab
            Dim tab As New ComponentArt.Web.UI.TabStripTab()
            TabStripTab1 = tab
            tab.ApplyStyleSheetSkin(Me)
            tab.ID = "TabStripTab1"
            tab.Text = "New Root"
            Return tab
        End Function

        Private Function __BuildControlTabStripTab2() As ComponentArt.Web.UI.TabStripTab
            Dim tab As New ComponentArt.Web.UI.TabStripTab()
            TabStripTab2 = tab
            tab.ApplyStyleSheetSkin(Me)
            tab.ID = "TabStripTab2"
            tab.Text = "New Root"
            Return tab
        End Function

        Private Function __BuildControlTabStripTab3() As ComponentArt.Web.UI.TabStripTab
            Dim tab As New ComponentArt.Web.UI.TabStripTab()
            TabStripTab3 = tab
            tab.ApplyStyleSheetSkin(Me)
            tab.ID = "TabStripTab3"
            tab.Text = "New Root"
            Return tab
        End Function

        Private Function __BuildControlTabStripTab4() As ComponentArt.Web.UI.TabStripTab
            Dim tab As New ComponentArt.Web.UI.TabStripTab()
            TabStripTab4 = tab
            tab.ApplyStyleSheetSkin(Me)
            tab.ID = "TabStripTab4"
            tab.Text = "New Root"
            Return tab
        End Function

        Private Sub __BuildControlTabs(ByVal tabs As ComponentArt.Web.UI.TabStripTabCollection)
            Dim tab1 As ComponentArt.Web.UI.TabStripTab = __BuildControlTabStripTab1()
            tabs.Add(tab1)
            Dim tab2 As ComponentArt.Web.UI.TabStripTab = __BuildControlTabStripTab2()
            tabs.Add(tab2)
            Dim tab3 As ComponentArt.Web.UI.TabStripTab = __BuildControlTabStripTab3()
            tabs.Add(tab3)
            Dim tab4 As ComponentArt.Web.UI.TabStripTab = __BuildControlTabStripTab4()
            tabs.Add(tab4)
        End Sub

        Private Function __BuildControlTabStrip1() As ComponentArt.Web.UI.TabStrip
            Dim strip As New ComponentArt.Web.UI.TabStrip()
            TabStrip1 = strip
            strip.ApplyStyleSheetSkin(Me)
            strip.ID = "TabStrip1"
            strip.ClientTarget = ComponentArt.Web.UI.ClientTargetLevel.Auto
            strip.CssClass = "TopGroup"
            strip.DefaultDisabledItemLookId = "DisabledTabLook"
            strip.DefaultGroupTabSpacing = Unit.Pixel(1)
            strip.DefaultItemLookId = "DefaultTabLook"
            strip.DefaultSelectedItemLookId = "SelectedTabLook"
            strip.ImagesBaseUrl = "~/library/images/"
            strip.MultiPageId = "MultiPage1"
            strip.ScrollDownLookId = "DefaultTabLook"
            strip.ScrollLeftLookId = "DefaultTabLook"
            strip.ScrollRightLookId = "DefaultTabLook"
            strip.ScrollUpLookId = "DefaultTabLook"
            strip.TopGroupTabSpacing = Unit.Pixel(1)
            __BuildControlItemLooks(strip.ItemLooks)
            __BuildControlTabs(strip.Tabs)
            Return strip
        End Function

        Private Function __BuildControllblDeleteTime() As Label
            Dim control As New Label()
            lblDeleteTime = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "lblDeleteTime"
            control.AssociatedControlID = "txtDeleteTime"
            control.CssClass = "SmallText"
            control.Text = "Label"
            Return control
        End Function

        Private Function __BuildControltxtDeleteTime() As Infragistics.WebUI.WebDataInput.WebDateTimeEdit
            Dim control As New Infragistics.WebUI.WebDataInput.WebDateTimeEdit()
            txtDeleteTime = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtDeleteTime"
            control.CssClass = "SmallText"
            control.DisplayModeFormat = "t"
            control.EditModeFormat = "t"
            control.Fields = "2006-1-1-0-0-0-0"
            control.HorizontalAlign = HorizontalAlign.Right
            control.ImageDirectory = "~/library/images"
            control.Width = Unit.Pixel(75)
            Return control
        End Function

        Private Function __BuildControllblNotificationTime() As Label
            Dim control As New Label()
            lblNotificationTime = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "lblNotificationTime"
            control.AssociatedControlID = "txtNotificationTime"
            control.CssClass = "SmallText"
            control.Text = "Label"
            Return control
        End Function

        Private Function __BuildControltxtNotificationTime() As Infragistics.WebUI.WebDataInput.WebDateTimeEdit
            Dim control As New Infragistics.WebUI.WebDataInput.WebDateTimeEdit()
            txtNotificationTime = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtNotificationTime"
            control.CssClass = "SmallText"
            control.DisplayModeFormat = "t"
            control.EditModeFormat = "t"
            control.Fields = "2006-2-9-0-0-0-0"
            control.HorizontalAlign = HorizontalAlign.Right
            control.ImageDirectory = "~/library/images"
            control.Width = Unit.Pixel(75)
            Return control
        End Function

        Private Function __BuildControlchkNotifications() As CheckBox
            Dim control As New CheckBox()
            chkNotifications = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "chkNotifications"
            control.Checked = True
            Return control
        End Function

        Private Sub __BuildControlScheduledTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <table border=""0"" cellpadding=""0"" cellspacing=""5"">" & vbCrLf &
                "                                <tr>" & vbCrLf &
                "                                    <td>" & vbCrLf &
                "                                        "))
            Dim deleteLabel As Label = __BuildControllblDeleteTime()
            parser.AddParsedSubObject(deleteLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                                    <td>" & vbCrLf &
                "                                        "))
            Dim deleteTime As Infragistics.WebUI.WebDataInput.WebDateTimeEdit = __BuildControltxtDeleteTime()
            parser.AddParsedSubObject(deleteTime)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf &
                "                                </tr>" & vbCrLf &
                "                                <tr>" & vbCrLf &
                "                                    <td style=""height: 26px"">" & vbCrLf &
                "                                        "))
            Dim notificationLabel As Label = __BuildControllblNotificationTime()
            parser.AddParsedSubObject(notificationLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                                    <td style=""height: 26px"">" & vbCrLf &
                "                                        "))
            Dim notificationTime As Infragistics.WebUI.WebDataInput.WebDateTimeEdit = __BuildControltxtNotificationTime()
            parser.AddParsedSubObject(notificationTime)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22229, 289, True))
            Dim notifications As CheckBox = __BuildControlchkNotifications()
            parser.AddParsedSubObject(notifications)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf &
                "                                </tr>" & vbCrLf &
                "                            </table>" & vbCrLf &
                "                        "))
        End Sub

        Private Function __BuildControlboxScheduled() As Infragistics.WebUI.Misc.WebGroupBox
            Dim box As New Infragistics.WebUI.Misc.WebGroupBox()
            boxScheduled = box
            box.ApplyStyleSheetSkin(Me)
            box.Template = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlScheduledTemplate))
            box.ID = "boxScheduled"
            box.CssClass = "GroupBox"
            box.ImageDirectory = "~/library/images/"
            box.Text = "Scheduled Operations"
            Return box
        End Function

        Private Function __BuildControlScheduledPageView() As ComponentArt.Web.UI.PageView
            Dim view As New ComponentArt.Web.UI.PageView()
            view.ApplyStyleSheetSkin(Me)
            Dim parser As IParserAccessor = view
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim box As Infragistics.WebUI.Misc.WebGroupBox = __BuildControlboxScheduled()
            parser.AddParsedSubObject(box)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <br />" & vbCrLf & "                "))
            Return view
        End Function

        Private Function __BuildControllblLanguages() As Label
            Dim control As New Label()
            lblLanguages = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "lblLanguages"
            control.CssClass = "SmallText"
            control.Text = "Label"
            Return control
        End Function

        Private Function __BuildControllslLanguages() As ListBox
            Dim control As New ListBox()
            lslLanguages = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "lslLanguages"
            control.CssClass = "SmallText"
            control.Rows = 2
            control.Width = Unit.Pixel(200)
            Return control
        End Function

        Private Function __BuildControlchkSendErrors() As CheckBox
            Dim control As New CheckBox()
            chkSendErrors = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "chkSendErrors"
            control.Checked = True
            control.CssClass = "SmallText"
            control.Text = "Automatically send program errors to Welrarel Software"
            Return control
        End Function

        Private Sub __BuildControlSpamCenterTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <table border=""0"" cellpadding=""0"" cellspacing=""5"">" & vbCrLf &
                "                                <tr>" & vbCrLf &
                "                                    <td valign=""top"" width=""150"">" & vbCrLf &
                "                                        "))
            Dim languagesLabel As Label = __BuildControllblLanguages()
            parser.AddParsedSubObject(languagesLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                                    <td>" & vbCrLf &
                "                                        "))
            Dim languages As ListBox = __BuildControllslLanguages()
            parser.AddParsedSubObject(languages)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                                </tr>" & vbCrLf &
                "                                <tr>" & vbCrLf &
                "                                    <td colspan=""2"">" & vbCrLf &
                "                                        "))
            Dim sendErrors As CheckBox = __BuildControlchkSendErrors()
            parser.AddParsedSubObject(sendErrors)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                                </tr>" & vbCrLf &
                "                            </table>" & vbCrLf &
                "                        "))
        End Sub

        Private Function __BuildControlboxSpamCenter() As Infragistics.WebUI.Misc.WebGroupBox
            Dim box As New Infragistics.WebUI.Misc.WebGroupBox()
            boxSpamCenter = box
            box.ApplyStyleSheetSkin(Me)
            box.Template = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlSpamCenterTemplate))
            box.ID = "boxSpamCenter"
            box.CssClass = "GroupBox"
            box.ImageDirectory = "~/library/images/"
            box.Text = "SpamCenter"
            Return box
        End Function

        Private Function __BuildControlSpamCenterPageView() As ComponentArt.Web.UI.PageView
            Dim view As New ComponentArt.Web.UI.PageView()
            view.ApplyStyleSheetSkin(Me)
            Dim parser As IParserAccessor = view
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim box As Infragistics.WebUI.Misc.WebGroupBox = __BuildControlboxSpamCenter()
            parser.AddParsedSubObject(box)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <br />" & vbCrLf & "                "))
            Return view
        End Function

        Private Function __BuildControlADAlwaysItem() As ListItem
            Dim item As New ListItem()
            item.Selected = True
            item.Value = "Always"
            item.Text = "Always authenticate against Active Directory"
            Return item
        End Function

        Private Function __BuildControlADChooseItem() As ListItem
            Dim item As New ListItem()
            item.Value = "Choose"
            item.Text = "Choose for each site"
            Return item
        End Function

        Private Function __BuildControlADNeverItem() As ListItem
            Dim item As New ListItem()
            item.Value = "Never"
            item.Text = "Never authenticate against Active Directory"
            Return item
        End Function

        Private Sub __BuildControlADOptionsItems(ByVal items As ListItemCollection)
            Dim alwaysItem As ListItem = __BuildControlADAlwaysItem()
            items.Add(alwaysItem)
            Dim chooseItem As ListItem = __BuildControlADChooseItem()
            items.Add(chooseItem)
            Dim neverItem As ListItem = __BuildControlADNeverItem()
            items.Add(neverItem)
        End Sub

        Private Function __BuildControlrdoADOptions() As RadioButtonList
            Dim control As New RadioButtonList()
            rdoADOptions = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "rdoADOptions"
            control.CssClass = "SmallText"
            __BuildControlADOptionsItems(control.Items)
            Return control
        End Function

        Private Function __BuildControllblDefaultADDomain() As Label
            Dim control As New Label()
            lblDefaultADDomain = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "lblDefaultADDomain"
            control.AssociatedControlID = "txtDefaultADDomain"
            control.CssClass = "SmallText"
            control.Text = "Default Active Directory Domain"
            Return control
        End Function

        Private Function __BuildControltxtDefaultADDomain() As TextBox
            Dim control As New TextBox()
            txtDefaultADDomain = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtDefaultADDomain"
            control.CssClass = "SmallText"
            Return control
        End Function

        Private Function __BuildControllblDefaultOu() As Label
            Dim control As New Label()
            lblDefaultOu = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "lblDefaultOu"
            control.AssociatedControlID = "txtDefaultOu"
            control.CssClass = "SmallText"
            control.Text = "Default ou"
            Return control
        End Function

        Private Function __BuildControltxtDefaultOu() As TextBox
            Dim control As New TextBox()
            txtDefaultOu = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtDefaultOu"
            control.CssClass = "SmallText"
            Return control
        End Function

        Private Sub __BuildControlADSettingsTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <table border=""0"" cellpadding=""0"" cellspacing=""5"">" & vbCrLf &
                "                                <tr>" & vbCrLf &
                "                                    <td colspan=""2"">" & vbCrLf &
                "                                        "))
            Dim adOptions As RadioButtonList = __BuildControlrdoADOptions()
            parser.AddParsedSubObject(adOptions)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                                </tr>" & vbCrLf &
                "                                <tr>" & vbCrLf &
                "                                    <td align=""right"" style=""height: 26px"">" & vbCrLf &
                "                                        "))
            Dim domainLabel As Label = __BuildControllblDefaultADDomain()
            parser.AddParsedSubObject(domainLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                                    <td style=""height: 26px"">" & vbCrLf &
                "                                        "))
            Dim domain As TextBox = __BuildControltxtDefaultADDomain()
            parser.AddParsedSubObject(domain)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                                </tr>" & vbCrLf &
                "                                <tr>" & vbCrLf &
                "                                    <td align=""right"" style=""height: 26px"">" & vbCrLf &
                "                                        "))
            Dim ouLabel As Label = __BuildControllblDefaultOu()
            parser.AddParsedSubObject(ouLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                                    <td style=""height: 26px"">" & vbCrLf &
                "                                        "))
            Dim ou As TextBox = __BuildControltxtDefaultOu()
            parser.AddParsedSubObject(ou)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                                </tr>" & vbCrLf &
                "                            </table>" & vbCrLf &
                "                        "))
        End Sub

        Private Function __BuildControlboxADSettings() As Infragistics.WebUI.Misc.WebGroupBox
            Dim box As New Infragistics.WebUI.Misc.WebGroupBox()
            boxADSettings = box
            box.ApplyStyleSheetSkin(Me)
            box.Template = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlADSettingsTemplate))
            box.ID = "boxADSettings"
            box.CssClass = "GroupBox"
            box.ImageDirectory = "~/library/images/"
            box.Text = "Active Directory Settings"
            Return box
        End Function

        Private Function __BuildControlADSettingsPageView() As ComponentArt.Web.UI.PageView
            Dim view As New ComponentArt.Web.UI.PageView()
            view.ApplyStyleSheetSkin(Me)
            Dim parser As IParserAccessor = view
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim box As Infragistics.WebUI.Misc.WebGroupBox = __BuildControlboxADSettings()
            parser.AddParsedSubObject(box)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <br />" & vbCrLf & "                "))
            Return view
        End Function

        Private Function __BuildControllblExchangePickup() As Label
            Dim control As New Label()
            lblExchangePickup = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "lblExchangePickup"
            control.AssociatedControlID = "txtExchangePickup"
            control.CssClass = "SmallText"
            control.Text = "Label"
            Return control
        End Function

        Private Function __BuildControltxtExchangePickup() As TextBox
            Dim control As New TextBox()
            txtExchangePickup = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtExchangePickup"
            control.CssClass = "SmallText"
            control.Width = Unit.Pixel(300)
            Return control
        End Function

        Private Sub __BuildControlExchangeTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <table border=""0"" cellpadding=""0"" cellspacing=""5"">" & vbCrLf &
                "                                <tr>" & vbCrLf &
                "                                    <td>" & vbCrLf &
                "                                        "))
            Dim pickupLabel As Label = __BuildControllblExchangePickup()
            parser.AddParsedSubObject(pickupLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                                    <td style=""width: 3px"">" & vbCrLf &
                "                                        "))
            Dim pickup As TextBox = __BuildControltxtExchangePickup()
            parser.AddParsedSubObject(pickup)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
                "                                </tr>" & vbCrLf &
                "                            </table>" & vbCrLf &
                "                        "))
        End Sub

        Private Function __BuildControlboxExchange() As Infragistics.WebUI.Misc.WebGroupBox
            Dim box As New Infragistics.WebUI.Misc.WebGroupBox()
            boxExchange = box
            box.ApplyStyleSheetSkin(Me)
            box.Template = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlExchangeTemplate))
            box.ID = "boxExchange"
            box.CssClass = "GroupBox"
            box.ImageDirectory = "~/library/images/"
            box.Text = "Microsoft Exchange"
            Return box
        End Function

        Private Function __BuildControlExchangePageView() As ComponentArt.Web.UI.PageView
            Dim view As New ComponentArt.Web.UI.PageView()
            view.ApplyStyleSheetSkin(Me)
            Dim parser As IParserAccessor = view
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim box As Infragistics.WebUI.Misc.WebGroupBox = __BuildControlboxExchange()
            parser.AddParsedSubObject(box)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <br />" & vbCrLf & "                "))
            Return view
        End Function

        Private Sub __BuildControlPageViews(ByVal controls As ControlCollection)
            Dim scheduledView As ComponentArt.Web.UI.PageView = __BuildControlScheduledPageView()
            controls.Add(scheduledView)
            Dim spamCenterView As ComponentArt.Web.UI.PageView = __BuildControlSpamCenterPageView()
            controls.Add(spamCenterView)
            Dim adSettingsView As ComponentArt.Web.UI.PageView = __BuildControlADSettingsPageView()
            controls.Add(adSettingsView)
            Dim exchangeView As ComponentArt.Web.UI.PageView = __BuildControlExchangePageView()
            controls.Add(exchangeView)
        End Sub

        Private Function __BuildControlMultiPage1() As ComponentArt.Web.UI.MultiPage
            Dim pages As New ComponentArt.Web.UI.MultiPage()
            MultiPage1 = pages
            pages.ApplyStyleSheetSkin(Me)
            pages.ID = "MultiPage1"
            pages.CssClass = "MultiPage"
            pages.Width = Unit.Pixel(500)
            __BuildControlPageViews(pages.Controls)
            Return pages
        End Function

        Private Function __BuildControlbtnSave() As Button
            Dim control As New Button()
            btnSave = control
            control.ApplyStyleSheetSkin(Me)
            control.ID = "btnSave"
            Return control
        End Function

        Private Function __BuildControlResults() As Label
            Dim control As New Label()
            Results = control
            control.ApplyStyleSheetSkin(Me)
            control.ID = "Results"
            control.CssClass = "SmallText"
            control.Font.Bold = True
            control.Visible = False
            Return control
        End Function

        Private Function __BuildControlMyPanel() As Panel
            Dim control As New Panel()
            MyPanel = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "MyPanel"
            control.CssClass = "Panel"
            control.Width = Unit.Pixel(500)
            Dim parser As IParserAccessor = control
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim introduction As Label = __BuildControllblIntroduction()
            parser.AddParsedSubObject(introduction)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <br />" & vbCrLf &
                "            <br />" & vbCrLf &
                "            "))
            Dim strip As ComponentArt.Web.UI.TabStrip = __BuildControlTabStrip1()
            parser.AddParsedSubObject(strip)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim pages As ComponentArt.Web.UI.MultiPage = __BuildControlMultiPage1()
            parser.AddParsedSubObject(pages)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div align=""center"">" & vbCrLf &
                "                "))
            Dim save As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(save)
            parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                "))
            Dim resultLabel As Label = __BuildControlResults()
            parser.AddParsedSubObject(resultLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        "))
            Return control
        End Function

        Private Sub __BuildControlContent2(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            Dim title As Literal = __BuildControlPageTitle()
            parser.AddParsedSubObject(title)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf &
                "    <div id=""Help"">" & vbCrLf &
                "        "))
            Dim help As ImageButton = __BuildControlHelpButton()
            parser.AddParsedSubObject(help)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf &
                "    <div id=""Content"">" & vbCrLf &
                "        "))
            Dim panel As Panel = __BuildControlMyPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        Private Sub __BuildControlTree(ByVal pageControl As system_options_aspx)
            pageControl.MasterPageFile = "~/master.master"
            pageControl.Title = "Welrarel SpamCenter :: Settings"
            pageControl.Culture = "Auto"
            pageControl.UICulture = "Auto"
            pageControl.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("Menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Me.AddContentTemplate("Content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = pageControl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return -1989504373
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
