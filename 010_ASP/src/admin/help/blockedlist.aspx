<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="blockedlist.aspx.vb" Inherits="admin_help_blockedlist"
    MasterPageFile="~/help.master" Title="Untitled Page" Culture="auto"
    UICulture="auto" EnableEventValidation="false" meta:resourcekey="PageResource1" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <asp:Localize ID="Localize1" runat="server" Text='<%$Resources: Localize1Resource1.Text %>'>
    <h3>
        Site Blocked Lists</h3>
    <p>
        This page allows you to manage <a href="site.aspx">site-wide</a> blocked lists. As messages
        arrive in the SpamCenter, they are first checked against the system-wide Blocked
        Sender and Safe Sender lists, which are maintained by the site administrator.&nbsp;
        After that, messages are checked against user's personal lists.</p>
    <p>
        The Site Blocked List allows you to add criteria that they will be used to block
        messages from appearing in their quarantine. Instead, Welrarel SpamCenter will <strong>
            automatically delete</strong> these messages as they arrive. These criteria
        can include a phrase to search for in the message subject, or the sender's email
        address or domain.
    </p>
    <h5>
        Adding a Blocked Phrase</h5>
    <p>
        The phrases that you enter are compared with the message's subject. If there is
        a match, the message is deleted. Phrases are not case sensitive, and the phrase
        can appear anywhere in the subject line. Entering the phrase "spam" will match the
        following message subject lines:</p>
    <ul>
        <li><strong>Spam</strong> can make you millions </li>
        <li>How to be a <strong>spam</strong>mer </li>
        <li>Don't you like <strong>SPAM</strong>? </li>
    </ul>
    <h5 class="Note" dir="ltr">
        Adding a Blocked Sender</h5>
    <ul>
        <li>To add an individual address (like ‘spammer@spammer.com’) to the Blocked Sender
            List, type in that address and press the "Add Address" button. Mail originating
            from that email address will not appear in your quarantine. </li>
        <li>To block an entire domain, type in the domain name (like ‘spammer.com’) and press
            the Add Address button. All main originating from that domain will now be blocked.
        </li>
    </ul>
    <p class="Hint">
        <strong >Hint:</strong> Spammers frequently change their "From" address.
        Blocking an email address or a domain will usually not prevent you from receiving spam, since spammers can easily adopt a new "From" address.</p>
    <br />
    <p class="Hint">
        <strong >Hint:</strong> Adding an entry to the Blocked Sender List
        will only block the message if it is first assigned a high score by the Exchange
        spam system. Messages with low spam scores will not be received by Welrarel SpamCenter.
        Because of this, they cannot be blocked by SpamCenter alone. See your administrator
        if you need to permanently block a domain.
    </p>
    <h5>
        Removing an item&nbsp; from the Blocked list
    </h5>
    <p>
        If you wish to remove an entry from the Blocked Sender List, select the entry and
        press the "Remove" button.
    </p>
    </asp:Localize>
</asp:Content>
