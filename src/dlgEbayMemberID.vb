''' <summary>
''' Dialog for the saved eBay member ID: loading shows the stored value, OK saves the box's text and
''' closes with OK, and Cancel closes without saving.
''' </summary>
Public Class dlgEbayMemberID

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Leading and trailing spaces are trimmed before the value is passed to settings.
        AppState.Settings.SetMemberId(txtEbayID.Text.Trim)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgEbayMemberID_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtEbayID.Text = AppState.Settings.GetMemberId()
        ' Puts focus in the box so the user can type right away.
        txtEbayID.Select()
    End Sub

    Friend Function GetLblNote() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return lblNote
    End Function

    Friend Function GetTxtEbayID() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return txtEbayID
    End Function

End Class
