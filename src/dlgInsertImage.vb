Imports System.Windows.Forms

Public Class dlgInsertImage

    ''' <summary>
    ''' Holds both the input and the result. Empty means a new image; a tag set before showing is
    ''' parsed in Load, and after OK it holds the built tag.
    ''' </summary>
    Friend ResultHtml As String = String.Empty

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.Cursor = Cursors.WaitCursor

        'insert link if needed
        If UrlTextBox.Text.ToLower.Contains("[link]") Then
            Dim _temp As String = AppState.DownloadText(UrlTextBox.Text.Trim)
            ' An empty download, or one that names no address, leaves the URL as typed.
            If _temp <> String.Empty Then
                _temp = HS_URL(_temp)
                If _temp <> String.Empty Then UrlTextBox.Text = _temp
            End If
        End If

        Dim _args As String
        If AlignmentComboBox.Text = "(Default)" Then
            _args = String.Empty
        Else
            _args = " align=""" & AlignmentComboBox.Text.ToLower & """"
        End If

        Dim _vspace As String
        If CInt(VerticalNumeric.Value) = 0 Then
            _vspace = String.Empty
        Else
            _vspace = " vspace=""" & VerticalNumeric.Value.ToString & """"
        End If

        Dim _dimensions As String = String.Empty
        If CustomSizeRadio.Checked Then
            _dimensions = " width=" & ControlChars.Quote & "" & WidthNumeric.Value.ToString & """ height=""" & HeightNumeric.Value.ToString & " " & ControlChars.Quote
        End If

        ResultHtml = "<img" & _dimensions & _
            " border=""" & BorderNumeric.Value.ToString & _
            """ hspace=""" & HorizontalNumeric.Value.ToString & _
            """ alt=""" & AltTextBox.Text & _
            """" & _vspace & _args & _
            " src=""" & UrlTextBox.Text & _
            """ />"

        ' Setting DialogResult closes the modal dialog, so the cursor reset below runs on a
        ' closing form.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Cancel_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _value As String

        If ResultHtml = String.Empty Then
            ActualSizeRadio.Checked = True
            ' Index 5 is "Middle" in the designer's item list.
            AlignmentComboBox.SelectedIndex = 5
        Else
            UrlTextBox.Text = return_attribute_value("src")
            AltTextBox.Text = return_attribute_value("alt")

            ' FindString is a case-insensitive prefix match and returns -1 when nothing matches,
            ' which leaves no item selected.
            AlignmentComboBox.SelectedIndex = AlignmentComboBox.FindString(return_attribute_value("align"))

            ' VB passes the property through a temporary and writes it back, so a missing or
            ' unparsable value sets the control to zero.
            Decimal.TryParse(return_attribute_value("border"), BorderNumeric.Value)
            Decimal.TryParse(return_attribute_value("hspace"), HorizontalNumeric.Value)
            Decimal.TryParse(return_attribute_value("vspace"), VerticalNumeric.Value)

            'width & height
            _value = return_property_value("width")
            If _value = String.Empty Then
                ActualSizeRadio.Checked = True
            Else
                CustomSizeRadio.Checked = True

                Decimal.TryParse(_value, WidthNumeric.Value)
                Decimal.TryParse(return_property_value("height"), HeightNumeric.Value)
            End If
        End If

        UrlTextBox.Select()
    End Sub

#Region "Helper Functions"

    ''' <summary>
    ''' IndexOf is 0-based and InStr is 1-based, so the quote's InStr position is the Substring
    ''' index of the first value character. For `&lt;img border="2" ...`, the name is at 5, the
    ''' quote at 13, and `" ` at 15, which gives Substring(13, 1) = "2".
    ''' </summary>
    Private Function return_attribute_value(arg_attribute As String) As String
        Dim _return_value As String = String.Empty
        Dim _location_of_attribute As Integer = ResultHtml.ToLower.IndexOf(arg_attribute)

        If _location_of_attribute <> -1 Then
            Dim _value_start_location As Integer = InStr(_location_of_attribute, ResultHtml, """")
            Dim _value_end_location As Integer = InStr(_value_start_location, ResultHtml, """ ")
            If _value_end_location <= 0 Then _value_end_location = InStr(_value_start_location, ResultHtml, " ")

            If _value_end_location > 0 Then
                _return_value = ResultHtml.Substring(_value_start_location, _value_end_location - _value_start_location - 1)
                _return_value = _return_value.Trim.Trim(""""c)
            End If
        End If

        Return _return_value
    End Function

    Private Function return_property_value(arg_property As String) As String
        Dim _return_value As String = String.Empty
        Dim _location_of_property As Integer = ResultHtml.ToLower.IndexOf(arg_property)

        If _location_of_property <> -1 Then
            Dim _value_start_location As Integer = InStr(_location_of_property + 1, ResultHtml, """")
            Dim _value_end_location As Integer = InStr(_value_start_location, ResultHtml, " ")
            If _value_end_location > 0 Then
                _return_value = ResultHtml.Substring(_value_start_location, _value_end_location - _value_start_location - 1).Trim(""""c)
            End If
        Else
            If arg_property = "height" Then
                _return_value = return_attribute_value(String.Empty)
            End If
        End If

        Return _return_value
    End Function

    ''' <summary>
    ''' Returns the text after the first "[LINK]" up to the next space, with quotes trimmed. It
    ''' returns empty when there is no marker or no later space.
    ''' </summary>
    Private Function HS_URL(ByVal arg_value As String) As String
        Dim _array() As String = Split(arg_value, "[LINK]")

        If _array.Length > 1 Then
            Dim i As Integer = _array(1).IndexOf(" ")

            If i > 0 Then
                Return _array(1).Substring(0, i).Trim(""""c)
            Else
                Return String.Empty
            End If
        Else
            Return String.Empty
        End If

    End Function

#End Region

    Private Sub linkInsertImage_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertImageLink.LinkClicked
        Process.Start("Brmemnd215.efv")
    End Sub

    ''' <summary>
    ''' Unchecking Actual also raises this event, so it covers both radios. Width and height are
    ''' editable only in custom mode.
    ''' </summary>
    Private Sub rdbCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualSizeRadio.CheckedChanged
        WidthNumeric.Enabled = CustomSizeRadio.Checked
        HeightNumeric.Enabled = CustomSizeRadio.Checked
    End Sub
End Class
