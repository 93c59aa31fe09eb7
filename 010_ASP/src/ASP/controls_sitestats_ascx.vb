' Builds the site statistics user control as a four-row, two-column HTML table whose cells hold
' eight Label controls. FrameworkInitialize attaches the shared string resource and then calls
' __BuildControlTree. That method interleaves LiteralControl markup with labels made by one
' builder method each. Every builder stores its label in an inherited field before returning, so
' the base class can reach lblToday, txtToday and the rest. The shared resource is loaded once, by
' the first instance created, and reused afterwards.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class controls_sitestats_ascx
        Inherits Global.controls_sitestats

        ''' <summary>
        ''' Shared by all instances: set to True after the first constructor reads the string
        ''' resource, so later constructors skip the read.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        Public Sub New()
            MyBase.New()
            ' Identifies the markup file this control is built from, relative to the application
            ' root.
            Me.AppRelativeVirtualPath = "~/controls/sitestats.ascx"
            If Not controls_sitestats_ascx.__initialized Then
                controls_sitestats_ascx.__stringResource = Me.ReadStringResource()
                controls_sitestats_ascx.__initialized = True
            End If
        End Sub

        ''' <summary>
        ''' False disables automatic wiring of handlers by method name, so any Load handling in the
        ''' base class needs a Handles clause to run.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Each builder keeps the same order: create the Label, assign the inherited field, apply
        ''' the page's stylesheet theme skin, then set the ID. Code that looks a label up by its ID
        ''' string breaks if the ID changes.
        ''' </summary>
        Private Function __BuildControllblToday() As Global.System.Web.UI.WebControls.Label
            Dim control As New Global.System.Web.UI.WebControls.Label()
            Me.lblToday = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "lblToday"
            Return control
        End Function

        ''' <summary>
        ''' Value label paired with lblToday; it lands in the right-aligned cell of the first row.
        ''' </summary>
        Private Function __BuildControltxtToday() As Global.System.Web.UI.WebControls.Label
            Dim control As New Global.System.Web.UI.WebControls.Label()
            Me.txtToday = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "txtToday"
            Return control
        End Function

        Private Function __BuildControllblTotal() As Global.System.Web.UI.WebControls.Label
            Dim control As New Global.System.Web.UI.WebControls.Label()
            Me.lblTotal = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "lblTotal"
            Return control
        End Function

        Private Function __BuildControltxtTotal() As Global.System.Web.UI.WebControls.Label
            Dim control As New Global.System.Web.UI.WebControls.Label()
            Me.txtTotal = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "txtTotal"
            Return control
        End Function

        Private Function __BuildControllblDeleted() As Global.System.Web.UI.WebControls.Label
            Dim control As New Global.System.Web.UI.WebControls.Label()
            Me.lblDeleted = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "lblDeleted"
            Return control
        End Function

        Private Function __BuildControltxtDeleted() As Global.System.Web.UI.WebControls.Label
            Dim control As New Global.System.Web.UI.WebControls.Label()
            Me.txtDeleted = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "txtDeleted"
            Return control
        End Function

        Private Function __BuildControllblReleased() As Global.System.Web.UI.WebControls.Label
            Dim control As New Global.System.Web.UI.WebControls.Label()
            Me.lblReleased = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "lblReleased"
            Return control
        End Function

        Private Function __BuildControltxtReleased() As Global.System.Web.UI.WebControls.Label
            Dim control As New Global.System.Web.UI.WebControls.Label()
            Me.txtReleased = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "txtReleased"
            Return control
        End Function

        ''' <summary>
        ''' Child order is render order, so each literal must close the previous cell and open the
        ''' next. For example, the first literal opens the table, the first row and its first cell,
        ''' and lblToday follows. The second literal then closes that cell and opens the
        ''' right-aligned one for txtToday.
        ''' </summary>
        Private Sub __BuildControlTree(ByVal __ctrl As controls_sitestats_ascx)
            Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "<table border=""0"" cellpadding=""0"" cellspacing=""5"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim todayLabel As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblToday()
            parser.AddParsedSubObject(todayLabel)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "       </td>" & vbCrLf & "        <td align=""right"">" & vbCrLf & "            "))
            Dim todayValue As Global.System.Web.UI.WebControls.Label = Me.__BuildControltxtToday()
            parser.AddParsedSubObject(todayValue)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim totalLabel As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblTotal()
            parser.AddParsedSubObject(totalLabel)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td align=""right"">" & vbCrLf & "            "))
            Dim totalValue As Global.System.Web.UI.WebControls.Label = Me.__BuildControltxtTotal()
            parser.AddParsedSubObject(totalValue)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim deletedLabel As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblDeleted()
            parser.AddParsedSubObject(deletedLabel)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td align=""right"">" & vbCrLf & "            "))
            Dim deletedValue As Global.System.Web.UI.WebControls.Label = Me.__BuildControltxtDeleted()
            parser.AddParsedSubObject(deletedValue)
            ' The fourth row's left cell is the only one with 20px right padding, which widens the
            ' gap between lblReleased and its value.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td style=""padding-right: 20px;"">" & vbCrLf & "            "))
            Dim releasedLabel As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblReleased()
            parser.AddParsedSubObject(releasedLabel)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td align=""right"">" & vbCrLf & "            "))
            Dim releasedValue As Global.System.Web.UI.WebControls.Label = Me.__BuildControltxtReleased()
            parser.AddParsedSubObject(releasedValue)
            ' The last literal closes the fourth row and the table. Removing a row means removing
            ' its two labels together with the matching literals.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The constructor runs before FrameworkInitialize, so the shared field is already
            ' filled when this instance is pointed at it.
            Me.SetStringResourcePointer(controls_sitestats_ascx.__stringResource, 0)
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
