Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class controls_options_ascx
    Inherits user_options

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/controls/options.ascx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Private Function __BuildControl__control3() As Global.ComponentArt.Web.UI.ItemLook
        Dim ctrl As Global.ComponentArt.Web.UI.ItemLook = New Global.ComponentArt.Web.UI.ItemLook()
        ctrl.CssClass = "DefaultTab"
        ctrl.HoverCssClass = "DefaultTabHover"
        ctrl.HoverLeftIconUrl = "hover_tab_left_icon.gif"
        ctrl.HoverRightIconUrl = "hover_tab_right_icon.gif"
        ctrl.LabelPaddingBottom = New Unit(4.0, UnitType.Pixel)
        ctrl.LabelPaddingLeft = New Unit(10.0, UnitType.Pixel)
        ctrl.LabelPaddingRight = New Unit(10.0, UnitType.Pixel)
        ctrl.LabelPaddingTop = New Unit(5.0, UnitType.Pixel)
        ctrl.LeftIconHeight = New Unit(21.0, UnitType.Pixel)
        ctrl.LeftIconUrl = "tab_left_icon.gif"
        ctrl.LeftIconWidth = New Unit(3.0, UnitType.Pixel)
        ctrl.LookId = "DefaultTabLook"
        ctrl.RightIconHeight = New Unit(21.0, UnitType.Pixel)
        ctrl.RightIconUrl = "tab_right_icon.gif"
        ctrl.RightIconWidth = New Unit(3.0, UnitType.Pixel)
        Return ctrl
    End Function

    Private Function __BuildControl__control4() As Global.ComponentArt.Web.UI.ItemLook
        Dim ctrl As Global.ComponentArt.Web.UI.ItemLook = New Global.ComponentArt.Web.UI.ItemLook()
        ctrl.CssClass = "SelectedTab"
        ctrl.LabelPaddingBottom = New Unit(4.0, UnitType.Pixel)
        ctrl.LabelPaddingLeft = New Unit(10.0, UnitType.Pixel)
        ctrl.LabelPaddingRight = New Unit(10.0, UnitType.Pixel)
        ctrl.LabelPaddingTop = New Unit(4.0, UnitType.Pixel)
        ctrl.LeftIconHeight = New Unit(21.0, UnitType.Pixel)
        ctrl.LeftIconUrl = "selected_tab_left_icon.gif"
        ctrl.LeftIconWidth = New Unit(3.0, UnitType.Pixel)
        ctrl.LookId = "SelectedTabLook"
        ctrl.RightIconHeight = New Unit(21.0, UnitType.Pixel)
        ctrl.RightIconUrl = "selected_tab_right_icon.gif"
        ctrl.RightIconWidth = New Unit(3.0, UnitType.Pixel)
        Return ctrl
    End Function

    Private Sub __BuildControl__control2(ByVal __ctrl As Global.ComponentArt.Web.UI.ItemLookCollection)
        __ctrl.Add(Me.__BuildControl__control3())
        __ctrl.Add(Me.__BuildControl__control4())
    End Sub

    Private Function __BuildControlTabStripTab1() As Global.ComponentArt.Web.UI.TabStripTab
        Dim ctrl As Global.ComponentArt.Web.UI.TabStripTab = New Global.ComponentArt.Web.UI.TabStripTab()
        Me.TabStripTab1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TabStripTab1"
        ctrl.DefaultSubGroupTabSpacing = New Unit(1.0, UnitType.Pixel)
        ctrl.SubGroupTabSpacing = New Unit(1.0, UnitType.Pixel)
        ctrl.Text = "My Options"
        Return ctrl
    End Function

    Private Function __BuildControlTabStripTab2() As Global.ComponentArt.Web.UI.TabStripTab
        Dim ctrl As Global.ComponentArt.Web.UI.TabStripTab = New Global.ComponentArt.Web.UI.TabStripTab()
        Me.TabStripTab2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TabStripTab2"
        ctrl.DefaultSubGroupTabSpacing = New Unit(1.0, UnitType.Pixel)
        ctrl.SubGroupTabSpacing = New Unit(1.0, UnitType.Pixel)
        ctrl.Text = "My Mailbox"
        Return ctrl
    End Function

    Private Sub __BuildControl__control5(ByVal __ctrl As Global.ComponentArt.Web.UI.TabStripTabCollection)
        __ctrl.Add(Me.__BuildControlTabStripTab1())
        __ctrl.Add(Me.__BuildControlTabStripTab2())
    End Sub

    Private Function __BuildControlTabStrip1() As Global.ComponentArt.Web.UI.TabStrip
        Dim ctrl As Global.ComponentArt.Web.UI.TabStrip = New Global.ComponentArt.Web.UI.TabStrip()
        Me.TabStrip1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ClientTarget = Global.ComponentArt.Web.UI.ClientTargetLevel.Downlevel
        ctrl.CssClass = "TopGroup"
        ctrl.DefaultDisabledItemLookId = "DisabledTabLook"
        ctrl.DefaultGroupTabSpacing = New Unit(1.0, UnitType.Pixel)
        ctrl.DefaultItemLookId = "DefaultTabLook"
        ctrl.DefaultSelectedItemLookId = "SelectedTabLook"
        ctrl.ID = "TabStrip1"
        ctrl.ImagesBaseUrl = "~/library/images/"
        ctrl.MultiPageId = "MultiPage1"
        ctrl.ScrollDownLookId = "DefaultTabLook"
        ctrl.ScrollLeftLookId = "DefaultTabLook"
        ctrl.ScrollRightLookId = "DefaultTabLook"
        ctrl.ScrollUpLookId = "DefaultTabLook"
        ctrl.TopGroupTabSpacing = New Unit(1.0, UnitType.Pixel)
        Me.__BuildControl__control2(ctrl.ItemLooks)
        Me.__BuildControl__control5(ctrl.Tabs)
        Return ctrl
    End Function

    Private Function __BuildControlFirstNameLabel() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
        Me.FirstNameLabel = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "FirstNameLabel"
        ctrl.AssociatedControlID = "FirstName"
        ctrl.CssClass = "SmallText"
        ctrl.Text = "Your first name:"
        Return ctrl
    End Function

    Private Function __BuildControlFirstName() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        Me.FirstName = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "FirstName"
        ctrl.CssClass = "SmallText"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        Return ctrl
    End Function

    Private Function __BuildControlLastNameLabel() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
        Me.LastNameLabel = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LastNameLabel"
        ctrl.AssociatedControlID = "LastName"
        ctrl.CssClass = "SmallText"
        ctrl.Text = "Your last name:"
        Return ctrl
    End Function

    Private Function __BuildControlLastName() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        Me.LastName = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LastName"
        ctrl.CssClass = "SmallText"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        Return ctrl
    End Function

    Private Function __BuildControlMaxSCLLabel() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
        Me.MaxSCLLabel = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "MaxSCLLabel"
        ctrl.AssociatedControlID = "MaxSCL"
        ctrl.CssClass = "SmallText"
        ctrl.Text = "Maximum spam level to accept:"
        Return ctrl
    End Function

    Private Function __BuildControlMaxSCL() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        Me.MaxSCL = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "MaxSCL"
        ctrl.CssClass = "TextboxRight"
        ctrl.ToolTip = "The maximum spam level to add to My Blocked Messages"
        ctrl.Width = New Unit(25.0, UnitType.Pixel)
        ctrl.Text = "9"
        Return ctrl
    End Function

    Private Function __BuildControlMaxSCLValidate() As Global.System.Web.UI.WebControls.RangeValidator
        Dim ctrl As Global.System.Web.UI.WebControls.RangeValidator = New Global.System.Web.UI.WebControls.RangeValidator()
        Me.MaxSCLValidate = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "MaxSCLValidate"
        ctrl.ControlToValidate = "MaxSCL"
        ctrl.CssClass = "SmallText"
        ctrl.Display = ValidatorDisplay.Dynamic
        ctrl.EnableClientScript = True
        ctrl.ErrorMessage = "RangeValidator"
        ctrl.MaximumValue = "9"
        ctrl.MinimumValue = "0"
        ctrl.Type = ValidationDataType.Integer
        Return ctrl
    End Function

    Private Function __BuildControlSpamNotification() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
        Me.SpamNotification = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "SpamNotification"
        ctrl.AssociatedControlID = "NotificationDays"
        ctrl.CssClass = "SmallText"
        ctrl.Text = "Send email summary every:"
        Return ctrl
    End Function

    Private Function __BuildControlNotificationDays() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        Me.NotificationDays = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NotificationDays"
        ctrl.CssClass = "TextboxRight"
        ctrl.ToolTip = "How often you wish to receive a notification message"
        ctrl.Width = New Unit(25.0, UnitType.Pixel)
        ctrl.Text = "1"
        Return ctrl
    End Function

    Private Function __BuildControldays1() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
        Me.days1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "days1"
        ctrl.AssociatedControlID = "NotificationDays"
        ctrl.CssClass = "SmallText"
        ctrl.Text = "days."
        Return ctrl
    End Function

    Private Function __BuildControlNotificationValidate() As Global.System.Web.UI.WebControls.RangeValidator
        Dim ctrl As Global.System.Web.UI.WebControls.RangeValidator = New Global.System.Web.UI.WebControls.RangeValidator()
        Me.NotificationValidate = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NotificationValidate"
        ctrl.ControlToValidate = "NotificationDays"
        ctrl.CssClass = "SmallText"
        ctrl.Display = ValidatorDisplay.Dynamic
        ctrl.EnableClientScript = True
        ctrl.ErrorMessage = "RangeValidator"
        ctrl.MaximumValue = "30"
        ctrl.MinimumValue = "0"
        ctrl.Type = ValidationDataType.Integer
        Return ctrl
    End Function

    Private Function __BuildControlAutomaticDelete() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
        Me.AutomaticDelete = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "AutomaticDelete"
        ctrl.AssociatedControlID = "DeleteDays"
        ctrl.CssClass = "SmallText"
        ctrl.Text = "Automatically delete blocked messages older than:"
        Return ctrl
    End Function

    Private Function __BuildControlDeleteDays() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        Me.DeleteDays = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DeleteDays"
        ctrl.CssClass = "TextboxRight"
        ctrl.ToolTip = "The maximum age of a blocked message to retain"
        ctrl.Width = New Unit(25.0, UnitType.Pixel)
        ctrl.Text = "7"
        Return ctrl
    End Function

    Private Function __BuildControldays2() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
        Me.days2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "days2"
        ctrl.AssociatedControlID = "DeleteDays"
        ctrl.CssClass = "SmallText"
        ctrl.Text = "days."
        Return ctrl
    End Function

    Private Function __BuildControlDeleteValidate() As Global.System.Web.UI.WebControls.RangeValidator
        Dim ctrl As Global.System.Web.UI.WebControls.RangeValidator = New Global.System.Web.UI.WebControls.RangeValidator()
        Me.DeleteValidate = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DeleteValidate"
        ctrl.ControlToValidate = "DeleteDays"
        ctrl.CssClass = "SmallText"
        ctrl.Display = ValidatorDisplay.Dynamic
        ctrl.EnableClientScript = True
        ctrl.ErrorMessage = "RangeValidator"
        ctrl.MaximumValue = "30"
        ctrl.MinimumValue = "0"
        ctrl.Type = ValidationDataType.Integer
        Return ctrl
    End Function

    Private Function __BuildControllblGridItems() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
        Me.lblGridItems = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblGridItems"
        ctrl.AssociatedControlID = "txtGridItems"
        ctrl.CssClass = "SmallText"
        ctrl.Text = "Number of items on each page of My Blocked Mail"
        Return ctrl
    End Function

    Private Function __BuildControltxtGridItems() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        Me.txtGridItems = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "txtGridItems"
        ctrl.CssClass = "TextboxRight"
        ctrl.ToolTip = "The maximum age of a blocked message to retain"
        ctrl.Width = New Unit(25.0, UnitType.Pixel)
        ctrl.Text = "15"
        Return ctrl
    End Function

    Private Function __BuildControlGridItemsValidate() As Global.System.Web.UI.WebControls.RangeValidator
        Dim ctrl As Global.System.Web.UI.WebControls.RangeValidator = New Global.System.Web.UI.WebControls.RangeValidator()
        Me.GridItemsValidate = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "GridItemsValidate"
        ctrl.ControlToValidate = "txtGridItems"
        ctrl.Display = ValidatorDisplay.Dynamic
        ctrl.ErrorMessage = "*"
        ctrl.MaximumValue = "100"
        ctrl.MinimumValue = "0"
        ctrl.Type = ValidationDataType.Integer
        Return ctrl
    End Function

    Private Function __BuildControllblLanguage() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
        Me.lblLanguage = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblLanguage"
        ctrl.AssociatedControlID = "txtLanguage"
        ctrl.CssClass = "SmallText"
        ctrl.Visible = False
        Return ctrl
    End Function

    Private Function __BuildControltxtLanguage() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        Me.txtLanguage = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "txtLanguage"
        ctrl.CssClass = "TextboxRight"
        ctrl.Visible = False
        ctrl.Width = New Unit(35.0, UnitType.Pixel)
        Return ctrl
    End Function

    Private Function __BuildControlbtnSave() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As Global.System.Web.UI.WebControls.Button = New Global.System.Web.UI.WebControls.Button()
        Me.btnSave = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "btnSave"
        Return ctrl
    End Function

    Private Function __BuildControlResult() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
        Me.Result = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "Result"
        ctrl.CssClass = "SmallText"
        ctrl.Text = "Label"
        ctrl.Visible = False
        Return ctrl
    End Function

    Private Function __BuildControl__control7() As Global.ComponentArt.Web.UI.PageView
        Dim ctrl As Global.ComponentArt.Web.UI.PageView = New Global.ComponentArt.Web.UI.PageView()
        ctrl.ApplyStyleSheetSkin(Me.Page)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <table border=""0"" cellpadding=""0"" cellspacing=""5"" class=""table"" style=""width: 450px"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" style=""padding-right: 50px"">" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlFirstNameLabel())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlFirstName())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" style=""padding-right: 50px"">" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlLastNameLabel())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlLastName())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" style=""padding-right: 50px"">" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlMaxSCLLabel())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlMaxSCL())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <br />" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlMaxSCLValidate())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" style=""padding-right: 18px"">" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlSpamNotification())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlNotificationDays())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControldays1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <br />" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlNotificationValidate())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" style=""padding-right: 18px"">" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlAutomaticDelete())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlDeleteDays())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControldays2())
        parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlDeleteValidate())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" style=""padding-right: 50px"">" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControllblGridItems())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControltxtGridItems())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                "))
        parser.AddParsedSubObject(Me.__BuildControlGridItemsValidate())
        parser.AddParsedSubObject(New LiteralControl("</tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" style=""padding-right: 50px"">" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControllblLanguage())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControltxtLanguage())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"">" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlbtnSave())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"">" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlResult())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    "))
        Return ctrl
    End Function

    Private Function __BuildControlMBContents() As Global.System.Web.UI.WebControls.Literal
        Dim ctrl As Global.System.Web.UI.WebControls.Literal = New Global.System.Web.UI.WebControls.Literal()
        Me.MBContents = ctrl
        ctrl.ID = "MBContents"
        Return ctrl
    End Function

    Private Function __BuildControllstEmail() As Global.System.Web.UI.WebControls.ListBox
        Dim ctrl As Global.System.Web.UI.WebControls.ListBox = New Global.System.Web.UI.WebControls.ListBox()
        Me.lstEmail = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lstEmail"
        ctrl.Height = New Unit(170.0, UnitType.Pixel)
        Return ctrl
    End Function

    Private Function __BuildControl__control8() As Global.ComponentArt.Web.UI.PageView
        Dim ctrl As Global.ComponentArt.Web.UI.PageView = New Global.ComponentArt.Web.UI.PageView()
        ctrl.ApplyStyleSheetSkin(Me.Page)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div class=""SmallText"">" & vbCrLf & "            "))
        parser.AddParsedSubObject(Me.__BuildControlMBContents())
        parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "            <br />" & vbCrLf & "            "))
        parser.AddParsedSubObject(Me.__BuildControllstEmail())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    "))
        Return ctrl
    End Function

    Private Sub __BuildControl__control6(ByVal __ctrl As ControlCollection)
        __ctrl.Add(Me.__BuildControl__control7())
        __ctrl.Add(Me.__BuildControl__control8())
    End Sub

    Private Function __BuildControlMultiPage1() As Global.ComponentArt.Web.UI.MultiPage
        Dim ctrl As Global.ComponentArt.Web.UI.MultiPage = New Global.ComponentArt.Web.UI.MultiPage()
        Me.MultiPage1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "MultiPage1"
        ctrl.ClientTarget = Global.ComponentArt.Web.UI.ClientTargetLevel.Downlevel
        ctrl.CssClass = "MultiPage"
        ctrl.Width = New Unit(450.0, UnitType.Pixel)
        Me.__BuildControl__control6(ctrl.Controls)
        Return ctrl
    End Function

    Private Sub __BuildControlTree(ByVal __ctrl As controls_options_ascx)
        Dim tabStrip As Global.ComponentArt.Web.UI.TabStrip = Me.__BuildControlTabStrip1()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(tabStrip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Dim multiPage As Global.ComponentArt.Web.UI.MultiPage = Me.__BuildControlMultiPage1()
        parser.AddParsedSubObject(multiPage)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
