Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class controls_safelist_ascx
        Inherits Global.controls_safelist

        Private Shared initialized As Boolean
        Private Shared stringResource As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/controls/safelist.ascx"
            If Not initialized Then
                stringResource = Me.ReadStringResource()
                initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function BuildDefaultTabLook() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "DefaultTab"
            look.HoverCssClass = "DefaultTabHover"
            look.HoverLeftIconUrl = "hover_tab_left_icon.gif"
            look.HoverRightIconUrl = "hover_tab_right_icon.gif"
            look.LabelPaddingBottom = New Unit(4.0, UnitType.Pixel)
            look.LabelPaddingLeft = New Unit(10.0, UnitType.Pixel)
            look.LabelPaddingRight = New Unit(10.0, UnitType.Pixel)
            look.LabelPaddingTop = New Unit(5.0, UnitType.Pixel)
            look.LeftIconHeight = New Unit(21.0, UnitType.Pixel)
            look.LeftIconUrl = "tab_left_icon.gif"
            look.LeftIconWidth = New Unit(3.0, UnitType.Pixel)
            look.LookId = "DefaultTabLook"
            look.RightIconHeight = New Unit(21.0, UnitType.Pixel)
            look.RightIconUrl = "tab_right_icon.gif"
            look.RightIconWidth = New Unit(3.0, UnitType.Pixel)
            Return look
        End Function

        Private Function BuildSelectedTabLook() As ComponentArt.Web.UI.ItemLook
            Dim look As New ComponentArt.Web.UI.ItemLook()
            look.CssClass = "SelectedTab"
            look.LabelPaddingBottom = New Unit(4.0, UnitType.Pixel)
            look.LabelPaddingLeft = New Unit(10.0, UnitType.Pixel)
            look.LabelPaddingRight = New Unit(10.0, UnitType.Pixel)
            look.LabelPaddingTop = New Unit(4.0, UnitType.Pixel)
            look.LeftIconHeight = New Unit(21.0, UnitType.Pixel)
            look.LeftIconUrl = "selected_tab_left_icon.gif"
            look.LeftIconWidth = New Unit(3.0, UnitType.Pixel)
            look.LookId = "SelectedTabLook"
            look.RightIconHeight = New Unit(21.0, UnitType.Pixel)
            look.RightIconUrl = "selected_tab_right_icon.gif"
            look.RightIconWidth = New Unit(3.0, UnitType.Pixel)
            Return look
        End Function

        Private Sub BuildItemLooks(ByVal looks As ComponentArt.Web.UI.ItemLookCollection)
            looks.Add(BuildDefaultTabLook())
            looks.Add(BuildSelectedTabLook())
        End Sub

        Private Function BuildTabStripTab1() As ComponentArt.Web.UI.TabStripTab
            Dim tab As New ComponentArt.Web.UI.TabStripTab()
            TabStripTab1 = tab
            tab.ApplyStyleSheetSkin(Me.Page)
            tab.ID = "TabStripTab1"
            tab.DefaultSubGroupTabSpacing = New Unit(1.0, UnitType.Pixel)
            tab.SubGroupTabSpacing = New Unit(1.0, UnitType.Pixel)
            tab.Text = "Safe Sender List"
            Return tab
        End Function

        Private Function BuildTabStripTab2() As ComponentArt.Web.UI.TabStripTab
            Dim tab As New ComponentArt.Web.UI.TabStripTab()
            TabStripTab2 = tab
            tab.ApplyStyleSheetSkin(Me.Page)
            tab.ID = "TabStripTab2"
            tab.DefaultSubGroupTabSpacing = New Unit(1.0, UnitType.Pixel)
            tab.SubGroupTabSpacing = New Unit(1.0, UnitType.Pixel)
            tab.Text = "Safe Subject List"
            Return tab
        End Function

        Private Sub BuildTabs(ByVal tabs As ComponentArt.Web.UI.TabStripTabCollection)
            tabs.Add(BuildTabStripTab1())
            tabs.Add(BuildTabStripTab2())
        End Sub

        Private Function BuildTabStrip1() As ComponentArt.Web.UI.TabStrip
            Dim strip As New ComponentArt.Web.UI.TabStrip()
            TabStrip1 = strip
            strip.ApplyStyleSheetSkin(Me.Page)
            strip.ID = "TabStrip1"
            strip.ClientTarget = ComponentArt.Web.UI.ClientTargetLevel.Auto
            strip.CssClass = "TopGroup"
            strip.DefaultDisabledItemLookId = "DisabledTabLook"
            strip.DefaultGroupTabSpacing = New Unit(1.0, UnitType.Pixel)
            strip.DefaultItemLookId = "DefaultTabLook"
            strip.DefaultSelectedItemLookId = "SelectedTabLook"
            strip.ImagesBaseUrl = "~/library/images/"
            strip.MultiPageId = "MultiPage1"
            strip.ScrollDownLookId = "DefaultTabLook"
            strip.ScrollLeftLookId = "DefaultTabLook"
            strip.ScrollRightLookId = "DefaultTabLook"
            strip.ScrollUpLookId = "DefaultTabLook"
            strip.TopGroupTabSpacing = New Unit(1.0, UnitType.Pixel)
            BuildItemLooks(strip.ItemLooks)
            BuildTabs(strip.Tabs)
            Return strip
        End Function

        Private Function BuildSender_Welcome() As Label
            Dim lbl As New Label()
            Sender_Welcome = lbl
            lbl.ApplyStyleSheetSkin(Me.Page)
            lbl.ID = "Sender_Welcome"
            lbl.CssClass = "SmallText"
            lbl.Text = "Label"
            Return lbl
        End Function

        Private Function BuildSender_Prompt() As Label
            Dim lbl As New Label()
            Sender_Prompt = lbl
            lbl.ApplyStyleSheetSkin(Me.Page)
            lbl.ID = "Sender_Prompt"
            lbl.CssClass = "SmallText"
            lbl.Font.Bold = True
            lbl.Text = "Label"
            Return lbl
        End Function

        Private Function BuildSender_Example() As Label
            Dim lbl As New Label()
            Sender_Example = lbl
            lbl.ApplyStyleSheetSkin(Me.Page)
            lbl.ID = "Sender_Example"
            lbl.CssClass = "SmallText"
            lbl.Font.Bold = False
            lbl.Text = "Label"
            Return lbl
        End Function

        Private Function BuildtxtSender() As TextBox
            Dim txt As New TextBox()
            txtSender = txt
            txt.ApplyStyleSheetSkin(Me.Page)
            txt.ID = "txtSender"
            txt.MaxLength = 250
            txt.Width = New Unit(312.0, UnitType.Pixel)
            Return txt
        End Function

        Private Function BuildbtnAddSender() As Button
            Dim btn As New Button()
            btnAddSender = btn
            btn.ApplyStyleSheetSkin(Me.Page)
            btn.ID = "btnAddSender"
            btn.Text = "Button"
            Return btn
        End Function

        Private Function BuildlstSenders() As ListBox
            Dim lst As New ListBox()
            lstSenders = lst
            lst.ApplyStyleSheetSkin(Me.Page)
            lst.ID = "lstSenders"
            lst.Width = New Unit(100.0, UnitType.Percentage)
            Return lst
        End Function

        Private Function BuildbtnDeleteSender() As Button
            Dim btn As New Button()
            btnDeleteSender = btn
            btn.ApplyStyleSheetSkin(Me.Page)
            btn.ID = "btnDeleteSender"
            btn.Text = "Button"
            Return btn
        End Function

        Private Function BuildSenderPageView() As ComponentArt.Web.UI.PageView
            Dim view As New ComponentArt.Web.UI.PageView()
            view.ApplyStyleSheetSkin(Me.Page)
            Dim parser As IParserAccessor = view
            parser.AddParsedSubObject(New LiteralControl("         " & vbCrLf & "        <table border=""0"" cellspacing=""4"" style=""margin: 10px"" width=""350"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildSender_Welcome())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22518, 259, True))
            parser.AddParsedSubObject(BuildSender_Prompt())
            parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildSender_Example())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"">" & vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildtxtSender())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td align=""center"">" & vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildbtnAddSender())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" colspan=""2"">" & vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildlstSenders())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" colspan=""2"" valign=""top"">" & vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildbtnDeleteSender())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    "))
            Return view
        End Function

        Private Function BuildPhrase_Welcome() As Label
            Dim lbl As New Label()
            Phrase_Welcome = lbl
            lbl.ApplyStyleSheetSkin(Me.Page)
            lbl.ID = "Phrase_Welcome"
            lbl.CssClass = "SmallText"
            lbl.Text = "Label"
            Return lbl
        End Function

        Private Function BuildPhrase_Instruction() As Label
            Dim lbl As New Label()
            Phrase_Instruction = lbl
            lbl.ApplyStyleSheetSkin(Me.Page)
            lbl.ID = "Phrase_Instruction"
            lbl.CssClass = "SmallText"
            lbl.Font.Bold = True
            lbl.Text = "Label"
            Return lbl
        End Function

        Private Function BuildtxtPhrase() As TextBox
            Dim txt As New TextBox()
            txtPhrase = txt
            txt.ApplyStyleSheetSkin(Me.Page)
            txt.ID = "txtPhrase"
            txt.MaxLength = 250
            txt.Width = New Unit(312.0, UnitType.Pixel)
            Return txt
        End Function

        Private Function BuildbtnAddPhrase() As Button
            Dim btn As New Button()
            btnAddPhrase = btn
            btn.ApplyStyleSheetSkin(Me.Page)
            btn.ID = "btnAddPhrase"
            btn.Text = "Button"
            Return btn
        End Function

        Private Function BuildlstPhrases() As ListBox
            Dim lst As New ListBox()
            lstPhrases = lst
            lst.ApplyStyleSheetSkin(Me.Page)
            lst.ID = "lstPhrases"
            lst.Width = New Unit(100.0, UnitType.Percentage)
            Return lst
        End Function

        Private Function BuildbtnDeletePhrase() As Button
            Dim btn As New Button()
            btnDeletePhrase = btn
            btn.ApplyStyleSheetSkin(Me.Page)
            btn.ID = "btnDeletePhrase"
            btn.Text = "Button"
            Return btn
        End Function

        Private Function BuildPhrasePageView() As ComponentArt.Web.UI.PageView
            Dim view As New ComponentArt.Web.UI.PageView()
            view.ApplyStyleSheetSkin(Me.Page)
            Dim parser As IParserAccessor = view
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <table border=""0"" cellspacing=""4"" style=""margin: 10px"" width=""350"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildPhrase_Welcome())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22777, 259, True))
            parser.AddParsedSubObject(BuildPhrase_Instruction())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"">" & vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildtxtPhrase())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td align=""center"">" & vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildbtnAddPhrase())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" colspan=""2"" valign=""bottom"">" & vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildlstPhrases())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" colspan=""2"" valign=""top"">" & vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildbtnDeletePhrase())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        " & vbCrLf & "       " & vbCrLf & "    "))
            Return view
        End Function

        Private Sub BuildPageViews(ByVal controls As ControlCollection)
            controls.Add(BuildSenderPageView())
            controls.Add(BuildPhrasePageView())
        End Sub

        Private Function BuildMultiPage1() As ComponentArt.Web.UI.MultiPage
            Dim pages As New ComponentArt.Web.UI.MultiPage()
            MultiPage1 = pages
            pages.ApplyStyleSheetSkin(Me.Page)
            pages.ID = "MultiPage1"
            pages.ClientTarget = ComponentArt.Web.UI.ClientTargetLevel.Auto
            pages.CssClass = "MultiPage"
            BuildPageViews(pages.Controls)
            Return pages
        End Function

        Private Function BuildViewUser() As HiddenField
            Dim hidden As New HiddenField()
            ViewUser = hidden
            hidden.ID = "ViewUser"
            Return hidden
        End Function

        Private Sub BuildControlTree(ByVal ctrl As controls_safelist_ascx)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(BuildTabStrip1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(BuildMultiPage1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(BuildViewUser())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
