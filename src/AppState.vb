' Holds the application's shared state as module fields that any code can reach without
' qualification: the caption and paths, the editor, data-access and settings objects, and three
' DataTables with their SQLite adapters. An adapter stored through its setter gets key write-back
' and error handling only after it is passed to AttachRowUpdated. The handler added there copies
' each new row's key into the row and keeps failed rows pending. The remaining helpers check and
' download web addresses, and read and write files while reporting errors in message boxes. Others
' clean HTML, convert colors, check URLs and pull values out of template HTML.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Data.SQLite
Imports ComponentFactory.Krypton.Toolkit

Friend Module AppState

#Region " Paths Being Used "

	Public DatabasePassword As String
	Public CurrentFilePath As String = String.Empty
	' Used all over the application as the caption of message boxes
	Public AppCaption As String = My.Application.Info.Title & " - " & My.Application.Info.Version.ToString
	' The application startup path
	Public AppDirectory As String = My.Application.Info.DirectoryPath
#End Region

#Region " Global Status Bags "

	Public IsInitialized As Boolean = False
	Public IsEditorReady As Boolean = False

	Public Editor As HtmlEditor
	''' <summary>
	''' Must be set before any SettingsRecord setter runs, because its updateInfo writes through
	''' DataAccess.UpdateRecord.
	''' </summary>
	Public DataAccess As SqliteDataAccess
	Public Settings As SettingsRecord
	' "free", "file" or "none", as dlgTemplate records the last template choice
	Public TemplateStatus As String = String.Empty

	' This lets us call the template form from anywhere in the application
	Public FreeTemplatesDialog As _Ebay_Ad_Maker.dlgFreeTemplates = Nothing
	Public DefaultLimit As Integer = 5

#End Region

#Region " Databases used in the Application "

	''' <summary>
	''' Must hold at least one row before a SettingsRecord is built, because its constructor reads
	''' columns 1 to 12 of Rows(0).
	''' </summary>
	Public SettingsTable As DataTable = Nothing
	Public WithEvents daSettings As SQLiteDataAdapter = Nothing
	Public InsertsTable As DataTable = Nothing
	Public WithEvents daInserts As SQLiteDataAdapter = Nothing
	Public BuiltinsTable As DataTable = Nothing
	Public WithEvents daBuiltins As SQLiteDataAdapter = Nothing

	Friend IsEditingEnabled As Boolean = True

	''' <summary>
	''' Each setter only replaces the field. A newly stored adapter gets no RowUpdated handling
	''' until it is passed to AttachRowUpdated.
	''' </summary>
	Public Function GetSettingsAdapter() As SQLiteDataAdapter
		Return daSettings
	End Function

	Public Sub SetSettingsAdapter(ByVal adapter As SQLiteDataAdapter)
		daSettings = adapter
	End Sub

	Public Function GetInsertsAdapter() As SQLiteDataAdapter
		Return daInserts
	End Function

	Public Sub SetInsertsAdapter(ByVal adapter As SQLiteDataAdapter)
		daInserts = adapter
	End Sub

	Public Function GetBuiltinsAdapter() As SQLiteDataAdapter
		Return daBuiltins
	End Function

	Public Sub SetBuiltinsAdapter(ByVal adapter As SQLiteDataAdapter)
		daBuiltins = adapter
	End Sub

#End Region

#Region " Common Functions Used Throughout the Application "

	''' <summary>
	''' The handler is never removed. Attaching twice to one adapter runs HandleRowUpdated twice per
	''' row.
	''' </summary>
	Public Sub AttachRowUpdated(ByRef adapter As SQLiteDataAdapter)

		' The lambda drops the sender and forwards only the event args, so all three adapters can
		' share one handler.
		AddHandler adapter.RowUpdated, Sub(ByVal sender As System.Object, ByVal e As System.Data.Common.RowUpdatedEventArgs)
										   HandleRowUpdated(e)
									   End Sub

	End Sub

	''' <summary>
	''' Runs once per row during an adapter's Update. It writes the key back after an insert and
	''' accepts inserts and deletes that succeed. A failed row is marked, reported, and skipped so
	''' that Update can go on with the remaining rows.
	''' </summary>
	Private Sub HandleRowUpdated(ByVal e As System.Data.Common.RowUpdatedEventArgs)

		' Only a change that was stored gets its key and is accepted; a failed one stays pending.
		If e.Status <> UpdateStatus.ErrorsOccurred Then
			If e.StatementType = StatementType.Insert Then
				' Reads the last AUTOINCREMENT value that SQLite recorded for the table 'vector',
				' on the same connection as the update. Every row inserted through an adapter with
				' this handler therefore needs an idVector column.
				Using cmdNewID As New SQLiteCommand("SELECT seq FROM sqlite_sequence WHERE name = 'vector'", e.Command.Connection)
					e.Row.Item("idVector") = cmdNewID.ExecuteScalar
				End Using
				' Marks the inserted row Unchanged so that the next Update does not send it again.
				e.Row.AcceptChanges()
			ElseIf e.StatementType = StatementType.Delete Then
				' Accepting a Deleted row removes it from its DataTable.
				e.Row.AcceptChanges()
			End If
		End If

		' Without SkipCurrentRow, an ErrorsOccurred status makes Update throw. With it, the error
		' stays on the row through RowError and the remaining rows are still sent.
		If e.Status = UpdateStatus.ErrorsOccurred Then
			e.Row.RowError = e.Errors.Message
			KryptonMessageBox.Show(e.Errors.ToString, AppCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
			e.Status = UpdateStatus.SkipCurrentRow
		End If

	End Sub

	''' <summary>
	''' Returns False when GetResponse throws for any reason, such as a missing page, a failed
	''' lookup or a timeout. It also returns False when the response came from a redirect to an
	''' address containing one of the error markers below. A malformed address makes the Uri
	''' constructor throw to the caller.
	''' </summary>
	Public Function IsUrlReachable(ByVal strFileUrl As String) As Boolean

		Dim boolExists As Boolean = True

		Dim initialUri As New Uri(strFileUrl)
		Dim webReq As Net.WebRequest
		webReq = Net.WebRequest.Create(initialUri)
		' 50000 ms, which is 50 seconds, before GetResponse gives up.
		webReq.Timeout = 50000

		Dim webRes As Net.WebResponse = Nothing
		Try
			webRes = webReq.GetResponse()
		Catch ex As Exception
			boolExists = False
		End Try

		If boolExists Then
			Dim finalUri As String = webRes.ResponseUri.ToString
			' A case-insensitive match means there was no redirect, so the page counts as found.
			If String.Compare(finalUri, initialUri.ToString, True) <> 0 Then
				' A request for a missing file is redirected to an error page, so the final url must be checked
				If finalUri.IndexOf("temp/error") > -1 OrElse finalUri.IndexOf("temp/error1") > -1 OrElse finalUri.IndexOf("dterror") > -1 OrElse finalUri.IndexOf("dterror1") > -1 Then
					boolExists = False
				Else
					boolExists = True
				End If
			Else
				boolExists = True
			End If
			' The response is closed, or it keeps one of the few connections allowed per host.
			webRes.Close()
		End If

		Return boolExists

	End Function

	''' <summary>
	''' Returns the whole response body, or an empty string on any failure, so a failure looks the
	''' same as an empty page. Create runs outside the Try, so a malformed address throws to the
	''' caller. So does one whose scheme yields no HttpWebRequest.
	''' </summary>
	Public Function DownloadText(ByVal urlAddress As String) As String

		Dim strContent As String

		Dim req As Net.HttpWebRequest
		Dim resp As Net.HttpWebResponse = Nothing

		req = Net.WebRequest.Create(urlAddress)

		Try

			resp = req.GetResponse()

			Using sr As New StreamReader(resp.GetResponseStream())
				strContent = sr.ReadToEnd()
			End Using

		Catch

			strContent = String.Empty

		Finally

			' The response is closed, or it keeps one of the few connections allowed per host.
			If Not resp Is Nothing Then resp.Close()

		End Try

		Return strContent

	End Function

	''' <summary>
	''' Reads the whole file. On failure it shows the error message and returns an empty string, and
	''' the Finally closes the reader on both paths.
	''' </summary>
	Public Function ReadAllText(ByVal path As String) As String

		Dim sr As StreamReader = Nothing
		Dim strContent As String = String.Empty

		Try

			sr = New StreamReader(path)
			strContent = sr.ReadToEnd()

		Catch ex As Exception

			ShowError(ex.Message)

		Finally

			If Not sr Is Nothing Then

				sr.Close()
				sr = Nothing

			End If

		End Try

		Return strContent

	End Function

	''' <summary>
	''' Overwrites the file (append is False). On any error it shows a fixed message without the
	''' exception detail and returns False.
	''' </summary>
	Public Function TryWriteText(ByVal txtToWrite As String, ByVal path As String) As Boolean

		Dim sw As StreamWriter = Nothing
		Dim boolSuccess As Boolean

		Try

			sw = New StreamWriter(path, False)
			sw.Write(txtToWrite)

			boolSuccess = True

		Catch

			KryptonMessageBox.Show("Error Writing File.", AppCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)

			boolSuccess = False

		Finally

			If Not sw Is Nothing Then

				sw.Close()
				sw = Nothing

			End If

		End Try

		Return boolSuccess

	End Function

	Public Sub ShowError(ByVal message As String)
		KryptonMessageBox.Show(message, AppCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
	End Sub

	''' <summary>
	''' Removes every occurrence of one resource string from the HTML, then has HTML Tidy rewrite
	''' the rest as XHTML.
	''' </summary>
	Public Function CleanHtml(ByVal strHtml As String) As String
		Using tidy As New ZetaHtmlTidy.HtmlTidy()
			strHtml = strHtml.Replace(StringResources.ResolveString(1783986174), String.Empty)
			Return tidy.CleanHtml(strHtml, ZetaHtmlTidy.HtmlTidyOptions.ConvertToXhtml)
		End Using
	End Function

	''' <summary>
	''' An empty user name only changes the dialog title; otherwise the name is shown in the note
	''' label. Dispose is needed because a form shown with ShowDialog is not disposed when it
	''' closes.
	''' </summary>
	Public Sub ShowMemberIdDialog(ByVal strEbayUserName As String)
		Dim ebayMemberID As New _Ebay_Ad_Maker.dlgEbayMemberID
		With ebayMemberID
			If strEbayUserName = String.Empty Then
				.Text = "Get Ebay Member ID"
			Else
				.GetLblNote().Text = strEbayUserName
			End If
			.GetTxtEbayID().Text = String.Empty
			.ShowDialog()
		End With
		ebayMemberID.Dispose()
	End Sub

	''' <summary>
	''' Returns the visibility of the first VScrollBar among the grid's child controls, or False if
	''' the grid has none.
	''' </summary>
	Public Function HasVerticalScrollBar(ByVal dataGrid As DataGridView) As Boolean
		Try
			For x As Integer = 0 To dataGrid.Controls.Count - 1
				If TypeOf dataGrid.Controls(x) Is VScrollBar Then
					If dataGrid.Controls(x).Visible = True Then
						Return True
					Else
						Return False
					End If
				End If
			Next
		Catch ex As Exception
			ShowError(ex.Message)
		End Try
		Return False
	End Function

	Public Function ColorToHtml(ByVal color As System.Drawing.Color) As String

		Return System.Drawing.ColorTranslator.ToHtml(color)

	End Function

	''' <summary>
	''' Any text that ColorTranslator cannot parse gives Black instead of an exception.
	''' </summary>
	Public Function ColorFromHtml(ByVal strColor As String) As System.Drawing.Color

		Dim color As System.Drawing.Color

		Try

			color = System.Drawing.ColorTranslator.FromHtml(strColor)

		Catch

			color = System.Drawing.Color.Black

		End Try

		Return color

	End Function

	''' <summary>
	''' Matches an optional http or https prefix, then host characters. Next come one or more
	''' dot-parts of 2 to 4 lowercase letters, then at most a trailing slash. A path after the slash
	''' fails, and so do uppercase endings, because the pattern is case-sensitive. A null address
	''' makes Match throw; the error is shown and False is returned.
	''' </summary>
	Public Function IsValidUrl(ByVal urlAddress As String) As Boolean

		Dim validated As Boolean = False

		Try

			Dim urlMatch As Match
			Dim urlRegex As New Regex("^(https?://)?(?:[-\w.]+)(\.[a-z]{2,4})+/?$")
			urlMatch = urlRegex.Match(urlAddress)

			If urlMatch.Success = True Then

				validated = True

			End If

		Catch ex As Exception

			ShowError(ex.Message)

			validated = False

		End Try

		Return validated

	End Function

	''' <summary>
	''' Starts at the first resource marker and splits that text on a second marker. From the second
	''' piece it keeps everything up to a third marker, then trims quotes. A missing marker or a
	''' split with fewer than two pieces throws; this is caught, shown, and gives an empty string.
	''' </summary>
	Public Function ExtractQuotedValue(ByVal strPageContent As String) As String

		Dim strValue As String
		Dim strFromStart As String
		Dim strSplitBetween() As String
		Try
			strFromStart = strPageContent.Substring(strPageContent.IndexOf(StringResources.ResolveString(1783974467)))
			strSplitBetween = Split(strFromStart, StringResources.ResolveString(1783986030))
			strValue = strSplitBetween(1).Substring(0, strSplitBetween(1).IndexOf(StringResources.ResolveString(1783975786))).Trim(""""c)
		Catch ex As Exception
			ShowError(ex.Message)
			strValue = String.Empty
		End Try
		Return strValue

	End Function

	''' <summary>
	''' Finds the c1 cell case-insensitively and takes its trimmed text after '&gt;'. The text ends
	''' at the first closing marker, or at a second marker if the first is absent, and quotes are
	''' removed. Every occurrence of that text in the caller's string becomes "Template Title". If
	''' neither marker is found, Substring throws, the string is left unchanged and an empty string
	''' is returned.
	''' </summary>
	Public Function TakeQuotedValue(ByRef strTitle As String) As String

		Dim strTheTitle As String

		Dim intTdContinuationPosition As Integer
		Dim strNewPageTitle As String
		Dim intNewPageTitleContentStart As Integer
		Dim strNewPageTitleContent As String
		Dim intNewPageTitleContentClose As Integer
		Dim strParsedNewPageTitle As String

		Try
			intTdContinuationPosition = strTitle.ToLower.IndexOf("<td id=" & """" & "c1" & """" & ">")
			If intTdContinuationPosition <> -1 Then
				strNewPageTitle = strTitle.Substring(intTdContinuationPosition)
				intNewPageTitleContentStart = strNewPageTitle.IndexOf(">")
				strNewPageTitleContent = strNewPageTitle.Substring(intNewPageTitleContentStart + 1).Trim
				intNewPageTitleContentClose = strNewPageTitleContent.IndexOf(StringResources.ResolveString(1783975786))
				If intNewPageTitleContentClose = -1 Then intNewPageTitleContentClose = strNewPageTitleContent.IndexOf(StringResources.ResolveString(1783974964))
				strParsedNewPageTitle = strNewPageTitleContent.Substring(0, intNewPageTitleContentClose).Trim(""""c)
				strTitle = strTitle.Replace(strParsedNewPageTitle, "Template Title")
				strTheTitle = strParsedNewPageTitle
			Else
				strTheTitle = String.Empty
			End If
		Catch ex As Exception
			ShowError(ex.Message)
			strTheTitle = String.Empty
		End Try

		Return strTheTitle

	End Function

	''' <summary>
	''' Takes the text between the first and second occurrences of one marker, searching after the
	''' position where a lowercase search found the start marker. It falls back to another marker
	''' when no second one follows. The caller's string has that value, with its resource prefix,
	''' replaced by a fixed resource string. Any failure shows an error and returns an empty string.
	''' </summary>
	Public Function TakeValue(ByRef strTitle As String) As String

		Dim strTheValue As String

		Dim intValuePosition As Integer
		Dim strFromValue As String
		Dim intValueStart As Integer
		Dim strValueContent As String
		Dim intValueClose As Integer
		Dim strParsedValue As String

		Try
			intValuePosition = strTitle.ToLower.IndexOf(StringResources.ResolveString(1783984260))
			If intValuePosition <> -1 Then
				strFromValue = strTitle.Substring(intValuePosition)
				intValueStart = strFromValue.IndexOf(StringResources.ResolveString(1783975786))
				strValueContent = strFromValue.Substring(intValueStart + 1)
				intValueClose = strValueContent.IndexOf(StringResources.ResolveString(1783975786))
				If intValueClose = -1 Then intValueClose = strValueContent.IndexOf(StringResources.ResolveString(1783974964))
				strParsedValue = strValueContent.Substring(0, intValueClose).Trim
				strTitle = strTitle.Replace(StringResources.ResolveString(1783975392) & strParsedValue, StringResources.ResolveString(1783984311))
				strTheValue = strParsedValue
			Else
				strTheValue = String.Empty
			End If
		Catch ex As Exception
			ShowError(ex.Message)
			strTheValue = String.Empty
		End Try

		Return strTheValue

	End Function

	''' <summary>
	''' Returns "from Browser" when there is no c2 cell or parsing fails. It returns the same when
	''' an empty-valued marker is present, after rewriting that marker in the caller's string.
	''' Otherwise it parses the cell text as TakeQuotedValue does and replaces it everywhere with
	''' "Template Type".
	''' </summary>
	Public Function TakeValueOrDefault(ByRef strTitle As String) As String

		Dim strTheType As String

		Dim intPageTypeContinuationPosition As Integer
		Dim strNewPageType As String
		Dim intNewPageTypeContentStart As Integer
		Dim strNewPageTypeContent As String
		Dim intNewPageTypeContentClose As Integer
		Dim strParsedNewPageType As String

		Try
			intPageTypeContinuationPosition = strTitle.ToLower.IndexOf("<td id=" & """" & "c2" & """" & ">")
			If intPageTypeContinuationPosition <> -1 Then
				If strTitle.ToLower.IndexOf(StringResources.ResolveString(1783984351) & """"c & """"c) = -1 Then
					strNewPageType = strTitle.Substring(intPageTypeContinuationPosition)
					intNewPageTypeContentStart = strNewPageType.IndexOf(">")
					strNewPageTypeContent = strNewPageType.Substring(intNewPageTypeContentStart + 1).Trim.Trim(""""c)
					intNewPageTypeContentClose = strNewPageTypeContent.IndexOf(StringResources.ResolveString(1783975786))
					If intNewPageTypeContentClose = -1 Then intNewPageTypeContentClose = strNewPageTypeContent.IndexOf(StringResources.ResolveString(1783974964))
					strParsedNewPageType = strNewPageTypeContent.Substring(0, intNewPageTypeContentClose).Trim(""""c).ToString.Trim
					strTitle = strTitle.Replace(strParsedNewPageType, "Template Type")
					strTheType = strParsedNewPageType
				Else
					strTitle = strTitle.Replace(StringResources.ResolveString(1783984351) & """"c & """"c, StringResources.ResolveString(1783984369))
					strTheType = "from Browser"
				End If
			Else
				strTheType = "from Browser"
			End If

		Catch ex As Exception
			ShowError(ex.Message)
			strTheType = "from Browser"
		End Try

		Return strTheType

	End Function

#End Region

End Module
