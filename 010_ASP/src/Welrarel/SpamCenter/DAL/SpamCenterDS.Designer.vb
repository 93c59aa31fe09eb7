Option Strict Off
Option Explicit On

Partial Public Class SpamCenterDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SitesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSitesRow(ByVal siteID As System.Guid, ByVal adminID As System.Guid, ByVal name As String, ByVal webURL As String, ByVal maxSpamAge As Byte, ByVal allowUserChoiceSpamAge As Boolean, ByVal maxUserSpamAge As Byte, ByVal maxSCL As Byte, ByVal allowUserSCL As Boolean, ByVal minUserSCL As Byte, ByVal emailFrom As String, ByVal updateIncludeSubjects As Boolean, ByVal updateAllowUserChoice As Boolean, ByVal updateFrequency As Byte, ByVal created As Date, ByVal allowShowImages As Boolean, ByVal useAdAuthentication As Boolean, ByVal adServer As String, ByVal adPath As String, ByVal deleteInactiveUsers As Integer, ByVal domain As String, ByVal logo As String, ByVal adUser As String, ByVal adPassword As String) As SitesRow
            Dim rowSitesRow As SitesRow = CType(Me.NewRow,SitesRow)
            Dim columnValuesArray() As Object = New Object() {siteID, adminID, name, webURL, maxSpamAge, allowUserChoiceSpamAge, maxUserSpamAge, maxSCL, allowUserSCL, minUserSCL, emailFrom, updateIncludeSubjects, updateAllowUserChoice, updateFrequency, created, allowShowImages, useAdAuthentication, adServer, adPath, deleteInactiveUsers, domain, logo, adUser, adPassword}
            rowSitesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSitesRow)
            Return rowSitesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBysiteID(ByVal siteID As System.Guid) As SitesRow
            Return CType(Me.Rows.Find(New Object() {siteID}),SitesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SitesDataTable = CType(MyBase.Clone,SitesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SitesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnsiteID = MyBase.Columns("siteID")
            Me.columnadminID = MyBase.Columns("adminID")
            Me.columnname = MyBase.Columns("name")
            Me.columnwebURL = MyBase.Columns("webURL")
            Me.columnmaxSpamAge = MyBase.Columns("maxSpamAge")
            Me.columnallowUserChoiceSpamAge = MyBase.Columns("allowUserChoiceSpamAge")
            Me.columnmaxUserSpamAge = MyBase.Columns("maxUserSpamAge")
            Me.columnmaxSCL = MyBase.Columns("maxSCL")
            Me.columnallowUserSCL = MyBase.Columns("allowUserSCL")
            Me.columnminUserSCL = MyBase.Columns("minUserSCL")
            Me.columnemailFrom = MyBase.Columns("emailFrom")
            Me.columnupdateIncludeSubjects = MyBase.Columns("updateIncludeSubjects")
            Me.columnupdateAllowUserChoice = MyBase.Columns("updateAllowUserChoice")
            Me.columnupdateFrequency = MyBase.Columns("updateFrequency")
            Me.columncreated = MyBase.Columns("created")
            Me.columnallowShowImages = MyBase.Columns("allowShowImages")
            Me.columnuseAdAuthentication = MyBase.Columns("useAdAuthentication")
            Me.columnadServer = MyBase.Columns("adServer")
            Me.columnadPath = MyBase.Columns("adPath")
            Me.columndeleteInactiveUsers = MyBase.Columns("deleteInactiveUsers")
            Me.columndomain = MyBase.Columns("domain")
            Me.columnlogo = MyBase.Columns("logo")
            Me.columnadUser = MyBase.Columns("adUser")
            Me.columnadPassword = MyBase.Columns("adPassword")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnsiteID = New Global.System.Data.DataColumn("siteID", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsiteID)
            Me.columnadminID = New Global.System.Data.DataColumn("adminID", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnadminID)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columnwebURL = New Global.System.Data.DataColumn("webURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnwebURL)
            Me.columnmaxSpamAge = New Global.System.Data.DataColumn("maxSpamAge", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaxSpamAge)
            Me.columnallowUserChoiceSpamAge = New Global.System.Data.DataColumn("allowUserChoiceSpamAge", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnallowUserChoiceSpamAge)
            Me.columnmaxUserSpamAge = New Global.System.Data.DataColumn("maxUserSpamAge", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaxUserSpamAge)
            Me.columnmaxSCL = New Global.System.Data.DataColumn("maxSCL", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaxSCL)
            Me.columnallowUserSCL = New Global.System.Data.DataColumn("allowUserSCL", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnallowUserSCL)
            Me.columnminUserSCL = New Global.System.Data.DataColumn("minUserSCL", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnminUserSCL)
            Me.columnemailFrom = New Global.System.Data.DataColumn("emailFrom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemailFrom)
            Me.columnupdateIncludeSubjects = New Global.System.Data.DataColumn("updateIncludeSubjects", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnupdateIncludeSubjects)
            Me.columnupdateAllowUserChoice = New Global.System.Data.DataColumn("updateAllowUserChoice", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnupdateAllowUserChoice)
            Me.columnupdateFrequency = New Global.System.Data.DataColumn("updateFrequency", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnupdateFrequency)
            Me.columncreated = New Global.System.Data.DataColumn("created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncreated)
            Me.columnallowShowImages = New Global.System.Data.DataColumn("allowShowImages", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnallowShowImages)
            Me.columnuseAdAuthentication = New Global.System.Data.DataColumn("useAdAuthentication", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnuseAdAuthentication)
            Me.columnadServer = New Global.System.Data.DataColumn("adServer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnadServer)
            Me.columnadPath = New Global.System.Data.DataColumn("adPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnadPath)
            Me.columndeleteInactiveUsers = New Global.System.Data.DataColumn("deleteInactiveUsers", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeleteInactiveUsers)
            Me.columndomain = New Global.System.Data.DataColumn("domain", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndomain)
            Me.columnlogo = New Global.System.Data.DataColumn("logo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlogo)
            Me.columnadUser = New Global.System.Data.DataColumn("adUser", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnadUser)
            Me.columnadPassword = New Global.System.Data.DataColumn("adPassword", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnadPassword)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnsiteID}, true))
            Me.columnsiteID.AllowDBNull = false
            Me.columnsiteID.Unique = true
            Me.columnadminID.AllowDBNull = false
            Me.columnname.AllowDBNull = false
            Me.columnname.DefaultValue = CType("",String)
            Me.columnname.MaxLength = 100
            Me.columnwebURL.DefaultValue = CType("http://localhost/spamcenter",String)
            Me.columnwebURL.MaxLength = 200
            Me.columnmaxSpamAge.DefaultValue = CType(7,Byte)
            Me.columnallowUserChoiceSpamAge.DefaultValue = CType(true,Boolean)
            Me.columnmaxUserSpamAge.DefaultValue = CType(30,Byte)
            Me.columnmaxSCL.DefaultValue = CType(9,Byte)
            Me.columnallowUserSCL.DefaultValue = CType(true,Boolean)
            Me.columnminUserSCL.DefaultValue = CType(4,Byte)
            Me.columnemailFrom.DefaultValue = CType("spamcenter@mycorp.com",String)
            Me.columnemailFrom.MaxLength = 100
            Me.columnupdateIncludeSubjects.DefaultValue = CType(true,Boolean)
            Me.columnupdateAllowUserChoice.DefaultValue = CType(true,Boolean)
            Me.columnupdateFrequency.DefaultValue = CType(1,Byte)
            Me.columncreated.AllowDBNull = false
            Me.columnallowShowImages.DefaultValue = CType(true,Boolean)
            Me.columnuseAdAuthentication.DefaultValue = CType(true,Boolean)
            Me.columnadServer.DefaultValue = CType("",String)
            Me.columnadServer.MaxLength = 75
            Me.columnadPath.DefaultValue = CType("",String)
            Me.columnadPath.MaxLength = 75
            Me.columndeleteInactiveUsers.DefaultValue = CType(90,Integer)
            Me.columndomain.DefaultValue = CType("",String)
            Me.columndomain.MaxLength = 75
            Me.columnlogo.MaxLength = 100
            Me.columnadUser.MaxLength = 50
            Me.columnadPassword.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSitesRow() As SitesRow
            Return CType(Me.NewRow,SitesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SitesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SitesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SitesRowChangedEvent) Is Nothing) Then
                RaiseEvent SitesRowChanged(Me, New SitesRowChangeEvent(CType(e.Row,SitesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SitesRowChangingEvent) Is Nothing) Then
                RaiseEvent SitesRowChanging(Me, New SitesRowChangeEvent(CType(e.Row,SitesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SitesRowDeletedEvent) Is Nothing) Then
                RaiseEvent SitesRowDeleted(Me, New SitesRowChangeEvent(CType(e.Row,SitesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SitesRowDeletingEvent) Is Nothing) Then
                RaiseEvent SitesRowDeleting(Me, New SitesRowChangeEvent(CType(e.Row,SitesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSitesRow(ByVal row As SitesRow)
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
            attribute2.FixedValue = "SitesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class aspnet_MembershipDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "aspnet_Membership"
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
        Public ReadOnly Property ApplicationIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplicationId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PasswordFormatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPasswordFormat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PasswordSaltColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPasswordSalt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MobilePINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMobilePIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LoweredEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoweredEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PasswordQuestionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPasswordQuestion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PasswordAnswerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPasswordAnswer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsApprovedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsApproved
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
        Public ReadOnly Property LastPasswordChangedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastPasswordChangedDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastLockoutDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastLockoutDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastMailSentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastMailSent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FailedPasswordAttemptCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFailedPasswordAttemptCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FailedPasswordAttemptWindowStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFailedPasswordAttemptWindowStart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FailedPasswordAnswerAttemptCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFailedPasswordAnswerAttemptCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FailedPasswordAnswerAttemptWindowStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFailedPasswordAnswerAttemptWindowStart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComment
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As aspnet_MembershipRow
            Get
                Return CType(Me.Rows(index),aspnet_MembershipRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addaspnet_MembershipRow(ByVal row As aspnet_MembershipRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addaspnet_MembershipRow( _
                    ByVal ApplicationId As System.Guid,  _
                    ByVal UserId As System.Guid,  _
                    ByVal Password As String,  _
                    ByVal PasswordFormat As Integer,  _
                    ByVal PasswordSalt As String,  _
                    ByVal MobilePIN As String,  _
                    ByVal Email As String,  _
                    ByVal LoweredEmail As String,  _
                    ByVal PasswordQuestion As String,  _
                    ByVal PasswordAnswer As String,  _
                    ByVal IsApproved As Boolean,  _
                    ByVal IsLockedOut As Boolean,  _
                    ByVal CreateDate As Date,  _
                    ByVal LastLoginDate As Date,  _
                    ByVal LastPasswordChangedDate As Date,  _
                    ByVal LastLockoutDate As Date,  _
                    ByVal LastMailSent As Date,  _
                    ByVal FailedPasswordAttemptCount As Integer,  _
                    ByVal FailedPasswordAttemptWindowStart As Date,  _
                    ByVal FailedPasswordAnswerAttemptCount As Integer,  _
                    ByVal FailedPasswordAnswerAttemptWindowStart As Date,  _
                    ByVal Comment As String) As aspnet_MembershipRow
            Dim rowaspnet_MembershipRow As aspnet_MembershipRow = CType(Me.NewRow,aspnet_MembershipRow)
            Dim columnValuesArray() As Object = New Object() {ApplicationId, UserId, Password, PasswordFormat, PasswordSalt, MobilePIN, Email, LoweredEmail, PasswordQuestion, PasswordAnswer, IsApproved, IsLockedOut, CreateDate, LastLoginDate, LastPasswordChangedDate, LastLockoutDate, LastMailSent, FailedPasswordAttemptCount, FailedPasswordAttemptWindowStart, FailedPasswordAnswerAttemptCount, FailedPasswordAnswerAttemptWindowStart, Comment}
            rowaspnet_MembershipRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowaspnet_MembershipRow)
            Return rowaspnet_MembershipRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByUserId(ByVal UserId As System.Guid) As aspnet_MembershipRow
            Return CType(Me.Rows.Find(New Object() {UserId}),aspnet_MembershipRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As aspnet_MembershipDataTable = CType(MyBase.Clone,aspnet_MembershipDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New aspnet_MembershipDataTable()
        End Function
        
    End Class
    
End Class
