Option Strict Off
Option Explicit On

Partial Public Class SpamCenterDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class aspnet_MembershipRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PasswordFormat() As Integer
            Get
                Return CType(Me(Me.tableaspnet_Membership.PasswordFormatColumn),Integer)
            End Get
            Set
                Me(Me.tableaspnet_Membership.PasswordFormatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PasswordSalt() As String
            Get
                Return CType(Me(Me.tableaspnet_Membership.PasswordSaltColumn),String)
            End Get
            Set
                Me(Me.tableaspnet_Membership.PasswordSaltColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MobilePIN() As String
            Get
                Try 
                    Return CType(Me(Me.tableaspnet_Membership.MobilePINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MobilePIN' in table 'aspnet_Membership' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableaspnet_Membership.MobilePINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tableaspnet_Membership.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'aspnet_Membership' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableaspnet_Membership.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LoweredEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableaspnet_Membership.LoweredEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LoweredEmail' in table 'aspnet_Membership' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableaspnet_Membership.LoweredEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PasswordQuestion() As String
            Get
                Try 
                    Return CType(Me(Me.tableaspnet_Membership.PasswordQuestionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PasswordQuestion' in table 'aspnet_Membership' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableaspnet_Membership.PasswordQuestionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PasswordAnswer() As String
            Get
                Try 
                    Return CType(Me(Me.tableaspnet_Membership.PasswordAnswerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PasswordAnswer' in table 'aspnet_Membership' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableaspnet_Membership.PasswordAnswerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsApproved() As Boolean
            Get
                Return CType(Me(Me.tableaspnet_Membership.IsApprovedColumn),Boolean)
            End Get
            Set
                Me(Me.tableaspnet_Membership.IsApprovedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsLockedOut() As Boolean
            Get
                Return CType(Me(Me.tableaspnet_Membership.IsLockedOutColumn),Boolean)
            End Get
            Set
                Me(Me.tableaspnet_Membership.IsLockedOutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateDate() As Date
            Get
                Return CType(Me(Me.tableaspnet_Membership.CreateDateColumn),Date)
            End Get
            Set
                Me(Me.tableaspnet_Membership.CreateDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastLoginDate() As Date
            Get
                Return CType(Me(Me.tableaspnet_Membership.LastLoginDateColumn),Date)
            End Get
            Set
                Me(Me.tableaspnet_Membership.LastLoginDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastPasswordChangedDate() As Date
            Get
                Return CType(Me(Me.tableaspnet_Membership.LastPasswordChangedDateColumn),Date)
            End Get
            Set
                Me(Me.tableaspnet_Membership.LastPasswordChangedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastLockoutDate() As Date
            Get
                Return CType(Me(Me.tableaspnet_Membership.LastLockoutDateColumn),Date)
            End Get
            Set
                Me(Me.tableaspnet_Membership.LastLockoutDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastMailSent() As Date
            Get
                Try 
                    Return CType(Me(Me.tableaspnet_Membership.LastMailSentColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastMailSent' in table 'aspnet_Membership' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableaspnet_Membership.LastMailSentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FailedPasswordAttemptCount() As Integer
            Get
                Return CType(Me(Me.tableaspnet_Membership.FailedPasswordAttemptCountColumn),Integer)
            End Get
            Set
                Me(Me.tableaspnet_Membership.FailedPasswordAttemptCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FailedPasswordAttemptWindowStart() As Date
            Get
                Return CType(Me(Me.tableaspnet_Membership.FailedPasswordAttemptWindowStartColumn),Date)
            End Get
            Set
                Me(Me.tableaspnet_Membership.FailedPasswordAttemptWindowStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FailedPasswordAnswerAttemptCount() As Integer
            Get
                Return CType(Me(Me.tableaspnet_Membership.FailedPasswordAnswerAttemptCountColumn),Integer)
            End Get
            Set
                Me(Me.tableaspnet_Membership.FailedPasswordAnswerAttemptCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FailedPasswordAnswerAttemptWindowStart() As Date
            Get
                Return CType(Me(Me.tableaspnet_Membership.FailedPasswordAnswerAttemptWindowStartColumn),Date)
            End Get
            Set
                Me(Me.tableaspnet_Membership.FailedPasswordAnswerAttemptWindowStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Comment() As String
            Get
                Try 
                    Return CType(Me(Me.tableaspnet_Membership.CommentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comment' in table 'aspnet_Membership' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableaspnet_Membership.CommentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMobilePINNull() As Boolean
            Return Me.IsNull(Me.tableaspnet_Membership.MobilePINColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMobilePINNull()
            Me(Me.tableaspnet_Membership.MobilePINColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableaspnet_Membership.EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmailNull()
            Me(Me.tableaspnet_Membership.EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLoweredEmailNull() As Boolean
            Return Me.IsNull(Me.tableaspnet_Membership.LoweredEmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLoweredEmailNull()
            Me(Me.tableaspnet_Membership.LoweredEmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPasswordQuestionNull() As Boolean
            Return Me.IsNull(Me.tableaspnet_Membership.PasswordQuestionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPasswordQuestionNull()
            Me(Me.tableaspnet_Membership.PasswordQuestionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPasswordAnswerNull() As Boolean
            Return Me.IsNull(Me.tableaspnet_Membership.PasswordAnswerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPasswordAnswerNull()
            Me(Me.tableaspnet_Membership.PasswordAnswerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastMailSentNull() As Boolean
            Return Me.IsNull(Me.tableaspnet_Membership.LastMailSentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastMailSentNull()
            Me(Me.tableaspnet_Membership.LastMailSentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommentNull() As Boolean
            Return Me.IsNull(Me.tableaspnet_Membership.CommentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommentNull()
            Me(Me.tableaspnet_Membership.CommentColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class UsersInRolesRow
        Inherits Global.System.Data.DataRow
        
        Private tableUsersInRoles As UsersInRolesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUsersInRoles = CType(Me.Table,UsersInRolesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserId() As Global.System.Guid
            Get
                Return CType(Me(Me.tableUsersInRoles.UserIdColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableUsersInRoles.UserIdColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DomainsInSitesRow
        Inherits Global.System.Data.DataRow
        
        Private tableDomainsInSites As DomainsInSitesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDomainsInSites = CType(Me.Table,DomainsInSitesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteId() As Global.System.Guid
            Get
                Return CType(Me(Me.tableDomainsInSites.SiteIdColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableDomainsInSites.SiteIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Domain() As String
            Get
                Return CType(Me(Me.tableDomainsInSites.DomainColumn),String)
            End Get
            Set
                Me(Me.tableDomainsInSites.DomainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DomainID() As Global.System.Guid
            Get
                Return CType(Me(Me.tableDomainsInSites.DomainIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableDomainsInSites.DomainIDColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AgentsRow
        Inherits Global.System.Data.DataRow
        
        Private tableAgents As AgentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAgents = CType(Me.Table,AgentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property agentID() As Global.System.Guid
            Get
                Return CType(Me(Me.tableAgents.agentIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableAgents.agentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property server() As String
            Get
                Return CType(Me(Me.tableAgents.serverColumn),String)
            End Get
            Set
                Me(Me.tableAgents.serverColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property active() As Date
            Get
                Return CType(Me(Me.tableAgents.activeColumn),Date)
            End Get
            Set
                Me(Me.tableAgents.activeColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ActivityRow
        Inherits Global.System.Data.DataRow
        
        Private tableActivity As ActivityDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableActivity = CType(Me.Table,ActivityDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property activityID() As Global.System.Guid
            Get
                Return CType(Me(Me.tableActivity.activityIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableActivity.activityIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property siteID() As Global.System.Guid
            Get
                Return CType(Me(Me.tableActivity.siteIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableActivity.siteIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property activityDate() As Date
            Get
                Return CType(Me(Me.tableActivity.activityDateColumn),Date)
            End Get
            Set
                Me(Me.tableActivity.activityDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property newMessages() As Integer
            Get
                Return CType(Me(Me.tableActivity.newMessagesColumn),Integer)
            End Get
            Set
                Me(Me.tableActivity.newMessagesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property releasedMessages() As Integer
            Get
                Return CType(Me(Me.tableActivity.releasedMessagesColumn),Integer)
            End Get
            Set
                Me(Me.tableActivity.releasedMessagesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property logins() As Integer
            Get
                Return CType(Me(Me.tableActivity.loginsColumn),Integer)
            End Get
            Set
                Me(Me.tableActivity.loginsColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class UserInfoRow
        Inherits Global.System.Data.DataRow
        
        Private tableUserInfo As UserInfoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUserInfo = CType(Me.Table,UserInfoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LoweredEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableUserInfo.LoweredEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LoweredEmail' in table 'UserInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUserInfo.LoweredEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsLockedOut() As Boolean
            Get
                Return CType(Me(Me.tableUserInfo.IsLockedOutColumn),Boolean)
            End Get
            Set
                Me(Me.tableUserInfo.IsLockedOutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateDate() As Date
            Get
                Return CType(Me(Me.tableUserInfo.CreateDateColumn),Date)
            End Get
            Set
                Me(Me.tableUserInfo.CreateDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastLoginDate() As Date
            Get
                Return CType(Me(Me.tableUserInfo.LastLoginDateColumn),Date)
            End Get
            Set
                Me(Me.tableUserInfo.LastLoginDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserID() As Global.System.Guid
            Get
                Return CType(Me(Me.tableUserInfo.UserIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableUserInfo.UserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lastMessageSent() As Date
            Get
                Return CType(Me(Me.tableUserInfo.lastMessageSentColumn),Date)
            End Get
            Set
                Me(Me.tableUserInfo.lastMessageSentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLoweredEmailNull() As Boolean
            Return Me.IsNull(Me.tableUserInfo.LoweredEmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLoweredEmailNull()
            Me(Me.tableUserInfo.LoweredEmailColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class getChartDataRow
        Inherits Global.System.Data.DataRow
        
        Private tablegetChartData As getChartDataDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablegetChartData = CType(Me.Table,getChartDataDataTable)
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LicenseDataRow
        Inherits Global.System.Data.DataRow
        
        Private tableLicenseData As LicenseDataDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLicenseData = CType(Me.Table,LicenseDataDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property siteID() As Global.System.Guid
            Get
                Return CType(Me(Me.tableLicenseData.siteIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableLicenseData.siteIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name() As String
            Get
                Return CType(Me(Me.tableLicenseData.nameColumn),String)
            End Get
            Set
                Me(Me.tableLicenseData.nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableLicenseData.UserCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserCount' in table 'LicenseData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLicenseData.UserCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserCountNull() As Boolean
            Return Me.IsNull(Me.tableLicenseData.UserCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserCountNull()
            Me(Me.tableLicenseData.UserCountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ReportsRow
        Inherits Global.System.Data.DataRow
        
        Private tableReports As ReportsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReports = CType(Me.Table,ReportsDataTable)
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LicensesRow
        Inherits Global.System.Data.DataRow
        
        Private tableLicenses As LicensesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLicenses = CType(Me.Table,LicensesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property licenseID() As Global.System.Guid
            Get
                Return CType(Me(Me.tableLicenses.licenseIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableLicenses.licenseIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Serial() As String
            Get
                Try 
                    Return CType(Me(Me.tableLicenses.SerialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Serial' in table 'Licenses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLicenses.SerialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableLicenses.UserCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserCount' in table 'Licenses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLicenses.UserCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerialNull() As Boolean
            Return Me.IsNull(Me.tableLicenses.SerialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerialNull()
            Me(Me.tableLicenses.SerialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserCountNull() As Boolean
            Return Me.IsNull(Me.tableLicenses.UserCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserCountNull()
            Me(Me.tableLicenses.UserCountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class UsersInSiteRow
        Inherits Global.System.Data.DataRow
        
        Private tableUsersInSite As UsersInSiteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUsersInSite = CType(Me.Table,UsersInSiteDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserId() As Global.System.Guid
            Get
                Return CType(Me(Me.tableUsersInSite.UserIdColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableUsersInSite.UserIdColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
