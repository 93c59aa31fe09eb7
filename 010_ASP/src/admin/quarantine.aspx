<%@ Page Language="vb" AutoEventWireup="false" Culture="auto" UICulture="auto" MasterPageFile="~/master.master" Inherits="admin_quarantine" Title="Welrarel SpamCenter :: Site Quarantine" EnableEventValidation="false" %>
<%@ Register Src="~/controls/ctl_sites.ascx" TagName="ctl_sites" TagPrefix="uc2" %>

<%@ Register Src="~/controls/quarantine.ascx" TagName="quarantine" TagPrefix="uc3" %>
<%@ Register Src="~/controls/admin.ascx" TagName="Admin" TagPrefix="uc1" %>
<asp:Content ContentPlaceHolderID="Menu" ID="Content1" runat="server">
    <uc1:Admin ID="Admin1" runat="server" />
</asp:Content>
<asp:Content ContentPlaceHolderID="Content" ID="Content2" runat="server">
    <div id="Title">
        <asp:Literal ID="PageTitle" runat="server" Text="View Blocked Messages" />
    </div>
    <div id="ChooseList">
        <uc2:ctl_sites ID="Ctl_sites1"  runat="server" />
    </div>
    <div id="Help">
        <asp:ImageButton ID="HelpButton" runat="server" ImageAlign="AbsBottom" ImageUrl="~/library/images/help.gif" />
    </div>
    <div id="Content">
        <ComponentArt:CallBack id="Callback1" runat="server" >
            <Content>
                <asp:Panel ID="MyPanel" runat="server">
                    <asp:Label ID="txtEmailAddress" runat="server" CssClass="SmallText" Text="Enter email address:" /><br />
                    <asp:TextBox ID="EmailAddress" runat="server" CssClass="SmallText" Width="200px" AutoPostBack="true" />
                    <asp:LinkButton ID="ShowUser" runat="server" CssClass="SmallText">View</asp:LinkButton>&nbsp;<asp:Label ID="Result" CssClass="SmallText" Visible="false" runat="server" /><br />
                    <uc3:quarantine ID="Quarantine1" runat="server" />
                </asp:Panel>
            </Content>
        </ComponentArt:CallBack>
    </div>    
</asp:Content>
