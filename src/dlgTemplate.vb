Imports System.IO

Public Class dlgTemplate


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If rdbFree.Checked Then
            AppState.FreeTemplatesDialog = New dlgFreeTemplates
            If AppState.FreeTemplatesDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim strhtml As String
                strhtml = AppState.FreeTemplatesDialog.TemplateWebBrowser1.DocumentText
                If strhtml.Contains("<!-- Ebay Template Start -->") Then
                    Dim templateParts() As String
                    templateParts = Split(strhtml, "<!-- Ebay Template Start -->")
                    ' Keeps only the text after the second start marker, so a page that contains
                    ' the marker must contain it at least twice.
                    strhtml = templateParts(2)
                End If
                AppState.HtmlEditor.EditorDocument.write(strhtml)
                AppState.HtmlEditor.EditorDocument.close()
                buttonEnabler()
                My.Forms.frmMain.txtTitle.Text = AppState.HtmlEditor.wbEditor.StatusText
            End If
            AppState.FreeTemplatesDialog = Nothing
        ElseIf rdbHTML.Checked Then
            Dim opfile As New OpenFileDialog
            With opfile
                .InitialDirectory = AppState.AppDirectory & "\Templates\"
                .Filter = "HTML Pages (*.html)|*.html|Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim cTemplate As String
                    cTemplate = AppState.ReadAllText(.FileName)
                    AppState.HtmlEditor.EditorDocument.write(cTemplate)
                    AppState.HtmlEditor.EditorDocument.close()
                    ' Checking this first makes buttonEnabler take the branch that updates and
                    ' tidies the HTML code.
                    My.Forms.frmMain.rdbHTML.Checked = True
                    ' Files picked from inside Templates are not copied again; the path check
                    ' ignores case.
                    If Not Path.GetDirectoryName(.FileName).ToLower = AppState.AppDirectory.ToLower & "\Templates" Then
                        Dim cFileName As String = Path.GetFileName(.FileName)
                        ' A file of the same name already in Templates is never overwritten.
                        If Not File.Exists(AppState.AppDirectory & "\Templates\" & cFileName) Then
                            File.Copy(.FileName, AppState.AppDirectory & "\Templates\" & cFileName)
                        End If
                    End If
                    buttonEnabler()
                End If
            End With
        Else
            ' Writing an empty document clears any HTML already entered for the listing.
            AppState.HtmlEditor.EditorDocument.write(String.Empty)
            AppState.HtmlEditor.EditorDocument.close()
            buttonEnabler()

        End If
        ' Runs even when the inner dialog or file picker was cancelled, so the recorded status
        ' follows the radio choice alone.
        checkTemplate()
        Me.Visible = False
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub
    Private Sub buttonEnabler()
        If AppState._isReady Then
            My.Forms.frmMain.btnAddPictures.Enabled = True
            My.Forms.frmMain.btnRemovePictures.Enabled = True
        End If
        My.Forms.frmMain.btnSave.Enabled = True
        AppState.HtmlEditor.tool.TopToolStripPanel.Enabled = True
        My.Forms.frmMain.configureEnabler()
        If (My.Forms.frmMain.rdbHTML.Checked) Then
            AppState.HtmlEditor.wbEditor.updateHTMLCode()
            AppState.HtmlEditor.wbEditor.tidyCode()
        Else
            My.Forms.frmMain.rdbHTML.Checked = True
        End If
    End Sub

    Private Sub checkTemplate()
        If rdbFree.Checked Then
            AppState.CurrentListing.setTemplateStatus("free")
        ElseIf rdbHTML.Checked Then
            AppState.CurrentListing.setTemplateStatus("file")
        ElseIf rdbNone.Checked Then
            AppState.CurrentListing.setTemplateStatus("none")

        End If
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub dlgTemplate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any status other than "free" or "file" selects None, overriding the designer default of
        ' Free.
        Select Case AppState.CurrentListing.getTemplateStatus
            Case "free"
                rdbFree.Checked = True
            Case "file"
                rdbHTML.Checked = True
            Case Else
                rdbNone.Checked = True
        End Select
    End Sub
End Class
