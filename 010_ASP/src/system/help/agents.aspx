<%@ Page Language="VB" culture="auto" uiculture="auto" MasterPageFile="~/help.master" Title="Welrarel SpamCenter :: Agent Status" EnableEventValidation="false" AutoEventWireup="false" Inherits="system_help_agents" meta:resourcekey="PageResource1" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder1" Runat="Server">
<asp:localize runat="server" id="Localize1" meta:resourcekey="Localize1Resource1" Text="<h3>
    Agent Status</h3>
<p>
This page lists all of the agents, along with the last time that each agent added a message to the SpamCenter quarantine. 
This provides a handy way for you to verify that your agents are still active.
</p>
<p>
If an agent does not show any recent activity, it could mean that the agent has not had any recent spam to process. However, you should check the 
agent's service by logging on to the computer where the agent is installed and verifying the agent operation using the Windows Service Manager.
</p>">

</asp:localize>
</asp:Content>
