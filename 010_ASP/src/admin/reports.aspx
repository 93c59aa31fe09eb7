<%@ Page Language="VB" MasterPageFile="~/nofooter.master" AutoEventWireup="false" Inherits="admin_reports" Title="Welrarel SpamCenter :: Reports" Culture="Auto" UICulture="Auto" enableEventValidation="false" %>

<%@ Register Src="~/controls/admin.ascx" TagName="admin" TagPrefix="uc1" %>
<%@ Register Src="~/controls/ctl_sites.ascx" TagName="ctl_sites" TagPrefix="uc2" %>
<%@ Register TagPrefix="cc1" Namespace="ComponentArt.Web.UI" Assembly="ComponentArt.Web.UI" %>
<asp:Content ID="Content1" ContentPlaceHolderID="Menu" Runat="Server">

    <uc1:admin id="Admin1" runat="server"></uc1:admin>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="Content" Runat="Server">
    <div id="Title">
        <asp:Literal id="PageTitle" runat="server">SpamCenter Reports</asp:Literal>
    </div>
    <div id="ChooseList">
        <uc2:ctl_sites id="Ctl_sites1" runat="server"></uc2:ctl_sites>
    </div>
    <div id="Help">
        <asp:ImageButton id="HelpButton" runat="server" ImageUrl="~/library/images/help.gif" ImageAlign="AbsBottom"></asp:ImageButton>
    </div>
    <div id="Content">
        <cc1:Menu id="Menu1" runat="server" CssClass="MenuGroup" DefaultGroupCssClass="MenuGroup"
            DefaultGroupItemSpacing="1" DefaultItemLookId="DefaultItemLook" EnableViewState="False"
            ExpandDelay="100" ImagesBaseUrl="~/library/images/" ClientTarget="Downlevel" Orientation="Horizontal"
            ScrollDownLookId="DefaultItemLook" ScrollUpLookId="DefaultItemLook" TopGroupItemSpacing="1">
            <ItemLooks>
                <cc1:ItemLook CssClass="MenuItem" ExpandedCssClass="MenuItemHover" HoverCssClass="MenuItemHover"
                     LabelPaddingBottom="4" LabelPaddingLeft="10" LabelPaddingRight="10" LabelPaddingTop="3" LeftIconHeight="18" LeftIconWidth="20" LookId="DefaultItemLook" />
                <cc1:ItemLook CssClass="MenuBreak" LookId="BreakItem" />
            </ItemLooks>
            <Items>
                <cc1:MenuItem ID="MenuTop" Text="Choose Report" runat="server">
                    <Look HoverRightIconUrl="arrow_right_hover.gif" RightIconUrl="arrow_right.gif" RightIconWidth="15" />
                    <Items>
                        <cc1:MenuItem ID="mnuSpamCenterActivity" NavigateUrl="~/admin/reports.aspx?reportId=1" Text="SpamCenter Activity" runat="server" />
                        <cc1:MenuItem ID="mnuTopQuarantines" NavigateUrl="~/admin/reports.aspx?reportId=3" Text="Top Quarantines" runat="server" />
                        <cc1:MenuItem ID="mnuTopReceivers" NavigateUrl="~/admin/reports.aspx?reportId=4" Text="Top Receivers" runat="server" />
                        <cc1:MenuItem ID="mnuTopSenders" Text="Top Senders" runat="server">
                            <Look HoverRightIconUrl="arrow_right_hover.gif" RightIconUrl="arrow_right.gif" RightIconWidth="15" />
                            <Items>
                                <cc1:MenuItem NavigateUrl="~/admin/reports.aspx?reportId=5&view=chart" Text="Chart View" runat="server" ID="MenuItem3" />
                                <cc1:MenuItem NavigateUrl="~/admin/reports.aspx?reportId=5&view=geo" Text="Geo View" runat="server" ID="MenuItem4" />
                            </Items>
                        </cc1:MenuItem>
                        <cc1:MenuItem ID="menuTopDomains" Text="Top Sending Domains" runat="server">
                                <Look HoverRightIconUrl="arrow_right_hover.gif" RightIconUrl="arrow_right.gif" RightIconWidth="15" />
                                <Items>
                                    <cc1:MenuItem NavigateUrl="~/admin/reports.aspx?reportId=2&view=chart" Text="Chart View" runat="server" ID="MenuItem2" />
                                    <cc1:MenuItem NavigateUrl="~/admin/reports.aspx?reportId=2&view=geo" Text="Geo View" runat="server" ID="MenuItem1" />
                            </Items>
                        </cc1:MenuItem>
                    </Items>
                </cc1:MenuItem>
            </Items>
        </cc1:Menu>
        <cc1:CallBack id="Callback1" runat="server">
            <Content>
                <asp:Panel ID="MyPanel" runat="server">
                </asp:Panel>
            </Content>
        </cc1:CallBack>
    </div>
</asp:Content>
