Option Strict Off
Option Explicit On

Namespace SpamCenterDSTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class UserGroupsTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "UserGroups"
            tableMapping.ColumnMappings.Add("groupID", "groupID")
            tableMapping.ColumnMappings.Add("userID", "userID")
            tableMapping.ColumnMappings.Add("otherID", "otherID")
            tableMapping.ColumnMappings.Add("LoweredEmail", "LoweredEmail")
            tableMapping.ColumnMappings.Add("validated", "validated")
            tableMapping.ColumnMappings.Add("confirmationCode", "confirmationCode")
            tableMapping.ColumnMappings.Add("requestDate", "requestDate")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = System.Configuration.ConfigurationManager.ConnectionStrings("SQLServices").ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(2) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT g.groupID, g.userID, g.otherID, m.LoweredEmail, g.validated, g.confirmati"& _ 
                "onCode, g.requestDate FROM UserGroups g INNER JOIN aspnet_Membership m ON m.User"& _ 
                "Id = g.otherID WHERE (g.userID = @userID) AND (g.validated = 1) ORDER BY m.Lower"& _ 
                "edEmail"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@userID", Global.System.Data.SqlDbType.UniqueIdentifier, 16, Global.System.Data.ParameterDirection.Input, 0, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT g.groupID, g.userID, g.otherID, m.LoweredEmail, g.validated, g.confirmati"& _ 
                "onCode, g.requestDate FROM UserGroups g INNER JOIN aspnet_Membership m ON m.User"& _ 
                "Id = g.otherID WHERE (g.confirmationCode = @confirmationCode)"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@confirmationCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT g.groupID, g.userID, g.otherID, m.LoweredEmail, g.validated, g.confirmati"& _ 
                "onCode, g.requestDate FROM UserGroups g INNER JOIN aspnet_Membership m ON m.User"& _ 
                "Id = g.otherID WHERE (g.userID = @userID) AND (g.confirmationCode = 'AutoLogin')"& _ 
                " ORDER BY m.LoweredEmail"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@userID", Global.System.Data.SqlDbType.UniqueIdentifier, 16, Global.System.Data.ParameterDirection.Input, 0, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByUserID(ByVal dataTable As SpamCenterDS.UserGroupsDataTable, ByVal userID As System.Guid) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(userID,System.Guid)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByUserID(ByVal userID As System.Guid) As SpamCenterDS.UserGroupsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(userID,System.Guid)
            Dim dataTable As SpamCenterDS.UserGroupsDataTable = New SpamCenterDS.UserGroupsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByConfirmationCode(ByVal confirmationCode As String) As SpamCenterDS.UserGroupsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (confirmationCode Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(confirmationCode,String)
            End If
            Dim dataTable As SpamCenterDS.UserGroupsDataTable = New SpamCenterDS.UserGroupsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetUserAliases(ByVal userID As System.Guid) As SpamCenterDS.UserGroupsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(userID,System.Guid)
            Dim dataTable As SpamCenterDS.UserGroupsDataTable = New SpamCenterDS.UserGroupsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        'The site's mailboxes that others manage (Managed Mailboxes page)
        Public Overridable Function FillUserGroupsInSite(ByVal dataTable As SpamCenterDS.UserGroupsInSiteDataTable, ByVal siteID As System.Guid) As Integer
            Return FillInSite(dataTable, "SELECT DISTINCT g.otherID, m.LoweredEmail FROM UserGroups g INNER JOIN aspnet_Membership m ON m.UserId = g.otherID WHERE " & InSite & " ORDER BY m.LoweredEmail", siteID)
        End Function

        'Who manages which of the site's mailboxes
        Public Overridable Function FillManagedMBs(ByVal dataTable As SpamCenterDS.ManagedMBsDataTable, ByVal siteID As System.Guid) As Integer
            Return FillInSite(dataTable, "SELECT g.groupID, g.userID AS OwnerId, o.LoweredEmail AS OwnerEmail, g.otherID AS ManagedId, m.LoweredEmail AS ManagedEmail, g.requestDate FROM UserGroups g INNER JOIN aspnet_Membership m ON m.UserId = g.otherID INNER JOIN aspnet_Membership o ON o.UserId = g.userID WHERE " & InSite & " ORDER BY o.LoweredEmail", siteID)
        End Function

        Private Const InSite As String = "g.validated = 1 AND EXISTS (SELECT 1 FROM DomainsInSites d WHERE (d.SiteId = @siteID) AND (m.LoweredEmail LIKE CONCAT('%@', d.Domain)))"

        Private Function FillInSite(ByVal dataTable As Global.System.Data.DataTable, ByVal sql As String, ByVal siteID As System.Guid) As Integer
            Dim command As New Global.System.Data.SqlClient.SqlCommand(sql, Me.Connection)
            command.Parameters.Add("@siteID", Global.System.Data.SqlDbType.UniqueIdentifier).Value = siteID
            Me.Adapter.SelectCommand = command
            Return Me.Adapter.Fill(dataTable)
        End Function
    End Class
    
End Namespace
