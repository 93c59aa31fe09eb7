<%@ Page Language="vb" MasterPageFile="~/master.master" AutoEventWireup="false" Inherits="admin_default" title="Welrarel SpamCenter :: My SpamCenter Admin Today" EnableEventValidation="false" UICulture="auto" Culture="auto" %>
<%@ Register TagPrefix="uc1" TagName="Admin" Src="~/controls/admin.ascx" %>
<asp:Content ID="Content1" ContentPlaceHolderID="Menu" Runat="Server">
    <uc1:Admin ID="Admin1" runat="server" />
</asp:Content>
<%@ Register Src="~/controls/blockedlist.ascx" TagName="blockedlist" TagPrefix="uc4" %>
<%@ Register Src="~/controls/sitestats.ascx" TagName="SiteStats" TagPrefix="uc2" %>
<%@ Register Src="~/controls/mailboxes.ascx" TagName="Mailboxes" TagPrefix="uc6" %>
<%@ Register Src="~/admin/reports/topsenders.ascx" TagName="topsenders" TagPrefix="uc3" %>
<%@ Register Src="~/admin/reports/topquarantines.ascx" TagName="topquarantines" TagPrefix="uc5" %>
<%@ Register Src="~/admin/reports/topdomains.ascx" TagName="topdomains" TagPrefix="uc7" %>
<%@ Register Src="~/admin/reports/topreceivers.ascx" TagName="topreceivers" TagPrefix="uc8" %>

<%@ Register Assembly="Infragistics2.WebUI.WebDataInput.v6.1, Version=6.1.20061.1008, Culture=neutral, PublicKeyToken=7dd5c3163f2cd0cb"
    Namespace="Infragistics.WebUI.WebDataInput" TagPrefix="igtxt" %>

<%@ Register Src="~/controls/logo.ascx" TagName="Logo" TagPrefix="uc9" %>

<%@ Register TagPrefix="ComponentArt" Namespace="ComponentArt.Web.UI" Assembly="ComponentArt.Web.UI" %>

<asp:Content ID="Content2" ContentPlaceHolderID="Content" Runat="Server">
    <div id="Title">
        <asp:Literal ID="PageTitle" runat="server" Text="My SpamCenter Admin Today"></asp:Literal>
    </div>
    <div id="ChooseList">
        <asp:webpartmanager runat="server" id="WebPartManager1"></asp:webpartmanager>
        <asp:Label Runat="server" ID="lblPageActions"></asp:Label>
        <asp:DropDownList Runat="server" id="DropDownList1" AutoPostBack="True" CssClass="SmallText"></asp:DropDownList>
        <br />
        <asp:checkbox Runat="server" ID="chkModifyShared" AutoPostBack="true" CssClass="SmallText"
            TextAlign="Left"></asp:checkbox>
    </div>
    <div id="Help">
        <asp:ImageButton Runat="server" ID="HelpButton" ImageUrl="~/library/images/help.gif" />
    </div>
    <div id="Content">   
    <asp:label cssclass="SmallText" Runat="server" ID="nowViewing" Text="Test"></asp:label>
    <asp:Panel CssClass="Panel" ID="MyPanel" runat="server">
        <table cellpadding="5" style="width: 98%">
            <tr>
                <td valign="top">
                    <asp:webpartzone ApplyStyleSheetSkin="True" Runat="server" ID="Left" BorderColor="#CCCCCC"
                        Font-Names="Verdana" Padding="6" Title="Left Zone">
                        <partchromestyle backcolor="#F7F6F3" bordercolor="#E2DED6" font-names="Verdana" forecolor="White">
                        </partchromestyle>
                        <menulabelhoverstyle forecolor="#E2DED6">
                        </menulabelhoverstyle>
                        <emptyzonetextstyle font-size="0.8em">
                        </emptyzonetextstyle>
                        <menulabelstyle forecolor="White">
                        </menulabelstyle>
                        <menuverbhoverstyle backcolor="#F7F6F3" bordercolor="#CCCCCC" borderstyle="Solid"
                            borderwidth="1px" forecolor="#333333">
                        </menuverbhoverstyle>
                        <headerstyle font-size="0.7em" forecolor="#CCCCCC" horizontalalign="Center">
                        </headerstyle>
                        <menuverbstyle bordercolor="#5D7B9D" borderstyle="Solid" borderwidth="1px" forecolor="White">
                        </menuverbstyle>
                        <partstyle font-size="0.8em" forecolor="#333333">
                        </partstyle>
                        <titlebarverbstyle font-size="0.6em" font-underline="False" forecolor="White" />
                        <menupopupstyle backcolor="#5D7B9D" bordercolor="#CCCCCC" borderwidth="1px" font-names="Verdana"
                            font-size="0.6em" />
                        <partTitleStyle backcolor="#5D7B9D" Font-Bold="true" Font-Size="0.8em" ForeColor="White" />
                    </asp:webpartzone>
                </td>
                <td align="left" valign="top">
                    <asp:webpartzone ApplyStyleSheetSkin="True" Runat="server" ID="Right" BorderColor="#CCCCCC"
                        Font-Names="Verdana" Padding="6">
                        <partchromestyle backcolor="#F7F6F3" bordercolor="#E2DED6" font-names="Verdana" forecolor="White">
                        </partchromestyle>
                        <menulabelhoverstyle forecolor="#E2DED6">
                        </menulabelhoverstyle>
                        <emptyzonetextstyle font-size="0.8em">
                        </emptyzonetextstyle>
                        <menulabelstyle forecolor="White">
                        </menulabelstyle>
                        <menuverbhoverstyle backcolor="#F7F6F3" bordercolor="#CCCCCC" borderstyle="Solid"
                            borderwidth="1px" forecolor="#333333">
                        </menuverbhoverstyle>
                        <headerstyle font-size="0.7em" forecolor="#CCCCCC" horizontalalign="Center">
                        </headerstyle>
                        <menuverbstyle bordercolor="#5D7B9D" borderstyle="Solid" borderwidth="1px" forecolor="White">
                        </menuverbstyle>
                        <partstyle font-size="0.8em" forecolor="#333333">
                        </partstyle>
                        <titlebarverbstyle font-size="0.6em" font-underline="False" forecolor="White" />
                        <menupopupstyle backcolor="#5D7B9D" bordercolor="#CCCCCC" borderwidth="1px" font-names="Verdana"
                            font-size="0.6em" />
                        <partTitleStyle backcolor="#5D7B9D" Font-Bold="true" Font-Size="0.8em" ForeColor="White" />
                    </asp:webpartzone>
                </td>
                <td align="left" valign="top">
                    <asp:catalogzone ApplyStyleSheetSkin="True" Runat="server" ID="CatalogZone1" BackColor="#F7F6F3"
                        BorderColor="#CCCCCC" BorderWidth="1px" Font-Names="Verdana" Padding="6" Width="200px">
                        <zonetemplate>
                            <asp:declarativecatalogpart Runat="server" ID="DeclarativeCatalogPart1" Title='<%$Resources:Menus,WebParts%>'>
                                <webpartstemplate>
                                    <uc2:SiteStats Title="<%$Resources:WebAdmin,SiteStatistics%>" runat="server" id="SiteStats"></uc2:SiteStats>
                                
                                    <uc6:Mailboxes Title="<%$Resources:WebAdmin,Mailboxes%>" runat="server" id="Mailboxes"></uc6:Mailboxes>
                                    
                                    <uc7:topdomains id="topDomains" Title="<%$Resources:Menus,TopSendingDomains%>" runat="server"></uc7:topdomains>
                                    <uc5:topquarantines id="topQuarantines" Title="<%$Resources:Menus,TopQuarantines%>" runat="server"></uc5:topquarantines>
                                    <uc8:topreceivers id="topReceivers" Title="<%$Resources:Menus,TopReceivers%>" runat="server"></uc8:topreceivers>
                                    <uc3:topsenders id="topSenders" Title="<%$Resources:Menus,TopSenders%>" runat="server"></uc3:topsenders>
                                    <uc9:logo Title="<%$Resources:WebAdmin,SiteImage%>" ID="Logo" runat="server"></uc9:logo>
                                </webpartstemplate>
                            </asp:declarativecatalogpart>
                            <asp:pagecatalogpart Runat="server" ID="PageCatalogPart1" Title='<%$Resources:Menus,ClosedWebParts%>'>
                            </asp:pagecatalogpart>
                        </zonetemplate>
                        <headerverbstyle font-bold="False" font-size="0.8em" font-underline="False" forecolor="#333333" />
                        <partTitleStyle backcolor="#5D7B9D" Font-Bold="true" Font-Size="0.8em" ForeColor="White" />
                        <partchromestyle bordercolor="#E2DED6" borderstyle="Solid" borderwidth="1px" />
                        <instructiontextstyle font-size="0.8em" forecolor="#333333" />
                        <partlinkstyle font-size="0.8em" />
                        <emptyzonetextstyle font-size="0.8em" forecolor="#333333" />
                        <labelstyle font-size="0.8em" forecolor="#333333" />
                        <verbstyle font-size="0.8em" font-names="Verdana" forecolor="#333333" />
                        <partstyle bordercolor="#F7F6F3" borderwidth="5px" />
                        <selectedpartlinkstyle font-size="0.8em" />
                        <footerstyle backcolor="#E2DED6" horizontalalign="Right">
                        </footerstyle>
                        <headerstyle backcolor="#E2DED6" font-bold="True" font-size="0.8em" forecolor="#333333" />
                        <edituistyle font-names="Verdana" font-size="0.8em" forecolor="#333333" />
                    </asp:catalogzone>
                    <asp:editorzone ApplyStyleSheetSkin="True" Runat="server" ID="EditorZone1" BackColor="#F7F6F3"
                        BorderColor="#CCCCCC" BorderWidth="1px" Font-Names="Verdana" Padding="6" Width="200px">
                        <zonetemplate>
                            <asp:appearanceeditorpart Runat="server" ID="AppearanceEditorPart1" Width="200px">
                            </asp:appearanceeditorpart>
                            <asp:layouteditorpart Runat="server" ID="LayoutEditorPart1" Width="200px">
                            </asp:layouteditorpart>
                        </zonetemplate>
                        <headerstyle backcolor="#E2DED6" font-bold="True" font-size="0.8em"
                            forecolor="#333333" />
                        <labelstyle font-size="0.8em" forecolor="#333333" />
                        <headerverbstyle font-bold="False" font-underline="False" font-size="0.8em" forecolor="#333333" />
                        <partchromestyle bordercolor="#E2DED6" borderstyle="Solid" borderwidth="1px" />
                        <partstyle bordercolor="#F7F6F3" borderwidth="5px" />
                        <footerstyle backcolor="#E2DED6" horizontalalign="Right">
                        </footerstyle>
                        <edituistyle font-names="Verdana" font-size="0.8em" forecolor="#333333" />
                        <instructiontextstyle font-size="0.8em" forecolor="#333333" />
                        <errorstyle font-size="0.8em" />
                        <verbstyle font-size="0.8em" font-names="Verdana" forecolor="#333333" />
                        <emptyzonetextstyle font-size="0.8em" forecolor="#333333" />
                        <partTitleStyle Font-Bold="true" Font-Size="0.8em" ForeColor="#333333" />
                    </asp:editorzone>
                </td>
            </tr>
            <tr>
                <td align="center" colspan="2">
                    <asp:webpartzone ApplyStyleSheetSkin="True" Runat="server" ID="Center" BorderColor="#CCCCCC"
                        Font-Names="Verdana" Padding="6">
                        <partchromestyle backcolor="#F7F6F3" bordercolor="#E2DED6" font-names="Verdana" forecolor="White">
                        </partchromestyle>
                        <menulabelhoverstyle forecolor="#E2DED6">
                        </menulabelhoverstyle>
                        <emptyzonetextstyle font-size="0.8em">
                        </emptyzonetextstyle>
                        <menulabelstyle forecolor="White">
                        </menulabelstyle>
                        <menuverbhoverstyle backcolor="#F7F6F3" bordercolor="#CCCCCC" borderstyle="Solid"
                            borderwidth="1px" forecolor="#333333">
                        </menuverbhoverstyle>
                        <headerstyle font-size="0.7em" forecolor="#CCCCCC" horizontalalign="Center">
                        </headerstyle>
                        <menuverbstyle bordercolor="#5D7B9D" borderstyle="Solid" borderwidth="1px" forecolor="White">
                        </menuverbstyle>
                        <partstyle font-size="0.8em" forecolor="#333333">
                        </partstyle>
                        <titlebarverbstyle font-size="0.6em" font-underline="False" forecolor="White" />
                        <menupopupstyle backcolor="#5D7B9D" bordercolor="#CCCCCC" borderwidth="1px" font-names="Verdana"
                            font-size="0.6em" />
                        <partTitleStyle backcolor="#5D7B9D" Font-Bold="true" Font-Size="0.8em" ForeColor="White" />
                    </asp:webpartzone>
                </td>
            </tr>
        </table>
    </asp:Panel>
        <asp:Label ID="Instructions" runat="server" CssClass="SmallText" 
            Text="To add content to this page, choose Catalog from the Modify Page list."></asp:Label>
    </div>
    <ComponentArt:Menu Runat="server" ID="ContextMenu" ApplyStyleSheetSkin="True"
        ClientSideOnItemSelect="clickHandler" 
        AutoPostBackOnSelect="true" CollapseTransition="Fade" 
        DefaultGroupCssClass="MenuGroup" 
        ExpandDelay="200" 
        EnableViewState="False" 
        DefaultGroupItemSpacing="1" 
        ExpandTransition="Fade" 
        DefaultItemLookId="DefaultItemLook" 
        ImagesBaseUrl="~/library/images/" 
        ContextMenu="Custom"
        Orientation="Horizontal">
        <ItemLooks>
            <ComponentArt:ItemLook 
                LookId="DefaultItemLook" 
                CssClass="MenuItem" 
                ExpandedCssClass="MenuItemHover" 
                HoverCssClass="MenuItemHover" 
                LabelPaddingBottom="4" 
                LabelPaddingLeft="10" 
                LabelPaddingRight="10" 
                LabelPaddingTop="3" 
                LeftIconHeight="18" 
                LeftIconWidth="20" />
            <ComponentArt:ItemLook 
                LookId="BreakItem" 
                CssClass="MenuBreak" />
        </ItemLooks>
    </ComponentArt:Menu>    
</asp:Content>
