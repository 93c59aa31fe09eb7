' Builds the mailbox grid's control tree in code and attaches it to the control.
' FrameworkInitialize first points the control at the shared string resource, then calls
' BuildControlTree, which creates Grid1 and adds it, followed by a line break, as the control's
' children. BuildGrid1 sets paging, search, callback mode and styling. It then fills the grid's
' single level with seven columns and its client template list with five templates. Columns and
' grid settings refer to templates only by ID strings (UserIconTemplate, UserTemplate,
' EditTemplate, SliderTemplate, LoadingFeedbackTemplate), so those IDs must match what the
' template builders assign.
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class controls_mailboxes_ascx
        Inherits Global.controls_mailboxes

        ''' <summary>
        ''' Shared by every instance of the class, so the constructor reads the string resource only
        ''' the first time an instance is created in the application domain.
        ''' </summary>
        Private Shared initialized As Boolean
        ''' <summary>
        ''' Holds the resource read by the first instance; FrameworkInitialize hands it to
        ''' SetStringResourcePointer so the resource-based templates can draw their markup from it.
        ''' </summary>
        Private Shared stringResource As Object

        Public Sub New()
            ' Identifies the markup file this control represents; relative URLs set below, such as
            ' ~/library/images, are resolved against the control.
            Me.AppRelativeVirtualPath = "~/controls/mailboxes.ascx"
            If Not initialized Then
                stringResource = Me.ReadStringResource()
                initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Returning False stops the base class from wiring handlers by method name; the
        ''' code-behind connects its handlers with Handles clauses instead.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Column index 0 is hidden and carries each row's UserID to the client, where the
        ''' templates, the delete handler and the check handler read it. Its position matters
        ''' because the code-behind addresses columns by index.
        ''' </summary>
        Private Function BuildUserIdColumn() As ComponentArt.Web.UI.GridColumn
            Dim col As New ComponentArt.Web.UI.GridColumn()
            col.DataField = "UserID"
            col.Visible = False
            col.AllowEditing = ComponentArt.Web.UI.InheritBool.False
            Return col
        End Function

        ''' <summary>
        ''' Column index 1 is a fixed 20-pixel column that shows the same user icon on every row
        ''' through UserIconTemplate and has no DataField.
        ''' </summary>
        Private Function BuildIconColumn() As ComponentArt.Web.UI.GridColumn
            Dim col As New ComponentArt.Web.UI.GridColumn()
            col.Align = ComponentArt.Web.UI.TextAlign.Center
            col.DataCellClientTemplateId = "UserIconTemplate"
            col.FixedWidth = True
            col.AllowGrouping = ComponentArt.Web.UI.InheritBool.False
            col.HeadingImageUrl = "icon_icon.gif"
            col.Width = 20
            col.AllowEditing = ComponentArt.Web.UI.InheritBool.False
            Return col
        End Function

        ''' <summary>
        ''' Column index 2 shows the lowered email as a link through UserTemplate; IsSearchable lets
        ''' the grid's search box match on it.
        ''' </summary>
        Private Function BuildMailboxColumn() As ComponentArt.Web.UI.GridColumn
            Dim col As New ComponentArt.Web.UI.GridColumn()
            col.DataCellClientTemplateId = "UserTemplate"
            col.DataField = "LoweredEmail"
            col.HeadingText = "Mailbox"
            col.IsSearchable = True
            col.AllowGrouping = ComponentArt.Web.UI.InheritBool.False
            col.AllowEditing = ComponentArt.Web.UI.InheritBool.False
            Return col
        End Function

        ''' <summary>
        ''' Column index 3. It sets no heading here; LoadResources fills it from localized
        ''' resources.
        ''' </summary>
        Private Function BuildLastLoginColumn() As ComponentArt.Web.UI.GridColumn
            Dim col As New ComponentArt.Web.UI.GridColumn()
            col.DataField = "LastLoginDate"
            col.AllowEditing = ComponentArt.Web.UI.InheritBool.False
            col.Align = ComponentArt.Web.UI.TextAlign.Right
            Return col
        End Function

        ''' <summary>
        ''' Column index 4. Its heading also comes from LoadResources.
        ''' </summary>
        Private Function BuildLastMessageColumn() As ComponentArt.Web.UI.GridColumn
            Dim col As New ComponentArt.Web.UI.GridColumn()
            col.AllowEditing = ComponentArt.Web.UI.InheritBool.False
            col.DataField = "lastMessageSent"
            col.Align = ComponentArt.Web.UI.TextAlign.Right
            Return col
        End Function

        ''' <summary>
        ''' Column index 5 is an editable checkbox bound to IsLockedOut. It starts hidden, and
        ''' Update shows it only for sites not using AD authentication; ticking it leads to
        ''' ItemCheckChanged on the server.
        ''' </summary>
        Private Function BuildLockedOutColumn() As ComponentArt.Web.UI.GridColumn
            Dim col As New ComponentArt.Web.UI.GridColumn()
            col.Align = ComponentArt.Web.UI.TextAlign.Center
            col.AllowEditing = ComponentArt.Web.UI.InheritBool.True
            col.ColumnType = ComponentArt.Web.UI.GridColumnType.CheckBox
            col.DataField = "IsLockedOut"
            col.Visible = False
            Return col
        End Function

        ''' <summary>
        ''' Column index 6 is a fixed 125-pixel command column rendered by EditTemplate with
        ''' Settings and Delete links. LoadResources replaces the heading text set here.
        ''' </summary>
        Private Function BuildActionsColumn() As ComponentArt.Web.UI.GridColumn
            Dim col As New ComponentArt.Web.UI.GridColumn()
            col.AllowGrouping = ComponentArt.Web.UI.InheritBool.False
            col.Align = ComponentArt.Web.UI.TextAlign.Center
            col.DataCellClientTemplateId = "EditTemplate"
            col.EditControlType = ComponentArt.Web.UI.GridColumnEditControlType.EditCommand
            col.HeadingText = "Actions"
            col.Width = 125
            col.FixedWidth = True
            Return col
        End Function

        ''' <summary>
        ''' The order of the Add calls fixes column indexes 0 to 6, which LoadResources and Update
        ''' rely on; for example, Columns(5) must stay the IsLockedOut column. Reordering here
        ''' changes which column gets which heading and visibility.
        ''' </summary>
        Private Sub BuildColumns(ByVal columns As ComponentArt.Web.UI.GridColumnCollection)
            Dim userIdColumn As ComponentArt.Web.UI.GridColumn = BuildUserIdColumn()
            columns.Add(userIdColumn)
            Dim iconColumn As ComponentArt.Web.UI.GridColumn = BuildIconColumn()
            columns.Add(iconColumn)
            Dim mailboxColumn As ComponentArt.Web.UI.GridColumn = BuildMailboxColumn()
            columns.Add(mailboxColumn)
            Dim lastLoginColumn As ComponentArt.Web.UI.GridColumn = BuildLastLoginColumn()
            columns.Add(lastLoginColumn)
            Dim lastMessageColumn As ComponentArt.Web.UI.GridColumn = BuildLastMessageColumn()
            columns.Add(lastMessageColumn)
            Dim lockedOutColumn As ComponentArt.Web.UI.GridColumn = BuildLockedOutColumn()
            columns.Add(lockedOutColumn)
            Dim actionsColumn As ComponentArt.Web.UI.GridColumn = BuildActionsColumn()
            columns.Add(actionsColumn)
        End Sub

        ''' <summary>
        ''' The grid's only level, keyed by UserID to match the hidden first column; the CSS class
        ''' names must exist in the stylesheet the page applies.
        ''' </summary>
        Private Function BuildLevel() As ComponentArt.Web.UI.GridLevel
            Dim level As New ComponentArt.Web.UI.GridLevel()
            level.DataCellCssClass = "DataCell"
            level.DataKeyField = "UserID"
            level.GroupHeadingCssClass = "GroupHeading"
            level.HeadingCellCssClass = "HeadingCell"
            level.HeadingRowCssClass = "HeadingRow"
            level.HeadingTextCssClass = "HeadingCellText"
            level.RowCssClass = "Row"
            level.SelectedRowCssClass = "SelectedRow"
            level.SortAscendingImageUrl = "asc.gif"
            level.SortDescendingImageUrl = "desc.gif"
            level.AlternatingRowCssClass = "AlternatingRow"
            BuildColumns(level.Columns)
            Return level
        End Function

        ''' <summary>
        ''' Only one level is added, so Levels(0) in the code-behind always refers to the level
        ''' built here.
        ''' </summary>
        Private Sub BuildLevels(ByVal levels As ComponentArt.Web.UI.GridLevelCollection)
            Dim level As ComponentArt.Web.UI.GridLevel = BuildLevel()
            levels.Add(level)
        End Sub

        ''' <summary>
        ''' The loading-panel markup comes from the shared string resource, not from a literal.
        ''' Grid1 shows it centred while callbacks run.
        ''' </summary>
        Private Function BuildLoadingFeedbackTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            ' Storing the template in the class field as well as in the grid lets the rest of the
            ' class reach it by name; the other template builders do the same.
            LoadingFeedbackTemplate = template
            template.ID = "LoadingFeedbackTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27543, 382, True))
            Return template
        End Function

        Private Function BuildUserIconTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            UserIconTemplate = template
            template.ID = "UserIconTemplate"
            Dim parser As IParserAccessor = template
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <img border=""0"" height=""16"" src=""/spamcenter/library/images/sm_user.gif"" width=""16"" />" & vbCrLf & "        "))
            Return template
        End Function

        Private Function BuildEditTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            EditTemplate = template
            template.ID = "EditTemplate"
            Dim parser As IParserAccessor = template
            ' The ## ... ## parts are evaluated per row in the browser. Settings passes the user's
            ' options URL to ShowMb, and Delete passes the row's client id to deleteRow; the
            ' code-behind's Page_Load registers both functions.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <a href=""javascript:ShowMb('../user/MyOptions.aspx?user=## DataItem.GetMember('UserID').Value ##');"">" & vbCrLf & "                Settings</a> | <a href=""javascript:deleteRow('## DataItem.ClientId ##')"">" & vbCrLf & "                Delete</a>" & vbCrLf & "        "))
            Return template
        End Function

        Private Function BuildUserTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            UserTemplate = template
            template.ID = "UserTemplate"
            Dim parser As IParserAccessor = template
            ' Links the row's email to the quarantine page for that UserID; the link text is
            ' filled client-side from LoweredEmail.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <a href=""quarantine.aspx?user=## DataItem.GetMember('UserID').Value ##"">" & vbCrLf & "                ## DataItem.GetMember(""LoweredEmail"").Value ##</a>" & vbCrLf & "        "))
            Return template
        End Function

        Private Function BuildSliderTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            SliderTemplate = template
            template.ID = "SliderTemplate"
            Dim parser As IParserAccessor = template
            ' The slider popup markup also comes from the shared string resource. It appears
            ' beside the slider pager, shifted by SliderPopupOffsetX.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27925, 296, True))
            Return template
        End Function

        ''' <summary>
        ''' Adds the five templates whose IDs the columns and grid settings point to.
        ''' </summary>
        Private Sub BuildClientTemplates(ByVal templates As System.Collections.ArrayList)
            Dim loadingTemplate As ComponentArt.Web.UI.ClientTemplate = BuildLoadingFeedbackTemplate()
            templates.Add(loadingTemplate)
            Dim iconTemplate As ComponentArt.Web.UI.ClientTemplate = BuildUserIconTemplate()
            templates.Add(iconTemplate)
            Dim actionsTemplate As ComponentArt.Web.UI.ClientTemplate = BuildEditTemplate()
            templates.Add(actionsTemplate)
            Dim mailboxTemplate As ComponentArt.Web.UI.ClientTemplate = BuildUserTemplate()
            templates.Add(mailboxTemplate)
            Dim sliderPopupTemplate As ComponentArt.Web.UI.ClientTemplate = BuildSliderTemplate()
            templates.Add(sliderPopupTemplate)
        End Sub

        Private Function BuildGrid1() As ComponentArt.Web.UI.Grid
            Dim grid As New ComponentArt.Web.UI.Grid()
            ' Assigned to the Grid1 field before configuration, so Page_Load and the event
            ' handlers in the code-behind work on this same instance.
            Grid1 = grid
            ' The theme skin is applied first, so the explicit settings below take precedence for
            ' any property the skin also sets.
            grid.ApplyStyleSheetSkin(Me.Page)
            grid.ID = "Grid1"
            ' Deletes and checkbox changes call back to the server at once, raising DeleteCommand
            ' and ItemCheckChanged, while updates do not (AutoCallBackOnUpdate is False). Before a
            ' delete, the client function onDelete asks the user to confirm.
            grid.AutoCallBackOnDelete = True
            grid.ClientSideOnDelete = "onDelete"
            grid.CssClass = "Grid"
            grid.FooterCssClass = "GridFooter"
            grid.GroupByTextCssClass = "GroupByText"
            grid.GroupingNotificationTextCssClass = "GridHeaderText"
            grid.GroupingPageSize = 5
            grid.HeaderCssClass = "GridHeader"
            grid.ImagesBaseUrl = "~/library/images"
            grid.PagerButtonHeight = 22
            grid.PagerButtonWidth = 41
            grid.PagerImagesFolderUrl = "~/library/images/pager"
            ' Rows are paged 15 at a time with a slider pager 150 pixels wide.
            grid.PagerStyle = ComponentArt.Web.UI.GridPagerStyle.Slider
            grid.PagerTextCssClass = "GridFooterText"
            grid.PageSize = 15
            grid.PreExpandOnGroup = True
            ' In callback mode, paging, sorting, grouping, filtering and search reach the server
            ' without a full postback, where the code-behind's handlers apply them.
            grid.RunningMode = ComponentArt.Web.UI.GridRunningMode.Callback
            grid.SearchOnKeyPress = True
            grid.ShowHeader = True
            grid.ShowSearchBox = True
            grid.SliderGripWidth = 10
            grid.SliderHeight = 10
            grid.SliderPopupClientTemplateId = "SliderTemplate"
            grid.SliderPopupOffsetX = 100
            grid.SliderWidth = 150
            grid.TreeLineImageHeight = 19
            grid.TreeLineImagesFolderUrl = "~/library/images/lines"
            grid.TreeLineImageWidth = 22
            grid.Width = New System.Web.UI.WebControls.Unit(700.0R, System.Web.UI.WebControls.UnitType.Pixel)
            grid.LoadingPanelClientTemplateId = "LoadingFeedbackTemplate"
            grid.LoadingPanelPosition = ComponentArt.Web.UI.GridRelativePosition.MiddleCenter
            ' The initial sort is by email, the field the mailbox column shows.
            grid.Sort = "LoweredEmail"
            grid.AutoFocusSearchBox = False
            grid.ClientSideOnCheckChanged = "onCheckChanged"
            grid.AllowEditing = True
            grid.AutoCallBackOnUpdate = False
            grid.AutoCallBackOnCheckChanged = True
            ' Levels and columns are built before the client templates, and both are complete
            ' before the grid enters the control tree.
            BuildLevels(grid.Levels)
            BuildClientTemplates(grid.ClientTemplates)
            Return grid
        End Function

        ''' <summary>
        ''' ctrl is this control itself; the grid becomes its first child.
        ''' </summary>
        Private Sub BuildControlTree(ByVal ctrl As controls_mailboxes_ascx)
            Dim grid As ComponentArt.Web.UI.Grid = BuildGrid1()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must run before BuildControlTree, because the resource-based templates read through
            ' this pointer when they are created.
            Me.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
