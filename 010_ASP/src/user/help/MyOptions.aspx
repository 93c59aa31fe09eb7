<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/help.master" AutoEventWireup="false"
 Inherits="user_help_options" Culture="auto" UICulture="auto" EnableEventValidation="false" meta:resourcekey="PageResource1" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <asp:Localize ID="Localize1" runat="server" meta:resourcekey="Localize1Resource1"><h3>
        Options</h3>
    <p>
        The Options page allows you to customize Welrarel SpamCenter according to your preferences.
        In some cases, the administrator may have prevented you from changing certain settings,
        according to company policy.</p>
    <p>
        <strong>Maximum spam level to accept</strong></p>
    <p>
        Every spam message saved in your quarantine is assigned a <strong>spam confidence level</strong>,
        or <strong>SCL</strong>.&nbsp; SCL values range from zero (not spam) to 9 (very
        likely to be spam).</p>
    <p>
        If you choose, you can automatically delete messages greater that arrive with an
        SCL level above your setting.&nbsp; For example, choosing 5 in this option would delete messages with
        an SCL value of 6 or higher.</p>
    <p>
        Your administrator may have set policies which prevent you from setting this value,
        or which limit the range of SCL choices that are available to you.</p>
    <h5>
        Send a summary of my blocked messages ever N days</h5>
    <p>
        By default, the system automatically generates and sends an email summary of your
        spam quarantine every night at a time set by your administrator. If
        you wish to receive the email summaries less frequently, change the settings to
        an appropriate value. For example, changing the value to ‘2’ will result in you
        receiving an email every second day.
    </p>
    <h5>
        Automatically delete blocked messages over than N days</h5>
     <p>
        By default, the system automatically deletes the messages in your quarantine after
        a certain interval. By default, messages are deleted after 7 days. If you administrator
        has enabled this option, you can change the settings to a longer or shorter period.
        For example, if you are going on vacation, perhaps you want to change the settings
        so that no email is deleted while you are gone. Even if the system administrator
        has allowed users to change this option, system policies may limit the length of
        time that you can retain messages in your quarantine.
    </p>
    </asp:Localize>
</asp:Content>
