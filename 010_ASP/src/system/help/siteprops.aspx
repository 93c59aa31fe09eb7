<%@ Page Language="VB" Culture="auto" MasterPageFile="~/help.master" Title="Welrarel SpamCenter :: Site Properties" UICulture="auto" EnableEventValidation="false" AutoEventWireup="false" Inherits="system_help_siteprops" meta:resourcekey="PageResource1" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder1" Runat="Server">
    <asp:localize runat="server" id="Localize1" meta:resourcekey="Localize1Resource1" Text="<h3>
        Site Properties</h3>
    <p>
        Site can be managed independently, and can have their own set of administrators
        and site settings. For example, one site can have Active Directory authentication,
        while another site can use SpamCenter authentication.&nbsp; One site can be set
        to automatically delete spam after 7 days, while a different site may delete spam
        after 30 days.</p>
    <p>
        Each site consists of at least one Internet domain name that receives email.&nbsp;
        For example, a site could consist solely of your domain name, such as welrarel.com.</p>
    <p>
        If you receive mail at multiple domain names, or at separate sub-domains (such as
        us.welrarel.com), you can include these in the same site, or create a new site and
        manage them independently.</p>
    <h5>
        Basic Settings</h5>
    <ul>
        <li><strong>Site Name</strong> - provide a name for the site.</li><li><strong>Administrator Email</strong> - enter the email address for the initial site
            administrator. This email address MUST be in the domain list that you&#39;ll provide
            below. Additional administrators can be added once the site is created. For example,
            if your site list contains &#39;welrarel.com&#39;, the administrator email must be in the
            domain &#39;welrarel.com&#39;.</li><li><strong>Domain Names</strong> - Enter one or more domain names, separated by commas.&nbsp;
            For example, &#39;welrarel.com,example.com,welrarel.org&#39;. If you receive mail on a subdomain,
            such as us.welrarel.com, it is normally not necessary to specify subdomains, unless
            you want to use them to create additional independent sites.</li></ul>
    <h5>
        Active Directory</h5>
    <ul>
        <li><strong>Enable Active Directory authentication </strong>- Select this option to
            allow users in the site, as well as incoming email messages, to be validated against
            Active Directory.</li><li><strong>Active Directory Domain</strong> - Enter the Active Directory domain name.&nbsp;
            This is expected to be the full domain name, such as &quot;welrarel.com&quot;, rather than the
                Windows NT
            legacy name.</li><li><strong>Active Directory Server</strong> - Enter the name of the Active Directory
            server you will query.&nbsp; For example, &quot;myserver.welrarel.com&quot;, or &quot;myserver&quot;.</li><li><strong>Path to Users Container</strong> - Enter the path to the container
            that holds user accounts for this domain, for example: &quot;CN=Users,DC=welrarel,DC=com&quot;.&nbsp; During
                operations such as message arrival and user login, this container as well as all
                sub containers will be searched to find the matching Active Directory user account.</li></ul>
">

</asp:localize>                
</asp:Content>
