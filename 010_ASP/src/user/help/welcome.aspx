<%@ Page Language="VB" ResourceKey="PageResource1"  MasterPageFile="~/help.master" AutoEventWireup="false" Title="Untitled Page" EnableEventValidation="false" Culture="auto" UICulture="auto" Inherits="user_help_welcome" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" Runat="Server">
    <asp:Localize ResourceKey="Localize1Resource1"  ID="Localize1" runat="server">
        <h3>
        Welcome</h3>
    <p >
        Welcome to Welrarel SpamCenter for Microsoft Exchange. Welrarel SpamCenter allows you to review the messages that have been blocked
        by Exchange. You can review these blocked
        messages to verify that no legitimate mail has been caught, as well as build lists
        of Safe Senders and Blocked Senders.</p>
    <blockquote style="margin-right: 0px">
        <p >
            <strong>View Blocked Mail</strong> – Allows
            you to view the messages that have been blocked by Exchange.</p>
        <p >
            <strong>My Safe Lists</strong> – Allows you to specify
            email senders or domains that should never be blocked. You can also provide phrases to match against a message's subject.</p>
        <p>
            <strong>My Blocked Lists</strong> – Allows you to
            specify email senders or domains that should always be deleted. You can also provide phrases to match against a message's
            subject. Their messages will never appear in your quarantine.</p>
        <p>
            <strong>Set Options</strong> – Allows you to customize Welrarel Spam Manager for your
            preferences.</p>
        <p >
            <strong>Manage Other Mailbox</strong> – Allows you to specify other email
            accounts that you’d like to manage.</p>
    </blockquote>
    </asp:Localize>
</asp:Content>
