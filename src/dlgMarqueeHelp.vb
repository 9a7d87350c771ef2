''' <summary>
''' Help dialog whose OK button closes it with an OK result, and whose link opens a FAQ page through
''' the shell.
''' </summary>
Public Class dlgMarqueeHelp
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        ' Disabled before closing, so the "marqueehelp" option is off only when the checkbox is
        ' ticked.
        If DontShowCheckBox.Checked Then AppState.Settings.DisableOption("marqueehelp")

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub LinkLabelHow_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabelHow.LinkClicked
        Process.Start("http://www.listingtool.example/faq/images/")
    End Sub
End Class
