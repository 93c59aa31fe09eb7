<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/help.master" AutoEventWireup="false"
 Inherits="user_help_quarantine" Culture="auto" UICulture="auto" EnableEventValidation="false" meta:resourcekey="PageResource1" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <asp:Localize ID="Localize1" runat="server" meta:resourcekey="Localize1Resource1"><h3>
        My Blocked Email</h3>
    <p>
        The My Blocked Email page shows messages that have been blocked, or quarantined,
        by the Exchange spam system. Messages end up here because they were assigned a Spam
        Confidence Level that was higher than the limit set by your administrator.
    </p>
    <h5>
        Navigating the Quarantine
    </h5>
    <p>
        In order to make the presentation of messages manageable, messages are viewed in
        pages.&nbsp; For example, a single page of messages might display 15 messages. Use
        the slider or the buttons to move from page to page.&nbsp;</p>
    <p>
        You can sort the messages
        in the quarantine by clicking on a column heading. Clicking on the same column heading
        will reverse the sort direction.</p>
    <p>
        You can also resize some columns by clicking the column divider in the column header
        area.&nbsp; Click the column divider and expand or collapse it to change the amount
        of space allocated to a column.&nbsp; Column settings are not saved if you navigate
        away from the quarantine page.</p>
    <h5>
        Releasing Messages
    </h5>
    <p>
        Should you find a message that is legitimate mail, you can have this message delivered
        to your inbox. Simply click the "Release" link in the Actions column for each message.
        If you wish to have future messages sent from this
        account automatically delivered, select "Add sender to Safe List" before you press
        the Deliver Message button.
    </p>
    <h5>
        Deleting Messages
    </h5>
    <p>
        If you choose, you can manually delete messages from your quarantine by clicking
        the "Delete" link in the Actions column. However, it’s not
        necessary to manually delete messages, since they will be automatically deleted
        according to the preferences you selected on the Options page. By default, messages
        are automatically deleted after 7 days.
    </p>
    <p>
        In some cases, you might want to delete all of the messages in your quarantine.&nbsp;
        To do this, click the Delete All Messages button.</p>
    <p class="Hint">
        <strong>Warning:</strong> Using the Delete All button will delete <strong>all</strong>
        of the messages in your quarantine, not just the messages you are viewing on the
        current page.</p>
    <h5>
        Viewing Other Accounts
    </h5>
    <p>
        By default, you will be able to review messages sent to your email address. However
        if you have been authorized to manage the quarantines for other email addresses,
        you can use the drop down menu to change email accounts.
    </p>
    <h5>
        Viewing your messages with RSS</h5>
    <p>
        For information on viewing your messages through an RSS reader, please see <a href="rss.aspx">
            this topic</a>.</p>
</asp:Localize>            
</asp:Content>
