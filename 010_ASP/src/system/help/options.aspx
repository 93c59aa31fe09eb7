<%@ Page Title="Welrarel SpamCenter :: Settings" EnableEventValidation="false" Language="VB" culture="auto"
    UICulture="auto" MasterPageFile="~/help.master" AutoEventWireup="false" Inherits="system_help_options" meta:resourcekey="PageResource1" %>

<asp:content id="Content1" contentplaceholderid="ContentPlaceHolder1" runat="Server">
<asp:localize runat="server" id="Localize1" meta:resourcekey="Localize1Resource1" Text="<h3>
    Manage System Settings</h3>
<p>These settings control the overall configuration and operation of Welrarel SpamCenter. These settings apply to every <a href=&quot;../../admin/help/site.aspx&quot;>site</a> configured in the system.</p>
<h5>Scheduled Tasks</h5>
    <ul>
<li><strong>Run blocked mail deletion task</strong> - Enter the time to run the task that deletes blocked messages. Default: 02:00.</li><li><strong>Run email notification task</strong> - Enter the time that the system will
            use to generate notification messages. Default 03:00.</li></ul>
<h5>Welrarel SpamCenter</h5>
    <ul>
        <li><strong>Installed Languages</strong> - Shows the available languages installed within
            your SpamCenter WebAdmin. Users automatically use a preferred language based on
            their browser settings.</li><li><strong>Automatically send notification of program errors to Welrarel Software</strong>
            - If selected, SpamCenter will send error logs and other troubleshooting information
            to Welrarel Software. This information may include personally identifiable information,
            such as computer names and the login names of the current user.</li></ul>
<p></p>

    <h5>
        Active Directory Options</h5>
    <p>
        Choose how you would like to authenticate against Active Directory.</p>
    <ul>
        <li><strong>Always authenticate against Active Directory</strong> - Each site will authenticate
            against Active Directory using the same basic settings.&nbsp; This setting is appropriate
            for small organizations that want to use Active Directory for authentication and
            don&#39;t need a high degree of customization.</li><li><strong>Specify for each site</strong> - In this option, each site can choose whether
            to authenticate against Active Directory or use SpamCenter authentication. For sites
            that employ Active Directory authentication, they can specify the Active Directory
            server to use, as well as the user container. This setting is appropriate for larger
            customers and those that need a higher degree of customization for Active Directory.</li><li><strong>Never authenticate against Active Directoy</strong> - Each site will only
            use SpamCenter authentication.&nbsp; There is no reliance at all on Active Directory.
            This option is appropriate for certain deployments where access to Active Directory
            is not possible, such as deployments within an organization&#39;s DMZ area.</li></ul>
    <p>
        <strong>Default Active Directory Name:</strong> Enter the value that you wish to
        appear, if any, on the login page.</p>
    <h5>
        Microsoft Exchange</h5>
    <ul>
        <li><strong>Exchange pickup directory</strong> - Enter the path to the Exchange pickup
            directory, or to an IIS pickup directory location.&nbsp; This path should be local
            to the SpamCenter WebAdmin server.&nbsp; This path is used by the SpamCenter Manager
            service to redeliver released messages as well as nightly notification messages.</li></ul>
">

</asp:localize>
    
</asp:content>
