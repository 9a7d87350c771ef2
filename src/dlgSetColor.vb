' A color-picker dialog that shows the chosen color as HTML text, returns OK or Cancel to its
' caller, and opens an online color chart.
Imports ComponentFactory.Krypton.Toolkit

Public Class dlgSetColor

    Private Sub ColorButton_SelectedColorChanged(ByVal sender As System.Object, ByVal e As ColorEventArgs) Handles ColorButton.SelectedColorChanged
        ' Each color change rewrites the text box, so it tracks the button's current color.
        ColorTextBox.Text = AppState.ColorToHtml(ColorButton.SelectedColor)
    End Sub

    Private Sub OkDialogButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkDialogButton.Click
        ' A caller using ShowDialog reads this result to tell OK from Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CancelDialogButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelDialogButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub HtmlColorsLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HtmlColorsLink.LinkClicked
        ' The shell opens the address in the default browser.
        Process.Start("http://www.web-source.net/html_color_chart.htm")
    End Sub
End Class
