'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Migrate"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class Migrate
    Inherits Global.System.Data.DataSet
    
    Private tableDomainsInSites As DomainsInSitesDataTable
    
    Private tableSites As SitesDataTable
    
    Private tabletmp_Activity As tmp_ActivityDataTable
    
    Private tabletmp_Blacklist As tmp_BlacklistDataTable
    
    Private tabletmp_Messages As tmp_MessagesDataTable
    
    Private tabletmp_userGroups As tmp_userGroupsDataTable
    
    Private tabletmp_Users As tmp_UsersDataTable
    
    Private tabletmp_Whitelist As tmp_WhitelistDataTable
    
    Private tableActivity As ActivityDataTable
    
    Private tableBlackList As BlackListDataTable
    
    Private tableMessages As MessagesDataTable
    
    Private tableUserGroups As UserGroupsDataTable
    
    Private tableWhiteList As WhiteListDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("DomainsInSites")) Is Nothing) Then
                MyBase.Tables.Add(New DomainsInSitesDataTable(ds.Tables("DomainsInSites")))
            End If
            If (Not (ds.Tables("Sites")) Is Nothing) Then
                MyBase.Tables.Add(New SitesDataTable(ds.Tables("Sites")))
            End If
            If (Not (ds.Tables("tmp_Activity")) Is Nothing) Then
                MyBase.Tables.Add(New tmp_ActivityDataTable(ds.Tables("tmp_Activity")))
            End If
            If (Not (ds.Tables("tmp_Blacklist")) Is Nothing) Then
                MyBase.Tables.Add(New tmp_BlacklistDataTable(ds.Tables("tmp_Blacklist")))
            End If
            If (Not (ds.Tables("tmp_Messages")) Is Nothing) Then
                MyBase.Tables.Add(New tmp_MessagesDataTable(ds.Tables("tmp_Messages")))
            End If
            If (Not (ds.Tables("tmp_userGroups")) Is Nothing) Then
                MyBase.Tables.Add(New tmp_userGroupsDataTable(ds.Tables("tmp_userGroups")))
            End If
            If (Not (ds.Tables("tmp_Users")) Is Nothing) Then
                MyBase.Tables.Add(New tmp_UsersDataTable(ds.Tables("tmp_Users")))
            End If
            If (Not (ds.Tables("tmp_Whitelist")) Is Nothing) Then
                MyBase.Tables.Add(New tmp_WhitelistDataTable(ds.Tables("tmp_Whitelist")))
            End If
            If (Not (ds.Tables("Activity")) Is Nothing) Then
                MyBase.Tables.Add(New ActivityDataTable(ds.Tables("Activity")))
            End If
            If (Not (ds.Tables("BlackList")) Is Nothing) Then
                MyBase.Tables.Add(New BlackListDataTable(ds.Tables("BlackList")))
            End If
            If (Not (ds.Tables("Messages")) Is Nothing) Then
                MyBase.Tables.Add(New MessagesDataTable(ds.Tables("Messages")))
            End If
            If (Not (ds.Tables("UserGroups")) Is Nothing) Then
                MyBase.Tables.Add(New UserGroupsDataTable(ds.Tables("UserGroups")))
            End If
            If (Not (ds.Tables("WhiteList")) Is Nothing) Then
                MyBase.Tables.Add(New WhiteListDataTable(ds.Tables("WhiteList")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property DomainsInSites() As DomainsInSitesDataTable
        Get
            Return Me.tableDomainsInSites
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property Sites() As SitesDataTable
        Get
            Return Me.tableSites
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property tmp_Activity() As tmp_ActivityDataTable
        Get
            Return Me.tabletmp_Activity
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property tmp_Blacklist() As tmp_BlacklistDataTable
        Get
            Return Me.tabletmp_Blacklist
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property tmp_Messages() As tmp_MessagesDataTable
        Get
            Return Me.tabletmp_Messages
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property tmp_userGroups() As tmp_userGroupsDataTable
        Get
            Return Me.tabletmp_userGroups
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property tmp_Users() As tmp_UsersDataTable
        Get
            Return Me.tabletmp_Users
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property tmp_Whitelist() As tmp_WhitelistDataTable
        Get
            Return Me.tabletmp_Whitelist
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property Activity() As ActivityDataTable
        Get
            Return Me.tableActivity
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property BlackList() As BlackListDataTable
        Get
            Return Me.tableBlackList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property Messages() As MessagesDataTable
        Get
            Return Me.tableMessages
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property UserGroups() As UserGroupsDataTable
        Get
            Return Me.tableUserGroups
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property WhiteList() As WhiteListDataTable
        Get
            Return Me.tableWhiteList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As Migrate = CType(MyBase.Clone,Migrate)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("DomainsInSites")) Is Nothing) Then
                MyBase.Tables.Add(New DomainsInSitesDataTable(ds.Tables("DomainsInSites")))
            End If
            If (Not (ds.Tables("Sites")) Is Nothing) Then
                MyBase.Tables.Add(New SitesDataTable(ds.Tables("Sites")))
            End If
            If (Not (ds.Tables("tmp_Activity")) Is Nothing) Then
                MyBase.Tables.Add(New tmp_ActivityDataTable(ds.Tables("tmp_Activity")))
            End If
            If (Not (ds.Tables("tmp_Blacklist")) Is Nothing) Then
                MyBase.Tables.Add(New tmp_BlacklistDataTable(ds.Tables("tmp_Blacklist")))
            End If
            If (Not (ds.Tables("tmp_Messages")) Is Nothing) Then
                MyBase.Tables.Add(New tmp_MessagesDataTable(ds.Tables("tmp_Messages")))
            End If
            If (Not (ds.Tables("tmp_userGroups")) Is Nothing) Then
                MyBase.Tables.Add(New tmp_userGroupsDataTable(ds.Tables("tmp_userGroups")))
            End If
            If (Not (ds.Tables("tmp_Users")) Is Nothing) Then
                MyBase.Tables.Add(New tmp_UsersDataTable(ds.Tables("tmp_Users")))
            End If
            If (Not (ds.Tables("tmp_Whitelist")) Is Nothing) Then
                MyBase.Tables.Add(New tmp_WhitelistDataTable(ds.Tables("tmp_Whitelist")))
            End If
            If (Not (ds.Tables("Activity")) Is Nothing) Then
                MyBase.Tables.Add(New ActivityDataTable(ds.Tables("Activity")))
            End If
            If (Not (ds.Tables("BlackList")) Is Nothing) Then
                MyBase.Tables.Add(New BlackListDataTable(ds.Tables("BlackList")))
            End If
            If (Not (ds.Tables("Messages")) Is Nothing) Then
                MyBase.Tables.Add(New MessagesDataTable(ds.Tables("Messages")))
            End If
            If (Not (ds.Tables("UserGroups")) Is Nothing) Then
                MyBase.Tables.Add(New UserGroupsDataTable(ds.Tables("UserGroups")))
            End If
            If (Not (ds.Tables("WhiteList")) Is Nothing) Then
                MyBase.Tables.Add(New WhiteListDataTable(ds.Tables("WhiteList")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableDomainsInSites = CType(MyBase.Tables("DomainsInSites"),DomainsInSitesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDomainsInSites) Is Nothing) Then
                Me.tableDomainsInSites.InitVars
            End If
        End If
        Me.tableSites = CType(MyBase.Tables("Sites"),SitesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSites) Is Nothing) Then
                Me.tableSites.InitVars
            End If
        End If
        Me.tabletmp_Activity = CType(MyBase.Tables("tmp_Activity"),tmp_ActivityDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletmp_Activity) Is Nothing) Then
                Me.tabletmp_Activity.InitVars
            End If
        End If
        Me.tabletmp_Blacklist = CType(MyBase.Tables("tmp_Blacklist"),tmp_BlacklistDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletmp_Blacklist) Is Nothing) Then
                Me.tabletmp_Blacklist.InitVars
            End If
        End If
        Me.tabletmp_Messages = CType(MyBase.Tables("tmp_Messages"),tmp_MessagesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletmp_Messages) Is Nothing) Then
                Me.tabletmp_Messages.InitVars
            End If
        End If
        Me.tabletmp_userGroups = CType(MyBase.Tables("tmp_userGroups"),tmp_userGroupsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletmp_userGroups) Is Nothing) Then
                Me.tabletmp_userGroups.InitVars
            End If
        End If
        Me.tabletmp_Users = CType(MyBase.Tables("tmp_Users"),tmp_UsersDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletmp_Users) Is Nothing) Then
                Me.tabletmp_Users.InitVars
            End If
        End If
        Me.tabletmp_Whitelist = CType(MyBase.Tables("tmp_Whitelist"),tmp_WhitelistDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletmp_Whitelist) Is Nothing) Then
                Me.tabletmp_Whitelist.InitVars
            End If
        End If
        Me.tableActivity = CType(MyBase.Tables("Activity"),ActivityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableActivity) Is Nothing) Then
                Me.tableActivity.InitVars
            End If
        End If
        Me.tableBlackList = CType(MyBase.Tables("BlackList"),BlackListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBlackList) Is Nothing) Then
                Me.tableBlackList.InitVars
            End If
        End If
        Me.tableMessages = CType(MyBase.Tables("Messages"),MessagesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMessages) Is Nothing) Then
                Me.tableMessages.InitVars
            End If
        End If
        Me.tableUserGroups = CType(MyBase.Tables("UserGroups"),UserGroupsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUserGroups) Is Nothing) Then
                Me.tableUserGroups.InitVars
            End If
        End If
        Me.tableWhiteList = CType(MyBase.Tables("WhiteList"),WhiteListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableWhiteList) Is Nothing) Then
                Me.tableWhiteList.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "Migrate"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Migrate.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDomainsInSites = New DomainsInSitesDataTable()
        MyBase.Tables.Add(Me.tableDomainsInSites)
        Me.tableSites = New SitesDataTable()
        MyBase.Tables.Add(Me.tableSites)
        Me.tabletmp_Activity = New tmp_ActivityDataTable()
        MyBase.Tables.Add(Me.tabletmp_Activity)
        Me.tabletmp_Blacklist = New tmp_BlacklistDataTable()
        MyBase.Tables.Add(Me.tabletmp_Blacklist)
        Me.tabletmp_Messages = New tmp_MessagesDataTable()
        MyBase.Tables.Add(Me.tabletmp_Messages)
        Me.tabletmp_userGroups = New tmp_userGroupsDataTable()
        MyBase.Tables.Add(Me.tabletmp_userGroups)
        Me.tabletmp_Users = New tmp_UsersDataTable()
        MyBase.Tables.Add(Me.tabletmp_Users)
        Me.tabletmp_Whitelist = New tmp_WhitelistDataTable()
        MyBase.Tables.Add(Me.tabletmp_Whitelist)
        Me.tableActivity = New ActivityDataTable()
        MyBase.Tables.Add(Me.tableActivity)
        Me.tableBlackList = New BlackListDataTable()
        MyBase.Tables.Add(Me.tableBlackList)
        Me.tableMessages = New MessagesDataTable()
        MyBase.Tables.Add(Me.tableMessages)
        Me.tableUserGroups = New UserGroupsDataTable()
        MyBase.Tables.Add(Me.tableUserGroups)
        Me.tableWhiteList = New WhiteListDataTable()
        MyBase.Tables.Add(Me.tableWhiteList)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDomainsInSites() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSites() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetmp_Activity() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetmp_Blacklist() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetmp_Messages() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetmp_userGroups() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetmp_Users() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetmp_Whitelist() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeActivity() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBlackList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeMessages() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeUserGroups() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeWhiteList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As Migrate = New Migrate()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DomainsInSitesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnDomainID As Global.System.Data.DataColumn
        
        Private columnSiteId As Global.System.Data.DataColumn
        
        Private columnDomain As Global.System.Data.DataColumn
        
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
        Public ReadOnly Property DomainIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDomainID
            End Get
        End Property
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDomainsInSitesRow(ByVal DomainID As System.Guid, ByVal SiteId As System.Guid, ByVal Domain As String) As DomainsInSitesRow
            Dim rowDomainsInSitesRow As DomainsInSitesRow = CType(Me.NewRow,DomainsInSitesRow)
            Dim columnValuesArray() As Object = New Object() {DomainID, SiteId, Domain}
            rowDomainsInSitesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDomainsInSitesRow)
            Return rowDomainsInSitesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByDomainID(ByVal DomainID As System.Guid) As DomainsInSitesRow
            Return CType(Me.Rows.Find(New Object() {DomainID}),DomainsInSitesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DomainsInSitesDataTable = CType(MyBase.Clone,DomainsInSitesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DomainsInSitesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDomainID = MyBase.Columns("DomainID")
            Me.columnSiteId = MyBase.Columns("SiteId")
            Me.columnDomain = MyBase.Columns("Domain")
        End Sub
        
    End Class
    
End Class
