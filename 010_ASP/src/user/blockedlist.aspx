<%@ Page Title="Welrarel SpamCenter :: My Block Lists" Language="VB" MasterPageFile="~/master.master" AutoEventWireup="false" EnableEventValidation="false"
 Inherits="user_blockedlist" culture="auto" uiculture="auto" %>

<%@ Register Src="~/controls/ctl_userlist.ascx" TagName="ctl_userlist" TagPrefix="ASP" %>
<%@ Register Src="~/controls/blockedlist.ascx" TagName="blockedlist" TagPrefix="uc1" %>
<%@ Register Src="~/controls/user.ascx" TagName="user" TagPrefix="ASP" %>
<%@ Register Assembly="ComponentArt.Web.UI" Namespace="ComponentArt.Web.UI" TagPrefix="ComponentArt" %>

<asp:Content ID="Content2" ContentPlaceHolderID="Menu" runat="server">
    <ASP:user ID="User1" runat="server" />
</asp:Content>
<asp:Content ID="Content1" ContentPlaceHolderID="Content" runat="server">
    <div id="Title">
        <asp:Literal ID="PageTitle" runat="server" Text="My Block Lists" />
    </div>
    <div id="ChooseList">
        <ASP:ctl_userlist ID="Ctl_userlist1" runat="server" Visible="False" />
    </div>
    <div id="Help">
        <asp:ImageButton ID="HelpButton" runat="server" ImageAlign="AbsBottom" ImageUrl="~/library/images/help.gif" />
    </div>
    <div id="Content">
        <ComponentArt:CallBack ID="Callback1" runat="server" >
            <Content>
                <asp:Panel ID="MyPanel" CssClass="Panel" runat="server">
                    <uc1:blockedlist ID="Blockedlist1" runat="server" />
                </asp:Panel>
            </Content>
        </ComponentArt:CallBack>
    </div>
</asp:Content>
