<%@ Page Language="vb" Culture="auto" UICulture="auto" AutoEventWireup="false" MasterPageFile="~/master.master" Inherits="admin_reviewers" Title="Welrarel SpamCenter :: Editing Report Content"  %>
<%@ OutputCache Location="None" %>

<%@ Register TagPrefix="uc1" TagName="Admin" Src="~/controls/admin.ascx" %>

<%@ Register Src="~/controls/ctl_sites.ascx" TagName="ctl_sites" TagPrefix="uc2" %>
<%@ Register Src="~/controls/rolemanager.ascx" TagName="rolemanager" TagPrefix="uc3" %>
<asp:Content ContentPlaceHolderID="Menu" ID="Content1" runat="server">
    <uc1:Admin ID="Admin1" runat="server" />
</asp:Content>
<asp:Content ContentPlaceHolderID="Content" ID="Content2" runat="server">
    <div id="Title">
        <asp:Literal ID="PageTitle" runat="server" />
    </div>
    <div id="ChooseList">
        <uc2:ctl_sites ID="Ctl_sites1" Toggle="0"  runat="server" />                
    </div>
    <div id="Help">
        <asp:ImageButton ID="HelpButton" runat="server" EnableViewState="False" ImageAlign="AbsBottom" ImageUrl="~/library/images/help.gif" />
    </div>
    <div id="Content">
        <ComponentArt:CallBack id="Callback1" runat="server" >
            <Content>
                <asp:Panel ID="MyPanel" runat="server">
                    <asp:Label ID="Welcome" runat="server" /><br /><asp:Label ID="Description" runat="server" /><br />
                    <uc3:rolemanager ID="Rolemanager1" runat="server" />    
                </asp:Panel>            
            </Content>
        </ComponentArt:CallBack>
    </div>
</asp:Content>
