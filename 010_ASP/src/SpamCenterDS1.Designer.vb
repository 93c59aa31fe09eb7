Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("SpamCenterDS"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Partial Public Class SpamCenterDS
    Inherits Global.System.Data.DataSet

    Private tableUserGroups As UserGroupsDataTable

    Private tableMessages As MessagesDataTable

    Private tableWhiteList As WhiteListDataTable

    Private tableBlackList As BlackListDataTable

    Private tableRSSMessages As RSSMessagesDataTable

    Private tableSites As SitesDataTable

    Private tableaspnet_Membership As aspnet_MembershipDataTable

    Private tableUsersInRoles As UsersInRolesDataTable

    Private tableDomainsInSites As DomainsInSitesDataTable

    Private tableAgents As AgentsDataTable

    Private tableActivity As ActivityDataTable

    Private tableUserInfo As UserInfoDataTable

    Private tablegetChartData As getChartDataDataTable

    Private tableLicenseData As LicenseDataDataTable

    Private tableReports As ReportsDataTable

    Private tableLicenses As LicensesDataTable

    Private tableUsersInSite As UsersInSiteDataTable

    Private tableGetSiteMessages As GetSiteMessagesDataTable

    Private tableUserGroupsInSite As UserGroupsInSiteDataTable

    Private tableManagedMBs As ManagedMBsDataTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("UserGroups")) Is Nothing) Then
                MyBase.Tables.Add(New UserGroupsDataTable(ds.Tables("UserGroups")))
            End If
            If (Not (ds.Tables("Messages")) Is Nothing) Then
                MyBase.Tables.Add(New MessagesDataTable(ds.Tables("Messages")))
            End If
            If (Not (ds.Tables("WhiteList")) Is Nothing) Then
                MyBase.Tables.Add(New WhiteListDataTable(ds.Tables("WhiteList")))
            End If
            If (Not (ds.Tables("BlackList")) Is Nothing) Then
                MyBase.Tables.Add(New BlackListDataTable(ds.Tables("BlackList")))
            End If
            If (Not (ds.Tables("RSSMessages")) Is Nothing) Then
                MyBase.Tables.Add(New RSSMessagesDataTable(ds.Tables("RSSMessages")))
            End If
            If (Not (ds.Tables("Sites")) Is Nothing) Then
                MyBase.Tables.Add(New SitesDataTable(ds.Tables("Sites")))
            End If
            If (Not (ds.Tables("aspnet_Membership")) Is Nothing) Then
                MyBase.Tables.Add(New aspnet_MembershipDataTable(ds.Tables("aspnet_Membership")))
            End If
            If (Not (ds.Tables("UsersInRoles")) Is Nothing) Then
                MyBase.Tables.Add(New UsersInRolesDataTable(ds.Tables("UsersInRoles")))
            End If
            If (Not (ds.Tables("DomainsInSites")) Is Nothing) Then
                MyBase.Tables.Add(New DomainsInSitesDataTable(ds.Tables("DomainsInSites")))
            End If
            If (Not (ds.Tables("Agents")) Is Nothing) Then
                MyBase.Tables.Add(New AgentsDataTable(ds.Tables("Agents")))
            End If
            If (Not (ds.Tables("Activity")) Is Nothing) Then
                MyBase.Tables.Add(New ActivityDataTable(ds.Tables("Activity")))
            End If
            If (Not (ds.Tables("UserInfo")) Is Nothing) Then
                MyBase.Tables.Add(New UserInfoDataTable(ds.Tables("UserInfo")))
            End If
            If (Not (ds.Tables("getChartData")) Is Nothing) Then
                MyBase.Tables.Add(New getChartDataDataTable(ds.Tables("getChartData")))
            End If
            If (Not (ds.Tables("LicenseData")) Is Nothing) Then
                MyBase.Tables.Add(New LicenseDataDataTable(ds.Tables("LicenseData")))
            End If
            If (Not (ds.Tables("Reports")) Is Nothing) Then
                MyBase.Tables.Add(New ReportsDataTable(ds.Tables("Reports")))
            End If
            If (Not (ds.Tables("Licenses")) Is Nothing) Then
                MyBase.Tables.Add(New LicensesDataTable(ds.Tables("Licenses")))
            End If
            If (Not (ds.Tables("UsersInSite")) Is Nothing) Then
                MyBase.Tables.Add(New UsersInSiteDataTable(ds.Tables("UsersInSite")))
            End If
            If (Not (ds.Tables("GetSiteMessages")) Is Nothing) Then
                MyBase.Tables.Add(New GetSiteMessagesDataTable(ds.Tables("GetSiteMessages")))
            End If
            If (Not (ds.Tables("UserGroupsInSite")) Is Nothing) Then
                MyBase.Tables.Add(New UserGroupsInSiteDataTable(ds.Tables("UserGroupsInSite")))
            End If
            If (Not (ds.Tables("ManagedMBs")) Is Nothing) Then
                MyBase.Tables.Add(New ManagedMBsDataTable(ds.Tables("ManagedMBs")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub


    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property UserGroups() As UserGroupsDataTable
        Get
            Return Me.tableUserGroups
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Messages() As MessagesDataTable
        Get
            Return Me.tableMessages
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property WhiteList() As WhiteListDataTable
        Get
            Return Me.tableWhiteList
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property BlackList() As BlackListDataTable
        Get
            Return Me.tableBlackList
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property RSSMessages() As RSSMessagesDataTable
        Get
            Return Me.tableRSSMessages
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Sites() As SitesDataTable
        Get
            Return Me.tableSites
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property aspnet_Membership() As aspnet_MembershipDataTable
        Get
            Return Me.tableaspnet_Membership
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property UsersInRoles() As UsersInRolesDataTable
        Get
            Return Me.tableUsersInRoles
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property DomainsInSites() As DomainsInSitesDataTable
        Get
            Return Me.tableDomainsInSites
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Agents() As AgentsDataTable
        Get
            Return Me.tableAgents
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Activity() As ActivityDataTable
        Get
            Return Me.tableActivity
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property UserInfo() As UserInfoDataTable
        Get
            Return Me.tableUserInfo
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property getChartData() As getChartDataDataTable
        Get
            Return Me.tablegetChartData
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property LicenseData() As LicenseDataDataTable
        Get
            Return Me.tableLicenseData
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Reports() As ReportsDataTable
        Get
            Return Me.tableReports
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Licenses() As LicensesDataTable
        Get
            Return Me.tableLicenses
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property UsersInSite() As UsersInSiteDataTable
        Get
            Return Me.tableUsersInSite
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property GetSiteMessages() As GetSiteMessagesDataTable
        Get
            Return Me.tableGetSiteMessages
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property UserGroupsInSite() As UserGroupsInSiteDataTable
        Get
            Return Me.tableUserGroupsInSite
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ManagedMBs() As ManagedMBsDataTable
        Get
            Return Me.tableManagedMBs
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As SpamCenterDS = CType(MyBase.Clone, SpamCenterDS)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("UserGroups")) Is Nothing) Then
                MyBase.Tables.Add(New UserGroupsDataTable(ds.Tables("UserGroups")))
            End If
            If (Not (ds.Tables("Messages")) Is Nothing) Then
                MyBase.Tables.Add(New MessagesDataTable(ds.Tables("Messages")))
            End If
            If (Not (ds.Tables("WhiteList")) Is Nothing) Then
                MyBase.Tables.Add(New WhiteListDataTable(ds.Tables("WhiteList")))
            End If
            If (Not (ds.Tables("BlackList")) Is Nothing) Then
                MyBase.Tables.Add(New BlackListDataTable(ds.Tables("BlackList")))
            End If
            If (Not (ds.Tables("RSSMessages")) Is Nothing) Then
                MyBase.Tables.Add(New RSSMessagesDataTable(ds.Tables("RSSMessages")))
            End If
            If (Not (ds.Tables("Sites")) Is Nothing) Then
                MyBase.Tables.Add(New SitesDataTable(ds.Tables("Sites")))
            End If
            If (Not (ds.Tables("aspnet_Membership")) Is Nothing) Then
                MyBase.Tables.Add(New aspnet_MembershipDataTable(ds.Tables("aspnet_Membership")))
            End If
            If (Not (ds.Tables("UsersInRoles")) Is Nothing) Then
                MyBase.Tables.Add(New UsersInRolesDataTable(ds.Tables("UsersInRoles")))
            End If
            If (Not (ds.Tables("DomainsInSites")) Is Nothing) Then
                MyBase.Tables.Add(New DomainsInSitesDataTable(ds.Tables("DomainsInSites")))
            End If
            If (Not (ds.Tables("Agents")) Is Nothing) Then
                MyBase.Tables.Add(New AgentsDataTable(ds.Tables("Agents")))
            End If
            If (Not (ds.Tables("Activity")) Is Nothing) Then
                MyBase.Tables.Add(New ActivityDataTable(ds.Tables("Activity")))
            End If
            If (Not (ds.Tables("UserInfo")) Is Nothing) Then
                MyBase.Tables.Add(New UserInfoDataTable(ds.Tables("UserInfo")))
            End If
            If (Not (ds.Tables("getChartData")) Is Nothing) Then
                MyBase.Tables.Add(New getChartDataDataTable(ds.Tables("getChartData")))
            End If
            If (Not (ds.Tables("LicenseData")) Is Nothing) Then
                MyBase.Tables.Add(New LicenseDataDataTable(ds.Tables("LicenseData")))
            End If
            If (Not (ds.Tables("Reports")) Is Nothing) Then
                MyBase.Tables.Add(New ReportsDataTable(ds.Tables("Reports")))
            End If
            If (Not (ds.Tables("Licenses")) Is Nothing) Then
                MyBase.Tables.Add(New LicensesDataTable(ds.Tables("Licenses")))
            End If
            If (Not (ds.Tables("UsersInSite")) Is Nothing) Then
                MyBase.Tables.Add(New UsersInSiteDataTable(ds.Tables("UsersInSite")))
            End If
            If (Not (ds.Tables("GetSiteMessages")) Is Nothing) Then
                MyBase.Tables.Add(New GetSiteMessagesDataTable(ds.Tables("GetSiteMessages")))
            End If
            If (Not (ds.Tables("UserGroupsInSite")) Is Nothing) Then
                MyBase.Tables.Add(New UserGroupsInSiteDataTable(ds.Tables("UserGroupsInSite")))
            End If
            If (Not (ds.Tables("ManagedMBs")) Is Nothing) Then
                MyBase.Tables.Add(New ManagedMBsDataTable(ds.Tables("ManagedMBs")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableUserGroups = CType(MyBase.Tables("UserGroups"), UserGroupsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableUserGroups) Is Nothing) Then
                Me.tableUserGroups.InitVars()
            End If
        End If
        Me.tableMessages = CType(MyBase.Tables("Messages"), MessagesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableMessages) Is Nothing) Then
                Me.tableMessages.InitVars()
            End If
        End If
        Me.tableWhiteList = CType(MyBase.Tables("WhiteList"), WhiteListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableWhiteList) Is Nothing) Then
                Me.tableWhiteList.InitVars()
            End If
        End If
        Me.tableBlackList = CType(MyBase.Tables("BlackList"), BlackListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableBlackList) Is Nothing) Then
                Me.tableBlackList.InitVars()
            End If
        End If
        Me.tableRSSMessages = CType(MyBase.Tables("RSSMessages"), RSSMessagesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableRSSMessages) Is Nothing) Then
                Me.tableRSSMessages.InitVars()
            End If
        End If
        Me.tableSites = CType(MyBase.Tables("Sites"), SitesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableSites) Is Nothing) Then
                Me.tableSites.InitVars()
            End If
        End If
        Me.tableaspnet_Membership = CType(MyBase.Tables("aspnet_Membership"), aspnet_MembershipDataTable)
        If (initTable = True) Then
            If (Not (Me.tableaspnet_Membership) Is Nothing) Then
                Me.tableaspnet_Membership.InitVars()
            End If
        End If
        Me.tableUsersInRoles = CType(MyBase.Tables("UsersInRoles"), UsersInRolesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableUsersInRoles) Is Nothing) Then
                Me.tableUsersInRoles.InitVars()
            End If
        End If
        Me.tableDomainsInSites = CType(MyBase.Tables("DomainsInSites"), DomainsInSitesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableDomainsInSites) Is Nothing) Then
                Me.tableDomainsInSites.InitVars()
            End If
        End If
        Me.tableAgents = CType(MyBase.Tables("Agents"), AgentsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableAgents) Is Nothing) Then
                Me.tableAgents.InitVars()
            End If
        End If
        Me.tableActivity = CType(MyBase.Tables("Activity"), ActivityDataTable)
        If (initTable = True) Then
            If (Not (Me.tableActivity) Is Nothing) Then
                Me.tableActivity.InitVars()
            End If
        End If
        Me.tableUserInfo = CType(MyBase.Tables("UserInfo"), UserInfoDataTable)
        If (initTable = True) Then
            If (Not (Me.tableUserInfo) Is Nothing) Then
                Me.tableUserInfo.InitVars()
            End If
        End If
        Me.tablegetChartData = CType(MyBase.Tables("getChartData"), getChartDataDataTable)
        If (initTable = True) Then
            If (Not (Me.tablegetChartData) Is Nothing) Then
                Me.tablegetChartData.InitVars()
            End If
        End If
        Me.tableLicenseData = CType(MyBase.Tables("LicenseData"), LicenseDataDataTable)
        If (initTable = True) Then
            If (Not (Me.tableLicenseData) Is Nothing) Then
                Me.tableLicenseData.InitVars()
            End If
        End If
        Me.tableReports = CType(MyBase.Tables("Reports"), ReportsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableReports) Is Nothing) Then
                Me.tableReports.InitVars()
            End If
        End If
        Me.tableLicenses = CType(MyBase.Tables("Licenses"), LicensesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableLicenses) Is Nothing) Then
                Me.tableLicenses.InitVars()
            End If
        End If
        Me.tableUsersInSite = CType(MyBase.Tables("UsersInSite"), UsersInSiteDataTable)
        If (initTable = True) Then
            If (Not (Me.tableUsersInSite) Is Nothing) Then
                Me.tableUsersInSite.InitVars()
            End If
        End If
        Me.tableGetSiteMessages = CType(MyBase.Tables("GetSiteMessages"), GetSiteMessagesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableGetSiteMessages) Is Nothing) Then
                Me.tableGetSiteMessages.InitVars()
            End If
        End If
        Me.tableUserGroupsInSite = CType(MyBase.Tables("UserGroupsInSite"), UserGroupsInSiteDataTable)
        If (initTable = True) Then
            If (Not (Me.tableUserGroupsInSite) Is Nothing) Then
                Me.tableUserGroupsInSite.InitVars()
            End If
        End If
        Me.tableManagedMBs = CType(MyBase.Tables("ManagedMBs"), ManagedMBsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableManagedMBs) Is Nothing) Then
                Me.tableManagedMBs.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "SpamCenterDS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/SpamCenterDS.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableUserGroups = New UserGroupsDataTable()
        MyBase.Tables.Add(Me.tableUserGroups)
        Me.tableMessages = New MessagesDataTable()
        MyBase.Tables.Add(Me.tableMessages)
        Me.tableWhiteList = New WhiteListDataTable()
        MyBase.Tables.Add(Me.tableWhiteList)
        Me.tableBlackList = New BlackListDataTable()
        MyBase.Tables.Add(Me.tableBlackList)
        Me.tableRSSMessages = New RSSMessagesDataTable()
        MyBase.Tables.Add(Me.tableRSSMessages)
        Me.tableSites = New SitesDataTable()
        MyBase.Tables.Add(Me.tableSites)
        Me.tableaspnet_Membership = New aspnet_MembershipDataTable()
        MyBase.Tables.Add(Me.tableaspnet_Membership)
        Me.tableUsersInRoles = New UsersInRolesDataTable()
        MyBase.Tables.Add(Me.tableUsersInRoles)
        Me.tableDomainsInSites = New DomainsInSitesDataTable()
        MyBase.Tables.Add(Me.tableDomainsInSites)
        Me.tableAgents = New AgentsDataTable()
        MyBase.Tables.Add(Me.tableAgents)
        Me.tableActivity = New ActivityDataTable()
        MyBase.Tables.Add(Me.tableActivity)
        Me.tableUserInfo = New UserInfoDataTable()
        MyBase.Tables.Add(Me.tableUserInfo)
        Me.tablegetChartData = New getChartDataDataTable()
        MyBase.Tables.Add(Me.tablegetChartData)
        Me.tableLicenseData = New LicenseDataDataTable()
        MyBase.Tables.Add(Me.tableLicenseData)
        Me.tableReports = New ReportsDataTable()
        MyBase.Tables.Add(Me.tableReports)
        Me.tableLicenses = New LicensesDataTable()
        MyBase.Tables.Add(Me.tableLicenses)
        Me.tableUsersInSite = New UsersInSiteDataTable()
        MyBase.Tables.Add(Me.tableUsersInSite)
        Me.tableGetSiteMessages = New GetSiteMessagesDataTable()
        MyBase.Tables.Add(Me.tableGetSiteMessages)
        Me.tableUserGroupsInSite = New UserGroupsInSiteDataTable()
        MyBase.Tables.Add(Me.tableUserGroupsInSite)
        Me.tableManagedMBs = New ManagedMBsDataTable()
        MyBase.Tables.Add(Me.tableManagedMBs)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeUserGroups() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeMessages() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeWhiteList() As Boolean
        Return False
    End Function

End Class
