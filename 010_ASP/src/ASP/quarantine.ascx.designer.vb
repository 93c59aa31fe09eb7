Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class controls_quarantine_ascx
        Inherits Global.user_quarantine

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/controls/quarantine.ascx"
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

        Private Function __BuildControlnowViewing() As Label
            Dim label As New Label()
            nowViewing = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "nowViewing"
            label.CssClass = "SmallText"
            Return label
        End Function

        Private Function __BuildControlrssButton() As ImageButton
            Dim button As New ImageButton()
            rssButton = button
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "rssButton"
            button.ImageUrl = "~/library/images/rss.gif"
            Return button
        End Function

        Private Function __BuildControlMessageIdColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.DataField = "msgID"
            column.Visible = False
            Return column
        End Function

        Private Function __BuildControlEmailIconColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.Align = ComponentArt.Web.UI.TextAlign.Center
            column.AllowGrouping = ComponentArt.Web.UI.InheritBool.[True]
            column.AllowSorting = ComponentArt.Web.UI.InheritBool.[True]
            column.DataCellClientTemplateId = "EmailIconTemplate"
            column.DataField = "LoweredEmail"
            column.FixedWidth = True
            column.HeadingImageUrl = "icon_icon.gif"
            column.Width = 20
            column.HeadingText = "Email"
            Return column
        End Function

        Private Function __BuildControlSclColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.Align = ComponentArt.Web.UI.TextAlign.Center
            column.AllowGrouping = ComponentArt.Web.UI.InheritBool.[True]
            column.DataCellClientTemplateId = "SCLTemplate"
            column.DataField = "SCL"
            column.FixedWidth = True
            column.Width = 40
            Return column
        End Function

        Private Function __BuildControlSenderColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.DataCellClientTemplateId = "SenderTemplate"
            column.DataField = "sender"
            column.HeadingText = "Sender"
            column.IsSearchable = True
            column.Width = 150
            Return column
        End Function

        Private Function __BuildControlSubjectColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.AllowEditing = ComponentArt.Web.UI.InheritBool.[False]
            column.DataCellClientTemplateId = "SubjectTemplate"
            column.DataField = "Subject"
            column.IsSearchable = True
            column.Width = 300
            Return column
        End Function

        Private Function __BuildControlReceivedColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.Align = ComponentArt.Web.UI.TextAlign.Right
            column.AllowGrouping = ComponentArt.Web.UI.InheritBool.[False]
            column.DataField = "receivedDate"
            column.HeadingText = "Received"
            column.Width = 115
            Return column
        End Function

        Private Function __BuildControlActionsColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.Align = ComponentArt.Web.UI.TextAlign.Center
            column.AllowGrouping = ComponentArt.Web.UI.InheritBool.[False]
            column.AllowSorting = ComponentArt.Web.UI.InheritBool.[False]
            column.DataCellClientTemplateId = "ActionTemplate"
            column.EditControlType = ComponentArt.Web.UI.GridColumnEditControlType.EditCommand
            column.HeadingText = "Actions"
            column.Width = 75
            Return column
        End Function

        Private Sub __BuildControlGridColumns(ByVal columns As ComponentArt.Web.UI.GridColumnCollection)
            Dim messageIdColumn As ComponentArt.Web.UI.GridColumn = __BuildControlMessageIdColumn()
            columns.Add(messageIdColumn)
            Dim emailIconColumn As ComponentArt.Web.UI.GridColumn = __BuildControlEmailIconColumn()
            columns.Add(emailIconColumn)
            Dim sclColumn As ComponentArt.Web.UI.GridColumn = __BuildControlSclColumn()
            columns.Add(sclColumn)
            Dim senderColumn As ComponentArt.Web.UI.GridColumn = __BuildControlSenderColumn()
            columns.Add(senderColumn)
            Dim subjectColumn As ComponentArt.Web.UI.GridColumn = __BuildControlSubjectColumn()
            columns.Add(subjectColumn)
            Dim receivedColumn As ComponentArt.Web.UI.GridColumn = __BuildControlReceivedColumn()
            columns.Add(receivedColumn)
            Dim actionsColumn As ComponentArt.Web.UI.GridColumn = __BuildControlActionsColumn()
            columns.Add(actionsColumn)
        End Sub

        Private Function __BuildControlGridLevel() As ComponentArt.Web.UI.GridLevel
            Dim level As New ComponentArt.Web.UI.GridLevel()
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
            level.ShowSelectorCells = False
            __BuildControlGridColumns(level.Columns)
            Return level
        End Function

        Private Sub __BuildControlGridLevels(ByVal levels As ComponentArt.Web.UI.GridLevelCollection)
            Dim level As ComponentArt.Web.UI.GridLevel = __BuildControlGridLevel()
            levels.Add(level)
        End Sub

        Private Function __BuildControlActionTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            ActionTemplate = template
            template.ID = "ActionTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23036, 514, True))
            Return template
        End Function

        Private Function __BuildControlSenderTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            SenderTemplate = template
            template.ID = "SenderTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div title=""## DataItem.GetMember('sender').Value ##"">" & vbCrLf & "                                ## DataItem.GetMember(""sender"").Value ##</div>" & vbCrLf & "                        "))
            Return template
        End Function

        Private Function __BuildControlSCLTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            SCLTemplate = template
            template.ID = "SCLTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23550, 264, True))
            Return template
        End Function

        Private Function __BuildControlEmailIconTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            EmailIconTemplate = template
            template.ID = "EmailIconTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <img align=""absbottom"" border=""0"" height=""15"" src=""../library/images/msg_unread.gif""" & vbCrLf & "                                title=""## DataItem.GetMember('LoweredEmail').Value ##"" width=""20"" />" & vbCrLf & "                        "))
            Return template
        End Function

        Private Function __BuildControlSubjectTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            SubjectTemplate = template
            template.ID = "SubjectTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23814, 326, True))
            Return template
        End Function

        Private Function __BuildControlLoadingFeedbackTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            LoadingFeedbackTemplate = template
            template.ID = "LoadingFeedbackTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24140, 517, True))
            Return template
        End Function

        Private Function __BuildControlSliderTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            SliderTemplate = template
            template.ID = "SliderTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24657, 416, True))
            Return template
        End Function

        Private Sub __BuildControlClientTemplates(ByVal templates As System.Collections.ArrayList)
            Dim actionTemplateControl As ComponentArt.Web.UI.ClientTemplate = __BuildControlActionTemplate()
            templates.Add(actionTemplateControl)
            Dim senderTemplateControl As ComponentArt.Web.UI.ClientTemplate = __BuildControlSenderTemplate()
            templates.Add(senderTemplateControl)
            Dim sclTemplateControl As ComponentArt.Web.UI.ClientTemplate = __BuildControlSCLTemplate()
            templates.Add(sclTemplateControl)
            Dim emailIconTemplateControl As ComponentArt.Web.UI.ClientTemplate = __BuildControlEmailIconTemplate()
            templates.Add(emailIconTemplateControl)
            Dim subjectTemplateControl As ComponentArt.Web.UI.ClientTemplate = __BuildControlSubjectTemplate()
            templates.Add(subjectTemplateControl)
            Dim loadingTemplateControl As ComponentArt.Web.UI.ClientTemplate = __BuildControlLoadingFeedbackTemplate()
            templates.Add(loadingTemplateControl)
            Dim sliderTemplateControl As ComponentArt.Web.UI.ClientTemplate = __BuildControlSliderTemplate()
            templates.Add(sliderTemplateControl)
        End Sub

        Private Function __BuildControlGrid1() As ComponentArt.Web.UI.Grid
            Dim grid As New ComponentArt.Web.UI.Grid()
            Grid1 = grid
            grid.ApplyStyleSheetSkin(Me.Page)
            grid.ID = "Grid1"
            grid.AllowHorizontalScrolling = False
            grid.AllowTextSelection = False
            grid.AutoAdjustPageSize = False
            grid.AutoCallBackOnDelete = True
            grid.AutoCallBackOnInsert = False
            grid.AutoFocusSearchBox = False
            grid.AutoPostBackOnUpdate = False
            grid.ClientSideOnDelete = "onDelete"
            grid.CollapseSlide = ComponentArt.Web.UI.SlideType.None
            grid.CssClass = "Grid"
            grid.EmptyGridText = "No messages found"
            grid.EnableViewState = True
            grid.FillContainer = False
            grid.FooterCssClass = "GridFooter"
            grid.GroupByTextCssClass = "GroupByText"
            grid.GroupingNotificationTextCssClass = "GridHeaderText"
            grid.GroupingPageSize = 10
            grid.HeaderCssClass = "GridHeader"
            grid.ImagesBaseUrl = "~/library/images"
            grid.LoadingPanelClientTemplateId = "LoadingFeedbackTemplate"
            grid.LoadingPanelPosition = ComponentArt.Web.UI.GridRelativePosition.MiddleCenter
            grid.OnContextMenu = "ShowContextMenu"
            grid.PagerButtonHeight = 22
            grid.PagerButtonWidth = 41
            grid.PagerImagesFolderUrl = "~/library/images/pager"
            grid.PagerStyle = ComponentArt.Web.UI.GridPagerStyle.Slider
            grid.PagerTextCssClass = "GridFooterText"
            grid.PageSize = 15
            grid.RunningMode = ComponentArt.Web.UI.GridRunningMode.Callback
            grid.SearchOnKeyPress = True
            grid.ShowHeader = True
            grid.ShowSearchBox = True
            grid.SliderGripWidth = 10
            grid.SliderHeight = 10
            grid.SliderPopupClientTemplateId = "SliderTemplate"
            grid.SliderPopupOffsetX = 100
            grid.SliderWidth = 150
            grid.Sort = "receivedDate DESC"
            grid.TreeLineImageHeight = 20
            grid.TreeLineImagesFolderUrl = "~/library/images/lines"
            grid.TreeLineImageWidth = 19
            grid.Width = New Unit(100.0R, UnitType.Percentage)
            __BuildControlGridLevels(grid.Levels)
            __BuildControlClientTemplates(grid.ClientTemplates)
            Return grid
        End Function

        Private Function __BuildControlLabel1() As Label
            Dim label As New Label()
            Label1 = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "Label1"
            label.Font.Size = FontUnit.XXSmall
            label.Text = "To select multiple items, hold Ctrl + Click.  Use the right mouse button for actions."
            Return label
        End Function

        Private Function __BuildControldeleteAll() As Button
            Dim button As New Button()
            deleteAll = button
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "deleteAll"
            Return button
        End Function

        Private Function __BuildControlchkAddSafeSender() As CheckBox
            Dim checkBox As New CheckBox()
            chkAddSafeSender = checkBox
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "chkAddSafeSender"
            checkBox.CssClass = "SmallText"
            checkBox.Text = "Add sender to Safe Sender list"
            checkBox.TextAlign = System.Web.UI.WebControls.TextAlign.Left
            Return checkBox
        End Function

        Private Function __BuildControlDefaultItemLook() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "MenuItem"
            look.ExpandedCssClass = "MenuItemHover"
            look.HoverCssClass = "MenuItemHover"
            look.LabelPaddingBottom = New Unit(4.0R, UnitType.Pixel)
            look.LabelPaddingLeft = New Unit(10.0R, UnitType.Pixel)
            look.LabelPaddingRight = New Unit(10.0R, UnitType.Pixel)
            look.LabelPaddingTop = New Unit(3.0R, UnitType.Pixel)
            look.LeftIconHeight = New Unit(18.0R, UnitType.Pixel)
            look.LeftIconWidth = New Unit(20.0R, UnitType.Pixel)
            look.LookId = "DefaultItemLook"
            Return look
        End Function

        Private Function __BuildControlBreakItemLook() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "MenuBreak"
            look.LookId = "BreakItem"
            Return look
        End Function

        Private Sub __BuildControlItemLooks(ByVal looks As ComponentArt.Web.UI.ItemLookCollection)
            Dim defaultLook As ComponentArt.Web.UI.ItemLook = __BuildControlDefaultItemLook()
            looks.Add(defaultLook)
            Dim breakLook As ComponentArt.Web.UI.ItemLook = __BuildControlBreakItemLook()
            looks.Add(breakLook)
        End Sub

        Private Function __BuildControlDelete() As ComponentArt.Web.UI.MenuItem
            Dim item As New ComponentArt.Web.UI.MenuItem()
            Delete = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.AutoPostBackOnSelect = True
            item.DefaultSubGroupCssClass = "MenuGroup"
            item.DefaultSubGroupItemSpacing = New Unit(1.0R, UnitType.Pixel)
            item.Look.HoverLeftIconUrl = "icon_del_over.gif"
            item.Look.LeftIconUrl = "icon_del.gif"
            item.SubGroupCssClass = "MenuGroup"
            item.SubGroupItemSpacing = New Unit(1.0R, UnitType.Pixel)
            item.Text = "Delete"
            item.Value = "Delete"
            item.ID = "Delete"
            Return item
        End Function

        Private Function __BuildControlRelease() As ComponentArt.Web.UI.MenuItem
            Dim item As New ComponentArt.Web.UI.MenuItem()
            Release = item
            item.ApplyStyleSheetSkin(Me.Page)
            item.AutoPostBackOnSelect = True
            item.DefaultSubGroupCssClass = "MenuGroup"
            item.DefaultSubGroupItemSpacing = New Unit(1.0R, UnitType.Pixel)
            item.Look.HoverLeftIconUrl = "icon_rel_over.gif"
            item.Look.LeftIconUrl = "icon_rel.gif"
            item.SubGroupCssClass = "MenuGroup"
            item.SubGroupItemSpacing = New Unit(1.0R, UnitType.Pixel)
            item.Text = "Release"
            item.Value = "Release"
            item.ID = "Release"
            Return item
        End Function

        Private Sub __BuildControlMenuItems(ByVal items As ComponentArt.Web.UI.MenuItemCollection)
            Dim deleteItem As ComponentArt.Web.UI.MenuItem = __BuildControlDelete()
            items.Add(deleteItem)
            Dim releaseItem As ComponentArt.Web.UI.MenuItem = __BuildControlRelease()
            items.Add(releaseItem)
        End Sub

        Private Function __BuildControlGridContextMenu() As ComponentArt.Web.UI.Menu
            Dim menu As New ComponentArt.Web.UI.Menu()
            GridContextMenu = menu
            menu.ApplyStyleSheetSkin(Me.Page)
            menu.ID = "GridContextMenu"
            menu.CollapseSlide = ComponentArt.Web.UI.SlideType.None
            menu.CollapseTransition = ComponentArt.Web.UI.TransitionType.Fade
            menu.ContextMenu = ComponentArt.Web.UI.ContextMenuType.Custom
            menu.CssClass = "MenuGroup"
            menu.DefaultGroupCssClass = "MenuGroup"
            menu.DefaultGroupItemSpacing = New Unit(1.0R, UnitType.Pixel)
            menu.DefaultItemLookId = "DefaultItemLook"
            menu.EnableViewState = False
            menu.ExpandDelay = 250
            menu.ExpandSlide = ComponentArt.Web.UI.SlideType.None
            menu.ExpandTransition = ComponentArt.Web.UI.TransitionType.Fade
            menu.ImagesBaseUrl = "~/library/images/"
            menu.Orientation = ComponentArt.Web.UI.GroupOrientation.Vertical
            menu.AutoPostBackOnSelect = True
            menu.Width = New Unit(75.0R, UnitType.Pixel)
            __BuildControlItemLooks(menu.ItemLooks)
            __BuildControlMenuItems(menu.Items)
            Return menu
        End Function

        Private Sub __BuildControlTree(ByVal ctrl As controls_quarantine_ascx)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div xmlns=""http://schemas.componentart.com/intellisense/webui/"">" & vbCrLf & "    <table border=""0"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td align=""left"">" & vbCrLf & "                "))
            Dim nowViewingLabel As Label = __BuildControlnowViewing()
            parser.AddParsedSubObject(nowViewingLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            <td align=""right"" style=""height: 16px; padding-right: 12px;"" valign=""top"">" & vbCrLf & "                &nbsp;"))
            Dim rssImageButton As ImageButton = __BuildControlrssButton()
            parser.AddParsedSubObject(rssImageButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"" align=""left"" valign=""top"">" & vbCrLf & "                "))
            Dim grid As ComponentArt.Web.UI.Grid = __BuildControlGrid1()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl("                " & vbCrLf & "                "))
            Dim hintLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(hintLabel)
            parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" width=""760"">" & vbCrLf & "                    <tr valign=""top"">" & vbCrLf & "                        <td style=""padding-right: 10px; padding-top: 10px;"">"))
            Dim deleteAllButton As Button = __BuildControldeleteAll()
            parser.AddParsedSubObject(deleteAllButton)
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf & "                        </td>" & vbCrLf & "                        <td style=""padding-right: 10px; padding-top: 10px"" align=""right"">" & vbCrLf & "                            "))
            Dim safeSenderCheckBox As CheckBox = __BuildControlchkAddSafeSender()
            parser.AddParsedSubObject(safeSenderCheckBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>    " & vbCrLf & "</div>" & vbCrLf & vbCrLf))
            Dim contextMenu As ComponentArt.Web.UI.Menu = __BuildControlGridContextMenu()
            parser.AddParsedSubObject(contextMenu)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
