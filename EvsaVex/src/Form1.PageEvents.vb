' Turns page events from the tabbed Gecko browser form into tab, toolbar and page changes. When a
' document completes, Done rewrites details elements into click toggles, checks the host and title
' against the blocked-site and blocked-word settings, and fetches the site icon for a toolbar
' button. Window requests, Ctrl or middle clicks on links and downloads are sent to new tabs or to
' a save dialog and downloads window. Timer1 polls the selected tab to sync status text, titles
' and buttons, and switches Timer2 on or off. Many handlers cast a tab page's Controls.Item(0) to
' GeckoWebBrowser, so each page must hold its browser at that index.
Imports System.Net
Imports Gecko
Imports System.IO
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Threading
Imports System
Imports System.IO.IsolatedStorage
Imports System.Media
Imports System.Security.AccessControl
Imports System.Runtime.ExceptionServices
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.Windows.Forms.VisualStyles
Imports brFocus.brFocus
Imports Gecko.DOM
Imports Gecko.JQuery.UI
Imports Gecko.PortableUtils
Imports Gecko.CookieManagement
Imports System.Security.Cryptography
Imports System.Xml.Serialization
Imports Gecko.WebIDL
Imports sumthin
Imports Gecko.Events
Imports System.Threading.Thread
Imports Gecko.Net


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converts every details element under el, and under each later sibling of el, into a div that
    ''' holds a span with the summary text and a hidden div with the rest of the content. The new
    ''' nodes come from the selected tab's document, so el must belong to that document; Done passes
    ''' that tab's root element.
    ''' </summary>
    Private Sub details(el As GeckoHtmlElement)
        While el IsNot Nothing
            ' The collection is live and shrinks as elements are replaced, so a copy is walked.
            For Each elt As GeckoHtmlElement In el.GetElementsByTagName("details").ToArray()
                Dim div As GeckoElement = DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).Document.CreateElement("div")
                Dim sumr As GeckoElement = DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).Document.CreateElement("span")
                Dim cont As GeckoHtmlElement = DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).Document.CreateElement("div")

                Dim s As String
                s = ""
                ' When the element has no summary, the lookup or the TextContent read fails and
                ' the catch labels the toggle Details; with several summaries only the first one's
                ' text is used.
                Try
                    s += DirectCast(elt, GeckoElement).GetElementsByTagName("summary")(0).TextContent
                Catch ex As Exception
                    s += "Details"
                End Try
                sumr.TextContent = s
                ' The inline script flips the wrapper's second child between block and none, so
                ' the span must be appended before the content div for children[1] to be that div.
                sumr.SetAttribute("onclick", "if (this.parentNode.children[1].style.display=='block')" & "{this.parentNode.children[1].style.display='none';}else{this.parentNode.children[1].style.display='block';}")
                div.AppendChild(sumr)

                ' Only markup after the first closing summary tag goes into the content. For
                ' example "<summary>A</summary><p>B</p>" gives "<p>B</p>". Without a summary tag
                ' the whole inner HTML is kept.
                Dim sumEnd As Integer = elt.InnerHtml.IndexOf("</summary>")
                If sumEnd >= 0 Then
                    cont.InnerHtml = elt.InnerHtml.Substring(sumEnd + "</summary>".Length)
                Else
                    cont.InnerHtml = elt.InnerHtml
                End If

                ' The content always starts hidden, whatever the original element's open attribute
                ' said, because that attribute is never read.
                cont.SetAttribute("style", "display:none;")
                div.AppendChild(cont)
                ' After the swap, details(sumr) walks the span and then, through NextSibling, the
                ' content div, converting details nested in the copied markup; details(cont) then
                ' finds none left there.
                elt.ParentNode.ReplaceChild(div, elt)
                details(sumr)
                details(cont)
            Next
            el = el.NextSibling
        End While
    End Sub
    ''' <summary>
    ''' Replaces the page in br with a block page when its host is on the site list or its title
    ''' holds a blocked word. Both checks test for the block page's fixed address, so the block page
    ''' itself is never checked. Any exception, such as a document without a host, silently skips
    ''' that list.
    ''' </summary>
    Public Sub CheckBlacklist(br As GeckoWebBrowser)
        ' Skipped while this browser shows the block page, so the block page is not checked again
        ' after it loads.
        If My.Settings.WebListEn = True And br.Url.ToString <> "about:browselorerBlocked" Then
            Try
                Dim U As String = br.Document.Url.Host
                For Each We As String In My.Settings.WebList
                    If We = U Or "www." & We = U Or We = "www." & U Or (U.Contains("." & We)) Then
                        br.Stop()
                        br.LoadHtml("<html><head><title>EvsaVex has blocked you from viewing this webpage</title></head><body><span style='font-size:150%;'>EvsaVex has blocked you from viewing this webpage</span><br><br>EvsaVex has blocked you from viewing this webpage because it is in a website that you blocked.</body></html>", "about:browselorerBlocked")
                        ' Exit For leaves only the site loop, so the word list is still checked
                        ' afterward against br.Url.
                        Exit For
                    End If
                Next
            Catch ex As Exception

            End Try
        End If
        If My.Settings.WordListEn = True And br.Url.ToString <> "about:browselorerBlocked" Then
            Try
                For Each rer As String In My.Settings.WordList
                    ' The lowered title and the lowered entry are both padded with spaces, so only
                    ' whole space-separated words or phrases match. The entry bad blocks the title
                    ' A Bad Day, but not Badge and not A bad, day.
                    If (" " & DirectCast(br.Document, GeckoDomDocument).Title.ToLower & " ").Contains(" " & rer.ToLower & " ") Then
                        br.Stop()
                        br.LoadHtml("<html><head><title>EvsaVex has blocked you from viewing this webpage</title></head><body><span style='font-size:150%;'>EvsaVex has blocked you from viewing this webpage</span><br><br>EvsaVex has blocked you from viewing this webpage because its title contains words that you blocked.</body></html>", "about:browselorerBlocked")
                        Exit Sub
                    End If
                Next
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Runs when a tab finishes loading. The details conversion and the favicon use the selected
    ''' tab, while the list check uses the tab that raised the event, so for a background tab they
    ''' act on different browsers.
    ''' </summary>
    Public Sub Done(sender As Object, e As DomEventArgs)

        details(DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).Document.DocumentElement)
        Timer1.Enabled = True
        Timer2.Enabled = True
        CheckBlacklist(DirectCast(sender, GeckoWebBrowser))
        Try
            ' The icon is always requested over plain http from the root of the selected page's
            ' host, whatever scheme the page used.
            Dim fav As String = "http://" & DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).Document.Url.Host & "/favicon.ico"
            Dim pic As System.Drawing.Image
            Dim request As WebRequest = WebRequest.Create(fav)
            ' A missing icon returns an error status, which GetResponse raises as an exception, so
            ' the catch shows the built-in page5 image; a body that is not an image fails the same
            ' way.
            Dim response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)
            Dim responseStream As Stream = response.GetResponseStream()
            ' Image.FromStream needs its stream to stay open for as long as the image lives, so
            ' the image is copied into a new Bitmap before the response is closed.
            pic = New Bitmap(System.Drawing.Image.FromStream(responseStream))
            response.Close()
            ToolStripButton2.Image = pic
        Catch ex As Exception
            ToolStripButton2.Image = My.Resources.page5
        End Try

        Dim jsv As JsVal
        Dim sss As nsAUTF8StringBase
        Dim Compon As nsIXPCComponents_Utils

        ' Imports the LoginManagerContent module into the selected tab's script context, then
        ' calls its onContentLoaded in that tab through a javascript: address.
        sss.SetData("resource://gre/modules/LoginManagerContent.jsm")
        jsv = Compon.Import(sss, jsv, DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).JSContext, 0)

        DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).Navigate("javascript:LoginManagerContent.onContentLoaded(event);")

    End Sub
    ''' <summary>
    ''' Opens a window request in a new tab instead: the default window is cancelled and the href of
    ''' the focused element in the selected tab is loaded. The request's own target is never read,
    ''' so this depends on the focused element being the link that was followed.
    ''' </summary>
    Public Sub NW(sender As Object, e As CancelEventArgs)
        Timer2.Enabled = False
        e.Cancel = True
        Dim url As String

        url = DirectCast(DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).Document, GeckoDomDocument).ActiveElement.GetAttribute("href")
        Dim newTab As New eWebbrowser
        ' The label is a long run of spaces. Timer1_Tick leaves the window title alone while the
        ' selected tab still has exactly this text, and its title loop later replaces the label
        ' with the page title.
        TabControl1.TabPages.Add("                                                                                                                                                                                                                              ")
        newTab.Name = "Web Browser"
        newTab.Dock = DockStyle.Fill
        newTab.NoDefaultContextMenu = True
        newTab.ContextMenuStrip = ContextMenuStrip1
        ' The browser is the page's only control, which the Controls.Item(0) casts across the form
        ' rely on.
        TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(newTab)
        ' NW, cw2 and WebBrowser1_DomClick each wire their own handler list on a new tab, so a new
        ' event has to be added in all three places.
        AddHandler newTab.ProgressChanged, AddressOf Loading
        AddHandler newTab.DocumentCompleted, AddressOf Done
        AddHandler newTab.NewWindowExtended, AddressOf NWx
        AddHandler newTab.Navigated, AddressOf WebBrowser1_Navigated
        AddHandler newTab.CreateWindow2, AddressOf cw2
        AddHandler newTab.DomContextMenu, AddressOf WebBrowser1_DomContextMenu
        AddHandler newTab.Navigating, AddressOf nving
        AddHandler newTab.DomKeyDown, AddressOf WebBrowser1_DomKeyDown
        AddHandler newTab.Enter, AddressOf MenuStrip1_Leave
        AddHandler newTab.DomClick, AddressOf WebBrowser1_DomClick
        AddHandler newTab.DomMouseDown, AddressOf WebBrowser1_DomMouseDown
        AddHandler newTab.DOMContentLoaded, AddressOf hist
        [int] += 1
        AddCB()
        ' TabCount - 1 is the page added above, so the address loads in the new tab.
        DirectCast(TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Item(0), GeckoWebBrowser).Navigate(url)
    End Sub
    ''' <summary>
    ''' Cancels every event it is attached to, so any window request sent here is dropped.
    ''' </summary>
    Private Sub Win(sender As Object, e As CancelEventArgs)
        e.Cancel = True
    End Sub
    ''' <summary>
    ''' The credits address is caught here and shows the credits through the menu handler instead of
    ''' loading; any other chosen value is loaded in the selected tab.
    ''' </summary>
    Public Sub Chos(sender As Object, e As TxtBox.ChosenEventArgs)
        If e.Value = "about:browselorerCredits" Then
            CreditsToolStripMenuItem_Click(Nothing, Nothing)
        Else
            DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).Navigate(e.Value)
        End If
    End Sub
    ''' <summary>
    ''' Polls the selected tab to keep the status bar, window title, buttons and tab labels in step
    ''' with it. Reads outside the two Try blocks are unguarded, so a tab page without a
    ''' GeckoWebBrowser at index 0 makes the tick throw.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            ToolStripStatusLabel2.Text = DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).StatusText
        Catch ex As Exception

        End Try
        Dim emt As String = "                                                                                                                                                                                                                              "
        ' Compares with the placeholder label given to new tabs, so the window title keeps its old
        ' text until a page title arrives.
        If Not TabControl1.SelectedTab.Text = emt Then
            Me.Text = TabControl1.SelectedTab.Text & " - EvsaVex"
        End If

        ' On every tick, ToolStripButton17 and RefreshToolStripMenuItem1 switch their image and
        ' label between Stop and Refresh with IsBusy.
        If DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).IsBusy = True Then
            ToolStripButton17.Image = My.Resources.Stop1
            ToolStripButton17.ToolTipText = "Stop"
            RefreshToolStripMenuItem1.Image = My.Resources.Stop1
            RefreshToolStripMenuItem1.Text = "Stop"
        Else
            ToolStripButton17.Image = My.Resources.Refresh2
            ToolStripButton17.ToolTipText = "Refresh"
            RefreshToolStripMenuItem1.Image = My.Resources.Refresh2
            RefreshToolStripMenuItem1.Text = "Refresh"
        End If

        If DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).CanGoBack = True Then
            ToolStripButton15.Enabled = True
        Else
            ToolStripButton15.Enabled = False
        End If
        If DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).CanGoForward = True Then
            ToolStripButton16.Enabled = True
        Else
            ToolStripButton16.Enabled = False
        End If

        If My.Settings.WebpagesTD = True Then
            WebpagesToDoToolStripMenuItem1.Visible = True
        Else
            WebpagesToDoToolStripMenuItem1.Visible = False
        End If

        ' Timer2 runs only when txtlb and the toolbar TxtBox are both unfocused, ToolStripButton20
        ' is not selected, IsF() is false and the selected document has a non-empty address; a
        ' failing read turns it off. ToolStrip1.Items(6) must be that TxtBox or the cast throws.
        If txtlb.Focused = False And DirectCast(ToolStrip1.Items(6), TxtBox).Focused = False And ToolStripButton20.Selected = False And DirectCast(ToolStrip1.Items(6), TxtBox).IsF() = False Then
            Try
                If DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).Document.Uri.ToString.Equals("") = True Then
                    Timer2.Enabled = False
                Else : Timer2.Enabled = True
                End If
            Catch ex As Exception
                Timer2.Enabled = False
            End Try

        Else : Timer2.Enabled = False
        End If

        For i As Integer = 0 To TabControl1.TabCount - 1
            ' Each tab's label and tooltip follow its page title and are reassigned only when they
            ' differ: a page titled Home gets the label Home.
            Dim x As String = DirectCast(TabControl1.TabPages.Item(i).Controls.Item(0), GeckoWebBrowser).DocumentTitle
            If Not TabControl1.TabPages(i).Text = x Then
                TabControl1.TabPages(i).ToolTipText = x
                TabControl1.TabPages(i).Text = x

                ' Adding and then removing the last page leaves the set of pages unchanged; both
                ' calls run only after a label has changed.
                TabControl1.TabPages.Add("lel")
                TabControl1.TabPages.RemoveAt(TabControl1.TabCount - 1)

            End If
        Next

        ' While the application is active, ff is set. On the first tick after it goes inactive,
        ' the browser takes focus once and ff is cleared. On every inactive tick txtlb is emptied,
        ' the TxtBox's sel is reset and the page loses input focus.
        If ApplicationIsActivated() = True Then
            ff = True
        Else
            If ff = True Then
                DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).Focus()
                ff = False
            End If
            txtlb.ClearSelected()
            DirectCast(ToolStrip1.Items(6), TxtBox).sel = False
            txtlb.Items.Clear()
            DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).RemoveInputFocus()
        End If
        ' Both text boxes are cut back to their first line, so pasted text made of a, a line break
        ' and b becomes a.
        If ToolStripTextBox3.Lines.Length > 1 Then
            ToolStripTextBox3.Text = ToolStripTextBox3.Lines(0)
        End If
        If DirectCast(ToolStrip1.Items(6), TxtBox).Lines.Length > 1 Then
            DirectCast(ToolStrip1.Items(6), TxtBox).Text = DirectCast(ToolStrip1.Items(6), TxtBox).Lines(0)
        End If
        ' Settings are saved on every tick, so a setting changed elsewhere is stored within one
        ' interval.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Counts its own ticks in ttc. Starting from 0, the first two ticks raise it to 1 and 2. The
    ''' third runs the same cleanup as an inactive Timer1 tick, stops the sending timer and resets
    ''' ttc to 0. The sender must be a Forms Timer for the Stop cast.
    ''' </summary>
    Private Sub ttick(sender As Object, e As EventArgs)
        If ttc = 2 Then
            If ff = True Then
                DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).Focus()
                ff = False
            End If
            txtlb.ClearSelected()
            DirectCast(ToolStrip1.Items(6), TxtBox).sel = False
            txtlb.Items.Clear()
            DirectCast(TabControl1.SelectedTab.Controls.Item(0), GeckoWebBrowser).RemoveInputFocus()
            DirectCast(sender, System.Windows.Forms.Timer).Stop()
            ttc = 0
        Else : ttc += 1
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation only when more than one tab is open; No cancels the close, and a
    ''' single tab closes without asking.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If TabControl1.TabCount = 1 Then
        Else
            Dim choice As MsgBoxResult
            choice = MsgBox("You are opening more than one tab, are you sure you want to close them all ?", MsgBoxStyle.YesNo, "EvsaVex")
            If choice = MsgBoxResult.No Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Turns Timer2 off on entry.
    ''' </summary>
    Public Sub ent(sender As Object, e As EventArgs)
        Timer2.Enabled = False
        ' fc is set by a page click in WebBrowser1_DomClick, so only the first entry after a click selects all.
        If fc = True Then
            DirectCast(ToolStrip1.Items(6), TxtBox).SelectAll()
            fc = False
        End If
    End Sub
    Public Sub cw(sender As Object, e As GeckoCreateWindowEventArgs)
    End Sub
    Public Sub cw2(sender As Object, e As GeckoCreateWindow2EventArgs)

        If e.Uri.ToString.StartsWith("chrome://") = False Then

            e.Cancel = True
            Timer2.Enabled = False
            Dim url As String

            url = e.Uri
            Dim newTab As New eWebbrowser
            TabControl1.TabPages.Add("                                                                                                                                                                                                                              ")
            newTab.Name = "Web Browser"
            newTab.Dock = DockStyle.Fill
            newTab.NoDefaultContextMenu = True
            newTab.ContextMenuStrip = ContextMenuStrip1
            TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(newTab)
            AddHandler newTab.ProgressChanged, AddressOf Loading
            AddHandler newTab.DocumentCompleted, AddressOf Done
            AddHandler newTab.NewWindowExtended, AddressOf NWx
            AddHandler newTab.Navigated, AddressOf WebBrowser1_Navigated
            AddHandler newTab.CreateWindow2, AddressOf cw2
            AddHandler newTab.DomContextMenu, AddressOf WebBrowser1_DomContextMenu
            AddHandler newTab.Navigating, AddressOf nving
            AddHandler newTab.DomKeyDown, AddressOf WebBrowser1_DomKeyDown
            AddHandler newTab.Enter, AddressOf MenuStrip1_Leave
            AddHandler newTab.DomClick, AddressOf WebBrowser1_DomClick
            AddHandler newTab.DomMouseDown, AddressOf WebBrowser1_DomMouseDown
            AddHandler newTab.DOMContentLoaded, AddressOf hist
            [int] += 1
            AddCB()
            DirectCast(TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Item(0), GeckoWebBrowser).Navigate(url)
        End If
    End Sub
    Public Sub nving(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' Asks where to save, then starts the transfer with the XPCOM persist component, which reports
    ''' progress to the download manager's entry, and shows the downloads page in the downloads
    ''' form. Cancelling the dialog, or AddDownload returning Nothing, saves nothing.
    ''' </summary>
    Public Sub LauncherDialog_Download(sender As Object, e As LauncherDialogEvent)

        Dim Fa As nsILocalFile = Xpcom.CreateInstance(Of nsILocalFile)("@mozilla.org/file/local;1")
        Using path As New nsAString("C:\temp.tmp")
            Fa.InitWithPath(path)
        End Using
        Dim internetSiteName As nsIURI = IOService.CreateNsIUri(e.Url)

        Dim filePath As nsIURI
        Dim saveFilesDialog As New SaveFileDialog()
        saveFilesDialog.Title = "Save File"
        ' The filter uses the text after the last dot: report.pdf gives pdf File|*.pdf, while a
        ' name without a dot, such as README, gives README File|*.README.
        saveFilesDialog.Filter = e.Filename.Split(".").Last & " File|*." & e.Filename.Split(".").Last
        saveFilesDialog.FileName = e.Filename

        If saveFilesDialog.ShowDialog() = DialogResult.OK Then
            Dim slFileURL As New Uri(saveFilesDialog.FileName)
            filePath = IOService.CreateNsIUri(slFileURL.AbsoluteUri)

            Dim fileName As New nsAString(System.IO.Path.GetFileName(saveFilesDialog.FileName))
            Dim obj_Persist As nsIWebBrowserPersist = Xpcom.CreateInstance(Of nsIWebBrowserPersist)("@mozilla.org/embedding/browser/nsWebBrowserPersist;1")
            Dim manager As nsIDownloadManager = Nothing
            manager = Xpcom.CreateInstance(Of nsIDownloadManager)("@mozilla.org/download-manager;1")

            Dim download As nsIDownload = manager.AddDownload(CShort(0), internetSiteName, filePath, fileName, e.Mime, CLng(0), Nothing, obj_Persist, False)
            If download IsNot Nothing Then
                obj_Persist.SetPersistFlagsAttribute(CUInt(16418))
                ' The download is set as the persist's progress listener before SaveURI starts the
                ' transfer, so it receives progress from the start.
                obj_Persist.SetProgressListenerAttribute(download)

                obj_Persist.SaveURI(internetSiteName, Nothing, Nothing, Nothing, Nothing, filePath, Nothing)
                Dim chromePath As String = "chrome://mozapps/content/downloads/downloads.xul"
                ' The downloads form is the same on every download; its earlier browser is disposed
                ' before the new one is added.
                downloads.Icon = Icon
                downloads.Text = "Downloads"
                downloads.Width = 460
                downloads.Height = 430
                Dim newMozillaBrowser As New GeckoWebBrowser
                newMozillaBrowser.NoDefaultContextMenu = True
                newMozillaBrowser.Dock = DockStyle.Fill
                If downloads.Controls.Count > 0 Then downloads.Controls(0).Dispose()
                downloads.Controls.Add(newMozillaBrowser)
                newMozillaBrowser.Navigate(chromePath)
                downloads.Show()
                downloads.Focus()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Any click in a page hides the menu bar when the MenubarVis setting is off, and it sets fc,
    ''' which ent reads. A Ctrl and left click, or a middle click, while the focused element is a
    ''' link opens that link in a new tab.
    ''' </summary>
    Public Sub WebBrowser1_DomClick(sender As Object, e As DomEventArgs)
        If My.Settings.MenubarVis = False Then
            MenuStrip1.Visible = False
        End If
        fc = True
        ' And binds tighter than Or, so this is (link and Ctrl and left button) or (link and
        ' middle button). The mouse value comes from WebBrowser1_DomMouseDown on the preceding mouse event.
        If DirectCast(DirectCast(sender, GeckoWebBrowser).Document, GeckoDomDocument).ActiveElement.TagName.ToLower = "a" And My.Computer.Keyboard.CtrlKeyDown = True And mouse = "left" Or DirectCast(DirectCast(sender, GeckoWebBrowser).Document, GeckoDomDocument).ActiveElement.TagName.ToLower = "a" And mouse = "middle" Then
            Dim newTab As New eWebbrowser
            TabControl1.TabPages.Add("                                                                                                                                                                                                                              ")
            newTab.Name = "Web Browser"
            newTab.Dock = DockStyle.Fill
            newTab.NoDefaultContextMenu = True
            newTab.ContextMenuStrip = ContextMenuStrip1
            TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(newTab)
            AddHandler newTab.ProgressChanged, AddressOf Loading
            AddHandler newTab.Load, AddressOf Done
            AddHandler newTab.NewWindowExtended, AddressOf NWx
            AddHandler newTab.Navigated, AddressOf WebBrowser1_Navigated
            AddHandler newTab.CreateWindow2, AddressOf cw2
            AddHandler newTab.DomContextMenu, AddressOf WebBrowser1_DomContextMenu
            AddHandler newTab.Navigating, AddressOf nving
            AddHandler newTab.DomKeyDown, AddressOf WebBrowser1_DomKeyDown
            AddHandler newTab.Enter, AddressOf MenuStrip1_Leave
            AddHandler newTab.DomClick, AddressOf WebBrowser1_DomClick
            AddHandler newTab.DomMouseDown, AddressOf WebBrowser1_DomMouseDown
            AddHandler newTab.DOMContentLoaded, AddressOf hist
            [int] += 1
            AddCB()
            ' Hrefs with these schemes are used as they are. Any other href is resolved against the
            ' page address, as the page itself would follow it.
            If DirectCast(DirectCast(sender, GeckoWebBrowser).Document, GeckoDomDocument).ActiveElement.GetAttribute("href").StartsWith("http://") = True Or DirectCast(DirectCast(sender, GeckoWebBrowser).Document, GeckoDomDocument).ActiveElement.GetAttribute("href").StartsWith("https://") = True Or DirectCast(DirectCast(sender, GeckoWebBrowser).Document, GeckoDomDocument).ActiveElement.GetAttribute("href").StartsWith("ftps://") = True Or DirectCast(DirectCast(sender, GeckoWebBrowser).Document, GeckoDomDocument).ActiveElement.GetAttribute("href").StartsWith("file://") = True Or DirectCast(DirectCast(sender, GeckoWebBrowser).Document, GeckoDomDocument).ActiveElement.GetAttribute("href").StartsWith("ftp://") = True Then
                DirectCast(TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Item(0), GeckoWebBrowser).Navigate(DirectCast(DirectCast(sender, GeckoWebBrowser).Document, GeckoDomDocument).ActiveElement.GetAttribute("href"))
            Else
                DirectCast(TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Item(0), GeckoWebBrowser).Navigate(New Uri(DirectCast(sender, GeckoWebBrowser).Document.Url, DirectCast(DirectCast(sender, GeckoWebBrowser).Document, GeckoDomDocument).ActiveElement.GetAttribute("href")).AbsoluteUri)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the page's context menu at the pointer, once a click: the browser's own
    ''' ContextMenuStrip may already have opened it.
    ''' </summary>
    Public Sub WebBrowser1_DomContextMenu(sender As Object, e As DomMouseEventArgs)
        If Not ContextMenuStrip1.Visible Then ContextMenuStrip1.Show(MousePosition)
    End Sub

    ''' <summary>
    ''' mouse keeps the last pressed button until the next mouse down, so each click is judged by
    ''' the mouse down that came before it.
    ''' </summary>
    Public Sub WebBrowser1_DomMouseDown(sender As Object, e As DomMouseEventArgs)
        ' Any button other than left or middle clears the value, so the new-tab check in WebBrowser1_DomClick
        ' fails.
        If e.Button = GeckoMouseButton.Left Then
            mouse = "left"
        ElseIf e.Button = GeckoMouseButton.Middle Then
            mouse = "middle"
        Else
            mouse = ""
        End If
    End Sub
End Class
