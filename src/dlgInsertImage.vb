' Builds an HTML img tag from the dialog's fields and, when opened with an existing tag, fills the
' fields back from it. ResultHtml is the shared state: the caller may set it before the form
' loads, and the OK handler overwrites it with the new tag. The helper functions pull attribute
' values out of that string by position. If the URL contains "[link]", that URL is downloaded and
' the first address after a [LINK] marker in the text replaces it.
Imports System.Windows.Forms

Public Class dlgInsertImage

    ''' <summary>
    ''' An empty value means a new image; otherwise it holds the tag being edited.
    ''' </summary>
    Friend ResultHtml As String = String.Empty

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.Cursor = Cursors.WaitCursor

        'insert link if needed
        If UrlTextBox.Text.ToLower.Contains("[link]") Then
            Dim linkText As String = AppState.DownloadText(UrlTextBox.Text.Trim)
            ' An empty download, or one that names no address, leaves the URL as typed.
            If linkText <> String.Empty Then
                linkText = FindLinkUrl(linkText)
                If linkText <> String.Empty Then UrlTextBox.Text = linkText
            End If
        End If

        Dim alignAttribute As String
        ' "(Default)" writes no align attribute; any other choice is lower-cased, so "Left" gives
        ' align="left".
        If AlignmentComboBox.Text = "(Default)" Then
            alignAttribute = String.Empty
        Else
            alignAttribute = " align=""" & AlignmentComboBox.Text.ToLower & """"
        End If

        Dim vspaceAttribute As String
        ' A vertical space of zero is left out, while border and hspace are always written, even
        ' as zero.
        If CInt(VerticalNumeric.Value) = 0 Then
            vspaceAttribute = String.Empty
        Else
            vspaceAttribute = " vspace=""" & VerticalNumeric.Value.ToString & """"
        End If

        Dim sizeAttributes As String = String.Empty
        If CustomSizeRadio.Checked Then
            sizeAttributes = " width=" & ControlChars.Quote & WidthNumeric.Value.ToString & """ height=""" & HeightNumeric.Value.ToString & " " & ControlChars.Quote
        End If

        ' For example, border 0, hspace 5, alt Logo and URL pic.png give <img border="0"
        ' hspace="5" alt="Logo" src="pic.png" />.
        ResultHtml = "<img" & sizeAttributes & _
            " border=""" & BorderNumeric.Value.ToString & _
            """ hspace=""" & HorizontalNumeric.Value.ToString & _
            """ alt=""" & AltTextBox.Text & _
            """" & vspaceAttribute & alignAttribute & _
            " src=""" & UrlTextBox.Text & _
            """ />"

        ' Setting DialogResult closes the modal form, so the caller reads ResultHtml once
        ' ShowDialog returns OK.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Cancel_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' ResultHtml is left as it was.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgInsertImage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim widthValue As String

        If ResultHtml = String.Empty Then
            ActualSizeRadio.Checked = True
            ' A new image starts at actual size with the sixth alignment entry selected.
            AlignmentComboBox.SelectedIndex = 5
        Else
            UrlTextBox.Text = ReadAttribute("src")
            AltTextBox.Text = ReadAttribute("alt")

            AlignmentComboBox.SelectedIndex = AlignmentComboBox.FindString(ReadAttribute("align"))

            ' The value is passed by reference, so a missing or unparsable attribute sets the
            ' control to zero.
            Decimal.TryParse(ReadAttribute("border"), BorderNumeric.Value)
            Decimal.TryParse(ReadAttribute("hspace"), HorizontalNumeric.Value)
            Decimal.TryParse(ReadAttribute("vspace"), VerticalNumeric.Value)

            'width & height
            widthValue = ReadProperty("width")
            ' Custom size is chosen only when the tag has a width value.
            If widthValue = String.Empty Then
                ActualSizeRadio.Checked = True
            Else
                CustomSizeRadio.Checked = True

                Decimal.TryParse(widthValue, WidthNumeric.Value)
                Decimal.TryParse(ReadProperty("height"), HeightNumeric.Value)
            End If
        End If

        UrlTextBox.Select()
    End Sub

#Region "Helper Functions"

    Private Function ReadAttribute(attributeName As String) As String
        Dim result As String = String.Empty
        ' The first occurrence of the name anywhere in the lower-cased tag is used, so names must
        ' be passed in lower case.
        Dim attributeIndex As Integer = ResultHtml.ToLower.IndexOf(attributeName)

        If attributeIndex <> -1 Then
            ' InStr is 1-based, so its position used as a 0-based Substring start lands just past
            ' the opening quote.
            Dim valueStart As Integer = InStr(attributeIndex, ResultHtml, """")
            Dim valueEnd As Integer = InStr(valueStart, ResultHtml, """ ")
            ' If no quote-and-space pair follows, the value ends at the next space.
            If valueEnd <= 0 Then valueEnd = InStr(valueStart, ResultHtml, " ")

            If valueEnd > 0 Then
                result = ResultHtml.Substring(valueStart, valueEnd - valueStart - 1)
                ' Strips surrounding spaces and any quotes left at either end.
                result = result.Trim.Trim(""""c)
            End If
        End If

        Return result
    End Function

    Private Function ReadProperty(propertyName As String) As String
        Dim result As String = String.Empty
        Dim propertyIndex As Integer = ResultHtml.ToLower.IndexOf(propertyName)

        If propertyIndex <> -1 Then
            ' Adding one turns the 0-based index into InStr's 1-based start.
            Dim valueStart As Integer = InStr(propertyIndex + 1, ResultHtml, """")
            Dim valueEnd As Integer = InStr(valueStart, ResultHtml, " ")
            If valueEnd > 0 Then
                result = ResultHtml.Substring(valueStart, valueEnd - valueStart - 1).Trim(""""c)
            End If
        Else
            If propertyName = "height" Then
                result = ReadAttribute(String.Empty)
            End If
        End If

        Return result
    End Function

    Private Function FindLinkUrl(ByVal pageText As String) As String
        ' The text after the first marker is read up to its first space, so [LINK]"pic.png" more
        ' yields pic.png.
        Dim parts() As String = Split(pageText, "[LINK]")

        If parts.Length > 1 Then
            Dim i As Integer = parts(1).IndexOf(" ")

            ' An empty string comes back when there is no marker, no space, or a space right after
            ' the marker.
            If i > 0 Then
                Return parts(1).Substring(0, i).Trim(""""c)
            Else
                Return String.Empty
            End If
        Else
            Return String.Empty
        End If

    End Function

#End Region

    Private Sub InsertImageLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertImageLink.LinkClicked
        Process.Start("Brmemnd215.efv")
    End Sub

    Private Sub ActualSizeRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualSizeRadio.CheckedChanged
        ' Runs when the actual-size option changes and enables the size boxes only when custom
        ' size is checked.
        WidthNumeric.Enabled = CustomSizeRadio.Checked
        HeightNumeric.Enabled = CustomSizeRadio.Checked
    End Sub
End Class
