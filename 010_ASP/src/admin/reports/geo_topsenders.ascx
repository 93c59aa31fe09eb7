<%@ Control Language="vb" AutoEventWireup="false" Inherits="geo_admin_reports_topsenders" %>
<%@ Register TagPrefix="ComponentArt" Namespace="ComponentArt.Web.UI" Assembly="ComponentArt.Web.UI" %>

<table width="100%">
    <tr>
        <td align="center">
            <asp:label class="SmallText" id="Label1" runat="server">Show: </asp:label>
            <asp:dropdownlist id="lstTopN" runat="server" AutoPostBack ="true">
            </asp:dropdownlist>
        </td>
    </tr>
    <tr>
        <td align="center">
            <asp:Label ID="Label2" runat="server" Font-Bold="true">Top Senders</asp:Label></td>
    </tr>
    <tr>
    <td>
        <div id='myMap' style="position:relative; width:500px; height:400px;"></div>
    </td>
    </tr>
    <tr>
        <td align="center">
            <ComponentArt:Grid ID="Grid1" runat="server" fillcontainer="false" CssClass="Grid" Width="500" PageSize="50"
                RunningMode="Client" AllowEditing="false" AllowTextSelection="false" ShowFooter="false" ShowHeader="false"  ImagesBaseUrl="~/library/images"
                PagerTextCssClass="GridFooterText" PagerImagesFolderUrl="~/library/images/pager" Sort="Messages DESC"
                LoadingPanelClientTemplateId="LoadingFeedbackTemplate" LoadingPanelPosition="MiddleCenter" SearchOnKeyPress="false"
                TreeLineImagesFolderUrl="~/library/images/lines" TreeLineImageWidth="22" TreeLineImageHeight="19"
                AutoAdjustPageSize="false" AutoCallBackOnDelete="false" AutoCallBackOnInsert="false" AutoCallBackOnUpdate="false"
                AutoPostBackOnUpdate="false" CollapseSlide="None" EmptyGridText="No data found" EnableViewState="true"
                FooterCssClass="GridFooter" HeaderCssClass="GridHeader" PagerButtonHeight="22" PagerButtonWidth="41">
                <ClientTemplates>
                     
                    <ComponentArt:ClientTemplate Id="ActionTemplate">
                        <a href="/deliveryreport.aspx?runReport=true###SearchText=Sender:%3d%22## encodeURIComponent(DataItem.GetMember('Sender').Value) ##%22##'"><img alt='View Delivery Details' src="/library/images/magnifying_glass.GIF" border="0" /></a><a href="/deliveryreport.aspx?runReport=true###SearchText=Sender:%3d%22## encodeURIComponent(DataItem.GetMember('Sender').Value) ##%22##'">Details</a>&nbsp;&nbsp;&nbsp;<a href="/postitem.aspx?runReport=true###SearchText=Sender:%3d%22## encodeURIComponent(DataItem.GetMember('Sender').Value) ##%22##'"><img alt='View Post Details' src="/library/images/magnifying_glass.GIF" border="0" /></a><a href="/postitem.aspx?runReport=true###SearchText=Sender:%3d%22## encodeURIComponent(DataItem.GetMember('Sender').Value) ##%22##'">Submissions</a>
                    </ComponentArt:ClientTemplate>
                    <ComponentArt:ClientTemplate Id="LoadingFeedbackTemplate">
                    <table height="100%" width="100%" cellspacing="0" cellpadding="0">
	                    <tr>
	                        <td align="center">
	                            <table cellspacing="0" cellpadding="2" style="background-color:#ffffff; border:solid 1px #7e7e7e; font-size:10px;">
	                                <tr>
	                                    <td style="width:12px;"><img src="/library/images/spinner.gif" width="12" height="12" border="0" /></td>
	                                    <td style="white-space:nowrap;">Loading results ... please wait</td>
	                                </tr>
	                            </table>						    					    
	                        </td>
	                    </tr>
                    </table>
	                </ComponentArt:ClientTemplate>
                </ClientTemplates>
                <Levels>
                    <ComponentArt:GridLevel AlternatingRowCssClass="AlternatingRow" 
                        DataCellCssClass="DataCell" HeadingCellCssClass="HeadingCell" HeadingRowCssClass="HeadingRow"
                        HeadingTextCssClass="HeadingCellText" RowCssClass="Row" SelectedRowCssClass="SelectedRow"
                        ShowSelectorCells="true" SortAscendingImageUrl="asc.gif" SortDescendingImageUrl="desc.gif">
                        <Columns>
                            <ComponentArt:GridColumn DataField="Sender" HeadingText="Sender" AllowGrouping="true"/>
                            <ComponentArt:GridColumn DataField="Messages" HeadingText="Messages" Align="Center" AllowGrouping="true"/>
                             <ComponentArt:GridColumn DataCellClientTemplateId="ActionTemplate" HeadingText="Actions" Align="Center" AllowGrouping="true" Width="175" />
                        </Columns>
                    </ComponentArt:GridLevel>
                </Levels>
            </ComponentArt:Grid>
        </td>
    </tr>
</table>
