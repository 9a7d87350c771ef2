' A modal dialog that edits the stored My Images location: it loads the saved value on open, then
' validates and saves the trimmed text on OK and closes with OK or Cancel.
Imports System.Windows.Forms

Public Class dlgMyImagesURL

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Invalid input shows a warning and keeps the dialog open, so nothing is saved and
        ' DialogResult stays unset.
        If AppState.IsValidUrl(Me.txtURL.Text.Trim) Then
            AppState.Settings.SetMyImagesUrl(Me.txtURL.Text.Trim)
        Else
            ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show("Please specify a valid path.", AppState.AppCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        ' Only fills the box; the value is validated and saved just when OK is clicked.
        txtURL.Text = "c:\draranix\temp\ebay"
    End Sub

    Private Sub dlgMyImagesURL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtURL.Text = AppState.Settings.GetMyImagesUrl()
    End Sub
End Class
