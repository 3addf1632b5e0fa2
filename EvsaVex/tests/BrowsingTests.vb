Imports System.Net
Imports System.Threading

''' <summary>Pages served on 127.0.0.1 for the tests that need http.</summary>
Friend Module Web
    ''' <summary>
    ''' Pages to serve, keyed by the request path: content type, body, and a Content-Disposition
    ''' value or Nothing. Serve writes it on the test's thread and the listener thread reads it, so
    ''' every access locks on it.
    ''' </summary>
    Private ReadOnly served As New Dictionary(Of String, Tuple(Of String, Byte(), String))
    ''' <summary>
    ''' Module fields start in the order written, so served already exists when Listen starts the
    ''' thread that reads it.
    ''' </summary>
    Private ReadOnly port As Integer = Listen()

    ''' <summary>Serves the body at this path and returns its address.</summary>
    Function Serve(ByVal path As String, ByVal type As String, ByVal body As Byte(), Optional ByVal disposition As String = Nothing) As String
        ' A second Serve with the same path replaces the earlier page.
        SyncLock served
            served(path) = Tuple.Create(type, body, disposition)
        End SyncLock
        Return "http://127.0.0.1:" & port & path
    End Function

    ''' <summary>Requests for http://host/ (port 80) reach this server from now on, as if it ran there.</summary>
    Sub Resolve(ByVal host As String)
        ' RegisterPrefix only redirects requests made through WebRequest.Create in this process.
        WebRequest.RegisterPrefix("http://" & host & "/", New Here())
    End Sub

    Private Class Here
        Implements IWebRequestCreate
        Public Function Create(ByVal uri As Uri) As WebRequest Implements IWebRequestCreate.Create
            Return WebRequest.CreateDefault(New Uri("http://127.0.0.1:" & port & uri.PathAndQuery))
        End Function
    End Class

    ''' <summary>
    ''' Binding a TcpListener to port 0 lets the system pick an unused loopback port. That port is
    ''' read and released, and the HttpListener is then opened on it.
    ''' </summary>
    Private Function Listen() As Integer
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim free As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & free & "/")
        listener.Start()
        ' Serves one request per pass, for the whole run; GetContext blocks until a request comes.
        Dim loop_ As New Thread(Sub()
                                    Do
                                        Dim context As HttpListenerContext = listener.GetContext()
                                        Dim page As Tuple(Of String, Byte(), String) = Nothing
                                        SyncLock served
                                            ' The lookup uses only the path, so a query string
                                            ' does not change which page is served.
                                            served.TryGetValue(context.Request.Url.AbsolutePath, page)
                                        End SyncLock
                                        ' A path that was never served gets an empty 404.
                                        If page Is Nothing Then
                                            context.Response.StatusCode = 404
                                        Else
                                            context.Response.ContentType = page.Item1
                                            ' The header is sent only when a disposition was
                                            ' given, so that a served file can be marked as an
                                            ' attachment.
                                            If page.Item3 IsNot Nothing Then context.Response.AddHeader("Content-Disposition", page.Item3)
                                            context.Response.OutputStream.Write(page.Item2, 0, page.Item2.Length)
                                        End If
                                        ' Closing the response ends the body, so the client stops
                                        ' waiting for more.
                                        context.Response.Close()
                                    Loop
                                End Sub)
        ' As a background thread, the loop does not keep the test process alive after the tests
        ' end.
        loop_.IsBackground = True
        loop_.Start()
        Return free
    End Function
End Module

''' <summary>Browsing, through Form1's own handlers on the Gecko stand-in.</summary>
Public Class BrowsingTests

    ''' <summary>
    ''' PointAt is called first, so the element is what the mouse handlers find under the pointer.
    ''' The protected OnMouseDown and OnMouseUp are then raised at (5,5) as one click, and Form1's
    ''' handlers run as they would for a real click.
    ''' </summary>
    Private Shared Sub Click(ByVal browser As Gecko.GeckoWebBrowser, ByVal element As Gecko.GeckoHtmlElement, ByVal button As MouseButtons)
        browser.PointAt(element)
        Raise(browser, "OnMouseDown", New MouseEventArgs(button, 1, 5, 5, 0))
        Raise(browser, "OnMouseUp", New MouseEventArgs(button, 1, 5, 5, 0))
    End Sub

    ''' <summary>
    ''' Takes the first element with this tag in the selected tab's document.
    ''' </summary>
    Private Shared Function Element(ByVal tag As String) As Gecko.GeckoHtmlElement
        Return Browser().Document.GetElementsByTagName(tag)(0)
    End Function

    ''' <summary>
    ''' Gives the most recently opened window with this caption; LINQ's Last throws when no window
    ''' matches.
    ''' </summary>
    Private Shared Function NewestForm(ByVal text As String) As Form
        Return Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Text = text)
    End Function

    <Fact>
    Public Sub AddressBoxLoadsThePageInTheCurrentTab()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   Dim kittens As String = Page("Kittens")
                   AddressBox.Text = kittens
                   ' Calls the key handler directly, so Enter acts as it would when typed.
                   main.ToolStripComboBox1_KeyDown(AddressBox, New KeyEventArgs(Keys.Enter))
                   Assert.Equal(New Uri(kittens), Browser().Url)
                   Assert.True(WaitFor(Function() main.Text = "Kittens - EvsaVex" AndAlso AddressBox.Text = New Uri(kittens).AbsoluteUri))
                   Assert.Equal("Kittens", main.TabControl1.SelectedTab.Text)

                   AddressBox.Text = Page("Puppies")
                   ' This button loads the address box's text, the same as Enter.
                   main.ToolStripButton20.PerformClick()
                   Assert.Equal("Puppies", Browser().DocumentTitle)

                   ' An internal about: address gives the built-in credits page.
                   AddressBox.Text = "about:browselorerCredits"
                   main.ToolStripComboBox1_KeyDown(AddressBox, New KeyEventArgs(Keys.Enter))
                   Assert.Equal("EvsaVex Credits", Browser().DocumentTitle)

                   ' An address typed without a scheme but with a port is taken as http.
                   AddressBox.Text = Serve("/typed.html", "text/html", Text.Encoding.UTF8.GetBytes("<title>Typed</title>" & vbLf)).Substring("http://".Length)
                   main.ToolStripComboBox1_KeyDown(AddressBox, New KeyEventArgs(Keys.Enter))
                   Assert.Equal("Typed", Browser().DocumentTitle)
               End Sub)
    End Sub

    <Fact>
    Public Sub AltEnterAndInsertAddDotCom()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   main.Timer2.Enabled = False
                   AddressBox.Text = "example"
                   main.ToolStripComboBox1_KeyDown(AddressBox, New KeyEventArgs(Keys.Enter Or Keys.Alt))
                   Assert.Equal("example.com", AddressBox.Text)
                   Assert.Equal("http://example.com", Browser().Document.Uri)
                   main.Timer2.Enabled = False
                   AddressBox.Text = "sample"
                   ' Insert adds ".com" and loads the page the same way.
                   main.ToolStripComboBox1_KeyDown(AddressBox, New KeyEventArgs(Keys.Insert))
                   Assert.Equal("http://sample.com", Browser().Document.Uri)
               End Sub)
    End Sub

    <Fact>
    Public Sub SearchPutsTheTextBetweenTheEngineParts()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   main.ToolStripTextBox3.Text = "cats & dogs"
                   main.ToolStripButton21.PerformClick()
                   ' The text is escaped before it goes between the engine's parts: a space
                   ' becomes %20 and "&" becomes %26, so "cats & dogs" becomes cats%20%26%20dogs.
                   Assert.Equal("http://www.google.com/search?q=cats%20%26%20dogs&ie=utf-8&oe=utf-8&aq=t", Browser().Document.Uri)
                   ' A search loads SE1 & text & SE2. With the temp folder plus "/" and ".html",
                   ' searching for a page's file name without its extension loads that page:
                   ' "/tmp/" + "evsavex-abc" + ".html".
                   Saved.SE1 = Path.GetDirectoryName(Page("x")) & "/"
                   Saved.SE2 = ".html"
                   Dim found As String = Page("Found it")
                   ' Enter in the Tools menu's search box searches for that box's text.
                   main.ToolStripTextBox1.Text = Path.GetFileNameWithoutExtension(found)
                   Raise(main.ToolStripTextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Assert.Equal("Found it", Browser().DocumentTitle)

                   Forms.Settings.Show()
                   ' Clicking Label5 on the settings window picks the Yahoo engine. Label9 then
                   ' shows its name, and later searches use the p= parameter with no suffix.
                   Raise(Forms.Settings.Label5, "OnClick", EventArgs.Empty)
                   Assert.True(WaitFor(Function() Forms.Settings.Label9.Text = "Yahoo Web Search"))
                   main.ToolStripButton21.PerformClick()
                   Assert.Equal("http://search.yahoo.com/search?p=cats%20%26%20dogs", Browser().Document.Uri)
               End Sub)
    End Sub

    <Fact>
    Public Sub BackForwardRefreshAndHome()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   Dim first As String = Page("First"), second As String = Page("Second")
                   Browser().Navigate(first)
                   Browser().Navigate(second)
                   ' After two loads Back (button 15) is on and Forward (button 16) is off.
                   Assert.True(WaitFor(Function() main.ToolStripButton15.Enabled AndAlso Not main.ToolStripButton16.Enabled))
                   main.ToolStripButton15.PerformClick()
                   Assert.Equal("First", Browser().DocumentTitle)
                   Assert.True(WaitFor(Function() main.ToolStripButton16.Enabled))
                   main.ForwardToolStripMenuItem2.PerformClick()
                   Assert.Equal("Second", Browser().DocumentTitle)
                   ' The file on disk is rewritten before Refresh. The new title shows that
                   ' Refresh loads the page again and does not reuse the old copy.
                   IO.File.WriteAllText(second, "<title>Second again</title>" & vbLf)
                   main.ToolStripButton17.PerformClick()
                   Assert.Equal("Second again", Browser().DocumentTitle)
                   ' Second is the newest history entry, so there is nothing to go forward to.
                   Assert.False(Browser().CanGoForward)
                   ' Home loads the HomePage that ResetSettings set to a page titled "Home".
                   main.ToolStripButton19.PerformClick()
                   Assert.Equal("Home", Browser().DocumentTitle)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewTabIsBlankOrHomeAndClosingKeepsTheLastTab()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   main.ToolStripButton22.PerformClick()
                   ' The toolbar button adds a tab and selects it; with default settings the new
                   ' tab is blank.
                   Assert.Equal(2, main.TabControl1.TabCount)
                   Assert.Equal("about:blank", Browser().Document.Uri)
                   Saved.NewTabBlank = False
                   main.NewToolStripMenuItem1.PerformClick()
                   Assert.Equal(3, main.TabControl1.TabCount)
                   ' The third tab's browser is found by index, since Browser() only sees the
                   ' selected tab.
                   Assert.Equal("Home", CType(main.TabControl1.TabPages(2).Controls(0), Gecko.GeckoWebBrowser).DocumentTitle)
                   main.ToolStripButton23.PerformClick()
                   main.CloseToolStripMenuItem1.PerformClick()
                   Assert.Equal(1, main.TabControl1.TabCount)
                   ' Closing is refused when only one tab is left.
                   main.ToolStripButton23.PerformClick()
                   Assert.Equal(1, main.TabControl1.TabCount)
               End Sub)
    End Sub

    ' The toolbar, the menu and the tab's close box each close a tab whose page holds the focus,
    ' as it does after Enter in the address box, and the program goes on with the first tab.
    <Fact>
    Public Sub EachCloseClosesTheTabThatHoldsTheFocus()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   ' Each pass opens a second tab, loads a page into it from the address box, and
                   ' then closes it in one of the three ways.
                   For Each close As Action In {Sub() main.ToolStripButton23.PerformClick(), Sub() main.CloseToolStripMenuItem1.PerformClick(),
                                                Sub() main.imgClick(main.Controls.Find("cloz1", True)(0), EventArgs.Empty)}
                       main.ToolStripButton22.PerformClick()
                       AddressBox.Text = Page("Second")
                       main.ToolStripComboBox1_KeyDown(AddressBox, New KeyEventArgs(Keys.Enter))
                       close()
                       ' Pump lets the message loop run, so work left over from the close is done
                       ' before the counts are checked.
                       Pump()
                       Assert.Equal(1, main.TabControl1.TabCount)
                       Assert.Equal("Home", Browser().DocumentTitle)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub PagesOpenLinksAndNewWindowsInNewTabs()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   Dim target As String = Page("Target")
                   ' The first link holds the full file URI and the second holds only its path,
                   ' which is a link from the site's root.
                   Browser().Navigate(Page("Links", "<a href=""" & New Uri(target).AbsoluteUri & """>go</a> <a href=""" & New Uri(target).AbsolutePath & """>root</a>"))
                   ' Holds the first tab's browser, since Browser() follows the selected tab once
                   ' new tabs open.
                   Dim home = Browser()

                   home.RequestNewWindow(Page("Popup"))
                   Assert.Equal(2, main.TabControl1.TabCount)
                   Assert.Equal("Popup", CType(main.TabControl1.TabPages(1).Controls(0), Gecko.GeckoWebBrowser).DocumentTitle)

                   Click(home, home.Document.GetElementsByTagName("a")(0), MouseButtons.Middle)
                   ' A middle click opens the link in a new tab: the count goes from 2 to 3.
                   Assert.Equal(3, main.TabControl1.TabCount)
                   Assert.Equal("Target", CType(main.TabControl1.TabPages(2).Controls(0), Gecko.GeckoWebBrowser).DocumentTitle)

                   Click(home, home.Document.GetElementsByTagName("a")(0), MouseButtons.Left)
                   ' A left click does not add a tab.
                   Assert.Equal(3, main.TabControl1.TabCount)

                   ' The clipboard is set before the menu command and checked after it, so opening
                   ' the link in a new tab must leave the clipboard as it was.
                   Clipboard.SetText("kept")
                   ' Acts on the link last pointed at, which here is the first link.
                   main.OpenLinkInNewTabToolStripMenuItem.PerformClick()
                   Assert.Equal(4, main.TabControl1.TabCount)
                   Assert.Equal("Target", CType(main.TabControl1.TabPages(3).Controls(0), Gecko.GeckoWebBrowser).DocumentTitle)
                   Assert.Equal("kept", Clipboard.GetText())

                   ' A link from the site's root opens that page, not one below the current folder.
                   Click(home, home.Document.GetElementsByTagName("a")(1), MouseButtons.Middle)
                   Assert.Equal("Target", CType(main.TabControl1.TabPages(4).Controls(0), Gecko.GeckoWebBrowser).DocumentTitle)

                   ' A tab opened after the first goes by its own button, not by the first tab's last one.
                   main.ToolStripButton22.PerformClick()
                   Dim later = Browser()
                   later.Navigate(home.Url.AbsoluteUri)
                   ' The left click in the first tab comes just before the middle click in the
                   ' later tab. The target in the seventh tab shows that the later tab uses its
                   ' own pointed link.
                   Click(home, home.Document.GetElementsByTagName("a")(0), MouseButtons.Left)
                   Click(later, later.Document.GetElementsByTagName("a")(0), MouseButtons.Middle)
                   Assert.Equal(7, main.TabControl1.TabCount)
                   Assert.Equal("Target", CType(main.TabControl1.TabPages(6).Controls(0), Gecko.GeckoWebBrowser).DocumentTitle)
               End Sub)
    End Sub

    <Fact>
    Public Sub EachLoadIsRecordedInHistoryOnlyWhenItIsOn()
        Ui.Run(Sub()
                   Fresh()
                   Dim recorded As String = Page("Recorded")
                   Browser().Navigate(recorded)
                   ' Each load adds its address to History and its title to HistoryN, and HistoryD
                   ' stays the same length as History.
                   Assert.Equal(New Uri(recorded).AbsoluteUri, Saved.History(Saved.History.Count - 1))
                   Assert.Equal("Recorded", Saved.HistoryN(Saved.HistoryN.Count - 1))
                   Assert.Equal(Saved.History.Count, Saved.HistoryD.Count)
                   Saved.EnHistory = False
                   Dim count As Integer = Saved.History.Count
                   Browser().Navigate(Page("Not recorded"))
                   ' With EnHistory off, a load leaves the lists as they were.
                   Assert.Equal(count, Saved.History.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub BlockedSitesAndWordsShowTheBlockPage()
        Ui.Run(Sub()
                   Fresh()
                   Saved.WordListEn = True
                   Saved.WordList.Add("forbidden")
                   Browser().Navigate(Page("A forbidden page"))
                   ' A blocked title replaces the page with the internal block page.
                   Assert.Equal("about:browselorerBlocked", Browser().Document.Uri)
                   Assert.Contains("title contains words", Browser().Document.Body.TextContent)
                   Browser().Navigate(Page("A forbiddenish page"))
                   ' "forbiddenish" is not blocked, so a listed word matches only as a whole word.
                   Assert.Equal("A forbiddenish page", Browser().DocumentTitle)

                   Saved.WebListEn = True
                   Saved.WebList.Add("127.0.0.1")
                   Browser().Navigate(Serve("/blocked.html", "text/html", Text.Encoding.UTF8.GetBytes("<title>Site</title>" & vbLf)))
                   Assert.Equal("about:browselorerBlocked", Browser().Document.Uri)
                   Assert.Contains("website that you blocked", Browser().Document.Body.TextContent)
               End Sub)
    End Sub

    <Fact>
    Public Sub PageFactFileNamesThePage()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   Browser().Navigate(Page("Facts"))
                   main.PageFactFileToolStripMenuItem3.PerformClick()
                   ' The first label on the newest "Page Fact File" window holds the page's facts.
                   Dim facts As String = All(NewestForm("Page Fact File")).OfType(Of Label)().First().Text
                   Assert.Contains("Facts", facts)
                   Assert.Contains("text/html", facts)
                   ' A page from disk has no security information.
                   Assert.Contains("No security information", facts)
                   Assert.True(All(NewestForm("Page Fact File")).OfType(Of Button)().Any(Function(b) b.Text = "Detailed History"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ViewSourceSavePageAndOpenFile()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   Browser().Navigate(Page("Source", "<p>body text</p>"))
                   main.ViewPageSourceToolStripMenuItem2.PerformClick()
                   ' View Source loads the page under a view-source: address, where the markup
                   ' shows as text.
                   Assert.StartsWith("view-source:", Browser().Document.Uri)
                   Assert.Contains("<p>body text</p>", Browser().Document.Body.TextContent)

                   Browser().Navigate(Page("Saved page"))
                   ' A unique temp path, so runs do not see each other's files.
                   Dim saved As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".html")
                   ' Queues the answer to the save dialog: the path is typed into its text box and
                   ' its Save button is clicked.
                   Answer("Save", saved)
                   main.SavePageAsToolStripMenuItem.PerformClick()
                   Assert.Contains("<title>Saved page</title>", IO.File.ReadAllText(saved))

                   Browser().Navigate("about:blank")
                   Answer("Open", saved)
                   main.OpenToolStripMenuItem.PerformClick()
                   Assert.Equal("Saved page", Browser().DocumentTitle)
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintShowsTheProjectsPrintDialog()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   main.PageSetupToolStripMenuItem.PerformClick()
                   ' Page Setup leaves the project's own PrintPromptingService registered under
                   ' the printing prompt contract.
                   Assert.IsType(Of Gecko.PrintPromptingService)(Gecko.Xpcom.GetService(Of Gecko.nsIPrintingPromptService)(Gecko.PrintPromptingServiceFactory.ContractID))
                   Answer("OK")
                   main.PrintToolStripMenuItem1.PerformClick()
                   ' Exactly one dialog was answered, and its caption was "Print".
                   Assert.Equal({"Print"}, Answered)
               End Sub)
    End Sub

    <Fact>
    Public Sub ZoomSetsFullZoomAndResetsTextZoom()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   ' Text zoom is set first, to show that the zoom command puts it back to 1.
                   Browser().Window.TextZoom = 3
                   main.ToolStripMenuItem2.PerformClick()
                   Assert.Equal(0.75F, Browser().GetMarkupDocumentViewer().GetFullZoomAttribute())
                   Assert.Equal(1.0F, Browser().Window.TextZoom)
                   main.ToolStripMenuItem15.PerformClick()
                   Assert.Equal(2.0F, Browser().GetMarkupDocumentViewer().GetFullZoomAttribute())
               End Sub)
    End Sub

    <Fact>
    Public Sub FindCopyCutPasteAndSelectAllActOnThePage()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   Browser().Navigate(Page("Edit", "<p>a needle here</p><input value=""typed"">"))
                   ' The search text is in capitals but the page text is lower case. The copied
                   ' "needle" shows that Find ignores case and selects the page's own text.
                   Answer("Find", "NEEDLE")
                   main.FindToolStripMenuItem.PerformClick()
                   main.CopyToolStripMenuItem.PerformClick()
                   Assert.Equal("needle", Clipboard.GetText())

                   main.SelectAllToolStripMenuItem.PerformClick()
                   main.CopyToolStripMenuItem.PerformClick()
                   ' Select All on the page copies the paragraph's text but not the input's value.
                   Assert.Equal("a needle here", Clipboard.GetText())

                   ' Clicking the input focuses it, so the edit menu's Select All, Cut and Paste
                   ' act on the field.
                   Click(Browser(), Element("input"), MouseButtons.Left)
                   main.SelectAllToolStripMenuItem1.PerformClick()
                   main.CutToolStripMenuItem.PerformClick()
                   Assert.Equal("typed", Clipboard.GetText())
                   ' Cut empties the field, and Paste puts the text back.
                   Assert.Equal("", Element("input").GetAttribute("value"))
                   main.PasteToolStripMenuItem1.PerformClick()
                   Assert.Equal("typed", Element("input").GetAttribute("value"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheContextMenuFitsTheLinkOrImageUnderThePointer()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   Browser().Navigate(Page("Menu", "<a href=""next.html"">next</a><img src=""pic.png""><p>text</p>"))
                   Browser().PointAt(Element("a"))
                   main.ContextMenuStrip1.Show(main, 10, 10)
                   ' The menu's items are updated as it opens, so the test waits. On a link, Copy
                   ' Link Location shows and Save As does not.
                   Assert.True(WaitFor(Function() main.CopyLinkLocationToolStripMenuItem.Available AndAlso Not main.SaveAsToolStripMenuItem.Available))
                   main.CopyLinkLocationToolStripMenuItem.PerformClick()
                   ' The copied address is the href resolved against the page's address.
                   Assert.Equal(New Uri(New Uri(Browser().Document.Uri), "next.html").AbsoluteUri, Clipboard.GetText())

                   Browser().PointAt(Element("img"))
                   main.ContextMenuStrip1.Show(main, 10, 10)
                   ' On an image, both Copy Image Location and Save As show.
                   Assert.True(WaitFor(Function() main.CopyImageLocationToolStripMenuItem.Available AndAlso main.SaveAsToolStripMenuItem.Available))
                   main.CopyImageLocationToolStripMenuItem.PerformClick()
                   Assert.EndsWith("/pic.png", Clipboard.GetText())
                   ' The menu is closed so it is not left open for the next test.
                   main.ContextMenuStrip1.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ALinkToAFileIsDownloadedAndListed()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   ' A zip served over http is not shown as a page but downloaded.
                   Dim file As String = Serve("/report.zip", "application/zip", {1, 2, 3, 4})
                   Dim target As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".zip")
                   ' The save dialog is answered with a unique temp path, and the four bytes must
                   ' arrive there unchanged.
                   Answer("Save", target)
                   Browser().Navigate(file)
                   Assert.Equal(New Byte() {1, 2, 3, 4}, IO.File.ReadAllBytes(target))
                   main.DownloadsToolStripMenuItem.PerformClick()
                   ' The downloads window shows its list as a page, in the last Gecko browser on
                   ' that window.
                   Dim list = CType(All(NewestForm("Downloads")).OfType(Of Gecko.GeckoWebBrowser)().Last(), Gecko.GeckoWebBrowser)
                   Assert.Contains(file, list.Document.Body.TextContent)
                   Assert.Contains("Finished", list.Document.Body.TextContent)
               End Sub)
    End Sub

    <Fact>
    Public Sub DetailsBecomeAClickableSummaryAndAHiddenBody()
        Ui.Run(Sub()
                   Fresh()
                   Browser().Navigate(Page("Details", "<details><summary>More</summary><p>Hidden part</p></details>" & vbLf & "<details><summary>Next</summary>Also hidden</details>"))
                   ' Each details element is rewritten, so none is left in the document.
                   Assert.Equal(0, Browser().Document.GetElementsByTagName("details").Length)
                   Dim summary = Element("span")
                   Assert.Equal("More", summary.TextContent)
                   ' The summary becomes a span whose onclick switches its sibling's
                   ' style.display.
                   Assert.Contains("style.display", summary.GetAttribute("onclick"))
                   Dim body = CType(summary.NextSibling, Gecko.GeckoHtmlElement)
                   Assert.Equal("display:none;", body.GetAttribute("style"))
                   ' The body keeps its inner markup exactly and starts hidden with display:none.
                   Assert.Equal("<p>Hidden part</p>", body.InnerHtml)
               End Sub)
    End Sub

    <Fact>
    Public Sub PageIconStatusAndProgressFollowTheLoad()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   Dim red As New Bitmap(16, 16)
                   red.SetPixel(3, 3, Color.Red)
                   ' A red pixel marks the old icon, so the check at (3,3) shows it was replaced.
                   main.ToolStripButton2.Image = red
                   main.ToolStripProgressBar2.Value = 0
                   Browser().Navigate(Page("No icon"))
                   Dim page5 As Bitmap = EvsaVex.My.Resources.page5
                   ' A page with no icon gets the page5 resource image.
                   Assert.Equal(page5.GetPixel(3, 3), CType(main.ToolStripButton2.Image, Bitmap).GetPixel(3, 3))
                   ' At the end of a load the bar is full.
                   Assert.True(main.ToolStripProgressBar2.Value > 0 AndAlso main.ToolStripProgressBar2.Value = main.ToolStripProgressBar2.Maximum)
                   Assert.True(WaitFor(Function() main.ToolStripStatusLabel2.Text = "Done"))
                   ' The engine reports -1 when a page does not say its length.
                   main.Loading(Browser(), New Gecko.GeckoProgressEventArgs(40, -1))
                   ' With an unknown total, the bar takes the reported amount, 40, as its value.
                   Assert.Equal(40, main.ToolStripProgressBar2.Value)
               End Sub)
    End Sub
End Class
