Namespace MigrateTableAdapters

    '''<summary>
    '''The connection the migration's table adapters share: GetData fills a typed table with a query,
    '''Insert runs a statement; the @parameters of either take the given values in their order.
    '''</summary>
    Public MustInherit Class MigrateTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Each adapter instance makes its own connection on first use from the SpamCenterDB string
        ''' of CreateDB's settings and keeps it, so the adapters Program creates do not share one.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection

        Friend ReadOnly Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me._connection = New Global.System.Data.SqlClient.SqlConnection(Global.Welrarel.SpamCenter.CreateDB.My.MySettings.Default.SpamCenterDB)
                End If
                Return Me._connection
            End Get
        End Property

        Protected Function Command(ByVal commandText As String, ByVal values() As Object) As Global.System.Data.SqlClient.SqlCommand
            Dim result As New Global.System.Data.SqlClient.SqlCommand(commandText, Me.Connection)
            ' Names come from the SQL text in order of appearance and the i-th value goes to the
            ' i-th name, so in the Messages insert @msgID takes msgID, @userID takes userID, and
            ' so on. Values must follow the order the names occur, and more values than names
            ' makes names(i) throw.
            Dim names = Global.System.Text.RegularExpressions.Regex.Matches(commandText, "@\w+")
            For i As Integer = 0 To values.Length - 1
                ' AddWithValue picks the SQL type from each value, and a DBNull.Value passed on
                ' from a source row becomes NULL in the statement.
                result.Parameters.AddWithValue(names(i).Value, values(i))
            Next
            Return result
        End Function

        Protected Function Fill(Of T As Global.System.Data.DataTable)(ByVal dataTable As T, ByVal commandText As String, ByVal ParamArray values() As Object) As T
            ' SqlDataAdapter.Fill opens the connection when it is closed and closes it afterwards,
            ' so unlike Execute this does not open it. Rows are added to the table passed in,
            ' which is also the return value.
            Dim adapter As New Global.System.Data.SqlClient.SqlDataAdapter(Me.Command(commandText, values))
            adapter.Fill(dataTable)
            Return dataTable
        End Function

        Protected Function Execute(ByVal commandText As String, ByVal ParamArray values() As Object) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.Command(commandText, values)
            ' ExecuteNonQuery needs an open connection. The Finally closes it even when the
            ' statement throws, so the adapter's next call can open it again instead of failing on
            ' a connection that is already open.
            Me.Connection.Open()
            Try
                Return command.ExecuteNonQuery
            Finally
                Me.Connection.Close()
            End Try
        End Function
    End Class

    Public Class tmp_UsersTableAdapter
        Inherits MigrateTableAdapter
        Public Function GetData() As Migrate.tmp_UsersDataTable
            Return Fill(New Migrate.tmp_UsersDataTable, "SELECT * FROM tmp_Users")
        End Function
    End Class

    Public Class tmp_MessagesTableAdapter
        Inherits MigrateTableAdapter
        Public Function GetData() As Migrate.tmp_MessagesDataTable
            Return Fill(New Migrate.tmp_MessagesDataTable, "SELECT * FROM tmp_Messages")
        End Function
    End Class

    Public Class tmp_BlacklistTableAdapter
        Inherits MigrateTableAdapter
        Public Function GetData() As Migrate.tmp_BlacklistDataTable
            Return Fill(New Migrate.tmp_BlacklistDataTable, "SELECT * FROM tmp_Blacklist")
        End Function
    End Class

    Public Class tmp_WhitelistTableAdapter
        Inherits MigrateTableAdapter
        Public Function GetData() As Migrate.tmp_WhitelistDataTable
            Return Fill(New Migrate.tmp_WhitelistDataTable, "SELECT * FROM tmp_Whitelist")
        End Function
    End Class

    Public Class tmp_userGroupsTableAdapter
        Inherits MigrateTableAdapter
        Public Function GetData() As Migrate.tmp_userGroupsDataTable
            Return Fill(New Migrate.tmp_userGroupsDataTable, "SELECT * FROM tmp_userGroups")
        End Function
    End Class

    Public Class tmp_ActivityTableAdapter
        Inherits MigrateTableAdapter
        Public Function GetData() As Migrate.tmp_ActivityDataTable
            Return Fill(New Migrate.tmp_ActivityDataTable, "SELECT * FROM tmp_Activity")
        End Function
    End Class

    ''' <summary>
    ''' DomainsInSites belongs to the current schema; Program matches each old user's mail domain
    ''' against its rows to find a site.
    ''' </summary>
    Public Class DomainsInSitesTableAdapter
        Inherits MigrateTableAdapter
        Public Function GetData() As Migrate.DomainsInSitesDataTable
            Return Fill(New Migrate.DomainsInSitesDataTable, "SELECT * FROM DomainsInSites")
        End Function
    End Class

    Public Class MessagesTableAdapter
        Inherits MigrateTableAdapter
        ''' <summary>
        ''' deleted and released are Object so that a source row's raw column value, DBNull.Value
        ''' included, can be passed straight on.
        ''' </summary>
        Public Function Insert(ByVal msgID As Global.System.Guid, ByVal userID As Global.System.Guid, ByVal sender As String, ByVal receivedDate As Date, ByVal SCL As Byte, ByVal subject As String, ByVal message As String, ByVal deleted As Object, ByVal released As Object) As Integer
            Return Execute("INSERT INTO [Messages] ([msgID], [userID], [sender], [receivedDate], [SCL], [subject], [message], [deleted], [released]) VALUES (@msgID, @userID, @sender, @receivedDate, @SCL, @subject, @message, @deleted, @released)", msgID, userID, sender, receivedDate, SCL, subject, message, deleted, released)
        End Function
    End Class

    Public Class BlackListTableAdapter
        Inherits MigrateTableAdapter
        ''' <summary>
        ''' address, domain and phrase are Object for the same reason; each may be DBNull.Value
        ''' taken from the source row.
        ''' </summary>
        Public Function Insert(ByVal id As Global.System.Guid, ByVal userID As Global.System.Guid, ByVal address As Object, ByVal domain As Object, ByVal phrase As Object) As Integer
            Return Execute("INSERT INTO [BlackList] ([id], [userID], [address], [domain], [phrase]) VALUES (@id, @userID, @address, @domain, @phrase)", id, userID, address, domain, phrase)
        End Function
    End Class

    Public Class WhiteListTableAdapter
        Inherits MigrateTableAdapter
        ''' <summary>
        ''' Same shape as the BlackList insert, writing to WhiteList.
        ''' </summary>
        Public Function Insert(ByVal id As Global.System.Guid, ByVal userID As Global.System.Guid, ByVal address As Object, ByVal domain As Object, ByVal phrase As Object) As Integer
            Return Execute("INSERT INTO [WhiteList] ([id], [userID], [address], [domain], [phrase]) VALUES (@id, @userID, @address, @domain, @phrase)", id, userID, address, domain, phrase)
        End Function
    End Class

End Namespace
