<%@ Page Title="Untitled Page" Language="vb" AutoEventWireup="false" CodeBehind="default.aspx.vb" Inherits="admin_help_default" MasterPageFile="~/help.master" Culture="auto" UICulture="auto" EnableEventValidation="false" meta:resourcekey="PageResource1" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <asp:Localize ID="Localize1" runat="server" Text='<%$Resources: Localize1Resource1.Text %>'><h3>
        My SpamCenter Admin Today
    </h3>
    <p>
        My SpamCenter Admin Today is your "home" page for Welrarel SpamCenter site administration
        tasks.</p>
    <p>
        You can customize the content of the My SpamCenter Admin Today page by using the
        Modify Page menu, or by right-clicking anywhere on the page.</p>
    <ul>
        <li>To add content to the SpamCenter Admin Today page, choose "Catalog" from the menu,
            and then select a content item to add to the page.&nbsp; You can add a content item
            to the left column, the right column, or the bottow row, which spans both columns.</li><li>To rearrange content on the page, choose "Design".&nbsp; You can then move content
            from one location to another.</li><li>To end page editing, choose "Browse" from the menu.</li></ul></asp:Localize>
</asp:Content>
