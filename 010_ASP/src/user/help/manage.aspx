<%@ Page Language="VB" MasterPageFile="~/help.master" AutoEventWireup="false"
    Inherits="user_help_manage" Title="Untitled Page" %>

<%@ Register src="../controls/unauthenticated.ascx" tagname="unauthenticated" tagprefix="uc1" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h3>Adding New Mailboxes</h3>
    <p>This page is the one you’ll use if you want to &nbsp;manage another user’s mailbox.  
    Managing another mailbox allows you to act as that mailbox owner in &nbsp;vetting 
    their spam, plus as a bonus you can add email addresses to the recipient’s safe 
    list or block list.</p>      
    <p>There is a single field in this screen.  Simply enter the email address in the blank 
    space.  If the address exists in the directory, it will automatically be selected 
    for you.</p>       
    <p>In some cases, your system may be setup to allow you to manage messages in any 
    mailbox that you are authorized to send or receive mail. In other cases, the system 
    may be configured to allow you to manage all of the messages in a mailbox. However 
    in cases where you are not allowed to delegate access from an email address that 
    you are not allowed to send mail as, the email address you enter will be rejected 
    by Welrarel SpamCenter.</p>    
    <h3>Confirm New Mailboxes</h3>
    <p>Some systems may be setup to require the user to receive an email confirmation 
    before being allowed to manage another user’s quarantine. In these systems, a 
    confirmation button will be shown after adding the email address. The system will 
    send an email to the new account confirming that they are allowing the access. 
    In these systems, any attempts to add an email address without confirming that 
    the account owner has agreed to being managed will be rejected by the system.</p>     
    </asp:Content>
