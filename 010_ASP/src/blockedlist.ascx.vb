Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports SpamCenter.Common
Imports System.DirectoryServices
Imports System.DirectoryServices.Protocols
Imports Welrarel.Email
Imports System.Text

Partial Class controls_blockedlist
    Inherits BaseControl
    Implements ICallbackEventHandler
    ''' <summary>
    ''' ComponentArt callback found in the parent control at load time; its client object id goes
    ''' into the user or site picker script, so a parent without "Callback1" leaves this Nothing.
    ''' </summary>
    Dim MyCallback As ComponentArt.Web.UI.CallBack
    ' member variables used to hold the event handler result
    Dim _callbackResult As String ' store the result in your own structure

    ''' <summary>
    ''' ASP.NET calls RaiseCallbackEvent first and then this method for the same client callback, so
    ''' it returns whatever the command branch just stored.
    ''' </summary>
    Public Function GetCallbackResult() As String Implements System.Web.UI.ICallbackEventHandler.GetCallbackResult
        Return _callbackResult
    End Function
    ''' <summary>
    ''' Handles the client callbacks built in Page_Load; the first comma-separated field picks the
    ''' command, and the string stored in _callbackResult is passed back to the client-side
    ''' callbackUpdate function.
    ''' </summary>
    Public Sub RaiseCallbackEvent(ByVal eventArgument As String) Implements System.Web.UI.ICallbackEventHandler.RaiseCallbackEvent


        ' The limit of 3 keeps any commas inside the typed value: "addPhrase,abc,buy now, cheap"
        ' gives args(2) = "buy now, cheap". A delete argument such as "delete,<guid>" gives only
        ' two fields.
        Dim args As String() = eventArgument.Split(New Char() {","c}, 3)
        Select Case args(0)
            Case "addEmail"   'Add the sender to the block list
                Dim daBlockedSender As New SpamCenterDSTableAdapters.BlackListTableAdapter
                Dim BlockedSenderId As Guid
                ' The new row's key comes back through the ByRef Guid. The row is stored under
                ' CurrentOwner(); the user id sent in args(1) is not read here.
                daBlockedSender.addBlackListSender(CurrentOwner(), args(2), BlockedSenderId)
                ' Sends "addEmail,<guid>" back so callbackUpdate can use the new id as the value
                ' of the list option it adds.
                _callbackResult = args(0) & "," & BlockedSenderId.ToString
            Case "addPhrase"   'Add the phrase to the block list
                Dim daBlockedPhrase As New SpamCenterDSTableAdapters.BlackListTableAdapter
                Dim BlockedPhraseId As Guid
                ' Same as the sender branch, but stored as a phrase entry. The reply starts with
                ' "addPhrase" so the client puts the new option in the phrase list.
                daBlockedPhrase.addBlackListPhrase(CurrentOwner(), args(2), BlockedPhraseId)
                _callbackResult = args(0) & "," & BlockedPhraseId.ToString

            Case "delete"
                Dim daBlackList As New SpamCenterDSTableAdapters.BlackListTableAdapter
                ' Deletes the row only when its id belongs to the current owner's senders or
                ' phrases; an id that is not found is ignored and still gets the same reply. A
                ' malformed id makes the Guid constructor throw.
                If OwnsEntry(New Guid(args(1))) Then daBlackList.DeleteRow(New Guid(args(1)))
                ' The reply is just the command name; callbackUpdate matches "delete" and changes
                ' nothing, because the client script has already removed the option.
                _callbackResult = args(0)

            ' Any other command leaves _callbackResult as it already was.
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Adds a blocked sender for the current owner outside a callback; the new id is not used.
    ''' </summary>
    Private Sub AddSender(ByVal Sender As String)
        Dim daBlockList As New SpamCenterDSTableAdapters.BlackListTableAdapter
        Dim BlockedSenderId As Guid
        daBlockList.addBlackListSender(CurrentOwner(), Sender, BlockedSenderId)
    End Sub

    ''' <summary>
    ''' Loads both the sender rows and the phrase rows of the current owner and reports whether any
    ''' row's id equals entryId, so both lists share the same delete check.
    ''' </summary>
    Private Function OwnsEntry(ByVal entryId As Guid) As Boolean
        Dim da As New SpamCenterDSTableAdapters.BlackListTableAdapter
        Dim owner As Guid = CurrentOwner()
        For Each table As System.Data.DataTable In New System.Data.DataTable() {da.GetDataByUserSenders(owner), da.GetDataByUserPhrases(owner)}
            For Each row As System.Data.DataRow In table.Rows
                If entryId.Equals(row("id")) Then Return True
            Next
        Next
        Return False
    End Function

    ''' <summary>
    ''' Decides which id the client scripts see, registers the add, remove and callback scripts,
    ''' sets the button text and, on the first request only, adds any sender given in the query
    ''' string before binding both lists.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        'Check Page we are on to find out who we want to see.
        If Request.Url.AbsolutePath.ToLower.IndexOf("/admin/") > -1 Then
            ' On admin pages the hidden ViewUser field holds the site id, elsewhere the user id.
            ' The add scripts send this value as the second callback field.
            ViewUser.Value = SiteToShow.ToString
        Else
            ViewUser.Value = UserToShow.ToString
        End If

        Dim cs As ClientScriptManager = Page.ClientScript

        Dim cbReference As String
        ' Renders the tab strip on the client once the page has loaded; the key stops a second
        ' registration for this control type.
        cs.RegisterStartupScript(Me.GetType, "startup", TabStrip1.ClientObjectId & ".Render();", True)
        ' The block is registered once per control type, so its functions use the client ids of
        ' the instance that registered it first.
        If Not (cs.IsClientScriptBlockRegistered(Me.GetType, "AddRemoveScripts")) Then
            Dim jScriptString As New StringBuilder
            jScriptString.Append("<script type=""text/javascript"">" + Constants.vbCrLf)

            jScriptString.Append("    function addSubject()" + Constants.vbCrLf)
            jScriptString.Append("    { " + Constants.vbCrLf)
            ' Calls UseCallback with a capital U, while the function registered below is
            ' useCallback.
            jScriptString.Append("    UseCallback(item, """");" + Constants.vbCrLf)
            jScriptString.Append("    } " + Constants.vbCrLf + Constants.vbCrLf)  'End function    

            'Adds an email to the senders list
            jScriptString.Append("    function addEmail()" + Constants.vbCrLf)
            jScriptString.Append("    { " + Constants.vbCrLf)
            jScriptString.Append("    var txtEmail = document.getElementById('" & txtSender.ClientID & "');" + Constants.vbCrLf)
            ' An empty text box sends nothing to the server.
            jScriptString.Append("    if (txtEmail.value.length > 0)" + Constants.vbCrLf)
            jScriptString.Append("         { " + Constants.vbCrLf)
            jScriptString.Append("         var userId = document.getElementById('" & ViewUser.ClientID & "');" + Constants.vbCrLf)
            ' Builds "addEmail,<viewUser>,<typed text>". The text is not escaped, and the server's
            ' split limit keeps any commas in it.
            jScriptString.Append("         useCallback('addEmail,' + userId.value + ',' + txtEmail.value, """");" + Constants.vbCrLf)
            jScriptString.Append("         } " + Constants.vbCrLf)
            jScriptString.Append("    } " + Constants.vbCrLf + Constants.vbCrLf)  'End function

            'Removes all of the selected items from the sender list
            jScriptString.Append("    function deleteEmail()" + Constants.vbCrLf)
            jScriptString.Append("    { " + Constants.vbCrLf)
            jScriptString.Append("    var lstSenders = document.getElementById('" & lstSenders.ClientID & "');" + Constants.vbCrLf)
            ' Walks the options from the end because setting options[i] to null shifts every later
            ' option down one index; a forward loop would skip the option after each one removed.
            jScriptString.Append("    for ( var i=lstSenders.options.length-1; i >= 0; i-- )" + Constants.vbCrLf)
            jScriptString.Append("         { " + Constants.vbCrLf)
            jScriptString.Append("         if ( ( lstSenders.options[i].selected == true ) )" + Constants.vbCrLf)
            jScriptString.Append("             { " + Constants.vbCrLf)
            ' One callback per selected option, each carrying the row id stored as that option's
            ' value by Update or callbackUpdate.
            jScriptString.Append("             useCallback('delete,' + lstSenders.options[i].value, """");" + Constants.vbCrLf)
            jScriptString.Append("             lstSenders.options[i] = null;" + Constants.vbCrLf)
            jScriptString.Append("             } " + Constants.vbCrLf)
            jScriptString.Append("         } " + Constants.vbCrLf)
            jScriptString.Append("    } " + Constants.vbCrLf + Constants.vbCrLf)  'End function

            'Add a phrase to the phrase list
            jScriptString.Append("    function addPhrase()" + Constants.vbCrLf)
            jScriptString.Append("    { " + Constants.vbCrLf)
            jScriptString.Append("    var txtPhrase = document.getElementById('" & txtPhrase.ClientID & "');" + Constants.vbCrLf)
            jScriptString.Append("    if (txtPhrase.value.length > 0)" + Constants.vbCrLf)
            jScriptString.Append("         { " + Constants.vbCrLf)
            jScriptString.Append("         var userId = document.getElementById('" & ViewUser.ClientID & "');" + Constants.vbCrLf)
            ' Same format as addEmail, with the command "addPhrase".
            jScriptString.Append("         useCallback('addPhrase,' + userId.value + ',' + txtPhrase.value, """");" + Constants.vbCrLf)
            jScriptString.Append("         } " + Constants.vbCrLf)
            jScriptString.Append("    } " + Constants.vbCrLf + Constants.vbCrLf)  'End function

            'Removes all of the selected items from the phrase list
            jScriptString.Append("    function deletePhrase()" + Constants.vbCrLf)
            jScriptString.Append("    { " + Constants.vbCrLf)
            jScriptString.Append("    var lstPhrases = document.getElementById('" & lstPhrases.ClientID & "');" + Constants.vbCrLf)
            ' Walks backwards for the same reason as deleteEmail.
            jScriptString.Append("    for ( var i=lstPhrases.options.length-1; i >= 0; i-- )" + Constants.vbCrLf)
            jScriptString.Append("         { " + Constants.vbCrLf)
            jScriptString.Append("         if ( ( lstPhrases.options[i].selected == true ) )" + Constants.vbCrLf)
            jScriptString.Append("             { " + Constants.vbCrLf)
            jScriptString.Append("             useCallback('delete,' + lstPhrases.options[i].value, """");" + Constants.vbCrLf)
            jScriptString.Append("             lstPhrases.options[i] = null;" + Constants.vbCrLf)
            jScriptString.Append("             } " + Constants.vbCrLf)
            jScriptString.Append("         } " + Constants.vbCrLf)
            jScriptString.Append("    } " + Constants.vbCrLf + Constants.vbCrLf)  'End function

            'Updates the lists after the server has handled a callback
            jScriptString.Append("    function callbackUpdate(newId, context)" + Constants.vbCrLf)
            jScriptString.Append("    { " + Constants.vbCrLf)
            ' Matches the first word of the server reply. A reply of "addEmail,3f2a..." gives id
            ' "3f2a...", the text after the first comma.
            jScriptString.Append("    if (newId.indexOf('addEmail') > -1)" + Constants.vbCrLf)
            jScriptString.Append("         { " + Constants.vbCrLf)
            jScriptString.Append("         var id = newId.substring(newId.indexOf(',')+1, newId.length)" + Constants.vbCrLf)
            jScriptString.Append("         var oOption = document.createElement('OPTION');" + Constants.vbCrLf)
            jScriptString.Append("         var txtEmail = document.getElementById('" & txtSender.ClientID & "');" + Constants.vbCrLf)
            ' The option text is read from the text box when the reply arrives, then the box is
            ' cleared.
            jScriptString.Append("         oOption.text=txtEmail.value;" + Constants.vbCrLf)
            jScriptString.Append("         oOption.value=id;" + Constants.vbCrLf)
            jScriptString.Append("         var lstSenders = document.getElementById('" & lstSenders.ClientID & "');" + Constants.vbCrLf)
            jScriptString.Append("         lstSenders.options.add(oOption);" + Constants.vbCrLf)
            jScriptString.Append("         txtEmail.value = '';" + Constants.vbCrLf)
            jScriptString.Append("         } " + Constants.vbCrLf)
            jScriptString.Append("    else if (newId.indexOf('addPhrase') > -1)" + Constants.vbCrLf)
            jScriptString.Append("         { " + Constants.vbCrLf)
            ' Same parsing as the sender branch; the reply holds a single comma, so everything
            ' after it is the Guid.
            jScriptString.Append("         var id = newId.substring(newId.indexOf(',')+1, newId.length)" + Constants.vbCrLf)
            jScriptString.Append("         var oOption = document.createElement('OPTION');" + Constants.vbCrLf)
            jScriptString.Append("         var txtPhrase = document.getElementById('" & txtPhrase.ClientID & "');" + Constants.vbCrLf)
            jScriptString.Append("         oOption.text=txtPhrase.value;" + Constants.vbCrLf)
            jScriptString.Append("         oOption.value=id;" + Constants.vbCrLf)
            jScriptString.Append("         var lstPhrases = document.getElementById('" & lstPhrases.ClientID & "');" + Constants.vbCrLf)
            jScriptString.Append("         lstPhrases.options.add(oOption);" + Constants.vbCrLf)
            jScriptString.Append("         txtPhrase.value = '';" + Constants.vbCrLf)
            jScriptString.Append("         } " + Constants.vbCrLf)
            ' Delete replies need no work here, since the options were removed before the callback
            ' returned.
            jScriptString.Append("    else if (newId.indexOf('delete') > -1)" + Constants.vbCrLf)
            jScriptString.Append("         { " + Constants.vbCrLf)
            jScriptString.Append("         return true;" + Constants.vbCrLf)
            jScriptString.Append("         } " + Constants.vbCrLf)
            jScriptString.Append("    } " + Constants.vbCrLf + Constants.vbCrLf)


            jScriptString.Append("  </script>")

            cs.RegisterClientScriptBlock(Me.GetType, "AddRemoveScripts", jScriptString.ToString, False)
        End If

        'Check to see if control is hosted within a webpart
        If TypeOf Parent Is WebParts.GenericWebPart Then

        Else
            ' DirectCast throws if "Callback1" exists but is not a ComponentArt CallBack.
            MyCallback = DirectCast(Me.Parent.FindControl("Callback1"), ComponentArt.Web.UI.CallBack)

            If Not (cs.IsClientScriptBlockRegistered(Me.GetType, "CallbackScript")) Then

                'Render script block to select a different user to view.
                Dim jScriptStringCB As New StringBuilder
                jScriptStringCB.Append("<script type=""text/javascript"">" + Constants.vbCrLf)
                ' The admin page's picker calls selectSite and the user page's picker calls
                ' selectUser; both do the same thing with the chosen value.
                If Request.Url.AbsolutePath.ToLower.IndexOf("/admin/") > -1 Then
                    jScriptStringCB.Append("    function selectSite(param) " + Constants.vbCrLf)
                Else
                    jScriptStringCB.Append("    function selectUser(param) " + Constants.vbCrLf)
                End If

                jScriptStringCB.Append("    { " + Constants.vbCrLf)
                jScriptStringCB.Append("    var userId = param.options[param.selectedIndex].value; " + Constants.vbCrLf)
                ' Passes the chosen option's value to the parent's ComponentArt callback, which
                ' loads the view for that user or site.
                jScriptStringCB.Append("      " & MyCallback.ClientObjectId & ".Callback(userId); " + Constants.vbCrLf)
                jScriptStringCB.Append("    } " + Constants.vbCrLf + Constants.vbCrLf)

                jScriptStringCB.Append("  </script>")

                cs.RegisterClientScriptBlock(Me.GetType, "CallbackScript", jScriptStringCB.ToString, False)

            End If
        End If

        'get reference to client-side script to do the callback
        cbReference = Page.ClientScript.GetCallbackEventReference(Me, "arg", "callbackUpdate", "context")

        'script to call server from client. Used by addEmail, deleteEmail, addPhrase, deletePhrase
        Dim callbackScript As String
        ' Wraps the framework's callback reference. The parameter names must stay "arg" and
        ' "context" because GetCallbackEventReference was given those names, and callbackUpdate
        ' receives the result.
        callbackScript = "function useCallback(arg, context){" & cbReference & ";}"

        'register script with client Page
        cs.RegisterClientScriptBlock(Me.GetType, "useCallback", callbackScript, True)

        ' Button text and click handlers are set on every request, postbacks included.
        Load_Resources()
        If Not IsPostBack Then
            If Request.QueryString("domain") IsNot Nothing Then
                ' A "domain" or "sender" query value is added as a blocked sender before the lists
                ' are bound, so it appears in the first rendering.
                AddSender(Request.QueryString("domain"))
            End If

            If Request.QueryString("sender") IsNot Nothing Then
                AddSender(Request.QueryString("sender"))
            End If


            ' Binds the lists for CurrentOwner(), which may differ from the id put in ViewUser
            ' above.
            Update(CurrentOwner())


        End If

    End Sub

    Private Sub Load_Resources()
        'Blocked Phrases
        btnAddPhrase.Attributes.Add("onClick", "addPhrase();return false;")
        ' Returning false from onClick stops the button from posting back, so the change reaches
        ' the server only through the callback.
        btnAddPhrase.Text = Resources.WebAdmin.Add
        btnDeletePhrase.Attributes.Add("onClick", "deletePhrase();return false;")
        btnDeletePhrase.Text = Resources.WebAdmin.Remove
        Phrase_Welcome.Text = Resources.WebAdmin.BlockList_Phrase
        ' The instruction and sender labels reuse SafeList resource strings.
        Phrase_Instruction.Text = Resources.WebAdmin.SafeList_Phrase_Instruction & ":"
        ' Tab 0 holds senders and tab 1 holds phrases, so the tab strip needs at least two tabs.
        TabStrip1.Tabs(0).Text = Resources.WebAdmin.BlockList_Tab_BlockedSender
        TabStrip1.Tabs(1).Text = Resources.WebAdmin.BlockList_Tab_BlockedPhrase
        ' Gives the Add button the same width as the Remove button.
        btnAddPhrase.Width = btnDeletePhrase.Width

        'Blocked Sender
        Sender_Welcome.Text = Resources.WebAdmin.BlockList_Sender
        Sender_Prompt.Text = Resources.WebAdmin.SafeList_Domain & ":"
        Sender_Example.Text = Resources.WebAdmin.SafeList_Example
        btnAddSender.Text = Resources.WebAdmin.Add
        btnAddSender.Attributes.Add("onClick", "addEmail();return false;")
        btnDeleteSender.Text = Resources.WebAdmin.Remove
        btnDeleteSender.Attributes.Add("onClick", "deleteEmail();return false;")

    End Sub

    ''' <summary>
    ''' Fills both list boxes from the black list for the given id. The row id becomes each option's
    ''' value, which the delete scripts send back.
    ''' </summary>
    Public Sub Update(ByVal UserId As Guid)
        Dim daBlockedSender As New SpamCenterDSTableAdapters.BlackListTableAdapter
        Dim sender_table As New SpamCenterDS.BlackListDataTable

        'Populate the Listboxes
        sender_table = daBlockedSender.GetDataByUserSenders(UserId)
        lstSenders.DataSource = sender_table
        ' Sender rows show their "target" column, while phrase rows below show "phrase".
        lstSenders.DataTextField = "target"
        lstSenders.DataValueField = "id"
        lstSenders.DataBind()

        Dim daBlockedPhrase As New SpamCenterDSTableAdapters.BlackListTableAdapter
        Dim phrase_table As New SpamCenterDS.BlackListDataTable
        phrase_table = daBlockedPhrase.GetDataByUserPhrases(UserId)
        lstPhrases.DataSource = phrase_table
        lstPhrases.DataTextField = "phrase"
        lstPhrases.DataValueField = "id"
        lstPhrases.DataBind()

    End Sub

End Class
