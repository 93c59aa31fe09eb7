<%@ Control Inherits="geo_admin_reports_topdomains" Language="VB" AutoEventWireup="false" %>

<table class="dialog" cellpadding="3" cellspacing="0" width="100%">
    <tr>
        <td align="center">
            <asp:Label ID="Label1" CssClass="SmallText" runat="server" Text="Show: "></asp:Label>
            <asp:DropDownList ID="lstTopN" runat="server" AutoPostBack="true">
            </asp:DropDownList>
        </td>
    </tr>
    <tr>
        <td align="center">
            <asp:Label ID="Label2" runat="server" Font-Bold="true" Text="Top Sending Domains">
            </asp:Label></td>
    </tr>
    <tr>
    <td>
        <div id='myMap' style="position:relative; width:500px; height:400px;"></div>
    </td>
    </tr>
    <tr>
        <td align="center">
            <ComponentArt:Grid ID="Grid1" runat="server" Width="500" 
                AllowEditing="false" AllowTextSelection="false" EnableViewState="true" 
                RunningMode="Callback" SearchOnKeyPress="false" ShowFooter="false" 
                ShowHeader="false" AutoCallBackOnInsert="false" AutoCallBackOnUpdate="false" 
                AutoCallBackOnDelete="false" AutoPostBackOnUpdate="false" 
                EmptyGridText="No data found" PagerTextCssClass="GridFooterText" 
                AllowPaging="true" ImagesBaseUrl="~/library/images" 
                CssClass="Grid" LoadingPanelPosition="MiddleCenter" 
                PagerImagesFolderUrl="~/library/images/pager" PagerButtonWidth="41" 
                PagerButtonHeight="22" TreeLineImagesFolderUrl="~/library/images/lines" 
                TreeLineImageWidth="22" TreeLineImageHeight="19" FillContainer="False" 
                LoadingPanelClientTemplateId="LoadingFeedbackTemplate" AutoAdjustPageSize="false" PageSize="50" Sort="Messages DESC"
                CollapseSlide="None" HeaderCssClass="GridHeader" FooterCssClass="GridFooter">
                <ClientTemplates>
                    <ComponentArt:ClientTemplate ID="ActionTemplate">
                            <IMG onClick="lnkLookupDomain_onclick('## DataItem.GetMember("Domain").Value  ##')" src="/library/images/plugin.gif" style="cursor: Hand;" />
                            <IMG onClick="lnkLookupCompany_onclick('## DataItem.GetMember("Domain").Value  ##')" src="/library/images/db.gif" style="cursor: Hand;" />
                            <IMG onClick="lnkLookupLinkGoogle_onclick('## DataItem.GetMember("domain").Value  ##')" src="/library/images/google-24.gif" style="cursor: Hand;" />
                            <IMG onClick="lnkLookupLinkYahooKey_onclick('## DataItem.GetMember("domain").Value  ##')" src="/library/images/yahoo-email-icon.gif" style="cursor: Hand;" />
                    </ComponentArt:ClientTemplate>
                    <ComponentArt:ClientTemplate ID="LoadingFeedbackTemplate"><div style="padding-right:6px; height:19px;"><table height="100%" cellspacing="0" cellpadding="0" border="0"><tr><td style="font-size:9px;">Loading...&nbsp;</td><td><img src="/library/images/progress.gif" width="16" height="16" border="0"></td></tr></table></div></ComponentArt:ClientTemplate></ClientTemplates>         
                <Levels>
                    <ComponentArt:GridLevel AlternatingRowCssClass="AlternatingRow" 
                        DataCellCssClass="DataCell" 
                        HeadingCellCssClass="HeadingCell" HeadingRowCssClass="HeadingRow" 
                        HeadingTextCssClass="HeadingCellText" RowCssClass="Row" 
                        SelectedRowCssClass="SelectedRow" ShowSelectorCells="true" 
                        SortAscendingImageUrl="asc.gif" SortDescendingImageUrl="desc.gif">
                        <Columns>
                            <ComponentArt:GridColumn DataField="Domain" HeadingText="Domain" AllowGrouping="true"/>                           
                            <ComponentArt:GridColumn DataField="Messages" HeadingText="Messages" Align="Center" AllowGrouping="true" />
                            <ComponentArt:GridColumn HeadingText="Actions" Align="Center" AllowGrouping="true" DataCellClientTemplateId="ActionTemplate" Width="175"  />
                        </Columns>
                    </ComponentArt:GridLevel>
                </Levels>
            </ComponentArt:Grid>
        </td>
    </tr>
</table>
