' Edits one box's HTML-escaped markup inside the caller's template string through a dialog. On
' load it either builds a default box and cell opening or cuts both openings out of an existing
' _templateText. It then reads their settings into the controls, and the extractors leave
' placeholders in selectedBox as they go. OK fills those placeholders from the controls and swaps
' the new opening for boxStart in _templateText. Cell padding is patched separately, in the td
' opening held in cellStart. The fields carry state from Load to OK, and isLoaded stays False
' until Load has finished setting the controls.
Imports ComponentFactory.Krypton.Toolkit
Public Class dlgBox

    ''' <summary>
    ''' Set by the caller before the dialog opens, and read back after OK. Empty makes Load build a
    ''' new box, and that is the only place _sourceTag is used.
    ''' </summary>
    Friend _templateText As String = String.Empty
    Friend _sourceTag As String
    Private selectedBox As String = String.Empty
    Private boxStart As String = String.Empty
    Private cellStart As String = String.Empty
    ''' <summary>
    ''' Load overwrites this initial value with the padding text read from the cell opening.
    ''' </summary>
    Private loadedPadding As String = StringResources.ResolveString(1783972321)
    Private isLoaded As Boolean = False

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles OK_Button.Click

        ' An empty result counts as no colour chosen in both branches below.
        Dim backgroundColor As String = AppState.ColorToHtml(btnBackColor.SelectedColor)

        'With Background drop down
        If selectedBox.ToLower.Contains(" with background:") Then
            If backgroundColor <> String.Empty Then

                selectedBox = selectedBox.Replace("background:#FFFFFF;", "background:" & backgroundColor & ";")

            Else

                ' No colour chosen, so the resolved token is removed by replacing it with an empty
                ' string.
                selectedBox = selectedBox.Replace(StringResources.ResolveString(1783974938), backgroundColor)

            End If

        Else

            If backgroundColor <> String.Empty Then
                ' The colour text is inserted in front of each occurrence of the marker.
                selectedBox = selectedBox.Replace(StringResources.ResolveString(1783974964), StringResources.ResolveString(1783974972) & backgroundColor & StringResources.ResolveString(1783974964))
            End If

        End If

        'Border
        Dim borderColor As String = AppState.ColorToHtml(btnBorderColor.SelectedColor)
        'if border color is present
        If borderColor <> String.Empty Then selectedBox = selectedBox.Replace("border:#000000", "border:" & borderColor)
        'border width
        selectedBox = selectedBox.Replace(StringResources.ResolveString(1783974977), nudBorderWidth.Value.ToString & "px")
        'border style
        selectedBox = selectedBox.Replace(StringResources.ResolveString(1783975030), cmbBorderStyle.Text)
        'box height
        selectedBox = selectedBox.Replace(StringResources.ResolveString(1783975019), StringResources.ResolveString(1783975323) & nudBoxHeight.Value.ToString & StringResources.ResolveString(1783975306))
        'box width
        Dim widthUnit As String
        ' The unit must agree with the radio buttons, which Load set from whether the opening
        ' contained "%".
        If rdbFix.Checked = True Then
            widthUnit = "px"
        Else
            widthUnit = "%"
        End If
        selectedBox = selectedBox.Replace(StringResources.ResolveString(1783975348), StringResources.ResolveString(1783975331) & nudBoxWidth.Value.ToString & widthUnit & StringResources.ResolveString(1783975377))
        'With text Background

        Dim imageUrl As String = Chr(34).ToString & Chr(34).ToString

        ' "Enter URL" is the box's initial text and counts as no address. Text that fails
        ' IsValidUrl leaves the address as two double quotes.
        If txtBackground.Text.Trim <> String.Empty AndAlso txtBackground.Text.Trim.ToLower <> "enter url" Then
            If AppState.IsValidUrl(txtBackground.Text.Trim) Then
                imageUrl = txtBackground.Text.Trim
            End If
        End If

        ' If the placeholder is already there it is filled in place; otherwise the address is
        ' inserted before the marker.
        If Not selectedBox.Contains("%&needs=") Then
            selectedBox = selectedBox.Replace(StringResources.ResolveString(1783974964), StringResources.ResolveString(1783975373) & imageUrl & StringResources.ResolveString(1783974964))
        Else
            selectedBox = selectedBox.Replace("%&needs=", imageUrl)
        End If

        ' Every occurrence of the loaded opening in the template is replaced; nothing is replaced
        ' when no setting changed.
        If selectedBox <> boxStart Then _templateText = _templateText.Replace(boxStart, selectedBox)
        'replace cellpadding
        If loadedPadding <> nudCellPadding.Value.ToString Then

            ' This has to match the text in cellStart exactly, or the Replace below changes
            ' nothing.
            Dim oldPadding As String = StringResources.ResolveString(1783975392) & loadedPadding & "px"
            Dim newPadding As String = StringResources.ResolveString(1783975392) & nudCellPadding.Value.ToString & "px"

            ' Padding lives in the td opening, which is tracked apart from boxStart, so it is
            ' rewritten there and the whole opening is swapped.
            Dim newCellStart As String = cellStart.Replace(oldPadding, newPadding)
            _templateText = _templateText.Replace(cellStart, newCellStart)
        End If

        ' The caller reads _templateText after this result.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Extractors run on selectedBox in a set order and change it as they go, so boxStart keeps
    ''' the markup exactly as loaded for the later replace.
    ''' </summary>
    Private Sub dlgBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A new box gets its opening, a white-background cell opening carrying _sourceTag, and the
        ' closing text built here.
        If _templateText = String.Empty Then
            Dim quote As String = Chr(34).ToString
            boxStart = String.Concat(StringResources.ResolveString(1783975401), quote, StringResources.ResolveString(1783975197), quote, StringResources.ResolveString(1783975588), _sourceTag, StringResources.ResolveString(1783975599))
            cellStart = String.Concat("&lt;td valign=&quot;top&quot; align=&quot;center&quot; style=&quot;background:#FFFFFF;&quot; cellpadding=", quote, "&lt;&gt;", quote, ">")
            _templateText = boxStart & StringResources.ResolveString(1783975503) & cellStart & StringResources.ResolveString(1783975521)
            cmbBorderStyle.SelectedIndex = 3
        Else
            ' The box opening runs from the start up to and including the first character of the
            ' marker.
            boxStart = _templateText.Substring(0, _templateText.IndexOf(StringResources.ResolveString(1783974964)) + 1)
            Dim cellStartIndex As Integer = _templateText.ToLower.IndexOf("&lt;td valign=")
            ' InStr is 1-based, so with the marker at 0-based 40 and the td at 10 it returns 41.
            ' The substring then covers indices 10 to 40, ending on the marker's first character.
            Dim cellEnd As Integer = InStr(cellStartIndex, _templateText, StringResources.ResolveString(1783974964), CompareMethod.Binary)
            cellStart = _templateText.Substring(cellStartIndex, cellEnd - cellStartIndex)
        End If

        ' The readers below see selectedBox before the numeric extractors rewrite it.
        selectedBox = boxStart

        btnBorderColor.SelectedColor = AppState.ColorFromHtml(AppState.TakeValue(selectedBox))
        btnBackColor.SelectedColor = AppState.ColorFromHtml(AppState.TakeQuotedValue(selectedBox))
        txtBackground.Text = AppState.TakeValueOrDefault(selectedBox)

        Dim widthUnit As String
        ' Any "%" anywhere in the opening selects percent units.
        If selectedBox.Contains("%") Then
            rdbPercent.Checked = True
            widthUnit = "%"
        Else
            rdbFix.Checked = True
            widthUnit = "px"
        End If
        lblBoxWidth.Text = widthUnit

        ' Each extractor returns a number and also swaps it for a placeholder in selectedBox,
        ' which OK_Button_Click fills again. VB copies the property in and back out around the
        ' ByRef call, so a failed parse writes zero back.
        Decimal.TryParse(Box_Width(selectedBox), nudBoxHeight.Value)
        ' Left_Cell_Padding's number goes into the width box, and the placeholder it leaves is
        ' refilled from nudBoxWidth on OK. Page_Width pairs with the border width box the same
        ' way, and Box_Width pairs with the height box.
        Decimal.TryParse(Left_Cell_Padding(selectedBox), nudBoxWidth.Value)
        Decimal.TryParse(Page_Width(selectedBox), nudBorderWidth.Value)

        ' This is read from cellStart, not selectedBox, and kept as text so OK can rebuild the
        ' exact old padding string.
        loadedPadding = CellPaddingOnly(cellStart)
        Decimal.TryParse(loadedPadding, nudCellPadding.Value)

        ' If no entry matches, FindString returns -1 and the combo box ends up with nothing
        ' selected.
        cmbBorderStyle.SelectedIndex = cmbBorderStyle.FindString(TakeBorderStyle(selectedBox))
        ' From here on, radio button changes reset the width value.
        isLoaded = True

    End Sub

    ''' <summary>
    ''' This only warns about a zero border width; the value is kept.
    ''' </summary>
    Private Sub nudBorderWidth_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudBorderWidth.Leave

        If nudBorderWidth.Value = 0 Then
            KryptonMessageBox.Show(StringResources.ResolveString(1783975920), AppState.AppCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Function Page_Width(ByRef markup As String) As String
        Try
            Dim widthIndex As Integer = markup.ToLower.IndexOf(" width=""")
            If widthIndex <> -1 Then
                ' The search starts five characters before " width=". InStr's 1-based result, used
                ' as a 0-based index, starts the value just after the found character and ends it
                ' before " width=".
                Dim valueStart As Integer = InStr(widthIndex - 4, markup, StringResources.ResolveString(1783975786), CompareMethod.Binary)
                Dim widthValue As String = markup.Substring(valueStart, widthIndex - valueStart).Trim
                ' The value followed by "px" becomes the placeholder that OK fills from
                ' nudBorderWidth.
                markup = markup.Replace(widthValue & "px", StringResources.ResolveString(1783974977))
                Page_Width = widthValue
            Else
                Page_Width = String.Empty
            End If
        Catch ex As Exception
            AppState.ShowError(ex.Message)
            Page_Width = String.Empty
        End Try
    End Function

    Private Function TakeBorderStyle(ByRef markup As String) As String
        ' The checks run in this order and the first match wins. If none is found, nothing is
        ' replaced and "solid" is still returned.
        Dim style As String = "solid"
        Dim styleIndex As Integer = markup.ToLower.IndexOf(style)

        If styleIndex = -1 Then
            styleIndex = markup.ToLower.IndexOf("inset")
            If styleIndex <> -1 Then
                style = "inset"
            Else
                styleIndex = markup.ToLower.IndexOf("outset")
                If styleIndex <> -1 Then
                    style = "outset"
                Else
                    styleIndex = markup.ToLower.IndexOf("dot")
                    If styleIndex <> -1 Then
                        style = "dot"
                    End If
                End If
            End If
        End If

        'removing
        If styleIndex <> -1 Then
            ' Replace matches case-sensitively and swaps every occurrence of the style word for
            ' the placeholder.
            markup = markup.Replace(style, StringResources.ResolveString(1783975030))
        End If
        TakeBorderStyle = style
    End Function

    Private Function Box_Width(ByRef markup As String) As String

        Try

            Dim markerIndex As Integer = markup.ToLower.IndexOf("box width=""")
            If markerIndex <> -1 Then
                ' valueEnd is 1-based, so the substring length reaches one past the 0-based match
                ' and includes the closing marker's first character.
                Dim valueEnd As Integer = InStr(markerIndex, markup, StringResources.ResolveString(1783975377), CompareMethod.Binary)
                Dim setting As String = markup.Substring(markerIndex, valueEnd - markerIndex)
                markup = markup.Replace(setting, StringResources.ResolveString(1783975019))
                ' The result is lowercased and stripped of the attribute name and the resolved
                ' suffix, leaving only the number for TryParse.
                Box_Width = setting.ToLower.Replace("box width=""", String.Empty).Replace(StringResources.ResolveString(1783975306), String.Empty).Trim
            Else
                Box_Width = String.Empty
            End If

        Catch ex As Exception

            AppState.ShowError(ex.Message)
            Box_Width = String.Empty

        End Try

    End Function

    Private Function Left_Cell_Padding(ByRef markup As String) As String

        Try

            ' The match requires a space after the opening quote.
            Dim markerIndex As Integer = markup.ToLower.IndexOf("cellpadding="" ")

            If markerIndex <> -1 Then
                Dim valueEnd As Integer = InStr(markerIndex, markup, StringResources.ResolveString(1783975377), CompareMethod.Binary)
                Dim setting As String = markup.Substring(markerIndex, valueEnd - markerIndex)
                ' This whole setting text becomes the placeholder that OK fills from nudBoxWidth.
                markup = markup.Replace(setting, StringResources.ResolveString(1783975348))
                Left_Cell_Padding = setting.ToLower.Replace("cellpadding=""", String.Empty).Replace(StringResources.ResolveString(1783975306), String.Empty).Replace(StringResources.ResolveString(1783974129), String.Empty).Trim
            Else
                Left_Cell_Padding = String.Empty
            End If

        Catch ex As Exception

            AppState.ShowError(ex.Message)
            Left_Cell_Padding = String.Empty

        End Try

    End Function

    Private Function CellPaddingOnly(ByVal markup As String) As String

        Try

            ' The same marker that Load cuts the td opening out with, so it stands at index 0
            Dim markerIndex As Integer = markup.ToLower.IndexOf("&lt;td valign=")
            If markerIndex <> -1 Then
                'Let's get cellpadding start
                Dim paddingStart As Integer = InStr(markerIndex + 1, markup, StringResources.ResolveString(1783975786), CompareMethod.Binary)
                Dim paddingEnd As Integer = InStr(paddingStart, markup, "px", CompareMethod.Binary)
                ' With the found character at 0-based 40 and "px" at 43, paddingStart is 41 and
                ' paddingEnd is 44. The length is then 2, taking indices 41 and 42.
                CellPaddingOnly = markup.Substring(paddingStart, (paddingEnd - paddingStart) - 1).Trim
            Else
                CellPaddingOnly = String.Empty
            End If

        Catch ex As Exception

            AppState.ShowError(ex.Message)
            CellPaddingOnly = String.Empty

        End Try

    End Function


    Private Sub rdbFix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFix.CheckedChanged

        ' Load sets these radio buttons too, and this guard keeps the loaded width from being
        ' reset then.
        If isLoaded = True Then

            If rdbFix.Checked = True Then
                ' Switching units resets the width to 450 px or 80 %, not a converted value.
                nudBoxWidth.Value = 450
                lblBoxWidth.Text = "px"
            Else
                'Change it to %
                nudBoxWidth.Value = 80
                lblBoxWidth.Text = "%"
            End If

        End If

    End Sub

End Class
