' Stand-in for the Microsoft.mshtml interop assembly (MSHTML DOM interfaces): only the interfaces
' and members the program calls. There is no COM and no MSHTML engine here, so nothing implements
' them; casting the WebBrowser's DOM object to them yields Nothing.
Namespace mshtml

    Public Interface IHTMLDocument2
        Sub write(ParamArray psarray As Object())
        Sub close()
        Property designMode As String
        ReadOnly Property selection As IHTMLSelectionObject
    End Interface

    Public Interface IHTMLSelectionObject
        Function createRange() As Object
        ReadOnly Property type As String
    End Interface

    Public Interface IHTMLTxtRange
        Sub pasteHTML(html As String)
        Sub collapse(Optional Start As Boolean = True)
        Sub [select]()
        Function execCommand(cmdID As String, Optional showUI As Boolean = False, Optional value As Object = Nothing) As Boolean
        Function parentElement() As IHTMLElement
    End Interface

    Public Interface IHTMLControlRange
        Function commonParentElement() As IHTMLElement
        Function execCommand(cmdID As String, Optional showUI As Boolean = False, Optional value As Object = Nothing) As Boolean
    End Interface

    Public Interface IHTMLElement
        ReadOnly Property tagName As String
        Property id As String
        Property outerHTML As String
        ReadOnly Property parentElement As IHTMLElement
    End Interface

    Public Interface IHTMLAnchorElement
        Property href As String
        Property target As String
    End Interface

End Namespace
