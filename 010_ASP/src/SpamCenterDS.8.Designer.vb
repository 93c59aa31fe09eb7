Option Strict Off
Option Explicit On

Partial Public Class SpamCenterDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class GetSiteMessagesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event GetSiteMessagesRowDeleting As GetSiteMessagesRowChangeEventHandler
        
        Public Event GetSiteMessagesRowDeleted As GetSiteMessagesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddGetSiteMessagesRow(ByVal row As GetSiteMessagesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddGetSiteMessagesRow(ByVal msgId As Global.System.Guid, ByVal LoweredEmail As String, ByVal sender As String, ByVal receivedDate As Date, ByVal SCL As Byte, ByVal subject As String) As GetSiteMessagesRow
            Dim rowGetSiteMessagesRow As GetSiteMessagesRow = CType(Me.NewRow,GetSiteMessagesRow)
            Dim columnValuesArray() As Object = New Object() {msgId, LoweredEmail, sender, receivedDate, SCL, subject}
            rowGetSiteMessagesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowGetSiteMessagesRow)
            Return rowGetSiteMessagesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBymsgId(ByVal msgId As Global.System.Guid) As GetSiteMessagesRow
            Return CType(Me.Rows.Find(New Object() {msgId}),GetSiteMessagesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As GetSiteMessagesDataTable = CType(MyBase.Clone,GetSiteMessagesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New GetSiteMessagesDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnmsgId = MyBase.Columns("msgId")
            Me.columnLoweredEmail = MyBase.Columns("LoweredEmail")
            Me.columnsender = MyBase.Columns("sender")
            Me.columnreceivedDate = MyBase.Columns("receivedDate")
            Me.columnSCL = MyBase.Columns("SCL")
            Me.columnsubject = MyBase.Columns("subject")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnmsgId = New Global.System.Data.DataColumn("msgId", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmsgId)
            Me.columnLoweredEmail = New Global.System.Data.DataColumn("LoweredEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoweredEmail)
            Me.columnsender = New Global.System.Data.DataColumn("sender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsender)
            Me.columnreceivedDate = New Global.System.Data.DataColumn("receivedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreceivedDate)
            Me.columnSCL = New Global.System.Data.DataColumn("SCL", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCL)
            Me.columnsubject = New Global.System.Data.DataColumn("subject", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsubject)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnmsgId}, true))
            Me.columnmsgId.AllowDBNull = false
            Me.columnmsgId.Unique = true
            Me.columnLoweredEmail.MaxLength = 256
            Me.columnsender.AllowDBNull = false
            Me.columnsender.MaxLength = 300
            Me.columnreceivedDate.AllowDBNull = false
            Me.columnSCL.AllowDBNull = false
            Me.columnsubject.AllowDBNull = false
            Me.columnsubject.MaxLength = 80
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewGetSiteMessagesRow() As GetSiteMessagesRow
            Return CType(Me.NewRow,GetSiteMessagesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New GetSiteMessagesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(GetSiteMessagesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.GetSiteMessagesRowChangedEvent) Is Nothing) Then
                RaiseEvent GetSiteMessagesRowChanged(Me, New GetSiteMessagesRowChangeEvent(CType(e.Row,GetSiteMessagesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.GetSiteMessagesRowChangingEvent) Is Nothing) Then
                RaiseEvent GetSiteMessagesRowChanging(Me, New GetSiteMessagesRowChangeEvent(CType(e.Row,GetSiteMessagesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.GetSiteMessagesRowDeletedEvent) Is Nothing) Then
                RaiseEvent GetSiteMessagesRowDeleted(Me, New GetSiteMessagesRowChangeEvent(CType(e.Row,GetSiteMessagesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.GetSiteMessagesRowDeletingEvent) Is Nothing) Then
                RaiseEvent GetSiteMessagesRowDeleting(Me, New GetSiteMessagesRowChangeEvent(CType(e.Row,GetSiteMessagesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveGetSiteMessagesRow(ByVal row As GetSiteMessagesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As SpamCenterDS = New SpamCenterDS
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "GetSiteMessagesDataTable"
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
    Partial Public Class UserGroupsInSiteDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnotherID As Global.System.Data.DataColumn
        
        Private columnLoweredEmail As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "UserGroupsInSite"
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
        Public ReadOnly Property otherIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnotherID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LoweredEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoweredEmail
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As UserGroupsInSiteRow
            Get
                Return CType(Me.Rows(index),UserGroupsInSiteRow)
            End Get
        End Property
        
        Public Event UserGroupsInSiteRowChanging As UserGroupsInSiteRowChangeEventHandler
        
        Public Event UserGroupsInSiteRowChanged As UserGroupsInSiteRowChangeEventHandler
        
        Public Event UserGroupsInSiteRowDeleting As UserGroupsInSiteRowChangeEventHandler
        
        Public Event UserGroupsInSiteRowDeleted As UserGroupsInSiteRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUserGroupsInSiteRow(ByVal row As UserGroupsInSiteRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUserGroupsInSiteRow(ByVal otherID As Global.System.Guid, ByVal LoweredEmail As String) As UserGroupsInSiteRow
            Dim rowUserGroupsInSiteRow As UserGroupsInSiteRow = CType(Me.NewRow,UserGroupsInSiteRow)
            Dim columnValuesArray() As Object = New Object() {otherID, LoweredEmail}
            rowUserGroupsInSiteRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUserGroupsInSiteRow)
            Return rowUserGroupsInSiteRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As UserGroupsInSiteDataTable = CType(MyBase.Clone,UserGroupsInSiteDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New UserGroupsInSiteDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnotherID = MyBase.Columns("otherID")
            Me.columnLoweredEmail = MyBase.Columns("LoweredEmail")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnotherID = New Global.System.Data.DataColumn("otherID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnotherID)
            Me.columnLoweredEmail = New Global.System.Data.DataColumn("LoweredEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoweredEmail)
            Me.columnotherID.AllowDBNull = false
            Me.columnLoweredEmail.AllowDBNull = false
            Me.columnLoweredEmail.MaxLength = 256
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewUserGroupsInSiteRow() As UserGroupsInSiteRow
            Return CType(Me.NewRow,UserGroupsInSiteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New UserGroupsInSiteRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(UserGroupsInSiteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.UserGroupsInSiteRowChangedEvent) Is Nothing) Then
                RaiseEvent UserGroupsInSiteRowChanged(Me, New UserGroupsInSiteRowChangeEvent(CType(e.Row,UserGroupsInSiteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.UserGroupsInSiteRowChangingEvent) Is Nothing) Then
                RaiseEvent UserGroupsInSiteRowChanging(Me, New UserGroupsInSiteRowChangeEvent(CType(e.Row,UserGroupsInSiteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.UserGroupsInSiteRowDeletedEvent) Is Nothing) Then
                RaiseEvent UserGroupsInSiteRowDeleted(Me, New UserGroupsInSiteRowChangeEvent(CType(e.Row,UserGroupsInSiteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.UserGroupsInSiteRowDeletingEvent) Is Nothing) Then
                RaiseEvent UserGroupsInSiteRowDeleting(Me, New UserGroupsInSiteRowChangeEvent(CType(e.Row,UserGroupsInSiteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveUserGroupsInSiteRow(ByVal row As UserGroupsInSiteRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As SpamCenterDS = New SpamCenterDS
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "UserGroupsInSiteDataTable"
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
    Partial Public Class ManagedMBsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columngroupID As Global.System.Data.DataColumn
        
        Private columnOwnerId As Global.System.Data.DataColumn
        
        Private columnOwnerEmail As Global.System.Data.DataColumn
        
        Private columnManagedId As Global.System.Data.DataColumn
        
        Private columnManagedEmail As Global.System.Data.DataColumn
        
        Private columnrequestDate As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ManagedMBs"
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
        Public ReadOnly Property groupIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngroupID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OwnerIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOwnerId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OwnerEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOwnerEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ManagedIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnManagedId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ManagedEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnManagedEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property requestDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrequestDate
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ManagedMBsRow
            Get
                Return CType(Me.Rows(index),ManagedMBsRow)
            End Get
        End Property
        
        Public Event ManagedMBsRowChanging As ManagedMBsRowChangeEventHandler
        
        Public Event ManagedMBsRowChanged As ManagedMBsRowChangeEventHandler
        
        Public Event ManagedMBsRowDeleting As ManagedMBsRowChangeEventHandler
        
        Public Event ManagedMBsRowDeleted As ManagedMBsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddManagedMBsRow(ByVal row As ManagedMBsRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
