<%@ Control Language="vb" AutoEventWireup="false" Inherits="admin_reports_topreceivers" %>
<table style="width: 500px">
    <tr>
        <td align="right">
            <asp:Label ID="Label1" runat="server" CssClass="SmallText" Text="Show: " />
            <asp:DropDownList runat="server" ID="lstTopN" AutoPostBack="True" />
        </td>
    </tr>
    <tr>
        <td align="center">
            <asp:Label ID="Label2" runat="server" Font-Bold="True">Top Receivers</asp:Label></td>
    </tr>
    <tr>
        <td align="center">
            <ComponentArt:WebChart RenderingPrecision="0.3" SaveImageOnDisk="False" BackGradientKind="Vertical"
                ID="Chart1" runat="Server" Height="350px" Width="500px" BackColor="Transparent"
                BackGradientEndingColor="Transparent" ForeColor="ControlText" MainStyle="Cylinder"
                SelectedPaletteName="Default">
                <Series>
                    <ComponentArt:Series Name="S0" />
                    <ComponentArt:Series Name="S1" />
                </Series>
                <Frame Font-Names="Arial" Font-Size="12px" FrameColor="Transparent">
                </Frame>
                <CoordinateSystem>
                    <PlaneYZ>
                        <StripSets>
                            <ComponentArt:StripSet AxisOrientation="Y" Name="YinPlaneYZ" />
                            <ComponentArt:StripSet AxisOrientation="Z" Layer="Under" Name="ZinPlaneYZ" Visible="False" />
                        </StripSets>
                        <Grids>
                            <ComponentArt:Grid AxisOrientation="Y" AxisOrientation2="Z" LineStyleName="CoordinateLine"
                                Name="YinPlaneYZ" />
                            <ComponentArt:Grid AxisOrientation="Z" AxisOrientation2="Y" LineStyleName="CoordinateLine"
                                Name="ZinPlaneYZ" />
                        </Grids>
                    </PlaneYZ>
                    <YAxis>
                        <AxisAnnotations>
                            <ComponentArt:AxisAnnotation AlternateAxisOrientation="Z" LiftZ="0.2" Name="Y@Zmax"
                                PositionKind="FromLineAxisMax" TickMarkStyleName="Default" />
                            <ComponentArt:AxisAnnotation AlternateAxisOrientation="X" LiftZ="0.2" Name="Y@Xmin"
                                PositionKind="FromPlaneAxisMin" TickMarkStyleName="Default" Visible="False" />
                            <ComponentArt:AxisAnnotation AlternateAxisOrientation="X" LiftZ="0.2" Name="Y@Xmax"
                                PositionKind="FromLineAxisMax" TickMarkStyleName="Default" Visible="False" />
                            <ComponentArt:AxisAnnotation AlternateAxisOrientation="Z" LiftZ="0.2" Name="Y@Zmin"
                                PositionKind="FromPlaneAxisMin" TickMarkStyleName="Default" Visible="False" />
                        </AxisAnnotations>
                    </YAxis>
                    <PlaneXY>
                        <StripSets>
                            <ComponentArt:StripSet AxisOrientation="X" Layer="Under" Name="XinPlaneXY" Visible="False" />
                            <ComponentArt:StripSet AxisOrientation="Y" Name="YinPlaneXY" />
                        </StripSets>
                        <Grids>
                            <ComponentArt:Grid AxisOrientation="Y" AxisOrientation2="X" LineStyleName="CoordinateLine"
                                Name="YinPlaneXY" />
                            <ComponentArt:Grid AxisOrientation="X" AxisOrientation2="Y" LineStyleName="CoordinateLine"
                                Name="XinPlaneXY" />
                        </Grids>
                    </PlaneXY>
                    <PlaneZX>
                        <StripSets>
                            <ComponentArt:StripSet AxisOrientation="Z" Layer="Under" Name="ZinPlaneZX" Visible="False" />
                            <ComponentArt:StripSet AxisOrientation="X" Name="XinPlaneZX" />
                        </StripSets>
                        <Grids>
                            <ComponentArt:Grid AxisOrientation="X" AxisOrientation2="Z" LineStyleName="CoordinateLine"
                                Name="XinPlaneZX" />
                            <ComponentArt:Grid AxisOrientation="Z" AxisOrientation2="X" LineStyleName="CoordinateLine"
                                Name="ZinPlaneZX" />
                        </Grids>
                    </PlaneZX>
                    <XAxis>
                        <AxisAnnotations>
                            <ComponentArt:AxisAnnotation AlternateAxisOrientation="Z" LiftZ="0.2" Name="X@Zmax"
                                PositionKind="FromLineAxisMax" TickMarkStyleName="Default" />
                            <ComponentArt:AxisAnnotation AlternateAxisOrientation="Y" LiftZ="0.2" Name="X@Ymin"
                                PositionKind="FromPlaneAxisMin" TickMarkStyleName="Default" Visible="False" />
                            <ComponentArt:AxisAnnotation AlternateAxisOrientation="Y" LiftZ="0.2" Name="X@Ymax"
                                PositionKind="FromLineAxisMax" TickMarkStyleName="Default" Visible="False" />
                            <ComponentArt:AxisAnnotation AlternateAxisOrientation="Z" LiftZ="0.2" Name="X@Zmin"
                                PositionKind="FromPlaneAxisMin" TickMarkStyleName="Default" Visible="False" />
                        </AxisAnnotations>
                    </XAxis>
                    <ZAxis>
                        <AxisAnnotations>
                            <ComponentArt:AxisAnnotation AlternateAxisOrientation="X" LiftZ="0.2" Name="Z@Xmax"
                                PositionKind="FromLineAxisMax" TickMarkStyleName="Default" />
                            <ComponentArt:AxisAnnotation AlternateAxisOrientation="X" LiftZ="0.2" Name="Z@Xmin"
                                PositionKind="FromPlaneAxisMin" TickMarkStyleName="Default" Visible="False" />
                            <ComponentArt:AxisAnnotation AlternateAxisOrientation="Y" LiftZ="0.2" Name="Z@Ymax"
                                PositionKind="FromLineAxisMax" TickMarkStyleName="Default" Visible="False" />
                            <ComponentArt:AxisAnnotation AlternateAxisOrientation="Y" LiftZ="0.2" Name="Z@Ymin"
                                PositionKind="FromPlaneAxisMin" TickMarkStyleName="Default" Visible="False" />
                        </AxisAnnotations>
                    </ZAxis>
                </CoordinateSystem>
                <Legend BackColor="Transparent" BorderColor="Transparent" Font-Names="Arial" Font-Size="10px"
                    FontColor="Transparent" Visible="False" />
                <GradientStyles>
                    <ComponentArt:GradientStyle GradientKind="None" Name="None" />
                    <ComponentArt:GradientStyle GradientKind="Horizontal" Name="Horizontal" />
                    <ComponentArt:GradientStyle GradientKind="Vertical" Name="Vertical" />
                    <ComponentArt:GradientStyle GradientKind="DiagonalRight" Name="DiagonalRight" />
                    <ComponentArt:GradientStyle GradientKind="DiagonalLeft" Name="DiagonalLeft" />
                    <ComponentArt:GradientStyle GradientKind="Center" Name="Center" />
                    <ComponentArt:GradientStyle GradientKind="HorizontalCenter" Name="HorizontalCenter" />
                    <ComponentArt:GradientStyle GradientKind="VerticalCenter" Name="VerticalCenter" />
                    <ComponentArt:GradientStyle GradientKind="DiagonalRightCenter" Name="DiagonalRightCenter" />
                    <ComponentArt:GradientStyle GradientKind="DiagonalLeftCenter" Name="DiagonalLeftCenter" />
                </GradientStyles>
                <View>
                    <ComponentArt:Mapping ViewDirection="(2.8,7,22.2)" Perspective="57" />
                </View>
                <TickMarkStyles>
                    <ComponentArt:TickMarkStyle Kind="Inside" Length="5px" LineStyleName="AxisLine"
                        Name="Default" />
                    <ComponentArt:TickMarkStyle Kind="Inside" Length="5px" LineStyleName="AxisLine"
                        Name="Inner" />
                    <ComponentArt:TickMarkStyle Kind="Outside" Length="5px" LineStyleName="AxisLine" Name="Outer" />
                    <ComponentArt:TickMarkStyle Kind="Centered" Length="5px" LineStyleName="AxisLine"
                        Name="Centered" />
                </TickMarkStyles>
                <LineStyles2D>
                    <ComponentArt:LineStyle2D Color="#00000000" Name="AxisLine" />
                </LineStyles2D>
            </ComponentArt:WebChart>
        </td>
    </tr>
    <tr>
        <td align="center">
            <ComponentArt:Grid runat="server" ID="Grid1" EnableViewState="True" Sort="Messages DESC" ImagesBaseUrl="~/library/images" RunningMode="Client" PagerImagesFolderUrl="~/library/images/pager" TreeLineImagesFolderUrl="~/library/images/lines" EmptyGridText="No data found" FooterCssClass="GridFooter" HeaderCssClass="GridHeader" PagerTextCssClass="GridFooterText" TreeLineImageHeight="19" TreeLineImageWidth="22" PagerButtonHeight="22" PagerButtonWidth="41" CssClass="Grid" ShowHeader="False" ShowFooter="False" SearchOnKeyPress="False" Width="500px" LoadingPanelClientTemplateId="LoadingFeedbackTemplate" PageSize="50" CollapseSlide="None" AllowTextSelection="False" AutoCallBackOnInsert="False" AutoCallBackOnUpdate="False" AutoCallBackOnDelete="False" AutoPostBackOnUpdate="False" AutoAdjustPageSize="False" LoadingPanelPosition="MiddleCenter" FillContainer="False" AllowEditing="False">
                <Levels>
                    <ComponentArt:GridLevel DataCellCssClass="DataCell" RowCssClass="Row" HeadingCellCssClass="HeadingCell" HeadingRowCssClass="HeadingRow" HeadingTextCssClass="HeadingCellText" AlternatingRowCssClass="AlternatingRow" SelectedRowCssClass="SelectedRow" SortAscendingImageUrl="asc.gif" SortDescendingImageUrl="desc.gif" ShowSelectorCells="True">
                        <Columns>
                            <ComponentArt:GridColumn DataField="UserId" Visible="False" AllowGrouping="True" />
                            <ComponentArt:GridColumn Width="20" DataCellClientTemplateId="UserIconTemplate" HeadingImageUrl="icon_icon.gif" FixedWidth="True" Align="Right" />
                            <ComponentArt:GridColumn DataField="Mailbox" DataCellClientTemplateId="MailboxTemplate" HeadingText="Mailbox" AllowGrouping="True" />
                            <ComponentArt:GridColumn DataField="Messages" HeadingText="Messages" Align="Right" AllowGrouping="True" />
                        </Columns>
                    </ComponentArt:GridLevel>
                </Levels>
                <ClientTemplates>
                    <ComponentArt:ClientTemplate ID="UserIconTemplate">
                        <img border="0" height="16" src="/spamcenter/library/images/sm_user.gif" width="16">
                    </ComponentArt:ClientTemplate>
                    <ComponentArt:ClientTemplate ID="MailboxTemplate"><% #Eval("Mailbox")%></ComponentArt:ClientTemplate>
                    <ComponentArt:ClientTemplate ID="LoadingFeedbackTemplate">
                        <table cellspacing="0" cellpadding="0" border="0">
                            <tr>
                                <td style="font-size:10px;">Loading...&nbsp;</td>
                                <td><img src="/spamcenter/library/images/progress_icon.gif" width="16" height="16" border="0"></td>
                            </tr>
                        </table>
                    </ComponentArt:ClientTemplate>
                </ClientTemplates>
            </ComponentArt:Grid>
        </td>
    </tr>
</table>
