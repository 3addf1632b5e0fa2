' Sets up the main browser window when it loads and handles the toolbar and menu commands that act
' on its tabs. The load handler sets engine preferences and a user-agent string, creates the first
' tab, fills the starred-page menu and bar, applies the saved theme and shows any saved reminder.
' Each tab holds one eWebbrowser as its first control, and every command here reaches the current
' page through TabControl1.SelectedTab.Controls(0), so that layout must hold. Opening and closing
' tabs keep the field int in step with the tab count, and closing also removes a control named
' "cloz" plus the last tab index.
Imports System.IO
Imports System.Resources
Imports Gecko
Imports System.Net.Mail
Imports System.Net
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps run in order, so an exception in any of them, such as a missing theme 10 image
    ''' file, skips every step after it, including the menu bar, focus and reminder.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' These engine preferences go to the default branch before the first browser is created
        ' further down in this handler.
        Gecko.GeckoPreferences.Default("extensions.blocklist.enabled") = False
        Gecko.GeckoPreferences.Default("media.peerconnection.enabled") = True
        Gecko.GeckoPreferences.Default("media.webaudio.enabled") = True
        Gecko.GeckoPreferences.Default("media.windows-media-foundation.enabled") = True
        Gecko.GeckoPreferences.Default("browser.download.manager.retention") = 2
        Gecko.GeckoPreferences.Default("browser.download.panel.removeFinishedDownloads") = False
        Gecko.GeckoPreferences.Default("browser.download.useToolkitUI") = True

        ' The WOW64 token stays in the user agent unless the first CPU's identifier contains
        ' "x86", in which case it becomes empty.
        Dim wow64 As String = " WOW64;"

        If Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Hardware\Description\System\CentralProcessor\0").GetValue("Identifier").ToString.Contains("x86") = True Then
            wow64 = ""
        End If

        ' Windows NT 6.1 is the fallback whenever the OS name matches none of the checks below.
        ' The checks run in order, and the first match wins.
        Dim num As String = "Windows NT 6.1;" & wow64

        If My.Computer.Info.OSFullName.Contains("XP") Then
            num = "Windows; U; Windows NT 5.1;" & wow64
        ElseIf My.Computer.Info.OSFullName.Contains("Vista") Then
            num = "Windows; U; Windows NT 6.0; " & wow64
        ElseIf My.Computer.Info.OSFullName.Contains("8") Then
            num = "Windows NT 6.2;" & wow64
        End If

        downloads = New Form

        ' The same string is written to the default and user branches, and the user value takes
        ' precedence in Gecko. For example, a 64-bit CPU with an OS name containing "7" gives
        ' "Mozilla/5.0 (Windows NT 6.1; WOW64; rv:22.0) Gecko/20100101 ...". An x86 CPU drops the
        ' WOW64 token.
        GeckoPreferences.Default("general.useragent.override") = "Mozilla/5.0 (" & num & " rv:22.0) Gecko/20100101 Browselorer/3.0"
        GeckoPreferences.User("general.useragent.override") = "Mozilla/5.0 (" & num & " rv:22.0) Gecko/20100101 Browselorer/3.0"

        Gecko.GeckoPreferences.Default("signon.rememberSignons") = True
        Gecko.GeckoPreferences.Default("signon.expireMasterPassword") = False
        Gecko.GeckoPreferences.Default("signon.SignonFileName") = "signons.txt"

        ' The login manager is fetched by its XPCOM contract ID after the signon preferences above
        ' are set.
        loginManager = Gecko.Xpcom.GetService(Of Gecko.nsILoginManager)("@mozilla.org/login-manager;1")
        AddHandler LauncherDialog.Download, AddressOf LauncherDialog_Download

        ToolStripLabel3.Visible = False

        ToolStripTextBox3.TextBox.Multiline = True
        ToolStripTextBox3.TextBox.WordWrap = False

        ' Item 6 of ToolStrip1 is the address box that ToolStripButton20 reads. The cast to TxtBox
        ' fails if the toolbar items are reordered.
        DirectCast(ToolStrip1.Items.Item(6), TxtBox).Multiline = True
        DirectCast(ToolStrip1.Items.Item(6), TxtBox).WordWrap = False

        ' The first tab is built the same way as in the new-tab commands below, apart from hooking
        ' Load instead of DocumentCompleted.
        Dim WebBrowser1 As New eWebbrowser

        ' The tab title is only spaces, so the header shows no text but takes its width from the
        ' number of spaces.
        TabControl1.TabPages.Add("                                                                                                                                                                                                                              ")

        WebBrowser1.Name = "Web Browser"
        WebBrowser1.Dock = DockStyle.Fill
        WebBrowser1.NoDefaultContextMenu = True
        WebBrowser1.ContextMenuStrip = ContextMenuStrip1


        ' The browser must be the page's first control, because the navigation commands fetch it
        ' through Controls(0).
        TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(WebBrowser1)

        AddHandler WebBrowser1.ProgressChanged, AddressOf Loading
        AddHandler WebBrowser1.Load, AddressOf Done

        AddHandler WebBrowser1.NewWindowExtended, AddressOf NWx
        AddHandler WebBrowser1.Navigated, AddressOf WebBrowser1_Navigated
        AddHandler WebBrowser1.CreateWindow2, AddressOf cw2
        AddHandler WebBrowser1.DomContextMenu, AddressOf WebBrowser1_DomContextMenu
        AddHandler WebBrowser1.Navigating, AddressOf nving
        AddHandler WebBrowser1.DomKeyDown, AddressOf WebBrowser1_DomKeyDown
        AddHandler WebBrowser1.Enter, AddressOf MenuStrip1_Leave
        AddHandler WebBrowser1.DomClick, AddressOf WebBrowser1_DomClick
        AddHandler WebBrowser1.DomMouseDown, AddressOf WebBrowser1_DomMouseDown
        AddHandler WebBrowser1.DOMContentLoaded, AddressOf hist

        ' int goes up once for each tab created, and the close commands bring it back down.
        int += 1
        AddCB()

        ' At this point the only tab is the selected one, so the home page loads into the tab just
        ' built.
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(My.Settings.HomePage)

        Dim i As Integer = 0

        ' The loop bound comes from Stars, but the text comes from StarNames. StarNames must have
        ' at least as many entries as Stars, or the index goes out of range.
        While Not i = My.Settings.Stars.Count

            StarredToolStripMenuItem.DropDownItems.Add(My.Settings.StarNames(i))

            i += 1

        End While

        If My.Settings.WebpagesTD = True Then

            WebpagesToDoToolStripMenuItem1.Visible = True

        End If

        If My.Settings.Sbar = True Then

            SBar.Visible = True

        Else

            SBar.Visible = False

        End If

        i = 0

        ' This builds the visible bar from the same lists, one item per starred page, each with an
        ' icon.
        While Not i = My.Settings.Stars.Count

            Dim img

            Try
                Dim Url As String = "http://" & New System.Uri(My.Settings.Stars.Item(i)).Host & "/favicon.ico"
                Dim webReq As Net.WebRequest = Net.WebRequest.Create(Url)
                ' The request runs once per star, one after another, on the UI thread during load.
                ' A bad URL, an HTTP error or data that is not an image all fall into the Catch
                ' block.
                Dim webResp As Net.HttpWebResponse = DirectCast(webReq.GetResponse(), Net.HttpWebResponse)
                Dim responseStream As Stream = webResp.GetResponseStream()
                img = New Bitmap(Image.FromStream(responseStream))
                webResp.Close()
            Catch ex As Exception
                ' The built-in page5 resource is the icon for any star whose favicon could not be
                ' fetched or decoded.
                img = My.Resources.page5
            End Try

            SBar.Items.Add(My.Settings.StarNames(i), img)

            Dim x As ToolStripItem = SBar.Items.Item(SBar.Items.Count - 1)

            ' A name of 31 or more characters gets a fixed width of 180 pixels. A name of 30 or
            ' fewer keeps automatic sizing.
            If x.Text.Length > 30 Then
                x.AutoSize = False
                x.Width = 180
            End If

            x.TextAlign = ContentAlignment.TopLeft
            x.TextImageRelation = TextImageRelation.ImageBeforeText
            x.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText

            i += 1

        End While

        ' The theme is compared as a string from "1" to "10". Any other value leaves the
        ' designer's colours and images unchanged. Themes 1 to 9 use built-in resources, and theme
        ' 6 alone colours the status strip green with no image.
        If My.Settings.SelectedTheme = "1" Then

            Me.ForeColor = Color.Black
            MenuStrip1.BackColor = Color.White
            StatusStrip1.BackColor = Color.White
            ToolStrip1.BackColor = Color.White

            MenuStrip1.BackgroundImage = Nothing
            StatusStrip1.BackgroundImage = Nothing
            ToolStrip1.BackgroundImage = Nothing

        ElseIf My.Settings.SelectedTheme = "2" Then

            Me.ForeColor = Color.Chocolate
            MenuStrip1.BackColor = Color.White
            StatusStrip1.BackColor = Color.White
            ToolStrip1.BackColor = Color.White

            MenuStrip1.BackgroundImage = My.Resources.texture2
            StatusStrip1.BackgroundImage = My.Resources.texture2
            ToolStrip1.BackgroundImage = My.Resources.texture2

        ElseIf My.Settings.SelectedTheme = "3" Then

            Me.ForeColor = Color.Black
            MenuStrip1.BackColor = Color.White
            StatusStrip1.BackColor = Color.White
            ToolStrip1.BackColor = Color.White

            MenuStrip1.BackgroundImage = My.Resources.texture3
            StatusStrip1.BackgroundImage = My.Resources.texture3
            ToolStrip1.BackgroundImage = My.Resources.texture3

        ElseIf My.Settings.SelectedTheme = "4" Then

            Me.ForeColor = Color.Black
            MenuStrip1.BackColor = Color.White
            StatusStrip1.BackColor = Color.White
            ToolStrip1.BackColor = Color.White

            MenuStrip1.BackgroundImage = My.Resources.pinktheme
            StatusStrip1.BackgroundImage = My.Resources.pinktheme2
            ToolStrip1.BackgroundImage = My.Resources.pinktheme

        ElseIf My.Settings.SelectedTheme = "5" Then

            Me.ForeColor = Color.Black
            MenuStrip1.BackColor = Color.White
            StatusStrip1.BackColor = Color.White
            ToolStrip1.BackColor = Color.White

            MenuStrip1.BackgroundImage = My.Resources.texture5
            StatusStrip1.BackgroundImage = My.Resources.texture52
            ToolStrip1.BackgroundImage = My.Resources.texture52

        ElseIf My.Settings.SelectedTheme = "6" Then

            Me.ForeColor = Color.Black
            MenuStrip1.BackColor = Color.White
            StatusStrip1.BackColor = Color.Green
            ToolStrip1.BackColor = Color.White

            MenuStrip1.BackgroundImage = My.Resources.nature1
            StatusStrip1.BackgroundImage = Nothing
            ToolStrip1.BackgroundImage = My.Resources.nature2

        ElseIf My.Settings.SelectedTheme = "7" Then

            Me.ForeColor = Color.Black
            MenuStrip1.BackColor = Color.White
            StatusStrip1.BackColor = Color.White
            ToolStrip1.BackColor = Color.White

            MenuStrip1.BackgroundImage = My.Resources.up
            StatusStrip1.BackgroundImage = My.Resources.statusSEVEN
            ToolStrip1.BackgroundImage = My.Resources.down

        ElseIf My.Settings.SelectedTheme = "8" Then

            Me.ForeColor = Color.Black
            MenuStrip1.BackColor = Color.White
            StatusStrip1.BackColor = Color.White
            ToolStrip1.BackColor = Color.White

            MenuStrip1.BackgroundImage = My.Resources.upsm
            StatusStrip1.BackgroundImage = My.Resources.statussm
            ToolStrip1.BackgroundImage = My.Resources.downsm

        ElseIf My.Settings.SelectedTheme = "9" Then

            Me.ForeColor = Color.Black
            MenuStrip1.BackColor = Color.White
            StatusStrip1.BackColor = Color.White
            ToolStrip1.BackColor = Color.White

            MenuStrip1.BackgroundImage = My.Resources.wood
            StatusStrip1.BackgroundImage = My.Resources.wood
            ToolStrip1.BackgroundImage = My.Resources.wood

        ElseIf My.Settings.SelectedTheme = "10" Then

            ' Theme 10 reads three image paths from the settings. A missing or unreadable file
            ' makes FromFile throw, which ends the load handler before the steps that follow.
            Me.ForeColor = Color.Black

            ' Image.FromFile keeps each file locked while the image is held in these fields.
            menuImage = Bitmap.FromFile(My.Settings.T10Menu)
            toolsImage = Bitmap.FromFile(My.Settings.T10Tools)
            statusImage = Bitmap.FromFile(My.Settings.T10Status)

            MenuStrip1.BackColor = Color.White
            StatusStrip1.BackColor = Color.White
            ToolStrip1.BackColor = Color.White

            MenuStrip1.BackgroundImage = menuImage
            StatusStrip1.BackgroundImage = statusImage
            ToolStrip1.BackgroundImage = toolsImage

        End If

        fc = True

        pff = New Form

        ' This setting can only show the menu bar. When it is False, the designer's visibility is
        ' kept.
        If My.Settings.MenubarVis = True Then
            MenuStrip1.Visible = True
        End If

        ' Focus goes to the current tab's browser so the page receives keyboard input straight
        ' away.
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Focus()

        ' An empty WTD means there is no reminder. Any other text is shown at every load until the
        ' user answers Yes.
        If My.Settings.WTD = "" Then
        Else
            Dim dx = MsgBox(My.Settings.WTD & vbNewLine & "-----------------" & vbNewLine & "This message is delivred from WebPages ToDo addon. It will appear every time you open Browselorer until you remove it." & vbNewLine & "Do you want to remove it now?", MsgBoxStyle.YesNo, "WebPages ToDo : Reminder")
            If dx = MsgBoxResult.Yes Then

                ' Clearing the setting is what stops the reminder. Answering No keeps it, so it
                ' appears again at the next load.
                My.Settings.WTD = ""
                MsgBox("Done!", MsgBoxStyle.OkOnly, "WebPages ToDo : Reminder")

            Else
                MsgBox("The message will appear the next time you open Browselorer.", MsgBoxStyle.OkOnly, "WebPages ToDo : Reminder")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opening a tab turns off Timer2. In this file, only the toolbar close button turns it back
    ''' on.
    ''' </summary>
    Private Sub ToolStripButton22_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton22.Click

        Timer2.Enabled = False

        Dim WebBrowser1 As New eWebbrowser

        TabControl1.TabPages.Add("                                                                                                                                                                                                                              ")

        ' SelectTab runs before int is incremented, so int is still the old tab count. That count
        ' equals the index of the page just added: with 2 tabs and int at 2, index 2 is the new
        ' third tab.
        TabControl1.SelectTab(int)

        WebBrowser1.Name = "Web Browser"
        WebBrowser1.Dock = DockStyle.Fill
        WebBrowser1.NoDefaultContextMenu = True
        WebBrowser1.ContextMenuStrip = ContextMenuStrip1

        TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(WebBrowser1)

        AddHandler WebBrowser1.ProgressChanged, AddressOf Loading
        ' Unlike the first tab, this tab hooks DocumentCompleted instead of Load.
        AddHandler WebBrowser1.DocumentCompleted, AddressOf Done

        AddHandler WebBrowser1.NewWindowExtended, AddressOf NWx
        AddHandler WebBrowser1.Navigated, AddressOf WebBrowser1_Navigated
        AddHandler WebBrowser1.CreateWindow2, AddressOf cw2
        AddHandler WebBrowser1.DomContextMenu, AddressOf WebBrowser1_DomContextMenu
        AddHandler WebBrowser1.Navigating, AddressOf nving
        AddHandler WebBrowser1.DomKeyDown, AddressOf WebBrowser1_DomKeyDown
        AddHandler WebBrowser1.Enter, AddressOf MenuStrip1_Leave
        AddHandler WebBrowser1.DomClick, AddressOf WebBrowser1_DomClick
        AddHandler WebBrowser1.DomMouseDown, AddressOf WebBrowser1_DomMouseDown
        AddHandler WebBrowser1.DOMContentLoaded, AddressOf hist

        int += 1
        AddCB()

        ' NewTabBlank chooses between about:blank and the home page for the new tab. The tab is
        ' addressed as the last page, not the selected one.
        If My.Settings.NewTabBlank = True Then
            DirectCast(TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Item(0), GeckoWebBrowser).Navigate("about:blank")
        Else
            DirectCast(TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Item(0), GeckoWebBrowser).Navigate(My.Settings.HomePage)

        End If
    End Sub

    ''' <summary>
    ''' The check on a count of 1 keeps at least one tab open. Timer2 is turned back on in both
    ''' branches, even when nothing was closed.
    ''' </summary>
    Private Sub ToolStripButton23_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton23.Click

        If TabControl1.TabPages.Count = 1 Then
        Else

            ' The control name uses the last tab's index, not the selected one. With 3 tabs it
            ' removes "cloz2" even when the first tab is being closed.
            Controls.Remove(Controls.Find("cloz" & (TabControl1.TabPages.Count - 1).ToString, True)(0))
            ' The focus leaves the page first: Mono's TabControl fails when the page that holds it is removed.
            TabControl1.Focus()
            TabControl1.TabPages.RemoveAt(TabControl1.SelectedIndex)
            ' After the removal, the last remaining tab is always selected, whichever tab was
            ' closed.
            TabControl1.SelectTab(TabControl1.TabPages.Count - 1)

            ' int drops by one to stay in step with the tab count.
            int -= 1

        End If

        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Back and Forward act only on the browser in the selected tab.
    ''' </summary>
    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GoBack()
    End Sub
    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GoForward()
    End Sub
    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        ' One button does both jobs: it stops a page that is still loading and reloads an idle
        ' one.
        If DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).IsBusy Then
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Stop()
        Else
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Reload()
        End If
    End Sub
    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(My.Settings.HomePage)
    End Sub
    Private Sub ToolStripButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton20.Click
        ' This one address is caught here and opens the credits handler with Nothing arguments
        ' instead of navigating. Any other text is passed to Navigate as typed.
        If ToolStrip1.Items.Item(6).Text = "about:browselorerCredits" Then
            CreditsToolStripMenuItem_Click(Nothing, Nothing)
        Else
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(ToolStrip1.Items.Item(6).Text)
        End If
    End Sub
    Private Sub ToolStripButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton21.Click
        ' The query is encoded and placed between SE1 and SE2. Example: SE1 "…?q=", text
        ' "cats & dogs", SE2 "" gives "…?q=cats%20%26%20dogs".
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(My.Settings.SE1 & Uri.EscapeDataString(ToolStripTextBox3.Text) & My.Settings.SE2)
    End Sub

    ''' <summary>
    ''' Two menu items share this handler. The dialog offers only .html, and the chosen path is
    ''' passed to SaveDocument for the current tab.
    ''' </summary>
    Private Sub SaveDocumentAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDocumentAsToolStripMenuItem.Click, SavePageAsToolStripMenuItem.Click

        Dim SaveFileDialog1 As New SaveFileDialog
        SaveFileDialog1.Title = "Save As"
        SaveFileDialog1.Filter = "HTML File (*.html)|*.html"

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).SaveDocument(SaveFileDialog1.FileName)
        End If

    End Sub

    ''' <summary>
    ''' The chosen file path is navigated to in the current tab, so the file opens as a page.
    ''' </summary>
    Private Sub OpenDocumentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenDocumentToolStripMenuItem.Click, OpenToolStripMenuItem.Click
        Dim OpenFileDialog1 As New OpenFileDialog

        OpenFileDialog1.Title = "Open File"

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(OpenFileDialog1.FileName)
        End If

    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising the form's closing events.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click, ExitToolStripMenuItem1.Click

        End

    End Sub

    ''' <summary>
    ''' This menu command does the same as ToolStripButton22, including turning off Timer2.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click, NewToolStripMenuItem1.Click

        Timer2.Enabled = False

        Dim WebBrowser1 As New eWebbrowser

        TabControl1.TabPages.Add("                                                                                                                                                                                                                              ")

        TabControl1.SelectTab(int)

        WebBrowser1.Name = "Web Browser"
        WebBrowser1.Dock = DockStyle.Fill
        WebBrowser1.NoDefaultContextMenu = True
        WebBrowser1.ContextMenuStrip = ContextMenuStrip1

        TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(WebBrowser1)

        AddHandler WebBrowser1.ProgressChanged, AddressOf Loading
        ' The handlers are the same as the toolbar path's.
        AddHandler WebBrowser1.DocumentCompleted, AddressOf Done

        AddHandler WebBrowser1.NewWindowExtended, AddressOf NWx
        AddHandler WebBrowser1.Navigated, AddressOf WebBrowser1_Navigated
        AddHandler WebBrowser1.CreateWindow2, AddressOf cw2
        AddHandler WebBrowser1.DomContextMenu, AddressOf WebBrowser1_DomContextMenu
        AddHandler WebBrowser1.Navigating, AddressOf nving
        AddHandler WebBrowser1.DomKeyDown, AddressOf WebBrowser1_DomKeyDown
        AddHandler WebBrowser1.Enter, AddressOf MenuStrip1_Leave
        AddHandler WebBrowser1.DomClick, AddressOf WebBrowser1_DomClick
        AddHandler WebBrowser1.DomMouseDown, AddressOf WebBrowser1_DomMouseDown
        AddHandler WebBrowser1.DOMContentLoaded, AddressOf hist

        int += 1
        AddCB()

        If My.Settings.NewTabBlank = True Then
            DirectCast(TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Item(0), GeckoWebBrowser).Navigate("about:blank")
        Else
            DirectCast(TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Item(0), GeckoWebBrowser).Navigate(My.Settings.HomePage)

        End If

    End Sub

    ''' <summary>
    ''' Unlike the toolbar close button, this menu close returns early with one tab and never turns
    ''' Timer2 back on.
    ''' </summary>
    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click, CloseToolStripMenuItem1.Click

        If TabControl1.TabPages.Count = 1 Then
            Return
        Else

            Controls.Remove(Controls.Find("cloz" & (TabControl1.TabPages.Count - 1).ToString, True)(0))
            TabControl1.Focus()
            TabControl1.TabPages.RemoveAt(TabControl1.SelectedIndex)
            TabControl1.SelectTab(TabControl1.TabPages.Count - 1)

            int -= 1

        End If

    End Sub

    ''' <summary>
    ''' This handler only registers PrintPromptingServiceFactory with the engine. It opens no dialog
    ''' itself.
    ''' </summary>
    Private Sub PageSetupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click

        BaseNsFactory(Of PrintPromptingServiceFactory).Register()

    End Sub

End Class
