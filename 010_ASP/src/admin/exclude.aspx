<%@ Page Language="vb" AutoEventWireup="false" Culture="auto" UICulture="auto" MasterPageFile="~/master.master" Inherits="admin_exclude" Title="Welrarel SpamCenter :: Exclude Mailboxes" EnableEventValidation="false"  %>
<%@ Register Src="~/controls/ctl_sites.ascx" TagName="ctl_sites" TagPrefix="uc2" %>

<%@ Register Src="~/controls/exclude.ascx" TagName="exclude" TagPrefix="uc3" %>
<%@ Register Src="~/controls/admin.ascx" TagName="Admin" TagPrefix="uc1" %>
<asp:Content ContentPlaceHolderID="Menu" ID="Content1" runat="server">
    <uc1:Admin ID="Admin1" runat="server" />
</asp:Content>
<asp:Content ContentPlaceHolderID="Content" ID="Content2" runat="server">
    <div id="Title">
        <asp:Literal ID="PageTitle" runat="server" />
    </div>
    <div id="ChooseList">
        <uc2:ctl_sites ID="Ctl_sites1" runat="server" />
    </div>
    <div id="Help">
        <asp:ImageButton ID="HelpButton" runat="server" ImageAlign="AbsBottom" ImageUrl="~/library/images/help.gif" />
    </div>
    <div id="Content">
        <ComponentArt:CallBack id="Callback1" runat="server" >
            <Content>
                <asp:Panel ID="MyPanel" runat="server" CssClass="Panel">
                    <uc3:exclude ID="Exclude1" runat="server" />
                </asp:Panel>
            </Content>
        </ComponentArt:CallBack>
    </div>
</asp:Content>
