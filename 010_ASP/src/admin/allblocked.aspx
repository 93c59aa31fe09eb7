<%@ Page Language="vb" AutoEventWireup="false" Inherits="admin_allblocked" EnableEventValidation="False" MasterPageFile="~/master.master" Culture="auto" UICulture="auto" Title="Welrarel SpamCenter :: All Blocked Messages" %>

<%@ Register TagPrefix="ComponentArt" Namespace="ComponentArt.Web.UI" Assembly="ComponentArt.Web.UI" %>
<%@ Register Src="~/controls/ctl_sites.ascx" TagName="ctl_sites" TagPrefix="uc3" %>

<%@ Register Src="~/controls/admin.ascx" TagName="admin" TagPrefix="uc4" %>
<asp:Content id="Content1" runat="server" contentplaceholderid="Menu">
    <uc4:admin id="Admin1" runat="server"></uc4:admin>
</asp:Content>
<asp:content id="Content2" contentplaceholderid="Content" runat="server">
    <div id="Title">
        <asp:literal id="PageTitle" runat="server" text="All Blocked Messages"></asp:literal>
    </div>
    <div id="ChooseList">
        <uc3:ctl_sites id="Ctl_sites1" runat="server"></uc3:ctl_sites>
    </div>
    <div id="Help">
        <asp:imagebutton id="HelpButton" runat="server" ImageUrl="~/library/images/help.gif" ImageAlign="AbsBottom"></asp:imagebutton>
    </div>
    <script type="text/javascript">
    function htmlEncodeGridValue(value)
    {
        if (value == null) return '';
        return String(value).replace(/&/g, '&amp;').replace(/</g, '&lt;').replace(/>/g, '&gt;').replace(/"/g, '&quot;').replace(/'/g, '&#39;');
    }
    </script>
    <div id="Content">
        <asp:label cssclass="SmallText" id="nowViewing" runat="server"></asp:label>
        <COMPONENTART:CALLBACK id="Callback1" runat="server">
            <Content>
                <asp:panel id="MyPanel" runat="server">
                    <COMPONENTART:GRID RunningMode="Callback" ShowSearchBox="True" PagerStyle="Numbered" PagerImagesFolderUrl="~/library/images/pager"
                        PagerTextCssClass="GridFooterText" LoadingPanelClientTemplateId="LoadingFeedbackTemplate" LoadingPanelPosition="MiddleCenter"
                        ShowHeader="True" HeaderCssClass="GridHeader" FooterCssClass="GridFooter" GroupingNotificationTextCssClass="GridHeaderText"
                        ClientSideOnDelete="onDelete" TreeLineImagesFolderUrl="~/library/images/lines" ImagesBaseUrl="~/library/images"
                        SearchOnKeyPress="True" Sort="receivedDate DESC" PagerButtonWidth="41" PagerButtonHeight="22"
                        SliderPopupOffsetX="100" SliderPopupClientTemplateId="SliderTemplate" SliderHeight="10" SliderGripWidth="10"
                        SliderWidth="150" GroupingPageSize="10" TreeLineImageHeight="20" id="Grid1"
                        runat="server" AutoCallBackOnDelete="True" OnContextMenu="ShowContextMenu" Width="750" PageSize="15"
                        AllowHorizontalScrolling="False" AutoAdjustPageSize="False" GroupByTextCssClass="GroupByText"
                        AutoFocusSearchBox="False" AutoPostBackOnUpdate="False"
                        CollapseSlide="None" CssClass="Grid" EnableViewState="True" EmptyGridText="No messages found"
                        AutoCallBackOnInsert="False" FillContainer="False"
                        AllowTextSelection="False" TreeLineImageWidth="19">
                        <Levels>
                            <componentart:GridLevel ShowSelectorCells="False" DataKeyField="msgID" SortAscendingImageUrl="asc.gif"
                                SortDescendingImageUrl="desc.gif" AlternatingRowCssClass="AlternatingRow"
                                RowCssClass="Row" SelectedRowCssClass="SelectedRow" HeadingRowCssClass="HeadingRow"
                                HeadingCellCssClass="HeadingCell" DataCellCssClass="DataCell" GroupHeadingCssClass="GroupHeading"
                                HeadingTextCssClass="HeadingCellText">
                                <Columns>
                                    <componentart:GridColumn DataField="msgID" Visible="False"></componentart:GridColumn>
                                    <componentart:GridColumn Width="20" Align="Center" HeadingText="Email" DataField="LoweredEmail"
                                        DataCellClientTemplateId="EmailIconTemplate" AllowGrouping="False" FixedWidth="true"
                                        HeadingImageUrl="icon_icon.gif" AllowSorting="False"></componentart:GridColumn>
                                    <componentart:GridColumn Width="40" Align="Center" DataField="SCL" DataCellClientTemplateId="SCLTemplate"
                                        AllowGrouping="False" FixedWidth="true"></componentart:GridColumn>
                                    <componentart:GridColumn HeadingText="Mailbox" DataField="LoweredEmail" DataCellClientTemplateId="MailboxTemplate"
                                        AllowGrouping="False" IsSearchable="True"></componentart:GridColumn>
                                    <componentart:GridColumn Width="150" HeadingText="Sender" DataField="sender" DataCellClientTemplateId="SenderTemplate"
                                        IsSearchable="True"></componentart:GridColumn>
                                    <componentart:GridColumn Width="300" DataField="Subject" DataCellClientTemplateId="SubjectTemplate"
                                        AllowEditing="True" IsSearchable="True"></componentart:GridColumn>
                                    <componentart:GridColumn Width="135" HeadingText="Received" DataField="receivedDate"
                                         Align="Right" AllowGrouping="True"></componentart:GridColumn>
                                    <componentart:GridColumn Width="75" HeadingText="Actions" AllowGrouping="True"
                                        EditControlType="EditCommand" FixedWidth="true" Align="Center" DataCellClientTemplateId="ActionTemplate"></componentart:GridColumn>
                                </Columns>
                            </componentart:GridLevel>
                        </Levels>
                        <ClientTemplates>
                            <COMPONENTART:CLIENTTEMPLATE id="SCLTemplate">
                                <img align="absbottom" border="0" src="## SurgicalSCL(DataItem.GetMember('SCL').Value) ##" />
                            ## DataItem.GetProperty('SCL') ##
                            </COMPONENTART:CLIENTTEMPLATE>
                            <COMPONENTART:CLIENTTEMPLATE id="ActionTemplate">
                                <a alt="Allow sender from this message, release this message if held (good message)" href="javascript:ProcessAction('release', '## DataItem.GetMember('msgID').Value ##');">
                                    <img align="absbottom" border="0" height="15" src="../library/images/icon_rel.gif" title="Allow sender from this message, release this message if held (good message)"
                                        width="16" /></a>&nbsp; <a alt="Delete this message (spam or virus)" href="javascript:ProcessAction('delete', '## DataItem.GetMember('msgID').Value ##');">
                                            <img align="absbottom" border="0" height="15" src="../library/images/icon_del.gif" title="Delete this message (spam or virus)" width="16" /></a>
                            </COMPONENTART:CLIENTTEMPLATE>
                            <componentart:ClientTemplate id="MailboxTemplate">
                                <div title="## htmlEncodeGridValue(DataItem.GetMember('LoweredEmail').Value) ##">
                                    ## htmlEncodeGridValue(DataItem.GetMember("LoweredEmail").Value) ##</div>
                            </componentart:ClientTemplate>
                            <componentart:ClientTemplate id="SenderTemplate">
                                <div title="## htmlEncodeGridValue(DataItem.GetMember('sender').Value) ##">
                                    ## htmlEncodeGridValue(DataItem.GetMember("sender").Value) ##</div>
                            </componentart:ClientTemplate>
                            <componentart:ClientTemplate id="EmailIconTemplate">
                                <img align="absbottom" border="0" height="15" src="../library/images/msg_unread.gif"
                                    title="## htmlEncodeGridValue(DataItem.GetMember('LoweredEmail').Value) ##" width="20" />
                            </componentart:ClientTemplate>
                            <COMPONENTART:CLIENTTEMPLATE id="SubjectTemplate">
                                <a alt="View message" href="viewmsg.aspx?msgID=## DataItem.GetMember('msgID').Value ##"
                                target="_blank">## htmlEncodeGridValue(DataItem.GetMember("Subject").Value) ##</a></COMPONENTART:CLIENTTEMPLATE>
                            <componentart:ClientTemplate id="LoadingFeedbackTemplate">
                                <table cellspacing="0">
                                    <tr>
                                        <td style="font-size: 10px;">
                                            Loading...&nbsp;
                                        </td>
                                        <td>
                                            <img alt="loading" src="../library/images/spinner.gif">
                                        </td>
                                    </tr>
                                </table>
                            </componentart:ClientTemplate>
                            <componentart:ClientTemplate id="SliderTemplate">
                                <table class="SliderPopup" cellspacing="0" cellpadding="0" border="0" width="160">
                                    <tr>
                                        <td valign="top" style="padding-left: 7px;">
                                            <img src="">
                                        </td>
                                        <td>
                                            <p class="SliderPopupTitle">
                                                <nobr><b>## DataItem.GetMember('msgID').Value ## -</b>
                                                    ## htmlEncodeGridValue(DataItem.GetMember('Subject').Value) ##</nobr>
                                            </p>
                                            <p class="SliderPopupDescription">
                                                ## htmlEncodeGridValue(DataItem.GetMember('from').Value) ##
                                            </p>
                                        </td>
                                    </tr>
                                </table>
                            </componentart:ClientTemplate>
                        </ClientTemplates>
                    </COMPONENTART:GRID>
                    <asp:label id="Label1" runat="server" font-size="XX-Small" text="To select multiple items, hold Ctrl + Click.  Use the right mouse button for actions."></asp:label><br />
                    <table border="0" cellpadding="0" cellspacing="0" width="760">
                        <tr valign="top">
                            <td style="padding-right: 10px; padding-top: 10px;">
                                <asp:button runat="server" id="deleteAll"></asp:button>
                            </td>
                            <td align="right" style="padding-right: 10px; padding-top: 10px">
                                <asp:checkbox id="chkAddSafeSender" runat="server" cssclass="SmallText"
                                    text="Add sender to Safe Sender list" textalign="Left" /></td>
                        </tr>
                    </table>
                </asp:panel>
            </Content>
        </COMPONENTART:CALLBACK>
    </div>    
    <COMPONENTART:MENU id="GridContextMenu" runat="server" cssclass="MenuGroup"
        ExpandDelay="250" orientation="vertical" defaultitemlookid="DefaultItemLook"
        defaultgroupcssclass="MenuGroup" defaultgroupitemspacing="1" CollapseTransition="Fade"
        CollapseSlide="None" ExpandTransition="Fade" ExpandSlide="None" enableviewstate="False"
        contextmenu="Grid" AutoPostBackOnSelect="true" ImagesBaseUrl="~/library/images/"
        Width="75">
        <ItemLooks>
            <COMPONENTART:ItemLook
                LookID="DefaultItemLook"
                CssClass="MenuItem"
                ExpandedCssClass="MenuItemHover"
                HoverCssClass="MenuItemHover"
                LabelPaddingBottom="4"
                LabelPaddingLeft="10"
                LabelPaddingRight="10"
                leftIconHeight="18"
                leftIconWidth="20"
                LabelPaddingTop="3" />
            <COMPONENTART:ItemLook
                LookID="BreakItem"
                CssClass="MenuBreak"
                 />
        </ItemLooks>
        <Items>
            <componentart:menuitem id="MenuItem1" runat="server" defaultsubgroupitemspacing="1"
                subgroupitemspacing="1" defaultsubgroupcssclass="MenuGroup" subgroupcssclass="MenuGroup"
                text="Delete" value="Delete" autoPostBackOnSelect="true">
                <look LeftIconUrl="icon_del.gif" HoverLeftIconUrl="icon_del_over.gif">
                </look>
            </componentart:menuitem>
            <componentart:menuitem id="MenuItem2" runat="server" defaultsubgroupitemspacing="1"
                subgroupitemspacing="1" defaultsubgroupcssclass="MenuGroup" subgroupcssclass="MenuGroup"
                text="Release" value="Release" autoPostBackOnSelect="true" >
                <look LeftIconUrl="icon_rel.gif" HoverLeftIconUrl="icon_rel_over.gif">
                </look>
            </componentart:menuitem>
        </Items>
    </COMPONENTART:MENU>
</asp:content>
