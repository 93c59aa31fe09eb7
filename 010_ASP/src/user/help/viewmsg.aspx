<%@ Page Language="VB" ResourceKey="PageResource1"  MasterPageFile="~/help.master" AutoEventWireup="false" Title="Untitled Page" EnableEventValidation="false" Culture="auto" UICulture="auto" Inherits="user_help_viewmsg" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" Runat="Server">
    <asp:Localize ResourceKey="Localize1Resource1"  ID="Localize1" runat="server">
        <h3>
        Message Preview</h3>
    The message preview feature allows you to inspect a message to determine if the
    message is spam or legitimate email.<br />
    <br />
    <ul>
        <li>If the message is spam, you can delete it and return to the <a href="MyQuarantine.aspx">
            My Blocked Messages</a> area.</li><li>If the message is legitimate, you can release the message and have it delivered
            to your Exchange inbox.</li><li>You can also add a message sender to your <a href="safelist.aspx">Safe Sender List</a>,
            or your <a href="blockedlist.aspx">Blocked Sender List</a>, by selecting an option
            from the Actions menu.</li></ul>
    <p class="Hint">When you first view a message, all images and scripts in the message are disabled in order to protect your security. Images will be replaced by the text "[Image]" to let you know that an image had been blocked.
    If you choose, you can restore the message to its original state by pressing the "Show Images" button. This may allow spammers to verify that your address is valid, so your administrator may have disabled this feature.
    </p>
    </asp:Localize>
</asp:Content>
