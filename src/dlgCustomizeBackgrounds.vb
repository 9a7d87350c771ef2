Imports ComponentFactory.Krypton.Toolkit

Public Class dlgCustomizeBackgrounds

    Private myTable As DataTable
    Private items As List(Of String) = Nothing
    Private codes As List(Of String) = Nothing
    Private currentText As String = String.Empty
    Friend _htmlContent As String = String.Empty
    Private loaded As Boolean = False

    ' The grid's column headers and the cancel text for a template with no cells.
    Private NotInheritable Class myResources
        Friend Const LABEL As String = "Label"
        Friend Const BGCOLOR As String = "Background Color"
        Friend Const BORDER_COLOR As String = "Border Color"
        Friend Const BGIMAGE As String = "Background Image"
        Friend Const CANCEL_WITHOUT_EDIT As String = "Close"
    End Class

    ' What AppState.TakeValue leaves where a cell's background colour stood, and what
    ' TakeQuotedValue leaves where its border colour stood; Apply writes the grid's colours there.
    Private ReadOnly BG_COLOR_1 As String = StringResources.ResolveString(1783984311)
    Private Const BG_COLOR_2 As String = "Template Title"
    ' What AppState.TakeValueOrDefault gives for a cell with no background image.
    Private Const noBGExpression As String = "from Browser"

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OkButton.Click
        ApplyTextChanges()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles CancelButton.Click
        ' Apply writes changes live, so Cancel rewrites the HTML from load. When no cells were
        ' found, nothing was written and nothing is restored.
        If OkButton.Visible = True Then SetCurrentHTML(currentText)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgCustomizeBackgrounds_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        currentText = _htmlContent

        If _htmlContent.Contains(BG_COLOR_1.Replace("*", String.Empty)) Then

            myTable = New DataTable
            myTable.Columns.Add(myResources.LABEL, GetType(String))
            myTable.Columns.Add(myResources.BGCOLOR, GetType(String))
            myTable.Columns.Add("SelectBGColor", GetType(String))
            myTable.Columns.Add(myResources.BORDER_COLOR, GetType(String))
            myTable.Columns.Add("SelectBorderColor", GetType(String))
            myTable.Columns.Add(myResources.BGIMAGE, GetType(String))
            myTable.Columns.Add("SelectBGImage", GetType(String))
            items = New List(Of String)
            codes = New List(Of String)
            ' Get all the table cells for the ad
            TransferSelectedHTML(_htmlContent)
            Dim fullCode As String
            For Each fullCode In items
                Dim buttonCode As String = fullCode
                Dim dr As DataRow = myTable.NewRow
                dr(0) = AppState.ExtractQuotedValue(buttonCode)
                dr(1) = AppState.TakeValue(buttonCode)
                dr(2) = "Select"
                dr(3) = AppState.TakeQuotedValue(buttonCode)
                dr(4) = "Select"
                dr(5) = AppState.TakeValueOrDefault(buttonCode)
                dr(6) = "Select"
                myTable.Rows.Add(dr)
                codes.Add(buttonCode)
            Next
            PagesGrid.DataSource = myTable
            ColumnToDatagridviewButtonColumn("SelectBGColor", 2)
            ColumnToDatagridviewButtonColumn("SelectBorderColor", 4)
            ColumnToDatagridviewButtonColumn("SelectBGImage", 6)
            With PagesGrid
                .Columns(2).HeaderText = String.Empty
                .Columns(4).HeaderText = String.Empty
                .Columns(6).HeaderText = String.Empty
            End With
            Dim col As DataGridViewColumn
            For Each col In PagesGrid.Columns
                ' Rows must stay in HTML order, because row index is used as the index into items
                ' and codes when applying.
                col.SortMode = DataGridViewColumnSortMode.NotSortable
                Select Case col.Index
                    Case 1, 2, 3, 4, 6
                        col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                End Select
            Next
            Dim row As DataGridViewRow
            For Each row In PagesGrid.Rows
                ' A cell with no colour gets a blank read-only button, and CellContentClick also
                ' ignores it, so a colour that is not in the HTML cannot be added here.
                If (row.Cells(1).Value.ToString = String.Empty) Then
                    style_as_button(row.Cells(2))
                End If
                If (row.Cells(3).Value.ToString = String.Empty) Then
                    style_as_button(row.Cells(4))
                End If
            Next
            spreadDatgridView()
        Else
            PagesGrid.Visible = False
            ApplyButton.Visible = False
            OkButton.Visible = False
            CancelButton.Text = myResources.CANCEL_WITHOUT_EDIT
        End If
        ' Only from here on do width and resize events respace the grid.
        loaded = True
    End Sub

    ' This styles an empty datagridview cell as a button for setting a background or border color
    Private Sub style_as_button(ByVal cell As DataGridViewCell)
        ' The cast holds only after ColumnToDatagridviewButtonColumn has run for the column.
        Dim buttonCell As KryptonDataGridViewButtonCell = CType(cell, KryptonDataGridViewButtonCell)
        buttonCell.Value = String.Empty
        buttonCell.ReadOnly = True
        buttonCell.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.BreadCrumb
    End Sub

    ' A datagridviewbuttoncolumn is needed for the advanced background and border button columns
    Private Sub ColumnToDatagridviewButtonColumn(ByVal colName As String, ByVal pos As Integer)
        With PagesGrid
            ' Columns generated from the DataTable are text columns, so each is swapped for a
            ' button column at the same index. Later code depends on indices 0 to 6 staying in
            ' place.
            .Columns.Remove(colName)
            Dim ImgCol As New KryptonDataGridViewButtonColumn
            ImgCol.Name = colName
            ImgCol.DataPropertyName = colName
            .Columns.Insert(pos, ImgCol)
        End With
    End Sub

    ' This extracts each table cell one at a time so that it can be displayed in datagridview
    ' It is a recursive loop that can handle nested tables
    Private Sub TransferSelectedHTML(ByVal text As String)
        Dim pos1 As Integer = text.IndexOf(BG_COLOR_1.Replace("*", String.Empty))
        Dim remains As String = text.Substring(0, pos1)
        ' With no CRLF before the marker, the snippet starts at the beginning of the text.
        Dim startPos As Integer = Math.Max(remains.LastIndexOf(vbCrLf), 0)
        Dim pos2 As Integer = text.Substring(pos1).IndexOf("<td>")
        ' The snippet runs from the last CRLF before the marker through the first "<td>" after
        ' it, the cell tag that Apply gives its background. For example, startPos 10, pos1 40 and
        ' pos2 25 give length 30 + 25 + 4 = 59, covering indices 10 to 68.
        Dim code As String = text.Substring(startPos, remains.Length - startPos + pos2 + "<td>".Length)
        items.Add(code)
        ' Skipping 12 characters past the marker's start keeps the same marker from being found
        ' again. There is one level of recursion per cell.
        Dim remainder As String = text.Substring(pos1 + 12)
        If remainder.Contains(BG_COLOR_1.Replace("*", String.Empty)) Then
            TransferSelectedHTML(remainder)
        End If
    End Sub

    ' This makes the background image column in the datagridview stretch to fit all the available space
    Private Sub spreadDatgridView()
        Try
            Dim verticalScrollBarWidth As Integer = 0
            If AppState.HasVerticalScrollBar(PagesGrid) Then verticalScrollBarWidth = SystemInformation.VerticalScrollBarWidth
            With PagesGrid
                ' Column 5 takes whatever width the other columns leave. For example, a grid 582
                ' wide with 400 in other columns and a 17-wide scroll bar gives 582 - 400 - 17 - 1
                ' = 164.
                .Columns(5).Width = .Width - .Columns(0).Width - .Columns(1).Width - .Columns(2).Width - .Columns(3).Width - .Columns(4).Width - .Columns(6).Width - verticalScrollBarWidth - 1
            End With
        Catch ex As Exception
            AppState.ShowError(ex.Message)
        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles PagesGrid.CellContentClick
        If e.RowIndex > -1 AndAlso e.ColumnIndex > -1 Then
            Dim row As DataGridViewRow = PagesGrid.Rows(e.RowIndex)
            Select Case e.ColumnIndex
                Case 2
                    If row.Cells(1).Value.ToString <> String.Empty Then
                        Dim colorChooser As New dlgSetColor
                        With colorChooser
                            .HeadingLabel.Text = row.Cells(0).Value.ToString + " - " + PagesGrid.Columns(1).HeaderText
                            .ColorButton.SelectedColor = AppState.ColorFromHtml(row.Cells(1).Value.ToString)
                            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                                row.Cells(1).Value = .ColorTextBox.Text
                            End If
                            .Dispose()
                        End With
                    End If
                Case 4
                    If row.Cells(3).Value.ToString <> String.Empty Then
                        Dim colorChooser As New dlgSetColor
                        With colorChooser
                            .HeadingLabel.Text = row.Cells(0).Value.ToString + " - " + PagesGrid.Columns(3).HeaderText
                            .ColorButton.SelectedColor = AppState.ColorFromHtml(row.Cells(3).Value.ToString)
                            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                                row.Cells(3).Value = .ColorTextBox.Text
                            End If
                            .Dispose()
                        End With
                    End If
                Case 6
                    Dim bg As New dlgSetBackground
                    With bg
                        If (row.Cells(5).Value.ToString <> String.Empty) Then
                            .UrlTextBox.Text = row.Cells(5).Value.ToString
                        End If
                        If .ShowDialog = Windows.Forms.DialogResult.OK Then
                            row.Cells(5).Value = .UrlTextBox.Text.Trim
                        End If
                        .Dispose()
                    End With
            End Select
        End If
    End Sub

    ' Shows the chosen colors as the back color of the color cells
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles PagesGrid.CellFormatting
        Select Case e.ColumnIndex
            Case 1
                ' Empty colour values leave the cell's back colour as it was.
                If PagesGrid.Rows(e.RowIndex).Cells(1).Value.ToString <> String.Empty Then
                    PagesGrid.Rows(e.RowIndex).Cells(1).Style.BackColor = AppState.ColorFromHtml(PagesGrid.Rows(e.RowIndex).Cells(1).Value.ToString)
                End If

            Case 3
                If PagesGrid.Rows(e.RowIndex).Cells(3).Value.ToString <> String.Empty Then
                    PagesGrid.Rows(e.RowIndex).Cells(3).Style.BackColor = AppState.ColorFromHtml(PagesGrid.Rows(e.RowIndex).Cells(3).Value.ToString)
                End If
        End Select
    End Sub

    Private Sub DataGridView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles PagesGrid.ColumnWidthChanged
        ' loaded stops resizing while columns are still being built. Setting column 5's width
        ' raises this event again, but the second pass computes the same width, so it stops there.
        If loaded Then spreadDatgridView()
    End Sub

    Private Sub DataGridView1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PagesGrid.Resize
        If loaded Then spreadDatgridView()
    End Sub

    ' This re-creates the whole ad based on the initial HTML
    Private Sub ApplyTextChanges()
        Dim text As String
        Dim currentText As String = String.Empty
        ' Each apply starts again from the HTML captured at load, not from the last applied
        ' result, so pressing Apply repeatedly never stacks edits. The local currentText hides the
        ' field, hence Me.
        Dim updatedText As String = Me.currentText
        For index As Integer = 0 To items.Count - 1 Step +1

            currentText = codes(index)
            ' Re-create the table cell code
            currentText = currentText.Replace(BG_COLOR_2, PagesGrid.Rows(index).Cells(3).Value.ToString)
            currentText = currentText.Replace(BG_COLOR_1, PagesGrid.Rows(index).Cells(1).Value.ToString)
            text = PagesGrid.Rows(index).Cells(5).Value.ToString
            ' The no-background expression counts as no image.
            If text = noBGExpression Then text = String.Empty
            ' This is to get rid of unneeded quotes around the background image
            If Not (codes(index).Contains("background=") OrElse text = String.Empty) Then
                currentText = currentText.Replace("<td>", "<td background=""" + PagesGrid.Rows(index).Cells(5).Value.ToString + """>")
            ElseIf text <> String.Empty Then
                currentText = currentText.Replace("background=", PagesGrid.Rows(index).Cells(5).Value.ToString)
            Else
                currentText = currentText.Replace("background=", ControlChars.Quote & ControlChars.Quote)
            End If

            ' Replace the entire cell code and insert the updated one
            If currentText <> items(index) Then updatedText = updatedText.Replace(items(index), currentText)
        Next

        ' Replace the HTML with the updated HTML 
        SetCurrentHTML(updatedText)
    End Sub

    Private Sub SetCurrentHTML(ByVal text As String)
        ' An open free-templates dialog takes the HTML instead of the editor.
        If Not AppState.FreeTemplatesDialog Is Nothing Then
            AppState.FreeTemplatesDialog.PreviewDocument.write(text)
            ' close ends the write stream so the document finishes loading.
            AppState.FreeTemplatesDialog.PreviewDocument.close()
        Else
            AppState.Editor._domDocument.write(text)
            AppState.Editor._domDocument.close()
            AppState.Editor.Editor.SyncDocument()
            AppState.Editor.Editor.RefreshToolbar()
        End If

    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyButton.Click
        ApplyTextChanges()
    End Sub

End Class
