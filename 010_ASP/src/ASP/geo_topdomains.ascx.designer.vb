Imports System.Web.UI.WebControls

Namespace ASP

    Public Class admin_reports_geo_topdomains_ascx
        Inherits geo_admin_reports_topdomains

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/admin/reports/geo_topdomains.ascx"
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function BuildControlLabel1() As Label
            Dim ctrl As New Label()
            Label1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "Label1"
            ctrl.CssClass = "SmallText"
            ctrl.Text = "Show: "
            Return ctrl
        End Function

        Private Function BuildControllstTopN() As DropDownList
            Dim ctrl As New DropDownList()
            lstTopN = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "lstTopN"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        Private Function BuildControlLabel2() As Label
            Dim ctrl As New Label()
            Label2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "Label2"
            ctrl.Font.Bold = True
            ctrl.Text = "Top Sending Domains"
            Return ctrl
        End Function

        Private Function BuildDomainColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.AllowGrouping = ComponentArt.Web.UI.InheritBool.True
            column.DataField = "Domain"
            column.HeadingText = "Domain"
            Return column
        End Function

        Private Function BuildMessagesColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.Align = ComponentArt.Web.UI.TextAlign.Center
            column.AllowGrouping = ComponentArt.Web.UI.InheritBool.True
            column.DataField = "Messages"
            column.HeadingText = "Messages"
            Return column
        End Function

        Private Function BuildActionsColumn() As ComponentArt.Web.UI.GridColumn
            Dim column As New ComponentArt.Web.UI.GridColumn()
            column.Align = ComponentArt.Web.UI.TextAlign.Center
            column.AllowGrouping = ComponentArt.Web.UI.InheritBool.True
            column.DataCellClientTemplateId = "ActionTemplate"
            column.HeadingText = "Actions"
            column.Width = 175
            Return column
        End Function

        Private Sub BuildGridColumns(ByVal columns As ComponentArt.Web.UI.GridColumnCollection)
            Dim domainColumn As ComponentArt.Web.UI.GridColumn = BuildDomainColumn()
            columns.Add(domainColumn)
            Dim messagesColumn As ComponentArt.Web.UI.GridColumn = BuildMessagesColumn()
            columns.Add(messagesColumn)
            Dim actionsColumn As ComponentArt.Web.UI.GridColumn = BuildActionsColumn()
            columns.Add(actionsColumn)
        End Sub

        Private Function BuildGridLevel() As ComponentArt.Web.UI.GridLevel
            Dim level As New ComponentArt.Web.UI.GridLevel()
            level.AlternatingRowCssClass = "AlternatingRow"
            level.DataCellCssClass = "DataCell"
            level.HeadingCellCssClass = "HeadingCell"
            level.HeadingRowCssClass = "HeadingRow"
            level.HeadingTextCssClass = "HeadingCellText"
            level.RowCssClass = "Row"
            level.SelectedRowCssClass = "SelectedRow"
            level.ShowSelectorCells = True
            level.SortAscendingImageUrl = "asc.gif"
            level.SortDescendingImageUrl = "desc.gif"
            BuildGridColumns(level.Columns)
            Return level
        End Function

        Private Sub BuildGridLevels(ByVal levels As ComponentArt.Web.UI.GridLevelCollection)
            Dim level As ComponentArt.Web.UI.GridLevel = BuildGridLevel()
            levels.Add(level)
        End Sub

        Private Function BuildControlActionTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            ActionTemplate = template
            DirectCast(template, System.Web.UI.Control).ID = "ActionTemplate"
            Dim parser As System.Web.UI.IParserAccessor = template
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
                "                            <IMG onClick=""lnkLookupDomain_onclick('## DataItem.GetMember(""Domain"").Value  ##')"" src=""/library/images/plugin.gif"" style=""cursor: Hand;"" />" & vbCrLf & _
                "                            <IMG onClick=""lnkLookupCompany_onclick('## DataItem.GetMember(""Domain"").Value  ##')"" src=""/library/images/db.gif"" style=""cursor: Hand;"" />" & vbCrLf & _
                "                            <IMG onClick=""lnkLookupLinkGoogle_onclick('## DataItem.GetMember(""domain"").Value  ##')"" src=""/library/images/google-24.gif"" style=""cursor: Hand;"" />" & vbCrLf & _
                "                            <IMG onClick=""lnkLookupLinkYahooKey_onclick('## DataItem.GetMember(""domain"").Value  ##')"" src=""/library/images/yahoo-email-icon.gif"" style=""cursor: Hand;"" />" & vbCrLf & _
                "                    "))
            Return template
        End Function

        Private Function BuildControlLoadingFeedbackTemplate() As ComponentArt.Web.UI.ClientTemplate
            Dim template As New ComponentArt.Web.UI.ClientTemplate()
            LoadingFeedbackTemplate = template
            DirectCast(template, System.Web.UI.Control).ID = "LoadingFeedbackTemplate"
            Dim parser As System.Web.UI.IParserAccessor = template
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl( _
                "<div style=""padding-right:6px; height:19px;""><table height=""100%"" cellspacing=""0"" cellpadding=""0"" border=""0""><tr><td style=""font-size:9px;"">Loading...&nbsp;</td><td><img src=""/library/images/progress.gif"" width=""16"" height=""16"" border=""0""></td></tr></table></div>"))
            Return template
        End Function

        Private Sub BuildClientTemplates(ByVal templates As System.Collections.ArrayList)
            Dim actionTemplateControl As ComponentArt.Web.UI.ClientTemplate = BuildControlActionTemplate()
            templates.Add(actionTemplateControl)
            Dim loadingTemplateControl As ComponentArt.Web.UI.ClientTemplate = BuildControlLoadingFeedbackTemplate()
            templates.Add(loadingTemplateControl)
        End Sub

        Private Function BuildControlGrid1() As ComponentArt.Web.UI.Grid
            Dim grid As New ComponentArt.Web.UI.Grid()
            Grid1 = grid
            DirectCast(grid, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            DirectCast(grid, System.Web.UI.Control).ID = "Grid1"
            grid.AllowEditing = False
            grid.AllowTextSelection = False
            grid.AutoAdjustPageSize = False
            grid.AutoCallBackOnDelete = False
            grid.AutoCallBackOnInsert = False
            grid.AutoCallBackOnUpdate = False
            grid.AutoPostBackOnUpdate = False
            grid.CollapseSlide = ComponentArt.Web.UI.SlideType.None
            DirectCast(grid, WebControl).CssClass = "Grid"
            grid.EmptyGridText = "No data found"
            DirectCast(grid, System.Web.UI.Control).EnableViewState = True
            grid.FillContainer = False
            grid.FooterCssClass = "GridFooter"
            grid.HeaderCssClass = "GridHeader"
            grid.ImagesBaseUrl = "~/library/images"
            grid.LoadingPanelClientTemplateId = "LoadingFeedbackTemplate"
            grid.LoadingPanelPosition = ComponentArt.Web.UI.GridRelativePosition.MiddleCenter
            grid.PagerButtonHeight = 22
            grid.PagerButtonWidth = 41
            grid.PagerImagesFolderUrl = "~/library/images/pager"
            grid.PagerTextCssClass = "GridFooterText"
            grid.PageSize = 50
            grid.RunningMode = ComponentArt.Web.UI.GridRunningMode.Callback
            grid.SearchOnKeyPress = False
            grid.ShowFooter = False
            grid.ShowHeader = False
            grid.Sort = "Messages DESC"
            grid.TreeLineImageHeight = 19
            grid.TreeLineImagesFolderUrl = "~/library/images/lines"
            grid.TreeLineImageWidth = 22
            DirectCast(grid, WebControl).Width = New Unit(500.0R, UnitType.Pixel)
            BuildGridLevels(grid.Levels)
            BuildClientTemplates(grid.ClientTemplates)
            Return grid
        End Function

        Private Sub BuildControlTree(ByVal ctrl As admin_reports_geo_topdomains_ascx)
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & _
                "<table class=""dialog"" cellpadding=""3"" cellspacing=""0"" width=""100%"">" & vbCrLf & _
                "    <tr>" & vbCrLf & _
                "        <td align=""center"">" & vbCrLf & _
                "            "))
            Dim label1Control As Label = BuildControlLabel1()
            parser.AddParsedSubObject(label1Control)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim topNControl As DropDownList = BuildControllstTopN()
            parser.AddParsedSubObject(topNControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
                "        </td>" & vbCrLf & _
                "    </tr>" & vbCrLf & _
                "    <tr>" & vbCrLf & _
                "        <td align=""center"">" & vbCrLf & _
                "            "))
            Dim label2Control As Label = BuildControlLabel2()
            parser.AddParsedSubObject(label2Control)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & _
                "    </tr>" & vbCrLf & _
                "    <tr>" & vbCrLf & _
                "    <td>" & vbCrLf & _
                "        <div id='myMap' style=""position:relative; width:500px; height:400px;""></div>" & vbCrLf & _
                "    </td>" & vbCrLf & _
                "    </tr>" & vbCrLf & _
                "    <tr>" & vbCrLf & _
                "        <td align=""center"">" & vbCrLf & _
                "            "))
            Dim gridControl As ComponentArt.Web.UI.Grid = BuildControlGrid1()
            parser.AddParsedSubObject(gridControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
                "        </td>" & vbCrLf & _
                "    </tr>" & vbCrLf & _
                "</table>" & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class

End Namespace
