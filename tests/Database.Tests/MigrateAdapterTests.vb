Imports Welrarel.SpamCenter.CreateDB
Imports Welrarel.SpamCenter.CreateDB.MigrateTableAdapters

' Against the running SQL Server stand-in (scripts/db-start.sh). Each test works on rows of its own ids.
Public Class MigrateAdapterTests

    <Fact>
    Public Sub ActivityInsertQueryGetDataUpdateAndDelete()
        ' Each test draws fresh Guids for its rows, so rows from other tests or earlier runs never
        ' match its lookups; both rows share one site id.
        Dim ta As New ActivityTableAdapter
        Dim site = Guid.NewGuid(), a = Guid.NewGuid(), b = Guid.NewGuid()
        ' InsertQuery returns the number of rows written, so 1 shows the single row went in.
        Assert.Equal(1, ta.InsertQuery(a, site, #6/1/2024 10:20:30 AM#, 5, 2, 7))
        ta.InsertQuery(b, site, #6/2/2024#, 1, 1, 1)

        ' GetData loads the whole table, and FindByactivityID looks the row up by its key, giving
        ' Nothing when no row has it.
        Dim rowA = ta.GetData().FindByactivityID(a)
        Assert.Equal(site, rowA.siteID)
        Assert.Equal(#6/1/2024 10:20:30 AM#, rowA.activityDate)
        Assert.Equal({5, 2, 7}, {rowA.newMessages, rowA.releasedMessages, rowA.logins})

        rowA.logins = 8
        ' Update writes the changed logins value back and reports one affected row.
        Assert.Equal(1, ta.Update(rowA))
        ' originals no longer match the stored row: nothing is deleted
        Assert.Equal(0, ta.Delete(a, site, #6/1/2024 10:20:30 AM#, 5, 2, 7))
        ' Delete takes the key plus every column and matches them all: with logins 7 it finds
        ' nothing after the update, while with the current 8 it removes exactly one row.
        Assert.Equal(1, ta.Delete(a, site, #6/1/2024 10:20:30 AM#, 5, 2, 8))

        Dim rows = ta.GetData()
        Assert.Null(rows.FindByactivityID(a))
        ' Row b, inserted with logins 1, is untouched, so Delete removed only the matching row.
        Assert.Equal(1, rows.FindByactivityID(b).logins)
    End Sub

    <Fact>
    Public Sub UserGroupsInsertQueryGetDataUpdateAndDelete()
        Dim ta As New UserGroupsTableAdapter
        Dim user = Guid.NewGuid(), other = Guid.NewGuid(), a = Guid.NewGuid(), b = Guid.NewGuid()
        Assert.Equal(1, ta.InsertQuery(a, user, other, False, "X1Y2", #3/4/2024 8:00:00 AM#))
        ' Row b is already validated with an empty code and serves as the neighbour that must
        ' survive.
        ta.InsertQuery(b, user, other, True, "", #3/5/2024#)

        Dim rowA = ta.GetData().FindBygroupID(a)
        Assert.Equal({user, other}, {rowA.userID, rowA.otherID})
        Assert.False(rowA.validated)
        Assert.Equal("X1Y2", rowA.confirmationCode)
        Assert.Equal(#3/4/2024 8:00:00 AM#, rowA.requestDate)

        rowA.validated = True
        rowA.confirmationCode = ""
        Assert.Equal(1, ta.Update(rowA))
        Assert.Equal(0, ta.Delete(a, user, other, False, "X1Y2", #3/4/2024 8:00:00 AM#))
        ' The values that match are the updated ones (validated True, empty code) with the
        ' unchanged request date.
        Assert.Equal(1, ta.Delete(a, user, other, True, "", #3/4/2024 8:00:00 AM#))

        Dim rows = ta.GetData()
        Assert.Null(rows.FindBygroupID(a))
        Assert.True(rows.FindBygroupID(b).validated)
    End Sub

End Class
