Option Strict Off
Option Explicit On

Partial Public Class SpamCenterDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ManagedMBsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddManagedMBsRow(ByVal groupID As System.Guid, ByVal OwnerId As System.Guid, ByVal OwnerEmail As String, ByVal ManagedId As System.Guid, ByVal ManagedEmail As String, ByVal requestDate As Date) As ManagedMBsRow
            Dim rowManagedMBsRow As ManagedMBsRow = CType(Me.NewRow,ManagedMBsRow)
            Dim columnValuesArray() As Object = New Object() {groupID, OwnerId, OwnerEmail, ManagedId, ManagedEmail, requestDate}
            rowManagedMBsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowManagedMBsRow)
            Return rowManagedMBsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBygroupID(ByVal groupID As System.Guid) As ManagedMBsRow
            Return CType(Me.Rows.Find(New Object() {groupID}),ManagedMBsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ManagedMBsDataTable = CType(MyBase.Clone,ManagedMBsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ManagedMBsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columngroupID = Me.Columns("groupID")
            Me.columnOwnerId = Me.Columns("OwnerId")
            Me.columnOwnerEmail = Me.Columns("OwnerEmail")
            Me.columnManagedId = Me.Columns("ManagedId")
            Me.columnManagedEmail = Me.Columns("ManagedEmail")
            Me.columnrequestDate = Me.Columns("requestDate")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columngroupID = New Global.System.Data.DataColumn("groupID", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columngroupID)
            Me.columnOwnerId = New Global.System.Data.DataColumn("OwnerId", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnOwnerId)
            Me.columnOwnerEmail = New Global.System.Data.DataColumn("OwnerEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnOwnerEmail)
            Me.columnManagedId = New Global.System.Data.DataColumn("ManagedId", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnManagedId)
            Me.columnManagedEmail = New Global.System.Data.DataColumn("ManagedEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnManagedEmail)
            Me.columnrequestDate = New Global.System.Data.DataColumn("requestDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnrequestDate)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columngroupID}, true))
            Me.columngroupID.AllowDBNull = false
            Me.columngroupID.Unique = true
            Me.columnOwnerId.AllowDBNull = false
            Me.columnOwnerEmail.MaxLength = 256
            Me.columnManagedId.AllowDBNull = false
            Me.columnManagedEmail.MaxLength = 256
            Me.columnrequestDate.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewManagedMBsRow() As ManagedMBsRow
            Return CType(Me.NewRow,ManagedMBsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ManagedMBsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ManagedMBsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ManagedMBsRowChangedEvent) Is Nothing) Then
                RaiseEvent ManagedMBsRowChanged(Me, New ManagedMBsRowChangeEvent(CType(e.Row,ManagedMBsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ManagedMBsRowChangingEvent) Is Nothing) Then
                RaiseEvent ManagedMBsRowChanging(Me, New ManagedMBsRowChangeEvent(CType(e.Row,ManagedMBsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ManagedMBsRowDeletedEvent) Is Nothing) Then
                RaiseEvent ManagedMBsRowDeleted(Me, New ManagedMBsRowChangeEvent(CType(e.Row,ManagedMBsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ManagedMBsRowDeletingEvent) Is Nothing) Then
                RaiseEvent ManagedMBsRowDeleting(Me, New ManagedMBsRowChangeEvent(CType(e.Row,ManagedMBsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveManagedMBsRow(ByVal row As ManagedMBsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As SpamCenterDS = New SpamCenterDS()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ManagedMBsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class UserGroupsRow
        Inherits Global.System.Data.DataRow
        
        Private tableUserGroups As UserGroupsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUserGroups = CType(Me.Table,UserGroupsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property groupID() As System.Guid
            Get
                Return CType(Me(Me.tableUserGroups.groupIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableUserGroups.groupIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property userID() As System.Guid
            Get
                Return CType(Me(Me.tableUserGroups.userIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableUserGroups.userIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property otherID() As System.Guid
            Get
                Return CType(Me(Me.tableUserGroups.otherIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableUserGroups.otherIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LoweredEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tableUserGroups.LoweredEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LoweredEmail' in table 'UserGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUserGroups.LoweredEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property validated() As Boolean
            Get
                Return CType(Me(Me.tableUserGroups.validatedColumn),Boolean)
            End Get
            Set
                Me(Me.tableUserGroups.validatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property confirmationCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableUserGroups.confirmationCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'confirmationCode' in table 'UserGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUserGroups.confirmationCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property requestDate() As Date
            Get
                Return CType(Me(Me.tableUserGroups.requestDateColumn),Date)
            End Get
            Set
                Me(Me.tableUserGroups.requestDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLoweredEmailNull() As Boolean
            Return Me.IsNull(Me.tableUserGroups.LoweredEmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLoweredEmailNull()
            Me(Me.tableUserGroups.LoweredEmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsconfirmationCodeNull() As Boolean
            Return Me.IsNull(Me.tableUserGroups.confirmationCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetconfirmationCodeNull()
            Me(Me.tableUserGroups.confirmationCodeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class MessagesRow
        Inherits Global.System.Data.DataRow
        
        Private tableMessages As MessagesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMessages = CType(Me.Table,MessagesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property msgID() As System.Guid
            Get
                Return CType(Me(Me.tableMessages.msgIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableMessages.msgIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sender() As String
            Get
                Return CType(Me(Me.tableMessages.senderColumn),String)
            End Get
            Set
                Me(Me.tableMessages.senderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property userID() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableMessages.userIDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'userID' in table 'Messages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMessages.userIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property receivedDate() As Date
            Get
                Return CType(Me(Me.tableMessages.receivedDateColumn),Date)
            End Get
            Set
                Me(Me.tableMessages.receivedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SCL() As Byte
            Get
                Return CType(Me(Me.tableMessages.SCLColumn),Byte)
            End Get
            Set
                Me(Me.tableMessages.SCLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property subject() As String
            Get
                Return CType(Me(Me.tableMessages.subjectColumn),String)
            End Get
            Set
                Me(Me.tableMessages.subjectColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property message() As String
            Get
                Try 
                    Return CType(Me(Me.tableMessages.messageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'message' in table 'Messages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMessages.messageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deleted() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableMessages.deletedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deleted' in table 'Messages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMessages.deletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property released() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMessages.releasedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'released' in table 'Messages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMessages.releasedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsuserIDNull() As Boolean
            Return Me.IsNull(Me.tableMessages.userIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetuserIDNull()
            Me(Me.tableMessages.userIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmessageNull() As Boolean
            Return Me.IsNull(Me.tableMessages.messageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmessageNull()
            Me(Me.tableMessages.messageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdeletedNull() As Boolean
            Return Me.IsNull(Me.tableMessages.deletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdeletedNull()
            Me(Me.tableMessages.deletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsreleasedNull() As Boolean
            Return Me.IsNull(Me.tableMessages.releasedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetreleasedNull()
            Me(Me.tableMessages.releasedColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class WhiteListRow
        Inherits Global.System.Data.DataRow
        
        Private tableWhiteList As WhiteListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWhiteList = CType(Me.Table,WhiteListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Return CType(Me(Me.tableWhiteList.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableWhiteList.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property userID() As System.Guid
            Get
                Return CType(Me(Me.tableWhiteList.userIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableWhiteList.userIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property phrase() As String
            Get
                Try 
                    Return CType(Me(Me.tableWhiteList.phraseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'phrase' in table 'WhiteList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWhiteList.phraseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property target() As String
            Get
                Try 
                    Return CType(Me(Me.tableWhiteList.targetColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'target' in table 'WhiteList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWhiteList.targetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property address() As String
            Get
                Try 
                    Return CType(Me(Me.tableWhiteList.addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'address' in table 'WhiteList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWhiteList.addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property domain() As String
            Get
                Try 
                    Return CType(Me(Me.tableWhiteList.domainColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'domain' in table 'WhiteList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWhiteList.domainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsphraseNull() As Boolean
            Return Me.IsNull(Me.tableWhiteList.phraseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetphraseNull()
            Me(Me.tableWhiteList.phraseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstargetNull() As Boolean
            Return Me.IsNull(Me.tableWhiteList.targetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettargetNull()
            Me(Me.tableWhiteList.targetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaddressNull() As Boolean
            Return Me.IsNull(Me.tableWhiteList.addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaddressNull()
            Me(Me.tableWhiteList.addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdomainNull() As Boolean
            Return Me.IsNull(Me.tableWhiteList.domainColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdomainNull()
            Me(Me.tableWhiteList.domainColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class BlackListRow
        Inherits Global.System.Data.DataRow
        
        Private tableBlackList As BlackListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBlackList = CType(Me.Table,BlackListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Return CType(Me(Me.tableBlackList.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableBlackList.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property userID() As System.Guid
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
        Public Property target() As String
            Get
                Try 
                    Return CType(Me(Me.tableBlackList.targetColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'target' in table 'BlackList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBlackList.targetColumn) = value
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
        
    End Class
    
End Class
