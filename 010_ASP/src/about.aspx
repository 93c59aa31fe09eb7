<%@ Page Language="VB" AutoEventWireup="false" Inherits="about" EnableEventValidation="false" %>
<html>
<head runat="server">
    <title>About</title>
    <link href="~/library/styles/default.css" rel="stylesheet" type="text/css" />
</head>
<body>
    <form id="form1" runat="server">
        <h3><asp:Literal ID="PageTitle" runat="server" /></h3>
        <asp:Panel ID="Panel1" runat="server">
            <table>
                <tr><td><asp:Label ID="Label3" runat="server" /></td><td><asp:Label ID="txtSCWeb" runat="server" /></td></tr>
                <tr><td><asp:Label ID="Label5" runat="server" /></td><td><asp:Label ID="txtWMVer" runat="server" /></td></tr>
                <tr><td><asp:Label ID="Label4" runat="server" /></td><td><asp:Label ID="txtdbVer" runat="server" /></td></tr>
            </table>
            <asp:Label ID="Label2" runat="server" />
        </asp:Panel>
        <asp:Button ID="btnClose" runat="server" />
    </form>
</body>
</html>
