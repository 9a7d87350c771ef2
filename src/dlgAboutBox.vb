Public Class dlgAboutBox

    Private Sub dlgAboutBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = My.Application.Info.Title
        lblTitle.Values.Text = My.Application.Info.Title
        lblVersion.Values.Text = My.Application.Info.Version.ToString
        lblCopyright.Values.Text = My.Application.Info.Copyright
    End Sub

End Class
