<%@ Page Language="VB" ResourceKey="PageResource1"  MasterPageFile="~/help.master" AutoEventWireup="false" Title="Untitled Page" EnableEventValidation="false" Culture="auto" UICulture="auto" Inherits="user_help_rss" %>
<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" Runat="Server">
    <asp:Localize ResourceKey="Localize1Resource1"  ID="Localize1" runat="server">
        <h3>
        Viewing your Blocked Messages with RSS</h3>
    <p >
        RSS stands for Really Simple Syndication, and is an alternate way for you to be
        notified when a new message has been added to your My Blocked Messages list.</p>
    <p >
        Using an RSS client, you would add SpamCenter's RSS page to the list of pages that
        you're monitoring.&nbsp; As new messages arrive in your quarantine, you'll be able
        to see a summary of these in your RSS client.</p>
    <p >
        Viewing your messages in an RSS client is a process primarily for advanced users.
        The steps to use RSS for viewing your messages appear below:</p>
    <ol>
        <li>        
                Make sure you have an RSS client installed. There are many to choose from. Click
                <a href="http://www.google.com/search?hl=en&lr=&rls=GGLD%2CGGLD%3A2005-13%2CGGLD%3Aen&q=%22rss+client%22+OR+%22rss+reader%22"
                    target="_blank">here</a> for more information.
        </li>
        <li>            
                Find your RSS feed page in SpamCenter.&nbsp; You can do this by going to your My
                Blocked Messages page and clicking the orange "RSS" image.&nbsp; This page is often
                something like 'http://myserver/SpamCenter/rss.aspx?User=f335511c-7431-4a52-82eb-6277e6a6bc6c'.
            The value on the command line is specific to your account, so you must get the correct
            value by clicking on the orange "RSS" image.</li><li>
                Add the URL address of this page as a "New Feed" in your RSS client.&nbsp; The steps
                to do this will vary according to your RSS client software.
        </li>
        <li>
                View the RSS feed in your RSS client. 
        </li>
    </ol>
</asp:Localize>    
</asp:Content>
