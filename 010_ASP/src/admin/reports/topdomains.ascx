<%@ Control Language="vb" AutoEventWireup="false" Inherits="admin_reports_topdomains" %>
<%@ Register TagPrefix="ComponentArt" Namespace="ComponentArt.Web.UI" Assembly="ComponentArt.Web.UI" %>
<%@ Register TagPrefix="Charting" Namespace="ComponentArt.Charting" Assembly="ComponentArt.Charting" %>
<table style="width: 500px">
    <tr><td align="right"><asp:Label ID="Label1" runat="server" CssClass="SmallText" /><asp:DropDownList ID="lstTopN" runat="server" AutoPostBack="True" /></td></tr>
    <tr><td align="center"><asp:Label ID="Label2" runat="server" Font-Bold="True" /></td></tr>
    <tr><td align="center"><Charting:WebChart ID="Chart1" runat="server" Height="350px" Width="500px" /></td></tr>
    <tr>
        <td align="center">
            <ComponentArt:Grid ID="Grid1" runat="server" RunningMode="Client" Sort="Messages DESC" ShowHeader="False" ShowFooter="False" Width="500px" PageSize="50" CssClass="Grid" LoadingPanelClientTemplateId="LoadingFeedbackTemplate">
                <Levels>
                    <ComponentArt:GridLevel DataCellCssClass="DataCell" RowCssClass="Row" HeadingCellCssClass="HeadingCell" HeadingRowCssClass="HeadingRow" HeadingTextCssClass="HeadingCellText" AlternatingRowCssClass="AlternatingRow">
                        <Columns>
                            <ComponentArt:GridColumn DataField="Domain" HeadingText="Domain" />
                            <ComponentArt:GridColumn DataField="Messages" HeadingText="Messages" Align="Right" />
                            <ComponentArt:GridColumn HeadingText="Actions" Align="Center" DataCellClientTemplateId="ActionTemplate" />
                        </Columns>
                    </ComponentArt:GridLevel>
                </Levels>
                <ClientTemplates>
                    <ComponentArt:ClientTemplate ID="ActionTemplate"><a href="allblocked.aspx?search=## encodeURIComponent(DataItem.GetMember('Domain').Value) ##">View</a></ComponentArt:ClientTemplate>
                    <ComponentArt:ClientTemplate ID="LoadingFeedbackTemplate">Loading...</ComponentArt:ClientTemplate>
                </ClientTemplates>
            </ComponentArt:Grid>
        </td>
    </tr>
</table>
