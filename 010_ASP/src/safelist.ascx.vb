Option Strict On

Imports System.Web
Imports System.Web.UI
Imports System.Text

Partial Class controls_safelist
    Inherits BaseControl
    Implements System.Web.UI.ICallbackEventHandler

    ''' <summary>
    ''' Set in Page_Load only when the parent is not a GenericWebPart, by looking up "Callback1"
    ''' among the parent's controls. Its ClientObjectId is written into the selectSite or selectUser
    ''' script.
    ''' </summary>
    Private MyCallback As ComponentArt.Web.UI.CallBack
    ''' <summary>
    ''' RaiseCallbackEvent writes this field and GetCallbackResult reads it. ASP.NET calls them in
    ''' that order within one callback request, so the field carries the reply between them. It
    ''' stays unset when no action branch matches.
    ''' </summary>
    Private _callbackResult As String

    ''' <summary>
    ''' Returns the string RaiseCallbackEvent stored. On the client it arrives as the newId argument
    ''' of the generated callbackUpdate function.
    ''' </summary>
    Public Function GetCallbackResult() As String _
    Implements System.Web.UI.ICallbackEventHandler.GetCallbackResult

        GetCallbackResult = _callbackResult

    End Function

    ''' <summary>
    ''' Whitelists a sender for CurrentOwner() with no id coming back. Page_Load calls it as
    ''' addSender on first load, once for each of the "domain" and "sender" query string values that
    ''' is present.
    ''' </summary>
    Private Sub AddSender(ByVal Sender As String)
        Dim WhiteListTA As New SpamCenterDSTableAdapters.WhiteListTableAdapter()

        WhiteListTA.addWhiteListSender(CurrentOwner(), Sender, Nothing)

    End Sub

    ''' <summary>
    ''' The client sends "action,guid,text". The split is capped at three parts, so text may itself
    ''' contain commas: "addPhrase,&lt;owner guid&gt;,buy now, cheap" gives parts(2) = "buy now,
    ''' cheap". A delete sends only "delete,&lt;row guid&gt;", which gives two parts.
    ''' </summary>
    Public Sub RaiseCallbackEvent(ByVal eventArgument As String) Implements System.Web.UI.ICallbackEventHandler.RaiseCallbackEvent
        Dim parts() As String = eventArgument.Split(New Char() {","c}, 3)
        Dim actionToTake As String = parts(0)

        ' Add actions run only when the GUID sent by the client equals this owner. A delete runs
        ' only when OwnsRow finds the row among this owner's entries. Otherwise nothing is written
        ' and no result is set.
        Dim ownerId As Guid = CurrentOwner()

        ' newId is handed to the adapter, and its value after the call is sent back to the client
        ' as the id of the new list option.
        Dim newId As Guid
        ' AndAlso means the GUID is parsed only when the action name matches. A malformed GUID
        ' throws FormatException. An argument with no comma throws IndexOutOfRangeException when
        ' parts(1) is read.
        If actionToTake = "addEmail" AndAlso New Guid(parts(1)) = ownerId Then
            Dim WhiteListTA = New SpamCenterDSTableAdapters.WhiteListTableAdapter()
            WhiteListTA.addWhiteListSender(New Guid(parts(1)), parts(2), newId)
            ' Reply "addEmail,<newId>". callbackUpdate looks for 'addEmail' and takes everything
            ' after the first comma as the value of the new option.
            _callbackResult = parts(0) + "," + newId.ToString()
        ElseIf actionToTake = "addPhrase" AndAlso New Guid(parts(1)) = ownerId Then
            Dim WhiteListTA = New SpamCenterDSTableAdapters.WhiteListTableAdapter()
            WhiteListTA.addWhiteListPhrase(New Guid(parts(1)), parts(2), newId)
            _callbackResult = parts(0) + "," + newId.ToString()
        ElseIf actionToTake = "delete" AndAlso OwnsRow(ownerId, New Guid(parts(1))) Then
            Dim WhiteListTA = New SpamCenterDSTableAdapters.WhiteListTableAdapter()
            WhiteListTA.DeleteRow(New Guid(parts(1)))
            ' Reply is just "delete". The client already removed the option before calling, so
            ' callbackUpdate has nothing more to do.
            _callbackResult = parts(0)
        End If
    End Sub

    ''' <summary>
    ''' Scans the owner's sender rows, then phrase rows, and returns True on the first id match.
    ''' Guid.Equals(Object) is True only when the boxed cell is a Guid with the same value.
    ''' </summary>
    Private Function OwnsRow(ByVal ownerId As Guid, ByVal rowId As Guid) As Boolean
        Dim Adp As New SpamCenterDSTableAdapters.WhiteListTableAdapter()
        For Each row As System.Data.DataRow In Adp.GetDataByUserSenders(ownerId).Rows
            If rowId.Equals(row("id")) Then Return True
        Next
        For Each row As System.Data.DataRow In Adp.GetDataByUserPhrases(ownerId).Rows
            If rowId.Equals(row("id")) Then Return True
        Next
        Return False
    End Function


    ''' <summary>
    ''' ViewUser holds the owner id that the add scripts send back. Under a path containing
    ''' "/admin/" (matched case-insensitively) it is SiteToShow, otherwise UserToShow.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Request.Url.AbsolutePath.ToLower().IndexOf("/admin/") > -1 Then
            ViewUser.Value = SiteToShow.ToString()
        Else
            ViewUser.Value = UserToShow.ToString()
        End If

        Dim csname As String
        csname = "AddRemoveScripts"
        Dim cstype As Type = Me.GetType()

        Dim cs As ClientScriptManager = Page.ClientScript

        ' Re-registered on every load so the tab strip renders client-side after each request.
        cs.RegisterStartupScript(cstype, "startup", TabStrip1.ClientObjectId + ".Render();", True)

        ' The block is keyed by control type and name, so only the first instance of this control
        ' on a page registers it. The ClientIDs embedded in the script belong to that instance.
        If Not cs.IsClientScriptBlockRegistered(cstype, csname) Then
            Dim cstext As New StringBuilder()
            cstext.Append("<script type=""text/javascript"">" & vbCrLf)
            cstext.Append("    function addSubject()" & vbCrLf)
            cstext.Append("    { " & vbCrLf)
            cstext.Append("    UseCallback(item, """");" & vbCrLf)
            cstext.Append("    } " & vbCrLf)
            cstext.Append(vbCrLf)
            ' addEmail sends nothing for an empty textbox. Otherwise it sends "addEmail,<ViewUser
            ' value>,<text>", matching the format RaiseCallbackEvent splits.
            cstext.Append("    function addEmail()" & vbCrLf)
            cstext.Append("    { " & vbCrLf)
            cstext.Append("    var txtEmail = document.getElementById('" + txtSender.ClientID + "');" & vbCrLf)
            cstext.Append("    if (txtEmail.value.length > 0)" & vbCrLf)
            cstext.Append("         { " & vbCrLf)
            cstext.Append("         var userId = document.getElementById('" + ViewUser.ClientID + "');" & vbCrLf)
            cstext.Append("         useCallback('addEmail,' + userId.value + ',' + txtEmail.value, """");" & vbCrLf)
            cstext.Append("         } " & vbCrLf)
            cstext.Append("    } " & vbCrLf)
            cstext.Append(vbCrLf)
            ' Sends one delete callback per selected option, using the option's value (the row
            ' id), and removes the option at once. The i-- re-examines the same index, because
            ' removing an option shifts the later ones down.
            cstext.Append("    function deleteEmail()" & vbCrLf)
            cstext.Append("    { " & vbCrLf)
            cstext.Append("    var lstSenders = document.getElementById('" + lstSenders.ClientID + "');" & vbCrLf)
            cstext.Append("    for ( var i=0; i < lstSenders.options.length; i++ )" & vbCrLf)
            cstext.Append("         { " & vbCrLf)
            cstext.Append("         if ( ( lstSenders.options[i].selected == true ) )" & vbCrLf)
            cstext.Append("             { " & vbCrLf)
            cstext.Append("             useCallback('delete,' + lstSenders.options[i].value, """");" & vbCrLf)
            cstext.Append("             lstSenders.options[i] = null;" & vbCrLf)
            cstext.Append("             i--;" & vbCrLf)
            cstext.Append("             } " & vbCrLf)
            cstext.Append("         } " & vbCrLf)
            cstext.Append("    } " & vbCrLf)
            cstext.Append(vbCrLf)
            cstext.Append("    function addPhrase()" & vbCrLf)
            cstext.Append("    { " & vbCrLf)
            cstext.Append("    var txtPhrase = document.getElementById('" + txtPhrase.ClientID + "');" & vbCrLf)
            cstext.Append("    if (txtPhrase.value.length > 0)" & vbCrLf)
            cstext.Append("         { " & vbCrLf)
            cstext.Append("         var userId = document.getElementById('" + ViewUser.ClientID + "');" & vbCrLf)
            cstext.Append("         useCallback('addPhrase,' + userId.value + ',' + txtPhrase.value, """");" & vbCrLf)
            cstext.Append("         } " & vbCrLf)
            cstext.Append("    } " & vbCrLf)
            cstext.Append(vbCrLf)
            cstext.Append("    function deletePhrase()" & vbCrLf)
            cstext.Append("    { " & vbCrLf)
            cstext.Append("    var lstPhrases = document.getElementById('" + lstPhrases.ClientID + "');" & vbCrLf)
            cstext.Append("    for ( var i=0; i < lstPhrases.options.length; i++ )" & vbCrLf)
            cstext.Append("         { " & vbCrLf)
            cstext.Append("         if ( ( lstPhrases.options[i].selected == true ) )" & vbCrLf)
            cstext.Append("             { " & vbCrLf)
            cstext.Append("             useCallback('delete,' + lstPhrases.options[i].value, """");" & vbCrLf)
            cstext.Append("             lstPhrases.options[i] = null;" & vbCrLf)
            cstext.Append("             i--;" & vbCrLf)
            cstext.Append("             } " & vbCrLf)
            cstext.Append("         } " & vbCrLf)
            cstext.Append("    } " & vbCrLf)
            cstext.Append(vbCrLf)
            ' Handles each server reply. For adds, the option text is taken from the textbox as it
            ' is when the reply arrives, and the textbox is then cleared. Editing the box while a
            ' request is in flight would therefore label the option with the edited text.
            cstext.Append("    function callbackUpdate(newId, context)" & vbCrLf)
            cstext.Append("    { " & vbCrLf)
            cstext.Append("    if (newId.indexOf('addEmail') > -1)" & vbCrLf)
            cstext.Append("         { " & vbCrLf)
            cstext.Append("         var id = newId.substring(newId.indexOf(',')+1, newId.length)" & vbCrLf)
            cstext.Append("         var oOption = document.createElement('OPTION');" & vbCrLf)
            cstext.Append("         var txtEmail = document.getElementById('" + txtSender.ClientID + "');" & vbCrLf)
            cstext.Append("         oOption.text=txtEmail.value;" & vbCrLf)
            cstext.Append("         oOption.value=id;" & vbCrLf)
            cstext.Append("         var lstSenders = document.getElementById('" + lstSenders.ClientID + "');" & vbCrLf)
            cstext.Append("         lstSenders.options.add(oOption);" & vbCrLf)
            cstext.Append("         txtEmail.value = '';" & vbCrLf)
            cstext.Append("         } " & vbCrLf)
            cstext.Append("    else if (newId.indexOf('addPhrase') > -1)" & vbCrLf)
            cstext.Append("         { " & vbCrLf)
            cstext.Append("         var id = newId.substring(newId.indexOf(',')+1, newId.length)" & vbCrLf)
            cstext.Append("         var oOption = document.createElement('OPTION');" & vbCrLf)
            cstext.Append("         var txtPhrase = document.getElementById('" + txtPhrase.ClientID + "');" & vbCrLf)
            cstext.Append("         oOption.text=txtPhrase.value;" & vbCrLf)
            cstext.Append("         oOption.value=id;" & vbCrLf)
            cstext.Append("         var lstPhrases = document.getElementById('" + lstPhrases.ClientID + "');" & vbCrLf)
            cstext.Append("         lstPhrases.options.add(oOption);" & vbCrLf)
            cstext.Append("         txtPhrase.value = '';" & vbCrLf)
            cstext.Append("         } " & vbCrLf)
            cstext.Append("    else if (newId.indexOf('delete') > -1)" & vbCrLf)
            cstext.Append("         { " & vbCrLf)
            cstext.Append("         return true;" & vbCrLf)
            cstext.Append("         } " & vbCrLf)
            cstext.Append("    } " & vbCrLf)
            cstext.Append(vbCrLf)
            cstext.Append("  </script>")
            cs.RegisterClientScriptBlock(cstype, csname, cstext.ToString(), False)
        End If

        ' When hosted as a web part, the external callback lookup and the select script are
        ' skipped, and MyCallback stays Nothing.
        If TypeOf Me.Parent Is System.Web.UI.WebControls.WebParts.GenericWebPart Then
        Else
            MyCallback = CType(Me.Parent.FindControl("Callback1"), ComponentArt.Web.UI.CallBack)

            csname = "CallbackScript"
            If Not cs.IsClientScriptBlockRegistered(cstype, csname) Then
                Dim cstext As New StringBuilder()
                cstext.Append("<script type=""text/javascript"">" & vbCrLf)
                ' Uses the same "/admin/" test as ViewUser, choosing between selectSite and
                ' selectUser. Either way, the chosen option's value is passed to the external
                ' callback control's Callback.
                If Request.Url.AbsolutePath.ToLower().IndexOf("/admin/") > -1 Then
                    cstext.Append("    function selectSite(param) " & vbCrLf)
                Else
                    cstext.Append("    function selectUser(param) " & vbCrLf)
                End If

                cstext.Append("    { " & vbCrLf)
                cstext.Append("    var userId = param.options[param.selectedIndex].value; " & vbCrLf)
                cstext.Append("      " + MyCallback.ClientObjectId + ".Callback(userId); " & vbCrLf)
                cstext.Append("    } " & vbCrLf)
                cstext.Append(vbCrLf)
                cstext.Append("  </script>")
                cs.RegisterClientScriptBlock(cstype, csname, cstext.ToString(), False)
            End If
        End If

        ' The generated client call sends arg to RaiseCallbackEvent and passes the reply, along
        ' with context, to callbackUpdate. useCallback wraps that call, and the generated add and
        ' delete functions call useCallback.
        Dim callbackRef As String = Page.ClientScript.GetCallbackEventReference(Me, "arg", "callbackUpdate", "context")
        Dim cbscript As String = "function useCallback(arg, context)" & _
                                 "{" & _
                                 callbackRef & ";" & _
                                 "}"
        cs.RegisterClientScriptBlock(Me.GetType(), "useCallback", cbscript, True)

        Load_Resources()

        ' Runs only on the first request: query string senders are added, then both lists are
        ' bound for CurrentOwner(). On postbacks the lists are not rebound here.
        If Not IsPostBack Then
            If Request.QueryString("domain") IsNot Nothing Then
                addSender(Request.QueryString("domain"))
            End If
            If Request.QueryString("sender") IsNot Nothing Then
                addSender(Request.QueryString("sender"))
            End If
            Update(CurrentOwner())
        End If
    End Sub

    ''' <summary>
    ''' Each button's onClick runs a generated client function and returns false, so a click starts
    ''' a callback instead of a postback. It also sets the localized texts.
    ''' </summary>
    Private Sub Load_Resources()
        btnAddPhrase.Attributes.Add("onClick", "addPhrase();return false;")
        btnAddPhrase.Text = Resources.WebAdmin.Add
        btnDeletePhrase.Attributes.Add("onClick", "deletePhrase();return false;")
        btnDeletePhrase.Text = Resources.WebAdmin.Remove
        Phrase_Welcome.Text = Resources.WebAdmin.SafeList_Phrase
        Phrase_Instruction.Text = Resources.WebAdmin.SafeList_Phrase_Instruction + ":"

        TabStrip1.Tabs(0).Text = Resources.WebAdmin.SafeList_Tab_SafeSender
        TabStrip1.Tabs(1).Text = Resources.WebAdmin.SafeList_Tab_SafePhrase

        ' Gives both phrase buttons the same width by copying it from the delete button.
        btnAddPhrase.Width = btnDeletePhrase.Width

        Sender_Welcome.Text = Resources.WebAdmin.SafeList_Sender
        Sender_Prompt.Text = Resources.WebAdmin.SafeList_Domain + ":"
        Sender_Example.Text = Resources.WebAdmin.SafeList_Example

        btnAddSender.Text = Resources.WebAdmin.Add
        btnAddSender.Attributes.Add("onClick", "addEmail();return false;")
        btnDeleteSender.Text = Resources.WebAdmin.Remove
        btnDeleteSender.Attributes.Add("onClick", "deleteEmail();return false;")
    End Sub

    ''' <summary>
    ''' Binds senders by their "target" column and phrases by their "phrase" column. Both lists use
    ''' "id" as the option value, which is what the delete script sends and OwnsRow checks. Any
    ''' UserId may be passed in; Page_Load uses CurrentOwner().
    ''' </summary>
    Public Sub Update(ByVal UserId As Guid)
        Dim Adp As New SpamCenterDSTableAdapters.WhiteListTableAdapter()
        Dim Tbl As New SpamCenterDS.WhiteListDataTable()

        Tbl = Adp.GetDataByUserSenders(UserId)
        lstSenders.DataSource = Tbl
        lstSenders.DataTextField = "target"
        lstSenders.DataValueField = "id"
        lstSenders.DataBind()

        Dim Tbl2 As New SpamCenterDS.WhiteListDataTable()

        Tbl2 = Adp.GetDataByUserPhrases(UserId)
        lstPhrases.DataSource = Tbl2
        lstPhrases.DataTextField = "phrase"
        lstPhrases.DataValueField = "id"
        lstPhrases.DataBind()
    End Sub

End Class
