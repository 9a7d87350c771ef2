Imports ComponentFactory.Krypton.Toolkit

Public Class dlgCustomizeBackgrounds

    Private myTable As DataTable
    Private cellSnippets As List(Of String) = Nothing
    Private cellTemplates As List(Of String) = Nothing
    Private loadedHtml As String = String.Empty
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
    Private ReadOnly BackColorMarker As String = StringResources.ResolveString(1783984311)
    Private Const BorderColorMarker As String = "Template Title"
    ' What AppState.TakeValueOrDefault gives for a cell with no background image.
    Private Const NoBackgroundImage As String = "from Browser"

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OkButton.Click
        ApplyTextChanges()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles CancelButton.Click
        ' Apply writes changes live, so Cancel rewrites the HTML from load. When no cells were
        ' found, nothing was written and nothing is restored.
        If OkButton.Visible = True Then SetCurrentHTML(loadedHtml)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgCustomizeBackgrounds_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        loadedHtml = _htmlContent

        If _htmlContent.Contains(BackColorMarker.Replace("*", String.Empty)) Then

            myTable = New DataTable
            myTable.Columns.Add(myResources.LABEL, GetType(String))
            myTable.Columns.Add(myResources.BGCOLOR, GetType(String))
            myTable.Columns.Add("SelectBGColor", GetType(String))
            myTable.Columns.Add(myResources.BORDER_COLOR, GetType(String))
            myTable.Columns.Add("SelectBorderColor", GetType(String))
            myTable.Columns.Add(myResources.BGIMAGE, GetType(String))
            myTable.Columns.Add("SelectBGImage", GetType(String))
            cellSnippets = New List(Of String)
            cellTemplates = New List(Of String)
            ' Get all the table cells for the ad
            CollectCells(_htmlContent)
            Dim cellSnippet As String
            For Each cellSnippet In cellSnippets
                Dim cellTemplate As String = cellSnippet
                Dim dr As DataRow = myTable.NewRow
                dr(0) = AppState.ExtractQuotedValue(cellTemplate)
                dr(1) = AppState.TakeValue(cellTemplate)
                dr(2) = "Select"
                dr(3) = AppState.TakeQuotedValue(cellTemplate)
                dr(4) = "Select"
                dr(5) = AppState.TakeValueOrDefault(cellTemplate)
                dr(6) = "Select"
                myTable.Rows.Add(dr)
                cellTemplates.Add(cellTemplate)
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
                ' Rows must stay in HTML order, because row index is used as the index into
                ' cellSnippets and cellTemplates when applying.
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
                    StyleAsBlankButton(row.Cells(2))
                End If
                If (row.Cells(3).Value.ToString = String.Empty) Then
                    StyleAsBlankButton(row.Cells(4))
                End If
            Next
            StretchImageColumn()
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
    Private Sub StyleAsBlankButton(ByVal cell As DataGridViewCell)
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
            Dim buttonColumn As New KryptonDataGridViewButtonColumn
            buttonColumn.Name = colName
            buttonColumn.DataPropertyName = colName
            .Columns.Insert(pos, buttonColumn)
        End With
    End Sub

    ' This extracts each table cell one at a time so that it can be displayed in datagridview
    ' It is a recursive loop that can handle nested tables
    Private Sub CollectCells(ByVal text As String)
        Dim markerIndex As Integer = text.IndexOf(BackColorMarker.Replace("*", String.Empty))
        Dim remains As String = text.Substring(0, markerIndex)
        ' With no CRLF before the marker, the snippet starts at the beginning of the text.
        Dim startPos As Integer = Math.Max(remains.LastIndexOf(vbCrLf), 0)
        Dim cellTagIndex As Integer = text.Substring(markerIndex).IndexOf("<td>")
        ' The snippet runs from the last CRLF before the marker through the first "<td>" after
        ' it, the cell tag that Apply gives its background. For example, startPos 10, markerIndex 40
        ' and cellTagIndex 25 give length 30 + 25 + 4 = 59, covering indices 10 to 68.
        Dim code As String = text.Substring(startPos, remains.Length - startPos + cellTagIndex + "<td>".Length)
        cellSnippets.Add(code)
        ' Skipping 12 characters past the marker's start keeps the same marker from being found
        ' again. There is one level of recursion per cell.
        Dim remainder As String = text.Substring(markerIndex + 12)
        If remainder.Contains(BackColorMarker.Replace("*", String.Empty)) Then
            CollectCells(remainder)
        End If
    End Sub

    ' This makes the background image column in the datagridview stretch to fit all the available space
    Private Sub StretchImageColumn()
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

    Private Sub PagesGrid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles PagesGrid.CellContentClick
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
    Private Sub PagesGrid_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles PagesGrid.CellFormatting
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

    Private Sub PagesGrid_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles PagesGrid.ColumnWidthChanged
        ' loaded stops resizing while columns are still being built. Setting column 5's width
        ' raises this event again, but the second pass computes the same width, so it stops there.
        If loaded Then StretchImageColumn()
    End Sub

    Private Sub PagesGrid_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PagesGrid.Resize
        If loaded Then StretchImageColumn()
    End Sub

    ' This re-creates the whole ad based on the initial HTML
    Private Sub ApplyTextChanges()
        Dim imageUrl As String
        Dim cellCode As String = String.Empty
        ' Each apply starts again from the HTML captured at load, not from the last applied
        ' result, so pressing Apply repeatedly never stacks edits.
        Dim updatedText As String = loadedHtml
        For index As Integer = 0 To cellSnippets.Count - 1

            cellCode = cellTemplates(index)
            ' Re-create the table cell code
            cellCode = cellCode.Replace(BorderColorMarker, PagesGrid.Rows(index).Cells(3).Value.ToString)
            cellCode = cellCode.Replace(BackColorMarker, PagesGrid.Rows(index).Cells(1).Value.ToString)
            imageUrl = PagesGrid.Rows(index).Cells(5).Value.ToString
            ' The no-background expression counts as no image.
            If imageUrl = NoBackgroundImage Then imageUrl = String.Empty
            ' This is to get rid of unneeded quotes around the background image
            If Not (cellTemplates(index).Contains("background=") OrElse imageUrl = String.Empty) Then
                cellCode = cellCode.Replace("<td>", "<td background=""" + PagesGrid.Rows(index).Cells(5).Value.ToString + """>")
            ElseIf imageUrl <> String.Empty Then
                cellCode = cellCode.Replace("background=", PagesGrid.Rows(index).Cells(5).Value.ToString)
            Else
                cellCode = cellCode.Replace("background=", ControlChars.Quote & ControlChars.Quote)
            End If

            ' Replace the entire cell code and insert the updated one
            If cellCode <> cellSnippets(index) Then updatedText = updatedText.Replace(cellSnippets(index), cellCode)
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
