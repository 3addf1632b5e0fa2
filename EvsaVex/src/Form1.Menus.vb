' Handles the main window's menu, address-bar, search-box and page events, and most handlers act
' on the GeckoWebBrowser that is the first control of the selected tab page. Text typed in the
' address item ToolStrip1.Items(6) is sent to that browser, and shortcut keys can fill it from
' txtlb or append ".com". hist records each new page in three parallel settings lists (History,
' HistoryD, HistoryN), using the field nvurl to skip repeats, and WebBrowser1_Navigated runs the
' blacklist check and loads a favicon. Several handlers call fullscreen() first when the form is
' borderless, before they show another window or dialog.
Imports Gecko.Events
Imports Gecko
Imports System.Net.Dns
Imports System.Security.Permissions
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter navigates, Alt+Enter or Insert append ".com" first, and Alt+1 to Alt+5 (top row or
    ''' numpad) load an entry from txtlb. Each branch swallows any exception in an empty Catch, so a
    ''' failed cast or a missing entry leaves the page unchanged.
    ''' </summary>
    Public Sub ToolStripComboBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStripComboBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If e.Alt = False Then
                Try
                    ' Navigation runs only while the box's sel member is False. When it is True,
                    ' Enter does nothing.
                    If DirectCast(ToolStrip1.Items(6), TxtBox).sel = False Then
                        ' This exact text is never sent to Gecko. It opens the credits handler,
                        ' which is called with Nothing for both arguments, so that handler must
                        ' not read sender or e.
                        If ToolStrip1.Items(6).Text = "about:browselorerCredits" Then
                            CreditsToolStripMenuItem_Click(Nothing, Nothing)
                        Else
                            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(ToolStrip1.Items(6).Text)
                        End If
                        ' Focus moves to the page after navigating, so later keys go to the page
                        ' and not to the address box.
                        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Focus()
                    End If
                Catch ex As Exception

                End Try
            Else
                ' ".com" is appended without checking the text, so "example" becomes
                ' "example.com", and text that already ends in ".com" gets a second one.
                ToolStrip1.Items(6).Text = ToolStrip1.Items(6).Text + ".com"
                Try
                    DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(ToolStrip1.Items(6).Text)
                    DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Focus()
                Catch ex As Exception

                End Try
            End If
        ElseIf e.KeyCode = Keys.Insert Then
            ' Insert behaves like Alt+Enter but needs no modifier key.
            ToolStrip1.Items(6).Text = ToolStrip1.Items(6).Text + ".com"
            Try
                DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(ToolStrip1.Items(6).Text)
                DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Focus()
            Catch ex As Exception

            End Try
        ElseIf (e.KeyCode = Keys.D1 Or e.KeyCode = Keys.NumPad1) And e.Alt Then
            Try
                ' Alt+1 loads txtlb entry 0. If txtlb is empty, the index throws before the
                ' assignment, so the address text stays unchanged and the Catch hides the error.
                ToolStrip1.Items(6).Text = txtlb.Items(0).ToString
                If ToolStrip1.Items(6).Text = "about:browselorerCredits" Then
                    CreditsToolStripMenuItem_Click(Nothing, Nothing)
                Else
                    DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(ToolStrip1.Items(6).Text)
                End If
                DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Focus()
            Catch ex As Exception

            End Try
        ElseIf (e.KeyCode = Keys.D2 Or e.KeyCode = Keys.NumPad2) And e.Alt Then
            Try
                ' Digit n loads txtlb entry n−1, so Alt+2 needs at least two entries.
                ToolStrip1.Items(6).Text = txtlb.Items(1).ToString
                If ToolStrip1.Items(6).Text = "about:browselorerCredits" Then
                    CreditsToolStripMenuItem_Click(Nothing, Nothing)
                Else
                    DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(ToolStrip1.Items(6).Text)
                End If
                DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Focus()
            Catch ex As Exception

            End Try
        ElseIf (e.KeyCode = Keys.D3 Or e.KeyCode = Keys.NumPad3) And e.Alt Then
            Try
                ' Alt+3 reads index 2 and otherwise repeats the Alt+1 steps.
                ToolStrip1.Items(6).Text = txtlb.Items(2).ToString
                If ToolStrip1.Items(6).Text = "about:browselorerCredits" Then
                    CreditsToolStripMenuItem_Click(Nothing, Nothing)
                Else
                    DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(ToolStrip1.Items(6).Text)
                End If
                DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Focus()
            Catch ex As Exception

            End Try
        ElseIf (e.KeyCode = Keys.D4 Or e.KeyCode = Keys.NumPad4) And e.Alt Then
            Try
                ' Alt+4 reads index 3.
                ToolStrip1.Items(6).Text = txtlb.Items(3).ToString
                If ToolStrip1.Items(6).Text = "about:browselorerCredits" Then
                    CreditsToolStripMenuItem_Click(Nothing, Nothing)
                Else
                    DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(ToolStrip1.Items(6).Text)
                End If
                DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Focus()
            Catch ex As Exception

            End Try
        ElseIf (e.KeyCode = Keys.D5 Or e.KeyCode = Keys.NumPad5) And e.Alt Then
            Try
                ' Alt+5 reads index 4, the highest entry any shortcut can reach.
                ToolStrip1.Items(6).Text = txtlb.Items(4).ToString
                If ToolStrip1.Items(6).Text = "about:browselorerCredits" Then
                    CreditsToolStripMenuItem_Click(Nothing, Nothing)
                Else
                    DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(ToolStrip1.Items(6).Text)
                End If
                DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Focus()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem1.Click, SettingsToolStripMenuItem2.Click, SettingsToolStripMenuItem.Click
        Settings.Show()
    End Sub
    Private Sub ViewPageSourceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewPageSourceToolStripMenuItem.Click, ViewPageSourceToolStripMenuItem2.Click
        ' Two menu items share this handler. It throws if the selected tab's first control is not
        ' a GeckoWebBrowser, because there is no Try.
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).ViewSource()
    End Sub
    ''' <summary>
    ''' The clicked item's position in its drop-down is used as the index into My.Settings.Stars, so
    ''' the menu order must match the order of that collection. Holding Ctrl opens the star in a new
    ''' tab; otherwise the current tab navigates. fc is set to True on both paths.
    ''' </summary>
    Private Sub StarredToolStripMenuItem_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles StarredToolStripMenuItem.DropDownItemClicked
        If My.Computer.Keyboard.CtrlKeyDown Then
            Dim wb As New eWebbrowser
            ' The new page is added last, which is why every later step addresses it as TabCount -
            ' 1.
            TabControl1.TabPages.Add("                                                                                                                                                                                                                              ")
            wb.Name = "Web Browser"
            wb.Dock = DockStyle.Fill
            wb.NoDefaultContextMenu = True
            wb.ContextMenuStrip = ContextMenuStrip1
            ' The browser must be the page's first control, because every handler in this file
            ' reads Controls(0).
            TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(wb)
            ' The new tab gets the same progress, navigation, DOM and history handlers as the
            ' other tabs. Without the Navigated and DOMContentLoaded wiring, this tab would skip
            ' the blacklist check and record no history.
            AddHandler wb.ProgressChanged, AddressOf Loading
            AddHandler wb.Load, AddressOf Done
            AddHandler wb.NewWindowExtended, AddressOf NWx
            AddHandler wb.Navigated, AddressOf WebBrowser1_Navigated
            AddHandler wb.CreateWindow2, AddressOf cw2
            AddHandler wb.DomContextMenu, AddressOf WebBrowser1_DomContextMenu
            AddHandler wb.Navigating, AddressOf nving
            AddHandler wb.DomKeyDown, AddressOf WebBrowser1_DomKeyDown
            AddHandler wb.Enter, AddressOf MenuStrip1_Leave
            AddHandler wb.DomClick, AddressOf WebBrowser1_DomClick
            AddHandler wb.DomMouseDown, AddressOf WebBrowser1_DomMouseDown
            AddHandler wb.DOMContentLoaded, AddressOf hist
            ' The brackets are needed because int is a keyword in Visual Basic.
            [int] += 1
            AddCB()
            ' This addresses the last page directly rather than SelectedTab, so the star opens in
            ' the new tab whether or not that tab has been selected.
            DirectCast(TabControl1.TabPages(TabControl1.TabCount - 1).Controls(0), GeckoWebBrowser).Navigate(My.Settings.Stars(e.ClickedItem.GetCurrentParent.Items.IndexOf(e.ClickedItem)))
        Else
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(My.Settings.Stars(e.ClickedItem.GetCurrentParent.Items.IndexOf(e.ClickedItem)))
        End If
        fc = True
    End Sub
    ''' <summary>
    ''' A fresh form is built on every click. Three auto-sized labels docked left make columns of
    ''' field names, " : " separators and values, each five lines joined by vbCrLf, so row n of each
    ''' column lines up.
    ''' </summary>
    Private Sub PageFactFileToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFactFileToolStripMenuItem.Click, PageFactFileToolStripMenuItem1.Click, PageFactFileToolStripMenuItem3.Click, PageFactFileToolStripMenuItem4.Click
        If FormBorderStyle = Windows.Forms.FormBorderStyle.None Then
            fullscreen()
        End If
        Dim generaltext, rootText, labtext As String
        Dim tf As Font
        Dim gb1 As GroupBox
        Dim lab1, lab2, lab3 As Label
        ' All page data is read before any UI is built. A missing Document or Url throws here, and
        ' with no Try the exception leaves the handler before pff changes.
        Dim title As String = DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).DocumentTitle
        Dim address As String = DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Url.ToString
        Dim rootDomain As String = DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Document.Domain
        Dim pname As String = DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).DomDocument.ContentType
        Dim pd As String = DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).SecurityState.ToString
        ' The state name is mapped to a label: "Broken" gives "Dangerous website!", "Insecure"
        ' gives "No security information", and every other name gives "Secure website".
        If pd = "Broken" Then
            pd = "Dangerous website!"
        Else
            If pd = "Insecure" Then
                pd = "No security information"
            Else
                pd = "Secure website"
            End If
        End If
        tf = New Font("Arial", 11)
        ' pff is reassigned without closing the earlier form, so opening the fact file again
        ' leaves the previous window on screen.
        pff = New Form
        pff.Font = tf
        pff.Text = "Page Fact File"
        pff.Icon = Me.Icon
        pff.Width = 600
        pff.BackColor = Color.White
        pff.Padding = New Padding(5)
        generaltext = "Document Title" + vbCrLf _
                        + "Document Address (URL)" + vbCrLf _
                        + "Content Type" + vbCrLf _
                        + "Root Domain" + vbCrLf _
                        + "Security State"
        rootText = " : " + vbCrLf _
            + " : " + vbCrLf _
            + " : " + vbCrLf _
            + " : " + vbCrLf _
            + " : "

        labtext = title + vbCrLf _
                + address + vbCrLf _
                + pname + vbCrLf _
                + rootDomain + vbCrLf _
                + pd

        pff.Controls.Clear()
        gb1 = New GroupBox
        gb1.Text = "General Information"
        gb1.Margin = New Padding(5)
        gb1.Dock = DockStyle.Top
        gb1.Height = 120
        lab1 = New Label
        lab1.AutoSize = True
        lab1.Text = generaltext
        lab1.Dock = DockStyle.Left
        lab2 = New Label
        lab2.AutoSize = True
        lab2.Text = rootText
        lab2.Dock = DockStyle.Left
        lab3 = New Label
        lab3.AutoSize = True
        lab3.Text = labtext
        lab3.Dock = DockStyle.Left
        ' The Detailed History box is added only when EnDHistory is set. It is added before gb1,
        ' so it docks below the General Information box.
        If My.Settings.EnDHistory Then
            Dim gb2 As New GroupBox
            gb2.Text = "Detailed History"
            gb2.Margin = New Padding(5)
            gb2.Dock = DockStyle.Top
            gb2.Height = 77
            Dim StartSearch_Btn As New Button
            StartSearch_Btn.Text = "Detailed History"
            StartSearch_Btn.Width = 100
            StartSearch_Btn.Height = 40
            StartSearch_Btn.Dock = DockStyle.Top
            ' The button reuses ToolStripButton2_Click, which receives the button as sender.
            AddHandler StartSearch_Btn.Click, AddressOf ToolStripButton2_Click
            gb2.Controls.Add(StartSearch_Btn)
            pff.Controls.Add(gb2)

        End If
        ' WinForms docks controls in reverse order of addition, so adding lab3, lab2, lab1 puts
        ' lab1 (names) leftmost and lab3 (values) rightmost. Adding gb1 last puts it at the top of
        ' the form.
        gb1.Controls.Add(lab3)
        gb1.Controls.Add(lab2)
        gb1.Controls.Add(lab1)
        pff.Controls.Add(gb1)
        pff.Show()
        pff.Focus()
    End Sub
    Private Sub ViewPageSourceToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewPageSourceToolStripMenuItem1.Click
        If FormBorderStyle = Windows.Forms.FormBorderStyle.None Then
            fullscreen()
        End If
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).ViewSource()
    End Sub
    Private Sub StarThisPageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StarThisPageToolStripMenuItem.Click, StarThisPageToolStripMenuItem2.Click
        If FormBorderStyle = Windows.Forms.FormBorderStyle.None Then
            fullscreen()
        End If
        ' STARorHOME serves both starring and home-page setting: tab 0 is selected here, and tab 1
        ' is selected in the home-page handler below.
        STARorHOME.TabControl1.SelectTab(0)
        STARorHOME.Show()
    End Sub
    Private Sub StopToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopToolStripMenuItem2.Click
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Stop()
    End Sub
    ''' <summary>
    ''' One item acts as both stop and refresh: while the page is loading it stops, otherwise it
    ''' reloads.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem2.Click, RefreshToolStripMenuItem1.Click
        Dim wb As GeckoWebBrowser = DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser)
        If wb.IsBusy Then
            wb.Stop()
        Else
            wb.Reload()
        End If
    End Sub
    Private Sub ForwardToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForwardToolStripMenuItem2.Click, ForwardToolStripMenuItem1.Click
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GoForward()
    End Sub
    Private Sub BackToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackToolStripMenuItem2.Click, BackToolStripMenuItem1.Click
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GoBack()
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click, AboutToolStripMenuItem1.Click
        About.Show()
    End Sub
    Private Sub WebpagesToDoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebpagesToDoToolStripMenuItem.Click
        WebpagesTD.Show()
    End Sub
    Private Sub SetThisPageAsHomePageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetThisPageAsHomePageToolStripMenuItem1.Click
        STARorHOME.TabControl1.SelectTab(1)
        STARorHOME.Show()
    End Sub
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        If FormBorderStyle = Windows.Forms.FormBorderStyle.None Then
            fullscreen()
        End If
        Dim saveAs As New SaveFileDialog
        saveAs.Title = "Save As"
        saveAs.Filter = "HTML File (*.html)|*.html"
        If saveAs.ShowDialog = Windows.Forms.DialogResult.OK Then
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).SaveDocument(saveAs.FileName)
        End If
    End Sub
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' The print prompting factory is registered on every click before Print is called. Any
        ' print failure is swallowed.
        BaseNsFactory(Of PrintPromptingServiceFactory).Register()
        Try
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.Print()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click

    End Sub

    Private Sub PrintToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem1.Click
        If FormBorderStyle = Windows.Forms.FormBorderStyle.None Then
            fullscreen()
        End If
        BaseNsFactory(Of PrintPromptingServiceFactory).Register()
        Try
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.Print()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Both search boxes share this handler. The cast on sender picks whichever box received Enter.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStripTextBox1.KeyDown, ToolStripTextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The typed box's query is encoded and placed between the two stored parts. For
            ' example, SE1 "a", text "b&c" and SE2 "d" give "ab%26cd".
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Navigate(My.Settings.SE1 + Uri.EscapeDataString(DirectCast(sender, ToolStripTextBox).Text) + My.Settings.SE2)
        End If
    End Sub
    ''' <summary>
    ''' Runs on DOMContentLoaded. nvurl holds the last URL seen, so the same URL arriving twice in a
    ''' row is recorded once, while returning to it after another page records it again. Each
    ''' recording branch adds exactly one item to each of the three lists, which keeps them
    ''' index-aligned.
    ''' </summary>
    Public Sub hist(ByVal sender As Object, ByVal e As Gecko.DomEventArgs)
        If nvurl = DirectCast(sender, GeckoWebBrowser).Document.Url.ToString Then
            Exit Sub
        End If
        If My.Settings.EnHistory Then
            ' about:blank is recorded with an empty title when there is back history. A fresh
            ' tab's about:blank with no back history falls through both branches and is not
            ' recorded.
            If DirectCast(sender, GeckoWebBrowser).Document.Url.ToString = "about:blank" And DirectCast(sender, GeckoWebBrowser).CanGoBack = True Then
                My.Settings.History.Add(DirectCast(sender, GeckoWebBrowser).Document.Url.ToString)
                ' The timestamp is the current culture's short date and short time joined by a
                ' space.
                My.Settings.HistoryD.Add(Date.Now.ToShortDateString & " " & Date.Now.ToShortTimeString)
                My.Settings.HistoryN.Add("")
            Else
                If Not (DirectCast(sender, GeckoWebBrowser).Document.Url.ToString = "about:blank" And DirectCast(sender, GeckoWebBrowser).CanGoBack = False) Then
                    My.Settings.History.Add(DirectCast(sender, GeckoWebBrowser).Document.Url.ToString)

                    My.Settings.HistoryD.Add(Date.Now.ToShortDateString & " " & Date.Now.ToShortTimeString)
                    My.Settings.HistoryN.Add(DirectCast(sender, GeckoWebBrowser).DocumentTitle.ToString)
                End If
            End If

            ' An open History window is rebuilt from scratch so it shows the new entry.
            If History.Visible Then
                History.ListView1.Items.Clear()
                History.FillList()
            End If
        End If
        ' nvurl updates even while history is off, so turning history on later does not record the
        ' page already shown.
        nvurl = DirectCast(sender, GeckoWebBrowser).Document.Url.ToString
    End Sub
    Sub WebBrowser1_Navigated(ByVal sender As Object, ByVal e As GeckoNavigatedEventArgs)
        ' The blacklist check uses the browser that fired the event.
        CheckBlacklist(DirectCast(sender, GeckoWebBrowser))

        Try
            Dim browserUrl As String = "http://" + DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Document.Url.Host + "/favicon.ico"
            Dim tarr As System.Net.WebRequest
            tarr = System.Net.WebRequest.Create(browserUrl)
            Dim responsearr As System.Net.HttpWebResponse
            ' The request runs synchronously on the UI thread, so the window waits until the
            ' server replies or fails.
            responsearr = DirectCast(tarr.GetResponse(), System.Net.HttpWebResponse)
            Dim icostream As IO.Stream = responsearr.GetResponseStream
            ' Copying into a new Bitmap keeps the image usable after the response is closed,
            ' because an image from Image.FromStream needs its stream to stay open.
            Dim img As Image = New Bitmap(Image.FromStream(icostream))
            responsearr.Close()
            ToolStripButton2.Image = img
        Catch ex As Exception
            ' Any failure (an error status, no network, or data that is not an image) falls back
            ' to the bundled page5 icon.
            ToolStripButton2.Image = My.Resources.page5
        End Try
    End Sub

    Private Sub ManageHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageHistoryToolStripMenuItem.Click
        History.Show()
    End Sub

    Private Sub ClearAllHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllHistoryToolStripMenuItem.Click, ClearHistoryToolStripMenuItem.Click
        ' Only a Yes answer clears anything. All three history lists and the list view are cleared
        ' together, so the lists stay aligned.
        If MsgBox("Are you sure you want to clear all history ?", MsgBoxStyle.YesNo, "EvsaVex") = MsgBoxResult.Yes Then
            My.Settings.History.Clear()
            My.Settings.HistoryD.Clear()
            My.Settings.HistoryN.Clear()
            History.ListView1.Items.Clear()
        End If
    End Sub

    Private Sub DefaultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultToolStripMenuItem.Click
        ' Each zoom item sets full-page zoom and resets text zoom to 1, so only the chosen factor
        ' applies. Items 2 to 8 give 0.75, 0.5, 0.25, 1.25, 1.5, 1.75 and 2.
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(1)
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.TextZoom = 1
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The factor 0.75 shrinks the page to three quarters of its normal size.
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(0.75)
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.TextZoom = 1
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(0.5)
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.TextZoom = 1
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(0.25)
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.TextZoom = 1
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' Factors above 1 enlarge the page; 1.25 makes it a quarter larger.
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(1.25)
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.TextZoom = 1
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(1.5)
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.TextZoom = 1
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(1.75)
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.TextZoom = 1
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        ' The factor 2 is the largest these zoom items set.
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(2)
        DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.TextZoom = 1
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        ' Items 12 to 15 repeat the factors 1.25 to 2 but are wrapped in Try, so a tab without a
        ' browser is ignored instead of raising an error.
        Try
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(2)
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.TextZoom = 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        Try
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(1.75)
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.TextZoom = 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        Try
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(1.5)
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.TextZoom = 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        Try
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(1.25)
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.TextZoom = 1
        Catch ex As Exception

        End Try
    End Sub


    Private Sub DefaultToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultToolStripMenuItem1.Click
        Try
            ' 1.0 restores normal size, matching the Default item above, but any failure is
            ' swallowed.
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).GetMarkupDocumentViewer.SetFullZoomAttribute(1.0)
            DirectCast(TabControl1.SelectedTab.Controls(0), GeckoWebBrowser).Window.TextZoom = 1
        Catch ex As Exception

        End Try
    End Sub
End Class
