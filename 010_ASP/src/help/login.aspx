<%@ Page Language="VB" AutoEventWireup="false" MasterPageFile="~/help.master" Inherits="help_login" Title="Welrarel SpamCenter :: Login Help"
    UICulture="auto" Culture="auto" meta:resourcekey="PageResource1" EnableEventValidation="false" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="Server">
    <asp:Localize ID="Localize1" runat="server" meta:resourcekey="Localize1Resource1"><h3>
        SpamCenter Login</h3>
    <p>
        To gain access to SpamCenter, you must first login.</p>
    <p>
        In most cases, you will use your Active Directory login name and password to login.</p>
    <ul>
        <li>If the Login Screen has a text box that asks for your Domain, enter your domain
            name, your login name and your password and press Log In.&nbsp; Your user name can
            be in the format of 'login@domain.com' or just 'login'.</li><li>If the Login Screen does not have a text box for a domain name, you may or may not
            be authenticated against Active Directory, depending on the options established
            by your administrator.&nbsp; Enter your login name in the form of 'login@domain.com',
            and enter your password and press enter. SpamCenter will perform the authentication
            type that is appropriate for your site, based on your domain name.</li></ul>
    <p>
        If you choose 'Remember me next time', you will be able to access SpamCenter again
        at any time within 30 minutes without providing your login name and password.&nbsp;
        This time interval may be adjusted by your administrator.</p>
</asp:Localize>
</asp:Content>
