<%@ Page Language="VB" MasterPageFile="~/master.master" AutoEventWireup="false"
    Inherits="admin_safelist" Title="Welrarel SpamCenter :: Site Safe Lists" Culture="Auto"
    UICulture="Auto" EnableEventValidation="false" %>

<%@ Register TagPrefix="TG" TagName="Admin" Src="~/controls/admin.ascx" %>
<%@ Register TagPrefix="TG" TagName="Safelist" Src="~/controls/safelist.ascx" %>
<%@ Register TagPrefix="TG" TagName="CtlSites" Src="~/controls/ctl_sites.ascx" %>
<%@ Reference Page="~/controls/admin.ascx" %>
<asp:Content ID="Content1" ContentPlaceHolderID="Menu" runat="Server">
    <TG:Admin ID="Admin1" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="Content" runat="Server">
    <div id="Title">
        <asp:Literal ID="PageTitle" runat="server" Text="Site Safe Lists"></asp:Literal>
    </div>
    <div id="ChooseList">
        <TG:CtlSites ID="Ctl_sites1" runat="server" />
    </div>
    <div id="Help">
        <asp:ImageButton ID="HelpButton" runat="server" ImageAlign="AbsBottom" ImageUrl="~/library/images/help.gif" />
    </div>
    <div id="Content">
        <ComponentArt:CallBack ID="Callback1" runat="server">
            <Content>
                <asp:Panel ID="MyPanel" CssClass="Panel" runat="server">
                    <TG:Safelist ID="Safelist1" runat="server" />
                </asp:Panel>
            </Content>
        </ComponentArt:CallBack>
    </div>
</asp:Content>
