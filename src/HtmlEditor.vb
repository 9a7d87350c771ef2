' Hosts an HTML editing surface, a RichTextBrowser, inside a tool strip container. Toolbar, menu
' and combo box actions become ExecCommand calls on its document, and command state is read back
' to set each button's Checked or Enabled flag. Every query and command goes through late-bound
' CallByName on the DOM document, with each command and property name looked up through
' StringResources.ResolveString. InitializeEditor must run once before use: it creates the
' browser, fills the combo boxes and sets AppState.IsEditorReady last, which gates the colour and
' font handlers. The inserts combo box mixes fixed entries, kept at fixed offsets from the end of
' its list, with user rows from AppState.InsertsTable, whose HTML is pasted at the caret.
Imports mshtml

Partial Public NotInheritable Class HtmlEditor

#Region " Variables "

    ''' <summary>
    ''' Stays Nothing until InitializeEditor creates it, because the constructor does not. Members
    ''' that use Editor without a check therefore fail if they are called before setup.
    ''' </summary>
    Friend WithEvents Editor As RichTextBrowser
    ''' <summary>
    ''' InitializeEditor loads this into Editor after ResetPage, so it must be assigned before that
    ''' call, and it replaces the start page ResetPage set.
    ''' </summary>
    Friend _documentHtml As String = String.Empty
    ''' <summary>
    ''' Set only by ResetPage. TryCast leaves it Nothing when the DOM document is not an
    ''' IHTMLDocument2.
    ''' </summary>
    Friend _domDocument As IHTMLDocument2
    ''' <summary>
    ''' Last cmbFont index applied to the document. cmbFont_Leave restores it after free typing.
    ''' </summary>
    Private _selectedFontIndex As Integer = 0

#End Region

#Region " Control Handle "

    ''' <summary>
    ''' Builds only the designer controls. The browser, the combo contents and the ready flag come
    ''' from InitializeEditor, which callers must invoke afterwards.
    ''' </summary>
    Public Sub New()
        '
        ' Inicialização do modelo do componente.
        '
        InitializeComponent()
    End Sub

#End Region

#Region " Cut/Copy/Paste "

    ''' <summary>
    ''' Runs the resolved command with no UI and no value. The same resolved name then goes to the
    ''' state query in IsPasteEnabled, so the button shows whether the command can run again.
    ''' </summary>
    Private Sub tstPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstPaste.Click
        Editor.Document.ExecCommand(StringResources.ResolveString(1783973524), False, Nothing)
        tstPaste.Enabled = IsPasteEnabled()
    End Sub

    ''' <summary>
    ''' Same pattern as paste: run the command, then re-query it under the same resolved name
    ''' through IsCopyEnabled.
    ''' </summary>
    Private Sub tstCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstCopy.Click
        Editor.Document.ExecCommand(StringResources.ResolveString(1783973225), False, Nothing)
        tstCopy.Enabled = IsCopyEnabled()
    End Sub

    Private Sub tstCut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstCut.Click
        Editor.Document.ExecCommand(StringResources.ResolveString(1783973247), False, Nothing)
        tstCut.Enabled = IsCutEnabled()
    End Sub

#End Region

    ''' <summary>
    ''' The document and its body can each be Nothing while a page is loading, so each level is
    ''' checked before focusing. Called ahead of commands and SendKeys that act on the focused
    ''' element.
    ''' </summary>
    Friend Sub FocusEditor()
        If Editor IsNot Nothing Then
            If Editor.Document IsNot Nothing AndAlso Editor.Document.Body IsNot Nothing Then
                Editor.Document.Body.Focus()
            End If
        End If
    End Sub

#Region " Fonts "

    ''' <summary>
    ''' Keeps cmbFont in step with the font at the caret. GetFontFamily returns Nothing for a
    ''' non-Normal selection, a non-string value or a name it cannot build a family from, and the
    ''' box is then left alone.
    ''' </summary>
    Friend Sub SyncFontNameSelection()

        ' Skipping while the box has focus keeps the user's typing from being overwritten
        ' mid-edit.
        If cmbFont.Focused Then Exit Sub
        Dim ff = GetFontFamily()

        If ff Is Nothing Then Exit Sub
        Dim fontName = ff.Name
        If fontName <> cmbFont.Text Then
            ' FindString matches the first item that starts with the name, ignoring case. It gives
            ' -1 when none does, which clears the selection, and that -1 is then stored as the
            ' fallback too.
            cmbFont.SelectedIndex = cmbFont.FindString(fontName)
            _selectedFontIndex = cmbFont.SelectedIndex
        End If

    End Sub

#End Region

#Region " Font Size "

    ''' <summary>
    ''' Mirrors SyncFontNameSelection for sizes. It asks the document's resolved value-query member
    ''' for the value of the resolved size command.
    ''' </summary>
    Friend Sub SyncFontSizeSelection()

        If cmbFontSize.Focused Then Exit Sub

        ' A selection over several sizes gives no value, and the box is left as it is. CByte
        ' throws if the command value is not a whole number from 0 to 255.
        Dim sizeValue As Object = CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783986363), CallType.Get, StringResources.ResolveString(1783986387))
        If sizeValue Is Nothing Then Exit Sub
        Dim fontSize As Byte = CByte(sizeValue.ToString())
        ' Comparing the text first avoids setting SelectedIndex, and so firing
        ' cmbFontSize_SelectedIndexChanged, when the box already shows the size. FindString gives
        ' -1 when no entry starts with it.
        If fontSize.ToString <> cmbFontSize.Text Then
            cmbFontSize.SelectedIndex = cmbFontSize.FindString(fontSize.ToString())
        End If

    End Sub

#End Region

#Region " Control Initialization "

    ''' <summary>
    ''' Loads the resolved start page, caches the DOM document and turns off the browser's own
    ''' context menu. InitializeEditor calls it before docking the browser and before loading
    ''' _documentHtml.
    ''' </summary>
    Private Sub ResetPage()

        Editor.DocumentText = StringResources.ResolveString(1783976440)

        ' Set the IHTMLDocument2 object
        _domDocument = Nothing
        _domDocument = TryCast(Editor.Document.DomDocument, IHTMLDocument2)

        Editor.AllowNavigation = True

        ' Disable the default context menu
        Editor.IsWebBrowserContextMenuEnabled = False

    End Sub

#End Region

#Region " Background Color "

    ''' <summary>
    ''' Browsable(True) lists the overridden property in the designer's property grid.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value
            ' The body background follows only when GetSelectionType reports Normal. In any other
            ' state the control colour changes but the document keeps its old background.
            If GetSelectionType() = SelectionType.Normal Then SetBodyBackground(value)
        End Set
    End Property

    ''' <summary>
    ''' Writes the whole body style attribute from the resolved format string, so this one value
    ''' replaces any other inline style on the body. Nothing happens before a body exists.
    ''' </summary>
    Private Sub SetBodyBackground(ByVal HtmlColor As Color)

        If Editor.Document IsNot Nothing AndAlso Editor.Document.Body IsNot Nothing Then
            ' An HTML colour: a known name such as Red for named colours and #RRGGBB for others.
            Editor.Document.Body.Style = String.Format(StringResources.ResolveString(1783986370), AppState.ColorToHtml(HtmlColor))
        End If

    End Sub

#End Region

#Region " Text Color "

    ''' <summary>
    ''' Returns Color.Black as a neutral answer whenever the selection is not Normal or the query
    ''' gives no value. Otherwise ParseColor decodes the text or number the document reports.
    ''' </summary>
    Public Function GetForeColor() As [Color]

        If GetSelectionType() <> SelectionType.Normal Then
            Return Color.Black
        End If

        ' A selection in several colours gives no value, and reports black too.
        Dim colorValue As Object = CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783986363), CallType.Get, StringResources.ResolveString(1783986430))
        If colorValue Is Nothing Then Return Color.Black
        Return ParseColor(colorValue.ToString())

    End Function

    ''' <summary>
    ''' Sends R, G and B through the resolved format string under the same resolved command name
    ''' that GetForeColor queries, so setting and reading use one command. Example:
    ''' Color.FromArgb(128, 255, 0, 0) sends 255, 0, 0.
    ''' </summary>
    Public Sub SetForeColor(ByVal color As [Color])

        ' Runs only after InitializeEditor has set AppState.IsEditorReady. Only R, G and B reach
        ' the command, so alpha is dropped.
        If AppState.IsEditorReady Then
            Dim val = String.Format(StringResources.ResolveString(1783986414), color.R, color.G, color.B)
            Editor.Document.ExecCommand(StringResources.ResolveString(1783986430), False, val)
        End If

    End Sub

#End Region

#Region " Text Background Color "

    ''' <summary>
    ''' Counterpart of GetForeColor for the second colour command, with white as the neutral answer.
    ''' </summary>
    Public Function GetBackColor() As [Color]

        If Not GetSelectionType() = SelectionType.Normal Then
            Return Color.White
        End If

        ' A selection over several back colours gives no value, and reports white too.
        Dim colorValue As Object = CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783986363), CallType.Get, StringResources.ResolveString(1783986184))
        If colorValue Is Nothing Then Return Color.White
        Return ParseColor(colorValue.ToString())

    End Function

    ''' <summary>
    ''' Same as SetForeColor, but uses the command GetBackColor reads. Fired from btnHighlightColor.
    ''' </summary>
    Public Sub SetBackColor(ByVal color As [Color])

        ' Runs only after InitializeEditor has set AppState.IsEditorReady. Only R, G and B reach
        ' the command, so alpha is dropped.
        If AppState.IsEditorReady Then
            Dim val = String.Format(StringResources.ResolveString(1783986414), color.R, color.G, color.B)
            Editor.Document.ExecCommand(StringResources.ResolveString(1783986184), False, val)
        End If

    End Sub

#End Region

#Region " Convert Color "

    ' Decodes a numeric or hexadecimal color string into a Color object.
    Private Shared Function ParseColor(ByVal val As String) As [Color]

        Dim r As Integer
        Dim g As Integer
        Dim b As Integer

        ' A value starting with the resolved prefix has its first character dropped and the rest
        ' read as hex. For remaining text FF8000 that gives i = 16744448, so r = 255, g = 128, b =
        ' 0. Convert.ToInt32 throws FormatException on text that is not a number in the chosen
        ' base.
        If val.StartsWith(StringResources.ResolveString(1783986232)) Then
            ' hexadecimal color, stored in RGB order
            Dim i = Convert.ToInt32(val.Substring(1), 16)

            r = (i >> 16) And &HFF
            g = (i >> 8) And &HFF
            b = i And &HFF

        Else
            ' numeric color, stored in BGR order
            Dim i = Convert.ToInt32(val)

            ' A plain number keeps red in its low byte. For example, 32768 (0x008000) gives r = 0,
            ' g = 128, b = 0, and 255 gives pure red; FromArgb with three arguments sets alpha to
            ' 255.
            r = i And &HFF
            g = (i >> 8) And &HFF
            b = (i >> 16) And &HFF
        End If

        ' Return the resulting color. 
        Return [Color].FromArgb(r, g, b)

    End Function

#End Region

#Region " Clear Page "

    ''' <summary>
    ''' Clears only the body's contents, so the head and the body element itself remain. Does
    ''' nothing while the body is not loaded.
    ''' </summary>
    Public Sub ClearContent()

        If Editor.Document.Body IsNot Nothing Then
            Editor.Document.Body.InnerHtml = String.Empty
        End If

    End Sub

#End Region

#Region " Set / Get HTML "

    Public Function GetHtml() As String

        Return Editor.DocumentText

    End Function

    Public Sub SetHtml(ByVal html As String)

        Editor.DocumentText = html

    End Sub

#End Region

#Region " Mode "

    ''' <summary>
    ''' Reads a property of a property of the DOM document through two late-bound CallByName calls
    ''' and maps its string value onto SelectionType. BackColor, GetForeColor, GetBackColor and
    ''' GetFontFamily act only when this returns Normal.
    ''' </summary>
    Public Function GetSelectionType() As SelectionType

        Dim val As Object = CallByName(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783986208), CallType.Get), StringResources.ResolveString(1783973541), CallType.Get)

        Select Case val

            Case StringResources.ResolveString(1783986257)
                Return SelectionType.UnorderedList
            Case StringResources.ResolveString(1783986245)
                Return SelectionType.OrderedList
            Case StringResources.ResolveString(1783986291)
                Return SelectionType.Indent
            Case StringResources.ResolveString(1783986272)
                Return SelectionType.Paragraph
            Case StringResources.ResolveString(1783986578)
                Return SelectionType.Normal
            ' A value matching none of the five resolved strings is reported as UnorderedList, so
            ' those callers treat it as not Normal.
            Case Else
                Return SelectionType.UnorderedList
        End Select

    End Function

#End Region

#Region " Toolbar Fonts "

    ''' <summary>
    ''' Returns Nothing, not a default family, whenever it cannot name one. Callers such as
    ''' SyncFontNameSelection must therefore check for Nothing.
    ''' </summary>
    Public Function GetFontFamily() As FontFamily

        If GetSelectionType() <> SelectionType.Normal Then
            Return Nothing
        End If

        ' TryCast turns a result that is not a String into Nothing.
        Dim s = TryCast(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783986363), CallType.Get, StringResources.ResolveString(1783986561)), String)

        If s Is Nothing Then
            Return Nothing
        End If

        ' A name that is not an installed font, or a list of names, also gives Nothing.
        Try
            Return New FontFamily(s)
        Catch ex As ArgumentException
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Issues the same resolved font command as cmbFont_SelectedIndexChanged, passing the family's
    ''' Name. A Nothing argument is ignored.
    ''' </summary>
    Public Sub SetFontFamily(ByVal ff As FontFamily)

        If ff IsNot Nothing Then
            Editor.Document.ExecCommand(StringResources.ResolveString(1783986561), False, ff.Name)
        End If

    End Sub

#End Region

#Region " Toolbar Click Actions "

    ''' <summary>
    ''' Toggles the style with the resolved command, then sets Checked from IsBold, which queries
    ''' that same command's state. The button so shows the document's real result rather than
    ''' flipping blindly; the italic, underline, strike-through, justify and list buttons follow the
    ''' same pattern.
    ''' </summary>
    Private Sub tstBold_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstBold.Click

        Editor.Document.ExecCommand(StringResources.ResolveString(1783973313), False, Nothing)
        tstBold.Checked = IsBold()

    End Sub

    Private Sub tstItalic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstItalic.Click

        Editor.Document.ExecCommand(StringResources.ResolveString(1783973324), False, Nothing)
        tstItalic.Checked = IsItalic()

    End Sub

    Private Sub tstUnderline_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstUnderline.Click

        Editor.Document.ExecCommand(StringResources.ResolveString(1783973369), False, Nothing)
        tstUnderline.Checked = IsUnderline()

    End Sub

    Private Sub tstStrikeThrough_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstStrikeThrough.Click

        Editor.Document.ExecCommand(StringResources.ResolveString(1783973353), False, Nothing)
        tstStrikeThrough.Checked = IsStrikeThrough()

    End Sub

    ''' <summary>
    ''' Delete sets Enabled, not Checked, because its state comes from the enabled-state query
    ''' family.
    ''' </summary>
    Private Sub tstDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstDelete.Click
        Editor.Document.ExecCommand(StringResources.ResolveString(1783973504), False, Nothing)
        tstDelete.Enabled = IsDeleteEnabled()
    End Sub

    Private Sub tstJustifyLeft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstJustifyLeft.Click

        Editor.Document.ExecCommand(StringResources.ResolveString(1783973256), False, Nothing)
        tstJustifyLeft.Checked = IsJustifyLeft()

    End Sub

    Private Sub tstJustifyCenter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstJustifyCenter.Click

        Editor.Document.ExecCommand(StringResources.ResolveString(1783973293), False, Nothing)
        tstJustifyCenter.Checked = IsJustifyCenter()

    End Sub

    Private Sub tstJustifyRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstJustifyRight.Click

        Editor.Document.ExecCommand(StringResources.ResolveString(1783973306), False, Nothing)
        tstJustifyRight.Checked = IsJustifyRight()

    End Sub

    ''' <summary>
    ''' Indent and outdent refresh no button state afterwards.
    ''' </summary>
    Private Sub tstIndent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstIndent.Click

        Editor.Document.ExecCommand(StringResources.ResolveString(1783984764), False, Nothing)

    End Sub

    Private Sub tstOutdent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstOutdent.Click

        Editor.Document.ExecCommand(StringResources.ResolveString(1783985050), False, Nothing)

    End Sub

    ''' <summary>
    ''' Free text that is not an exact item is thrown away on leaving, by restoring
    ''' _selectedFontIndex. Items.Contains compares the whole string.
    ''' </summary>
    Private Sub cmbFont_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles cmbFont.Leave

        If Not cmbFont.Items.Contains(cmbFont.Text) Then
            cmbFont.SelectedIndex = _selectedFontIndex
        End If
    End Sub

    ''' <summary>
    ''' The IsEditorReady guard stops filling and selecting during setup from issuing commands. The
    ''' handler also fires when SyncFontNameSelection sets SelectedIndex, which re-sends the font
    ''' name already at the caret.
    ''' </summary>
    Private Sub cmbFont_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbFont.SelectedIndexChanged

        If AppState.IsEditorReady Then
            Editor.Document.ExecCommand(StringResources.ResolveString(1783986561), False, cmbFont.Text)
            _selectedFontIndex = cmbFont.SelectedIndex
        End If

    End Sub

    ''' <summary>
    ''' Each accepted digit replaces the whole box text instead of being inserted, so typing 5 over
    ''' 3 leaves 5. Every other non-control key is swallowed, while control keys such as Backspace
    ''' return early and pass through.
    ''' </summary>
    Private Sub cmbFontSize_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cmbFontSize.KeyPress

        If Char.IsControl(e.KeyChar) Then
            Return
        End If

        If Char.IsNumber(e.KeyChar) Then
            e.Handled = True
            ' Characters compare by code, so only '1' to '7' pass; '0', '8' and '9' are swallowed
            ' with no change.
            If e.KeyChar <= "7"c AndAlso e.KeyChar > "0"c Then
                cmbFontSize.Text = e.KeyChar.ToString()
            End If
        ElseIf Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbFontSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbFontSize.SelectedIndexChanged

        ' Ignored until InitializeEditor sets AppState.IsEditorReady, so the initial SelectedIndex
        ' = 2 does not touch the document.
        If AppState.IsEditorReady Then
            ' The box text, not its index, is sent as the command value. Text written by
            ' cmbFontSize_KeyPress is therefore what reaches the document.
            Editor.Document.ExecCommand(StringResources.ResolveString(1783986387), False, cmbFontSize.Text)
        End If

    End Sub

    ''' <summary>
    ''' Toggles the list with the resolved command, then reads its state back into Checked, as the
    ''' style buttons do.
    ''' </summary>
    Private Sub tstOrderedList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstOrderedList.Click

        Editor.Document.ExecCommand(StringResources.ResolveString(1783973149), False, Nothing)
        tstOrderedList.Checked = IsOrderedList()

    End Sub

    Private Sub tstUnorderedList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstUnorderedList.Click

        Editor.Document.ExecCommand(StringResources.ResolveString(1783973173), False, Nothing)
        tstUnorderedList.Checked = IsUnorderedList()

    End Sub

#End Region

#Region " Link "

    ''' <summary>
    ''' The tooltip text doubles as the link state: creating a link sets it to one resolved string,
    ''' and tstUnlink_Click sets another. In the linked state the dialog is pre-filled from the
    ''' anchor around the selected text, or around a selected element whose markup starts with the
    ''' resolved prefix; otherwise the link type starts at index 0. Any exception, such as a failed
    ''' cast or a missing range, is caught and its message shown through AppState.ShowError.
    ''' </summary>
    Private Sub tstLink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstLink.Click
        Try

            Dim linkDialog As New _Ebay_Ad_Maker.dlgLink
            With linkDialog
                If tstLink.ToolTipText = StringResources.ResolveString(1783972946) Then
                    .Text = StringResources.ResolveString(1783986608)
                    If Editor.GetSelectionKind() = RichTextBrowser.SelectionKind.Text Then
                        ' Late-bound reads fetch the document's selection object and then a text
                        ' range from it. FindAnchor then walks up from the range's parent element
                        ' to the nearest anchor.
                        Dim textRange As IHTMLTxtRange = TryCast(CallByName(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783972912), CallType.Get), StringResources.ResolveString(1783972896), CallType.Get), IHTMLTxtRange)
                        Dim anchor As IHTMLAnchorElement = FindAnchor(textRange.parentElement())
                        If anchor IsNot Nothing Then
                            ' FindString gives -1 when no target entry starts with the anchor's
                            ' target, which leaves the target combo unselected.
                            .GetTargetCombo.SelectedIndex = .GetTargetCombo.FindString(anchor.target)
                            Dim htmlText As String = anchor.href
                            ' The href prefix picks the link type: the first matching prefix gives
                            ' index 0, 1 or 2, and no match gives -1. ToLower makes the test
                            ' ignore case.
                            If htmlText.ToLower().StartsWith(StringResources.ResolveString(1783972515)) Then
                                .GetLinkTypeCombo.SelectedIndex = 0
                            ElseIf htmlText.ToLower().StartsWith(StringResources.ResolveString(1783978085)) Then
                                .GetLinkTypeCombo.SelectedIndex = 1
                            ElseIf htmlText.ToLower().StartsWith(StringResources.ResolveString(1783978204)) Then
                                .GetLinkTypeCombo.SelectedIndex = 2
                            Else
                                .GetLinkTypeCombo.SelectedIndex = -1
                            End If
                            .GetUrlTextBox.Text = htmlText
                        End If
                    ElseIf Editor.GetSelectionKind() = RichTextBrowser.SelectionKind.Control Then
                        Dim selection As IHTMLSelectionObject = CType(Editor.Document.DomDocument, IHTMLDocument2).selection
                        Dim controlRange As IHTMLControlRange = CType(selection.createRange(), IHTMLControlRange)
                        ' Only a selected element whose lowercased outer markup starts with the
                        ' resolved prefix counts as linkable. Any other selected control leaves
                        ' the dialog blank.
                        If controlRange.commonParentElement().outerHTML.ToLower().StartsWith(StringResources.ResolveString(1783986597)) Then
                            ' The search starts at the element's parent, since a link wraps the
                            ' element rather than being the element.
                            Dim imageAnchor As IHTMLAnchorElement = FindAnchor(controlRange.commonParentElement().parentElement)
                            If imageAnchor IsNot Nothing Then
                                .GetTargetCombo.SelectedIndex = .GetTargetCombo.FindString(imageAnchor.target)
                                Dim href As String = imageAnchor.href
                                If href.ToLower().StartsWith(StringResources.ResolveString(1783972515)) Then
                                    .GetLinkTypeCombo.SelectedIndex = 0
                                ElseIf href.ToLower().StartsWith(StringResources.ResolveString(1783978085)) Then
                                    .GetLinkTypeCombo.SelectedIndex = 1
                                ElseIf href.ToLower().StartsWith(StringResources.ResolveString(1783978204)) Then
                                    .GetLinkTypeCombo.SelectedIndex = 2
                                Else
                                    .GetLinkTypeCombo.SelectedIndex = -1
                                End If
                                .GetUrlTextBox.Text = href
                            End If
                        End If
                    End If
                Else
                    .GetLinkTypeCombo.SelectedIndex = 0
                End If

                ' On OK, the resolved link command runs on a fresh range with the trimmed URL. The
                ' anchor now holding the selection then receives the chosen target.
                If .ShowDialog() = DialogResult.OK Then
                    If Editor.GetSelectionKind() = RichTextBrowser.SelectionKind.Text Then
                        Dim createRange As IHTMLTxtRange = TryCast(CallByName(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783972912), CallType.Get), StringResources.ResolveString(1783972896), CallType.Get), IHTMLTxtRange)
                        createRange.execCommand(StringResources.ResolveString(1783986640), False, .GetUrlTextBox.Text.Trim())

                        ' Target index 0 counts as no target: a new link gets none, and an edited
                        ' link in the linked state has its old target cleared.
                        If .GetTargetCombo.SelectedIndex > 0 Then
                            Dim newAnchor As IHTMLAnchorElement = FindAnchor(createRange.parentElement())
                            If newAnchor IsNot Nothing Then
                                newAnchor.target = .GetTargetCombo.Text
                            End If
                        Else
                            If tstLink.ToolTipText = StringResources.ResolveString(1783972946) Then
                                Dim oldAnchor As IHTMLAnchorElement = FindAnchor(createRange.parentElement())
                                If oldAnchor IsNot Nothing Then
                                    oldAnchor.target = Nothing
                                End If
                            End If
                        End If
                        ' These three lines put the link button into its linked state, which the
                        ' next click reads back through ToolTipText.
                        tstUnlink.Enabled = True
                        tstLink.Image = ResourceImages.GetBitmap30()
                        tstLink.ToolTipText = StringResources.ResolveString(1783972946)
                    ElseIf Editor.GetSelectionKind() = RichTextBrowser.SelectionKind.Control Then
                        Dim selection As IHTMLSelectionObject = CType(Editor.Document.DomDocument, IHTMLDocument2).selection
                        Dim control As IHTMLControlRange = CType(selection.createRange(), IHTMLControlRange)
                        If control.commonParentElement().outerHTML.ToLower().StartsWith(StringResources.ResolveString(1783986597)) Then
                            control.execCommand(StringResources.ResolveString(1783986640), False, .GetUrlTextBox.Text.Trim())

                            If .GetTargetCombo.SelectedIndex > 0 Then
                                Dim imageLink As IHTMLAnchorElement = FindAnchor(control.commonParentElement().parentElement)
                                If imageLink IsNot Nothing Then
                                    imageLink.target = .GetTargetCombo.Text
                                End If
                            End If
                            tstUnlink.Enabled = True
                            tstLink.Image = ResourceImages.GetBitmap30()
                            tstLink.ToolTipText = StringResources.ResolveString(1783972946)
                        End If
                    End If
                    ' Dispose runs whether or not the dialog returned OK, as long as no exception
                    ' was thrown first.
                    .Close()
                End If
                .Dispose()
            End With
        Catch ex As Exception
            AppState.ShowError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Climbs parent elements until one's lowercased tag name equals the resolved tag, and returns
    ''' it as an anchor, or Nothing if none is found. The Byte depth counter caps the walk at 100
    ''' steps. An element with no parent stays current, so the loop keeps testing it until the cap
    ''' ends the walk.
    ''' </summary>
    Private Function FindAnchor(ByVal element As IHTMLElement) As IHTMLAnchorElement

        Dim anchor As IHTMLAnchorElement = Nothing
        Dim depth As Byte = 0

        Do While element IsNot Nothing AndAlso depth <> 100
            If element.tagName.ToLower() = StringResources.ResolveString(1783986625) Then
                anchor = CType(element, IHTMLAnchorElement)
                Exit Do
            End If
            If element.parentElement IsNot Nothing Then
                element = element.parentElement
            End If
            depth += 1
        Loop

        Return anchor

    End Function

#End Region

#Region " Insert "

    ''' <summary>
    ''' Pastes the dialog's ResultHtml into the current text range. The range is then collapsed to
    ''' its end and selected, so the caret sits after the new markup. FocusEditor runs whether or
    ''' not the dialog was accepted.
    ''' </summary>
    Private Sub tstInsertImage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstInsertImage.Click

        Dim imageDialog As New _Ebay_Ad_Maker.dlgInsertImage
        Dim textRange As IHTMLTxtRange

        With imageDialog
            If .ShowDialog() = DialogResult.OK Then
                textRange = TryCast(CallByName(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783972912), CallType.Get), StringResources.ResolveString(1783972896), CallType.Get), IHTMLTxtRange)
                ' A selected control gives no text range, and nothing is pasted.
                If textRange IsNot Nothing Then
                    textRange.pasteHTML(.ResultHtml)
                    textRange.collapse(False)
                    textRange.select()
                End If
                .Close()
            End If
        End With

        FocusEditor()

    End Sub

    ''' <summary>
    ''' Focus moves to the body first so that ExecCommand acts on the editor's selection.
    ''' HorizontalLineToolStripMenuItem_Click sends the same resolved command.
    ''' </summary>
    Private Sub tstBreak_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstBreak.Click
        FocusEditor()
        Editor.Document.ExecCommand(StringResources.ResolveString(1783986633), False, Nothing)
    End Sub

    ''' <summary>
    ''' Sends the same command as ParagraphToolStripMenuItem_Click, but calls FocusEditor first.
    ''' </summary>
    Private Sub InsertParagraph_Click(ByVal sender As Object, ByVal e As EventArgs)
        FocusEditor()
        Editor.Document.ExecCommand(StringResources.ResolveString(1783986660), False, Nothing)
    End Sub

#End Region

#Region " Print / Find "

    ''' <summary>
    ''' Passing True for showUI lets the document show its own dialog for this command, unlike the
    ''' False passed elsewhere.
    ''' </summary>
    Private Sub tstPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstPrint.Click
        Editor.Document.ExecCommand(StringResources.ResolveString(1783986458), True, Nothing)
    End Sub

    ''' <summary>
    ''' SendKeys sends to whatever has focus, so the body is focused first; without that the
    ''' keystrokes would reach the toolbar.
    ''' </summary>
    Private Sub tstFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstFind.Click
        If Editor.Document IsNot Nothing AndAlso Editor.Document.Body IsNot Nothing Then
            Editor.Document.Body.Focus()
        End If
        SendKeys.Send(StringResources.ResolveString(1783986438))
    End Sub

    ''' <summary>
    ''' Also focuses on mouse down, before the click handler runs.
    ''' </summary>
    Private Sub tstFind_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tstFind.MouseDown
        If Editor.Document IsNot Nothing AndAlso Editor.Document.Body IsNot Nothing Then
            FocusEditor()
        End If
    End Sub

#End Region

#Region " Undo/Redo "

    ''' <summary>
    ''' Undo and redo call the same resolved state method as the cut, copy, paste, delete and unlink
    ''' checks below. CBool converts the late-bound answer, and these answers feed each button's
    ''' Enabled flag.
    ''' </summary>
    Private Function IsUndoEnabled() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973167), CallType.Get, StringResources.ResolveString(1783973193)))
    End Function

    Private Function IsRedoEnabled() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973167), CallType.Get, StringResources.ResolveString(1783973236)))
    End Function

#End Region

#Region " Toolbar Redraw States "

    Private Function IsCutEnabled() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973167), CallType.Get, StringResources.ResolveString(1783973247)))
    End Function

    Private Function IsCopyEnabled() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973167), CallType.Get, StringResources.ResolveString(1783973225)))
    End Function

    Private Function IsPasteEnabled() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973167), CallType.Get, StringResources.ResolveString(1783973524)))
    End Function

    Private Function IsDeleteEnabled() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973167), CallType.Get, StringResources.ResolveString(1783973504)))
    End Function

    Private Function IsUnlinkEnabled() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973167), CallType.Get, StringResources.ResolveString(1783973517)))
    End Function

    ''' <summary>
    ''' From here on the other resolved state method is queried, and its answers feed each button's
    ''' Checked flag.
    ''' </summary>
    Private Function IsJustifyLeft() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973264), CallType.Get, StringResources.ResolveString(1783973256)))
    End Function

    Private Function IsJustifyRight() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973264), CallType.Get, StringResources.ResolveString(1783973306)))
    End Function

    Private Function IsJustifyCenter() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973264), CallType.Get, StringResources.ResolveString(1783973293)))
    End Function

    Private Function IsBold() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973264), CallType.Get, StringResources.ResolveString(1783973313)))
    End Function

    Private Function IsItalic() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973264), CallType.Get, StringResources.ResolveString(1783973324)))
    End Function

    Private Function IsUnderline() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973264), CallType.Get, StringResources.ResolveString(1783973369)))
    End Function

    Private Function IsStrikeThrough() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973264), CallType.Get, StringResources.ResolveString(1783973353)))
    End Function

    Private Function IsOrderedList() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973264), CallType.Get, StringResources.ResolveString(1783973149)))
    End Function

    Private Function IsUnorderedList() As Boolean
        Return CBool(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783973264), CallType.Get, StringResources.ResolveString(1783973173)))
    End Function

#End Region

#Region " Menu Items Click "

    ''' <summary>
    ''' Passes True for showUI, as printing does, so the document supplies its own dialog.
    ''' </summary>
    Private Sub ImageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImageToolStripMenuItem.Click
        Editor.Document.ExecCommand(StringResources.ResolveString(1783986447), True, Nothing)
    End Sub

    ''' <summary>
    ''' The help dialog appears first only while the stored option equals the resolved string. The
    ''' command runs afterwards in either case.
    ''' </summary>
    Private Sub MarqueeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MarqueeToolStripMenuItem.Click
        If AppState.Settings.GetMarqueeHelpOption() = StringResources.ResolveString(1783981785) Then
            Dim dlg As New dlgMarqueeHelp()
            dlg.ShowDialog()
        End If
        Editor.Document.ExecCommand(StringResources.ResolveString(1783986465), False, Nothing)
    End Sub

    Private Sub TextAreaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TextAreaToolStripMenuItem.Click
        Editor.Document.ExecCommand(StringResources.ResolveString(1783986517), False, Nothing)
    End Sub

    Private Sub HorizontalLineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HorizontalLineToolStripMenuItem.Click
        Editor.Document.ExecCommand(StringResources.ResolveString(1783986633), False, Nothing)
    End Sub

    Private Sub ParagraphToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ParagraphToolStripMenuItem.Click
        Editor.Document.ExecCommand(StringResources.ResolveString(1783986660), False, Nothing)
    End Sub

    ''' <summary>
    ''' Select-all goes through keystrokes, so the editor must have focus before SendKeys.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SelectAllToolStripMenuItem.Click
        FocusEditor()
        SendKeys.Send(StringResources.ResolveString(1783986506))
    End Sub

#End Region

#Region " Link / Print / Undo Buttons "

    ''' <summary>
    ''' Puts the link button back into its unlinked state. tstUnlink is disabled, and tstLink's
    ''' tooltip is set to the string tstLink_Click does not treat as linked.
    ''' </summary>
    Private Sub tstUnlink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstUnlink.Click
        Editor.Document.ExecCommand(StringResources.ResolveString(1783973517), False, Nothing)
        tstUnlink.Enabled = False
        tstLink.Image = ResourceImages.GetBitmap26()
        tstLink.ToolTipText = StringResources.ResolveString(1783972933)
    End Sub

    Private Sub tstPrintPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstPrintPreview.Click

        Editor.ShowPrintPreviewDialog()

    End Sub

    ''' <summary>
    ''' Redo changes both the undo and redo histories, so both buttons are re-queried. tstUndo_Click
    ''' does the same in the other order.
    ''' </summary>
    Private Sub tstRedo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstRedo.Click

        Editor.Document.ExecCommand(StringResources.ResolveString(1783973236), False, Nothing)
        tstRedo.Enabled = IsRedoEnabled()
        tstUndo.Enabled = IsUndoEnabled()

    End Sub

    Private Sub tstUndo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstUndo.Click

        Editor.Document.ExecCommand(StringResources.ResolveString(1783973193), False, Nothing)
        tstUndo.Enabled = IsUndoEnabled()
        tstRedo.Enabled = IsRedoEnabled()

    End Sub

#End Region

#Region " Editor Setup "

    ''' <summary>
    ''' Order matters here. Editor must exist before ResetPage uses it, ResetPage runs before
    ''' _documentHtml loads so the stored HTML replaces the start page, and the ready flag comes
    ''' last. Must run only once, since a second call inserts the colour hosts and the seven sizes
    ''' again.
    ''' </summary>
    Friend Sub InitializeEditor()

        ' Hide the insert menu
        InsertToolStripMenuItem.Visible = False
        ToolStripSeparator9.Visible = False

        Cursor = Cursors.WaitCursor

        ' Create the browser
        Editor = New RichTextBrowser()
        Editor.OwnerEditor = Me

        ' Host the color buttons in the toolbar
        ' Indexes 8 and 9 fall between ToolStripSeparator4 (index 7) and ToolStripSeparator2, so
        ' the two colour buttons sit right after the strike-through group.
        ToolStrip2.Items.Insert(8, New ToolStripControlHost(btnFontColor))
        ToolStrip2.Items.Insert(9, New ToolStripControlHost(btnHighlightColor))

        ' Set WebBrowser
        ResetPage()
        ToolStripContainer1.ContentPanel.Controls.Add(Editor)
        ' Docking makes the browser fill the content panel it was just added to.
        Editor.Dock = DockStyle.Fill

        Editor.DocumentText = _documentHtml

        Dim fontSizes As ComboBox.ObjectCollection = cmbFontSize.Items

        ' Seven entries are added. cmbFontSize_KeyPress accepts only the digits 1 to 7.
        fontSizes.Add(StringResources.ResolveString(1783981785))
        fontSizes.Add(StringResources.ResolveString(1783981761))
        fontSizes.Add(StringResources.ResolveString(1783981769))
        fontSizes.Add(StringResources.ResolveString(1783983737))
        fontSizes.Add(StringResources.ResolveString(1783983713))
        fontSizes.Add(StringResources.ResolveString(1783983721))
        fontSizes.Add(StringResources.ResolveString(1783984017))

        ' Index 2 is the third entry. The change handler ignores this selection because the ready
        ' flag is still False.
        cmbFontSize.SelectedIndex = 2

        ' cmbInserts_SelectedIndexChanged has no ready-flag guard, but index 0 is a fixed entry
        ' with no action. Selecting it here therefore only focuses the editor.
        FillInserts()

        ' Inserts
        cmbInserts.SelectedIndex = 0

        ' Enable Editor
        Editor.AttachDocumentEvent()

        ' This is set last, so every handler that checks AppState.IsEditorReady ignores the
        ' selection changes made during setup above.
        AppState.IsEditorReady = True

    End Sub

#End Region

#Region " Inserts Combobox "

    ''' <summary>
    ''' Builds nine base items; the last seven keep fixed offsets from the end, which
    ''' cmbInserts_SelectedIndexChanged relies on. With table rows, two more fixed items go in at 2
    ''' and 4, and each row's column 1 text is inserted at Count - 7. Rows so keep table order just
    ''' ahead of the last seven. Example with two rows: the count reaches 11, the rows land at 4 and
    ''' 5, and the list ends at 13 items.
    ''' </summary>
    Private Sub FillInserts()

        With cmbInserts

            .BeginUpdate()

            ' Clearing first lets the inserts dialogs call this again after they edit the tables.
            .Items.Clear()
            .Items.Add(StringResources.ResolveString(1783986547))
            .Items.Add(StringResources.ResolveString(1783974587))
            .Items.Add(StringResources.ResolveString(1783974183))
            .Items.Add(StringResources.ResolveString(1783986529))
            .Items.Add(StringResources.ResolveString(1783974183))
            .Items.Add(StringResources.ResolveString(1783984072))
            .Items.Add(StringResources.ResolveString(1783977226))
            .Items.Add(StringResources.ResolveString(1783974183))
            .Items.Add(StringResources.ResolveString(1783986828))

            .EndUpdate()

            If AppState.InsertsTable.Rows.Count > 0 Then
                .Items.Insert(2, StringResources.ResolveString(1783974156))
                .Items.Insert(4, StringResources.ResolveString(1783974183))
            End If

            For Each row As DataRow In AppState.InsertsTable.Rows
                ' Each insert raises Count by one, so the next row lands right after the previous
                ' one.
                .Items.Insert(.Items.Count - 7, row.Item(1).ToString)
            Next

            ' When DefaultLimit is not -1 and the row count equals it exactly, the item at index 1
            ' is removed if it still holds the resolved text. Offsets from the end stay valid, but
            ' the fixed items near the start move up by one.
            If AppState.DefaultLimit <> -1 _
                AndAlso AppState.InsertsTable.Rows.Count = AppState.DefaultLimit AndAlso .Items(1).ToString = StringResources.ResolveString(1783974587) Then
                .Items.RemoveAt(1)
            End If

        End With

    End Sub

#End Region

#Region " Font Color "

    ''' <summary>
    ''' Applies the colour as soon as the button's selection changes. SetForeColor ignores it until
    ''' the editor is ready.
    ''' </summary>
    Private Sub btnFontColor_SelectedColorChanged(ByVal sender As Object, ByVal e As ComponentFactory.Krypton.Toolkit.ColorEventArgs) Handles btnFontColor.SelectedColorChanged
        SetForeColor(btnFontColor.SelectedColor)
    End Sub

    Private Sub btnHighlightColor_SelectedColorChanged(ByVal sender As Object, ByVal e As ComponentFactory.Krypton.Toolkit.ColorEventArgs) Handles btnHighlightColor.SelectedColorChanged
        SetBackColor(btnHighlightColor.SelectedColor)
    End Sub

#End Region

#Region " Context Menu "

    ''' <summary>
    ''' Each context menu item clicks its toolbar button, so the same command and state refresh run.
    ''' </summary>
    Private Sub CutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CutToolStripMenuItem.Click
        tstCut.PerformClick()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CopyToolStripMenuItem.Click
        tstCopy.PerformClick()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PasteToolStripMenuItem.Click
        tstPaste.PerformClick()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteToolStripMenuItem.Click
        tstDelete.PerformClick()
    End Sub

#End Region

#Region " Inserts "

    ''' <summary>
    ''' Resetting to index 0 fires the change handler, which takes no action for that entry beyond
    ''' refocusing the editor.
    ''' </summary>
    Private Sub cmbInserts_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles cmbInserts.Leave
        cmbInserts.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The outer Select sends text equal to any fixed entry to the inner Select, where the index
    ''' decides between the fixed entry and a user row with the same text. Everything else is a user
    ''' row and goes to InsertSelected. The index-0 text and the text repeated between groups match
    ''' the outer list but no inner case, so they insert nothing.
    ''' </summary>
    Private Sub cmbInserts_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbInserts.SelectedIndexChanged

        ' Text is read through AppState.Editor while indexes come from Me; the two agree only
        ' when this control is AppState.Editor.
        Select Case AppState.Editor.cmbInserts.Text

            Case StringResources.ResolveString(1783986547), StringResources.ResolveString(1783974587), StringResources.ResolveString(1783974156),
                 StringResources.ResolveString(1783974183), StringResources.ResolveString(1783986529), StringResources.ResolveString(1783977226),
                 StringResources.ResolveString(1783984072), StringResources.ResolveString(1783986828)

                Select Case AppState.Editor.cmbInserts.Text

                    Case StringResources.ResolveString(1783974587)
                        ' FillInserts places this entry at index 1. At any other index the text
                        ' belongs to a user row.
                        If cmbInserts.SelectedIndex = 1 Then
                            Dim createDialog As New _Ebay_Ad_Maker.dlgCreateInsert
                            createDialog.ShowDialog()
                        Else
                            InsertSelected()
                        End If

                    Case StringResources.ResolveString(1783974156)
                        ' This entry sits at index 2, or at 1 after FillInserts removes index 1,
                        ' so any index below 3 means the fixed one.
                        If cmbInserts.SelectedIndex < 3 Then
                            Dim editDialog As New _Ebay_Ad_Maker.dlgEditInserts
                            editDialog.GetRestoreButton.Visible = False
                            If editDialog.ShowDialog() = DialogResult.OK Then FillInserts()
                        Else
                            InsertSelected()
                        End If

                    Case StringResources.ResolveString(1783986529)
                        ' The fixed tail sits at Count - 6 for this entry, Count - 4 and Count - 3
                        ' for the next two, and Count - 1 for the last. With no rows Count is 9,
                        ' so this entry is at index 3.
                        If cmbInserts.SelectedIndex = cmbInserts.Items.Count - 6 Then
                            Dim builtinsDialog As New _Ebay_Ad_Maker.dlgEditInserts
                            With builtinsDialog
                                .GetDeleteButton.Visible = False
                                .GetNameTextBox.Enabled = False
                                .Text = StringResources.ResolveString(1783986856)
                                If .ShowDialog() = DialogResult.OK Then FillInserts()
                            End With
                        Else
                            InsertSelected()
                        End If

                    Case StringResources.ResolveString(1783984072)
                        If cmbInserts.SelectedIndex = cmbInserts.Items.Count - 4 Then
                            ' Column 2 of BuiltinsTable rows 0 and 1 holds the HTML pasted for
                            ' these two entries.
                            InsertHtml(AppState.BuiltinsTable.Rows(0)(2).ToString())
                        Else
                            InsertSelected()
                        End If

                    Case StringResources.ResolveString(1783977226)
                        If cmbInserts.SelectedIndex = cmbInserts.Items.Count - 3 Then
                            InsertHtml(AppState.BuiltinsTable.Rows(1)(2).ToString())
                        Else
                            InsertSelected()
                        End If

                    Case StringResources.ResolveString(1783986828)
                        If cmbInserts.SelectedIndex = cmbInserts.Items.Count - 1 Then
                            ' Process.Start opens the resolved target through the shell.
                            Process.Start(StringResources.ResolveString(1783986928))
                        Else
                            InsertSelected()
                        End If

                End Select

            Case Else
                InsertSelected()

        End Select

        ' Focus returns to the browser and its document after every choice, including those that
        ' insert nothing.
        Editor.Focus()
        Editor.Document.Focus()

    End Sub

    ''' <summary>
    ''' DataRowCollection.Find searches the table's primary key, so the box text must equal a key
    ''' value. Find throws when the table has no primary key, and a miss inserts nothing.
    ''' </summary>
    Private Sub InsertSelected()
        Dim row As DataRow = AppState.InsertsTable.Rows.Find(cmbInserts.Text)
        If row IsNot Nothing Then InsertHtml(row(2).ToString())
    End Sub

    ''' <summary>
    ''' Uses the same paste, collapse-to-end and select sequence as tstInsertImage_Click, leaving
    ''' the caret after the inserted HTML.
    ''' </summary>
    Private Sub InsertHtml(ByVal html As String)
        Dim textRange As IHTMLTxtRange = TryCast(CallByName(CallByName(Editor.Document.DomDocument, StringResources.ResolveString(1783972912), CallType.Get), StringResources.ResolveString(1783972896), CallType.Get), IHTMLTxtRange)
        ' A selected control gives no text range, and nothing is pasted.
        If textRange Is Nothing Then Exit Sub
        textRange.pasteHTML(html)
        textRange.collapse(False)
        textRange.select()
    End Sub

#End Region

#Region " Backgrounds / Properties "

    ''' <summary>
    ''' Passes the source of AppState.Editor's browser rather than Me's. With more than one
    ''' HtmlEditor, the dialog therefore sees the shared one.
    ''' </summary>
    Private Sub btnSetBackgrounds_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSetBackgrounds.Click
        Dim backgroundsDialog As New _Ebay_Ad_Maker.dlgCustomizeBackgrounds
        backgroundsDialog._htmlContent = AppState.Editor.Editor.DocumentText
        backgroundsDialog.ShowDialog()
    End Sub

    ''' <summary>
    ''' Acts only on a selected element. Markup starting with one resolved prefix opens the image
    ''' dialog, and an id starting with another opens dlgBox; any other element, or a text
    ''' selection, does nothing.
    ''' </summary>
    Private Sub PropertiesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PropertiesToolStripMenuItem.Click

        If Editor.GetSelectionKind() = RichTextBrowser.SelectionKind.Control Then

            Dim selection As IHTMLSelectionObject = CType(Editor.Document.DomDocument, IHTMLDocument2).selection
            Dim controlRange As IHTMLControlRange = CType(selection.createRange(), IHTMLControlRange)

            If controlRange.commonParentElement().outerHTML.ToLower().StartsWith(StringResources.ResolveString(1783986597)) Then

                Dim imageDialog As New _Ebay_Ad_Maker.dlgInsertImage
                With imageDialog
                    .ResultHtml = controlRange.commonParentElement().outerHTML
                    ' The result is compared with None rather than OK. ResultHtml starts as the
                    ' element's own markup, so a dialog that leaves it unchanged writes the same
                    ' markup back.
                    If .ShowDialog() <> DialogResult.None Then
                        controlRange.commonParentElement().outerHTML = .ResultHtml
                        .Close()
                    End If
                End With

            ElseIf If(controlRange.commonParentElement().id, String.Empty).StartsWith(StringResources.ResolveString(1783986740)) Then ' TextArea

                ' The If() turns a Nothing id into an empty string, so the StartsWith test above
                ' cannot fail on it. dlgBox receives the id and outer markup, and on OK its
                ' _templateText replaces the element.
                Dim box As New _Ebay_Ad_Maker.dlgBox
                With box
                    ._sourceTag = controlRange.commonParentElement().id
                    ._templateText = controlRange.commonParentElement().outerHTML
                    If .ShowDialog() = DialogResult.OK Then
                        controlRange.commonParentElement().outerHTML = ._templateText
                        .Close()
                    End If
                End With

            End If

        End If

    End Sub

#End Region

#Region " Verify Bad HTML "

    ''' <summary>
    ''' Worked example: values 1, 2 and 4 after the marker give usedNumbers {0, 1, 2, 4}, so the
    ''' loop tests 1 to 4 and returns 3. Values 1 and 2 give {0, 1, 2} and return 3, and content
    ''' with no marker returns 1.
    ''' </summary>
    Private Function FindUnusedIndex(ByVal content As String, ByVal propertyName As String) As Integer

        Dim marker As String = StringResources.ResolveString(1783986732) & propertyName
        ' The seed 0 makes the list one entry longer than the number of found values, so 1 to
        ' usedNumbers.Count always holds a free number and the loop returns from inside.
        Dim usedNumbers As New List(Of Integer) From {0}
        Dim position As Integer = 0

        Do
            ' InStr is 1-based and returns 0 when no match is left, which ends the scan. Starting
            ' at position + 1 skips the match just found.
            position = InStr(position + 1, content, marker)

            If position > 0 Then
                ' The value starts propertyName.Length characters past the next first resolved
                ' delimiter after the match, and runs to the next second resolved delimiter. CInt
                ' throws if the trimmed text is not a number.
                Dim valueStart = InStr(position, content, StringResources.ResolveString(1783986030)) + propertyName.Length
                Dim valueText = content.Substring(valueStart, InStr(position, content, StringResources.ResolveString(1783975786)) - valueStart)
                Dim number = CInt(valueText.Trim(""""c))
                usedNumbers.Add(number)
            Else
                Exit Do
            End If
        Loop

        For i As Integer = 1 To usedNumbers.Count
            If Not usedNumbers.Contains(i) Then
                Return i
            End If
        Next i

        Return 1

    End Function

#End Region

#Region " Properties Button "

    ''' <summary>
    ''' Takes the same path as the menu item, through PerformClick.
    ''' </summary>
    Private Sub btnProperties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProperties.Click
        PropertiesToolStripMenuItem.PerformClick()
    End Sub

#End Region

    ''' <summary>
    ''' These accessors hand the browser and the designer containers to other code.
    ''' </summary>
    Friend Function GetEditor() As RichTextBrowser
        Return Editor
    End Function

    Friend Function GetEditorContainer() As ToolStripContainer
        Return ToolStripContainer1
    End Function

    Friend Function GetEditorPanel() As ComponentFactory.Krypton.Toolkit.KryptonPanel
        Return KryptonPanel1
    End Function

    Friend Function GetEditContextMenu() As ContextMenuStrip
        Return ContextMenuStrip1
    End Function

End Class

''' <summary>
''' Declaration order gives the values 0 to 4. GetSelectionType maps the document's reported state
''' onto them.
''' </summary>
Public Enum SelectionType
    UnorderedList
    OrderedList
    Indent
    Paragraph
    Normal
End Enum
