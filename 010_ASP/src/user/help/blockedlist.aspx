<%@ Page Language="VB" ResourceKey="PageResource1"  MasterPageFile="~/help.master" AutoEventWireup="false" Title="Untitled Page" EnableEventValidation="false" Culture="auto" UICulture="auto" Inherits="user_help_blockedlist" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" Runat="Server">
    <asp:Localize ResourceKey="Localize1Resource1"  ID="Localize1" runat="server">
        <h3>
        My Blocked List</h3>
    <p>
        The My Blocked Lists page allows you to add criteria that they will use to block messages
        from appearing in their quarantine. Instead, Welrarel SpamCenter will automatically
        delete these messages as they arrive. These criteria can include a phrase to search
        for in the message subject, or the sender's email address or domain.
    </p>
    <h5>
        Adding a Blocked Phrase</h5>
    <p>
        The phrases that you enter are compared with the message's subject.
        If there is a match, the message is deleted.
        Phrases are not case sensitive, and the phrase can appear anywhere in the subject
        line. Entering the phrase "spam" will match the following message subject lines:</p>
    <ul>
        <li><strong>Spam</strong> can make you millions</li><li>How to be a <strong>spam</strong>mer</li><li>Don't you like <strong>SPAM</strong>?</li></ul>
    <p class="Hint">
        <strong>Hint:</strong> Spammers frequently use a part of your email address in the
        message subject line.

        For example, if your email address is 'jdoe@example.com', they will frequently
        include the phrase 'jdoe' in the subject.

        Blocking the first portion of your email address is usually a good idea.</p>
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
        <strong class=".Note">Hint:</strong> Spammers frequently change their "From" address.
        Blocking an email address or a domain will not prevent you from receiving spam.
    </p>
    <br />
    <p class="Hint" dir="ltr" style="margin-right: 0px">
        <strong class=".Note">Hint:</strong> Adding an entry to the Blocked Sender List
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
    <h5>
        Viewing Other Accounts
    </h5>
    <p>
        By default, you will be able to change the Blocked Sender List for your email address.
        However if you have been authorized to manage other email addresses, you can use
        the drop down menu to change email accounts. Any changes you make will now be applied
        to that email address
    </p>
    </asp:Localize>
</asp:Content>
