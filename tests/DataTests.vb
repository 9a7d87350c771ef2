Imports System.Data.SQLite

''' <summary>
''' Tests SqliteDataAccess and SettingsRecord against throwaway SQLite files in a TempAppDirectory.
''' They read closer.Messages as the errors the code under test showed, so an empty list means
''' nothing was reported.
''' </summary>
Public Class DataTests

    ''' <summary>
    ''' Opens with the same password the tests pass to FillDataTable, so setup and checks work on
    ''' the same file the code under test uses. Opening a missing file creates it, which is how each
    ''' test gets its database.
    ''' </summary>
    Private Shared Function Connect(ByVal file As String) As SQLiteConnection
        Dim conn As New SQLiteConnection("Data Source=" & file & ";Version=3;Password=secret;")
        conn.Open()
        Return conn
    End Function

    ''' <summary>
    ''' Opens a new connection for each statement and returns the first column of the first row, or
    ''' Nothing for statements that return no rows. It both creates tables and reads results back.
    ''' </summary>
    Private Shared Function Scalar(ByVal file As String, ByVal sql As String) As Object
        Using conn = Connect(file), cmd As New SQLiteCommand(sql, conn)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' The program's own database file, AppDirectory & its hidden name, sits beside the folder.
    Private Shared Sub DeleteProgramDatabase()
        ' Runs from the settings tests' Finally blocks so this file does not carry over into later
        ' tests.
        File.Delete(AppState.AppDirectory & StringResources.ResolveString(1783983761))
    End Sub

    <Fact>
    Public Sub TestConnection_CreatesTheDatabase_OrShowsWhyItCannot()
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            Dim db As String = Path.Combine(dir.Path, "t.db")
            Assert.True(New SqliteDataAccess().TestConnection(db))
            Assert.True(File.Exists(db))
            Assert.Empty(closer.Messages)
            ' The folder "nofolder" is never created, so the file cannot be opened and exactly one
            ' message is expected.
            Assert.False(New SqliteDataAccess().TestConnection(Path.Combine(dir.Path, "nofolder", "t.db")))
            Assert.Single(closer.Messages)
        End Using
    End Sub

    ' Every mode binds its values: a column count without a list gives nulls, with a list its
    ' items from startIndex on, insert mode 0 the whole list, and update mode 1 sets the column at
    ' index startIndex.
    <Fact>
    Public Sub ExecuteCommandBatch_InsertsAndUpdatesThroughParameters()
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            Dim db As String = Path.Combine(dir.Path, "t.db")
            Scalar(db, "CREATE TABLE t (a TEXT, b TEXT)")
            Dim data As New SqliteDataAccess()
            ' No list with a count of 2 inserts one row of nulls, which the query below prints as
            ' "|".
            Assert.True(data.ExecuteCommandBatch(Nothing, db, "t", 2, 1))
            ' The apostrophe in "it's" lands intact only because the values are bound as
            ' parameters rather than spliced into the SQL.
            Assert.True(data.ExecuteCommandBatch(New List(Of String) From {"x", "it's"}, db, "t", 2, 1))
            Assert.True(data.ExecuteCommandBatch(New List(Of String) From {"p", "q"}, db, "t", 0, 1))
            ' Three rows in insert order: the null row as "|", then "x|it's", then "p|q", joined
            ' by ";".
            Assert.Equal("|;x|it's;p|q", Scalar(db, "SELECT group_concat(ifnull(a, '') || '|' || ifnull(b, ''), ';') FROM t"))
            ' The update is not limited to one row: all three rows get b = 'new', and column a,
            ' index 0, is left alone.
            Assert.True(data.ExecuteCommandBatch(New List(Of String) From {"new"}, db, "t", 1, 1))
            Assert.Equal(3L, Scalar(db, "SELECT COUNT(*) FROM t WHERE b = 'new'"))
            Assert.Equal(0L, Scalar(db, "SELECT COUNT(*) FROM t WHERE a = 'new'"))
            Assert.Empty(closer.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub FillDataTable_KeysTheTable_AndItsAdapterStoresInsertsAndDeletes()
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            Dim db As String = Path.Combine(dir.Path, "t.db")
            ' AUTOINCREMENT keeps the last key used in sqlite_sequence, so the two inserted rows
            ' take keys 1 and 2.
            Scalar(db, "CREATE TABLE vector (idVector INTEGER PRIMARY KEY AUTOINCREMENT, name TEXT, html TEXT)")
            Scalar(db, "INSERT INTO vector (name, html) VALUES ('a', '<p>a</p>'), ('b', '<p>b</p>')")
            Dim dt As DataTable = Nothing
            Dim adapter As SQLiteDataAdapter = Nothing
            ' The query is passed without its leading SELECT. Afterwards idVector is dt's primary
            ' key, and adapter writes dt's changes back.
            Assert.True(New SqliteDataAccess().FillDataTable("* FROM vector", dt, adapter, "idVector", db, "secret"))
            Assert.Equal("idVector", Assert.Single(dt.PrimaryKey).ColumnName)
            ' Find only works once the key is set; SQLite integers come back as Long, hence 2L.
            Assert.Equal("b", dt.Rows.Find(2L)("name"))

            Dim row As DataRow = dt.NewRow()
            row("idVector") = -1L ' a key column takes no nulls; the insert leaves it out
            row("name") = "c"
            dt.Rows.Add(row)
            dt.Rows.Find(1L).Delete()
            ' A single Update sends both the pending insert and the pending delete.
            adapter.Update(dt)
            ' The new key comes back from sqlite_sequence and the row is left unchanged.
            Assert.Equal(3L, row("idVector"))
            Assert.Equal(DataRowState.Unchanged, row.RowState)
            Assert.Equal("c", Scalar(db, "SELECT name FROM vector WHERE idVector = 3"))
            Assert.Equal(0L, Scalar(db, "SELECT COUNT(*) FROM vector WHERE idVector = 1"))
            ' The accepted delete removes row 1 from dt, leaving rows 2 and 3.
            Assert.Equal(2, dt.Rows.Count)
            Assert.Empty(closer.Messages)
        End Using
    End Sub

    ' A change that the database refuses is shown, and stays pending instead of being accepted.
    <Fact>
    Public Sub AdapterUpdate_KeepsARefusedInsertOrDeletePending_AndShowsTheError()
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            Dim db As String = Path.Combine(dir.Path, "t.db")
            ' html is NOT NULL and the new row never sets it, so its insert is refused.
            Scalar(db, "CREATE TABLE vector (idVector INTEGER PRIMARY KEY AUTOINCREMENT, name TEXT, html TEXT NOT NULL)")
            Scalar(db, "INSERT INTO vector (name, html) VALUES ('a', '<p>a</p>')")
            ' The trigger aborts every delete, so the delete of row 1 is refused too.
            Scalar(db, "CREATE TRIGGER keep BEFORE DELETE ON vector BEGIN SELECT RAISE(ABORT, 'kept'); END")
            Dim dt As DataTable = Nothing
            Dim adapter As SQLiteDataAdapter = Nothing
            Call New SqliteDataAccess().FillDataTable("* FROM vector", dt, adapter, "idVector", db, "secret")
            Dim row As DataRow = dt.NewRow()
            row("idVector") = -1L
            row("name") = "b"
            dt.Rows.Add(row)
            dt.Rows.Find(1L).Delete()
            adapter.Update(dt)
            ' Each refused change shows its own message: one for the insert and one for the
            ' delete.
            Assert.Equal(2, closer.Messages.Count)
            Assert.Equal(DataRowState.Added, row.RowState)
            ' No key came back, so the placeholder -1 stays.
            Assert.Equal(-1L, row("idVector"))
            Assert.Equal(DataRowState.Deleted, dt.Rows(0).RowState)
            ' The database still holds only the original row.
            Assert.Equal(1L, Scalar(db, "SELECT COUNT(*) FROM vector"))
        End Using
    End Sub

    ' SettingsRecord's setters write this way: the column by its index, the value as given.
    <Fact>
    Public Sub UpdateRecord_SetsTheColumnAtTheIndex_OfThatRecordOnly()
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            Dim db As String = Path.Combine(dir.Path, "t.db")
            Scalar(db, "CREATE TABLE t (Id INTEGER, a TEXT, b TEXT)")
            Scalar(db, "INSERT INTO t VALUES (1, 'old', 'b1'), (2, 'old', 'b2')")
            ' Record Id 1, column index 1 (column a): only the first row's a changes, and the
            ' second row and column b keep their values.
            Assert.True(New SqliteDataAccess().UpdateRecord(1, 1, "it's new", db, "t"))
            Assert.Empty(closer.Messages)
            Assert.Equal("it's new|b1;old|b2", Scalar(db, "SELECT group_concat(a || '|' || b, ';') FROM t"))
        End Using
    End Sub

    ' Settings as Form1 sets them up: a first row in SettingsTable, then the record and DataAccess.
    Private Shared Sub SetUpSettings(ByVal ParamArray values As String())
        ' Thirteen columns, c0 to c12, cover every index the setters use, up to 12 in the theory
        ' below; the settings read the first row.
        AppState.SettingsTable = New DataTable()
        For i As Integer = 0 To 12
            AppState.SettingsTable.Columns.Add("c" & i)
        Next
        AppState.SettingsTable.Rows.Add(values)
        AppState.DataAccess = New SqliteDataAccess()
        AppState.Settings = New SettingsRecord()
    End Sub

    <Fact>
    Public Sub SettingsSetter_WritesOnlyChanges_AndKeepsTheOldValueWhenTheWriteFails()
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            Try
                SetUpSettings("0", "id", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12")
                ' The first value causes no write and so no message, which the test name reads as
                ' an unchanged value. The second value differs, its write fails with one message,
                ' and the getter keeps the old value.
                AppState.Settings.SetWindowTop("5")
                Assert.Empty(closer.Messages)
                AppState.Settings.SetWindowTop("500")
                Assert.Single(closer.Messages)
                Assert.Equal("5", AppState.Settings.GetWindowTop())
            Finally
                DeleteProgramDatabase()
            End Try
        End Using
    End Sub

    ' Only the option's own column holds a value other than "0", so a write (and its failure
    ' message) happens only if DisableOption goes through that column's setter.
    <Theory>
    <InlineData("HTMLTidyHelpDisplay", 12)>
    <InlineData("marqueehelp", 11)>
    Public Sub DisableOption_GoesThroughItsColumnsSetter(ByVal optionName As String, ByVal column As Integer)
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            Try
                ' Every column holds "0" except the option's own column, which holds "1".
                Dim values As String() = Enumerable.Repeat("0", 13).ToArray()
                values(column) = "1"
                SetUpSettings(values)
                AppState.Settings.DisableOption(optionName)
                Assert.Single(closer.Messages)
                ' The write failed, so the getter still returns the stored "1".
                Assert.Equal("1", If(column = 12, AppState.Settings.GetTidyHelpOption(), AppState.Settings.GetMarqueeHelpOption()))
                ' No column matches this name, so nothing is written and no second message
                ' appears.
                AppState.Settings.DisableOption("unknown")
                Assert.Single(closer.Messages)
            Finally
                DeleteProgramDatabase()
            End Try
        End Using
    End Sub

End Class
