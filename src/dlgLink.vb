''' <summary>
''' A dialog for entering a link: choosing a link type swaps the scheme prefix at the start of the
''' URL box. The Friend getters hand the target combo, link-type combo and URL box to callers, who
''' preset or read them around showing the dialog.
''' </summary>
Public Class dlgLink

    ''' <summary>
    ''' Stays False until Load runs, so link-type changes made before the form is shown leave the
    ''' URL text untouched.
    ''' </summary>
    Dim loaded As Boolean = False

#Region "Buttons"
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' On a form shown with ShowDialog, setting DialogResult closes it, so no Close call is
        ' needed.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
#End Region

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub dlgLink_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        loaded = True
    End Sub

    Private Sub cmbLinkType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLinkType.SelectedIndexChanged
        If loaded = True Then
            Dim prefix As String = cmbLinkType.Text
            ' Link gets the web scheme and Email the mail scheme, the prefixes checked below;
            ' Anchor keeps its name.
            If prefix = "Link" Then
                prefix = "http://"
            ElseIf prefix = "Email" Then
                prefix = "mailto:"
            End If
            ' Only the leading prefix is swapped.
            If txtURL.Text.StartsWith("Anchor") Then
                txtURL.Text = prefix & txtURL.Text.Substring("Anchor".Length)
            ElseIf txtURL.Text.StartsWith("http://") Then
                txtURL.Text = prefix & txtURL.Text.Substring("http://".Length)
            ElseIf txtURL.Text.StartsWith("mailto:") Then
                txtURL.Text = prefix & txtURL.Text.Substring("mailto:".Length)
            Else
                ' Text with no known prefix is replaced, not kept: choosing Email with "site.org"
                ' leaves just "mailto:".
                txtURL.Text = prefix
            End If
        End If
    End Sub

    Friend Function GetTargetCombo() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return cmbTarget
    End Function

    Friend Function GetLinkTypeCombo() As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Return cmbLinkType
    End Function

    Friend Function GetUrlTextBox() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return txtURL
    End Function

End Class
