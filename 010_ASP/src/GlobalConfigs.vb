' Defines data holders for the web admin: a typed user profile, a key/value pair and a per-site
' settings snapshot. ProfileCommon reads and writes each setting through ProfileBase, using a
' string key equal to the property name. SiteOptions first resolves a site ID, either given
' directly or looked up from an e-mail address through MailHelper. It then fills its private
' fields once from the matching Sites row through the typed SitesTableAdapter. Its public
' properties only return those fields, so an instance does not pick up later changes to the row.
Imports Microsoft

Imports System.Web.Configuration
Imports System.Web.UI.WebControls

''' <summary>
''' Every accessor goes through the profile provider's property collection, so a key here that is
''' not configured as a profile property fails at run time, not at compile time.
''' </summary>
Public Class ProfileCommon
    Inherits System.Web.Profile.ProfileBase
    Public Overridable Property EmailEveryNDays() As Integer
        Get
            Return CType(Me.GetPropertyValue("EmailEveryNDays"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me.SetPropertyValue("EmailEveryNDays", value)
        End Set
    End Property
    Public Overridable Property MaxSCL() As Integer
        Get
            Return CType(Me.GetPropertyValue("MaxSCL"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me.SetPropertyValue("MaxSCL", value)
        End Set
    End Property
    Public Overridable Property DeleteDays() As Integer
        Get
            Return CType(Me.GetPropertyValue("DeleteDays"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me.SetPropertyValue("DeleteDays", value)
        End Set
    End Property
    Public Overridable Property LastName() As String
        Get
            Return CType(Me.GetPropertyValue("LastName"), String)
        End Get
        Set(ByVal value As String)
            Me.SetPropertyValue("LastName", value)
        End Set
    End Property
    Public Overridable Property SiteToShow() As Guid
        Get
            Return CType(Me.GetPropertyValue("SiteToShow"), Guid)
        End Get
        Set(ByVal value As Guid)
            Me.SetPropertyValue("SiteToShow", value)
        End Set
    End Property
    Public Overridable Property UserID() As System.Guid
        Get
            Return CType(Me.GetPropertyValue("UserID"), System.Guid)
        End Get
        Set(ByVal value As System.Guid)
            Me.SetPropertyValue("UserID", value)
        End Set
    End Property
    Public Overridable Property UserToShow() As System.Guid
        Get
            Return CType(Me.GetPropertyValue("UserToShow"), System.Guid)
        End Get
        Set(ByVal value As System.Guid)
            Me.SetPropertyValue("UserToShow", value)
        End Set
    End Property
    Public Overridable Property FirstName() As String
        Get
            Return CType(Me.GetPropertyValue("FirstName"), String)
        End Get
        Set(ByVal value As String)
            Me.SetPropertyValue("FirstName", value)
        End Set
    End Property
    Public Overridable Property GridItems() As Integer
        Get
            Return CType(Me.GetPropertyValue("GridItems"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me.SetPropertyValue("GridItems", value)
        End Set
    End Property
    Public Overridable Property EmailAddress() As String
        Get
            Return CType(Me.GetPropertyValue("EmailAddress"), String)
        End Get
        Set(ByVal value As String)
            Me.SetPropertyValue("EmailAddress", value)
        End Set
    End Property
    Public Overridable Property Culture() As String
        Get
            Return CType(Me.GetPropertyValue("Culture"), String)
        End Get
        Set(ByVal value As String)
            Me.SetPropertyValue("Culture", value)
        End Set
    End Property

    ''' <summary>
    ''' Create builds the profile for the named user from the configured profile type. The CType
    ''' succeeds only when that type is ProfileCommon or derives from it.
    ''' </summary>
    Public Overridable Function GetProfile(ByVal username As String) As ProfileCommon
        Return CType(ProfileCommon.Create(username), ProfileCommon)
    End Function

End Class

''' <summary>
''' A plain mutable key/value pair. The parameterless constructor leaves both strings Nothing until
''' they are set.
''' </summary>
Public Class ConfigItem
    Private _Key As String
    Private _Value As String
    Public Property Key() As String
        Get
            Return _Key
        End Get
        Set(ByVal value As String)
            _Key = value
        End Set
    End Property

    Public Property Value() As String
        Get
            Return _Value
        End Get
        Set(ByVal value As String)
            _Value = value
        End Set
    End Property

    Public Sub New()

    End Sub

    Public Sub New(ByVal Key As String, ByVal Value As String)
        Me.Key = Key
        Me.Value = Value
    End Sub

    ''' <summary>
    ''' Returns only Key, so anything that displays an item through ToString shows the key, never
    ''' the value.
    ''' </summary>
    Public Overloads Overrides Function ToString() As String
        Return Key
    End Function
End Class

''' <summary>
''' Read-only view of one site's settings. Fields are written only by LoadProperties during
''' construction.
''' </summary>
Public Class SiteOptions
    Private _siteID As Guid
    Private _admin As Web.Security.MembershipUser
    Private _name, _webURL As String
    Private _maxSpamAge As Short
    Private _allowUserChoiceSpamAge As Boolean
    Private _maxUserSpamAge As Short
    Private _maxSCL As Byte
    Private _allowUserSCL As Boolean
    Private _minUserSCL As Byte
    Private _deleteInactiveUsers As Integer
    Private _email As Mailbox
    Private _includeSubjects As Boolean
    Private _allowUserChoiceUpdate As Boolean
    Private _updateFrequency As Integer
    Private _allowShowImages As Boolean
    Private _useAdAuthentication As Boolean
    Private _logo As String
    Private _adDomain As String
    Private _adServer As String
    Private _adPath As String
    Private _adUser As String
    Private _adPassword As String
    Private _created As DateTime

    ''' <summary>
    ''' Resolves the owning site from the address first. Whatever GetSiteID returns is loaded as-is,
    ''' so an address with no site yields an instance with no row data.
    ''' </summary>
    Public Sub New(ByVal Email As String)
        Dim s As New MailHelper
        LoadProperties(s.GetSiteID(Email))
    End Sub

    Public Sub New(ByVal SiteID As Guid)
        LoadProperties(SiteID)
    End Sub

    Public ReadOnly Property SiteID() As Guid
        Get
            Return _siteID
        End Get
    End Property
    Public ReadOnly Property Administrator() As System.Web.Security.MembershipUser
        Get
            Return _admin
        End Get
    End Property
    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property WebURL() As String
        Get
            Return _webURL
        End Get
    End Property

    Public ReadOnly Property MaximumSpamAge() As Short
        Get
            Return _maxSpamAge
        End Get
    End Property
    Public ReadOnly Property AllowUserChoiceSpamAge() As Boolean
        Get
            Return _allowUserChoiceSpamAge
        End Get
    End Property
    Public ReadOnly Property DeleteInactiveUsers() As Integer
        Get
            Return _deleteInactiveUsers
        End Get
    End Property

    Public ReadOnly Property MaximumUserSpamAge() As Short
        Get
            Return _maxUserSpamAge
        End Get
    End Property
    Public ReadOnly Property MaximumSCL() As Byte
        Get
            Return _maxSCL
        End Get
    End Property
    Public ReadOnly Property AllowUserSCL() As Boolean
        Get
            Return _allowUserSCL
        End Get
    End Property
    Public ReadOnly Property MinUserSCL() As Byte
        Get
            Return _minUserSCL
        End Get
    End Property

    Public ReadOnly Property Email() As Mailbox
        Get
            Return _email
        End Get
    End Property

    Public ReadOnly Property IncludeSubjects() As Boolean
        Get
            Return _includeSubjects
        End Get
    End Property
    ''' <summary>
    ''' Backed by the row's updateAllowUserChoice column, and NotificationFrequency below by
    ''' updateFrequency, so the property names differ from the column names.
    ''' </summary>
    Public ReadOnly Property AllowUserNotificationChoice() As Boolean
        Get
            Return _allowUserChoiceUpdate
        End Get
    End Property

    Public ReadOnly Property NotificationFrequency() As Integer
        Get
            Return _updateFrequency
        End Get
    End Property
    Public ReadOnly Property AllowShowImages() As Boolean
        Get
            Return _allowShowImages
        End Get
    End Property

    Public ReadOnly Property UseAdAuthentication() As Boolean
        Get
            Return _useAdAuthentication
        End Get
    End Property
    ''' <summary>
    ''' Filled from the row's domain column.
    ''' </summary>
    Public ReadOnly Property AdDomain() As String
        Get
            Return _adDomain
        End Get
    End Property
    Public ReadOnly Property AdServer() As String
        Get
            Return _adServer
        End Get
    End Property
    Public ReadOnly Property AdPath() As String
        Get
            Return _adPath
        End Get
    End Property
    Public ReadOnly Property Logo() As String
        Get
            Return _logo
        End Get
    End Property
    Public ReadOnly Property AdUser() As String
        Get
            Return _adUser
        End Get
    End Property
    Public ReadOnly Property AdPassword() As String
        Get
            Return _adPassword
        End Get
    End Property
    Public ReadOnly Property Created() As DateTime
        Get
            Return _created
        End Get
    End Property

    ''' <summary>
    ''' Stores the given ID before querying, so SiteID always reflects the argument even when
    ''' nothing is loaded. Fields are filled only when exactly one row matches. With zero or
    ''' duplicate rows, every other field keeps its default: strings, Administrator and Email are
    ''' Nothing, numbers are 0, flags are False and Created is DateTime.MinValue.
    ''' </summary>
    Private Sub LoadProperties(ByVal SiteID As Guid)
        _siteID = SiteID
        Dim ta As New SpamCenterDSTableAdapters.SitesTableAdapter()
        Dim dt As New SpamCenterDS.SitesDataTable()
        dt = ta.GetDataBySiteId(SiteID)
        ' For example, an unknown SiteID returns zero rows. The object then reports that ID with
        ' Name Nothing and MaximumSCL 0 rather than raising an error.
        If dt.Rows.Count = 1 Then
            Dim s As SpamCenterDS.SitesRow = CType(dt.Rows(0), SpamCenterDS.SitesRow)
            _name = s.name
            ' Looks the administrator up in the membership store by the row's adminID. The result
            ' depends on that store, not on the Sites table.
            _admin = Web.Security.Membership.GetUser(s.adminID)
            _webURL = s.webURL
            _maxSpamAge = s.maxSpamAge
            _allowUserChoiceSpamAge = s.allowUserChoiceSpamAge
            _maxUserSpamAge = s.maxUserSpamAge
            _maxSCL = s.maxSCL
            _allowUserSCL = s.allowUserSCL
            _minUserSCL = s.minUserSCL
            _deleteInactiveUsers = s.deleteInactiveUsers
            ' The site's sender address is wrapped in a Mailbox here, once per load.
            _email = New Mailbox(s.emailFrom)
            _logo = s.logo
            _includeSubjects = s.updateIncludeSubjects
            _allowUserChoiceUpdate = s.updateAllowUserChoice
            _updateFrequency = s.updateFrequency
            _allowShowImages = s.allowShowImages
            _useAdAuthentication = s.useAdAuthentication
            _adDomain = s.domain
            _adServer = s.adServer
            _adPath = s.adPath
            ' Only adUser and adPassword are tested for DB null. Typed-row accessors throw when a
            ' null column is read, so a null in any other column read here makes LoadProperties,
            ' and therefore the constructor, throw.
            If s.IsadUserNull Then
                _adUser = Nothing
            Else
                _adUser = s.adUser
            End If
            If s.IsadPasswordNull Then
                _adPassword = Nothing
            Else
                _adPassword = s.adPassword
            End If
            ' Created is the last field set, so if any earlier accessor throws, the instance is
            ' never returned to the caller.
            _created = s.created
        End If
    End Sub
End Class
