Option Strict Off
Option Explicit On

Partial Public Class SpamCenterDS
	Inherits Global.System.Data.DataSet
	
	Partial Public Class ActivityDataTable
		Inherits Global.System.Data.DataTable
		Implements Global.System.Collections.IEnumerable
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Private Sub InitClass()
			Me.columnactivityID = New Global.System.Data.DataColumn("activityID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnactivityID)
			Me.columnsiteID = New Global.System.Data.DataColumn("siteID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnsiteID)
			Me.columnactivityDate = New Global.System.Data.DataColumn("activityDate", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnactivityDate)
			Me.columnnewMessages = New Global.System.Data.DataColumn("newMessages", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnnewMessages)
			Me.columnreleasedMessages = New Global.System.Data.DataColumn("releasedMessages", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnreleasedMessages)
			Me.columnlogins = New Global.System.Data.DataColumn("logins", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnlogins)
			Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnactivityID}, true))
			Me.columnactivityID.AllowDBNull = false
			Me.columnactivityID.Unique = true
			Me.columnsiteID.AllowDBNull = false
			Me.columnactivityDate.AllowDBNull = false
			Me.columnnewMessages.AllowDBNull = false
			Me.columnreleasedMessages.AllowDBNull = false
			Me.columnlogins.AllowDBNull = false
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function NewActivityRow() As ActivityRow
			Return CType(Me.NewRow,ActivityRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
			Return New ActivityRow(builder)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function GetRowType() As Global.System.Type
			Return GetType(ActivityRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanged(e)
			If (Not (Me.ActivityRowChangedEvent) Is Nothing) Then
				RaiseEvent ActivityRowChanged(Me, New ActivityRowChangeEvent(CType(e.Row,ActivityRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanging(e)
			If (Not (Me.ActivityRowChangingEvent) Is Nothing) Then
				RaiseEvent ActivityRowChanging(Me, New ActivityRowChangeEvent(CType(e.Row,ActivityRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleted(e)
			If (Not (Me.ActivityRowDeletedEvent) Is Nothing) Then
				RaiseEvent ActivityRowDeleted(Me, New ActivityRowChangeEvent(CType(e.Row,ActivityRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleting(e)
			If (Not (Me.ActivityRowDeletingEvent) Is Nothing) Then
				RaiseEvent ActivityRowDeleting(Me, New ActivityRowChangeEvent(CType(e.Row,ActivityRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub RemoveActivityRow(ByVal row As ActivityRow)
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
			attribute2.FixedValue = "ActivityDataTable"
			type.Attributes.Add(attribute2)
			type.Particle = sequence
			Return type
		End Function
	End Class
	
	'''<summary>
	'''Represents the strongly named DataTable class.
	'''</summary>
	<Global.System.Serializable(),  _
	 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
	Public Class UserInfoDataTable
		Inherits Global.System.Data.DataTable
		Implements Global.System.Collections.IEnumerable
		
		Private columnLoweredEmail As Global.System.Data.DataColumn
		
		Private columnIsLockedOut As Global.System.Data.DataColumn
		
		Private columnCreateDate As Global.System.Data.DataColumn
		
		Private columnLastLoginDate As Global.System.Data.DataColumn
		
		Private columnUserID As Global.System.Data.DataColumn
		
		Private columnlastMessageSent As Global.System.Data.DataColumn
		
		Private Shared columnlastMessageSent_defaultValue As Date = Global.System.DateTime.Parse("01/01/1975 00:00:00")
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub New()
			MyBase.New
			Me.TableName = "UserInfo"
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
		Public ReadOnly Property LoweredEmailColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnLoweredEmail
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property IsLockedOutColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnIsLockedOut
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property CreateDateColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnCreateDate
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property LastLoginDateColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnLastLoginDate
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property UserIDColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnUserID
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property lastMessageSentColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnlastMessageSent
			End Get
		End Property
		
		<Global.System.ComponentModel.Browsable(false),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property Count() As Integer
			Get
				Return Me.Rows.Count
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Default ReadOnly Property Item(ByVal index As Integer) As UserInfoRow
			Get
				Return CType(Me.Rows(index),UserInfoRow)
			End Get
		End Property
		
		Public Event UserInfoRowChanging As UserInfoRowChangeEventHandler
		
		Public Event UserInfoRowChanged As UserInfoRowChangeEventHandler
		
		Public Event UserInfoRowDeleting As UserInfoRowChangeEventHandler
		
		Public Event UserInfoRowDeleted As UserInfoRowChangeEventHandler
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overloads Sub AddUserInfoRow(ByVal row As UserInfoRow)
			Me.Rows.Add(row)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overloads Function AddUserInfoRow(ByVal LoweredEmail As String, ByVal IsLockedOut As Boolean, ByVal CreateDate As Date, ByVal LastLoginDate As Date, ByVal UserID As System.Guid, ByVal lastMessageSent As Date) As UserInfoRow
			Dim rowUserInfoRow As UserInfoRow = CType(Me.NewRow,UserInfoRow)
			Dim columnValuesArray() As Object = New Object() {LoweredEmail, IsLockedOut, CreateDate, LastLoginDate, UserID, lastMessageSent}
			rowUserInfoRow.ItemArray = columnValuesArray
			Me.Rows.Add(rowUserInfoRow)
			Return rowUserInfoRow
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function FindByUserID(ByVal UserID As System.Guid) As UserInfoRow
			Return CType(Me.Rows.Find(New Object() {UserID}),UserInfoRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
			Return Me.Rows.GetEnumerator
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overrides Function Clone() As Global.System.Data.DataTable
			Dim cln As UserInfoDataTable = CType(MyBase.Clone,UserInfoDataTable)
			cln.InitVars
			Return cln
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
			Return New UserInfoDataTable()
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Friend Sub InitVars()
			Me.columnLoweredEmail = MyBase.Columns("LoweredEmail")
			Me.columnIsLockedOut = MyBase.Columns("IsLockedOut")
			Me.columnCreateDate = MyBase.Columns("CreateDate")
			Me.columnLastLoginDate = MyBase.Columns("LastLoginDate")
			Me.columnUserID = MyBase.Columns("UserID")
			Me.columnlastMessageSent = MyBase.Columns("lastMessageSent")
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Private Sub InitClass()
			Me.columnLoweredEmail = New Global.System.Data.DataColumn("LoweredEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnLoweredEmail)
			Me.columnIsLockedOut = New Global.System.Data.DataColumn("IsLockedOut", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnIsLockedOut)
			Me.columnCreateDate = New Global.System.Data.DataColumn("CreateDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnCreateDate)
			Me.columnLastLoginDate = New Global.System.Data.DataColumn("LastLoginDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnLastLoginDate)
			Me.columnUserID = New Global.System.Data.DataColumn("UserID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnUserID)
			Me.columnlastMessageSent = New Global.System.Data.DataColumn("lastMessageSent", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnlastMessageSent)
			Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnUserID}, true))
			Me.columnLoweredEmail.MaxLength = 256
			Me.columnIsLockedOut.AllowDBNull = false
			Me.columnCreateDate.AllowDBNull = false
			Me.columnLastLoginDate.AllowDBNull = false
			Me.columnUserID.AllowDBNull = false
			Me.columnUserID.Unique = true
			Me.columnlastMessageSent.AllowDBNull = false
			Me.columnlastMessageSent.DefaultValue = CType(columnlastMessageSent_defaultValue,Object)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function NewUserInfoRow() As UserInfoRow
			Return CType(Me.NewRow,UserInfoRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
			Return New UserInfoRow(builder)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function GetRowType() As Global.System.Type
			Return GetType(UserInfoRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanged(e)
			If (Not (Me.UserInfoRowChangedEvent) Is Nothing) Then
				RaiseEvent UserInfoRowChanged(Me, New UserInfoRowChangeEvent(CType(e.Row,UserInfoRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanging(e)
			If (Not (Me.UserInfoRowChangingEvent) Is Nothing) Then
				RaiseEvent UserInfoRowChanging(Me, New UserInfoRowChangeEvent(CType(e.Row,UserInfoRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleted(e)
			If (Not (Me.UserInfoRowDeletedEvent) Is Nothing) Then
				RaiseEvent UserInfoRowDeleted(Me, New UserInfoRowChangeEvent(CType(e.Row,UserInfoRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleting(e)
			If (Not (Me.UserInfoRowDeletingEvent) Is Nothing) Then
				RaiseEvent UserInfoRowDeleting(Me, New UserInfoRowChangeEvent(CType(e.Row,UserInfoRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub RemoveUserInfoRow(ByVal row As UserInfoRow)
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
			attribute2.FixedValue = "UserInfoDataTable"
			type.Attributes.Add(attribute2)
			type.Particle = sequence
			Return type
		End Function
	End Class
	
	'''<summary>
	'''Represents the strongly named DataTable class.
	'''</summary>
	<Global.System.Serializable(),  _
	 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
	Partial Public Class getChartDataDataTable
		Inherits Global.System.Data.DataTable
		Implements Global.System.Collections.IEnumerable
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub New()
			MyBase.New
			Me.TableName = "getChartData"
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
		
		<Global.System.ComponentModel.Browsable(false),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property Count() As Integer
			Get
				Return Me.Rows.Count
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Default ReadOnly Property Item(ByVal index As Integer) As getChartDataRow
			Get
				Return CType(Me.Rows(index),getChartDataRow)
			End Get
		End Property
		
		Public Event getChartDataRowChanging As getChartDataRowChangeEventHandler
		
		Public Event getChartDataRowChanged As getChartDataRowChangeEventHandler
		
		Public Event getChartDataRowDeleting As getChartDataRowChangeEventHandler
		
		Public Event getChartDataRowDeleted As getChartDataRowChangeEventHandler
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overloads Sub AddgetChartDataRow(ByVal row As getChartDataRow)
			Me.Rows.Add(row)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overloads Function AddgetChartDataRow() As getChartDataRow
			Dim rowgetChartDataRow As getChartDataRow = CType(Me.NewRow,getChartDataRow)
			Dim columnValuesArray() As Object = New Object(-1) {}
			rowgetChartDataRow.ItemArray = columnValuesArray
			Me.Rows.Add(rowgetChartDataRow)
			Return rowgetChartDataRow
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
			Return Me.Rows.GetEnumerator
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overrides Function Clone() As Global.System.Data.DataTable
			Dim cln As getChartDataDataTable = CType(MyBase.Clone,getChartDataDataTable)
			cln.InitVars
			Return cln
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
			Return New getChartDataDataTable()
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Friend Sub InitVars()
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Private Sub InitClass()
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function NewgetChartDataRow() As getChartDataRow
			Return CType(Me.NewRow,getChartDataRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
			Return New getChartDataRow(builder)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function GetRowType() As Global.System.Type
			Return GetType(getChartDataRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanged(e)
			If (Not (Me.getChartDataRowChangedEvent) Is Nothing) Then
				RaiseEvent getChartDataRowChanged(Me, New getChartDataRowChangeEvent(CType(e.Row,getChartDataRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanging(e)
			If (Not (Me.getChartDataRowChangingEvent) Is Nothing) Then
				RaiseEvent getChartDataRowChanging(Me, New getChartDataRowChangeEvent(CType(e.Row,getChartDataRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleted(e)
			If (Not (Me.getChartDataRowDeletedEvent) Is Nothing) Then
				RaiseEvent getChartDataRowDeleted(Me, New getChartDataRowChangeEvent(CType(e.Row,getChartDataRow), e.Action))
			End If
		End Sub
		
	End Class
	
End Class
