Option Strict On
Option Explicit On

Imports System.Web.UI
Imports ComponentArt.Web.UI
Imports WebControls = System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class controls_mu_quarantine_ascx
        Inherits mu_quarantine

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/controls/mu_quarantine.ascx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function __BuildControlnowViewing() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            nowViewing = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "nowViewing"
            ctrl.CssClass = "SmallText"
            Return ctrl
        End Function

        Private Function __BuildControlrssButton() As WebControls.ImageButton
            Dim ctrl As New WebControls.ImageButton()
            rssButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "rssButton"
            ctrl.ImageUrl = "~/library/images/rss.gif"
            Return ctrl
        End Function

        Private Function __BuildControlMsgIdColumn() As GridColumn
            Dim column As New GridColumn()
            column.DataField = "msgID"
            column.Visible = False
            Return column
        End Function

        Private Function __BuildControlIconColumn() As GridColumn
            Dim column As New GridColumn()
            column.Align = TextAlign.Center
            column.DataCellClientTemplateId = "EmailIconTemplate"
            column.FixedWidth = True
            column.HeadingImageUrl = "icon_icon.gif"
            column.Width = 20
            column.AllowGrouping = InheritBool.True
            Return column
        End Function

        Private Function __BuildControlMailboxColumn() As GridColumn
            Dim column As New GridColumn()
            column.Align = TextAlign.Left
            column.AllowGrouping = InheritBool.False
            column.DataField = "LoweredEmail"
            column.HeadingText = "Mailbox"
            Return column
        End Function

        Private Function __BuildControlSenderColumn() As GridColumn
            Dim column As New GridColumn()
            column.DataCellClientTemplateId = "SenderTemplate"
            column.DataField = "sender"
            column.HeadingText = "Sender"
            column.IsSearchable = True
            column.Width = 150
            Return column
        End Function

        Private Function __BuildControlSubjectColumn() As GridColumn
            Dim column As New GridColumn()
            column.DataCellClientTemplateId = "SubjectTemplate"
            column.DataField = "subject"
            column.IsSearchable = True
            column.AllowEditing = InheritBool.True
            column.Width = 300
            Return column
        End Function

        Private Function __BuildControlSclColumn() As GridColumn
            Dim column As New GridColumn()
            column.Align = TextAlign.Center
            column.DataField = "SCL"
            column.AllowGrouping = InheritBool.False
            Return column
        End Function

        Private Function __BuildControlReceivedColumn() As GridColumn
            Dim column As New GridColumn()
            column.Align = TextAlign.Right
            column.AllowGrouping = InheritBool.True
            column.DataField = "receivedDate"
            column.HeadingText = "Received"
            column.Width = 135
            Return column
        End Function

        Private Function __BuildControlActionsColumn() As GridColumn
            Dim column As New GridColumn()
            column.Align = TextAlign.Center
            column.AllowGrouping = InheritBool.True
            column.DataCellClientTemplateId = "ActionTemplate"
            column.EditControlType = GridColumnEditControlType.Custom
            column.HeadingText = "Actions"
            column.Width = 125
            Return column
        End Function

        Private Sub __BuildControlColumns(ByVal columns As GridColumnCollection)
            Dim msgIdColumn As GridColumn = __BuildControlMsgIdColumn()
            columns.Add(msgIdColumn)
            Dim iconColumn As GridColumn = __BuildControlIconColumn()
            columns.Add(iconColumn)
            Dim mailboxColumn As GridColumn = __BuildControlMailboxColumn()
            columns.Add(mailboxColumn)
            Dim senderColumn As GridColumn = __BuildControlSenderColumn()
            columns.Add(senderColumn)
            Dim subjectColumn As GridColumn = __BuildControlSubjectColumn()
            columns.Add(subjectColumn)
            Dim sclColumn As GridColumn = __BuildControlSclColumn()
            columns.Add(sclColumn)
            Dim receivedColumn As GridColumn = __BuildControlReceivedColumn()
            columns.Add(receivedColumn)
            Dim actionsColumn As GridColumn = __BuildControlActionsColumn()
            columns.Add(actionsColumn)
        End Sub

        Private Function __BuildControlGridLevel() As GridLevel
            Dim level As New GridLevel()
            level.AlternatingRowCssClass = "AlternatingRow"
            level.DataCellCssClass = "DataCell"
            level.DataKeyField = "msgID"
            level.GroupHeadingCssClass = "GroupHeading"
            level.HeadingCellCssClass = "HeadingCell"
            level.HeadingRowCssClass = "HeadingRow"
            level.HeadingTextCssClass = "HeadingCellText"
            level.RowCssClass = "Row"
            level.SelectedRowCssClass = "SelectedRow"
            level.SortAscendingImageUrl = "asc.gif"
            level.SortDescendingImageUrl = "desc.gif"
            level.ShowSelectorCells = True
            __BuildControlColumns(level.Columns)
            Return level
        End Function

        Private Sub __BuildControlLevels(ByVal levels As GridLevelCollection)
            Dim level As GridLevel = __BuildControlGridLevel()
            levels.Add(level)
        End Sub

        Private Function __BuildControlActionTemplate() As ClientTemplate
            Dim template As New ClientTemplate()
            ActionTemplate = template
            DirectCast(template, Control).ID = "ActionTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26016, 259, True))
            Return template
        End Function

        Private Function __BuildControlSenderTemplate() As ClientTemplate
            Dim template As New ClientTemplate()
            SenderTemplate = template
            DirectCast(template, Control).ID = "SenderTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div title=""## DataItem.GetMember('sender').Value ##"">" & vbCrLf & "                                ## DataItem.GetMember(""sender"").Value ##</div>" & vbCrLf & "                        "))
            Return template
        End Function

        Private Function __BuildControlEmailIconTemplate() As ClientTemplate
            Dim template As New ClientTemplate()
            EmailIconTemplate = template
            DirectCast(template, Control).ID = "EmailIconTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <img border=""0"" height=""15"" src=""/spamcenter/library/images/msg_unread.gif"" width=""20"" />" & vbCrLf & "                        "))
            Return template
        End Function

        Private Function __BuildControlSubjectTemplate() As ClientTemplate
            Dim template As New ClientTemplate()
            SubjectTemplate = template
            DirectCast(template, Control).ID = "SubjectTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26275, 326, True))
            Return template
        End Function

        Private Function __BuildControlLoadingFeedbackTemplate() As ClientTemplate
            Dim template As New ClientTemplate()
            LoadingFeedbackTemplate = template
            DirectCast(template, Control).ID = "LoadingFeedbackTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26601, 526, True))
            Return template
        End Function

        Private Function __BuildControlSliderTemplate() As ClientTemplate
            Dim template As New ClientTemplate()
            SliderTemplate = template
            DirectCast(template, Control).ID = "SliderTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27127, 416, True))
            Return template
        End Function

        Private Sub __BuildControlClientTemplates(ByVal templates As System.Collections.ArrayList)
            Dim actionTemplateCtrl As ClientTemplate = __BuildControlActionTemplate()
            templates.Add(actionTemplateCtrl)
            Dim senderTemplateCtrl As ClientTemplate = __BuildControlSenderTemplate()
            templates.Add(senderTemplateCtrl)
            Dim emailIconTemplateCtrl As ClientTemplate = __BuildControlEmailIconTemplate()
            templates.Add(emailIconTemplateCtrl)
            Dim subjectTemplateCtrl As ClientTemplate = __BuildControlSubjectTemplate()
            templates.Add(subjectTemplateCtrl)
            Dim loadingFeedbackTemplateCtrl As ClientTemplate = __BuildControlLoadingFeedbackTemplate()
            templates.Add(loadingFeedbackTemplateCtrl)
            Dim sliderTemplateCtrl As ClientTemplate = __BuildControlSliderTemplate()
            templates.Add(sliderTemplateCtrl)
        End Sub

        Private Function __BuildControlGrid1() As Grid
            Dim ctrl As New Grid()
            Grid1 = ctrl
            DirectCast(ctrl, Control).ApplyStyleSheetSkin(Me.Page)
            DirectCast(ctrl, Control).ID = "Grid1"
            ctrl.AllowHorizontalScrolling = False
            ctrl.AllowTextSelection = False
            ctrl.AutoAdjustPageSize = False
            ctrl.AutoCallBackOnDelete = True
            ctrl.AutoCallBackOnInsert = False
            ctrl.AutoFocusSearchBox = False
            ctrl.AutoPostBackOnUpdate = False
            ctrl.ClientSideOnDelete = "onDelete"
            ctrl.CollapseSlide = SlideType.None
            DirectCast(ctrl, WebControls.WebControl).CssClass = "Grid"
            ctrl.EmptyGridText = "No messages found"
            DirectCast(ctrl, Control).EnableViewState = True
            ctrl.FillContainer = False
            ctrl.FooterCssClass = "GridFooter"
            ctrl.GroupByTextCssClass = "GroupByText"
            ctrl.GroupingNotificationTextCssClass = "GridHeaderText"
            ctrl.GroupingPageSize = 10
            ctrl.HeaderCssClass = "GridHeader"
            ctrl.ImagesBaseUrl = "~/library/images"
            ctrl.LoadingPanelClientTemplateId = "LoadingFeedbackTemplate"
            ctrl.LoadingPanelPosition = GridRelativePosition.MiddleCenter
            ctrl.OnContextMenu = "ShowContextMenu"
            ctrl.PagerButtonHeight = 22
            ctrl.PagerButtonWidth = 41
            ctrl.PagerImagesFolderUrl = "~/library/images/pager"
            ctrl.PagerTextCssClass = "GridFooterText"
            ctrl.PageSize = 15
            ctrl.RunningMode = GridRunningMode.Callback
            ctrl.SearchOnKeyPress = True
            ctrl.ShowHeader = True
            ctrl.ShowSearchBox = True
            ctrl.SliderGripWidth = 10
            ctrl.SliderHeight = 10
            ctrl.SliderPopupClientTemplateId = "SliderTemplate"
            ctrl.SliderPopupOffsetX = 100
            ctrl.SliderWidth = 150
            ctrl.Sort = "receivedDate DESC"
            ctrl.TreeLineImageHeight = 19
            ctrl.TreeLineImagesFolderUrl = "~/library/images/lines"
            ctrl.TreeLineImageWidth = 22
            ctrl.PagerStyle = GridPagerStyle.Slider
            DirectCast(ctrl, WebControls.WebControl).Width = New WebControls.Unit(750.0, WebControls.UnitType.Pixel)
            __BuildControlLevels(ctrl.Levels)
            __BuildControlClientTemplates(ctrl.ClientTemplates)
            Return ctrl
        End Function

        Private Function __BuildControlLabel1() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            Label1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "Label1"
            ctrl.Font.Size = WebControls.FontUnit.XXSmall
            ctrl.Text = "To select multiple items, hold Ctrl + Click.  Use the right mouse button for actions."
            Return ctrl
        End Function

        Private Function __BuildControldeleteAll() As WebControls.Button
            Dim ctrl As New WebControls.Button()
            deleteAll = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "deleteAll"
            Return ctrl
        End Function

        Private Function __BuildControlchkAddSafeSender() As WebControls.CheckBox
            Dim ctrl As New WebControls.CheckBox()
            chkAddSafeSender = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "chkAddSafeSender"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Add sender to Safe Sender list"
            ctrl.TextAlign = WebControls.TextAlign.Left
            Return ctrl
        End Function

        Private Function __BuildControlDefaultItemLook() As ItemLook
            Dim look As New ItemLook()
            look.CssClass = "MenuItem"
            look.ExpandedCssClass = "MenuItemHover"
            look.HoverCssClass = "MenuItemHover"
            look.LabelPaddingBottom = New WebControls.Unit(4.0, WebControls.UnitType.Pixel)
            look.LabelPaddingLeft = New WebControls.Unit(10.0, WebControls.UnitType.Pixel)
            look.LabelPaddingRight = New WebControls.Unit(10.0, WebControls.UnitType.Pixel)
            look.LabelPaddingTop = New WebControls.Unit(3.0, WebControls.UnitType.Pixel)
            look.LeftIconHeight = New WebControls.Unit(18.0, WebControls.UnitType.Pixel)
            look.LeftIconWidth = New WebControls.Unit(20.0, WebControls.UnitType.Pixel)
            look.LookId = "DefaultItemLook"
            Return look
        End Function

        Private Function __BuildControlBreakItemLook() As ItemLook
            Dim look As New ItemLook()
            look.CssClass = "MenuBreak"
            look.LookId = "BreakItem"
            Return look
        End Function

        Private Sub __BuildControlItemLooks(ByVal looks As ItemLookCollection)
            Dim defaultLook As ItemLook = __BuildControlDefaultItemLook()
            looks.Add(defaultLook)
            Dim breakLook As ItemLook = __BuildControlBreakItemLook()
            looks.Add(breakLook)
        End Sub

        Private Function __BuildControlDelete() As MenuItem
            Dim item As New MenuItem()
            Delete = item
            DirectCast(item, Control).ApplyStyleSheetSkin(Me.Page)
            DirectCast(item, NavigationNode).AutoPostBackOnSelect = True
            DirectCast(item, BaseMenuItem).DefaultSubGroupCssClass = "MenuGroup"
            item.DefaultSubGroupItemSpacing = New WebControls.Unit(1.0, WebControls.UnitType.Pixel)
            DirectCast(item, BaseMenuItem).Look.HoverLeftIconUrl = "icon_del_over.gif"
            DirectCast(item, BaseMenuItem).Look.LeftIconUrl = "icon_del.gif"
            item.SubGroupCssClass = "MenuGroup"
            item.SubGroupItemSpacing = New WebControls.Unit(1.0, WebControls.UnitType.Pixel)
            DirectCast(item, NavigationNode).Text = "Delete"
            DirectCast(item, NavigationNode).Value = "Delete"
            DirectCast(item, NavigationNode).ID = "Delete"
            Return item
        End Function

        Private Function __BuildControlRelease() As MenuItem
            Dim item As New MenuItem()
            Release = item
            DirectCast(item, Control).ApplyStyleSheetSkin(Me.Page)
            DirectCast(item, NavigationNode).AutoPostBackOnSelect = True
            DirectCast(item, BaseMenuItem).DefaultSubGroupCssClass = "MenuGroup"
            item.DefaultSubGroupItemSpacing = New WebControls.Unit(1.0, WebControls.UnitType.Pixel)
            DirectCast(item, BaseMenuItem).Look.HoverLeftIconUrl = "icon_rel_over.gif"
            DirectCast(item, BaseMenuItem).Look.LeftIconUrl = "icon_rel.gif"
            item.SubGroupCssClass = "MenuGroup"
            item.SubGroupItemSpacing = New WebControls.Unit(1.0, WebControls.UnitType.Pixel)
            DirectCast(item, NavigationNode).Text = "Release"
            DirectCast(item, NavigationNode).Value = "Release"
            DirectCast(item, NavigationNode).ID = "Release"
            Return item
        End Function

        Private Sub __BuildControlMenuItems(ByVal items As MenuItemCollection)
            Dim deleteItem As MenuItem = __BuildControlDelete()
            items.Add(deleteItem)
            Dim releaseItem As MenuItem = __BuildControlRelease()
            items.Add(releaseItem)
        End Sub

        Private Function __BuildControlGridContextMenu() As Menu
            Dim ctrl As New Menu()
            GridContextMenu = ctrl
            DirectCast(ctrl, Control).ApplyStyleSheetSkin(Me.Page)
            DirectCast(ctrl, Control).ID = "GridContextMenu"
            DirectCast(ctrl, BaseMenu).CollapseSlide = SlideType.None
            DirectCast(ctrl, BaseMenu).CollapseTransition = TransitionType.Fade
            ctrl.ContextMenu = ContextMenuType.Custom
            DirectCast(ctrl, WebControls.WebControl).CssClass = "MenuGroup"
            DirectCast(ctrl, BaseMenu).DefaultGroupCssClass = "MenuGroup"
            ctrl.DefaultGroupItemSpacing = New WebControls.Unit(1.0, WebControls.UnitType.Pixel)
            DirectCast(ctrl, BaseMenu).DefaultItemLookId = "DefaultItemLook"
            DirectCast(ctrl, Control).EnableViewState = False
            ctrl.ExpandDelay = 250
            DirectCast(ctrl, BaseMenu).ExpandSlide = SlideType.None
            DirectCast(ctrl, BaseMenu).ExpandTransition = TransitionType.Fade
            DirectCast(ctrl, BaseNavigator).ImagesBaseUrl = "~/library/images/"
            ctrl.Orientation = GroupOrientation.Vertical
            DirectCast(ctrl, BaseNavigator).AutoPostBackOnSelect = True
            DirectCast(ctrl, WebControls.WebControl).Width = New WebControls.Unit(75.0, WebControls.UnitType.Pixel)
            __BuildControlItemLooks(DirectCast(ctrl, BaseMenu).ItemLooks)
            __BuildControlMenuItems(ctrl.Items)
            Return ctrl
        End Function

        Private Sub __BuildControlTree(ByVal container As controls_mu_quarantine_ascx)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div xmlns=""http://schemas.componentart.com/intellisense/webui/"">" & vbCrLf & "    <table border=""0"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td align=""left"">" & vbCrLf & "                "))
            Dim nowViewingCtrl As WebControls.Label = __BuildControlnowViewing()
            parser.AddParsedSubObject(nowViewingCtrl)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            <td align=""right"" style=""height: 16px; padding-right: 12px;"" valign=""top"">" & vbCrLf & "                &nbsp;"))
            Dim rssButtonCtrl As WebControls.ImageButton = __BuildControlrssButton()
            parser.AddParsedSubObject(rssButtonCtrl)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"" align=""left"" valign=""top"">" & vbCrLf & "                "))
            Dim gridCtrl As Grid = __BuildControlGrid1()
            parser.AddParsedSubObject(gridCtrl)
            parser.AddParsedSubObject(New LiteralControl("                " & vbCrLf & "                "))
            Dim labelCtrl As WebControls.Label = __BuildControlLabel1()
            parser.AddParsedSubObject(labelCtrl)
            parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" width=""760"">" & vbCrLf & "                    <tr valign=""top"">" & vbCrLf & "                        <td style=""padding-right: 10px; padding-top: 10px;"">"))
            Dim deleteAllCtrl As WebControls.Button = __BuildControldeleteAll()
            parser.AddParsedSubObject(deleteAllCtrl)
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf & "                        </td>" & vbCrLf & "                        <td style=""padding-right: 10px; padding-top: 10px"" align=""right"">" & vbCrLf & "                            "))
            Dim safeSenderCtrl As WebControls.CheckBox = __BuildControlchkAddSafeSender()
            parser.AddParsedSubObject(safeSenderCtrl)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>    " & vbCrLf & "</div>" & vbCrLf & vbCrLf))
            Dim menuCtrl As Menu = __BuildControlGridContextMenu()
            parser.AddParsedSubObject(menuCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
        End Sub

    End Class
End Namespace
