<%@ Page Language="VB" AutoEventWireup="false" Inherits="config_managesites" MasterPageFile="~/master.master" title="Welrarel SpamCenter :: Manage Sites" Culture="auto" UICulture="auto" EnableEventValidation="false" %>

<%@ Register TagPrefix="componentart" Namespace="componentart.web.ui" Assembly="componentart.web.ui" %>
<%@ Register TagName="superadmin" TagPrefix="Welrarel" Src="~/controls/superadmin.ascx" %>

<asp:Content runat="server" ID="Menu" ContentPlaceHolderID="Menu">
    <Welrarel:superadmin ID="Superadmin1" runat="server" />
</asp:Content>
<asp:Content runat="server" ID="Content" ContentPlaceHolderID="Content">
    <div id="Title">
        <asp:Literal ID="PageTitle" runat="server" />
    </div>
    <div id="Help">
        <asp:ImageButton ID="HelpButton" runat="server" ImageAlign="AbsBottom"
            ImageUrl="~/library/images/help.gif" />
    </div>
    <div id="Content">
        <asp:Panel CssClass="Panel" Width="550px" ID="MyPanel" runat="server">
            <asp:Label CssClass="SmallText" Font-Bold="true" ID="Warning" runat="server" Text="Label"/><br />
            <br />
            <componentart:grid id="Grid1" AllowEditing="true" AllowMultipleSelect="false" AllowPaging="false"
                AutoCallBackOnDelete="true" AutoCallBackOnInsert="true" ClientSideOnDelete="onDelete"
                ClientSideOnInsert="onInsert" ClientSideOnUpdate="onUpdate" CssClass="Grid" FooterCssClass="GridFooter"
                GroupByTextCssClass="GroupByText" GroupingNotificationTextCssClass="GridHeaderText"
                GroupingPageSize="5" HeaderCssClass="GridHeader" Height="100%" 
                ImagesBaseUrl="~/library/images" LoadingPanelClientTemplateId="LoadingFeedbackTemplate"
                LoadingPanelPosition="MiddleCenter" PagerButtonHeight="0" PagerButtonWidth="0"
                PagerImagesFolderUrl="~/library/images/pager" PagerStyle="0" PagerTextCssClass="GridHeaderText"
                PageSize="15" PreExpandOnGroup="true" RunningMode="Client" SearchOnKeyPress="true"
                ShowHeader="false" ShowSearchBox="true" Width="550px" runat="server">
                <levels>
                    <ComponentArt:GridLevel AllowGrouping="false" AlternatingRowCssClass="AlternatingRow"
                        DataCellCssClass="DataCell" DataKeyField="siteID" EditCellCssClass="EditDataCell"
                        EditCommandClientTemplateId="EditCommandTemplate" EditFieldCssClass="EditDataField"
                        GroupHeadingCssClass="GroupHeading" HeadingCellCssClass="HeadingCell" HeadingRowCssClass="HeadingRow"
                        HeadingTextCssClass="HeadingCellText" InsertCommandClientTemplateId="InsertCommandTemplate" 
                        RowCssClass="Row" SelectedRowCssClass="SelectedRow" ShowSelectorCells="false" 
                        SortAscendingImageUrl="asc.gif" SortDescendingImageUrl="desc.gif">
                        <columns>
                            <componentart:GridColumn AllowEditing="true" DataField="siteID" Visible="false" />
                            <componentart:GridColumn DataField="name" HeadingText="Site Name" 
                                IsSearchable="true" Width="225" />
                            <componentart:GridColumn Align="Left" AllowEditing="true" DataField="created" HeadingText="Created" />
                            <componentart:GridColumn Align="Center" DataCellClientTemplateId="ActionTemplate"
                                EditControlType="EditCommand" HeadingText="Actions" Width="125" />
                        </columns>
                    </ComponentArt:GridLevel>
                </levels>
                <ClientTemplates>
                    <ComponentArt:ClientTemplate ID="ActionTemplate">
                        <a href="javascript:showSite('siteprops.aspx?site=## DataItem.GetMember('siteID').Value ##');">Edit</a> | <a href="javascript:deleteSite('## DataItem.ClientId ##');">
                            Delete</a>
                    </ComponentArt:ClientTemplate>
                    <ComponentArt:ClientTemplate ID="InsertCommandTemplate">
                        <a href="javascript:insertSite();">Save</a> | <a href="javascript:ctl00_Content_Grid1.EditCancel();">
                            Cancel</a>
                    </ComponentArt:ClientTemplate>
                    <ComponentArt:ClientTemplate ID="LoadingFeedbackTemplate">
                        <table cellspacing="0" cellpadding="0" border="0">
                            <tr>
                                <td style="font-size: 10px;">
                                    Loading...&nbsp;</td>
                                <td>
                                    <img src="~/library/images/spinner.gif" width="16" height="16" border="0"></td>
                            </tr>
                        </table>
                    </ComponentArt:ClientTemplate>
                </ClientTemplates>
            </componentart:grid>
            <asp:hyperlink CssClass="SmallText" ID="hypAddLicense" runat="server" NavigateUrl="javascript:ctl00_Content_Grid1.Table.AddRow();">Add Site</asp:hyperlink>
        </asp:Panel>
    </div>
</asp:Content>
