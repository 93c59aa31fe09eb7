Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class admin_managed_aspx
        Inherits admin_managed
        Implements System.Web.IHttpHandler

        Private Shared initialized As Boolean

        Private Shared fileDependencies As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/managed.aspx"
            If Not initialized Then
                Dim dependencies(7) As String
                dependencies(0) = "~/admin/managed.aspx"
                dependencies(1) = "~/master.master"
                dependencies(2) = "~/master.master.vb"
                dependencies(3) = "~/admin/managed.aspx.vb"
                dependencies(4) = "~/controls/admin.ascx"
                dependencies(5) = "~/controls/admin.ascx.vb"
                dependencies(6) = "~/controls/ctl_sites.ascx"
                dependencies(7) = "~/controls/ctl_sites.ascx.vb"
                fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function BuildAdmin1() As controls_admin_ascx
            Dim newControl As New controls_admin_ascx()
            Admin1 = newControl
            newControl.InitializeAsUserControl(Me.Page)
            newControl.ID = "Admin1"
            Return newControl
        End Function

        Private Sub BuildMenuContent(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(Me.BuildAdmin1())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        Private Function BuildPageTitle() As System.Web.UI.WebControls.Literal
            Dim newControl As New System.Web.UI.WebControls.Literal()
            PageTitle = newControl
            newControl.TemplateControl = Me
            newControl.ID = "PageTitle"
            newControl.Text = "Managed Mailboxes"
            Return newControl
        End Function

        Private Function BuildCtl_sites1() As controls_ctl_sites_ascx
            Dim newControl As New controls_ctl_sites_ascx()
            Ctl_sites1 = newControl
            newControl.InitializeAsUserControl(Me.Page)
            newControl.ID = "Ctl_sites1"
            Return newControl
        End Function

        Private Function BuildHelpButton() As System.Web.UI.WebControls.ImageButton
            Dim newControl As New System.Web.UI.WebControls.ImageButton()
            HelpButton = newControl
            newControl.TemplateControl = Me
            newControl.ApplyStyleSheetSkin(Me)
            newControl.ID = "HelpButton"
            newControl.ImageAlign = System.Web.UI.WebControls.ImageAlign.AbsBottom
            newControl.ImageUrl = "~/library/images/help.gif"
            Return newControl
        End Function

        Private Function BuildMailboxKeyColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.DataField = "otherID"
            column.Visible = False
            Return column
        End Function

        Private Function BuildMailboxIconColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.Align = ComponentArt.Web.UI.TextAlign.Center
            column.AllowGrouping = ComponentArt.Web.UI.InheritBool.True
            column.DataCellClientTemplateId = "MailboxIconTemplate"
            column.FixedWidth = True
            column.HeadingImageUrl = "icon_icon.gif"
            column.Width = 20
            Return column
        End Function

        Private Function BuildMailboxColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.DataCellClientTemplateId = "SenderTemplate"
            column.DataField = "LoweredEmail"
            column.FixedWidth = True
            column.HeadingText = "Mailbox"
            column.IsSearchable = True
            column.Width = 505
            Return column
        End Function

        Private Sub BuildMailboxColumns(ByVal columns As ComponentArt.Web.UI.GridColumnCollection)
            columns.Add(Me.BuildMailboxKeyColumn())
            columns.Add(Me.BuildMailboxIconColumn())
            columns.Add(Me.BuildMailboxColumn())
        End Sub

        Private Function BuildMailboxLevel() As ComponentArt.Web.UI.GridLevel
            Dim level As New ComponentArt.Web.UI.GridLevel()
            level.AlternatingRowCssClass = "AlternatingRow"
            level.DataCellCssClass = "DataCell"
            level.DataKeyField = "otherID"
            level.DataMember = "UserGroupsInSite"
            level.GroupHeadingCssClass = "GroupHeading"
            level.HeadingCellCssClass = "HeadingCell"
            level.HeadingRowCssClass = "HeadingRow"
            level.HeadingTextCssClass = "HeadingCellText"
            level.RowCssClass = "Row"
            level.SelectedRowCssClass = "SelectedRow"
            level.SelectorCellCssClass = "SelectorCell"
            level.SelectorCellWidth = 19
            level.SelectorImageUrl = "selector.gif"
            level.ShowSelectorCells = False
            level.SortAscendingImageUrl = "asc.gif"
            level.SortDescendingImageUrl = "desc.gif"
            Me.BuildMailboxColumns(level.Columns)
            Return level
        End Function

        Private Function BuildManagerKeyColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.DataField = "groupID"
            column.Visible = False
            Return column
        End Function

        Private Function BuildManagerIconColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.Align = ComponentArt.Web.UI.TextAlign.Center
            column.AllowGrouping = ComponentArt.Web.UI.InheritBool.True
            column.DataCellClientTemplateId = "MailboxIconTemplate"
            column.FixedWidth = True
            column.HeadingImageUrl = "icon_icon.gif"
            column.Width = 20
            Return column
        End Function

        Private Function BuildManagerColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.DataCellClientTemplateId = "OwnerTemplate"
            column.DataField = "OwnerEmail"
            column.FixedWidth = True
            column.HeadingText = "Mailbox Managers"
            column.Width = 250
            Return column
        End Function

        Private Function BuildDateAddedColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.Align = ComponentArt.Web.UI.TextAlign.Left
            column.AllowGrouping = ComponentArt.Web.UI.InheritBool.True
            column.DataField = "requestDate"
            column.FixedWidth = True
            column.HeadingText = "Date Added"
            column.Width = 135
            Return column
        End Function

        Private Function BuildActionsColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.Align = ComponentArt.Web.UI.TextAlign.Center
            column.AllowGrouping = ComponentArt.Web.UI.InheritBool.True
            column.DataCellClientTemplateId = "ActionTemplate"
            column.EditControlType = ComponentArt.Web.UI.GridColumnEditControlType.Custom
            column.FixedWidth = True
            column.HeadingText = "Actions"
            column.Width = 100
            Return column
        End Function

        Private Sub BuildManagerColumns(ByVal columns As ComponentArt.Web.UI.GridColumnCollection)
            columns.Add(Me.BuildManagerKeyColumn())
            columns.Add(Me.BuildManagerIconColumn())
            columns.Add(Me.BuildManagerColumn())
            columns.Add(Me.BuildDateAddedColumn())
            columns.Add(Me.BuildActionsColumn())
        End Sub

        Private Function BuildManagerLevel() As ComponentArt.Web.UI.GridLevel
            Dim level As New ComponentArt.Web.UI.GridLevel()
            level.AlternatingRowCssClass = "AlternatingRow"
            level.DataCellCssClass = "DataCell"
            level.DataKeyField = "groupID"
            level.DataMember = "ManagedMBs"
            level.GroupHeadingCssClass = "GroupHeading"
            level.HeadingCellCssClass = "HeadingCell"
            level.HeadingRowCssClass = "HeadingRow"
            level.HeadingTextCssClass = "HeadingCellText"
            level.RowCssClass = "Row"
            level.SelectedRowCssClass = "SelectedRow"
            level.SelectorCellCssClass = "SelectorCell"
            level.SelectorCellWidth = 19
            level.SelectorImageUrl = "selector.gif"
            level.ShowSelectorCells = False
            level.SortAscendingImageUrl = "asc.gif"
            level.SortDescendingImageUrl = "desc.gif"
            Me.BuildManagerColumns(level.Columns)
            Return level
        End Function

        Private Sub BuildLevels(ByVal levels As ComponentArt.Web.UI.GridLevelCollection)
            levels.Add(Me.BuildMailboxLevel())
            levels.Add(Me.BuildManagerLevel())
        End Sub

        Private Function BuildActionTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            ActionTemplate = template
            template.ID = "ActionTemplate"
            Dim parser As System.Web.UI.IParserAccessor = template
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            <a href=""javascript:deleteRow('## DataItem.ClientId ##');"" title=""Remove"">Remove</a>" & vbCrLf & "                        "))
            Return template
        End Function

        Private Function BuildSenderTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            SenderTemplate = template
            template.ID = "SenderTemplate"
            Dim parser As System.Web.UI.IParserAccessor = template
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            <div title=""## DataItem.GetMember('LoweredEmail').Value ##"">" & vbCrLf & "                                ## DataItem.GetMember(""LoweredEmail"").Value ##</div>" & vbCrLf & "                        "))
            Return template
        End Function

        Private Function BuildOwnerTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            OwnerTemplate = template
            template.ID = "OwnerTemplate"
            Dim parser As System.Web.UI.IParserAccessor = template
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            <div title=""## DataItem.GetMember('OwnerEmail').Value ##"">" & vbCrLf & "                                ## DataItem.GetMember(""OwnerEmail"").Value ##</div>" & vbCrLf & "                        "))
            Return template
        End Function

        Private Function BuildMailboxIconTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            MailboxIconTemplate = template
            template.ID = "MailboxIconTemplate"
            Dim parser As System.Web.UI.IParserAccessor = template
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            <img border=""0"" height=""15"" src=""/spamcenter/library/images/sm_user.gif"" width=""20"" />" & vbCrLf & "                        "))
            Return template
        End Function

        Private Function BuildLoadingFeedbackTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            LoadingFeedbackTemplate = template
            template.ID = "LoadingFeedbackTemplate"
            Dim parser As System.Web.UI.IParserAccessor = template
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
                "                            <table cellspacing=""0"" cellpadding=""0"" border=""0"">" & vbCrLf & _
                "                                <tr>" & vbCrLf & _
                "                                    <td style=""font-size:10px;"">Loading...&nbsp;</td>" & vbCrLf & _
                "                                    <td><img src=""spinner.gif"" width=""16"" height=""16"" border=""0""></td>" & vbCrLf & _
                "                                </tr>" & vbCrLf & _
                "                            </table>" & vbCrLf & _
                "                        "))
            Return template
        End Function

        Private Function BuildSliderTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            SliderTemplate = template
            template.ID = "SliderTemplate"
            Dim parser As System.Web.UI.IParserAccessor = template
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
                "                            <table class=""SliderPopup"" cellspacing=""0"" cellpadding=""0"" border=""0"" width=""150"">" & vbCrLf & _
                "                                <tr>" & vbCrLf & _
                "                                    <td style=""padding:8px;"" valign=""top"">" & vbCrLf & _
                "                                        <table cellspacing=""0"" cellpadding=""0"" border=""0"" width=""100%"">" & vbCrLf & _
                "                                            <tr>" & vbCrLf & _
                "                                                <td href=""the team"" style=""font-size:10px;"">## DataItem.GetMember('OwnerEmail').Value ##</span></td>" & vbCrLf & _
                "                                            </tr>" & vbCrLf & _
                "                                        </table>" & vbCrLf & _
                "                                    </td>" & vbCrLf & _
                "                                </tr>" & vbCrLf & _
                "                            </table>" & vbCrLf & _
                "                        "))
            Return template
        End Function

        Private Sub BuildClientTemplates(ByVal templates As System.Collections.ArrayList)
            templates.Add(Me.BuildActionTemplate())
            templates.Add(Me.BuildSenderTemplate())
            templates.Add(Me.BuildOwnerTemplate())
            templates.Add(Me.BuildMailboxIconTemplate())
            templates.Add(Me.BuildLoadingFeedbackTemplate())
            templates.Add(Me.BuildSliderTemplate())
        End Sub

        Private Function BuildGrid1() As ComponentArt.Web.UI.Grid
            Dim newGrid As New ComponentArt.Web.UI.Grid()
            Grid1 = newGrid
            newGrid.ApplyStyleSheetSkin(Me)
            newGrid.ID = "Grid1"
            newGrid.AllowEditing = True
            newGrid.AllowHorizontalScrolling = False
            newGrid.AllowTextSelection = False
            newGrid.AutoAdjustPageSize = False
            newGrid.AutoCallBackOnDelete = True
            newGrid.AutoCallBackOnInsert = False
            newGrid.AutoFocusSearchBox = False
            newGrid.AutoPostBackOnUpdate = False
            newGrid.ClientSideOnDelete = "onDelete"
            newGrid.CollapseSlide = ComponentArt.Web.UI.SlideType.None
            newGrid.CssClass = "Grid"
            newGrid.EmptyGridText = "No mailboxes found"
            newGrid.EnableViewState = True
            newGrid.FillContainer = False
            newGrid.FooterCssClass = "GridFooter"
            newGrid.GroupByTextCssClass = "GroupByText"
            newGrid.GroupingNotificationTextCssClass = "GridHeaderText"
            newGrid.GroupingPageSize = 10
            newGrid.HeaderCssClass = "GridHeader"
            newGrid.ImagesBaseUrl = "~/library/images"
            newGrid.IndentCellCssClass = "IndentCell"
            newGrid.IndentCellWidth = 19
            newGrid.LoadingPanelClientTemplateId = "LoadingFeedbackTemplate"
            newGrid.LoadingPanelPosition = ComponentArt.Web.UI.GridRelativePosition.MiddleCenter
            newGrid.PagerButtonHeight = 22
            newGrid.PagerButtonWidth = 41
            newGrid.PagerImagesFolderUrl = "~/library/images/pager"
            newGrid.PagerStyle = ComponentArt.Web.UI.GridPagerStyle.Numbered
            newGrid.PagerTextCssClass = "GridFooterText"
            newGrid.PageSize = 15
            newGrid.RunningMode = ComponentArt.Web.UI.GridRunningMode.Client
            newGrid.SearchOnKeyPress = True
            newGrid.ShowHeader = True
            newGrid.ShowSearchBox = True
            newGrid.SliderGripWidth = 10
            newGrid.SliderHeight = 10
            newGrid.SliderPopupClientTemplateId = "SliderTemplate"
            newGrid.SliderPopupOffsetX = 100
            newGrid.SliderWidth = 150
            newGrid.Sort = ""
            newGrid.TreeLineImageHeight = 20
            newGrid.TreeLineImagesFolderUrl = "~/library/images/lines"
            newGrid.TreeLineImageWidth = 19
            newGrid.Width = New System.Web.UI.WebControls.Unit(525.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Me.BuildLevels(newGrid.Levels)
            Me.BuildClientTemplates(newGrid.ClientTemplates)
            Return newGrid
        End Function

        Private Function BuildCallbackContent() As ComponentArt.Web.UI.CallBackContent
            Dim content As New ComponentArt.Web.UI.CallBackContent()
            Dim parser As System.Web.UI.IParserAccessor = content
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            parser.AddParsedSubObject(Me.BuildGrid1())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Return content
        End Function

        Private Function BuildCallback1() As ComponentArt.Web.UI.CallBack
            Dim newCallBack As New ComponentArt.Web.UI.CallBack()
            Callback1 = newCallBack
            newCallBack.TemplateControl = Me
            newCallBack.ApplyStyleSheetSkin(Me)
            newCallBack.ID = "Callback1"
            newCallBack.Content = Me.BuildCallbackContent()
            Return newCallBack
        End Function

        Private Sub BuildMainContent(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""Title"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(Me.BuildPageTitle())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""ChooseList"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(Me.BuildCtl_sites1())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Help"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(Me.BuildHelpButton())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""Content"">" & vbCrLf & "        "))
            parser.AddParsedSubObject(Me.BuildCallback1())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        Private Sub BuildControlTree(ByVal page As admin_managed_aspx)
            page.MasterPageFile = "~/master.master"
            page.Title = "Welrarel SpamCenter :: Managed Mailboxes"
            page.Culture = "Auto"
            page.UICulture = "Auto"
            page.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("Menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf BuildMenuContent)))
            Me.AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As System.Web.UI.IParserAccessor = page
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.BuildControlTree(Me)
            Me.AddWrappedFileDependencies(fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return 705728933
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
