<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="admins.aspx.vb" Inherits="admin_help_admins"
    MasterPageFile="~/help.master" Title="Untitled Page" Culture="auto"
    UICulture="auto" EnableEventValidation="false" meta:resourcekey="PageResource1" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <asp:Localize ID="localize1" runat="server" Text='<%$Resources: localize1Resource1.Text %>'><h3>
        Manage Administrators</h3>
    <p>
        Administrators can set certain policies and settings that are specific to a site.
        In addition, administrators can review the contents of any blocked message quarantine
        and can adjust the settings for any user in the site.</p>
    <p>
        Any administrator can also add and remove administrators for their site.</p>
    <ul>
        <li>To add an administrator, enter their email address and press the Add button.</li><li>To remove an administrator, select their email address in the list and press the
            Remove button.</li></ul>
    <p class="Hint">
        <strong>Hint:</strong>
        An email address must already exist in SpamCenter before it can be added as an administrator.</p>
</asp:Localize>
</asp:Content>
