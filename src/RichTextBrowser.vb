Imports mshtml

Partial Public NotInheritable Class HtmlEditor

    ''' <summary>
    ''' The editor's WebBrowser. It reads the selection kind from the MSHTML document and keeps the
    ''' tool bar of its OwnerEditor in step with the caret. Where the browser has no MSHTML
    ''' document, the casts give Nothing and these members leave the tool bar as it is.
    ''' </summary>
    Friend Class RichTextBrowser
        Inherits WebBrowser

        Friend Enum SelectionKind
            None
            Text
            Control
        End Enum

        ' The editor whose tool bar follows this browser
        Friend OwnerEditor As HtmlEditor
        Private _hookedDocument As HtmlDocument

        Friend Function GetSelectionKind() As SelectionKind
            If OwnerEditor._domDocument Is Nothing Then Return SelectionKind.None
            Select Case OwnerEditor._domDocument.selection.type
                Case "Text"
                    Return SelectionKind.Text
                Case "Control"
                    Return SelectionKind.Control
            End Select
            Return SelectionKind.None
        End Function

        ''' <summary>
        ''' Hooks the current document, and every document loaded later, so that the tool bar
        ''' follows the caret.
        ''' </summary>
        Friend Sub AttachDocumentEvent()
            RemoveHandler DocumentCompleted, AddressOf HandleDocumentCompleted
            AddHandler DocumentCompleted, AddressOf HandleDocumentCompleted
            SyncDocument()
        End Sub

        Private Sub HandleDocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)
            SyncDocument()
            RefreshToolbar()
        End Sub

        ''' <summary>
        ''' After a write or a load, points the editor's document object at the browser's document
        ''' and moves the caret hooks onto it.
        ''' </summary>
        Friend Sub SyncDocument()
            If Document Is Nothing Then Return
            OwnerEditor._domDocument = TryCast(Document.DomDocument, IHTMLDocument2)
            If _hookedDocument IsNot Nothing Then
                _hookedDocument.DetachEventHandler("onmouseup", AddressOf OnCaretMoved)
                _hookedDocument.DetachEventHandler("onkeyup", AddressOf OnCaretMoved)
            End If
            _hookedDocument = Document
            _hookedDocument.AttachEventHandler("onmouseup", AddressOf OnCaretMoved)
            _hookedDocument.AttachEventHandler("onkeyup", AddressOf OnCaretMoved)
        End Sub

        Private Sub OnCaretMoved(ByVal sender As Object, ByVal e As EventArgs)
            RefreshToolbar()
        End Sub

        ''' <summary>
        ''' Sets the tool bar from the document's state at the caret.
        ''' </summary>
        Friend Sub RefreshToolbar()
            If OwnerEditor._domDocument Is Nothing Then Return
            With OwnerEditor
                .SyncFontNameSelection()
                .SyncFontSizeSelection()
                .tstBold.Checked = .IsBold()
                .tstItalic.Checked = .IsItalic()
                .tstUnderline.Checked = .IsUnderline()
                .tstStrikeThrough.Checked = .IsStrikeThrough()
                .tstJustifyLeft.Checked = .IsJustifyLeft()
                .tstJustifyCenter.Checked = .IsJustifyCenter()
                .tstJustifyRight.Checked = .IsJustifyRight()
                .tstOrderedList.Checked = .IsOrderedList()
                .tstUnorderedList.Checked = .IsUnorderedList()
                .tstCut.Enabled = .IsCutEnabled()
                .tstCopy.Enabled = .IsCopyEnabled()
                .tstPaste.Enabled = .IsPasteEnabled()
                .tstDelete.Enabled = .IsDeleteEnabled()
                .tstUndo.Enabled = .IsUndoEnabled()
                .tstRedo.Enabled = .IsRedoEnabled()
                ' Inside a link the link button edits it, as after tstLink_Click; elsewhere it
                ' makes a new one, as after tstUnlink_Click.
                .tstUnlink.Enabled = .IsUnlinkEnabled()
                If .tstUnlink.Enabled Then
                    .tstLink.Image = ResourceImages.GetBitmap30()
                    .tstLink.ToolTipText = StringResources.ResolveString(1783972946)
                Else
                    .tstLink.Image = ResourceImages.GetBitmap26()
                    .tstLink.ToolTipText = StringResources.ResolveString(1783972933)
                End If
            End With
        End Sub

    End Class

End Class
