Imports System.IO
Imports mshtml

''' <summary>
''' Lists the templates in the program's Templates folder and previews the chosen one. OK takes the
''' previewed page, which dlgTemplate then reads from TemplateWebBrowser1.
''' </summary>
Public Class dlgFreeTemplates

    ''' <summary>
    ''' The preview's document, which dlgCustomizeBackgrounds rewrites while this dialog is open.
    ''' Nothing where the browser has no MSHTML document.
    ''' </summary>
    Friend ReadOnly Property PreviewDocument() As IHTMLDocument2
        Get
            If TemplateWebBrowser1.Document Is Nothing Then Return Nothing
            Return TryCast(TemplateWebBrowser1.Document.DomDocument, IHTMLDocument2)
        End Get
    End Property

    Private Sub dlgFreeTemplates_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim folder As String = AppState.AppDirectory & "\Templates\"
        If Directory.Exists(folder) Then
            For Each file As String In Directory.GetFiles(folder, "*.htm*")
                lbTemplates.Items.Add(Path.GetFileName(file))
            Next
        End If
    End Sub

    Private Sub lbTemplates_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbTemplates.SelectedIndexChanged
        If lbTemplates.SelectedIndex = -1 Then Return
        TemplateWebBrowser1.DocumentText = AppState.ReadAllText(AppState.AppDirectory & "\Templates\" & lbTemplates.Text)
        OK_Button.Enabled = True
        btnBackgrounds.Enabled = True
    End Sub

    Private Sub btnBackgrounds_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackgrounds.Click
        Dim backgroundsDialog As New dlgCustomizeBackgrounds
        backgroundsDialog._htmlContent = TemplateWebBrowser1.DocumentText
        backgroundsDialog.ShowDialog()
    End Sub

End Class
