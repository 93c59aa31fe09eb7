Partial Public Class Migrate
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DomainsInSitesRow
        Inherits Global.System.Data.DataRow
        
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
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SitesRow
        Inherits Global.System.Data.DataRow
        
        Private tableSites As SitesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSites = CType(Me.Table,SitesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property siteID() As Global.System.Guid
            Get
                Return CType(Me(Me.tableSites.siteIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableSites.siteIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property adminID() As Global.System.Guid
            Get
                Return CType(Me(Me.tableSites.adminIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableSites.adminIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name() As String
            Get
                Return CType(Me(Me.tableSites.nameColumn),String)
            End Get
            Set
                Me(Me.tableSites.nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property webURL() As String
            Get
                Try 
                    Return CType(Me(Me.tableSites.webURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'webURL' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.webURLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property maxSpamAge() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableSites.maxSpamAgeColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maxSpamAge' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.maxSpamAgeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property allowUserChoiceSpamAge() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSites.allowUserChoiceSpamAgeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'allowUserChoiceSpamAge' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.allowUserChoiceSpamAgeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property maxUserSpamAge() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableSites.maxUserSpamAgeColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maxUserSpamAge' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.maxUserSpamAgeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deleteInactiveUsers() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSites.deleteInactiveUsersColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deleteInactiveUsers' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.deleteInactiveUsersColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property maxSCL() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableSites.maxSCLColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maxSCL' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.maxSCLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property allowUserSCL() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSites.allowUserSCLColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'allowUserSCL' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.allowUserSCLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property minUserSCL() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableSites.minUserSCLColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'minUserSCL' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.minUserSCLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property emailFrom() As String
            Get
                Try 
                    Return CType(Me(Me.tableSites.emailFromColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emailFrom' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.emailFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property updateIncludeSubjects() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSites.updateIncludeSubjectsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updateIncludeSubjects' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.updateIncludeSubjectsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property updateAllowUserChoice() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSites.updateAllowUserChoiceColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updateAllowUserChoice' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.updateAllowUserChoiceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property updateFrequency() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableSites.updateFrequencyColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updateFrequency' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.updateFrequencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property allowShowImages() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSites.allowShowImagesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'allowShowImages' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.allowShowImagesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property useAdAuthentication() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSites.useAdAuthenticationColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'useAdAuthentication' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.useAdAuthenticationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property adServer() As String
            Get
                Try 
                    Return CType(Me(Me.tableSites.adServerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'adServer' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.adServerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property domain() As String
            Get
                Try 
                    Return CType(Me(Me.tableSites.domainColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'domain' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.domainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property adPath() As String
            Get
                Try 
                    Return CType(Me(Me.tableSites.adPathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'adPath' in table 'Sites' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSites.adPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property created() As Date
            Get
                Return CType(Me(Me.tableSites.createdColumn),Date)
            End Get
            Set
                Me(Me.tableSites.createdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IswebURLNull() As Boolean
            Return Me.IsNull(Me.tableSites.webURLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetwebURLNull()
            Me(Me.tableSites.webURLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmaxSpamAgeNull() As Boolean
            Return Me.IsNull(Me.tableSites.maxSpamAgeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmaxSpamAgeNull()
            Me(Me.tableSites.maxSpamAgeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsallowUserChoiceSpamAgeNull() As Boolean
            Return Me.IsNull(Me.tableSites.allowUserChoiceSpamAgeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetallowUserChoiceSpamAgeNull()
            Me(Me.tableSites.allowUserChoiceSpamAgeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmaxUserSpamAgeNull() As Boolean
            Return Me.IsNull(Me.tableSites.maxUserSpamAgeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmaxUserSpamAgeNull()
            Me(Me.tableSites.maxUserSpamAgeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdeleteInactiveUsersNull() As Boolean
            Return Me.IsNull(Me.tableSites.deleteInactiveUsersColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdeleteInactiveUsersNull()
            Me(Me.tableSites.deleteInactiveUsersColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmaxSCLNull() As Boolean
            Return Me.IsNull(Me.tableSites.maxSCLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmaxSCLNull()
            Me(Me.tableSites.maxSCLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsallowUserSCLNull() As Boolean
            Return Me.IsNull(Me.tableSites.allowUserSCLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetallowUserSCLNull()
            Me(Me.tableSites.allowUserSCLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsminUserSCLNull() As Boolean
            Return Me.IsNull(Me.tableSites.minUserSCLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetminUserSCLNull()
            Me(Me.tableSites.minUserSCLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsemailFromNull() As Boolean
            Return Me.IsNull(Me.tableSites.emailFromColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetemailFromNull()
            Me(Me.tableSites.emailFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsupdateIncludeSubjectsNull() As Boolean
            Return Me.IsNull(Me.tableSites.updateIncludeSubjectsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetupdateIncludeSubjectsNull()
            Me(Me.tableSites.updateIncludeSubjectsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsupdateAllowUserChoiceNull() As Boolean
            Return Me.IsNull(Me.tableSites.updateAllowUserChoiceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetupdateAllowUserChoiceNull()
            Me(Me.tableSites.updateAllowUserChoiceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsupdateFrequencyNull() As Boolean
            Return Me.IsNull(Me.tableSites.updateFrequencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetupdateFrequencyNull()
            Me(Me.tableSites.updateFrequencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsallowShowImagesNull() As Boolean
            Return Me.IsNull(Me.tableSites.allowShowImagesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetallowShowImagesNull()
            Me(Me.tableSites.allowShowImagesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsuseAdAuthenticationNull() As Boolean
            Return Me.IsNull(Me.tableSites.useAdAuthenticationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetuseAdAuthenticationNull()
            Me(Me.tableSites.useAdAuthenticationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsadServerNull() As Boolean
            Return Me.IsNull(Me.tableSites.adServerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetadServerNull()
            Me(Me.tableSites.adServerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdomainNull() As Boolean
            Return Me.IsNull(Me.tableSites.domainColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdomainNull()
            Me(Me.tableSites.domainColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsadPathNull() As Boolean
            Return Me.IsNull(Me.tableSites.adPathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetadPathNull()
            Me(Me.tableSites.adPathColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tmp_ActivityRow
        Inherits Global.System.Data.DataRow
        
        Private tabletmp_Activity As tmp_ActivityDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletmp_Activity = CType(Me.Table,tmp_ActivityDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _date() As Date
            Get
                Return CType(Me(Me.tabletmp_Activity.dateColumn),Date)
            End Get
            Set
                Me(Me.tabletmp_Activity.dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property newMsgs() As Integer
            Get
                Return CType(Me(Me.tabletmp_Activity.newMsgsColumn),Integer)
            End Get
            Set
                Me(Me.tabletmp_Activity.newMsgsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property releases() As Integer
            Get
                Return CType(Me(Me.tabletmp_Activity.releasesColumn),Integer)
            End Get
            Set
                Me(Me.tabletmp_Activity.releasesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property logins() As Integer
            Get
                Return CType(Me(Me.tabletmp_Activity.loginsColumn),Integer)
            End Get
            Set
                Me(Me.tabletmp_Activity.loginsColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tmp_BlacklistRow
        Inherits Global.System.Data.DataRow
        
        Private tabletmp_Blacklist As tmp_BlacklistDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletmp_Blacklist = CType(Me.Table,tmp_BlacklistDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As Integer
            Get
                Return CType(Me(Me.tabletmp_Blacklist.idColumn),Integer)
            End Get
            Set
                Me(Me.tabletmp_Blacklist.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property userID() As Integer
            Get
                Return CType(Me(Me.tabletmp_Blacklist.userIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletmp_Blacklist.userIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property address() As String
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Blacklist.addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'address' in table 'tmp_Blacklist' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Blacklist.addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property domain() As String
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Blacklist.domainColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'domain' in table 'tmp_Blacklist' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Blacklist.domainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property phrase() As String
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Blacklist.phraseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'phrase' in table 'tmp_Blacklist' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Blacklist.phraseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaddressNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Blacklist.addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaddressNull()
            Me(Me.tabletmp_Blacklist.addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdomainNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Blacklist.domainColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdomainNull()
            Me(Me.tabletmp_Blacklist.domainColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsphraseNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Blacklist.phraseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetphraseNull()
            Me(Me.tabletmp_Blacklist.phraseColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tmp_MessagesRow
        Inherits Global.System.Data.DataRow
        
        Private tabletmp_Messages As tmp_MessagesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletmp_Messages = CType(Me.Table,tmp_MessagesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property msgID() As Integer
            Get
                Return CType(Me(Me.tabletmp_Messages.msgIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletmp_Messages.msgIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property userID() As Integer
            Get
                Return CType(Me(Me.tabletmp_Messages.userIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletmp_Messages.userIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sender() As String
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Messages.senderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sender' in table 'tmp_Messages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Messages.senderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property recDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Messages.recDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'recDate' in table 'tmp_Messages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Messages.recDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SCL() As Byte
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Messages.SCLColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SCL' in table 'tmp_Messages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Messages.SCLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property subject() As String
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Messages.subjectColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'subject' in table 'tmp_Messages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Messages.subjectColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
