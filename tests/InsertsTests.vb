Imports System.Reflection
Imports System.Data.SQLite

''' <summary>
''' The inserts dialogs and the inserts combo, as HtmlEditor's cmbInserts handler opens them, over a
''' real temp database filled the way Form1's Load fills it.
''' </summary>
Public Class InsertsTests

    ' Builds vector and builtin tables, loads them as Form1 does, and fills the combo as
    ' InitializeEditor does. Returns the database path.
    Private Shared Function NewInserts(ByVal dir As TempAppDirectory, ByVal ParamArray names() As String) As String
        ' The database file lives in the temp folder, so each test starts from an empty database
        ' that TempAppDirectory deletes afterwards.
        Dim db = Path.Combine(dir.Path, "ads.db")
        Using conn As New SQLiteConnection("Data Source=" & db & ";Version=3;Password=secret;")
            conn.Open()
            For Each t In {"vector", "builtin"}
                ' Both tables share one schema. Because idVector autoincrements, rows added later
                ' with Nothing in column 0 get their id from the database when saved.
                Call New SQLiteCommand("CREATE TABLE " & t & " (idVector INTEGER PRIMARY KEY AUTOINCREMENT, name TEXT, html TEXT)", conn).ExecuteNonQuery()
            Next
            ' Only the builtin table gets rows here. The builtin-editing test selects these two
            ' rows by their position, 0 and 1.
            Call New SQLiteCommand("INSERT INTO builtin (name, html) VALUES ('Entire Web Page', '<html/>'), ('1783977226', '<img/>')", conn).ExecuteNonQuery()
        End Using
        AppState.DataAccess = New SqliteDataAccess
        Dim adapter As SQLiteDataAdapter = Nothing
        ' The adapter comes back through the argument. It is stored before the same variable is
        ' reused by the builtin fill below.
        AppState.DataAccess.FillDataTable("* FROM vector", AppState.InsertsTable, adapter, "name", db, "secret")
        AppState.SetInsertsAdapter(adapter)
        AppState.DataAccess.FillDataTable("* FROM builtin", AppState.BuiltinsTable, adapter, "name", db, "secret")
        AppState.SetBuiltinsAdapter(adapter)
        For Each n In names
            AppState.InsertsTable.Rows.Add(Nothing, n, "<p>" & n & "</p>")
        Next
        ' Writes the added rows through the stored adapter, so the database holds them before
        ' FillInserts builds the combo and before any dialog saves.
        AppState.GetInsertsAdapter().Update(AppState.InsertsTable)
        ' The limit test depends on this value: four existing inserts plus one new one reaches 5.
        AppState.DefaultLimit = 5
        AppState.Editor = New HtmlEditor
        ' FillInserts is not public, so it is called through reflection. This builds the combo
        ' entries without running InitializeEditor.
        GetType(HtmlEditor).GetMethod("FillInserts", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(AppState.Editor, Nothing)
        Return db
    End Function

    ' The rows of a table as the database holds them: "name=html".
    Private Shared Function Stored(ByVal db As String, Optional ByVal table As String = "vector") As String()
        Dim dt As DataTable = Nothing
        Dim adapter As SQLiteDataAdapter = Nothing
        AppState.DataAccess.FillDataTable("* FROM " & table, dt, adapter, "name", db, "secret")
        ' Column 0, the generated id, is left out, so assertions depend only on name and html.
        Return dt.Rows.Cast(Of DataRow)().Select(Function(r) r(1).ToString() & "=" & r(2).ToString()).ToArray()
    End Function

    Private Shared Function Combo() As ToolStripComboBox
        Return AppState.Editor.cmbInserts
    End Function

    Private Shared Function Items() As String()
        Return Combo().Items.Cast(Of String)().ToArray()
    End Function

    ' Chooses a combo entry as the user does. The handler ends by focusing the editor's browser,
    ' which only InitializeEditor creates, so that last step throws here.
    Private Shared Sub Pick(ByVal index As Integer)
        Try
            ' Setting the index raises the combo handler. That handler opens the dialog modally,
            ' and the ModalCloser answer queued by the test runs inside it.
            Combo().SelectedIndex = index
        Catch ex As NullReferenceException
        End Try
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub CreateInsertSavesRowAndAddsNameToCombo(ByVal first As Boolean)
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            ' With first True there are no user inserts yet, so the new one is the first.
            Dim db = If(first, NewInserts(dir), NewInserts(dir, "One"))
            Dim before = Combo().Items.Count
            closer.Answer(Of dlgCreateInsert)(Sub(d)
                                                  ' The padded name checks trimming: the row is stored
                                                  ' as "Two".
                                                  d.txtInsertName.Text = "  Two  "
                                                  d.txtHTML.Text = "<b>2</b>"
                                                  d.OK_Button.PerformClick()
                                              End Sub)
            ' Index 1 holds the hidden entry that makes the handler open dlgCreateInsert.
            Pick(1)
            Assert.Equal(If(first, {"Two=<b>2</b>"}, {"One=<p>One</p>", "Two=<b>2</b>"}), Stored(db))
            Assert.Equal("Two", Combo().Items(Combo().Items.Count - 8))
            ' The first insert also brings a separator at 2 and a heading, pushed to 5 by the name.
            Assert.Equal(before + If(first, 3, 1), Combo().Items.Count)
            If first Then Assert.Equal({"-------------", "Ad Elements"}, {Combo().Items(2), Combo().Items(5)})
            Assert.Empty(closer.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub CreateInsertRefusesTakenNameAndStaysOpen()
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            Dim db = NewInserts(dir, "One")
            Dim before = Combo().Items.Count
            ' Shown modeless rather than through the combo, so the test can check after OK that
            ' the dialog is still open.
            Dim dlg As New dlgCreateInsert
            dlg.Show()
            ' " One " trims to the existing name, so the dialog refuses it.
            dlg.txtInsertName.Text = " One "
            dlg.OK_Button.PerformClick()
            Assert.True(dlg.Visible)
            dlg.Close()
            ' The message box was closed by the ModalCloser timer, and its text was recorded.
            Assert.Equal({"Insert name already exists. Please try another one."}, closer.Messages)
            Assert.Equal({"One=<p>One</p>"}, Stored(db))
            Assert.Equal(before, Combo().Items.Count)
        End Using
    End Sub

    ' At DefaultLimit inserts dlgCreateInsert drops the entry at index 1 if it is the literal
    ' "-------------". FillInserts puts a hidden text there (and drops it by that text), so the
    ' test puts the literal in; the combo handler only opens the dialog for the hidden text.
    <Theory>
    <InlineData(4, True)>
    <InlineData(3, False)>
    Public Sub CreateInsertDropsIndexOneEntryAtLimit(ByVal existing As Integer, ByVal dropped As Boolean)
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            ' With 4 existing inserts, adding E makes 5, which equals DefaultLimit, so the entry
            ' is dropped. With 3 the total is 4 and the entry stays.
            NewInserts(dir, {"A", "B", "C", "D"}.Take(existing).ToArray())
            Combo().Items(1) = "-------------"
            closer.Answer(Of dlgCreateInsert)(Sub(d)
                                                  d.txtInsertName.Text = "E"
                                                  d.OK_Button.PerformClick()
                                              End Sub)
            ' Opened directly, since the handler would not open the dialog once index 1 holds the
            ' literal.
            Assert.Equal(DialogResult.OK, New dlgCreateInsert().ShowDialog())
            Assert.Equal(existing + 1, AppState.InsertsTable.Rows.Count)
            Assert.Equal(Not dropped, Combo().Items.Contains("-------------"))
        End Using
    End Sub

    <Fact>
    Public Sub EditInsertsRenamesAndEditsThenSavesAndRefillsCombo()
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            Dim db = NewInserts(dir, "One", "Two")
            Dim shown As String = Nothing
            closer.Answer(Of dlgEditInserts)(Sub(d)
                                                 ' Captured before any selection, so it shows what
                                                 ' the dialog displays on opening: the first insert.
                                                 shown = d.txtName.Text & "|" & d.txtHTML.Text
                                                 d.lbInserts.SelectedIndex = 1
                                                 ' Focus moves as a user's tabbing would. The edit is
                                                 ' taken up when focus leaves the box, as the
                                                 ' taken-name test shows by checking on leaving.
                                                 d.txtName.Focus()
                                                 d.txtName.Text = " Deux "
                                                 d.txtHTML.Focus()
                                                 d.txtHTML.Text = "<i>2</i>"
                                                 d.OK_Button.Focus()
                                                 d.OK_Button.PerformClick()
                                             End Sub)
            ' With two user inserts, index 2 is the entry whose handler opens dlgEditInserts.
            Pick(2)
            Assert.Equal("One|<p>One</p>", shown)
            Assert.Equal({"One=<p>One</p>", "Deux=<i>2</i>"}, Stored(db))
            Assert.Contains("Deux", Items())
            ' The combo is refilled from the table, so the old name is gone.
            Assert.DoesNotContain("Two", Items())
        End Using
    End Sub

    ' These dialogs are shown modeless, set up as the handler does, so that the test works in them
    ' between its clicks.
    Private Shared Function ShowEditInserts() As dlgEditInserts
        Dim dlg As New dlgEditInserts
        ' The restore button is hidden for user inserts, as the handler does. The builtin test
        ' uses it.
        dlg.GetRestoreButton.Visible = False
        dlg.Show()
        Return dlg
    End Function

    <Fact>
    Public Sub EditInsertsDeletesOnlyAfterConfirming()
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            Dim db = NewInserts(dir, "One", "Two", "Three")
            Dim dlg = ShowEditInserts()
            ' Nothing is queued yet, so the confirmation box for 'One' is closed as Cancel and
            ' 'One' stays.
            dlg.btnDelete.PerformClick()
            dlg.lbInserts.SelectedIndex = 1
            ' Queues OK for the next box only, the one for 'Two'.
            closer.AnswerMessageBox(DialogResult.OK)
            dlg.btnDelete.PerformClick()
            Assert.Equal({"One", "Three"}, dlg.lbInserts.Items.Cast(Of String)())
            ' Deleting changes only the list. OK is what writes the deletion to the database.
            dlg.OK_Button.PerformClick()
            Assert.Equal({"Are you sure you want to remove the user insert 'One'?", "Are you sure you want to remove the user insert 'Two'?"}, closer.Messages)
            Assert.Equal({"One=<p>One</p>", "Three=<p>Three</p>"}, Stored(db))
        End Using
    End Sub

    <Fact>
    Public Sub EditInsertsRefusesARenameToATakenName()
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            Dim db = NewInserts(dir, "One", "Two")
            Dim dlg = ShowEditInserts()
            dlg.lbInserts.SelectedIndex = 1
            ' Focus goes to the name box, then leaving it to the list runs the name check.
            dlg.txtName.Focus()
            dlg.txtName.Text = "One"
            dlg.lbInserts.Focus()
            Assert.Equal({"Insert name already exists. Please try another one."}, closer.Messages)
            ' The refused rename puts the previous name back in the box.
            Assert.Equal("Two", dlg.txtName.Text)
            Assert.Equal({"One", "Two"}, dlg.lbInserts.Items.Cast(Of String)())
            dlg.OK_Button.PerformClick()
            Assert.Equal({"One=<p>One</p>", "Two=<p>Two</p>"}, Stored(db))
        End Using
    End Sub

    <Fact>
    Public Sub EditInsertsCancelRollsBackRenameAndDelete()
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            Dim db = NewInserts(dir, "One", "Two")
            Dim dlg = ShowEditInserts()
            dlg.txtName.Focus()
            ' A rename committed by leaving the box, followed by a confirmed delete. Cancel must
            ' undo both, in the table and in the database.
            dlg.txtName.Text = "Uno"
            dlg.lbInserts.Focus()
            dlg.lbInserts.SelectedIndex = 1
            closer.AnswerMessageBox(DialogResult.OK)
            dlg.btnDelete.PerformClick()
            Assert.Equal({"Uno"}, dlg.lbInserts.Items.Cast(Of String)())
            dlg.Cancel_Button.PerformClick()
            Assert.Equal(DialogResult.Cancel, dlg.DialogResult)
            ' The in-memory table is also back to its original rows, not only the database.
            Assert.Equal({"One", "Two"}, AppState.InsertsTable.Rows.Cast(Of DataRow)().Select(Function(r) r(1).ToString()))
            Assert.Equal({"One=<p>One</p>", "Two=<p>Two</p>"}, Stored(db))
        End Using
    End Sub

    <Theory>
    <InlineData(0, "")>
    <InlineData(1, "(IMAGES)")>
    Public Sub EditBuiltinsRestoreSavesDefaultHtml(ByVal index As Integer, ByVal expected As String)
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            Dim db = NewInserts(dir, "One")
            Dim nameEnabled As Boolean = True
            closer.Answer(Of dlgEditInserts)(Sub(d)
                                                 ' Index 0 and index 1 are the two builtin rows that
                                                 ' NewInserts adds.
                                                 d.lbInserts.SelectedIndex = index
                                                 ' Builtins cannot be renamed, so the name box is
                                                 ' disabled once one is selected.
                                                 nameEnabled = d.txtName.Enabled
                                                 d.btnRestore.PerformClick()
                                                 d.OK_Button.PerformClick()
                                             End Sub)
            ' The entry six from the end is the one whose handler opens the builtin editor.
            Pick(Combo().Items.Count - 6)
            Assert.False(nameEnabled)
            ' Restore saves each builtin's default html: "" for row 0 and "(IMAGES)" for row 1.
            Assert.Equal(expected, Stored(db, "builtin")(index).Split("="c)(1))
            ' Restoring a builtin leaves the user inserts untouched.
            Assert.Equal({"One=<p>One</p>"}, Stored(db))
        End Using
    End Sub

End Class
