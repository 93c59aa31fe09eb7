<%@ Page Language="vb" MasterPageFile="~/master.master" AutoEventWireup="false"
    Inherits="admin_reviewers" Title="Welrarel SpamCenter :: Manage Reviewers"
    Culture="auto" UICulture="auto" EnableEventValidation="false"
    Codebehind="reviewers.aspx.vb" %>
<%@ Register Src="~/controls/admin.ascx" TagName="admin" TagPrefix="uc1" %><%@ Register Src="~/controls/ctl_sites.ascx" TagName="ctl_sites" TagPrefix="spamcenter" %><%@ Register Src="~/controls/rolemanager.ascx" TagName="Ctl_RoleUsers" TagPrefix="spamcenter" %>

<asp:Content ID="Content1" runat="server" ContentPlaceHolderID="Menu">
    <uc1:admin id="Admin1" runat="server"></uc1:admin>
</asp:Content>

<asp:Content ID="Content2" runat="server" ContentPlaceHolderID="Content">
    <div id="Title">
        <asp:literal id="PageTitle" runat="server"></asp:literal>
    </div>
    <div id="ChooseList">
        <spamcenter:ctl_sites id="Ctl_sites1" runat="server"></spamcenter:ctl_sites>
    </div>
    <div id="Help">
        <asp:ImageButton id="HelpButton" runat="server" CausesValidation="False"
            ImageAlign="AbsBottom" ImageUrl="~/library/images/help.gif"></asp:ImageButton>
    </div>
    <div id="Content">
        <ComponentArt:CallBack id="Callback1" runat="server">
 <Content>
                <asp:Panel ID="MyPanel" runat="server" CssClass="Panel" Width="450">
                    <asp:Label ID="Welcome" runat="server" Text="Label" CssClass="SmallText"></asp:Label>
                    <br />
                    <br />
                    <asp:Label ID="Description" runat="server" Text="Label" CssClass="SmallText"></asp:Label>
                    <br />
                    <br />
                    <spamcenter:Ctl_RoleUsers id="Rolemanager1" runat="server">
                    </spamcenter:Ctl_RoleUsers>
                </asp:Panel>
            </Content>
            </ComponentArt:CallBack>
    </div>
</asp:Content>
