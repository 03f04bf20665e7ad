''' <summary>
''' Runs the data-access layer against the SQLite file that TestDb.Fresh rebuilds from the shipped
''' schema before the tests that read it. The shared clsDataStore.Access members, the Transaction
''' class and instance clsDataStore objects are each driven through insert, update, fill,
''' single-value, delete and count checks. Transactions are shown to see their own uncommitted
''' changes, to keep them on commit and to undo them on rollback. Further checks cover connection
''' fields left Nothing after a failed stored-procedure call, a store recovering after a bad path,
''' and Ziller running SQL on its own file.
''' </summary>
Public Class DataTests
    <Fact>
    Public Sub AccessStatementsRunOnTheProgramsDatabase()
        TestDb.Fresh()
        ' InsertStatement returns a Long, here 41, the key of the inserted row, while
        ' UpdateStatement returns the count of rows changed.
        Assert.Equal(41L, clsDataStore.Access.InsertStatement("INSERT INTO Subject (SubjectID) VALUES (41)"))
        Assert.Equal(1, clsDataStore.Access.UpdateStatement("UPDATE Subject SET SubjectID = 42 WHERE SubjectID = 41"))
        Assert.Equal(42L, clsDataStore.Access.GetSingleValue("SELECT SubjectID FROM Subject"))
        Assert.Single(clsDataStore.Access.FillStatement("SELECT * FROM Subject").Rows)
        Dim added As New DataTable()
        ' Filling into a given table adds rows to what it already holds, so two fills of one row
        ' leave two.
        clsDataStore.Access.FillStatement("SELECT * FROM Subject", added)
        clsDataStore.Access.FillStatement("SELECT * FROM Subject", added)
        Assert.Equal(2, added.Rows.Count)

        Dim checks As New Collection()
        checks.Add("SELECT COUNT(*) FROM Admin WHERE ID = 9")
        ' CanDeleteStatements is true only while every count query in the collection returns 0;
        ' the Subject count of 1 turns it false.
        Assert.True(clsDataStore.Access.CanDeleteStatements(checks))
        checks.Add("SELECT COUNT(*) FROM Subject")
        Assert.False(clsDataStore.Access.CanDeleteStatements(checks))

        Assert.Equal(1, clsDataStore.Access.DeleteStatement("DELETE FROM Subject"))
        ' With no row left, GetSingleValue returns Nothing instead of throwing.
        Assert.Null(clsDataStore.Access.GetSingleValue("SELECT SubjectID FROM Subject"))
        ' Database errors are not caught here, so the SqliteException reaches the caller.
        Assert.Throws(Of Mono.Data.Sqlite.SqliteException)(Function() clsDataStore.Access.UpdateStatement("UPDATE Missing SET a = 1"))
    End Sub

    <Fact>
    Public Sub AccessTransactionCommitsOrRollsBack()
        TestDb.Fresh()
        Dim work As New clsDataStore.Access.Transaction()
        work.BeginTransaction()
        Assert.Equal(5L, work.InsertStatement("INSERT INTO Subject (SubjectID) VALUES (5)"))
        Assert.Equal(1, work.UpdateStatement("UPDATE General SET BackupPath = 'in' WHERE ID = 3"))
        ' Inside the transaction, reads already see the writes that are not yet committed.
        Assert.Equal("in", work.GetSingleValue("SELECT BackupPath FROM General WHERE ID = 3"))
        Assert.Single(work.FillStatement("SELECT * FROM Subject").Rows)
        Dim checks As New Collection()
        checks.Add("SELECT COUNT(*) FROM Subject")
        Assert.False(work.CanDeleteStatements(checks))
        work.CommitTransaction()
        ' TestDb.Value reads through the shared Access path, so the committed row is visible
        ' outside the transaction.
        Assert.Equal(5L, TestDb.Value("SELECT SubjectID FROM Subject"))
        ' After the commit, and after a failed SpFill, each call opens a connection of its own.
        Assert.Equal(5L, work.GetSingleValue("SELECT SubjectID FROM Subject"))
        work.SpName = "NoSuchProcedure"
        Assert.ThrowsAny(Of Exception)(Function() work.SpFill())
        ' Once SpFill fails, the connection field is Nothing.
        Assert.Null(Ui.Part(Of Object)(work, "ObjConnection"))

        Dim undone As New clsDataStore.Access.Transaction()
        undone.BeginTransaction()
        Assert.Equal(1, undone.DeleteStatement("DELETE FROM Subject"))
        Dim inside As New DataTable()
        ' The fill inside the open transaction already sees the table empty.
        undone.FillStatement("SELECT * FROM Subject", inside)
        Assert.Empty(inside.Rows)
        undone.RollbackTransaction()
        ' After the rollback the instance opens a connection of its own for each call.
        Assert.Equal(5L, undone.GetSingleValue("SELECT SubjectID FROM Subject"))
        ' The update committed by the first transaction survives the rollback of the second.
        Assert.Equal("in", TestDb.Value("SELECT BackupPath FROM General WHERE ID = 3"))
    End Sub

    ''' <summary>
    ''' A new instance is made on each call, so tests never share a store's connection or
    ''' transaction state.
    ''' </summary>
    Private Shared Function AccessStore() As clsDataStore
        Return New clsDataStore With {.Dbtype = clsDataStore.edbtype.Access, .Dbname = Paths.AppPaths.GetDataFilePath()}
    End Function

    <Fact>
    Public Sub InstanceStoreRunsStatementsAndTransactions()
        TestDb.Fresh()
        Dim store As clsDataStore = AccessStore()
        Assert.True(store.IsDBServerConnected())
        Assert.Equal(8L, store.InsertStatement("INSERT INTO Subject (SubjectID) VALUES (8)"))
        Assert.Equal(1, store.UpdateStatement("UPDATE Subject SET SubjectID = 9"))
        Assert.Equal(9L, store.GetSingleValue("SELECT SubjectID FROM Subject"))
        Dim table As New DataTable()
        store.FillStatement("SELECT * FROM Subject", table)
        ' The overload that returns a table and the overload that fills one give the same row
        ' count.
        Assert.Equal(table.Rows.Count, store.FillStatement("SELECT * FROM Subject").Rows.Count)
        Dim checks As New Collection()
        checks.Add("SELECT COUNT(*) FROM Subject")
        Assert.False(store.CanDeleteStatements(checks))

        Dim committed As clsDataStore = AccessStore()
        committed.BeginTransaction()
        committed.InsertStatement("INSERT INTO Subject (SubjectID) VALUES (10)")
        committed.CommitTransaction()
        ' The count is two: 9 from the first store and 10 committed here.
        Assert.Equal(2L, committed.GetSingleValue("SELECT COUNT(*) FROM Subject"))
        Dim rolledBack As clsDataStore = AccessStore()
        rolledBack.BeginTransaction()
        Assert.Equal(2, rolledBack.DeleteStatement("DELETE FROM Subject"))
        rolledBack.RollbackTransaction()
        Assert.Equal(2L, TestDb.Value("SELECT COUNT(*) FROM Subject"))
        ' After the rollback the same instance still runs statements, now outside any transaction.
        Assert.Equal(2, rolledBack.DeleteStatement("DELETE FROM Subject"))
    End Sub

    <Fact>
    Public Sub InstanceStoreQueuesParametersAndFindsNoSqlServer()
        Dim store As clsDataStore = AccessStore()
        store.SpAddParameters("@first", 1)
        store.SpAddParameters("@second", "two")
        store.SpName = "NoSuchProcedure"
        ' SQLite has no stored procedures; the queue is handed on and then emptied.
        Assert.ThrowsAny(Of Exception)(Function() store.SpFill())
        ' After the failed call, DbConnection is Nothing.
        Assert.Null(Ui.Part(Of Object)(store, "DbConnection"))
        ' An Sql store with no server set up reports that it is not connected instead of throwing.
        Assert.False(New clsDataStore With {.Dbtype = clsDataStore.edbtype.Sql}.IsDBServerConnected())
    End Sub

    <Fact>
    Public Sub InstanceStoreOpensAfreshAfterAFailedOpen()
        TestDb.Fresh()
        Dim missing As String = "Data Source=/missing/folder/none.mdb"
        Dim store As New clsDataStore With {.Dbtype = clsDataStore.edbtype.Access, .Dbname = missing}
        ' An unreachable path gives False, and the next call with a good path opens afresh and
        ' reads version 3.
        Assert.False(store.IsDBServerConnected())
        store.Dbname = Paths.AppPaths.GetDataFilePath()
        Assert.Equal(3L, store.GetSingleValue("SELECT VersionNumber FROM DBVersion"))
        store.Dbname = missing
        ' BeginTransaction on the bad path throws, and the store still recovers once the path is
        ' good again.
        Assert.ThrowsAny(Of Exception)(Sub() store.BeginTransaction())
        store.Dbname = Paths.AppPaths.GetDataFilePath()
        Assert.Equal(3L, store.GetSingleValue("SELECT VersionNumber FROM DBVersion"))
    End Sub

    <Fact>
    Public Sub ZillerRunsSqlOnItsAccdbFile()
        ' Ziller's database is a file named .accdb in the startup folder; deleting it first lets
        ' CREATE TABLE succeed on every run.
        Dim file As String = Path.Combine(Application.StartupPath, ".accdb")
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Dim zill As New welneRix.aaa.Ziller()
        Assert.True(zill.veriisle("CREATE TABLE music (name TEXT, path TEXT)"))
        Assert.True(zill.veriisle("INSERT INTO music VALUES ('a', '/x/a.mp3')"))
        ' veriisle reports a failed statement as False, while verial lets its exception through.
        Assert.False(zill.veriisle("INSERT INTO nothing VALUES (1)"))
        Dim rows As New DataTable()
        zill.verial("SELECT name FROM music", rows)
        Assert.Equal("a", rows.Rows.Cast(Of DataRow).Single()(0))
        Assert.ThrowsAny(Of Exception)(Sub() zill.verial("SELECT * FROM nothing", rows))
        IO.File.Delete(file)
    End Sub
End Class
