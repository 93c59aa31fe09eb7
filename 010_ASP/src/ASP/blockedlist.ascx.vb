' Builds, in code, the control tree of a user control with a two-tab strip: one tab for a blocked
' sender list and one for a blocked subject list. FrameworkInitialize first points the control at
' a string resource that is shared across instances, then calls __BuildControlTree. That tree adds
' a ComponentArt TabStrip, a MultiPage holding one PageView per tab, and a hidden field. Each
' builder creates a control, applies the page's stylesheet skin, sets its properties, and stores
' the control in the inherited member of the same name, so the base class can reach it. The strip
' finds its page container through the ID "MultiPage1", and finds its look styles through LookId
' strings.
Imports System.Web.UI
Imports ComponentArt.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class controls_blockedlist_ascx
        Inherits Global.controls_blockedlist

        ''' <summary>
        ''' Shared across all instances, so only the first constructed instance reads the string
        ''' resource; later instances reuse the stored object.
        ''' </summary>
        Private Shared initialized As Boolean
        ''' <summary>
        ''' Holds the string resource that FrameworkInitialize passes to SetStringResourcePointer;
        ''' the resource-based literal in the subject page reads its text from it.
        ''' </summary>
        Private Shared stringResource As Object

        ''' <summary>
        ''' Sets the app-relative path that ASP.NET uses to resolve "~" URLs for this control, then
        ''' loads the shared string resource if it has not been loaded yet.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/controls/blockedlist.ascx"
            If Not initialized Then
                stringResource = Me.ReadStringResource()
                initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Returning False turns off name-based wiring of handlers such as Page_Load, so event
        ''' handlers in the base class run only if they are attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Builds the look used for unselected tabs; the strip finds it by its LookId
        ''' "DefaultTabLook" as the default item look and as all four scroll looks.
        ''' </summary>
        Private Function BuildDefaultTabLook() As ItemLook
            Dim look As New ItemLook()
            look.CssClass = "DefaultTab"
            look.HoverCssClass = "DefaultTabHover"
            look.HoverLeftIconUrl = "hover_tab_left_icon.gif"
            look.HoverRightIconUrl = "hover_tab_right_icon.gif"
            ' Label padding is 5px top and 4px bottom. With a 3px icon on each side plus 10px
            ' padding left and right, a tab is its text width plus 3+10+10+3 = 26px.
            look.LabelPaddingBottom = New WebControls.Unit(4.0R, WebControls.UnitType.Pixel)
            look.LabelPaddingLeft = New WebControls.Unit(10.0R, WebControls.UnitType.Pixel)
            look.LabelPaddingRight = New WebControls.Unit(10.0R, WebControls.UnitType.Pixel)
            look.LabelPaddingTop = New WebControls.Unit(5.0R, WebControls.UnitType.Pixel)
            ' Both side icons are 21px high and 3px wide; hover swaps only the icon images and CSS
            ' class, not the sizes.
            look.LeftIconHeight = New WebControls.Unit(21.0R, WebControls.UnitType.Pixel)
            look.LeftIconUrl = "tab_left_icon.gif"
            look.LeftIconWidth = New WebControls.Unit(3.0R, WebControls.UnitType.Pixel)
            ' This ID must match the strings assigned in __BuildControlTabStrip1, or the strip
            ' will not find this look.
            look.LookId = "DefaultTabLook"
            look.RightIconHeight = New WebControls.Unit(21.0R, WebControls.UnitType.Pixel)
            look.RightIconUrl = "tab_right_icon.gif"
            look.RightIconWidth = New WebControls.Unit(3.0R, WebControls.UnitType.Pixel)
            Return look
        End Function

        ''' <summary>
        ''' Builds the look for the selected tab. It has no hover settings, so hovering the current
        ''' tab does not change its appearance.
        ''' </summary>
        Private Function BuildSelectedTabLook() As ItemLook
            Dim look As New ItemLook()
            look.CssClass = "SelectedTab"
            look.LabelPaddingBottom = New WebControls.Unit(4.0R, WebControls.UnitType.Pixel)
            look.LabelPaddingLeft = New WebControls.Unit(10.0R, WebControls.UnitType.Pixel)
            look.LabelPaddingRight = New WebControls.Unit(10.0R, WebControls.UnitType.Pixel)
            ' Top padding is 4px here against 5px in the default look, so the selected label's
            ' vertical padding is 8px rather than 9px.
            look.LabelPaddingTop = New WebControls.Unit(4.0R, WebControls.UnitType.Pixel)
            look.LeftIconHeight = New WebControls.Unit(21.0R, WebControls.UnitType.Pixel)
            look.LeftIconUrl = "selected_tab_left_icon.gif"
            look.LeftIconWidth = New WebControls.Unit(3.0R, WebControls.UnitType.Pixel)
            look.LookId = "SelectedTabLook"
            look.RightIconHeight = New WebControls.Unit(21.0R, WebControls.UnitType.Pixel)
            look.RightIconUrl = "selected_tab_right_icon.gif"
            look.RightIconWidth = New WebControls.Unit(3.0R, WebControls.UnitType.Pixel)
            Return look
        End Function

        ''' <summary>
        ''' Registers the default look and the selected look in the strip's ItemLooks, where the
        ''' strip's look ID properties are resolved.
        ''' </summary>
        Private Sub BuildItemLooks(ByVal looks As ItemLookCollection)
            Dim defaultLook As ItemLook = BuildDefaultTabLook()
            looks.Add(defaultLook)
            Dim selectedLook As ItemLook = BuildSelectedTabLook()
            looks.Add(selectedLook)
        End Sub

        ''' <summary>
        ''' Creates the sender tab. Assigning it to TabStripTab1 before setting properties lets the
        ''' base class reach this same instance.
        ''' </summary>
        Private Function __BuildControlTabStripTab1() As TabStripTab
            Dim tab As New TabStripTab()
            TabStripTab1 = tab
            ' The skin is applied before the explicit properties are set, so the values set below
            ' override any skin value for the same property.
            tab.ApplyStyleSheetSkin(Me.Page)
            tab.ID = "TabStripTab1"
            tab.DefaultSubGroupTabSpacing = New WebControls.Unit(1.0R, WebControls.UnitType.Pixel)
            tab.SubGroupTabSpacing = New WebControls.Unit(1.0R, WebControls.UnitType.Pixel)
            tab.Text = "Blocked Sender List"
            Return tab
        End Function

        Private Function __BuildControlTabStripTab2() As TabStripTab
            Dim tab As New TabStripTab()
            TabStripTab2 = tab
            tab.ApplyStyleSheetSkin(Me.Page)
            tab.ID = "TabStripTab2"
            tab.DefaultSubGroupTabSpacing = New WebControls.Unit(1.0R, WebControls.UnitType.Pixel)
            tab.SubGroupTabSpacing = New WebControls.Unit(1.0R, WebControls.UnitType.Pixel)
            tab.Text = "Blocked Subject List"
            Return tab
        End Function

        ''' <summary>
        ''' The tabs are added with sender first and subject second, the same order BuildPageViews
        ''' uses for the page views.
        ''' </summary>
        Private Sub BuildTabs(ByVal tabs As TabStripTabCollection)
            Dim senderTab As TabStripTab = __BuildControlTabStripTab1()
            tabs.Add(senderTab)
            Dim phraseTab As TabStripTab = __BuildControlTabStripTab2()
            tabs.Add(phraseTab)
        End Sub

        ''' <summary>
        ''' Builds the strip. It is configured entirely by properties; the look strings refer to
        ''' LookIds registered through BuildItemLooks.
        ''' </summary>
        Private Function __BuildControlTabStrip1() As TabStrip
            Dim strip As New TabStrip()
            TabStrip1 = strip
            strip.ApplyStyleSheetSkin(Me.Page)
            strip.ID = "TabStrip1"
            strip.ClientTarget = ClientTargetLevel.Auto
            strip.CssClass = "TopGroup"
            strip.DefaultDisabledItemLookId = "DisabledTabLook"
            strip.DefaultGroupTabSpacing = New WebControls.Unit(1.0R, WebControls.UnitType.Pixel)
            ' "DefaultTabLook" and "SelectedTabLook" match the LookIds set in BuildDefaultTabLook
            ' and BuildSelectedTabLook.
            strip.DefaultItemLookId = "DefaultTabLook"
            strip.DefaultSelectedItemLookId = "SelectedTabLook"
            ' The icon URLs in the looks are bare file names, and this property supplies the
            ' folder under the application root where they are found.
            strip.ImagesBaseUrl = "~/library/images/"
            ' Ties the strip to the MultiPage by its ID; if "MultiPage1" is changed in
            ' __BuildControlMultiPage1, it must be changed here too.
            strip.MultiPageId = "MultiPage1"
            strip.ScrollDownLookId = "DefaultTabLook"
            strip.ScrollLeftLookId = "DefaultTabLook"
            strip.ScrollRightLookId = "DefaultTabLook"
            strip.ScrollUpLookId = "DefaultTabLook"
            strip.TopGroupTabSpacing = New WebControls.Unit(1.0R, WebControls.UnitType.Pixel)
            ' Looks are registered before the tabs are added; both fill collections owned by this
            ' strip instance.
            BuildItemLooks(strip.ItemLooks)
            BuildTabs(strip.Tabs)
            Return strip
        End Function

        ''' <summary>
        ''' Creates the welcome label at the top of the sender page, styled by the "SmallText" CSS
        ''' class.
        ''' </summary>
        Private Function __BuildControlSender_Welcome() As WebControls.Label
            Dim label As New WebControls.Label()
            Sender_Welcome = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "Sender_Welcome"
            label.CssClass = "SmallText"
            label.Text = "Label"
            Return label
        End Function

        Private Function __BuildControlSender_Prompt() As WebControls.Label
            Dim label As New WebControls.Label()
            Sender_Prompt = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "Sender_Prompt"
            label.CssClass = "SmallText"
            label.Font.Bold = True
            label.Text = "Label"
            Return label
        End Function

        Private Function __BuildControlSender_Example() As WebControls.Label
            Dim label As New WebControls.Label()
            Sender_Example = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "Sender_Example"
            label.CssClass = "SmallText"
            ' Setting Bold to False explicitly, after the skin has been applied, keeps the example
            ' label non-bold even if a skin makes labels bold.
            label.Font.Bold = False
            label.Text = "Label"
            Return label
        End Function

        Private Function __BuildControltxtSender() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            txtSender = textBox
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "txtSender"
            ' MaxLength limits input to 250 characters in the browser's text box; nothing here
            ' checks the length on the server.
            textBox.MaxLength = 250
            textBox.Width = New WebControls.Unit(312.0R, WebControls.UnitType.Pixel)
            Return textBox
        End Function

        Private Function __BuildControlbtnAddSender() As WebControls.Button
            Dim button As New WebControls.Button()
            btnAddSender = button
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "btnAddSender"
            button.Text = "Button"
            Return button
        End Function

        ''' <summary>
        ''' The list box is 100% wide, and the cell that holds it spans both table columns, so it is
        ''' as wide as the text box and button together.
        ''' </summary>
        Private Function __BuildControllstSenders() As WebControls.ListBox
            Dim listBox As New WebControls.ListBox()
            lstSenders = listBox
            listBox.ApplyStyleSheetSkin(Me.Page)
            listBox.ID = "lstSenders"
            listBox.Width = New WebControls.Unit(100.0R, WebControls.UnitType.Percentage)
            Return listBox
        End Function

        Private Function __BuildControlbtnDeleteSender() As WebControls.Button
            Dim button As New WebControls.Button()
            btnDeleteSender = button
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "btnDeleteSender"
            button.Text = "Button"
            Return button
        End Function

        ''' <summary>
        ''' Builds the sender page by appending literal markup and controls in document order
        ''' through IParserAccessor.
        ''' </summary>
        Private Function BuildSenderPageView() As PageView
            Dim view As New PageView()
            view.ApplyStyleSheetSkin(Me.Page)
            Dim parser As IParserAccessor = view
            ' Opening tags in one literal are closed by a later literal, so removing or reordering
            ' any piece produces unbalanced HTML.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <table border=""0"" cellspacing=""4"" style=""margin: 10px"" width=""350"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim welcomeLabel As WebControls.Label = __BuildControlSender_Welcome()
            parser.AddParsedSubObject(welcomeLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr style=""height: 4px;"">" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    &nbsp;" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim promptLabel As WebControls.Label = __BuildControlSender_Prompt()
            parser.AddParsedSubObject(promptLabel)
            ' The line break puts the example label below the prompt label, in the same table
            ' cell.
            parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                    "))
            Dim exampleLabel As WebControls.Label = __BuildControlSender_Example()
            parser.AddParsedSubObject(exampleLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"">" & vbCrLf & "                    "))
            Dim senderTextBox As WebControls.TextBox = __BuildControltxtSender()
            parser.AddParsedSubObject(senderTextBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td align=""center"">" & vbCrLf & "                    "))
            Dim addButton As WebControls.Button = __BuildControlbtnAddSender()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" colspan=""2"">" & vbCrLf & "                    "))
            Dim sendersList As WebControls.ListBox = __BuildControllstSenders()
            parser.AddParsedSubObject(sendersList)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" colspan=""2"" valign=""top"">" & vbCrLf & "                    "))
            Dim deleteButton As WebControls.Button = __BuildControlbtnDeleteSender()
            parser.AddParsedSubObject(deleteButton)
            ' Closes the last row and the table that the first literal opened.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    "))
            Return view
        End Function

        Private Function __BuildControlPhrase_Welcome() As WebControls.Label
            Dim label As New WebControls.Label()
            Phrase_Welcome = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "Phrase_Welcome"
            label.CssClass = "SmallText"
            label.Text = "Label"
            Return label
        End Function

        Private Function __BuildControlPhrase_Instruction() As WebControls.Label
            Dim label As New WebControls.Label()
            Phrase_Instruction = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "Phrase_Instruction"
            label.CssClass = "SmallText"
            label.Font.Bold = True
            label.Text = "Label"
            Return label
        End Function

        Private Function __BuildControltxtPhrase() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            txtPhrase = textBox
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "txtPhrase"
            textBox.MaxLength = 250
            textBox.Width = New WebControls.Unit(312.0R, WebControls.UnitType.Pixel)
            Return textBox
        End Function

        Private Function __BuildControlbtnAddPhrase() As WebControls.Button
            Dim button As New WebControls.Button()
            btnAddPhrase = button
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "btnAddPhrase"
            button.Text = "Button"
            Return button
        End Function

        Private Function __BuildControllstPhrases() As WebControls.ListBox
            Dim listBox As New WebControls.ListBox()
            lstPhrases = listBox
            listBox.ApplyStyleSheetSkin(Me.Page)
            listBox.ID = "lstPhrases"
            listBox.Width = New WebControls.Unit(100.0R, WebControls.UnitType.Percentage)
            Return listBox
        End Function

        Private Function __BuildControlbtnDeletePhrase() As WebControls.Button
            Dim button As New WebControls.Button()
            btnDeletePhrase = button
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "btnDeletePhrase"
            button.Text = "Button"
            Return button
        End Function

        ''' <summary>
        ''' Builds the subject page with the same table layout as the sender page, except for the
        ''' spacer row and the markup between the welcome and instruction labels.
        ''' </summary>
        Private Function BuildPhrasePageView() As PageView
            Dim view As New PageView()
            view.ApplyStyleSheetSkin(Me.Page)
            Dim parser As IParserAccessor = view
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <table border=""0"" cellspacing=""4"" style=""margin: 10px"" width=""350"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim welcomeLabel As WebControls.Label = __BuildControlPhrase_Welcome()
            parser.AddParsedSubObject(welcomeLabel)
            ' The markup between the two labels is read from the shared string resource, not from
            ' an inline string. Editing it means changing the resource, and it depends on
            ' SetStringResourcePointer having run first.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25073, 259, True))
            Dim instructionLabel As WebControls.Label = __BuildControlPhrase_Instruction()
            parser.AddParsedSubObject(instructionLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"">" & vbCrLf & "                    "))
            Dim phraseTextBox As WebControls.TextBox = __BuildControltxtPhrase()
            parser.AddParsedSubObject(phraseTextBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td align=""center"">" & vbCrLf & "                    "))
            Dim addButton As WebControls.Button = __BuildControlbtnAddPhrase()
            parser.AddParsedSubObject(addButton)
            ' The list cell here is aligned to the bottom, while the matching cell on the sender
            ' page has no vertical alignment.
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" colspan=""2"" valign=""bottom"">" & vbCrLf & "                    "))
            Dim phrasesList As WebControls.ListBox = __BuildControllstPhrases()
            parser.AddParsedSubObject(phrasesList)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""right"" colspan=""2"" valign=""top"">" & vbCrLf & "                    "))
            Dim deleteButton As WebControls.Button = __BuildControlbtnDeletePhrase()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    "))
            Return view
        End Function

        ''' <summary>
        ''' The page views are added in the same order as the tabs: sender view first, subject view
        ''' second.
        ''' </summary>
        Private Sub BuildPageViews(ByVal controls As ControlCollection)
            Dim senderView As PageView = BuildSenderPageView()
            controls.Add(senderView)
            Dim phraseView As PageView = BuildPhrasePageView()
            controls.Add(phraseView)
        End Sub

        ''' <summary>
        ''' Builds the container whose ID the strip's MultiPageId names; the two page views become
        ''' its child controls.
        ''' </summary>
        Private Function __BuildControlMultiPage1() As MultiPage
            Dim pages As New MultiPage()
            MultiPage1 = pages
            pages.ApplyStyleSheetSkin(Me.Page)
            ' Must stay equal to the strip's MultiPageId value, "MultiPage1".
            pages.ID = "MultiPage1"
            pages.ClientTarget = ClientTargetLevel.Auto
            pages.CssClass = "MultiPage"
            BuildPageViews(pages.Controls)
            Return pages
        End Function

        ''' <summary>
        ''' Creates the hidden field ViewUser. Unlike the other controls, no stylesheet skin is
        ''' applied to it. Only its ID is set here, and its value travels with the form on postback.
        ''' </summary>
        Private Function __BuildControlViewUser() As WebControls.HiddenField
            Dim hidden As New WebControls.HiddenField()
            ViewUser = hidden
            hidden.ID = "ViewUser"
            Return hidden
        End Function

        ''' <summary>
        ''' Adds the top-level children to the control in their render order: strip, page container,
        ''' hidden field, with line-break literals between them.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal ctrl As controls_blockedlist_ascx)
            Dim strip As TabStrip = __BuildControlTabStrip1()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(strip)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim pages As MultiPage = __BuildControlMultiPage1()
            parser.AddParsedSubObject(pages)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim hidden As WebControls.HiddenField = __BuildControlViewUser()
            parser.AddParsedSubObject(hidden)
            ' Six trailing line breaks are rendered after the hidden field.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Runs on every instance during initialization. The base initialization runs first, then
        ''' the resource pointer is set, and only then is the control tree built.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This call has to come before __BuildControlTree, because the resource-based literal
            ' in the subject page reads from this resource while it is being built.
            Me.SetStringResourcePointer(stringResource, 0)
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
