<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="quarantine.aspx.vb" Inherits="admin_help_quarantine"
    MasterPageFile="~/help.master" Title="Untitled Page" Culture="auto"
    UICulture="auto" EnableEventValidation="false" meta:resourcekey="PageResource1" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <asp:Localize ID="Localize1" runat="server" Text='<%$Resources: Localize1Resource1.Text %>'><h3>
        View Blocked Messages</h3>
    <p>
        The View Blocked Messages page allows you to view messages that have been blocked
        for a given mailbox. &nbsp;You can select a valid mailbox by typing in an email
        address and pressing View.
    </p>
    <h5>
        Navigating the Quarantine
    </h5>
    <p>
        In order to make the presentation of messages manageable, messages are viewed in
        pages.&nbsp; For example, a single page of messages might display 15 messages.&nbsp;
        Use the slider or the buttons to move from page to page.</p>
    <p>
        You can view the messages in the quarantine by clicking the various page numbers
        you might see on the bottom of the quarantine display. You can sort the messages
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
        to the user's inbox. Simply click the "Release" link in the Actions column for each message.
    </p>
    <h5>
        Deleting Messages
    </h5>
    <p>
        If you choose, you can manually delete messages from the quarantine by clicking
        the "Delete" link in the Actions column. However, it’s not
        necessary to manually delete messages, since they will be automatically deleted
        according to the preferences you selected on the Options page. By default, messages
        are automatically deleted after 7 days.
    </p>
    <p>
        In some cases, you might want to delete all of the messages in the quarantine.&nbsp;
        To do this, click the Delete All Messages button.&nbsp;</p>
    
        <p class="Hint">
            <strong>Warning:</strong> Using the Delete All button will delete <strong>all</strong>
            of the messages in the user's quarantine, not just the messages you are viewing on the
            current page.</p>
    </asp:Localize>
</asp:Content>
