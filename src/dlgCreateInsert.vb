' Adds a new insert, or edits an existing one, in the shared inserts table, saves it through the
' inserts adapter, and keeps the editor's inserts combo box in step. An empty _originalInsertName
' means add mode; setting it before the dialog is shown switches to edit mode. A name clash shows
' a message and leaves the dialog open; otherwise it closes with OK.
Imports ComponentFactory.Krypton.Toolkit

Public Class dlgCreateInsert

    ''' <summary>
    ''' Key of the row being edited; empty means a new insert is being added.
    ''' </summary>
    Friend _originalInsertName As String
    Public Sub New()
        MyBase.New()
        Me._originalInsertName = String.Empty
        InitializeComponent()
    End Sub

    'Adds or updates Insert and Insert value to the project database
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim row As DataRow
        Dim newRow As DataRow
        If Me._originalInsertName = String.Empty Then
            'Adding new insert
            row = AppState.InsertsTable.Rows.Find(Me.txtInsertName.Text.Trim)
            If row Is Nothing Then
                newRow = AppState.InsertsTable.NewRow
                newRow(1) = Me.txtInsertName.Text.Trim
                newRow(2) = Me.txtHTML.Text
                AppState.InsertsTable.Rows.Add(newRow)
                AppState.GetInsertsAdapter().Update(AppState.InsertsTable)
                ' On the first insert, a separator and "Ad Elements" are placed at indexes 2 and 4
                ' before the name is added.
                If AppState.InsertsTable.Rows.Count = 1 Then
                    AppState.Editor.cmbInserts.Items.Insert(2, "-------------")
                    AppState.Editor.cmbInserts.Items.Insert(4, "Ad Elements")
                End If
                ' Puts the name ahead of the last seven combo entries; with 12 items it lands at
                ' index 5.
                AppState.Editor.cmbInserts.Items.Insert(AppState.Editor.cmbInserts.Items.Count - 7, Me.txtInsertName.Text.Trim)
            Else
                KryptonMessageBox.Show("Insert name already exists. Please try another one.", AppState.AppCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Else
            'Editing
            row = AppState.InsertsTable.Rows.Find(Me.txtInsertName.Text.Trim)
            ' Saving is allowed when the name is unused or still belongs to the row being edited,
            ' as when only the HTML changed.
            If row Is Nothing OrElse row Is AppState.InsertsTable.Rows.Find(Me._originalInsertName) Then
                newRow = AppState.InsertsTable.Rows.Find(Me._originalInsertName)
                ' If the original row is gone, nothing is saved but the dialog still closes with
                ' OK.
                If Not newRow Is Nothing Then
                    newRow(1) = Me.txtInsertName.Text.Trim
                    newRow(2) = Me.txtHTML.Text
                    AppState.GetInsertsAdapter().Update(AppState.InsertsTable)
                End If
            Else
                KryptonMessageBox.Show("Insert name already exists. Please try another one.", AppState.AppCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        ' -1 means no limit; when the row count reaches the limit, the separator at index 1 is
        ' removed if present.
        If AppState.DefaultLimit <> -1 Then
            If AppState.InsertsTable.Rows.Count = AppState.DefaultLimit Then
                If AppState.Editor.cmbInserts.Items(1).ToString = "-------------" Then
                    AppState.Editor.cmbInserts.Items.RemoveAt(1)
                End If
            End If
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
