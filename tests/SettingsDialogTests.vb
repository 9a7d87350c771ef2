''' <summary>
''' The settings dialogs, over a SettingsRecord whose writes fail as the given SQL makes them fail.
''' </summary>
Public Class SettingsDialogTests

    ' Settings as Form1 sets them up. Every column holds fill but one, which holds value, so only a
    ' write to that column differs from what it holds, and only that write runs and fails with a
    ' message (the given UPDATE is not valid SQL) while the old value stays.
    Private Shared Sub NewSettings(ByVal dir As TempAppDirectory, ByVal fill As String, ByVal column As Integer, ByVal value As String)
        ' The settings database path is AppDirectory plus a hidden name: keep it inside the folder.
        AppState.AppDirectory = dir.Path & Path.DirectorySeparatorChar
        ' Thirteen string columns, c0 to c12. The tests use column 1 for the member id, 9 for the
        ' images address, and 11 and 12 for the marquee and tidy help options.
        AppState.SettingsTable = New DataTable()
        For i = 0 To 12
            AppState.SettingsTable.Columns.Add("c" & i, GetType(String))
        Next
        Dim cells = Enumerable.Repeat(fill, 13).ToArray()
        ' For example, NewSettings(dir, "other", 1, "stored") gives column 1 "stored" and every
        ' other column "other".
        cells(column) = value
        AppState.SettingsTable.Rows.Add(cells)
        AppState.DataAccess = New SqliteDataAccess
        ' Created last, after the table and data access it works with are in place.
        AppState.Settings = New SettingsRecord
    End Sub

    <Theory>
    <InlineData("", "other", "Get Ebay Member ID", True)>
    <InlineData("1783982321", "  stored  ", "Verify your eBay User ID", False)>
    Public Sub MemberIdDialogShowsStoredIdAndWritesOnlyAChange(ByVal userName As String, ByVal entry As String, ByVal caption As String, ByVal writes As Boolean)
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            NewSettings(dir, "other", 1, "stored")
            Dim seen As String() = Nothing
            closer.Answer(Of dlgEbayMemberID)(Sub(d)
                                                  ' Captured before the entry is changed, so it shows
                                                  ' the caption, the note and the stored id as the
                                                  ' dialog opens.
                                                  seen = {d.Text, d.GetLblNote().Text, d.GetTxtEbayID().Text}
                                                  d.GetTxtEbayID().Text = entry
                                                  d.OK_Button.PerformClick()
                                              End Sub)
            ' Case one: the entry "other" differs from "stored", so a write runs, fails and gives
            ' one message. Case two: "  stored  " trims to the stored value, so nothing is
            ' written.
            AppState.ShowMemberIdDialog(userName)
            Assert.Equal(caption, seen(0))
            ' The note shows the user name only when one is passed.
            If userName <> "" Then Assert.Equal(userName, seen(1))
            Assert.Equal("stored", seen(2))
            Assert.Equal(If(writes, 1, 0), closer.Messages.Count)
            ' The failed write leaves the stored id as it was.
            Assert.Equal("stored", AppState.Settings.GetMemberId())
        End Using
    End Sub

    <Theory>
    <InlineData("  example.com/  ", True)>
    <InlineData("example.com/page", False)>
    <InlineData("EXAMPLE.COM", False)>
    Public Sub MyImagesUrlAcceptsOnlyValidAddress(ByVal url As String, ByVal valid As Boolean)
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            ' Column 9 holds "old.com/", the value the dialog shows and the one a write must
            ' differ from.
            NewSettings(dir, "example.com/", 9, "old.com/")
            Dim dlg As New dlgMyImagesURL()
            dlg.Show()
            Assert.Equal("old.com/", dlg.txtURL.Text)
            dlg.txtURL.Text = url
            dlg.OK_Button.PerformClick()
            ' A valid address closes the dialog with OK. An invalid one keeps it open with
            ' DialogResult None.
            Assert.Equal(Not valid, dlg.Visible)
            Assert.Equal(If(valid, DialogResult.OK, DialogResult.None), dlg.DialogResult)
            ' Either case gives exactly one message: the failed write for a valid address, or the
            ' path warning for an invalid one.
            Assert.Single(closer.Messages)
            Assert.Equal(Not valid, closer.Messages(0) = "Please specify a valid path.")
            Assert.Equal("old.com/", AppState.Settings.GetMyImagesUrl())
            dlg.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MyImagesUrlRestoreOnlyFillsTheBox()
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            NewSettings(dir, "example.com/", 9, "old.com/")
            Dim dlg As New dlgMyImagesURL()
            dlg.Show()
            dlg.btnRestore.PerformClick()
            ' Restore only fills the box with the default. Nothing is written until OK.
            Assert.Equal("c:\draranix\temp\ebay", dlg.txtURL.Text)
            Assert.True(dlg.Visible)
            Assert.Empty(closer.Messages)
            Assert.Equal("old.com/", AppState.Settings.GetMyImagesUrl())
            dlg.Close()
        End Using
    End Sub

    <Theory>
    <InlineData(True, True)>
    <InlineData(True, False)>
    <InlineData(False, True)>
    <InlineData(False, False)>
    Public Sub HelpDialogsDisableTheirOptionOnlyWhenTicked(ByVal tidy As Boolean, ByVal ticked As Boolean)
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            ' The option's column holds a value other than "0". Ticking the box writes to that
            ' column, so that write runs, fails and gives one message. Unticked, nothing is
            ' written.
            NewSettings(dir, "0", If(tidy, 12, 11), "1783981785")
            Dim dlg As Form
            If tidy Then
                Dim d As New dlgHTMLTidyHelp()
                d.Show()
                d.chkDontShow.Checked = ticked
                d.MyButton1.PerformClick()
                dlg = d
            Else
                Dim d As New dlgMarqueeHelp()
                d.Show()
                d.DontShowCheckBox.Checked = ticked
                d.OkButton.PerformClick()
                dlg = d
            End If
            Assert.Equal(DialogResult.OK, dlg.DialogResult)
            Assert.False(dlg.Visible)
            Assert.Equal(If(ticked, 1, 0), closer.Messages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub HtmlCodeCopyTakesWholeText()
        Using closer As New ModalCloser()
            Dim dlg As New dlgHTMLCode
            dlg.HtmlCodeBox.Text = "<p>a</p>" & vbCrLf & "<p>b</p>"
            dlg.Show()
            ' Only two characters are selected, yet Copy takes the whole text.
            dlg.HtmlCodeBox.Select(0, 2)
            dlg.btnCopy.PerformClick()
            Assert.Equal(dlg.HtmlCodeBox.Text, Clipboard.GetText())
            dlg.Close()
        End Using
    End Sub

    <Fact>
    Public Sub HtmlCodeBoxClearsAcceptButtonWhileFocused()
        Using closer As New ModalCloser()
            Dim dlg As New dlgHTMLCode
            dlg.Show()
            dlg.HtmlCodeBox.Focus()
            ' While the code box has focus the form has no accept button, so Enter is not taken by
            ' OK. Leaving the box restores OK.
            Assert.Null(dlg.AcceptButton)
            dlg.btnCopy.Focus()
            Assert.Same(dlg.OkButton, dlg.AcceptButton)
            dlg.Close()
        End Using
    End Sub

    ' OK records the choice even when the free templates list or the file picker is cancelled,
    ' and the next dialog's Load selects it again; any other status selects None.
    <Theory>
    <InlineData("free")>
    <InlineData("file")>
    Public Sub TemplateChoiceIsRecordedAndReadBack(ByVal status As String)
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            ' "x" is neither known status, so Load selects None.
            AppState.TemplateStatus = "x"
            AppState.FreeTemplatesDialog = Nothing
            Dim dlg As New dlgTemplate
            dlg.Show()
            Assert.True(dlg.rdbNone.Checked)
            If status = "free" Then dlg.rdbFree.Checked = True Else dlg.rdbHTML.Checked = True
            ' OK opens the free templates list or the file picker. The ModalCloser closes it as
            ' cancelled, yet the choice is still recorded.
            dlg.OK_Button.PerformClick()
            Assert.Equal(DialogResult.OK, dlg.DialogResult)
            Assert.Equal(status, AppState.TemplateStatus)
            ' The cancelled list leaves no free templates dialog behind.
            Assert.Null(AppState.FreeTemplatesDialog)
            ' A new dialog's Load reads TemplateStatus and selects the recorded choice again.
            Dim again As New dlgTemplate
            again.Show()
            Assert.Equal(status = "free", again.rdbFree.Checked)
            Assert.Equal(status = "file", again.rdbHTML.Checked)
            again.Close()
        End Using
    End Sub

End Class
