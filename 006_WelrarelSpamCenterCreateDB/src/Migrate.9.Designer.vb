Partial Public Class Migrate
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tmp_MessagesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property message() As String
            Get
                Return CType(Me(Me.tabletmp_Messages.messageColumn),String)
            End Get
            Set
                Me(Me.tabletmp_Messages.messageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deleted() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Messages.deletedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deleted' in table 'tmp_Messages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Messages.deletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property released() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Messages.releasedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'released' in table 'tmp_Messages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Messages.releasedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssenderNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Messages.senderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsenderNull()
            Me(Me.tabletmp_Messages.senderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrecDateNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Messages.recDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrecDateNull()
            Me(Me.tabletmp_Messages.recDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSCLNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Messages.SCLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSCLNull()
            Me(Me.tabletmp_Messages.SCLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssubjectNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Messages.subjectColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsubjectNull()
            Me(Me.tabletmp_Messages.subjectColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdeletedNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Messages.deletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdeletedNull()
            Me(Me.tabletmp_Messages.deletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsreleasedNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Messages.releasedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetreleasedNull()
            Me(Me.tabletmp_Messages.releasedColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tmp_userGroupsRow
        Inherits Global.System.Data.DataRow
        
        Private tabletmp_userGroups As tmp_userGroupsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletmp_userGroups = CType(Me.Table,tmp_userGroupsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property groupID() As Integer
            Get
                Return CType(Me(Me.tabletmp_userGroups.groupIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletmp_userGroups.groupIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property userID() As Integer
            Get
                Return CType(Me(Me.tabletmp_userGroups.userIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletmp_userGroups.userIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property otherID() As Integer
            Get
                Return CType(Me(Me.tabletmp_userGroups.otherIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletmp_userGroups.otherIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property validated() As Boolean
            Get
                Return CType(Me(Me.tabletmp_userGroups.validatedColumn),Boolean)
            End Get
            Set
                Me(Me.tabletmp_userGroups.validatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property confirmationCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabletmp_userGroups.confirmationCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'confirmationCode' in table 'tmp_userGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_userGroups.confirmationCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property requestDate() As Date
            Get
                Return CType(Me(Me.tabletmp_userGroups.requestDateColumn),Date)
            End Get
            Set
                Me(Me.tabletmp_userGroups.requestDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsconfirmationCodeNull() As Boolean
            Return Me.IsNull(Me.tabletmp_userGroups.confirmationCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetconfirmationCodeNull()
            Me(Me.tabletmp_userGroups.confirmationCodeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tmp_UsersRow
        Inherits Global.System.Data.DataRow
        
        Private tabletmp_Users As tmp_UsersDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletmp_Users = CType(Me.Table,tmp_UsersDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property userID() As Integer
            Get
                Return CType(Me(Me.tabletmp_Users.userIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletmp_Users.userIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property firstName() As String
            Get
                If Me.IsfirstNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletmp_Users.firstNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletmp_Users.firstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fullName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Users.fullNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fullName' in table 'tmp_Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Users.fullNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property netName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Users.netNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'netName' in table 'tmp_Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Users.netNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property userEmail() As String
            Get
                Return CType(Me(Me.tabletmp_Users.userEmailColumn),String)
            End Get
            Set
                Me(Me.tabletmp_Users.userEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mailFrequency() As Byte
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Users.mailFrequencyColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mailFrequency' in table 'tmp_Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Users.mailFrequencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deleteTime() As Byte
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Users.deleteTimeColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deleteTime' in table 'tmp_Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Users.deleteTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property maxSCL() As Byte
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Users.maxSCLColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maxSCL' in table 'tmp_Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Users.maxSCLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mailsent() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Users.mailsentColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mailsent' in table 'tmp_Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Users.mailsentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lastLogin() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Users.lastLoginColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lastLogin' in table 'tmp_Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Users.lastLoginColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property active() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Users.activeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'active' in table 'tmp_Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Users.activeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property displayOptions() As String
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Users.displayOptionsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'displayOptions' in table 'tmp_Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Users.displayOptionsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfirstNameNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Users.firstNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfirstNameNull()
            Me(Me.tabletmp_Users.firstNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfullNameNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Users.fullNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfullNameNull()
            Me(Me.tabletmp_Users.fullNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnetNameNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Users.netNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnetNameNull()
            Me(Me.tabletmp_Users.netNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmailFrequencyNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Users.mailFrequencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmailFrequencyNull()
            Me(Me.tabletmp_Users.mailFrequencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdeleteTimeNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Users.deleteTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdeleteTimeNull()
            Me(Me.tabletmp_Users.deleteTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmaxSCLNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Users.maxSCLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmaxSCLNull()
            Me(Me.tabletmp_Users.maxSCLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmailsentNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Users.mailsentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmailsentNull()
            Me(Me.tabletmp_Users.mailsentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslastLoginNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Users.lastLoginColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlastLoginNull()
            Me(Me.tabletmp_Users.lastLoginColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsactiveNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Users.activeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetactiveNull()
            Me(Me.tabletmp_Users.activeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdisplayOptionsNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Users.displayOptionsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdisplayOptionsNull()
            Me(Me.tabletmp_Users.displayOptionsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tmp_WhitelistRow
        Inherits Global.System.Data.DataRow
        
        Private tabletmp_Whitelist As tmp_WhitelistDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletmp_Whitelist = CType(Me.Table,tmp_WhitelistDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As Integer
            Get
                Return CType(Me(Me.tabletmp_Whitelist.idColumn),Integer)
            End Get
            Set
                Me(Me.tabletmp_Whitelist.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property userID() As Integer
            Get
                Return CType(Me(Me.tabletmp_Whitelist.userIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletmp_Whitelist.userIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property address() As String
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Whitelist.addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'address' in table 'tmp_Whitelist' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Whitelist.addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property domain() As String
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Whitelist.domainColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'domain' in table 'tmp_Whitelist' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Whitelist.domainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property phrase() As String
            Get
                Try 
                    Return CType(Me(Me.tabletmp_Whitelist.phraseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'phrase' in table 'tmp_Whitelist' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletmp_Whitelist.phraseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaddressNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Whitelist.addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaddressNull()
            Me(Me.tabletmp_Whitelist.addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdomainNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Whitelist.domainColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdomainNull()
            Me(Me.tabletmp_Whitelist.domainColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsphraseNull() As Boolean
            Return Me.IsNull(Me.tabletmp_Whitelist.phraseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetphraseNull()
            Me(Me.tabletmp_Whitelist.phraseColumn) = Global.System.Convert.DBNull
        End Sub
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
    Public Class BlackListRow
        Inherits Global.System.Data.DataRow
        
        Private tableBlackList As BlackListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBlackList = CType(Me.Table,BlackListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableBlackList.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableBlackList.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property userID() As Global.System.Guid
            Get
                Return CType(Me(Me.tableBlackList.userIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableBlackList.userIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property address() As String
            Get
                Try 
                    Return CType(Me(Me.tableBlackList.addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'address' in table 'BlackList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBlackList.addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property domain() As String
            Get
                Try 
                    Return CType(Me(Me.tableBlackList.domainColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'domain' in table 'BlackList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBlackList.domainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property phrase() As String
            Get
                Try 
                    Return CType(Me(Me.tableBlackList.phraseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'phrase' in table 'BlackList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBlackList.phraseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaddressNull() As Boolean
            Return Me.IsNull(Me.tableBlackList.addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaddressNull()
            Me(Me.tableBlackList.addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdomainNull() As Boolean
            Return Me.IsNull(Me.tableBlackList.domainColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdomainNull()
            Me(Me.tableBlackList.domainColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsphraseNull() As Boolean
            Return Me.IsNull(Me.tableBlackList.phraseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetphraseNull()
            Me(Me.tableBlackList.phraseColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class MessagesRow
        Inherits Global.System.Data.DataRow
        
        Private tableMessages As MessagesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMessages = CType(Me.Table,MessagesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property msgID() As Global.System.Guid
            Get
                Return CType(Me(Me.tableMessages.msgIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableMessages.msgIDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
