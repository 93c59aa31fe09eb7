<%@ Page Language="VB" MasterPageFile="~/master.master" AutoEventWireup="false"
 Inherits="admin_admins" Title="Welrarel SpamCenter :: Manage Administrators"
    Culture="Auto" UICulture="Auto" EnableEventValidation="false" %>

<%@ Register TagPrefix="TG" TagName="Admin" Src="~/controls/admin.ascx" %>
<%@ Register TagPrefix="TG" TagName="CtlSites" Src="~/controls/ctl_sites.ascx" %>
<%@ Register TagPrefix="TG" TagName="RoleManager" Src="~/controls/rolemanager.ascx" %>
<%@ Reference Page="~/controls/admin.ascx" %>
<asp:Content ID="Content1" ContentPlaceHolderID="Menu" runat="Server">
    <TG:Admin ID="Admin1" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="Content" runat="Server">
    <div id="Title">
        <asp:Literal ID="PageTitle" runat="server"></asp:Literal>
    </div>
    <div id="ChooseList">
        <TG:CtlSites ID="Ctl_sites1" runat="server" />
    </div>
    <div id="Help">
        <asp:ImageButton ID="HelpButton" runat="server" ImageUrl="~/library/images/help.gif"
            CausesValidation="False" />
    </div>
    <div id="Content">
        <ComponentArt:CallBack ID="Callback1" runat="server">
            <Content>
                <asp:Panel ID="MyPanel" CssClass="Panel" runat="server" Width="450px">
                    <asp:Label ID="Welcome" runat="server" CssClass="SmallText" Text="Label"></asp:Label>
                    <br />
                    <br />
                    <asp:Label ID="Description" runat="server" CssClass="SmallText" Text="Label"></asp:Label>
                    <br />
                    <br />
                    <TG:RoleManager ID="Rolemanager1" runat="server" />
                </asp:Panel>
            </Content>
        </ComponentArt:CallBack>
    </div>
</asp:Content>
