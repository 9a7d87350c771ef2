' Modal dialog for an optional URL: OK turns the placeholder prompt into blank text, accepts blank
' text, and stays open on an invalid URL; both buttons set DialogResult before closing.
Imports ComponentFactory.Krypton.Toolkit

Public Class dlgSetBackground
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' The placeholder is matched trimmed and lowercased, so it counts as blank rather than
        ' failing validation.
        If UrlTextBox.Text.Trim.ToLower = "enter url (http://)" Then
            UrlTextBox.Text = String.Empty

        ElseIf UrlTextBox.Text.Trim = String.Empty Then
            'do nothing

        ElseIf Not AppState.IsValidUrl(UrlTextBox.Text.Trim) Then
            KryptonMessageBox.Show("Please enter a valid URL (including http://)", AppState.AppCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Returning before DialogResult is set keeps the dialog open for correction.
            Exit Sub

        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSetBackground_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UrlTextBox.Select()
    End Sub
End Class
