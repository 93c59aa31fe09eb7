<%@ page title="Welrarel Spamcenter :: View Message" language="vb" autoeventwireup="false" enableEventValidation="false" codebehind="viewmsg.aspx.vb" Inherits="user_viewmsg" Culture="auto" UICulture="auto"  %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml" >
<head runat="server">
    <title>View Message</title>
    <link href="/spamcenter/library/styles/default.css" type="text/css" rel="stylesheet">
    <script src="/spamcenter/library/scripts/base.js" type="text/javascript"></script>
    <style type="text/css">
        body
        {
          margin:0px;
          overflow:hidden;
        }
    </style>
</head>
<body bgcolor="#ece9d8" onactivate="self.focus">
    
    <form id="form1" runat="server">
    <div style="margin-top: 0px; margin-left: 0px; margin-right: 0px; position: absolute">
        <div class="topBanner"><img src="Library/Images/welrarel_separator.gif"/></div>
        <ComponentArt:Menu 
           ID="Menu1"
           ImagesBaseUrl="~/library/images/"
           ClientTarget="Auto"
           DefaultItemLookId="DefaultItemLook"
           DefaultGroupCssClass="MenuGroup"
           TopGroupItemSpacing="1"
           DefaultGroupItemSpacing="1"
           ScrollDownLookId="DefaultItemLook"
           ScrollUpLookId="DefaultItemLook"
           ExpandOnClick="True"
           ExpandDelay="100"
           runat="server" CssClass="TopGroup">
           <itemlooks>
              <ComponentArt:ItemLook 
                   LookId="TopItemLook"
                   ExpandedCssClass="TopMenuItemExpanded"
                   CssClass="TopMenuItem"
                   HoverCssClass="TopMenuItemHover"
                   LabelPaddingBottom="2"
                   LabelPaddingLeft="10"
                   LabelPaddingRight="10"
                   LabelPaddingTop="2"
              />
              <ComponentArt:ItemLook 
                   LookId="DefaultItemLook"
                   ExpandedCssClass="MenuItemHover"
                   CssClass="MenuItem"
                   HoverCssClass="MenuItemHover"
                   LabelPaddingBottom="4"
                   LabelPaddingLeft="10"
                   LabelPaddingRight="10"
                   LabelPaddingTop="3"
                   LeftIconHeight="18"
                   LeftIconWidth="20"
              />
              <ComponentArt:ItemLook 
                   LookId="BreakItem"
                   CssClass="MenuBreak"
              />
           </itemlooks>
           <Items>
              <ComponentArt:MenuItem 
                   ID="File"
                   Text="File" 
                   LookId="TopItemLook"
              >
                 <Items>
                    <ComponentArt:MenuItem 
                         ID="CloseWindow"
                         Text="Close Window" 
                         ClientSideCommand="window.close();"
                    >
                    </ComponentArt:MenuItem>
                 </Items>
              </ComponentArt:MenuItem>
              <ComponentArt:MenuItem 
                   ID="Actions"
                   Text="Actions" 
                   LookId="TopItemLook"
              >
                 <Items>
                    <ComponentArt:MenuItem 
                         ID="JunkEmail"
                         Text="Junk E-mail" 
                    >
                       <Look RightIconUrl="arrow_right.gif" HoverRightIconUrl="arrow_right_hover.gif"  RightIconWidth="15"/>
                       <Items>
                          <ComponentArt:MenuItem 
                               ID="AddSenderBlocked"
                               Text="Add Sender to Blocked Senders List" 
                               ClientSideCommand="useCallback('addBlocked');"
                          >
                          </ComponentArt:MenuItem>
                          <ComponentArt:MenuItem 
                               ID="AddSenderSafe"
                               Text="Add Sender to Safe Senders List" 
                               ClientSideCommand="useCallback('addSafe');"
                          >
                          </ComponentArt:MenuItem>
                          <ComponentArt:MenuItem 
                               ID="AddSenderDomain"
                               Text="Add Sender's Domain (@example.com) to Safe Senders List" 
                               ClientSideCommand="useCallback('addSafeDomain');"
                          >
                          </ComponentArt:MenuItem>
                       </Items>
                    </ComponentArt:MenuItem>
                    <ComponentArt:MenuItem 
                         ID="MenuItem1"
                         LookId="BreakItem"
                    >
                    </ComponentArt:MenuItem>
                    <ComponentArt:MenuItem 
                         ID="mnuRelease"
                         Text="Release" 
                         AutoPostBackOnSelect="true"
                    >
                       <Look LeftIconUrl="icon_rel.gif" HoverLeftIconUrl="icon_rel_over.gif"  />
                    </ComponentArt:MenuItem>
                    <ComponentArt:MenuItem 
                         ID="mnuDelete"
                         Text="Delete" 
                         AutoPostBackOnSelect="true"
                    >
                       <Look LeftIconUrl="icon_del.gif" HoverLeftIconUrl="icon_del_over.gif"  />
                    </ComponentArt:MenuItem>
                 </Items>
              </ComponentArt:MenuItem>
              <ComponentArt:MenuItem 
                   ID="Help"
                   Text="Help" 
                   LookId="TopItemLook"
              >
                 <Items>
                    <ComponentArt:MenuItem 
                         ID="ShowHelp"
                         Text="Show Help" 
                         ClientSideCommand="showHelp('help/viewmsg.aspx');"
                         NoWrap="true"
                    >
                       <Look LeftIconUrl="icon_help.gif" HoverLeftIconUrl="icon_help_over.gif"  />
                    </ComponentArt:MenuItem>
                 </Items>
              </ComponentArt:MenuItem>
           </Items>
        </ComponentArt:Menu>
        
                    <table cellpadding="1" cellspacing="5">
                
            <tr>
                <td style="height: 27px" valign="middle">
                    <asp:ImageButton ID="Delete" runat="server" ImageAlign="Bottom" ImageUrl="~/library/images/delete_document_n.gif" />
                    &nbsp;<asp:ImageButton ID="Release" runat="server" ImageAlign="Bottom" ImageUrl="~/library/images/send_mail_n.gif" />
                    &nbsp;
                    <asp:Image ID="Image1" runat="server" EnableViewState="false" 
                        ImageAlign="AbsBottom" ImageUrl="~/library/images/toolbar_end.gif" />
                </td>
            </tr>
            <tr>
                <td>
                    <asp:Label ID="lblFrom" runat="server" Font-Bold="True" CssClass="SmallText">From:</asp:Label></td>
                <td width="600">
                    <asp:Label ID="txtFrom" runat="server" CssClass="SmallText"></asp:Label></td>
                <td align="right" style="width: 150px">
                    <asp:Label ID="lblSpamScore" runat="server" Font-Bold="True" 
                        CssClass="SmallText">Spam Score: </asp:Label>
                    <asp:Image ID="imgSCL" runat="server" ImageAlign="AbsBottom" /></td>
            </tr>
            <tr>
                <td style="width: 63px">
                    <asp:Label ID="lblTo" runat="server" CssClass="SmallText" Font-Bold="True">To:</asp:Label></td>
                <td colspan="2">
                    <asp:Label ID="txtTo" runat="server" CssClass="SmallText"></asp:Label></td>
            </tr>
            <tr >
                <td style="width: 63px" >
                    <asp:Label ID="lblDate" runat="server" Font-Bold="True" CssClass="SmallText">Date:</asp:Label></td>
                <td colspan="2" >
                    <asp:Label ID="txtDate" runat="server" CssClass="SmallText"></asp:Label></td>
            </tr>
            <tr >
                <td style="width: 63px" >
                    <asp:Label ID="lblSubject" runat="server" Font-Bold="True" 
                        CssClass="SmallText">Subject:</asp:Label></td>
                <td colspan="2">
                    <asp:Label ID="txtSubject" runat="server" CssClass="SmallText"></asp:Label></td>
            </tr>
            <tr >
                <td colspan="3">
                    <asp:CheckBox ID="chkShowImages" runat="server" AutoPostBack="True" 
                        CssClass="SmallText" Text="Show Images" 
                        ToolTip="Displaying images may present a security risk" />
                    &nbsp; &nbsp;<asp:CheckBox ID="chkAddSafeSender" runat="server" 
                        CssClass="SmallText" Text="Add Sender To Safe Sender List" /></td>
            </tr>
        </table> 
            <asp:Panel ID="Panel2" Width="95%" runat="server" EnableViewState="false"  
                CssClass="clearPanel" BackColor="White">
            <asp:Literal ID="Literal1" runat="server" EnableViewState="false"></asp:Literal></asp:Panel>
        <p>
          </p>
        <p></p>
        <asp:Button ID="btnClose" runat="server" Text="Button" />            
        <asp:HiddenField ID="FromGrid" runat="server" Value="True" />
        <asp:HiddenField ID="itemID" runat="server" />
     </div>     
    </form>
</body>
</html>
