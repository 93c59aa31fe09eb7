Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Security.Principal
Imports System.Web.Security
Imports Welrarel

<WebService(Namespace:="http://welrarel.com/")> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<WebServiceBinding(ConformsTo:=WsiProfiles.BasicProfile1_1)> _
Public Class WebService
    Inherits System.Web.Services.WebService
    ''' <summary>
    ''' GetUserId returns Guid.Empty for unknown users, and comparing a Guid with Nothing compares
    ''' it with Guid.Empty, so an unknown address returns Nothing instead of a table.
    ''' </summary>
    <WebMethod()> _
    Public Function GetMessages(ByVal Email As String) As SpamCenterDS.GetSiteMessagesDataTable
        Dim UserId As Guid = GetUserId(Email)
        If UserId <> Nothing Then
            Dim taSiteMessages As New SpamCenterDSTableAdapters.GetSiteMessagesTableAdapter
            Return taSiteMessages.GetDataByUserID(UserId)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Marks the message as deleted instead of removing the row; True means only that the update
    ''' raised no exception, not that a row matched, and any exception gives False.
    ''' </summary>
    <WebMethod()> _
    Public Function DeleteMessage(ByVal MessageId As Guid) As Boolean
        Try
            Dim taMessages As New SpamCenterDSTableAdapters.MessagesTableAdapter
            taMessages.UpdateMessageDeletedStatus(True, MessageId)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Only the first returned row is used, and its stored message text goes through the
    ''' string-parsing constructor of Message; no row gives Nothing.
    ''' </summary>
    <WebMethod()> _
    Public Function GetMessage(ByVal MessageId As Guid) As Message
        Dim taMessage As New SpamCenterDSTableAdapters.MessagesTableAdapter
        Dim dtMessage As New SpamCenterDS.MessagesDataTable
        dtMessage = taMessage.GetDataByViewMessage(MessageId)
        If dtMessage.Rows.Count > 0 Then
            Dim drMessage As SpamCenterDS.MessagesRow
            drMessage = dtMessage.Rows(0)
            Return New Message(drMessage.message, True)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The four Add methods share one pattern: resolve the user, call the list adapter with result
    ''' starting as Guid.Empty, and return result afterwards; an unknown user returns Guid.Empty
    ''' without touching the database.
    ''' </summary>
    <WebMethod()> _
    Public Function AddBlackListPhrase(ByVal Email As String, ByVal Item As String) As Guid
        Dim UserId As Guid = GetUserId(Email)
        If UserId <> Nothing Then
            Dim taBlackList As New SpamCenterDSTableAdapters.BlackListTableAdapter
            Dim result As Guid = Nothing
            taBlackList.addBlackListPhrase(UserId, Item, result)
            Return result
        End If
        Return Guid.Empty
    End Function
    ''' <summary>
    ''' Same as AddBlackListPhrase, but the item is stored as a sender through addBlackListSender.
    ''' </summary>
    <WebMethod()> _
    Public Function AddBlackListItem(ByVal Email As String, ByVal Item As String) As Guid
        Dim UserId As Guid = GetUserId(Email)
        If UserId <> Nothing Then
            Dim taBlackList As New SpamCenterDSTableAdapters.BlackListTableAdapter
            Dim result As Guid = Nothing
            taBlackList.addBlackListSender(UserId, Item, result)
            Return result
        End If
        Return Guid.Empty
    End Function
    <WebMethod()> _
    Public Function AddWhiteListPhrase(ByVal Email As String, ByVal Item As String) As Guid
        Dim UserId As Guid = GetUserId(Email)
        If UserId <> Nothing Then
            Dim taWhiteList As New SpamCenterDSTableAdapters.WhiteListTableAdapter
            Dim result As Guid = Nothing
            taWhiteList.addWhiteListPhrase(UserId, Item, result)
            Return result
        End If
        Return Guid.Empty
    End Function
    <WebMethod()> _
    Public Function AddWhiteListItem(ByVal Email As String, ByVal Item As String) As Guid
        Dim UserId As Guid = GetUserId(Email)
        If UserId <> Nothing Then
            Dim taWhiteList As New SpamCenterDSTableAdapters.WhiteListTableAdapter
            Dim result As Guid = Nothing
            taWhiteList.addWhiteListSender(UserId, Item, result)
            Return result
        End If
        Return Guid.Empty
    End Function
    ''' <summary>
    ''' The address is trimmed before lookup, and ProviderUserKey is converted to Guid on return, so
    ''' the membership provider must key users by Guid.
    ''' </summary>
    Private Function GetUserId(ByVal Email As String) As Guid
        Dim oMembershipUser As MembershipUser = Membership.GetUser(Email.Trim)
        If oMembershipUser Is Nothing Then
            Return Guid.Empty
        End If
        Return oMembershipUser.ProviderUserKey
    End Function
End Class
