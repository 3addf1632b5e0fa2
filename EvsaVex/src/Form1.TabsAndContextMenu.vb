' Provides the browser window's menus, page context menu, tabs, bookmark bar and fullscreen mode
' for a tabbed browser built on GeckoFX. Most handlers act on the first control of the selected
' tab page, cast to Gecko.GeckoWebBrowser. Three handlers open a new tab with the same steps: add
' a tab page, dock an eWebbrowser in it, wire the form's shared event handlers, increment int, add
' a close button with AddCB, then navigate. Close buttons are PictureBoxes placed on the form
' itself and named cloz plus a tab index, so AddCB, imgClick and SBar_VisibleChanged all depend on
' that naming and on the tab rectangles. Two timers poll while they run: ttt while the context
' menu is open, and fst while in fullscreen.
Imports System.Net
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enum with a single named constant.
    ''' </summary>
    Private Enum Exec As Integer 'For changing the Optimal Zoom Level
        OLECMDID_OPTICAL_ZOOM = 63
    End Enum

    'Tab Controls
    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        ' Sets page zoom to 75% and puts text zoom back to 1.0, so the two zoom factors do not
        ' multiply together; any failure, such as the selected tab holding no browser, is ignored.
        Try
            CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(0.75)
            CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Window.TextZoom() = 1.0
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        ' Same as the 75% item, but with a full zoom of 0.5.
        Try
            CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(0.5)
            CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Window.TextZoom() = 1.0
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        ' Same as the 75% item, but with a full zoom of 0.25.
        Try
            CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(0.25)
            CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Window.TextZoom() = 1.0
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ShowAllHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAllHistoryToolStripMenuItem.Click
        History.Show()
    End Sub

    Private Sub EnableDisableAddOnsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens Settings with its fourth tab (index 3) already selected; the tab is chosen before
        ' Show so the form opens on that page.
        Settings.TabControl1.SelectTab(3)
        Settings.Show()
    End Sub

    Private Sub StatusStrip1_BackgroundImageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusStrip1.BackgroundImageChanged
        ' Keeps the bookmark bar SBar looking like the status strip by copying its background
        ' image whenever that image changes.
        SBar.BackgroundImage = StatusStrip1.BackgroundImage
    End Sub

    Private Sub StatusStrip1_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusStrip1.BackColorChanged
        ' The image is cleared first because a background image would otherwise cover the new back
        ' colour.
        SBar.BackgroundImage = Nothing
        SBar.BackColor = StatusStrip1.BackColor
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Try
            ' On each tick, the seventh ToolStrip1 item shows the selected page's full URL; ticks
            ' before a document has loaded throw and are skipped.
            ToolStrip1.Items(6).Text = CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Document.Url.AbsoluteUri
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ContextMenuStrip1_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles ContextMenuStrip1.Closed
        ' ttt only runs while the context menu is open, so the menu items are updated for the page
        ' under the cursor and no polling happens at other times.
        ttt.Stop()
    End Sub

    Private Sub ContextMenuStrip1_Opened(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenuStrip1.Opened
        ttt.Start()
    End Sub

    Private Sub OpenLinkInNewTabToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLinkInNewTabToolStripMenuItem.Click
        Dim clipped As Object

        ' Timer2 is stopped so the URL box is not overwritten while this new tab is being set up.
        Timer2.Enabled = False
        'Checks the Clipboard 
        Dim ci As Integer = 44

        ' Saves whatever is on the clipboard before CopyLinkLocation replaces it. Types are
        ' checked in priority order (text, then image, then file list, then audio), and ci records
        ' which one was saved. The value 44 means none of these matched.
        If My.Computer.Clipboard.ContainsText Then
            ci = 0
            clipped = My.Computer.Clipboard.GetText
        ElseIf My.Computer.Clipboard.ContainsImage Then
            ci = 1
            clipped = My.Computer.Clipboard.GetImage
        ElseIf My.Computer.Clipboard.ContainsFileDropList Then
            ci = 2
            clipped = My.Computer.Clipboard.GetFileDropList
        ElseIf My.Computer.Clipboard.ContainsAudio Then
            ci = 3
            clipped = My.Computer.Clipboard.GetAudioStream
        End If


        'Copies New Link Location and adds new tab.
        CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).CopyLinkLocation()
        ' Reads the link after CopyLinkLocation and before the restore below; any other order
        ' would yield the old clipboard contents instead.
        Dim st As String = My.Computer.Clipboard.GetText

        'Replaces Original Clipboard
        Try
            ' Puts the saved content back in the form it was read. If nothing was recognised, or
            ' putting it back throws, the clipboard is cleared so the copied link does not stay
            ' there.
            If ci = 0 Then
                My.Computer.Clipboard.SetText(CStr(clipped))
            ElseIf ci = 1 Then
                My.Computer.Clipboard.SetImage(CType(clipped, Image))
            ElseIf ci = 2 Then
                My.Computer.Clipboard.SetFileDropList(CType(clipped, Collections.Specialized.StringCollection))
            ElseIf ci = 3 Then
                My.Computer.Clipboard.SetAudio(CType(clipped, Stream))
            Else
                My.Computer.Clipboard.Clear()
            End If
        Catch ex As Exception
            My.Computer.Clipboard.Clear()
        End Try

        Dim WebBrowser3 As New eWebbrowser
        ' The new tab page gets a title made only of spaces; it is always the last page, so the
        ' code below reaches it by TabCount - 1.
        TabControl1.TabPages.Add("                                                                                                                                                                                                                              ")

        WebBrowser3.Name = "Web Browser"
        WebBrowser3.Dock = DockStyle.Fill
        WebBrowser3.NoDefaultContextMenu = True 'Disables FireFox Context Menu
        WebBrowser3.ContextMenuStrip = ContextMenuStrip1

        ' The browser must be the page's first control, because every other handler reaches it as
        ' Controls(0).
        TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(WebBrowser3)

        ' Wires this tab's browser to the same form handlers the other tabs use, so loading,
        ' navigation buttons, the custom context menu, Alt handling and history behave the same in
        ' every tab.
        AddHandler WebBrowser3.ProgressChanged, AddressOf Me.Loading
        AddHandler WebBrowser3.DocumentCompleted, AddressOf Me.Done
        AddHandler WebBrowser3.NewWindowExtended, AddressOf Me.NWx
        AddHandler WebBrowser3.Navigated, AddressOf Me.WebBrowser1_Navigated 'Resets Stop Button to Refresh
        AddHandler WebBrowser3.CreateWindow2, AddressOf Me.cw2
        AddHandler WebBrowser3.DomContextMenu, AddressOf Me.WebBrowser1_DomContextMenu 'Custom Context Menu
        AddHandler WebBrowser3.Navigating, AddressOf Me.nving 'Sets Stop Button
        AddHandler WebBrowser3.DomKeyDown, AddressOf Me.WebBrowser1_DomKeyDown 'Shows Menu Bar On Alt
        AddHandler WebBrowser3.Enter, AddressOf Me.MenuStrip1_Leave
        AddHandler WebBrowser3.DomClick, AddressOf Me.WebBrowser1_DomClick
        AddHandler WebBrowser3.DomMouseDown, AddressOf Me.WebBrowser1_DomMouseDown
        AddHandler WebBrowser3.DOMContentLoaded, AddressOf Me.hist 'Adds to history


        ' int is incremented here and decremented in imgClick, so it follows the number of tabs
        ' opened and closed through these paths.
        int += 1
        AddCB()

        ' Navigates the new last tab, which is not selected, to the copied link.
        CType(TabControl1.TabPages(TabControl1.TabCount - 1).Controls(0), Gecko.GeckoWebBrowser).Navigate(st)
    End Sub

    Private Sub CopyLinkLocationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyLinkLocationToolStripMenuItem.Click
        ' Copies the link under the context menu to the clipboard; there is no restore step here,
        ' unlike opening the link in a new tab.
        CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).CopyLinkLocation()
    End Sub

    Private Sub FindToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindToolStripMenuItem1.Click, FindToolStripMenuItem.Click, FindToolStripMenuItem2.Click
        ' Fullscreen is left first, so the find bar appears on a normal window.
        If Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None Then fullscreen()

        ' Calls the DOM window find with an empty search string; the last argument asks Gecko to
        ' show its find dialog, where the user types the search text.
        CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Window.DomWindow.Find(New Gecko.nsAString(""), False, False, False, True, True, True)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click, CopyToolStripMenuItem1.Click
        ' Select gives the browser focus first, so the editing command acts on the page and not on
        ' the menu that was just clicked. The three handlers below do the same.
        CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Select()
        CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).CopySelection()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click, CutToolStripMenuItem1.Click
        CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Select()
        CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).CutSelection()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click, PasteToolStripMenuItem1.Click
        CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Select()
        CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Paste()
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click, SelectAllToolStripMenuItem1.Click
        CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Select()
        CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).SelectAll()
    End Sub

    Private Sub SBar_ItemAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemEventArgs) Handles SBar.ItemAdded
        ' Each bookmark item added to SBar gets a MouseDown handler, so a middle click can open it
        ' in a new tab.
        AddHandler e.Item.MouseDown, AddressOf SBar_MouseDown
    End Sub

    Private Sub SBar_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles SBar.ItemClicked
        ' Holding Ctrl while clicking a bookmark opens it in a new tab; a plain click opens it in
        ' the current tab. The item's position in its parent strip picks the URL from
        ' My.Settings.Stars: for example, the third item opens Stars(2).
        If My.Computer.Keyboard.CtrlKeyDown Then
            Dim WebBrowser3 As New eWebbrowser
            TabControl1.TabPages.Add("                                                                                                                                                                                                                              ")

            WebBrowser3.Name = "Web Browser"
            WebBrowser3.Dock = DockStyle.Fill
            WebBrowser3.NoDefaultContextMenu = True 'Disables FireFox Context Menu
            WebBrowser3.ContextMenuStrip = ContextMenuStrip1

            TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(WebBrowser3)

            AddHandler WebBrowser3.ProgressChanged, AddressOf Me.Loading
            AddHandler WebBrowser3.Load, AddressOf Me.Done
            AddHandler WebBrowser3.NewWindowExtended, AddressOf Me.NWx
            AddHandler WebBrowser3.Navigated, AddressOf Me.WebBrowser1_Navigated 'Resets Stop Button to Refresh
            AddHandler WebBrowser3.CreateWindow2, AddressOf Me.cw2
            AddHandler WebBrowser3.DomContextMenu, AddressOf Me.WebBrowser1_DomContextMenu 'Custom Context Menu
            AddHandler WebBrowser3.Navigating, AddressOf Me.nving 'Sets Stop Button
            AddHandler WebBrowser3.DomKeyDown, AddressOf Me.WebBrowser1_DomKeyDown 'Shows Menu Bar On Alt
            AddHandler WebBrowser3.Enter, AddressOf Me.MenuStrip1_Leave
            AddHandler WebBrowser3.DomClick, AddressOf Me.WebBrowser1_DomClick
            AddHandler WebBrowser3.DomMouseDown, AddressOf Me.WebBrowser1_DomMouseDown
            AddHandler WebBrowser3.DOMContentLoaded, AddressOf Me.hist 'Adds to history


            int += 1
            AddCB()

            CType(TabControl1.TabPages(TabControl1.TabCount - 1).Controls(0), Gecko.GeckoWebBrowser).Navigate(My.Settings.Stars(e.ClickedItem.GetCurrentParent.Items.IndexOf(e.ClickedItem)))
        Else
            CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Navigate(My.Settings.Stars(e.ClickedItem.GetCurrentParent.Items.IndexOf(e.ClickedItem)))
        End If
        ' This flag is set after every bookmark click, the same as for clicks on the toolbars in
        ' ToolStrip1_Click.
        fc = True
    End Sub

    Private Sub ToolStripLabel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel3.Click
        fullscreen()
    End Sub

    ''' <summary>
    ''' The border style shows the current mode: None means fullscreen is on, so each call switches
    ''' to the other mode.
    ''' </summary>
    Private Sub fullscreen()
        If Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None Then
            ' Leaving fullscreen turns off TopMost, brings back the sizable maximized window and
            ' its strips, shows SBar only when the Sbar setting is on, and stops the fst timer.
            Me.TopMost = False
            Me.WindowState = FormWindowState.Maximized
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            Me.Width = 1300
            Me.Height = 622
            StatusStrip1.Visible = True
            ToolStrip1.Visible = True
            ToolStripDropDownButton3.Visible = True
            ToolStripLabel3.Visible = False

            If My.Settings.Sbar Then SBar.Visible = True
            If My.Settings.Sbar Then SBar.Visible = True
            fst.Enabled = False
        Else
            ' Entering fullscreen starts fst, keeps the form on top, removes the border and sizes
            ' the form to the screen bounds from (0,0). All the strips are hidden; fst then shows
            ' the toolbar again when the mouse nears the top edge.
            fst.Enabled = True
            Me.TopMost = True
            Me.WindowState = FormWindowState.Normal
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            Me.Top = 0
            Me.Left = 0
            Me.Width = My.Computer.Screen.Bounds.Size.Width
            Me.Height = My.Computer.Screen.Bounds.Size.Height
            StatusStrip1.Visible = False
            ToolStrip1.Visible = False
            ToolStripDropDownButton3.Visible = False
            ToolStripLabel3.Visible = True
            SBar.Visible = False
        End If
    End Sub

    Private Sub ShowFullscreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowFullscreenToolStripMenuItem.Click
        fullscreen()
    End Sub

    'Menu Controls
    Private Sub DownloadsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadsToolStripMenuItem.Click
        ' The downloads form is reused across calls. Each call disposes its old browser child, if
        ' any, and adds a fresh browser that loads the XUL downloads page.
        Dim url As String = "chrome://mozapps/content/downloads/downloads.xul"
        downloads.Icon = Icon
        downloads.Text = "Downloads"
        downloads.Width = 460
        downloads.Height = 430
        Dim mb As New Gecko.GeckoWebBrowser
        mb.NoDefaultContextMenu = True 'Disables FireFox Context Menu
        mb.Dock = DockStyle.Fill
        If downloads.Controls.Count > 0 Then downloads.Controls(0).Dispose()
        downloads.Controls.Add(mb)
        mb.Navigate(url)
        Try
            ' Show throws if the downloads form was disposed after an earlier close. In that case a
            ' new form is built and shown.
            downloads.Show()
        Catch ex As Exception
            ' A new form replaces the disposed one and gets the same browser, which was never
            ' added to a live form.
            downloads = New Form
            downloads.Icon = Icon
            downloads.Text = "Downloads"
            downloads.Width = 460
            downloads.Height = 430
            mb.NoDefaultContextMenu = True 'Disables FireFox Context Menu
            mb.Dock = DockStyle.Fill
            downloads.Controls.Add(mb)
            mb.Navigate(url)
            downloads.Show()
            downloads.Focus()
        End Try

        downloads.Focus()
    End Sub

    'Image Context Menu Controls
    Private Sub CopyImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyImageToolStripMenuItem.Click
        Try
            ' Copy fails when there is no image under the menu; the failure is ignored.
            CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).CopyImageContents()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CopyImageLocationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyImageLocationToolStripMenuItem.Click
        Try
            CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).CopyImageLocation()
        Catch ex As Exception
        End Try
    End Sub

    'Form Controls

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, ToolStrip1.KeyDown, MenuStrip1.KeyDown, StatusStrip1.KeyDown
        ' Pressing Alt without Ctrl or Shift switches the menu bar on or off. The key does nothing
        ' when the MenubarVis setting is true.
        If e.Alt And Not e.Control And Not e.Shift Then 'For Shows/Hides Menu Bar
            If My.Settings.MenubarVis = True Then
            Else
                MenuStrip1.Visible = Not MenuStrip1.Visible
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Alt rule as Form1_KeyDown, but for keys pressed inside a page, which the form's KeyDown
    ''' handler does not receive.
    ''' </summary>
    Sub WebBrowser1_DomKeyDown(ByVal sender As Object, ByVal e As Gecko.DomKeyEventArgs)
        'For shows/hides menu bar
        If e.AltKey And Not e.CtrlKey And Not e.ShiftKey Then
            If My.Settings.MenubarVis = True Then
            Else
                MenuStrip1.Visible = Not MenuStrip1.Visible
            End If
        End If

    End Sub

    Private Sub fst_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fst.Tick
        ' While fullscreen is on, the menu bar is kept hidden unless MenubarVis is true.
        If My.Settings.MenubarVis Then ' Checks to see if the menu bar visability setting is false
        Else
            MenuStrip1.Visible = False
        End If
        ' The gap between the two limits stops the toolbar from flickering. For example, at Y = 3
        ' a hidden toolbar appears; at Y = 20 nothing changes; at Y = 50 a visible toolbar hides.
        If Windows.Forms.Control.MousePosition.Y < 5 And ToolStrip1.Visible = False Then
            ToolStrip1.Visible = True
        ElseIf Windows.Forms.Control.MousePosition.Y > 40 And ToolStrip1.Visible = True Then
            ToolStrip1.Visible = False
        End If
    End Sub

    Private Sub ttt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttt.Tick
        pt = MousePosition
        EP = CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Document.ElementFromPoint(pt.X, pt.Y)

        ' Runs while the context menu is open. The image items are shown only when the page
        ' reports that they can act. Both image checks set ToolStripSeparator14, so the second
        ' check decides its final visibility.
        If CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).CanCopyImageLocation = False Then
            ToolStripSeparator14.Visible = False
            CopyImageLocationToolStripMenuItem.Visible = False
        Else
            ToolStripSeparator14.Visible = True
            CopyImageLocationToolStripMenuItem.Visible = True
        End If

        If CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).CanCopyImageContents = False Then
            ToolStripSeparator14.Visible = False
            CopyImageToolStripMenuItem.Visible = False
        Else
            ToolStripSeparator14.Visible = True
            CopyImageToolStripMenuItem.Visible = True
        End If


        ' When a link can be copied, only the link entries are shown and the page items are
        ' hidden. Otherwise the reverse applies, so the menu holds either the link items or the
        ' page items.
        If CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).CanCopyLinkLocation() = True Then
            LinkSep.Visible = True
            OpenLinkInNewTabToolStripMenuItem.Visible = True
            CopyLinkLocationToolStripMenuItem.Visible = True
            Sep1.Visible = False
            Sep2.Visible = False
            Sep3.Visible = False
            Sep4.Visible = False
            Sep5.Visible = False
            SaveAsToolStripMenuItem.Visible = False
            PrintToolStripMenuItem1.Visible = False
            StarThisPageToolStripMenuItem.Visible = False
            ViewPageSourceToolStripMenuItem1.Visible = False
            PageFactFileToolStripMenuItem1.Visible = False
            ZoomToolStripMenuItem.Visible = False
            FindToolStripMenuItem2.Visible = False
            CopyToolStripMenuItem1.Visible = False
            CutToolStripMenuItem1.Visible = False
            PasteToolStripMenuItem1.Visible = False
            SelectAllToolStripMenuItem1.Visible = False
        Else
            LinkSep.Visible = False
            OpenLinkInNewTabToolStripMenuItem.Visible = False
            CopyLinkLocationToolStripMenuItem.Visible = False
            Sep1.Visible = True
            Sep2.Visible = True
            Sep3.Visible = True
            Sep4.Visible = True
            Sep5.Visible = True
            SaveAsToolStripMenuItem.Visible = True
            PrintToolStripMenuItem1.Visible = True
            StarThisPageToolStripMenuItem.Visible = True
            ViewPageSourceToolStripMenuItem1.Visible = True
            PageFactFileToolStripMenuItem1.Visible = True
            ZoomToolStripMenuItem.Visible = True
            FindToolStripMenuItem2.Visible = True
            CopyToolStripMenuItem1.Visible = True
            CutToolStripMenuItem1.Visible = True
            PasteToolStripMenuItem1.Visible = True
            SelectAllToolStripMenuItem1.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Also wired to each browser's Enter event, so clicking into a page hides the menu bar unless
    ''' MenubarVis is true.
    ''' </summary>
    Sub MenuStrip1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuStrip1.Leave
        'Shows or hides the menu bar
        If My.Settings.MenubarVis Then ' Checks to see if the menu bar visability setting is false
        Else
            MenuStrip1.Visible = False
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, ShowDetailedHistoryToolStripMenuItem.Click
        ' Nothing opens unless the EnDHistory setting is on. The current page URL is given to
        ' dHistory before Show.
        If My.Settings.EnDHistory Then
            dHistory.adr = CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Document.Url.ToString
            dHistory.Show()
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            ' Fetches the favicon from the root of the selected page's host over plain http. The
            ' image is copied into a new Bitmap, so it still works after the response stream
            ' closes. Any failure (no host, a network error, data that is not an image) falls back
            ' to the page5 resource.
            Dim UrlString As String = "http://" + CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Document.Url.Host + "/favicon.ico"

            Dim WebRequest = HttpWebRequest.Create(UrlString)
            Dim Webresponse As HttpWebResponse = WebRequest.GetResponse
            Dim WebStream = Webresponse.GetResponseStream
            Dim img = New Bitmap(Image.FromStream(WebStream))
            Webresponse.Close()
            ToolStripButton2.Image = img
        Catch ex As Exception
            ToolStripButton2.Image = My.Resources.page5
        End Try
    End Sub

    'Help Menu Item
    Private Sub CreditsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreditsToolStripMenuItem.Click
        ' Builds a fixed credits page as HTML text.
        Dim html As String = "<html><head><title>EvsaVex Credits</title></head><body><center><h1>EvsaVex Credits</h1></center>" +
        "<span style=""font-size:125%;"">EvsaVex 3.0.0.0<br>" +
        "Made and Developed by: Valnetia Technologies 2009-2013<br>" +
        "Using Engine: Gecko 22.0 on XULRunner by Mozilla<br>" +
        "Special Thanks To: GeckoFX 22 developers</span></body></html>"

        ' Loads that HTML into the current tab under a fixed about: address rather than a real
        ' URL.
        CType(TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).LoadHtml(html, "about:browselorerCredits")
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked, MenuStrip1.ItemClicked 'Disables highlight
        ' Clicks on any item except the one named ToolStripComboBox set the same flag as the click
        ' handler below.
        If Not e.ClickedItem.Name = "ToolStripComboBox" Then fc = True
    End Sub

    Private Sub ToolStrip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip1.Click, SBar.Click, TabControl1.Click, MenuStrip1.Click
        fc = True
    End Sub

    Sub AddCB() ' Add close tab button
        Dim c As PictureBox
        ' The button belongs to the last tab, so it must be called just after a tab page is added.
        ' Its name holds that tab's index, which other handlers use to find it.
        Dim x As Integer = TabControl1.TabCount - 1
        c = New System.Windows.Forms.PictureBox
        c.Name = "cloz" + x.ToString
        c.Width = 24
        c.Height = TabControl1.ItemSize.Height - 1
        ' The button is placed 27 px in from the tab's right edge, in form coordinates. For
        ' example, a tab rect with Right 200 and Top 2, in a TabControl at Top 50, puts the 24 px
        ' button at (173, 53).
        c.Location = New Point((TabControl1.GetTabRect(x)).Right - 27, TabControl1.GetTabRect(x).Top + 1 + TabControl1.Top)
        c.SizeMode = PictureBoxSizeMode.StretchImage
        c.Image = My.Resources.cloz
        AddHandler c.Click, AddressOf imgClick   'assign handler
        Me.Controls.Add(c)
        c.BringToFront()
        ' nvurl is reset to an empty string whenever a close button is added.
        nvurl = ""
    End Sub

    Public Sub imgClick(ByVal sender As Object, ByVal e As System.EventArgs) 'Needed to make new close button
        ' Works out which tab was clicked by mapping the button's location back to tab-control
        ' coordinates. For example, (173, 53) minus a Top of 50 gives (173, 3), which falls inside
        ' that tab's rectangle.
        Dim pt As Point = CType(sender, Windows.Forms.PictureBox).Location
        pt.Y -= TabControl1.Top  'pt relative to tab control
        For x As Integer = 0 To TabControl1.TabCount - 1
            ' The loop limit is fixed when the loop starts, so after a removal the later indexes
            ' can be out of range. The errors this raises are caught and ignored.
            Try
                If TabControl1.GetTabRect(x).Contains(pt) Then
                    ' The last remaining tab cannot be closed.
                    If TabControl1.TabPages.Count <> 1 Then
                        ' The close button with the highest index is removed, not necessarily the
                        ' one clicked. This keeps the names cloz0 to cloz(n-1) continuous for
                        ' SBar_VisibleChanged.
                        Me.Controls.Remove(Me.Controls.Find("cloz" + (Me.TabControl1.TabCount - 1).ToString, True)(0))
                        ' The focus leaves the page first, as in the toolbar close.
                        TabControl1.Focus()
                        TabControl1.TabPages.RemoveAt(x)

                        ' Selects the tab to the left of the closed one; closing the first tab
                        ' leaves the selection to the TabControl.
                        If x <> 0 Then TabControl1.SelectTab(x - 1)
                        int -= 1
                    End If
                    ' Timer2 runs again even when the close was refused, undoing the pause set
                    ' while opening a link in a new tab.
                    Timer2.Enabled = True
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub


    Private Sub SBar_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SBar.VisibleChanged, ToolStrip1.VisibleChanged, MenuStrip1.VisibleChanged
        Dim y As Integer
        ' The close buttons are children of the form and not of the tab control, so they do not
        ' move with it. When a strip above it shows or hides, each button is moved down or up by
        ' that strip's height.
        If CType(sender, Windows.Forms.Control).Visible Then
            For y = 0 To TabControl1.TabCount - 1
                Me.Controls.Find("cloz" + y.ToString, True)(0).Top += CType(sender, Windows.Forms.Control).Height
            Next
        Else
            For y = 0 To TabControl1.TabCount - 1
                Me.Controls.Find("cloz" + y.ToString, True)(0).Top -= CType(sender, Windows.Forms.Control).Height
            Next
        End If
    End Sub

    Private Sub SBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' A middle click on a bookmark opens it in a new tab, using the same setup as the other
        ' new-tab paths.
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Dim WebBrowser3 As New eWebbrowser
            TabControl1.TabPages.Add("                                                                                                                                                                                                                              ")

            WebBrowser3.Name = "Web Browser"
            WebBrowser3.Dock = DockStyle.Fill
            WebBrowser3.NoDefaultContextMenu = True 'Disables FireFox Context Menu
            WebBrowser3.ContextMenuStrip = ContextMenuStrip1

            TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(WebBrowser3)

            AddHandler WebBrowser3.ProgressChanged, AddressOf Me.Loading
            AddHandler WebBrowser3.Load, AddressOf Me.Done
            AddHandler WebBrowser3.NewWindowExtended, AddressOf Me.NWx
            AddHandler WebBrowser3.Navigated, AddressOf Me.WebBrowser1_Navigated 'Resets Stop Button to Refresh
            AddHandler WebBrowser3.CreateWindow2, AddressOf Me.cw2
            AddHandler WebBrowser3.DomContextMenu, AddressOf Me.WebBrowser1_DomContextMenu 'Custom Context Menu
            AddHandler WebBrowser3.Navigating, AddressOf Me.nving 'Sets Stop Button
            AddHandler WebBrowser3.DomKeyDown, AddressOf Me.WebBrowser1_DomKeyDown 'Shows Menu Bar On Alt
            AddHandler WebBrowser3.Enter, AddressOf Me.MenuStrip1_Leave
            AddHandler WebBrowser3.DomClick, AddressOf Me.WebBrowser1_DomClick
            AddHandler WebBrowser3.DomMouseDown, AddressOf Me.WebBrowser1_DomMouseDown
            AddHandler WebBrowser3.DOMContentLoaded, AddressOf Me.hist 'Adds to history


            int += 1
            AddCB()
            ' The URL comes from My.Settings.Stars at the clicked item's index in its parent
            ' strip, the same mapping SBar_ItemClicked uses.
            CType(TabControl1.TabPages(TabControl1.TabCount - 1).Controls(0), Gecko.GeckoWebBrowser).Navigate(My.Settings.Stars(CType(sender, Windows.Forms.ToolStripItem).GetCurrentParent().Items.IndexOf(CType(sender, Windows.Forms.ToolStripItem))))
        End If
    End Sub

End Class
