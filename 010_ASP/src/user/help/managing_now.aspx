<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/help.master" AutoEventWireup="false"
 Inherits="user_help_managing_now" Culture="auto" UICulture="auto" EnableEventValidation="false" meta:resourcekey="PageResource1" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <asp:Localize ID="Localize1" runat="server" meta:resourcekey="Localize1Resource1"><h3>
        Mailboxes Currently Managed</h3>
    <p>
        This list shows the additional mailboxes that you are currently managing.&nbsp;
        To remove a mailbox from management, just select the appropriate mailbox from the
        list and click the 'Remove' link.
    </p>
    <p class="Hint">
        <strong>Warning</strong>: this mailbox will be immediately removed from your access
        list.&nbsp; No notification is sent to the email address that you are no longer
        managing it.&nbsp;</p>
    <p >
        If you later want to resume managing the mailbox, just go through the <a href="manage.aspx">
            process of adding it again.</a></p>
            </asp:Localize>
</asp:Content>
