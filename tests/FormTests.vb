Imports System.Reflection

Public Class FormTests

    ' A FindingComboBox on a tool strip of a shown form, as the program hosts it.
    Private Shared Sub WithCombo(ByVal test As Action(Of FindingComboBox))
        Using form As New Form()
            Dim combo As New FindingComboBox()
            combo.Items.AddRange(New Object() {"Arial Black", "Arial", "Courier New", "Times New Roman"})
            Dim strip As New ToolStrip()
            strip.Items.Add(combo)
            form.Controls.Add(strip)
            form.Controls.Add(New TextBox() With {.Dock = DockStyle.Bottom})
            form.Show()
            Application.DoEvents()
            Try
                test(combo)
            Finally
                combo.DroppedDown = False
            End Try
        End Using
    End Sub

    ' Raises the event on the hosted ComboBox, which hands it on to the tool strip item.
    Private Shared Sub Raise(ByVal combo As FindingComboBox, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(combo.ComboBox, New Object() {e})
    End Sub

    Private Shared Function Press(ByVal combo As FindingComboBox, ByVal key As Char) As Boolean
        Dim e As New KeyPressEventArgs(key)
        Raise(combo, "OnKeyPress", e)
        Return e.Handled
    End Function

    <Fact>
    Public Sub FindingComboBox_TypeAhead_SelectsTheFirstMatch_AndKeepsTheRestSelected()
        WithCombo(Sub(combo)
                      Assert.True(Press(combo, "c"c))
                      Assert.Equal("Courier New", combo.Text)
                      Assert.Equal(1, combo.SelectionStart)
                      Assert.Equal("Courier New".Length - 1, combo.SelectionLength)
                  End Sub)
    End Sub

    <Fact>
    Public Sub FindingComboBox_TypeAhead_PrefersAnExactMatch_AndLeavesUnknownKeysAlone()
        WithCombo(Sub(combo)
                      combo.SelectedIndex = 0
                      combo.SelectionStart = 4
                      Assert.True(Press(combo, "l"c))
                      Assert.Equal(1, combo.SelectedIndex)
                      Assert.False(Press(combo, "z"c))
                      Assert.Equal(1, combo.SelectedIndex)
                  End Sub)
    End Sub

    <Fact>
    Public Sub FindingComboBox_Leave_RestoresTheLastSelection_ForUnknownText()
        WithCombo(Sub(combo)
                      combo.SelectedIndex = 2
                      combo.Text = "Nothing"
                      Assert.Equal("Nothing", combo.Text)
                      Raise(combo, "OnLeave", EventArgs.Empty)
                      Assert.Equal(2, combo.SelectedIndex)
                      Assert.Equal("Courier New", combo.Text)
                  End Sub)
    End Sub

    ' A save that cannot write leaves the edits unsaved, so the next check prompts; Yes with a
    ' write that fails again stops the caller (closing, New, Open) instead of dropping the edits.
    <Fact>
    Public Sub Form1_FailedSave_LeavesTheEditsUnsaved_AndStopsTheCaller()
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            AppState.Editor = New HtmlEditor
            AppState.Editor.Editor = New HtmlEditor.RichTextBrowser With {.OwnerEditor = AppState.Editor}
            Dim form As New Form1
            Try
                ' As OpenFile leaves it: the file's path and its text as the baseline.
                AppState.CurrentFilePath = Path.Combine(dir.Path, "nofolder", "ad.html")
                GetType(Form1).GetField("SavedHtml", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, "<p>as opened</p>")
                form.SaveButton.Enabled = True
                form.SaveButton.PerformClick()
                Assert.Equal({"Error Writing File."}, closer.Messages)
                closer.AnswerMessageBox(DialogResult.Yes)
                Assert.False(CBool(GetType(Form1).GetMethod("CheckSaveCode", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, Nothing)))
                Assert.Equal(3, closer.Messages.Count)
                Assert.Equal("Error Writing File.", closer.Messages(2))
            Finally
                AppState.CurrentFilePath = String.Empty
                AppState.Editor = Nothing
                form.Dispose()
            End Try
        End Using
    End Sub

    ' Form1's Load ends in End (Environment.Exit) once its database message is answered, so the
    ' program runs as its own process, from a copy in a temporary folder. Mono's method trace shows
    ' when the first message box opens; nothing can answer it there, so the process is killed.
    <Fact>
    Public Sub Form1_Start_StopsAtItsDatabaseErrorMessage()
        Using dir As New TempAppDirectory()
            Dim app As String = Path.Combine(dir.Path, "app")
            Directory.CreateDirectory(app)
            For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
                If Not Path.GetFileName(f).StartsWith("xunit") Then File.Copy(f, Path.Combine(app, Path.GetFileName(f)))
            Next
            Dim info As New ProcessStartInfo("mono", "--trace=M:System.Windows.Forms.MessageBox:Show """ & Path.Combine(app, "EbayAdMaker.exe") & """") With {
                .UseShellExecute = False, .RedirectStandardOutput = True}
            info.EnvironmentVariables("MONO_IOMAP") = "all"
            Dim shown As String = Nothing
            Dim alive As Boolean
            Dim opened As New Threading.ManualResetEventSlim()
            Using program As Process = Process.Start(info)
                AddHandler program.OutputDataReceived,
                    Sub(sender, e)
                        If e.Data IsNot Nothing AndAlso e.Data.Contains("MessageBox:Show") Then shown = e.Data : opened.Set()
                    End Sub
                program.BeginOutputReadLine()
                opened.Wait(30000)
                alive = Not program.HasExited
                If alive Then program.Kill()
                program.WaitForExit()
            End Using
            ' The database file (beside the program's folder, inside dir) was created, and building the
            ' settings table, whose hidden name the SQL holds, failed with a message.
            Assert.NotNull(shown)
            Assert.Contains(StringResources.ResolveString(1783983749), shown)
            Assert.True(alive)
            Assert.True(File.Exists(app & StringResources.ResolveString(1783983761)))
        End Using
    End Sub

End Class
