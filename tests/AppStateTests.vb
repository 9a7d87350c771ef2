Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Calls that are expected to show an error message run inside a ModalCloser, and the tests then
''' count its Messages.
''' </summary>
Public Class AppStateTests

    ''' <summary>
    ''' Looks up a string by its numeric id through StringResources, so the inputs are built from
    ''' the same resource text that AppState works with rather than from literal copies.
    ''' </summary>
    Private Shared Function R(ByVal id As Integer) As String
        Return StringResources.ResolveString(id)
    End Function

    <Fact>
    Public Sub ColorFromHtml_ParsesHtmlColours_AndGivesBlackForNonsense()
        ' Colours are compared by ToArgb here because Color equality also compares the name and
        ' known-colour state, and a parsed colour need not match FromArgb in those.
        Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), AppState.ColorFromHtml("#FF0000").ToArgb())
        Assert.Equal("#12AB34", AppState.ColorToHtml(AppState.ColorFromHtml("#12AB34")))
        ' This one uses plain equality, so the nonsense case must give the Color.Black member
        ' itself, not just any colour with black's values.
        Assert.Equal(Color.Black, AppState.ColorFromHtml("no colour"))
    End Sub

    <Fact>
    Public Sub TryWriteText_Overwrites_AndReadAllTextReadsItBack()
        Using dir As New TempAppDirectory()
            Dim file As String = Path.Combine(dir.Path, "page.htm")
            ' The first text is 10 characters and the second 6, so reading back exactly "second"
            ' shows the file is truncated and no tail of the first write is left.
            Assert.True(AppState.TryWriteText("first text", file))
            Assert.True(AppState.TryWriteText("second", file))
            Assert.Equal("second", AppState.ReadAllText(file))
        End Using
    End Sub

    <Fact>
    Public Sub ReadAllTextAndTryWriteText_ShowAMessageAndGiveEmptyOrFalse_OnErrors()
        Using dir As New TempAppDirectory(), closer As New ModalCloser()
            ' The folder "nofolder" is never created, so reading and writing the path both fail.
            Dim missing As String = Path.Combine(dir.Path, "nofolder", "page.htm")
            Assert.Equal(String.Empty, AppState.ReadAllText(missing))
            Assert.False(AppState.TryWriteText("text", missing))
            ' Each failing call shows one message; index 1 is the second message, which comes from
            ' the write, so the read's message must come first.
            Assert.Equal(2, closer.Messages.Count)
            Assert.Equal("Error Writing File.", closer.Messages(1))
        End Using
    End Sub

    ' A small web server: /page answers "hello", /moved redirects to /page, /gone redirects to an
    ' error page under temp/error, anything else is 404.
    Private Shared Sub WithServer(ByVal test As Action(Of String))
        ' Port 0 lets the system pick a free port; the probe is stopped right away so that
        ' HttpListener can bind the same port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' The prefix host has to match the host that requests use, so both use the literal
        ' loopback address.
        Dim root As String = "http://127.0.0.1:" & port & "/"
        Dim listener As New HttpListener()
        listener.Prefixes.Add(root)
        listener.Start()
        Dim server As New Thread(
            Sub()
                Try
                    Do
                        ' GetContext blocks until the next request; once the listener is closed it
                        ' throws, and the Catch below ends the thread.
                        Dim ctx As HttpListenerContext = listener.GetContext()
                        ' Redirects and 404s send this empty body, so every branch still writes a
                        ' complete response.
                        Dim body As Byte() = New Byte() {}
                        Select Case ctx.Request.Url.AbsolutePath
                            ' The error page itself answers with status 200, so a client following
                            ' the redirect from /gone sees success and must judge by where it was
                            ' sent.
                            Case "/page", "/temp/error.htm"
                                body = Text.Encoding.ASCII.GetBytes("hello")
                            Case "/moved"
                                ctx.Response.Redirect(root & "page")
                            Case "/gone"
                                ctx.Response.Redirect(root & "temp/error.htm")
                            Case Else
                                ctx.Response.StatusCode = 404
                        End Select
                        ' The length is set before anything is written, so even an empty response
                        ' has a known size; Close then ends it and frees the connection.
                        ctx.Response.ContentLength64 = body.Length
                        ctx.Response.OutputStream.Write(body, 0, body.Length)
                        ctx.Response.Close()
                    Loop
                Catch
                    ' The listener was stopped.
                End Try
            End Sub) With {.IsBackground = True}
        ' The thread is a background thread, so a server still blocked in GetContext cannot keep
        ' the test process alive.
        server.Start()
        Try
            test(root)
        Finally
            ' Closing the listener in Finally stops the server even when an assertion in the test
            ' fails.
            listener.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DownloadText_GivesThePage_OrEmptyForAMissingOne()
        WithServer(Sub(root)
                       Assert.Equal("hello", AppState.DownloadText(root & "page"))
                       ' /missing falls through to the 404 branch, and DownloadText gives an empty
                       ' string for it instead of throwing.
                       Assert.Equal(String.Empty, AppState.DownloadText(root & "missing"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub IsUrlReachable_FollowsTheRules()
        ' Four probes of one server: each response must be closed, as only two connections per
        ' host are allowed and a third would wait out the 50 second timeout.
        Dim closedPort As String = Nothing
        WithServer(Sub(root)
                       ' The address is kept so that after WithServer returns, when nothing is
                       ' listening any more, the same port can be probed again.
                       closedPort = root
                       Assert.True(AppState.IsUrlReachable(root & "page"))
                       Assert.False(AppState.IsUrlReachable(root & "missing"))
                       ' A redirect to the error page counts as missing, any other as reachable.
                       Assert.False(AppState.IsUrlReachable(root & "gone"))
                       ' /moved redirects to /page, which answers 200, so this redirect counts as
                       ' reachable.
                       Assert.True(AppState.IsUrlReachable(root & "moved"))
                   End Sub)
        ' The listener is closed by now, so the connection is refused, and IsUrlReachable must
        ' give False rather than throw.
        Assert.False(AppState.IsUrlReachable(closedPort & "page"))
    End Sub

    <Fact>
    Public Sub CleanHtml_GivesWellFormedXhtml_WithoutTheHiddenMarker()
        ' The markup leaves p and b open and gives br and img no closing tag, and a resource
        ' string is placed between "one" and the br.
        Dim messy As String = "<html><body><p>one" & R(1783986174) & "<br><b>two<p>three<img src=x.png></body>"
        Dim clean As String = AppState.CleanHtml(messy)
        ' A null XmlResolver keeps a DOCTYPE in the output from fetching its DTD.
        Dim doc As New Xml.XmlDocument() With {.XmlResolver = Nothing}
        ' LoadXml throws on anything that is not well-formed XML, so this line is the real
        ' well-formedness check.
        doc.LoadXml(clean)
        Assert.Equal("html", doc.DocumentElement.LocalName)
        ' Line feeds are removed from the text, and "onetwo" must remain: the inserted string has
        ' to be gone and the br adds no text.
        Assert.Contains("onetwo", doc.DocumentElement.InnerText.Replace(vbLf, ""))
        Assert.DoesNotContain(R(1783986174), clean)
    End Sub

    <Theory>
    <InlineData("example.com/", True)>
    <InlineData("https://www.example.co.uk", True)>
    <InlineData("example.com/page", False)>
    <InlineData("EXAMPLE.COM", False)>
    Public Sub MatchesPattern_FollowsTheExamplesInItsComment(ByVal url As String, ByVal expected As Boolean)
        ' In these cases, a bare domain with a trailing slash and a scheme-plus-www domain with a
        ' two-part ending pass; a domain with a path fails, and so does one in capitals.
        Assert.Equal(expected, AppState.IsValidUrl(url))
    End Sub

    <Fact>
    Public Sub ExtractQuotedValue_TakesTheQuotedValueAfterTheMarkers_OrShowsAnError()
        Dim page As String = "head " & R(1783974467) & " x " & R(1783986030) & """value""" & R(1783975786) & " tail"
        ' The expected value is the quoted text right after the second marker, ending where the
        ' third marker starts.
        Assert.Equal("value", AppState.ExtractQuotedValue(page))
        Using closer As New ModalCloser()
            ' With none of the markers present, the result is empty and exactly one message is
            ' shown.
            Assert.Equal(String.Empty, AppState.ExtractQuotedValue("no markers here"))
            Assert.Equal(1, closer.Messages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub TakeValue_ReturnsTheValue_AndReplacesItsPrefixedCopy()
        ' The code skips one character after the first delimiter (the real delimiter is one
        ' character), so with the digit stand-ins the value starts with the delimiter's tail.
        Dim value As String = R(1783975786).Substring(1) & "abc"
        Dim title As String = R(1783984260) & "=" & R(1783975786) & "abc" & R(1783975786) & ";" & R(1783975392) & value & ";"
        ' TakeValue changes its argument: the marker R(1783975392) together with the value after
        ' it is replaced by R(1783984311), while the part before the semicolon stays as it was.
        Assert.Equal(value, AppState.TakeValue(title))
        Assert.Equal(R(1783984260) & "=" & R(1783975786) & "abc" & R(1783975786) & ";" & R(1783984311) & ";", title)

        Dim plain As String = "no marker"
        Assert.Equal(String.Empty, AppState.TakeValue(plain))
        ' Without the marker no message is expected and the string is left unchanged.
        Assert.Equal("no marker", plain)
        Using closer As New ModalCloser()
            Dim unclosed As String = R(1783984260) & " without any delimiter"
            Assert.Equal(String.Empty, AppState.TakeValue(unclosed))
            ' The marker is present but no delimiter follows it, which gives an empty result and
            ' one message.
            Assert.Equal(1, closer.Messages.Count)
        End Using
    End Sub

    <Theory>
    <InlineData(1783975786)>
    <InlineData(1783974964)>
    Public Sub TakeQuotedValue_ReturnsTheC1Cell_AndPutsInTheTemplateTitle(ByVal terminator As Integer)
        ' The tag is upper case and the item also appears later in a p element, so the cell is
        ' found regardless of case and every copy of the item is replaced.
        Dim title As String = "<TD id=""c1""> ""My Item""" & R(terminator) & "</td><p>My Item</p>"
        Assert.Equal("My Item", AppState.TakeQuotedValue(title))
        Assert.Equal("<TD id=""c1""> ""Template Title""" & R(terminator) & "</td><p>Template Title</p>", title)
    End Sub

    <Fact>
    Public Sub TakeQuotedValue_GivesEmpty_WithoutACell_OrWithAnErrorMessage()
        Dim plain As String = "<td id=""c3"">x" & R(1783975786)
        ' Only a cell with id c1 counts, so a c3 cell gives an empty result with no message.
        Assert.Equal(String.Empty, AppState.TakeQuotedValue(plain))
        Using closer As New ModalCloser()
            Dim unclosed As String = "<td id=""c1"">no end"
            Assert.Equal(String.Empty, AppState.TakeQuotedValue(unclosed))
            ' When the closing quote and terminator are missing, the title is left unchanged.
            Assert.Equal("<td id=""c1"">no end", unclosed)
            Assert.Equal(1, closer.Messages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub TakeValueOrDefault_ReturnsTheC2Cell_AndPutsInTheTemplateType()
        ' The id is written as C2 in upper case, and both the quoted cell value and the later copy
        ' become "Template Type".
        Dim title As String = "<td id=""C2"">""Auction""" & R(1783975786) & " Auction"
        Assert.Equal("Auction", AppState.TakeValueOrDefault(title))
        Assert.Equal("<td id=""C2"">""Template Type""" & R(1783975786) & " Template Type", title)
    End Sub

    <Fact>
    Public Sub TakeValueOrDefault_GivesFromBrowser_ForAnEmptyMarker_NoCell_OrAnError()
        ' The c2 cell has R(1783984351) followed by an empty quoted value, so the default is
        ' returned and that pair is replaced by R(1783984369).
        Dim empty As String = "<td id=""c2"">x" & R(1783975786) & R(1783984351) & """"""
        Assert.Equal("from Browser", AppState.TakeValueOrDefault(empty))
        Assert.Equal("<td id=""c2"">x" & R(1783975786) & R(1783984369), empty)

        Dim plain As String = "<td id=""c1"">x" & R(1783975786)
        Assert.Equal("from Browser", AppState.TakeValueOrDefault(plain))
        ' A c1 cell is not the one looked for, so the default comes back and the title keeps its
        ' text.
        Assert.Equal("<td id=""c1"">x" & R(1783975786), plain)
        Using closer As New ModalCloser()
            Dim unclosed As String = "<td id=""c2"">no end"
            Assert.Equal("from Browser", AppState.TakeValueOrDefault(unclosed))
            Assert.Equal(1, closer.Messages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub HasVerticalScrollBar_IsTrueOnlyForAGridTallerThanItsWindow()
        ' The two grids are docked side by side at 140 pixels each inside a form 200 pixels high,
        ' so 100 rows overflow the left grid while the right one has none.
        Using form As New Form() With {.Size = New Size(300, 200)}
            Dim full As New DataGridView() With {.Dock = DockStyle.Left, .Width = 140}
            Dim empty As New DataGridView() With {.Dock = DockStyle.Right, .Width = 140}
            full.Columns.Add("a", "a")
            empty.Columns.Add("a", "a")
            full.Rows.Add(100)
            form.Controls.AddRange(New Control() {full, empty})
            ' Showing the form and pumping messages creates the handles and lays the grids out
            ' before the scroll bars are checked.
            form.Show()
            Application.DoEvents()
            Assert.True(AppState.HasVerticalScrollBar(full))
            Assert.False(AppState.HasVerticalScrollBar(empty))
        End Using
    End Sub

End Class
