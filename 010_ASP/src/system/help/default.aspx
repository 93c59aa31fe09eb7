<%@ Page Language="VB" culture="auto" uiculture="auto" MasterPageFile="~/help.master" Title="Welrarel SpamCenter :: Settings Home" EnableEventValidation="false" AutoEventWireup="false" Inherits="system_help_default" meta:resourcekey="PageResource1" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder1" Runat="Server">
    <asp:Localize runat="server" ID="Localize1" meta:resourcekey="Localize1Resource1" Text="
    <h3>SpamCenter Settings
    </h3>
   The SpamCenter Settings web is available to all users with the Settings Administrator role.  This area of the SpamCenter web allows Settings Administrators to manage SpamCenter's configuration and operation.

Like other pages, the SpamCenter Settings Today page can be customized on a per-user basis by adding and rearranging WebParts.  
 ">
    </asp:Localize>
</asp:Content>
