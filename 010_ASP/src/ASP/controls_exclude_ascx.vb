' Builds the fixed layout of the exclude user control. It is an HTML table whose literal markup
' surrounds a description label, an e-mail text box with an add button, a ten-row list box with a
' remove button, and a hidden bold result label. FrameworkInitialize runs the base initialization,
' sets the shared string resource pointer, then calls __BuildControlTree. That method creates each
' child through its own builder function and appends it in page order. Each builder stores the new
' control in the matching field of the base class, so the event handlers in controls_exclude can
' reach it.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <Global.System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class controls_exclude_ascx
        Inherits Global.controls_exclude

        ''' <summary>
        ''' Shared by all instances, so the string resource is read once, by the first instance
        ''' constructed, and reused by every later one.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/controls/exclude.ascx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Returning False stops Page_Load from being wired by name; the code-behind attaches it
        ''' explicitly with Handles Me.Load instead.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Each builder applies the page's stylesheet skin first, so the explicit property values
        ''' set after it take precedence over any skin values.
        ''' </summary>
        Private Function __BuildControlDescription() As Label
            Dim ctrl As New Label()
            Description = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "Description"
            ctrl.CssClass = "SmallText"
            Return ctrl
        End Function

        Private Function __BuildControltxtEmail() As TextBox
            Dim ctrl As New TextBox()
            txtEmail = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "txtEmail"
            ' Rendered as the input's maxlength, this limits typed e-mail addresses to 250
            ' characters in the browser.
            ctrl.MaxLength = 250
            ctrl.Width = New Unit(312.0, UnitType.Pixel)
            Return ctrl
        End Function

        Private Function __BuildControlbtnAdd() As Button
            Dim ctrl As New Button()
            btnAdd = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "btnAdd"
            Return ctrl
        End Function

        Private Function __BuildControllstExcluded() As ListBox
            Dim ctrl As New ListBox()
            lstExcluded = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "lstExcluded"
            ctrl.Width = New Unit(100.0, UnitType.Percentage)
            ' Ten rows is only the starting height; Update resizes Rows to the item count plus
            ' two, capped at ten.
            ctrl.Rows = 10
            Return ctrl
        End Function

        Private Function __BuildControlbtnRemove() As Button
            Dim ctrl As New Button()
            btnRemove = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "btnRemove"
            Return ctrl
        End Function

        Private Function __BuildControlResult() As Label
            Dim ctrl As New Label()
            Result = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "Result"
            ' Kept hidden until an add or remove handler makes it visible to report the outcome.
            ctrl.Visible = False
            ctrl.CssClass = "SmallText"
            ctrl.Font.Bold = True
            Return ctrl
        End Function

        ''' <summary>
        ''' The order of the AddParsedSubObject calls is the render order. Each literal fragment
        ''' closes the previous table cell and opens the one for the next control, so reordering or
        ''' dropping a call would break the table markup.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As controls_exclude_ascx)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<table width=""400"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""left"" colspan=""2"">" & vbCrLf & "            "))
            Dim descriptionLabel As Label = __BuildControlDescription()
            parser.AddParsedSubObject(descriptionLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td colspan=""2"" style=""height: 16px;"">" & vbCrLf & "            " & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""left"">" & vbCrLf & "            "))
            Dim emailBox As TextBox = __BuildControltxtEmail()
            parser.AddParsedSubObject(emailBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td align=""center"">" & vbCrLf & "            "))
            Dim addButton As Button = __BuildControlbtnAdd()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""right"" colspan=""2"">" & vbCrLf & "            "))
            Dim excludedList As ListBox = __BuildControllstExcluded()
            parser.AddParsedSubObject(excludedList)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""right"" colspan=""2"">"))
            Dim removeButton As Button = __BuildControlbtnRemove()
            parser.AddParsedSubObject(removeButton)
            parser.AddParsedSubObject(New LiteralControl("            " & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td style=""padding-left: 40px"" colspan=""2"">" & vbCrLf & "            "))
            Dim resultLabel As Label = __BuildControlResult()
            parser.AddParsedSubObject(resultLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & vbCrLf & "</table>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Base initialization runs first, and the string resource pointer is set before the
        ''' control tree is built.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
