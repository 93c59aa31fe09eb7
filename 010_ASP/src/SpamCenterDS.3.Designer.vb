Option Strict Off
Option Explicit On

Partial Public Class SpamCenterDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class aspnet_MembershipDataTable
        Inherits Global.System.Data.DataTable
        
        Private columnApplicationId As Global.System.Data.DataColumn
        
        Private columnUserId As Global.System.Data.DataColumn
        
        Private columnPassword As Global.System.Data.DataColumn
        
        Private columnPasswordFormat As Global.System.Data.DataColumn
        
        Private columnPasswordSalt As Global.System.Data.DataColumn
        
        Private columnMobilePIN As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnLoweredEmail As Global.System.Data.DataColumn
        
        Private columnPasswordQuestion As Global.System.Data.DataColumn
        
        Private columnPasswordAnswer As Global.System.Data.DataColumn
        
        Private columnIsApproved As Global.System.Data.DataColumn
        
        Private columnIsLockedOut As Global.System.Data.DataColumn
        
        Private columnCreateDate As Global.System.Data.DataColumn
        
        Private columnLastLoginDate As Global.System.Data.DataColumn
        
        Private columnLastPasswordChangedDate As Global.System.Data.DataColumn
        
        Private columnLastLockoutDate As Global.System.Data.DataColumn
        
        Private columnLastMailSent As Global.System.Data.DataColumn
        
        Private columnFailedPasswordAttemptCount As Global.System.Data.DataColumn
        
        Private columnFailedPasswordAttemptWindowStart As Global.System.Data.DataColumn
        
        Private columnFailedPasswordAnswerAttemptCount As Global.System.Data.DataColumn
        
        Private columnFailedPasswordAnswerAttemptWindowStart As Global.System.Data.DataColumn
        
        Private columnComment As Global.System.Data.DataColumn
        
        Public Event aspnet_MembershipRowChanging As aspnet_MembershipRowChangeEventHandler
        
        Public Event aspnet_MembershipRowChanged As aspnet_MembershipRowChangeEventHandler
        
        Public Event aspnet_MembershipRowDeleting As aspnet_MembershipRowChangeEventHandler
        
        Public Event aspnet_MembershipRowDeleted As aspnet_MembershipRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnApplicationId = MyBase.Columns("ApplicationId")
            Me.columnUserId = MyBase.Columns("UserId")
            Me.columnPassword = MyBase.Columns("Password")
            Me.columnPasswordFormat = MyBase.Columns("PasswordFormat")
            Me.columnPasswordSalt = MyBase.Columns("PasswordSalt")
            Me.columnMobilePIN = MyBase.Columns("MobilePIN")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnLoweredEmail = MyBase.Columns("LoweredEmail")
            Me.columnPasswordQuestion = MyBase.Columns("PasswordQuestion")
            Me.columnPasswordAnswer = MyBase.Columns("PasswordAnswer")
            Me.columnIsApproved = MyBase.Columns("IsApproved")
            Me.columnIsLockedOut = MyBase.Columns("IsLockedOut")
            Me.columnCreateDate = MyBase.Columns("CreateDate")
            Me.columnLastLoginDate = MyBase.Columns("LastLoginDate")
            Me.columnLastPasswordChangedDate = MyBase.Columns("LastPasswordChangedDate")
            Me.columnLastLockoutDate = MyBase.Columns("LastLockoutDate")
            Me.columnLastMailSent = MyBase.Columns("LastMailSent")
            Me.columnFailedPasswordAttemptCount = MyBase.Columns("FailedPasswordAttemptCount")
            Me.columnFailedPasswordAttemptWindowStart = MyBase.Columns("FailedPasswordAttemptWindowStart")
            Me.columnFailedPasswordAnswerAttemptCount = MyBase.Columns("FailedPasswordAnswerAttemptCount")
            Me.columnFailedPasswordAnswerAttemptWindowStart = MyBase.Columns("FailedPasswordAnswerAttemptWindowStart")
            Me.columnComment = MyBase.Columns("Comment")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnApplicationId = New Global.System.Data.DataColumn("ApplicationId", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplicationId)
            Me.columnUserId = New Global.System.Data.DataColumn("UserId", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserId)
            Me.columnPassword = New Global.System.Data.DataColumn("Password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassword)
            Me.columnPasswordFormat = New Global.System.Data.DataColumn("PasswordFormat", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPasswordFormat)
            Me.columnPasswordSalt = New Global.System.Data.DataColumn("PasswordSalt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPasswordSalt)
            Me.columnMobilePIN = New Global.System.Data.DataColumn("MobilePIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMobilePIN)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnLoweredEmail = New Global.System.Data.DataColumn("LoweredEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoweredEmail)
            Me.columnPasswordQuestion = New Global.System.Data.DataColumn("PasswordQuestion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPasswordQuestion)
            Me.columnPasswordAnswer = New Global.System.Data.DataColumn("PasswordAnswer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPasswordAnswer)
            Me.columnIsApproved = New Global.System.Data.DataColumn("IsApproved", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsApproved)
            Me.columnIsLockedOut = New Global.System.Data.DataColumn("IsLockedOut", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsLockedOut)
            Me.columnCreateDate = New Global.System.Data.DataColumn("CreateDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateDate)
            Me.columnLastLoginDate = New Global.System.Data.DataColumn("LastLoginDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastLoginDate)
            Me.columnLastPasswordChangedDate = New Global.System.Data.DataColumn("LastPasswordChangedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastPasswordChangedDate)
            Me.columnLastLockoutDate = New Global.System.Data.DataColumn("LastLockoutDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastLockoutDate)
            Me.columnLastMailSent = New Global.System.Data.DataColumn("LastMailSent", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastMailSent)
            Me.columnFailedPasswordAttemptCount = New Global.System.Data.DataColumn("FailedPasswordAttemptCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFailedPasswordAttemptCount)
            Me.columnFailedPasswordAttemptWindowStart = New Global.System.Data.DataColumn("FailedPasswordAttemptWindowStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFailedPasswordAttemptWindowStart)
            Me.columnFailedPasswordAnswerAttemptCount = New Global.System.Data.DataColumn("FailedPasswordAnswerAttemptCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFailedPasswordAnswerAttemptCount)
            Me.columnFailedPasswordAnswerAttemptWindowStart = New Global.System.Data.DataColumn("FailedPasswordAnswerAttemptWindowStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFailedPasswordAnswerAttemptWindowStart)
            Me.columnComment = New Global.System.Data.DataColumn("Comment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComment)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnUserId}, true))
            Me.columnApplicationId.AllowDBNull = false
            Me.columnUserId.AllowDBNull = false
            Me.columnUserId.Unique = true
            Me.columnPassword.AllowDBNull = false
            Me.columnPassword.MaxLength = 128
            Me.columnPasswordFormat.AllowDBNull = false
            Me.columnPasswordSalt.AllowDBNull = false
            Me.columnPasswordSalt.MaxLength = 128
            Me.columnMobilePIN.MaxLength = 16
            Me.columnEmail.MaxLength = 256
            Me.columnLoweredEmail.MaxLength = 256
            Me.columnPasswordQuestion.MaxLength = 256
            Me.columnPasswordAnswer.MaxLength = 128
            Me.columnIsApproved.AllowDBNull = false
            Me.columnIsLockedOut.AllowDBNull = false
            Me.columnCreateDate.AllowDBNull = false
            Me.columnLastLoginDate.AllowDBNull = false
            Me.columnLastPasswordChangedDate.AllowDBNull = false
            Me.columnLastLockoutDate.AllowDBNull = false
            Me.columnFailedPasswordAttemptCount.AllowDBNull = false
            Me.columnFailedPasswordAttemptWindowStart.AllowDBNull = false
            Me.columnFailedPasswordAnswerAttemptCount.AllowDBNull = false
            Me.columnFailedPasswordAnswerAttemptWindowStart.AllowDBNull = false
            Me.columnComment.MaxLength = 1073741823
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newaspnet_MembershipRow() As aspnet_MembershipRow
            Return CType(Me.NewRow,aspnet_MembershipRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New aspnet_MembershipRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(aspnet_MembershipRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.aspnet_MembershipRowChangedEvent) Is Nothing) Then
                RaiseEvent aspnet_MembershipRowChanged(Me, New aspnet_MembershipRowChangeEvent(CType(e.Row,aspnet_MembershipRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.aspnet_MembershipRowChangingEvent) Is Nothing) Then
                RaiseEvent aspnet_MembershipRowChanging(Me, New aspnet_MembershipRowChangeEvent(CType(e.Row,aspnet_MembershipRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.aspnet_MembershipRowDeletedEvent) Is Nothing) Then
                RaiseEvent aspnet_MembershipRowDeleted(Me, New aspnet_MembershipRowChangeEvent(CType(e.Row,aspnet_MembershipRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.aspnet_MembershipRowDeletingEvent) Is Nothing) Then
                RaiseEvent aspnet_MembershipRowDeleting(Me, New aspnet_MembershipRowChangeEvent(CType(e.Row,aspnet_MembershipRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removeaspnet_MembershipRow(ByVal row As aspnet_MembershipRow)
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
            attribute2.FixedValue = "aspnet_MembershipDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class UsersInRolesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnUserId As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "UsersInRoles"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As UsersInRolesRow
            Get
                Return CType(Me.Rows(index),UsersInRolesRow)
            End Get
        End Property
        
        Public Event UsersInRolesRowChanging As UsersInRolesRowChangeEventHandler
        
        Public Event UsersInRolesRowChanged As UsersInRolesRowChangeEventHandler
        
        Public Event UsersInRolesRowDeleting As UsersInRolesRowChangeEventHandler
        
        Public Event UsersInRolesRowDeleted As UsersInRolesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUsersInRolesRow(ByVal row As UsersInRolesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUsersInRolesRow(ByVal UserId As System.Guid) As UsersInRolesRow
            Dim rowUsersInRolesRow As UsersInRolesRow = CType(Me.NewRow,UsersInRolesRow)
            Dim columnValuesArray() As Object = New Object() {UserId}
            rowUsersInRolesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUsersInRolesRow)
            Return rowUsersInRolesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As UsersInRolesDataTable = CType(MyBase.Clone,UsersInRolesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New UsersInRolesDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnUserId = MyBase.Columns("UserId")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnUserId = New Global.System.Data.DataColumn("UserId", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserId)
            Me.columnUserId.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewUsersInRolesRow() As UsersInRolesRow
            Return CType(Me.NewRow,UsersInRolesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New UsersInRolesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(UsersInRolesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.UsersInRolesRowChangedEvent) Is Nothing) Then
                RaiseEvent UsersInRolesRowChanged(Me, New UsersInRolesRowChangeEvent(CType(e.Row,UsersInRolesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.UsersInRolesRowChangingEvent) Is Nothing) Then
                RaiseEvent UsersInRolesRowChanging(Me, New UsersInRolesRowChangeEvent(CType(e.Row,UsersInRolesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.UsersInRolesRowDeletedEvent) Is Nothing) Then
                RaiseEvent UsersInRolesRowDeleted(Me, New UsersInRolesRowChangeEvent(CType(e.Row,UsersInRolesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.UsersInRolesRowDeletingEvent) Is Nothing) Then
                RaiseEvent UsersInRolesRowDeleting(Me, New UsersInRolesRowChangeEvent(CType(e.Row,UsersInRolesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveUsersInRolesRow(ByVal row As UsersInRolesRow)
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
            attribute2.FixedValue = "UsersInRolesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DomainsInSitesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnSiteId As Global.System.Data.DataColumn
        
        Private columnDomain As Global.System.Data.DataColumn
        
        Private columnDomainID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DomainsInSites"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DomainColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDomain
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DomainIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDomainID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DomainsInSitesRow
            Get
                Return CType(Me.Rows(index),DomainsInSitesRow)
            End Get
        End Property
        
        Public Event DomainsInSitesRowChanging As DomainsInSitesRowChangeEventHandler
        
        Public Event DomainsInSitesRowChanged As DomainsInSitesRowChangeEventHandler
        
        Public Event DomainsInSitesRowDeleting As DomainsInSitesRowChangeEventHandler
        
        Public Event DomainsInSitesRowDeleted As DomainsInSitesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDomainsInSitesRow(ByVal row As DomainsInSitesRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
