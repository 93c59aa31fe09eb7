<%@ Control Language="VB" AutoEventWireup="false" Inherits="user_options" %>
<ComponentArt:TabStrip ID="TabStrip1" runat="server" 
    CssClass="TopGroup"    
    DefaultGroupTabSpacing="1" 
    ImagesBaseUrl="~/library/images/" 
    MultiPageId="MultiPage1" 
    DefaultItemLookId="DefaultTabLook" 
    DefaultSelectedItemLookId="SelectedTabLook" 
    DefaultDisabledItemLookId="DisabledTabLook" ScrollLeftLookId="DefaultTabLook" ScrollRightLookId="DefaultTabLook" ScrollUpLookId="DefaultTabLook" ScrollDownLookId="DefaultTabLook" TopGroupTabSpacing="1" ClientTarget="Downlevel">
    <ItemLooks>
        <ComponentArt:ItemLook LookId="DefaultTabLook" CssClass="DefaultTab" HoverCssClass="DefaultTabHover"
            LeftIconUrl="tab_left_icon.gif" LeftIconWidth="3" LeftIconHeight="21" RightIconUrl="tab_right_icon.gif"
            RightIconWidth="3" RightIconHeight="21" LabelPaddingLeft="10" LabelPaddingRight="10"
            LabelPaddingTop="5" LabelPaddingBottom="4" HoverLeftIconUrl="hover_tab_left_icon.gif"
            HoverRightIconUrl="hover_tab_right_icon.gif" />
        <ComponentArt:ItemLook LookId="SelectedTabLook" CssClass="SelectedTab" LeftIconUrl="selected_tab_left_icon.gif"
            LeftIconWidth="3" LeftIconHeight="21" RightIconUrl="selected_tab_right_icon.gif"
            RightIconWidth="3" RightIconHeight="21" LabelPaddingLeft="10" LabelPaddingRight="10"
            LabelPaddingTop="4" LabelPaddingBottom="4" />
    </ItemLooks>
    <Tabs>
        <ComponentArt:TabStripTab Text="My Options" ID="TabStripTab1" DefaultSubGroupTabSpacing="1"
            SubGroupTabSpacing="1">
        </ComponentArt:TabStripTab>
        <ComponentArt:TabStripTab Text="My Mailbox" ID="TabStripTab2" DefaultSubGroupTabSpacing="1"
            SubGroupTabSpacing="1">
        </ComponentArt:TabStripTab>
    </Tabs>
</ComponentArt:TabStrip>
<ComponentArt:MultiPage ID="MultiPage1" runat="server" CssClass="MultiPage" Width="450" ClientTarget="Downlevel">
    <ComponentArt:PageView>
        <table border="0" cellpadding="0" cellspacing="5" class="table" style="width: 450px">
            <tr>
                <td align="right" style="padding-right: 50px">
                    <asp:Label ID="FirstNameLabel" runat="server" AssociatedControlID="FirstName" CssClass="SmallText"
                        Text="Your first name:"></asp:Label>
                    <asp:TextBox ID="FirstName" runat="server" CssClass="SmallText" Width="150px"></asp:TextBox></td>
            </tr>
            <tr>
                <td align="right" style="padding-right: 50px">
                    <asp:Label ID="LastNameLabel" runat="server" AssociatedControlID="LastName" CssClass="SmallText"
                        Text="Your last name:"></asp:Label>
                    <asp:TextBox ID="LastName" runat="server" CssClass="SmallText" Width="150px"></asp:TextBox></td>
            </tr>
            <tr>
                <td align="right" style="padding-right: 50px">
                    <asp:Label ID="MaxSCLLabel" runat="server" AssociatedControlID="MaxSCL" CssClass="SmallText"
                        Text="Maximum spam level to accept:"></asp:Label>
                    <asp:TextBox ID="MaxSCL" runat="server" CssClass="TextboxRight" Text="9" ToolTip="The maximum spam level to add to My Blocked Messages" Width="25px"></asp:TextBox>
                    <br />
                    <asp:RangeValidator ID="MaxSCLValidate" runat="server" ControlToValidate="MaxSCL"
                        CssClass="SmallText" Display="Dynamic" EnableClientScript="True" ErrorMessage="RangeValidator"
                        MaximumValue="9" MinimumValue="0" Type="Integer"></asp:RangeValidator></td>
            </tr>
            <tr>
                <td align="right" style="padding-right: 18px">
                    <asp:Label ID="SpamNotification" runat="server" AssociatedControlID="NotificationDays"
                        CssClass="SmallText" Text="Send email summary every:"></asp:Label>
                    <asp:TextBox ID="NotificationDays" runat="server" CssClass="TextboxRight" Text="1" ToolTip="How often you wish to receive a notification message" Width="25px"></asp:TextBox>
                    <asp:Label ID="days1" runat="server" AssociatedControlID="NotificationDays" CssClass="SmallText"
                        Text="days."></asp:Label>
                    <br />
                    <asp:RangeValidator ID="NotificationValidate" runat="server" ControlToValidate="NotificationDays"
                        CssClass="SmallText" Display="Dynamic" EnableClientScript="True" ErrorMessage="RangeValidator"
                        MaximumValue="30" MinimumValue="0" Type="Integer"></asp:RangeValidator></td>
            </tr>
            <tr>
                <td align="right" style="padding-right: 18px">
                    <asp:Label ID="AutomaticDelete" runat="server" AssociatedControlID="DeleteDays" CssClass="SmallText"
                        Text="Automatically delete blocked messages older than:"></asp:Label>
                    <asp:TextBox ID="DeleteDays" runat="server" CssClass="TextboxRight" Text="7" ToolTip="The maximum age of a blocked message to retain" Width="25px"></asp:TextBox>
                    <asp:Label ID="days2" runat="server" AssociatedControlID="DeleteDays" CssClass="SmallText"
                        Text="days."></asp:Label><br />
                    <asp:RangeValidator ID="DeleteValidate" runat="server" ControlToValidate="DeleteDays"
                        CssClass="SmallText" Display="Dynamic" EnableClientScript="True" ErrorMessage="RangeValidator"
                        MaximumValue="30" MinimumValue="0" Type="Integer"></asp:RangeValidator></td>
            </tr>
            <tr>
                <td align="right" style="padding-right: 50px">
                    <asp:Label ID="lblGridItems" runat="server" AssociatedControlID="txtGridItems" CssClass="SmallText"
                        Text="Number of items on each page of My Blocked Mail"></asp:Label>
                    <asp:TextBox ID="txtGridItems" runat="server" CssClass="TextboxRight" Text="15" ToolTip="The maximum age of a blocked message to retain" Width="25px"></asp:TextBox></td>
                <asp:RangeValidator ID="GridItemsValidate" runat="server" ControlToValidate="txtGridItems"
                    Display="Dynamic" ErrorMessage="*" MaximumValue="100" MinimumValue="0" Type="Integer"></asp:RangeValidator></tr>
            <tr>
                <td align="right" style="padding-right: 50px">
                    <asp:Label ID="lblLanguage" runat="server" AssociatedControlID="txtLanguage" CssClass="SmallText"
                        Visible="False"></asp:Label>
                    <asp:TextBox ID="txtLanguage" runat="server" CssClass="TextboxRight" Visible="False"
                        Width="35px"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td align="center">
                    <asp:Button ID="btnSave" runat="server"></asp:Button>
                </td>
            </tr>
            <tr>
                <td align="center">
                    <asp:Label ID="Result" runat="server" CssClass="SmallText" Text="Label" Visible="False"></asp:Label>
                </td>
            </tr>
        </table>
    </ComponentArt:PageView>
    <ComponentArt:PageView>
        <div class="SmallText">
            <asp:Literal ID="MBContents" runat="server"></asp:Literal><br />
            <br />
            <asp:ListBox ID="lstEmail" runat="server" Height="170px"></asp:ListBox>
        </div>
    </ComponentArt:PageView>
</ComponentArt:MultiPage>
