''' <summary>
''' btnDelete.Visible doubles as the mode flag: visible edits InsertsTable, hidden edits
''' BuiltinsTable. Every handler branches on it the same way.
''' </summary>
Public Class dlgEditInserts

	Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click

		If btnDelete.Visible = True Then

			' Only the table for the current mode is written to the database.
			AppState.GetInsertsAdapter().Update(AppState.InsertsTable)
		Else
			AppState.GetBuiltinsAdapter().Update(AppState.BuiltinsTable)
		End If

		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.Close()

	End Sub

	Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

		' In builtins mode both tables are rolled back. In user mode only InsertsTable is.
		AppState.InsertsTable.RejectChanges()
		If Not btnDelete.Visible Then
			AppState.BuiltinsTable.RejectChanges()
		End If

		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	Private Sub dlgEditInserts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		'Populate the Listbox control with an item for all rows in the table.
		If btnDelete.Visible = True Then
			For Each drInsert As DataRow In AppState.InsertsTable.Rows
				Me.lbInserts.Items.Add(drInsert.Item(1).ToString)
			Next
		Else
			For Each drInsert As DataRow In AppState.BuiltinsTable.Rows
				Me.lbInserts.Items.Add(drInsert.Item(1).ToString)
			Next
		End If
		'Set up to show the first row in the table ( if one exists ).
		If lbInserts.Items.Count <> 0 Then
			' This raises SelectedIndexChanged, which fills the name and HTML fields.
			lbInserts.SelectedIndex = 0
		End If
	End Sub

	Private Sub lbInserts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbInserts.SelectedIndexChanged

		If Not lbInserts.SelectedIndex = -1 Then
			Dim drInsert As DataRow
			If btnDelete.Visible = True Then
				drInsert = AppState.InsertsTable.Rows.Find(lbInserts.SelectedItem.ToString)
			Else
				drInsert = AppState.BuiltinsTable.Rows.Find(lbInserts.SelectedItem.ToString)
			End If
			'See if a row with this TAG exists.
			If drInsert IsNot Nothing Then
				'Populate the fields on the form with the information from the record.
				txtName.Text = drInsert.Item(1).ToString
				txtHTML.Text = drInsert.Item(2).ToString
			End If

			btnDelete.Enabled = True
			txtHTML.Enabled = True
			' Built-in names are keys the restore logic matches on, so only user insert names are
			' editable.
			txtName.Enabled = btnDelete.Visible
		Else

			txtName.Text = String.Empty
			txtHTML.Text = String.Empty
			btnDelete.Enabled = False
			txtName.Enabled = False
			txtHTML.Enabled = False
		End If
	End Sub

	Private Sub txtName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Leave

		If Not txtName.Text.Trim = String.Empty Then
			'See if the Tag has been modified.
			If Not txtName.Text.Trim = lbInserts.SelectedItem.ToString Then
				'See if a row with this TAG exists.
				Dim drInsert As DataRow
				If btnDelete.Visible = True Then
					drInsert = AppState.InsertsTable.Rows.Find(lbInserts.SelectedItem.ToString)
				Else
					drInsert = AppState.BuiltinsTable.Rows.Find(lbInserts.SelectedItem.ToString)
				End If
				'Take the name value and Update the Insert Tag if needed.
				If Not drInsert Is Nothing Then
					' A name that another row holds is refused, as in dlgCreateInsert, and the old
					' name is put back.
					Dim drSameName As DataRow = drInsert.Table.Rows.Find(txtName.Text.Trim)
					If drSameName IsNot Nothing AndAlso drSameName IsNot drInsert Then
						ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show("Insert name already exists. Please try another one.", AppState.AppCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
						txtName.Text = lbInserts.SelectedItem.ToString
						Exit Sub
					End If
					' Column 1 is the key Rows.Find searches by, so the list entry must be renamed
					' too, or later lookups by SelectedItem find nothing.
					drInsert.Item(1) = txtName.Text.Trim
					'Fix the Listbox entry.
					lbInserts.Items(lbInserts.SelectedIndex) = txtName.Text.Trim
				End If
			End If
		End If
	End Sub

	Private Sub txtHTML_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHTML.Leave
		Dim drInsert As DataRow
		If btnDelete.Visible = True Then
			drInsert = AppState.InsertsTable.Rows.Find(lbInserts.SelectedItem.ToString)
		Else
			drInsert = AppState.BuiltinsTable.Rows.Find(lbInserts.SelectedItem.ToString)
		End If
		'Take the value of the value field and Update the Insert HTML if needed.
		If Not drInsert Is Nothing Then
			If Not txtHTML.Text = drInsert.Item(2).ToString Then
				drInsert.Item(2) = txtHTML.Text
			End If
		End If
	End Sub

	Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
		If Not lbInserts.SelectedIndex = -1 Then
			'Get the row 
			Dim drInsert As DataRow = AppState.InsertsTable.Rows.Find(lbInserts.SelectedItem.ToString)
			If drInsert IsNot Nothing Then
				Dim result As DialogResult = ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show("Are you sure you want to remove the user insert '" & txtName.Text & "'?", "Ebay Ad Maker", _
				 MessageBoxButtons.OKCancel, _
				 MessageBoxIcon.Exclamation)

				If result = Windows.Forms.DialogResult.OK Then
					' The row is only marked deleted: the adapter's Update removes it, and
					' RejectChanges on Cancel brings it back.
					drInsert.Delete()
					lbInserts.Items.RemoveAt(lbInserts.SelectedIndex)
				End If
			End If
		End If
	End Sub

	Private Sub btnRestore_Click(sender As System.Object, e As System.EventArgs) Handles btnRestore.Click
		' The default is empty for "Entire Web Page" and "(IMAGES)" for every other built-in.
		If lbInserts.SelectedItem.ToString = "Entire Web Page" Then
			txtHTML.Text = String.Empty
		Else
			txtHTML.Text = "(IMAGES)"
		End If
		Dim drBuiltin As DataRow = AppState.BuiltinsTable.Rows.Find(lbInserts.SelectedItem.ToString)
		If drBuiltin IsNot Nothing Then
			drBuiltin.Item(2) = txtHTML.Text
		End If
	End Sub

    Friend Function GetRestoreButton() As PaddedButton
        Return btnRestore
    End Function

    Friend Function GetDeleteButton() As PaddedButton
        Return btnDelete
    End Function

    Friend Function GetNameTextBox() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return txtName
    End Function

End Class
