Imports System.Net
Imports System.Reflection

''' <summary>
''' The editor's dialogs: link, image, cell backgrounds with their colour and address pickers. Each
''' is set up as its caller in HtmlEditor sets it up; the callers themselves need MSHTML.
''' </summary>
Public Class EditDialogTests

    Private Shared Function H(ByVal id As Integer) As String
        Return StringResources.ResolveString(id)
    End Function

#Region " dlgLink "

    <Fact>
    Public Sub LinkTypeSwitchesThePrefixOnlyAfterLoad()
        Using closer As New ModalCloser()
            Dim seen As New List(Of String)
            Dim dlg As New dlgLink
            ' tstLink_Click for a new link picks the first type before showing the dialog.
            dlg.GetLinkTypeCombo.SelectedIndex = 0
            Assert.Equal("http://", dlg.GetUrlTextBox.Text)
            closer.Answer(Of dlgLink)(
                Sub(d)
                    ' Each type swaps the prefix that the one before it wrote, and keeps the address.
                    d.GetUrlTextBox.Text = "http://example.com"
                    For Each index As Integer In {1, 0, 2, 1}
                        d.GetLinkTypeCombo.SelectedIndex = index
                        seen.Add(d.GetUrlTextBox.Text)
                    Next
                    ' Text without a known prefix gives way to the bare prefix.
                    d.GetUrlTextBox.Text = "example.org"
                    d.GetLinkTypeCombo.SelectedIndex = 0
                    seen.Add(d.GetUrlTextBox.Text)
                    d.OK_Button.PerformClick()
                End Sub)
            Assert.Equal(DialogResult.OK, dlg.ShowDialog())
            Assert.Equal({"mailto:example.com", "http://example.com", "Anchorexample.com", "mailto:example.com", "http://"}, seen)
            Assert.Equal("http://", dlg.GetUrlTextBox.Text)
        End Using
    End Sub

#End Region

#Region " dlgInsertImage "

    Private Const ImageTag As String = "<img width=""120"" height=""80 "" border=""2"" hspace=""3"" alt=""Pic"" vspace=""4"" align=""left"" src=""http://example.com/a.jpg"" />"

    <Fact>
    Public Sub InsertImageOkBuildsTheTagFromTheFields()
        Using closer As New ModalCloser()
            Dim dlg As New dlgInsertImage
            closer.Answer(Of dlgInsertImage)(
                Sub(d)
                    ' A new image starts at actual size, aligned Middle, with the size boxes off.
                    Assert.Equal("Middle", d.AlignmentComboBox.Text)
                    Assert.False(d.WidthNumeric.Enabled)
                    d.UrlTextBox.Text = "http://example.com/a.jpg"
                    d.AltTextBox.Text = "Pic"
                    d.AlignmentComboBox.SelectedIndex = 0
                    d.CustomSizeRadio.Checked = True
                    Assert.True(d.WidthNumeric.Enabled)
                    d.WidthNumeric.Value = 120
                    d.HeightNumeric.Value = 80
                    d.BorderNumeric.Value = 2
                    d.HorizontalNumeric.Value = 3
                    d.OkButton.PerformClick()
                End Sub)
            Assert.Equal(DialogResult.OK, dlg.ShowDialog())
            ' "(Default)" and a vertical space of 0 write no attribute.
            Assert.Equal("<img width=""120"" height=""80 "" border=""2"" hspace=""3"" alt=""Pic"" src=""http://example.com/a.jpg"" />", dlg.ResultHtml)
        End Using
    End Sub

    <Fact>
    Public Sub InsertImageLoadReadsAnExistingTagBackIntoTheFields()
        Using closer As New ModalCloser()
            Dim dlg As New dlgInsertImage
            ' PropertiesToolStripMenuItem_Click hands the selected image's markup over this way.
            dlg.ResultHtml = ImageTag
            Dim fields As String = Nothing
            closer.Answer(Of dlgInsertImage)(
                Sub(d)
                    fields = String.Join(" ", d.UrlTextBox.Text, d.AltTextBox.Text, d.AlignmentComboBox.Text, d.BorderNumeric.Value,
                                         d.HorizontalNumeric.Value, d.VerticalNumeric.Value, d.CustomSizeRadio.Checked, d.WidthNumeric.Value, d.HeightNumeric.Value)
                    d.OkButton.PerformClick()
                End Sub)
            Assert.Equal(DialogResult.OK, dlg.ShowDialog())
            Assert.Equal("http://example.com/a.jpg Pic Left 2 3 4 True 120 80", fields)
            ' OK on the unchanged fields gives the same tag back.
            Assert.Equal(ImageTag, dlg.ResultHtml)
        End Using
    End Sub

    ''' <summary>
    ''' An address holding "[LINK]" is fetched; the page names the real address after its own
    ''' "[LINK]". A failed fetch, or a page that names none, leaves the address as typed.
    ''' </summary>
    <Theory>
    <InlineData(200, "<a href=[LINK]""http://example.com/pic.jpg"" >see</a>", "http://example.com/pic.jpg")>
    <InlineData(404, "<a href=[LINK]""http://example.com/pic.jpg"" >see</a>", "")>
    <InlineData(200, "<p>no address</p>", "")>
    Public Sub InsertImageOkReplacesALinkAddressByTheOneItsPageNames(ByVal status As Integer, ByVal page As String, ByVal expected As String)
        Dim port As Integer
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim address As String = "http://127.0.0.1:" & port & "/image[LINK]"
        If expected = String.Empty Then expected = address
        Using listener As New HttpListener()
            listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
            listener.Start()
            listener.BeginGetContext(
                Sub(ar)
                    Dim ctx = listener.EndGetContext(ar)
                    ctx.Response.StatusCode = status
                    Dim body = Text.Encoding.UTF8.GetBytes(page)
                    ctx.Response.OutputStream.Write(body, 0, body.Length)
                    ctx.Response.Close()
                End Sub, Nothing)
            Using closer As New ModalCloser()
                Dim dlg As New dlgInsertImage
                closer.Answer(Of dlgInsertImage)(
                    Sub(d)
                        d.UrlTextBox.Text = address
                        d.OkButton.PerformClick()
                    End Sub)
                Assert.Equal(DialogResult.OK, dlg.ShowDialog())
                Assert.Equal(expected, dlg.UrlTextBox.Text)
                Assert.EndsWith("src=""" & expected & """ />", dlg.ResultHtml)
            End Using
        End Using
    End Sub

#End Region

#Region " dlgBox "

    ''' <summary>
    ''' A box as PropertiesToolStripMenuItem_Click hands it over: the table with the default border
    ''' and background, its width after "cellpadding=" " up to marker 1783975377, the end of the box
    ''' at marker 1783974964, then the td opening with its padding after 1783975786.
    ''' </summary>
    <Fact>
    Public Sub BoxOkWritesTheChosenColoursAndWidthIntoTheTemplate()
        Using closer As New ModalCloser()
            Dim dlg As New dlgBox
            dlg._sourceTag = "box1"
            dlg._templateText = "<table style=""border:#000000 1px; background:#FFFFFF;"" with background: cellpadding="" 30" & H(1783975377) & H(1783974964) &
                "&lt;td valign=top " & H(1783975786) & ";5px" & H(1783974964) & "</table>"
            closer.Answer(Of dlgBox)(
                Sub(d)
                    d.btnBorderColor.SelectedColor = Color.FromArgb(0, 0, 255)
                    d.btnBackColor.SelectedColor = Color.FromArgb(255, 0, 0)
                    d.nudBoxWidth.Value = 450
                    d.OK_Button.PerformClick()
                End Sub)
            Assert.Equal(DialogResult.OK, dlg.ShowDialog())
            Assert.Contains("<table style=""border:#0000FF 1px; background:#FF0000;"" with background: " & H(1783975331) & "450px", dlg._templateText)
            Assert.Empty(closer.Messages)
        End Using
    End Sub

#End Region

#Region " dlgCustomizeBackgrounds, dlgSetColor, dlgSetBackground "

    ''' <summary>Takes what SetCurrentHTML writes into the editor's document.</summary>
    Private NotInheritable Class RecordingDocument
        Implements mshtml.IHTMLDocument2
        Public ReadOnly Written As New List(Of String)
        Public Sub write(ParamArray psarray() As Object) Implements mshtml.IHTMLDocument2.write
            Written.Add(CStr(psarray(0)))
        End Sub
        Public Sub close() Implements mshtml.IHTMLDocument2.close
        End Sub
        Public Property designMode As String Implements mshtml.IHTMLDocument2.designMode
        Public ReadOnly Property selection As mshtml.IHTMLSelectionObject Implements mshtml.IHTMLDocument2.selection
    End Class

    ''' <summary>
    ''' A template cell on a line of its own: the label after markers 1783974467 and 1783986030,
    ''' the background colour after 1783984260 (TakeValue steps one character into its delimiter
    ''' 1783975786, so the delimiter's tail leads the colour), the border colour in cell c1 and the
    ''' background image in cell c2, and marker 1783984311 that the dialog looks for, then the cell
    ''' tag itself.
    ''' </summary>
    Private Shared Function Cell(ByVal label As String, ByVal background As String, ByVal border As String, ByVal image As String) As String
        Dim d As String = H(1783975786)
        Return If(border Is Nothing, "", "<td id=""c1"">" & border & d & " ") &
            If(image Is Nothing, "", "<td id=""c2"">" & image & d & " ") &
            H(1783974467) & H(1783986030) & label & d & " " &
            If(background Is Nothing, "", H(1783984260) & d & background & d & " ") &
            H(1783984311) & "<td>x</td>"
    End Function

    Private Shared Function Template(ByVal ParamArray cells() As String) As String
        Return "<html><body><table>" & vbCrLf & String.Join(vbCrLf, cells) & vbCrLf & "</table></body></html>"
    End Function

    Private Shared Sub ClickCell(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer)
        ' What a click on the cell's button raises.
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    ' Lines may also end in a bare line feed, which leaves the first cell with no CRLF before it.
    <Theory>
    <InlineData(vbCrLf)>
    <InlineData(vbLf)>
    Public Sub BackgroundsGridListsTheTemplateCells(ByVal lineEnd As String)
        Using closer As New ModalCloser()
            AppState.FreeTemplatesDialog = Nothing
            Dim dlg As New dlgCustomizeBackgrounds
            dlg._htmlContent = Template(Cell("Header", "#FF0000", "#00FF00", Nothing), Cell("Footer", Nothing, Nothing, "http://example.com/bg.jpg")).Replace(vbCrLf, lineEnd)
            Dim rows As New List(Of String)
            closer.Answer(Of dlgCustomizeBackgrounds)(
                Sub(d)
                    For Each r As DataGridViewRow In d.PagesGrid.Rows
                        rows.Add(String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value))))
                    Next
                    d.Close()
                End Sub)
            dlg.ShowDialog()
            ' A cell without a colour gets a blank button instead of "Select".
            Assert.Equal({"Header|" & H(1783975786).Substring(1) & "#FF0000|Select|#00FF00|Select|from Browser|Select",
                          "Footer|||||http://example.com/bg.jpg|Select"}, rows)
            Assert.Empty(closer.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub BackgroundsCellClicksFillTheGridApplyRewritesAndCancelRestores()
        Dim doc As New RecordingDocument
        Dim html As String = Template(Cell("Header", "#FF0000", "#00FF00", Nothing))
        AppState.FreeTemplatesDialog = Nothing
        ' The editor as InitializeEditor leaves it, with a document that records what it is given;
        ' the tool bar refresh after the write needs MSHTML, so the browser reports to an editor
        ' without a document, which skips it.
        AppState.Editor = New HtmlEditor With {._domDocument = doc}
        AppState.Editor.Editor = New HtmlEditor.RichTextBrowser With {.OwnerEditor = New HtmlEditor}
        Try
            Using closer As New ModalCloser()
                Dim dlg As New dlgCustomizeBackgrounds
                dlg._htmlContent = html
                dlg.Show()
                Dim heading As String = Nothing
                Dim shownColor As Color
                closer.Answer(Of dlgSetColor)(
                    Sub(d)
                        heading = d.HeadingLabel.Text
                        shownColor = d.ColorButton.SelectedColor
                        d.ColorButton.SelectedColor = Color.FromArgb(0, 0, 255)
                        d.OkDialogButton.PerformClick()
                    End Sub)
                ClickCell(dlg.PagesGrid, 4, 0)
                Assert.Equal("Header - Border Color", heading)
                Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb(), shownColor.ToArgb())
                closer.Answer(Of dlgSetColor)(
                    Sub(d)
                        d.ColorButton.SelectedColor = Color.FromArgb(255, 255, 0)
                        d.OkDialogButton.PerformClick()
                    End Sub)
                ClickCell(dlg.PagesGrid, 2, 0)
                closer.Answer(Of dlgSetBackground)(
                    Sub(d)
                        ' No image yet: the dialog shows what the grid holds.
                        Assert.Equal("from Browser", d.UrlTextBox.Text)
                        d.UrlTextBox.Text = "example.com/"
                        d.OkButton.PerformClick()
                    End Sub)
                ClickCell(dlg.PagesGrid, 6, 0)
                Dim row As DataGridViewRow = dlg.PagesGrid.Rows(0)
                Assert.Equal({"#FFFF00", "#0000FF", "example.com/"}, {row.Cells(1).Value, row.Cells(3).Value, row.Cells(5).Value})

                dlg.ApplyButton.PerformClick()
                Dim expected As String = html.Replace("<td id=""c1"">#00FF00", "<td id=""c1"">#0000FF").Replace(H(1783984311) & "<td>", "#FFFF00<td background=""example.com/"">")
                Assert.Equal({expected}, doc.Written)
                dlg.CancelButton.PerformClick()
                Assert.Equal({expected, html}, doc.Written)
                Assert.Equal(DialogResult.Cancel, dlg.DialogResult)
                Assert.False(dlg.Visible)
            End Using
        Finally
            AppState.Editor = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub BackgroundsWithoutCellsHidesTheGridAndCancelWritesNothing()
        Using closer As New ModalCloser()
            ' With no editor, any write back would throw.
            AppState.Editor = Nothing
            AppState.FreeTemplatesDialog = Nothing
            Dim dlg As New dlgCustomizeBackgrounds
            dlg._htmlContent = "<html><body><table><tr><td>plain</td></tr></table></body></html>"
            dlg.Show()
            Assert.False(dlg.PagesGrid.Visible)
            Assert.False(dlg.ApplyButton.Visible)
            Assert.False(dlg.OkButton.Visible)
            Assert.Equal("Close", dlg.CancelButton.Text)
            dlg.CancelButton.PerformClick()
            Assert.Equal(DialogResult.Cancel, dlg.DialogResult)
            Assert.False(dlg.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' The placeholder and an empty box both give an empty address; an address that fails
    ''' AppState.IsValidUrl is refused with a message and the dialog stays open.
    ''' </summary>
    <Theory>
    <InlineData("Enter URL (http://)", "")>
    <InlineData("  ", "")>
    <InlineData("example.com/", "example.com/")>
    <InlineData("example.com/page.jpg", Nothing)>
    Public Sub SetBackgroundOkChecksTheAddress(ByVal typed As String, ByVal expected As String)
        Using closer As New ModalCloser()
            Dim dlg As New dlgSetBackground
            dlg.Show()
            dlg.UrlTextBox.Text = typed
            dlg.OkButton.PerformClick()
            If expected Is Nothing Then
                Assert.Equal({"Please enter a valid URL (including http://)"}, closer.Messages)
                Assert.True(dlg.Visible)
                Assert.Equal(typed, dlg.UrlTextBox.Text)
                dlg.Close()
            Else
                Assert.Empty(closer.Messages)
                Assert.Equal(DialogResult.OK, dlg.DialogResult)
                Assert.False(dlg.Visible)
                Assert.Equal(expected, dlg.UrlTextBox.Text.Trim)
            End If
        End Using
    End Sub

#End Region

End Class
