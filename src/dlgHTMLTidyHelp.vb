' Closes the dialog with an OK result, first disabling the HTMLTidyHelpDisplay setting when the
' checkbox is ticked.
Partial Public Class dlgHTMLTidyHelp

    Private Sub MyButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyButton1.Click
        If chkDontShow.Checked = True Then
            AppState.Settings.DisableOption("HTMLTidyHelpDisplay")
        End If

        ' Set before closing so a modal ShowDialog call returns OK.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
