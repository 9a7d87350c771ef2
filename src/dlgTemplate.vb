' Lets the user start the editor from a free template picked in a second dialog, from an HTML file
' on disk, or from an empty page. The chosen HTML is written into the editor's DOM document and
' the editing controls on Form1 are enabled. The choice is then stored in AppState.TemplateStatus,
' which the Load handler reads to preselect the same option the next time.
Imports System.IO

Public Class dlgTemplate


    ''' <summary>
    ''' Each branch calls write and then close on the DOM document, so the new content replaces the
    ''' old. The status is recorded and the dialog returns OK even when an inner dialog was
    ''' cancelled.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If rdbFree.Checked Then
            AppState.FreeTemplatesDialog = New dlgFreeTemplates
            If AppState.FreeTemplatesDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim strhtml As String
                strhtml = AppState.FreeTemplatesDialog.TemplateWebBrowser1.DocumentText
                ' Without the marker, the whole page text is used unchanged.
                If strhtml.Contains("<!-- Ebay Template Start -->") Then
                    Dim templateParts() As String
                    templateParts = Split(strhtml, "<!-- Ebay Template Start -->")
                    ' Keeps only the text after the second start marker, or after the only one.
                    strhtml = templateParts(Math.Min(2, templateParts.Length - 1))
                End If
                AppState.Editor._domDocument.write(strhtml)
                AppState.Editor._domDocument.close()
                EnableEditing()
                My.Forms.Form1.Text = AppState.Editor.Editor.StatusText
            End If
            ' Runs whether the free-template dialog was accepted or cancelled, and clears the
            ' shared reference so a fresh dialog is built each time.
            AppState.FreeTemplatesDialog.Dispose()
            AppState.FreeTemplatesDialog = Nothing
        ElseIf rdbHTML.Checked Then
            Dim opfile As New OpenFileDialog
            With opfile
                .InitialDirectory = AppState.AppDirectory & "\Templates\"
                .Filter = "HTML Pages (*.html)|*.html|Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim cTemplate As String
                    cTemplate = AppState.ReadAllText(.FileName)
                    AppState.Editor._domDocument.write(cTemplate)
                    AppState.Editor._domDocument.close()
                    ' Checking this first makes EnableEditing take the branch that updates and
                    ' tidies the HTML code.
                    My.Forms.Form1.OnRadioButton.Checked = True
                    ' A file picked outside the Templates folder is copied into it, unless a file
                    ' of the same name is already there. The folder comparison ignores case.
                    If Not Path.GetDirectoryName(.FileName).ToLower = (AppState.AppDirectory & "\Templates").ToLower Then
                        Dim cFileName As String = Path.GetFileName(.FileName)
                        If Not File.Exists(AppState.AppDirectory & "\Templates\" & cFileName) Then
                            File.Copy(.FileName, AppState.AppDirectory & "\Templates\" & cFileName)
                        End If
                    End If
                    EnableEditing()
                End If
            End With
        Else
            ' With no template chosen, the editor is cleared by writing an empty document.
            AppState.Editor._domDocument.write(String.Empty)
            AppState.Editor._domDocument.close()
            EnableEditing()

        End If
        RecordTemplateStatus()
        Me.Visible = False
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub
    ''' <summary>
    ''' Save and the top toolbar are always enabled, but Preview and View HTML only when editing is
    ''' enabled. If OnRadioButton is already checked, the document is synced and the toolbar
    ''' refreshed; otherwise the method only checks that button.
    ''' </summary>
    Private Sub EnableEditing()
        If AppState.IsEditingEnabled Then
            My.Forms.Form1.PreviewButton.Enabled = True
            My.Forms.Form1.ViewHtmlButton.Enabled = True
        End If
        My.Forms.Form1.SaveButton.Enabled = True
        AppState.Editor.ToolStripContainer1.TopToolStripPanel.Enabled = True
        My.Forms.Form1.SetEditingEnabled(AppState.IsEditingEnabled)
        If (My.Forms.Form1.OnRadioButton.Checked) Then
            AppState.Editor.Editor.SyncDocument()
            AppState.Editor.Editor.RefreshToolbar()
        Else
            My.Forms.Form1.OnRadioButton.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' If no option is checked, the previous status is kept.
    ''' </summary>
    Private Sub RecordTemplateStatus()
        If rdbFree.Checked Then
            AppState.TemplateStatus = "free"
        ElseIf rdbHTML.Checked Then
            AppState.TemplateStatus = "file"
        ElseIf rdbNone.Checked Then
            AppState.TemplateStatus = "none"

        End If
    End Sub
    ''' <summary>
    ''' Cancel leaves both the document and TemplateStatus unchanged.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub dlgTemplate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any status other than "free" or "file", including one never set, selects None.
        Select Case AppState.TemplateStatus
            Case "free"
                rdbFree.Checked = True
            Case "file"
                rdbHTML.Checked = True
            Case Else
                rdbNone.Checked = True
        End Select
    End Sub

    Friend Function GetLblNote() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return lblNote
    End Function

End Class
