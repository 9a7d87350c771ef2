Imports ComponentFactory.Krypton.Toolkit
Public Class dlgBox

    ''' <summary>
    ''' Holds the template on entry and the updated markup after OK. When it is empty, Load builds a
    ''' default box from _sourceTag.
    ''' </summary>
    Friend _templateText As String = String.Empty
    Friend _sourceTag As String
    Private selected_Box As String = String.Empty
    Private box_Start As String = String.Empty
    Private on_Covered_Box_Start As String = String.Empty
    Private tmpPAddingValue As String = StringResources.ResolveString(1783972321)
    Private is_Form_Burned As Boolean = False

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles OK_Button.Click

        Dim myColor As String = AppState.ColorToHtml(btnBackColor.SelectedColor)

        'With Background drop down
        If selected_Box.ToLower.Contains(" with background:") Then
            If myColor <> String.Empty Then

                selected_Box = selected_Box.Replace("background:#FFFFFF;", "background:" & myColor & ";")

            Else

                selected_Box = selected_Box.Replace(StringResources.ResolveString(1783974938), myColor)

            End If

        Else

            If myColor <> String.Empty Then
                selected_Box = selected_Box.Replace(StringResources.ResolveString(1783974964), StringResources.ResolveString(1783974972) & myColor & StringResources.ResolveString(1783974964))
            End If

        End If

        'Border
        Dim borderColor As String = AppState.ColorToHtml(btnBorderColor.SelectedColor)
        'if border color is present
        If borderColor <> String.Empty Then selected_Box = selected_Box.Replace("border:#000000", "border:" & borderColor)
        'border width
        selected_Box = selected_Box.Replace(StringResources.ResolveString(1783974977), nudBorderWidth.Value.ToString & "px")
        'border style
        selected_Box = selected_Box.Replace(StringResources.ResolveString(1783975030), cmbBorderStyle.Text)
        'box height
        selected_Box = selected_Box.Replace(StringResources.ResolveString(1783975019), StringResources.ResolveString(1783975323) & nudBoxHeight.Value.ToString & StringResources.ResolveString(1783975306))
        'box width
        Dim pix As String
        If rdbFix.Checked = True Then
            pix = "px"
        Else
            pix = "%"
        End If
        selected_Box = selected_Box.Replace(StringResources.ResolveString(1783975348), StringResources.ResolveString(1783975331) & nudBoxWidth.Value.ToString & pix & StringResources.ResolveString(1783975377))
        'With text Background

        Dim value As String = Chr(34).ToString & Chr(34).ToString

        ' "Enter URL" is the box's initial text and counts as no address. Text that fails
        ' IsValidUrl leaves the value as two double quotes.
        If txtBackground.Text.Trim <> String.Empty AndAlso txtBackground.Text.Trim.ToLower <> "enter url" Then
            If AppState.IsValidUrl(txtBackground.Text.Trim) Then
                value = txtBackground.Text.Trim
            End If
        End If

        ' If the placeholder is already there it is filled in place; otherwise the value is
        ' inserted before the marker.
        If Not selected_Box.Contains("%&needs=") Then
            selected_Box = selected_Box.Replace(StringResources.ResolveString(1783974964), StringResources.ResolveString(1783975373) & value & StringResources.ResolveString(1783974964))
        Else
            selected_Box = selected_Box.Replace("%&needs=", value)
        End If

        ' String.Replace changes every copy of the loaded box in the template, not just the first.
        If selected_Box <> box_Start Then _templateText = _templateText.Replace(box_Start, selected_Box)
        'replace cellpadding
        If tmpPAddingValue <> nudCellPadding.Value.ToString Then

            Dim replace_Cellpadding_Value As String = StringResources.ResolveString(1783975392) & tmpPAddingValue & "px"
            Dim new_replace_Cellpadding_Vvalue As String = StringResources.ResolveString(1783975392) & nudCellPadding.Value.ToString & "px"

            ' Padding lives in the td opening, which is tracked apart from box_Start, so it is
            ' rewritten there and the whole opening is swapped.
            Dim new_Box As String = on_Covered_Box_Start.Replace(replace_Cellpadding_Value, new_replace_Cellpadding_Vvalue)
            _templateText = _templateText.Replace(on_Covered_Box_Start, new_Box)
        End If

        ' OK_Button has no DialogResult of its own, so this line is what closes the dialog with
        ' OK.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Extractors run on selected_Box in a set order and change it as they go, so box_Start keeps
    ''' the markup exactly as loaded for the later replace.
    ''' </summary>
    Private Sub dlgBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If _templateText = String.Empty Then
            Dim dubb As String = Chr(34).ToString
            box_Start = String.Concat(StringResources.ResolveString(1783975401), dubb, StringResources.ResolveString(1783975197), dubb, StringResources.ResolveString(1783975588), _sourceTag, StringResources.ResolveString(1783975599))
            on_Covered_Box_Start = String.Concat("&lt;td valign=&quot;top&quot; align=&quot;center&quot; style=&quot;background:#FFFFFF;&quot; cellpadding=", dubb, "&lt;&gt;", dubb, ">")
            _templateText = box_Start & StringResources.ResolveString(1783975503) & on_Covered_Box_Start & StringResources.ResolveString(1783975521)
            cmbBorderStyle.SelectedIndex = 3
        Else
            box_Start = _templateText.Substring(0, _templateText.IndexOf(StringResources.ResolveString(1783974964)) + 1)
            Dim on_cellpadding_Int As Integer = _templateText.ToLower.IndexOf("&lt;td valign=")
            ' IndexOf is zero-based but InStr is one-based, so the span keeps the marker's first
            ' character. Example: td at 10 and marker at zero-based 40 give InStr 41, length 31,
            ' covering 10 to 40.
            Dim cell_Padding_End As Integer = InStr(on_cellpadding_Int, _templateText, StringResources.ResolveString(1783974964), CompareMethod.Binary)
            on_Covered_Box_Start = _templateText.Substring(on_cellpadding_Int, cell_Padding_End - on_cellpadding_Int)
        End If

        selected_Box = box_Start

        btnBorderColor.SelectedColor = AppState.ColorFromHtml(AppState.TakeValue(selected_Box))
        btnBackColor.SelectedColor = AppState.ColorFromHtml(AppState.TakeQuotedValue(selected_Box))
        txtBackground.Text = AppState.TakeValueOrDefault(selected_Box)

        Dim pct As String
        ' A % anywhere in the box markup selects percent mode.
        If selected_Box.Contains("%") Then
            rdbPercent.Checked = True
            pct = "%"
        Else
            rdbFix.Checked = True
            pct = "px"
        End If
        lblBoxWidth.Text = pct

        ' Each extractor returns a number and also swaps it for a placeholder in selected_Box,
        ' which OK_Button_Click fills again. VB copies the property in and back out around the
        ' ByRef call, so a failed parse writes zero back.
        Decimal.TryParse(Box_Width(selected_Box), nudBoxHeight.Value)
        Decimal.TryParse(Left_Cell_Padding(selected_Box), nudBoxWidth.Value)
        Decimal.TryParse(Page_Width(selected_Box), nudBorderWidth.Value)

        ' Kept as loaded so OK_Button_Click can tell whether the padding changed.
        tmpPAddingValue = CellPaddingOnly(on_Covered_Box_Start)
        Decimal.TryParse(tmpPAddingValue, nudCellPadding.Value)

        ' FindString ignores case and matches a prefix, so "solid" selects "Solid". With no match
        ' it returns -1 and the selection clears.
        cmbBorderStyle.SelectedIndex = cmbBorderStyle.FindString(BorderStyle(selected_Box))
        is_Form_Burned = True

    End Sub

    Private Sub CellPaddingGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudBorderWidth.Leave

        ' Only a warning; zero stays in the control and is written out on OK.
        If nudBorderWidth.Value = 0 Then
            KryptonMessageBox.Show(StringResources.ResolveString(1783975920), AppState.AppCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Function Page_Width(ByRef mystring As String) As String
        Try
            Dim box_Border_width As Integer = mystring.ToLower.IndexOf(" width=""")
            If box_Border_width <> -1 Then
                ' InStr's result is one past the marker's zero-based index, so the cut starts just
                ' after the marker and stops before " width=".
                Dim bcolorindexFrom As Integer = InStr(box_Border_width - 4, mystring, StringResources.ResolveString(1783975786), CompareMethod.Binary)
                Dim bwarialwidth As String = mystring.Substring(bcolorindexFrom, box_Border_width - bcolorindexFrom).Trim
                mystring = mystring.Replace(bwarialwidth & "px", StringResources.ResolveString(1783974977))
                Page_Width = bwarialwidth
            Else
                Page_Width = String.Empty
            End If
        Catch ex As Exception
            AppState.ShowError(ex.Message)
            Page_Width = String.Empty
        End Try
    End Function

    Private Function BorderStyle(ByRef mystring As String) As String
        ' Solid is the fallback even when no style is found; in that case nothing is replaced.
        Dim style As String = "solid"
        Dim styleIndex As Integer = mystring.ToLower.IndexOf(style)

        If styleIndex = -1 Then
            styleIndex = mystring.ToLower.IndexOf("inset")
            If styleIndex <> -1 Then
                style = "inset"
            Else
                styleIndex = mystring.ToLower.IndexOf("outset")
                If styleIndex <> -1 Then
                    style = "outset"
                Else
                    ' Checked last and as a substring, so "dotted" also yields "dot".
                    styleIndex = mystring.ToLower.IndexOf("dot")
                    If styleIndex <> -1 Then
                        style = "dot"
                    End If
                End If
            End If
        End If

        'removing
        If styleIndex <> -1 Then
            mystring = mystring.Replace(style, StringResources.ResolveString(1783975030))
        End If
        BorderStyle = style
    End Function

    Private Function Box_Width(ByRef mystring As String) As String

        Try

            Dim bstartBoxEcolorWt As Integer = mystring.ToLower.IndexOf("box width=""")
            If bstartBoxEcolorWt <> -1 Then
                Dim bendBoxEwcolor As Integer = InStr(bstartBoxEcolorWt, mystring, StringResources.ResolveString(1783975377), CompareMethod.Binary)
                Dim CuYabc As String = mystring.Substring(bstartBoxEcolorWt, bendBoxEwcolor - bstartBoxEcolorWt)
                mystring = mystring.Replace(CuYabc, StringResources.ResolveString(1783975019))
                Box_Width = CuYabc.ToLower.Replace("box width=""", String.Empty).Replace(StringResources.ResolveString(1783975306), String.Empty).Trim
            Else
                Box_Width = String.Empty
            End If

        Catch ex As Exception

            AppState.ShowError(ex.Message)
            Box_Width = String.Empty

        End Try

    End Function

    Private Function Left_Cell_Padding(ByRef mystring As String) As String

        Try

            Dim bstartBoxEcolorWt As Integer = mystring.ToLower.IndexOf("cellpadding="" ")

            If bstartBoxEcolorWt <> -1 Then
                Dim bendBoxEwcolor As Integer = InStr(bstartBoxEcolorWt, mystring, StringResources.ResolveString(1783975377), CompareMethod.Binary)
                Dim CuYabc As String = mystring.Substring(bstartBoxEcolorWt, bendBoxEwcolor - bstartBoxEcolorWt)
                mystring = mystring.Replace(CuYabc, StringResources.ResolveString(1783975348))
                Left_Cell_Padding = CuYabc.ToLower.Replace("cellpadding=""", String.Empty).Replace(StringResources.ResolveString(1783975306), String.Empty).Replace(StringResources.ResolveString(1783974129), String.Empty).Trim
            Else
                Left_Cell_Padding = String.Empty
            End If

        Catch ex As Exception

            AppState.ShowError(ex.Message)
            Left_Cell_Padding = String.Empty

        End Try

    End Function

    Private Function CellPaddingOnly(ByVal mystring As String) As String

        Try

            ' The same marker that Load cuts the td opening out with, so it stands at index 0
            Dim bstartBoxEcolorWt As Integer = mystring.ToLower.IndexOf("&lt;td valign=")
            If bstartBoxEcolorWt <> -1 Then
                'Let's get cellpadding start
                Dim cbPaddingStart As Integer = InStr(bstartBoxEcolorWt + 1, mystring, StringResources.ResolveString(1783975786), CompareMethod.Binary)
                Dim cbPaddingUend As Integer = InStr(cbPaddingStart, mystring, "px", CompareMethod.Binary)
                ' The -1 turns InStr's one-based px position into a zero-based end. Example:
                ' marker at zero-based 30 and px at 34 give start 31, end 35 and length 3, so the
                ' text between them.
                CellPaddingOnly = mystring.Substring(cbPaddingStart, (cbPaddingUend - cbPaddingStart) - 1).Trim
            Else
                CellPaddingOnly = String.Empty
            End If

        Catch ex As Exception

            AppState.ShowError(ex.Message)
            CellPaddingOnly = String.Empty

        End Try

    End Function


    ''' <summary>
    ''' rdbPercent has no handler, but checking it unchecks rdbFix and raises this event. Switching
    ''' units resets the width to 450 px or 80 %.
    ''' </summary>
    Private Sub ReWrites(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFix.CheckedChanged

        If is_Form_Burned = True Then

            If rdbFix.Checked = True Then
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
