''' <summary>
''' Combines type-ahead search with owner drawing, where each item is drawn in the font whose family
''' name is its own text. The constructor wires three events. MeasureItem measures each item in its
''' font, raises the shared MaxItemWidth, which only grows, and caps item height at 20. DropDown
''' then applies MaxItemWidth as the drop-down width. KeyPress joins the text before the caret with
''' the typed character and looks for an exact match, then a prefix match. A hit selects that item,
''' selects the remaining text and opens the list; a miss lets the key through. SelectedIndexChanged
''' records the index that Leave restores when the text matches no item.
''' </summary>
Public NotInheritable Class FindingComboBox

	' Widest measured item, used as the drop-down width
	Protected MaxItemWidth As Integer = 0
	' Last valid selection, restored when the typed text matches no item
	Private lastSelectedIndex As Integer = 0

	Public Sub New()
		MyBase.New()

		InitializeComponent()

		ComboBox.DrawMode = DrawMode.OwnerDrawVariable
		Me.ToolTipText = Me.Text
		AddHandler ComboBox.DropDown, AddressOf HandleDropDown
		AddHandler ComboBox.MeasureItem, AddressOf HandleMeasureItem
		AddHandler ComboBox.DrawItem, AddressOf HandleDrawItem
	End Sub

	Protected Sub HandleDropDown(ByVal sender As Object, ByVal e As EventArgs)
		ComboBox.DropDownWidth = MaxItemWidth
		ComboBox.DropDownHeight = 350
	End Sub

	Protected Sub HandleMeasureItem(ByVal sender As Object, ByVal e As MeasureItemEventArgs)
		Dim g As Graphics
		Dim itemSize As SizeF
		Dim itemText As String
		If e.Index > -1 Then
			itemText = Items(e.Index).ToString()
			g = ComboBox.CreateGraphics()
			Using measureFont As New Font(itemText, Me.Font.Size)
				itemSize = g.MeasureString(itemText, measureFont)
			End Using
			g.Dispose()
			e.ItemWidth = CInt(Fix(itemSize.Width))
			If e.ItemWidth > MaxItemWidth Then MaxItemWidth = e.ItemWidth
			e.ItemHeight = CInt(Fix(itemSize.Height))
			If e.ItemHeight > 20 Then e.ItemHeight = 20
		End If
	End Sub

	Protected Sub HandleDrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs)
		e.DrawBackground()
		Dim itemFont As Font
		Dim itemBounds As Rectangle
		Dim itemText As String
		If e.Index > -1 Then
			itemText = Items(e.Index).ToString()
			itemFont = New Font(itemText, Me.Font.Size)
			itemBounds = e.Bounds
			If Not e.State.ToString().Contains(StringResources.ResolveString(1783981809)) Then
				e.Graphics.DrawString(itemText, itemFont, SystemBrushes.WindowText, itemBounds)
			Else
				e.Graphics.DrawString(itemText, itemFont, SystemBrushes.HighlightText, itemBounds)
			End If
			itemFont.Dispose()
		End If
	End Sub

	Private Sub FindingComboBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
		Dim intFound As Integer
		Dim strFind As String
		If Not Char.IsControl(e.KeyChar) Then
			strFind = Me.Text.Substring(0, SelectionStart) & e.KeyChar
			intFound = FindStringExact(strFind)
			If intFound = -1 Then intFound = FindString(strFind)
			If intFound = -1 Then
				Return
			End If
			SelectedIndex = intFound
			SelectionStart = strFind.Length
			SelectionLength = Me.Text.Length - SelectionStart
			e.Handled = True
			If intFound <> -1 Then DroppedDown = True
		End If
	End Sub

	Private Sub FindingComboBox_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave
		If Not Items.Contains(Me.Text) Then SelectedIndex = lastSelectedIndex
	End Sub

	Private Sub FindingComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SelectedIndexChanged
		lastSelectedIndex = SelectedIndex
	End Sub

End Class
