''' <summary>
''' Modal dialog that shows HTML text for copying; OK and Cancel set the dialog result and close it,
''' and the default button is switched off while the code box has focus.
''' </summary>
Public Class dlgHTMLCode

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        HtmlCodeBox.Focus()
        ' Copy takes only the selected text, so selecting everything first puts the whole box on
        ' the clipboard.
        HtmlCodeBox.SelectAll()
        HtmlCodeBox.Copy()
    End Sub

    Private Sub HtmlLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HtmlLink.LinkClicked
        Process.Start("www.lmgtfy.com/?q=html+cheat+sheet")
    End Sub

    Private Sub HtmlCodeBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles HtmlCodeBox.Enter
        ' Without an accept button, pressing Enter in the box won't close the dialog; Leave
        ' restores OK.
        Me.AcceptButton = Nothing
    End Sub

    Private Sub HtmlCodeBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles HtmlCodeBox.Leave
        Me.AcceptButton = OkButton
    End Sub
End Class
