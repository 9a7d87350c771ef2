' Main window of an HTML editing application. On load it opens or creates an SQLite database under
' the application folder, restores the skin and window bounds from AppState.Settings, loads two
' more tables, and docks the shared HtmlEditor into the split container. Documents move between
' disk and the editor's DOM through OpenFile, SaveFile and SaveCurrentFile. SavedHtml keeps the
' last text read or written, so CheckSaveCode can spot unsaved edits before New, Open, Close and
' form closing. AppState.CurrentFilePath decides whether a document is titled, whether Save works
' in place and whether those prompts appear. After the DOM is rewritten with write and close, the
' editor is re-synced and its toolbar refreshed, either directly or by flipping the design-mode
' radio buttons.
Imports System.IO
Imports System.Data.SQLite
Imports mshtml
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class Form1

    '-****************************-
    '-          Variables         -
    '-****************************-
    Private SavedHtml As String = String.Empty
    ''' <summary>
    ''' Set only when the start page answered IsUrlReachable and was navigated to in Form1_Load.
    ''' CloseFile reads it to choose between that page and its fallback address.
    ''' </summary>
    Private startPageLoaded As Boolean = False
    ''' <summary>
    ''' Holds the markup captured just before ToggleCleanHtml cleans the document, so the next click
    ''' can restore it exactly. CleanHtmlButton_TextChanged empties it whenever the button returns
    ''' to its first label.
    ''' </summary>
    Dim htmlBeforeClean As String = String.Empty
    ''' <summary>
    ''' Becomes True as the last state change of Form1_Load, after every table, folder and editor
    ''' step has succeeded. It is Friend, so other code in the assembly can read it.
    ''' </summary>
    Friend _loadCompleted As Boolean = False


    ''' <summary>
    ''' A Cancel, or a failed write after Yes, stops the close, yet the window geometry below is
    ''' still saved in either case. Only the Normal state records position and size. A maximized
    ''' window stores just its state marker and keeps the last normal bounds, and a minimized window
    ''' stores nothing.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.CheckSaveCode = False Then
            e.Cancel = True
        End If
        If Me.WindowState = FormWindowState.Normal Then
            AppState.Settings.SetWindowState(StringResources.ResolveString(1783983457))
            AppState.Settings.SetWindowLeft(Me.Location.X.ToString)
            AppState.Settings.SetWindowTop(Me.Location.Y.ToString)
            AppState.Settings.SetWindowWidth(Me.Size.Width.ToString)
            AppState.Settings.SetWindowHeight(Me.Size.Height.ToString)
        ElseIf Me.WindowState = FormWindowState.Maximized Then
            ' Form1_Load compares GetWindowState with this same resource string to decide whether
            ' to start maximized.
            AppState.Settings.SetWindowState(StringResources.ResolveString(1783983465))
        End If
    End Sub

    ''' <summary>
    ''' Builds the database file in the application folder: it tests the connection, creates three
    ''' tables in turn, then fills the settings table and appends one default row. Each step runs
    ''' only while bAns is still True, so the first failure skips all later steps. On failure, if
    ''' the file exists, it is deleted, a message is shown and End stops the application. If no file
    ''' was created, the method simply returns to Form1_Load.
    ''' </summary>
    Private Sub CreateDatabase()

        Dim bAns As Boolean
        ' Form1_Load builds the same path expression for its existence check and table loads, so
        ' both places must stay in step.
        Dim sDBPath As String = AppState.AppDirectory & StringResources.ResolveString(1783983761)

        'inicialization variables
        bAns = False

        'create database file
        Try
            'test connection with database
            bAns = AppState.DataAccess.TestConnection(sDBPath)
            ' The resource string passed here as the command batch for the settings table is also
            ' the table name given to FillDataTable further down.
            If bAns Then
                'create table settings
                bAns = AppState.DataAccess.ExecuteCommandBatch(Nothing, sDBPath, StringResources.ResolveString(1783983749), 20, 1)
            End If

            If bAns Then
                'create table inserts
                bAns = AppState.DataAccess.ExecuteCommandBatch(Nothing, sDBPath, StringResources.ResolveString(1783983796), 2, 1)
            End If

            If bAns Then
                'create table builtins
                bAns = AppState.DataAccess.ExecuteCommandBatch(Nothing, sDBPath, StringResources.ResolveString(1783983778), 2, 1)
            End If

            If bAns Then
                ' The settings adapter is fetched, passed to FillDataTable for the new, empty
                ' table, then stored back with SetSettingsAdapter, so the Update call below goes
                ' through that stored adapter.
                Dim adapter As SQLiteDataAdapter
                'insert into table settings default values
                adapter = AppState.GetSettingsAdapter()
                AppState.DataAccess.FillDataTable(StringResources.ResolveString(1783983749), AppState.SettingsTable, adapter, StringResources.ResolveString(1783983825), sDBPath, AppState.DatabasePassword)
                AppState.SetSettingsAdapter(adapter)
                Dim m_Row As DataRow
                ' Column 0 is left unset; only columns 1 to 20 get values in this block.
                m_Row = AppState.SettingsTable.NewRow

                m_Row(1) = String.Empty
                m_Row(2) = 1 'first time create table
                ' Columns 3 and 8 receive the same string that FormClosing writes through
                ' SetWindowState for a normal window.
                m_Row(3) = StringResources.ResolveString(1783983457)
                m_Row(4) = StringResources.ResolveString(1783983838)
                m_Row(5) = StringResources.ResolveString(1783983838)
                m_Row(6) = StringResources.ResolveString(1783983815)
                m_Row(7) = StringResources.ResolveString(1783983857)
                m_Row(8) = StringResources.ResolveString(1783983457)
                ' Column 9 starts with the same string that Form1_Load probes with IsUrlReachable.
                m_Row(9) = StringResources.ResolveString(1783978614)
                ' Columns 10 to 12 receive the string that Form1_Load matches to its first skin
                ' case and that SkinOffice2010Blue stores through SetSkin.
                m_Row(10) = StringResources.ResolveString(1783981785)
                m_Row(11) = StringResources.ResolveString(1783981785)
                m_Row(12) = StringResources.ResolveString(1783981785)
                ' The rest of the columns up to 20 start as empty strings, so none of columns 1 to
                ' 20 is left without a value.
                For i As Integer = 13 To 20
                    m_Row(i) = String.Empty
                Next
                AppState.SettingsTable.Rows.Add(m_Row)
                'update database
                AppState.GetSettingsAdapter().Update(AppState.SettingsTable)
            End If
        Catch ex As Exception
            ' The message is shown first, then bAns is forced to False so the cleanup block below
            ' runs.
            AppState.ShowError(ex.Message)
            bAns = False
        End Try

        'check error
        If bAns = False Then

            ' make sure file is deleted 
            If System.IO.File.Exists(sDBPath) Then
                System.IO.File.Delete(sDBPath)
                ' End after the message ends the process at once, so Form1_Load never continues
                ' with a partly built file.
                MessageBox.Show(StringResources.ResolveString(1783983867) & Path.GetFileName(sDBPath) & StringResources.ResolveString(1783983633), AppState.AppCaption, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                End
            End If
        End If
    End Sub

#Region "Form"
    ''' <summary>
    ''' Startup runs in a fixed order. The data helpers come first, then the settings table is
    ''' filled or created before SettingsRecord is read, then the skin and bounds are applied while
    ''' the form is nearly transparent, and then the other tables, folders, editor and start page
    ''' follow. Any exception inside the Try shows an error and ends the application.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Cursor = Cursors.WaitCursor
        ' The form stays hidden until the skin and bounds are applied further down.
        Me.Visible = False


        'Set Default Status Strip Values
        MessageLabel.Text = String.Empty
        ProgressBar.Visible = False
        PercentLabel.Text = String.Empty
        Office2010BlackMenuItem.Visible = False


        'Init data access and editor instances
        AppState.DataAccess = New SqliteDataAccess
        AppState.Editor = New HtmlEditor

        Dim adapter As SQLiteDataAdapter
        Try
            'Test connection with database

            AppState.DatabasePassword = StringResources.ResolveString(1783983698)
            ' A missing file goes through CreateDatabase, which fills SettingsTable itself.
            ' Otherwise the existing settings table is loaded here with the same adapter hand-off.
            If Not System.IO.File.Exists(AppState.AppDirectory & StringResources.ResolveString(1783983761)) Then
                CreateDatabase()
            Else
                adapter = AppState.GetSettingsAdapter()
                AppState.DataAccess.FillDataTable(StringResources.ResolveString(1783983749), AppState.SettingsTable, adapter, StringResources.ResolveString(1783983825), AppState.AppDirectory & StringResources.ResolveString(1783983761), AppState.DatabasePassword)
                AppState.SetSettingsAdapter(adapter)
            End If
            ' SettingsRecord is created only after SettingsTable has been filled by one of the two
            ' branches above.
            AppState.Settings = New SettingsRecord
            With AppState.Settings
                ' Clicking the matching item runs its skin handler, which applies the palette,
                ' unchecks the other skin items and writes the same value back through SetSkin. A
                ' value that matches no case leaves the default palette.
                Select Case AppState.Settings.GetSkin()
                    Case StringResources.ResolveString(1783981785)
                        Office2010BlueMenuItem.PerformClick()
                    Case StringResources.ResolveString(1783981761)
                        Office2010SilverMenuItem.PerformClick()
                    Case StringResources.ResolveString(1783981769)
                        Office2010BlackMenuItem.PerformClick()
                    Case StringResources.ResolveString(1783983737)
                        Office2007BlueMenuItem.PerformClick()
                    Case StringResources.ResolveString(1783983713)
                        Office2007SilverMenuItem.PerformClick()
                    Case StringResources.ResolveString(1783983721)
                        Office2007BlackMenuItem.PerformClick()
                    Case StringResources.ResolveString(1783984017)
                        Office2003MenuItem.PerformClick()
                    Case StringResources.ResolveString(1783984025)
                        SparkleBlueMenuItem.PerformClick()
                    Case StringResources.ResolveString(1783984001)
                        SparkleOrangeMenuItem.PerformClick()
                    Case StringResources.ResolveString(1783972321)
                        SparklePurpleMenuItem.PerformClick()
                    Case StringResources.ResolveString(1783984009)
                        SystemMenuItem.PerformClick()

                End Select


                'If Form size >100%
                'and if x,y >-1 if WindowState.Normal
                'before they return as negative numbers
                'then form will not display
                If .GetWindowState() = StringResources.ResolveString(1783983465) Then
                    Me.WindowState = FormWindowState.Maximized
                Else
                    Me.WindowState = FormWindowState.Normal
                    ' A height or width of 100 or less is treated as invalid and replaced by 800 x
                    ' 600. CInt throws on a non-numeric stored value, which lands in the Catch
                    ' below and ends the application.
                    If CInt(.GetWindowHeight()) > 100 AndAlso CInt(.GetWindowWidth()) > 100 Then
                        Me.Size = New Size(CInt(.GetWindowWidth()), CInt(.GetWindowHeight()))
                        ' The location is restored only when both coordinates are 0 or more. For
                        ' example, left -8 and top 20 keep the size but leave the default
                        ' location.
                        If CInt(.GetWindowLeft()) > -1 AndAlso CInt(.GetWindowTop()) > -1 Then
                            Me.Location = New Point(CInt(.GetWindowLeft()), CInt(.GetWindowTop()))
                        End If
                    Else
                        Me.Size = New Size(800, 600)
                    End If

                End If


                ' At opacity 0.001 the form is all but invisible, while Visible = True lets it lay
                ' out and paint. Opacity goes back to 1 at the end of this method.
                Me.Opacity = 0.001
                Me.Visible = True
                Me.Refresh()
            End With

            ' The inserts and builtins tables each go through their own adapter, and each adapter
            ' is stored back so later Update calls, like the builtins seeding below, can use it.
            adapter = AppState.GetInsertsAdapter()
            AppState.DataAccess.FillDataTable(StringResources.ResolveString(1783983796), AppState.InsertsTable, adapter, StringResources.ResolveString(1783983825), AppState.AppDirectory & StringResources.ResolveString(1783983761), AppState.DatabasePassword)
            AppState.SetInsertsAdapter(adapter)
            adapter = AppState.GetBuiltinsAdapter()
            AppState.DataAccess.FillDataTable(StringResources.ResolveString(1783983778), AppState.BuiltinsTable, adapter, StringResources.ResolveString(1783983825), AppState.AppDirectory & StringResources.ResolveString(1783983761), AppState.DatabasePassword)
            AppState.SetBuiltinsAdapter(adapter)

        Catch ex As Exception
            ' The message gets an extra resource string appended, and End stops the application,
            ' so the code below runs only when every table loaded.
            AppState.ShowError(ex.Message & StringResources.ResolveString(1783984050))
            End
        End Try

        'verify if setup folders exists
        If Not System.IO.Directory.Exists(AppState.AppDirectory & StringResources.ResolveString(1783984093)) Then
            ' Two working folders under AppState.AppDirectory are created when they are missing,
            ' so later file operations can rely on them.
            System.IO.Directory.CreateDirectory(AppState.AppDirectory & StringResources.ResolveString(1783984093))
        End If
        If Not System.IO.Directory.Exists(AppState.AppDirectory & StringResources.ResolveString(1783981431)) Then
            System.IO.Directory.CreateDirectory(AppState.AppDirectory & StringResources.ResolveString(1783981431))
        End If

        ' The editor's top tool strip starts hidden and disabled. OpenFile enables it, and
        ' DesignModeChanged shows it when design mode is turned on.
        AppState.Editor.GetEditorContainer.TopToolStripPanel.Visible = False
        AppState.Editor.GetEditorContainer.TopToolStripPanel.Enabled = False
        ' The editor panel is added to the split container's second panel before InitializeEditor
        ' runs.
        Me.MainSplitContainer.Panel2.Controls.Add(AppState.Editor.GetEditorPanel)


        Call AppState.Editor.InitializeEditor()

        ' Two default rows are added only when the builtins table is empty, as on first run.
        ' Update then saves them through the stored builtins adapter.
        If AppState.BuiltinsTable.Rows.Count = 0 Then

            'insert default codes
            Dim row As DataRow = AppState.BuiltinsTable.NewRow()
            row(1) = StringResources.ResolveString(1783984072)
            row(2) = StringResources.ResolveString(1783977480)
            AppState.BuiltinsTable.Rows.Add(row)
            Dim newrow As DataRow = AppState.BuiltinsTable.NewRow()
            newrow(1) = StringResources.ResolveString(1783977226)
            newrow(2) = StringResources.ResolveString(1783977253)
            AppState.BuiltinsTable.Rows.Add(newrow)

            'update database
            AppState.GetBuiltinsAdapter().Update(AppState.BuiltinsTable)

        End If

        If AppState.Settings.GetMyImagesEnabled() = StringResources.ResolveString(1783983457) Then
            ' The flag switches to its second value only if it still holds the first value and the
            ' address answers. The check below then hides the three image controls only when the
            ' flag still holds the first value.
            If AppState.IsUrlReachable(StringResources.ResolveString(1783978614)) Then
                AppState.Settings.SetMyImagesEnabled(StringResources.ResolveString(1783983465))
            End If
        End If

        If AppState.Settings.GetMyImagesEnabled() = StringResources.ResolveString(1783983457) Then
            Me.MyImagesButton.Visible = False
            Me.MyImagesUrlMenuItem.Visible = False
            Me.WebsiteSeparatorTwo.Visible = False
        End If

        'set default popup form
        If AppState.IsUrlReachable(StringResources.ResolveString(1783984100)) Then
            ' The start page is shown only when reachable, and startPageLoaded records this so
            ' CloseFile can return to the same page.
            AppState.Editor.GetEditor.Navigate(StringResources.ResolveString(1783984100))
            Me.startPageLoaded = True
        End If

        ' Design mode starts off. OpenFile and UndoAllChanges later switch to On to run
        ' DesignModeChanged.
        Me.OffRadioButton.Checked = True
        Me.Text = AppState.AppCaption
        ' This flag is set only after all of the initialization above has succeeded.
        Me._loadCompleted = True

        Me.StatusLabel.Text = StringResources.ResolveString(1783973631)
        Me.Opacity = 1
        Me.Refresh()
        Me.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears AppState.IsInitialized and resets the status strip to the texts it has after startup.
    ''' OpenFile calls it after every successful load.
    ''' </summary>
    Friend Sub ResetStatusBar()
        'Init Variables
        AppState.IsInitialized = False
        StatusLabel.Text = StringResources.ResolveString(1783973631)
        Me.ProgressBar.Visible = False
        Me.PercentLabel.Text = String.Empty
        Me.MessageLabel.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Nothing happens unless CheckSaveCode allows it and the template dialog returns OK. After
    ''' that the document is untitled, SavedHtml is empty and Close, Undo All and Save are disabled.
    ''' Save As is enabled only when IsEditingEnabled is set.
    ''' </summary>
    Private Sub NewProject(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewButton.Click

        Dim answer As Boolean
        Dim dlg As dlgTemplate


        'Check for changes in code
        answer = Me.CheckSaveCode
        If answer = False Then
            Return
        End If

        'create instance of dialog
        dlg = New dlgTemplate

        dlg.Height = 200
        ' For this entry point the dialog is shortened and its note label hidden. ChangeTemplate
        ' shows the same dialog without these changes.
        dlg.GetLblNote.Visible = False
        answer = (dlg.ShowDialog = Windows.Forms.DialogResult.OK)
        If answer Then
            AppState.CurrentFilePath = String.Empty
            Me.Text = AppState.AppCaption
            SavedHtml = String.Empty
            Me.CloseButton.Enabled = False
            Me.UndoAllButton.Enabled = False
            Me.SaveButton.Enabled = False
            If AppState.IsEditingEnabled Then
                Me.SaveAsDropDownButton.Enabled = True
            End If

            ' Setting the first label puts the clean toggle back into its cleaning state. When the
            ' text actually changes, CleanHtmlButton_TextChanged also empties htmlBeforeClean.
            Me.CleanHtmlButton.Text = StringResources.ResolveString(1783972991)
            Me.CleanHtmlButton.Values.Image = ResourceImages.GetBitmap10()


        End If
    End Sub

    ''' <summary>
    ''' Only OnRadioButton's CheckedChanged is handled. It fires both when On becomes checked and
    ''' when On is unchecked because Off was chosen, so both branches are reached from one event.
    ''' </summary>
    Private Sub DesignModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OnRadioButton.CheckedChanged
        ' Mode changes have effect only while AppState.IsEditorReady is set.
        If AppState.IsEditorReady Then
            With AppState.Editor
                If OnRadioButton.Checked Then
                    ' With design mode on, the edit context menu is attached, the tool strip is
                    ' shown and the document gets focus. The Off branch removes the menu and hides
                    ' the tool strip.
                    ._domDocument.designMode = StringResources.ResolveString(1783983444)
                    .GetEditor.ContextMenuStrip = AppState.Editor.GetEditContextMenu
                    .GetEditorContainer.TopToolStripPanel.Visible = True
                    .GetEditor.Document.Focus()
                Else
                    ._domDocument.designMode = StringResources.ResolveString(1783983422)
                    .GetEditor.ContextMenuStrip = Nothing
                    .GetEditorContainer.TopToolStripPanel.Visible = False
                End If
                ' Syncing and refreshing after either switch keeps the toolbar in step with the
                ' document's new mode.
                AppState.Editor.GetEditor.SyncDocument()
                AppState.Editor.GetEditor.RefreshToolbar()
            End With
        End If
    End Sub

    Private Sub ChangeTemplate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChangeTemplateButton.Click

        ' Create instance of form class  designCode
        Dim dlg As New dlgTemplate
        ' The dialog result is ignored, so nothing here changes the file path, SavedHtml or button
        ' states.
        dlg.ShowDialog()

    End Sub


    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each resize repaints invalidated areas at once instead of waiting for the next paint
        ' cycle.
        Me.Update()
    End Sub

#End Region

    ' Code Functions (saving code, open code, clean code ,write text format )

    Private Sub SaveCurrentFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Only a document with a path in AppState.CurrentFilePath can be saved in place; untitled
        ' ones go through Save As.
        If AppState.CurrentFilePath <> String.Empty Then
            ' SavedHtml follows only a successful write, so after a failed write CheckSaveCode
            ' still sees the document as changed.
            Dim gCode As String = AppState.Editor.GetEditor.DocumentText
            If AppState.TryWriteText(gCode, AppState.CurrentFilePath) Then
                Me.SavedHtml = gCode
            End If
        End If
    End Sub
#Region "Menu File"
    ''' <summary>
    ''' Puts back the last saved text, or an empty document when untitled, which drops every edit
    ''' since the last open or save. The clean toggle is reset too, which discards htmlBeforeClean.
    ''' </summary>
    Private Sub UndoAllChanges(ByVal sender As Object, ByVal e As System.EventArgs) Handles UndoAllButton.Click
        If AppState.CurrentFilePath = String.Empty Then
            AppState.Editor._domDocument.write(String.Empty)
        Else
            AppState.Editor._domDocument.write(SavedHtml)
        End If
        ' close() ends the write sequence so the written markup is parsed and shown.
        AppState.Editor._domDocument.close()

        ' Switching On when Off is checked triggers DesignModeChanged, which syncs and refreshes
        ' itself; the else branch does it directly.
        If OffRadioButton.Checked Then
            OnRadioButton.Checked = True
        Else
            AppState.Editor.GetEditor.SyncDocument()
            AppState.Editor.GetEditor.RefreshToolbar()
        End If
        CleanHtmlButton.Text = StringResources.ResolveString(1783972991)
        CleanHtmlButton.Values.Image = ResourceImages.GetBitmap10()

    End Sub

    ''' <summary>
    ''' StartFolder names a subfolder under the application folder and, with trailing s characters
    ''' trimmed, ends the dialog title; for example, Templates becomes Template. A successful read
    ''' fills the DOM and sets the current path, SavedHtml and all the document buttons. Any
    ''' exception is reported through ShowError.
    ''' </summary>
    Private Sub OpenFile(ByVal StartFolder As String)
        Try

            ' is the file change and not save
            If Me.CheckSaveCode() = False Then Exit Sub

            Dim fdlg As OpenFileDialog
            fdlg = New OpenFileDialog
            With fdlg
                .Title = StringResources.ResolveString(1783983933) & StartFolder.TrimEnd("s"c)
                .InitialDirectory = AppState.AppDirectory & StringResources.ResolveString(1783983913) & StartFolder
                .Filter = StringResources.ResolveString(1783981416)
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim sCode As String
                    ' If ReadAllText throws, control goes to the Catch before the DOM, the path or
                    ' the buttons change.
                    sCode = AppState.ReadAllText(.FileName)
                    AppState.Editor._domDocument.write(sCode)
                    AppState.Editor._domDocument.close()
                    AppState.CurrentFilePath = .FileName
                    Me.ChangeTemplateButton.Enabled = True
                    AppState.Editor.GetEditorContainer.TopToolStripPanel.Enabled = True
                    ' The title joins the name of the file's parent folder, a separator, the file
                    ' name, another separator and the caption. For example, ...\Templates\a.htm
                    ' gives Templates, then a.htm.
                    Me.Text = Path.GetFileNameWithoutExtension(Path.GetDirectoryName(.FileName)) & StringResources.ResolveString(1783983953) & Path.GetFileName(.FileName) & StringResources.ResolveString(1783983963) & AppState.AppCaption
                    ' As a result, each opened file ends up in design mode.
                    If OffRadioButton.Checked Then
                        OnRadioButton.Checked = True
                    Else
                        AppState.Editor.GetEditor.SyncDocument()
                        AppState.Editor.GetEditor.RefreshToolbar()
                    End If

                    Me.ResetStatusBar()
                    Me.CloseButton.Enabled = True
                    Me.UndoAllButton.Enabled = True
                    Me.CleanHtmlButton.Enabled = True
                    Me.PreviewButton.Enabled = True
                    Me.ViewHtmlButton.Enabled = True
                    Me.SaveButton.Enabled = True
                    Me.SaveAsDropDownButton.Enabled = True

                    Me.SavedHtml = sCode
                    Me.CleanHtmlButton.Text = StringResources.ResolveString(1783972991)
                    Me.CleanHtmlButton.Values.Image = ResourceImages.GetBitmap10()
                End If
            End With
        Catch ex As Exception
            AppState.ShowError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when the user picks Cancel, or picks Yes and the file cannot be written. Yes
    ''' writes the file, No discards the changes.
    ''' Untitled documents (AppState.CurrentFilePath empty) are never prompted for.
    ''' </summary>
    Private Function CheckSaveCode() As Boolean
        Dim sCheckCode As String
        'if is not new change
        If AppState.CurrentFilePath <> String.Empty Then
            'get the value to compare
            sCheckCode = AppState.Editor.GetEditor.DocumentText
            If SavedHtml <> sCheckCode Then
                ' Texts are compared exactly, so one added space is enough to bring up the
                ' three-button prompt.
                Select Case KryptonMessageBox.Show(StringResources.ResolveString(1783983941) & Path.GetFileName(AppState.CurrentFilePath) & StringResources.ResolveString(1783983949), StringResources.ResolveString(1783982210), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case Windows.Forms.DialogResult.Yes
                        If Not AppState.TryWriteText(sCheckCode, AppState.CurrentFilePath) Then Return False
                    Case Windows.Forms.DialogResult.Cancel
                        Return False
                End Select
            End If
        End If
        Return True
    End Function

    Private Sub OpenMyAdsFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdsMenuItem.Click
        ' Both open entries share OpenFile and differ only in the folder string, which also sets
        ' the dialog title.
        Call OpenFile(StringResources.ResolveString(1783982263))
    End Sub

    Private Sub OpenMyTemplateFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TemplateMenuItem.Click
        Call OpenFile(StringResources.ResolveString(1783976392))
    End Sub

    ''' <summary>
    ''' Writes the editor's DocumentText to the chosen file, and SavedHtml follows only a successful
    ''' write. After any OK, the Close button is enabled, and Save is enabled only when
    ''' IsEditingEnabled is set.
    ''' </summary>
    Private Sub SaveFile(ByVal StartFolder As String)
        Dim sdlg As New SaveFileDialog()
        With sdlg
            ' The title trims trailing s characters from the folder name, just as OpenFile does.
            .Title = StringResources.ResolveString(1783982241) & StartFolder.TrimEnd("s"c)
            .InitialDirectory = AppState.AppDirectory & StringResources.ResolveString(1783983913) & StartFolder
            .Filter = StringResources.ResolveString(1783982288)

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim gCode As String
                gCode = AppState.Editor.GetEditor.DocumentText
                If AppState.TryWriteText(gCode, .FileName) Then
                    SavedHtml = gCode
                End If
                ' AppState.CurrentFilePath is set only for an untitled document, so Save As on an open
                ' file leaves Save pointing at the original path.
                If AppState.CurrentFilePath = String.Empty Then

                    AppState.CurrentFilePath = .FileName
                    Me.Text = Path.GetFileNameWithoutExtension(Path.GetDirectoryName(.FileName)) & StringResources.ResolveString(1783983953) & Path.GetFileName(.FileName) & StringResources.ResolveString(1783983963) & AppState.AppCaption
                End If
                Me.CloseButton.Enabled = True
                If AppState.IsEditingEnabled Then
                    Me.SaveButton.Enabled = True
                End If
            End If
        End With
    End Sub

    Private Sub SaveAsMyAd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdMenuItem.Click
        ' The Save As entries pass the same folder strings as the matching open entries, so saved
        ' files land in the folders OpenFile starts in.
        Call SaveFile(StringResources.ResolveString(1783982263))
    End Sub

    Private Sub SaveAsMyTemplate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecondTemplateMenuItem.Click
        Call SaveFile(StringResources.ResolveString(1783976392))
    End Sub

#End Region

    Private Sub EbayMemberID(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EbayMemberIdMenuItem.Click
        ' Passes a resource string as the argument. ViewHtmlCode and CodePreview open the same
        ' dialog with an empty string.
        AppState.ShowMemberIdDialog(StringResources.ResolveString(1783982321))
    End Sub

    ''' <summary>
    ''' Shows the document's HTML in an editable dialog, with the member ID placeholder replaced by
    ''' the stored ID. On OK the ID is turned back into the placeholder. If the placeholder is
    ''' present and no ID exists even after asking, a warning appears and the dialog never opens.
    ''' </summary>
    Private Sub ViewHtmlCode(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewHtmlButton.Click
        Dim bReplaced As Boolean
        Dim dlg As New dlgHTMLCode
        Dim sCode As String = AppState.Editor.GetEditor.DocumentText
        bReplaced = False
        If AppState.Editor.GetEditor.DocumentText.Contains(StringResources.ResolveString(1783982130)) Then
            If AppState.Settings.GetMemberId() = String.Empty Then
                AppState.ShowMemberIdDialog(String.Empty)
            End If
            If AppState.Settings.GetMemberId() <> String.Empty Then
                sCode = sCode.Replace(StringResources.ResolveString(1783982130), AppState.Settings.GetMemberId())
            Else
                KryptonMessageBox.Show(StringResources.ResolveString(1783982117), AppState.AppCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            bReplaced = True
        End If
        dlg.HtmlCodeBox.Text = sCode
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sCode = dlg.HtmlCodeBox.Text
            If bReplaced Then
                ' This reverses the earlier substitution, so the document stores the placeholder
                ' rather than the ID.
                sCode = sCode.Replace(AppState.Settings.GetMemberId(), StringResources.ResolveString(1783982130))
            End If
            ' Only OK rewrites the DOM. Cancel leaves the document as it was, but the sync and
            ' toolbar refresh below run either way.
            AppState.Editor._domDocument.write(sCode)
            AppState.Editor._domDocument.close()
        End If
        AppState.Editor.GetEditor.SyncDocument()
        AppState.Editor.GetEditor.RefreshToolbar()
    End Sub

#Region "Skins"

    Private Sub SkinOffice2010Blue(ByVal sender As Object, ByVal e As System.EventArgs) Handles Office2010BlueMenuItem.Click
        ' Each skin handler takes the same steps: set Krypton's global palette, uncheck the other
        ' skin items, then save the skin value.
        Control.CheckForIllegalCrossThreadCalls = False
        KryptonManager.GlobalPalette = ComponentFactory.Krypton.Toolkit.KryptonManager.PaletteOffice2010Blue
        UncheckOtherSkins(CType(sender, ToolStripMenuItem))
        ' The setting is written after the palette is applied; Form1_Load reads it back to pick
        ' the skin at startup.
        AppState.Settings.SetSkin(StringResources.ResolveString(1783981785))
    End Sub

    Private Sub SkinOffice2010Silver(ByVal sender As Object, ByVal e As System.EventArgs) Handles Office2010SilverMenuItem.Click
        Control.CheckForIllegalCrossThreadCalls = False
        KryptonManager.GlobalPalette = ComponentFactory.Krypton.Toolkit.KryptonManager.PaletteOffice2010Silver
        UncheckOtherSkins(CType(sender, ToolStripMenuItem))
        ' Form1_Load matches this same resource string to click this item at startup.
        AppState.Settings.SetSkin(StringResources.ResolveString(1783981761))
    End Sub

    Private Sub SkinOffice2010Black(ByVal sender As Object, ByVal e As System.EventArgs) Handles Office2010BlackMenuItem.Click
        Control.CheckForIllegalCrossThreadCalls = False
        KryptonManager.GlobalPalette = ComponentFactory.Krypton.Toolkit.KryptonManager.PaletteOffice2010Black
        UncheckOtherSkins(CType(sender, ToolStripMenuItem))
        AppState.Settings.SetSkin(StringResources.ResolveString(1783981769))
    End Sub

    Private Sub SkinOffice2007Blue(ByVal sender As Object, ByVal e As System.EventArgs) Handles Office2007BlueMenuItem.Click
        Control.CheckForIllegalCrossThreadCalls = False
        KryptonManager.GlobalPalette = ComponentFactory.Krypton.Toolkit.KryptonManager.PaletteOffice2007Blue
        UncheckOtherSkins(CType(sender, ToolStripMenuItem))
        AppState.Settings.SetSkin(StringResources.ResolveString(1783983737))
    End Sub

    Private Sub SkinOffice2007Silver(ByVal sender As Object, ByVal e As System.EventArgs) Handles Office2007SilverMenuItem.Click
        Control.CheckForIllegalCrossThreadCalls = False
        KryptonManager.GlobalPalette = ComponentFactory.Krypton.Toolkit.KryptonManager.PaletteOffice2007Silver
        UncheckOtherSkins(CType(sender, ToolStripMenuItem))
        AppState.Settings.SetSkin(StringResources.ResolveString(1783983713))
    End Sub

    Private Sub SkinOffice2007Black(ByVal sender As Object, ByVal e As System.EventArgs) Handles Office2007BlackMenuItem.Click
        Control.CheckForIllegalCrossThreadCalls = False
        KryptonManager.GlobalPalette = ComponentFactory.Krypton.Toolkit.KryptonManager.PaletteOffice2007Black
        UncheckOtherSkins(CType(sender, ToolStripMenuItem))
        AppState.Settings.SetSkin(StringResources.ResolveString(1783983721))
    End Sub

    Private Sub SkinOffice2003(ByVal sender As Object, ByVal e As System.EventArgs) Handles Office2003MenuItem.Click
        Control.CheckForIllegalCrossThreadCalls = False
        ' This item maps to Krypton's professional Office 2003 palette.
        KryptonManager.GlobalPalette = ComponentFactory.Krypton.Toolkit.KryptonManager.PaletteProfessionalOffice2003
        UncheckOtherSkins(CType(sender, ToolStripMenuItem))
        AppState.Settings.SetSkin(StringResources.ResolveString(1783984017))
    End Sub

    Private Sub SkinSparkleBlue(ByVal sender As Object, ByVal e As System.EventArgs) Handles SparkleBlueMenuItem.Click
        Control.CheckForIllegalCrossThreadCalls = False
        KryptonManager.GlobalPalette = ComponentFactory.Krypton.Toolkit.KryptonManager.PaletteSparkleBlue
        UncheckOtherSkins(CType(sender, ToolStripMenuItem))
        AppState.Settings.SetSkin(StringResources.ResolveString(1783984025))
    End Sub

    Private Sub SkinSparkleOrange(ByVal sender As Object, ByVal e As System.EventArgs) Handles SparkleOrangeMenuItem.Click
        Control.CheckForIllegalCrossThreadCalls = False
        KryptonManager.GlobalPalette = ComponentFactory.Krypton.Toolkit.KryptonManager.PaletteSparkleOrange
        UncheckOtherSkins(CType(sender, ToolStripMenuItem))
        AppState.Settings.SetSkin(StringResources.ResolveString(1783984001))
    End Sub

    Private Sub SkinSparklePurple(ByVal sender As Object, ByVal e As System.EventArgs) Handles SparklePurpleMenuItem.Click
        Control.CheckForIllegalCrossThreadCalls = False
        KryptonManager.GlobalPalette = ComponentFactory.Krypton.Toolkit.KryptonManager.PaletteSparklePurple
        UncheckOtherSkins(CType(sender, ToolStripMenuItem))
        AppState.Settings.SetSkin(StringResources.ResolveString(1783972321))
    End Sub

    Private Sub SkinSystem(ByVal sender As Object, ByVal e As System.EventArgs) Handles SystemMenuItem.Click
        Control.CheckForIllegalCrossThreadCalls = False
        ' This item maps to Krypton's professional system palette.
        KryptonManager.GlobalPalette = ComponentFactory.Krypton.Toolkit.KryptonManager.PaletteProfessionalSystem
        UncheckOtherSkins(CType(sender, ToolStripMenuItem))
        AppState.Settings.SetSkin(StringResources.ResolveString(1783984009))
    End Sub

    ''' <summary>
    ''' Walks the skin menu's drop-down items. For each item of exactly the clicked item's type,
    ''' other than the clicked one, it sets a property named by a resource string to False through
    ''' late binding. Separators and other item types fail the type check and are skipped.
    ''' </summary>
    Private Sub UncheckOtherSkins(ByVal menu As System.Windows.Forms.ToolStripMenuItem)
        For Each n As Object In SkinMenuItem.DropDownItems
            If n.GetType() Is menu.GetType() Then
                If n IsNot menu Then
                    CallByName(n, StringResources.ResolveString(1783982153), CallType.Set, False)
                End If
            End If
        Next
    End Sub

#End Region

#Region "Notifyuser Menu"

    Private Sub OnlineHelp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineHelpMenuItem.Click
        ' Process.Start with an address string opens it through the shell's default handler.
        Process.Start(StringResources.ResolveString(1783982199))
    End Sub

    Private Sub OpenWebsite(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebsiteMenuItem.Click
        Process.Start(StringResources.ResolveString(1783982514))
    End Sub

#End Region

    ''' <summary>
    ''' Once CheckSaveCode allows it, the editor navigates to the start page if that loaded at
    ''' startup, or to a fallback address if not. Design mode is then turned off, every document
    ''' button disabled and the clean toggle reset.
    ''' </summary>
    Private Sub CloseFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Dim answer As Boolean
        answer = Me.CheckSaveCode
        If answer = False Then
            Exit Sub
        Else
            If Me.startPageLoaded Then
                AppState.Editor.GetEditor.Navigate(StringResources.ResolveString(1783984100))
            Else
                AppState.Editor.GetEditor.Navigate(StringResources.ResolveString(1783982537))
            End If

            ' If On was checked, checking Off fires DesignModeChanged, which hides the tool strip
            ' and removes the edit menu.
            Me.OffRadioButton.Checked = True

            Me.CleanHtmlButton.Enabled = False
            Me.PreviewButton.Enabled = False
            Me.ViewHtmlButton.Enabled = False
            Me.ChangeTemplateButton.Enabled = False
            Me.CloseButton.Enabled = False
            Me.SaveButton.Enabled = False
            Me.SaveAsDropDownButton.Enabled = False
            Me.UndoAllButton.Enabled = False
            Me.CleanHtmlButton.Text = StringResources.ResolveString(1783972991)
            Me.CleanHtmlButton.Values.Image = ResourceImages.GetBitmap10()
            ' Clearing AppState.CurrentFilePath makes later CheckSaveCode calls skip the prompt and
            ' disables saving in place.
            AppState.CurrentFilePath = String.Empty
            Me.Text = AppState.AppCaption
        End If

    End Sub

    ''' <summary>
    ''' Writes the document to a preview file under the application folder, with the member ID
    ''' filled in when the placeholder is present, then opens that file through the shell. If the
    ''' placeholder is present and no ID is set even after asking, a warning is shown and nothing is
    ''' written or opened.
    ''' </summary>
    Private Sub CodePreview(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreviewButton.Click
        If Not System.IO.Directory.Exists(AppState.AppDirectory & StringResources.ResolveString(1783982587)) Then
            System.IO.Directory.CreateDirectory(AppState.AppDirectory & StringResources.ResolveString(1783982587))
        End If
        Try
            If AppState.Editor.GetEditor.DocumentText.Contains(StringResources.ResolveString(1783982130)) Then

                If AppState.Settings.GetMemberId() = String.Empty Then
                    AppState.ShowMemberIdDialog(String.Empty)
                End If


                If AppState.Settings.GetMemberId() <> String.Empty Then
                    AppState.TryWriteText(InsertMemberId(AppState.Editor.GetEditor.DocumentText), AppState.AppDirectory & StringResources.ResolveString(1783982567))
                Else
                    KryptonMessageBox.Show(StringResources.ResolveString(1783982117), AppState.AppCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return
                End If
            Else
                AppState.TryWriteText(AppState.Editor.GetEditor.DocumentText, AppState.AppDirectory & StringResources.ResolveString(1783982567))
            End If


            Process.Start(AppState.AppDirectory & StringResources.ResolveString(1783982567))
        Catch
            ' Any exception inside the Try, including one from Process.Start, shows this single
            ' generic message.
            KryptonMessageBox.Show(StringResources.ResolveString(1783982366), AppState.AppCaption, MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text with every placeholder replaced by the stored member ID, or the input
    ''' unchanged when there is no placeholder. CodePreview calls it only after making sure an ID is
    ''' set.
    ''' </summary>
    Private Function InsertMemberId(ByVal StrCode As String) As String
        If StrCode.Contains(StringResources.ResolveString(1783982130)) Then
            Return (StrCode.Replace(StringResources.ResolveString(1783982130), AppState.Settings.GetMemberId()))
        Else
            Return StrCode
        End If
    End Function


    ''' <summary>
    ''' The buttons change only while a document has a path; IsEditingEnabled is recorded either
    ''' way and later read by NewProject and SaveFile.
    ''' </summary>
    Friend Sub SetEditingEnabled(ByVal bstate As Boolean)
        With Me
            If AppState.CurrentFilePath <> String.Empty Then
                'enable disable  menu
                .ViewHtmlButton.Enabled = bstate
                .CleanHtmlButton.Enabled = bstate
                .PreviewButton.Enabled = bstate
                .SaveButton.Enabled = bstate
                .SaveAsDropDownButton.Enabled = bstate
            End If

            AppState.IsEditingEnabled = bstate
        End With
    End Sub

    Private Sub AboutBox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        Dim dlg As New dlgAboutBox()
        dlg.ShowDialog()
    End Sub

    Private Sub MyImages(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyImagesButton.Click
        ' The stored URL is passed straight to the shell, and an empty value makes Process.Start
        ' throw with no handler here.
        Process.Start(AppState.Settings.GetMyImagesUrl())
    End Sub

    Private Sub MyImagesURL(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyImagesUrlMenuItem.Click
        Dim dlg As New dlgMyImagesURL()
        dlg.ShowDialog()
    End Sub

    Private Sub CheckForUpdates(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesMenuItem.Click
        ' Opens an address from a resource string in the default handler, just as the help and
        ' website entries do.
        Process.Start(StringResources.ResolveString(1783972263))
    End Sub

    Private Sub ToggleCleanHtml(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CleanHtmlButton.Click
        ' The button's own Text is the toggle state: the first label means clean on click, any
        ' other label means restore the markup saved in htmlBeforeClean.
        If Me.CleanHtmlButton.Text = StringResources.ResolveString(1783972991) Then
            ' The help dialog comes first only when the tidy-help setting equals the value that
            ' CreateDatabase writes into columns 10 to 12.
            If AppState.Settings.GetTidyHelpOption() = StringResources.ResolveString(1783981785) Then
                Dim dlg As New dlgHTMLTidyHelp()
                dlg.ShowDialog()
            End If
            ' The original markup is captured before cleaning, so the next click can put it back
            ' exactly.
            htmlBeforeClean = AppState.Editor.GetEditor.DocumentText
            Dim strCode As String = AppState.CleanHtml(AppState.Editor.GetEditor.DocumentText)
            AppState.Editor._domDocument.write(strCode)
            AppState.Editor._domDocument.close()
            AppState.Editor.GetEditor.SyncDocument()
            AppState.Editor.GetEditor.RefreshToolbar()
            ' The second label flips the toggle. TextChanged fires but leaves htmlBeforeClean
            ' alone, because the new label is not the first value.
            Me.CleanHtmlButton.Text = StringResources.ResolveString(1783982391)
            Me.CleanHtmlButton.Values.Image = ResourceImages.GetBitmap49()
        Else
            ' htmlBeforeClean is written back before the label changes, because changing the label
            ' back fires CleanHtmlButton_TextChanged, which empties htmlBeforeClean.
            AppState.Editor._domDocument.write(htmlBeforeClean)
            AppState.Editor._domDocument.close()
            AppState.Editor.GetEditor.SyncDocument()
            AppState.Editor.GetEditor.RefreshToolbar()
            Me.CleanHtmlButton.Text = StringResources.ResolveString(1783972991)
            Me.CleanHtmlButton.Values.Image = ResourceImages.GetBitmap10()
        End If
    End Sub

    ''' <summary>
    ''' Empties htmlBeforeClean whenever the label returns to its first value, whether from this
    ''' toggle, NewProject, UndoAllChanges, OpenFile or CloseFile. An old backup therefore cannot be
    ''' restored into a different document.
    ''' </summary>
    Private Sub CleanHtmlButton_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CleanHtmlButton.TextChanged
        If Me.CleanHtmlButton.Text = StringResources.ResolveString(1783972991) Then
            htmlBeforeClean = String.Empty
        End If
    End Sub

End Class
