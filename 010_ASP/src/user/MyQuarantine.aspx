<%@ Page Title="Welrarel SpamCenter :: My Blocked Mail" Language="VB" MasterPageFile="~/master.master" EnableEventValidation="false"
    AutoEventWireup="false" Inherits="user_MyQuarantine" EnableViewstate="true" ValidateRequest="True" MaintainScrollPositionOnPostback="false" %>

<%@ Register Assembly="ComponentArt.Web.UI" Namespace="ComponentArt.Web.UI" TagPrefix="ComponentArt" %>
<%@ Register Src="~/controls/ctl_userlist.ascx" TagName="ctl_userlist" TagPrefix="ASP" %>
<%@ Register TagPrefix="ASP" TagName="quarantine" Src="~/controls/quarantine.ascx" %>
<%@ Register Src="~/controls/user.ascx" TagName="user" TagPrefix="ASP" %>

<asp:Content ID="Content3" ContentPlaceHolderID="Menu" runat="server">
    <ASP:user ID="User1" runat="server" />
</asp:Content>
<asp:Content ID="Content1" runat="server" ContentPlaceHolderID="Content">
    <div id="Title">
        <asp:Literal ID="PageTitle" runat="server" Text="My Blocked Mail" />
    </div>
    <div id="ChooseList">
        <ASP:ctl_userlist ID="Ctl_userlist1" runat="server" Visible="False" />
    </div>
    <div id="Help">
        <asp:ImageButton ID="HelpButton" runat="server" AlternateText="Help" ImageAlign="AbsBottom" ImageUrl="~/library/images/help.gif" />
    </div>
    <div id="Filters">
        <asp:Label ID="txtEmailAddress" runat="server" AssociatedControlID="EmailAddress" Text="Email Address: " Visible="False"></asp:Label>
        <asp:TextBox ID="EmailAddress" runat="server" AutoPostBack="true" MaxLength="250" Visible="False" />
        <span style="padding-left:15px;"><asp:LinkButton ID="ShowUser" runat="server" Text="Show this user" Visible="False" /></span>
    </div>
    <div id="Result">
        <asp:Label ID="Result" runat="server" />
    </div>
    <div id="Content">
        <ComponentArt:CallBack ID="Callback1" runat="server" >
            <Content>
                <asp:Panel id="MyPanel" CssClass="Panel" runat="server">
                    <ASP:quarantine ID="Quarantine1" runat="server" />
                </asp:Panel>
            </Content>                    
        </ComponentArt:CallBack>
    </div>
</asp:Content>
