Namespace ManagerDSTableAdapters

    Partial Public Class QueriesTableAdapter
        ' Seconds each query may run
        Public WriteOnly Property CommandTimeout() As Integer
            Set(ByVal value As Integer)
                ' Sets every command in the collection, so the limit holds for each query until it
                ' is set again; 0 removes the limit.
                For Each command As System.Data.SqlClient.SqlCommand In Me.CommandCollection
                    command.CommandTimeout = value
                Next
            End Set
        End Property
    End Class

    Partial Public Class UsersInSiteTableAdapter
        ' Seconds the select may run
        Public WriteOnly Property SelectCommandTimeout() As Integer
            Set(ByVal value As Integer)
                ' Only the first command gets the timeout; any other commands keep their own.
                Me.CommandCollection(0).CommandTimeout = value
            End Set
        End Property
    End Class

End Namespace
