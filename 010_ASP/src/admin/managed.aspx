<%@ Page Language="vb" MasterPageFile="~/master.master" AutoEventWireup="false" Inherits="admin_managed" Title="Welrarel SpamCenter :: Managed Mailboxes" trace="false" Culture="Auto" UICulture="Auto" EnableEventValidation="false"%>
<%@ MasterType  VirtualPath="~/master.master" %>
<%@ Register Src="~/controls/admin.ascx" TagName="admin" TagPrefix="uc4" %>
<%@ Register Src="~/controls/ctl_sites.ascx" TagName="ctl_sites" TagPrefix="uc3" %>
<%@ Import Namespace="ComponentArt.Web.UI" %>


<asp:Content Id="Content1" ContentPlaceHolderID="Menu" Runat="Server">
    <uc4:admin ID="Admin1" runat="server"></uc4:admin>
</asp:Content>
<asp:Content Id="Content2" ContentPlaceHolderID="Content" Runat="Server">
    <div id="Title">
        <asp:Literal ID="PageTitle" runat="server" Text="Managed Mailboxes"></asp:Literal>
    </div>
    <div id="ChooseList">
        <uc3:ctl_sites ID="Ctl_sites1" runat="server" />
    </div>
    <div id="Help">
        <asp:ImageButton ID="HelpButton" runat="server" ImageUrl="~/library/images/help.gif" ImageAlign="AbsBottom"/>
    </div>
    <div id="Content">
        <ComponentArt:CallBack 
		    ID="Callback1" 
		    runat="server">
	        <Content>
		        <ComponentArt:Grid
			        id="Grid1" 
			        runat="server" 
			        Width="525"
			        AllowEditing="True"
                    EmptyGridText="No mailboxes found"                          
			        AllowHorizontalScrolling="false"
			        AllowTextSelection="false"		
			        AutoAdjustPageSize="false"
			        AutoCallBackOnDelete="true"
			        AutoCallBackOnInsert="false"
			        AutoFocusSearchBox="false"
			        AutoPostBackOnUpdate="false"
			        ClientSideOnDelete="onDelete"
			        CollapseSlide="None"
			        CssClass="Grid"
			        EnableViewState="true"
			        FillContainer="false"
			        FooterCssClass="GridFooter"
			        GroupByTextCssClass="GroupByText"
			        GroupingNotificationTextCssClass="GridHeaderText"
			        GroupingPageSize="10"			
			        HeaderCssClass="GridHeader"			
			        ImagesBaseUrl="~/library/images"
			        IndentCellCssClass="IndentCell"
			        IndentCellWidth="19"
			        LoadingPanelClientTemplateId="LoadingFeedbackTemplate"
			        LoadingPanelPosition="MiddleCenter"
			        PagerButtonHeight="22"
			        PagerButtonWidth="41"
			        PagerImagesFolderUrl="~/library/images/pager"
			        PagerStyle="Numbered"
			        PagerTextCssClass="GridFooterText"
			        PageSize="15"
			        RunningMode="Client"
			        SearchOnKeyPress="true"			
			        ShowHeader="true"
                    ShowSearchBox="true"
			        SliderGripWidth="10"
			        SliderHeight="10"
			        sliderPopupClientTemplateId="SliderTemplate"
			        SliderPopupOffsetX="100"
			        SliderWidth="150"
			        Sort=""          
			        TreeLineImageHeight="20"
			        TreeLineImagesFolderUrl="~/library/images/lines"
			        TreeLineImageWidth="19">
			        <Levels>
				        <ComponentArt:GridLevel 
				            DataKeyField="otherID"
				            AlternatingRowCssClass="AlternatingRow"
				            DataCellCssClass="DataCell"
				            DataMember="UserGroupsInSite"
				            GroupHeadingCssClass="GroupHeading"
				            HeadingCellCssClass="HeadingCell"
				            HeadingRowCssClass="HeadingRow"
				            HeadingTextCssClass="HeadingCellText"
				            RowCssClass="Row"
				            SelectedRowCssClass="SelectedRow"
				            SelectorCellCssClass="SelectorCell"
				            SelectorCellWidth="19"
				            SelectorImageUrl="selector.gif"
				            ShowSelectorCells="false"			
				            SortAscendingImageUrl="asc.gif"
				            SortDescendingImageUrl="desc.gif">
				            <Columns>
				                <ComponentArt:GridColumn DataField="otherID" Visible="False"></ComponentArt:GridColumn>
					            <ComponentArt:GridColumn 
						            Align="Center"
						            AllowGrouping="True"
						            DataCellClientTemplateId="MailboxIconTemplate"						
						            FixedWidth="true"			
						            HeadingImageUrl="icon_icon.gif"
						            Width="20"></ComponentArt:GridColumn>
					            <ComponentArt:GridColumn 
						            DataCellClientTemplateId="SenderTemplate"
						            DataField="LoweredEmail"
						            FixedWidth="true"
						            HeadingText="Mailbox"
						            IsSearchable="true"
						            Width="505"></ComponentArt:GridColumn>
				            </Columns>
                        </ComponentArt:GridLevel>
                        <ComponentArt:GridLevel 
				            DataKeyField="groupID"
				            AlternatingRowCssClass="AlternatingRow"
				            DataCellCssClass="DataCell"
				            DataMember="ManagedMBs"
				            GroupHeadingCssClass="GroupHeading"
				            HeadingCellCssClass="HeadingCell"
				            HeadingRowCssClass="HeadingRow"
				            HeadingTextCssClass="HeadingCellText"
				            RowCssClass="Row"
				            SelectedRowCssClass="SelectedRow"
				            SelectorCellCssClass="SelectorCell"
				            SelectorCellWidth="19"
				            SelectorImageUrl="selector.gif"
				            ShowSelectorCells="false"			
				            SortAscendingImageUrl="asc.gif"
				            SortDescendingImageUrl="desc.gif">
				            <Columns>
				                <ComponentArt:GridColumn DataField="groupID" Visible="False"></ComponentArt:GridColumn>
					            <ComponentArt:GridColumn 
						            Align="Center"
						            AllowGrouping="True"
						            DataCellClientTemplateId="MailboxIconTemplate"						
						            FixedWidth="true"			
						            HeadingImageUrl="icon_icon.gif"
						            Width="20"></ComponentArt:GridColumn>
					            <ComponentArt:GridColumn 
						            DataCellClientTemplateId="OwnerTemplate"
						            DataField="OwnerEmail"
						            FixedWidth="true"
						            HeadingText="Mailbox Managers"
						            Width="250"></ComponentArt:GridColumn>		
                                <ComponentArt:GridColumn 
                                    Align="Left"
						            AllowGrouping="True"
                                    DataField="requestDate"
                                    FixedWidth="True"
                                    HeadingText="Date Added" 
                                    width="135"></ComponentArt:GridColumn>
                                <ComponentArt:GridColumn 
						            Align="Center" 		 
						            AllowGrouping="True"		 
						            DataCellClientTemplateId="ActionTemplate" 	  
						            EditControlType="Custom"	  
						            FixedWidth="True"		  
						            HeadingText="Actions"		  
						            width="100"		></ComponentArt:GridColumn>				
				            </Columns>
			            </ComponentArt:GridLevel>
			        </Levels>
			        <ClientTemplates>
			            <ComponentArt:ClientTemplate Id="ActionTemplate">
					        <a href="javascript:deleteRow('## DataItem.ClientId ##');" title="Remove">Remove</a>
				        </ComponentArt:ClientTemplate>
				        <ComponentArt:ClientTemplate Id="SenderTemplate">
					        <div title="## DataItem.GetMember('LoweredEmail').Value ##">
                                ## DataItem.GetMember("LoweredEmail").Value ##</div>
				        </ComponentArt:ClientTemplate>				
				        <ComponentArt:ClientTemplate Id="OwnerTemplate">
					        <div title="## DataItem.GetMember('OwnerEmail').Value ##">
                                ## DataItem.GetMember("OwnerEmail").Value ##</div>
				        </ComponentArt:ClientTemplate>	
				        <ComponentArt:ClientTemplate Id="MailboxIconTemplate">
					        <img border="0" height="15" src="/spamcenter/library/images/sm_user.gif" width="20" />
				        </ComponentArt:ClientTemplate>
				        <ComponentArt:ClientTemplate Id="LoadingFeedbackTemplate">
					        <table cellspacing="0" cellpadding="0" border="0">
						        <tr>
							        <td style="font-size:10px;">Loading...&nbsp;</td>
							        <td><img src="spinner.gif" width="16" height="16" border="0"></td>
						        </tr>
					        </table>
				        </ComponentArt:ClientTemplate>
				        <ComponentArt:ClientTemplate Id="SliderTemplate">
					        <table class="SliderPopup" cellspacing="0" cellpadding="0" border="0" width="150">
						        <tr>
							        <td style="padding:8px;" valign="top">
								        <table cellspacing="0" cellpadding="0" border="0" width="100%">
									        <tr>
										        <td href="the team" style="font-size:10px;"># DataItem.GetMember('OwnerEmail').Value #</span></td>
									        </tr>
								        </table>
							        </td>
						        </tr>
					        </table>
				        </ComponentArt:ClientTemplate>
			        </ClientTemplates>
		        </ComponentArt:Grid>
	        </Content>
        </ComponentArt:CallBack>
    </div>
</asp:Content>
