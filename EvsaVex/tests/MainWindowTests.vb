Imports System.Diagnostics

''' <summary>
''' The start, the address box, detailed history, stars, themes, Webpages ToDo, full screen, Help and
''' closing, through the program's own menus, buttons and key handlers. With no window manager under
''' Xvfb no window is active, so the tests that need it (suggestion list, Ctrl key) focus the main
''' window with xdotool, as a click would.
''' </summary>
Public Class MainWindowTests
    ' Startup asks for a set password before the browser opens.
    <Fact>
    Public Sub StartAsksForThePasswordAndOpensOnlyWithTheRightOne()
        Ui.Run(Sub()
                   ResetSettings()
                   Saved.Password = "open sesame"
                   Restart()
                   Dim gate = Forms.Startup
                   Pump(300)
                   Assert.True(gate.Visible)
                   Assert.False(Main.Visible)

                   gate.TextBox1.Text = "open sesam"
                   Answer("OK")
                   gate.Button1.PerformClick()
                   Assert.Equal({"EvsaVex: Wrong password, try again."}, Answered)
                   Pump(300)
                   Assert.False(Main.Visible)
                   Assert.True(gate.Visible)

                   gate.TextBox1.Text = "open sesame"
                   gate.Button1.PerformClick()
                   Assert.True(WaitFor(Function() Main.Visible AndAlso gate.IsDisposed))
                   ResetSettings() : Saved.Save() ' no password is left for the next run
               End Sub)
    End Sub

    ' The address box lists visited pages whose address or title holds the typed text (all of
    ' them for Down in the empty box), most visited first, then in the order of their first visit;
    ' a click, Enter after Down and Alt+1 each open a listed page; the credits entry opens the credits page.
    <Fact>
    Public Sub AddressBoxSuggestsVisitedPagesAndEachWayOfChoosingOpensOne()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   Activate()
                   ClearHistory()
                   Dim pie = Page("Apple Pie"), bread = Page("Banana Bread"), crumble = Page("Apple Crumble")
                   For Each visit In {pie, bread, crumble, pie, crumble, bread, crumble}
                       Browser().Navigate(visit)
                   Next
                   Dim box = AddressBox()
                   box.Focus()
                   box.Text = ""
                   ' The search runs off the UI thread and must leave the window's controls alone.
                   Control.CheckForIllegalCrossThreadCalls = True
                   Try
                       Press(box, Keys.Down)
                       Assert.True(WaitFor(Function() main.txtlb.Visible AndAlso main.txtlb.Items.Count = 3))
                   Finally
                       Control.CheckForIllegalCrossThreadCalls = False
                   End Try
                   Assert.Equal({Url(crumble), Url(pie), Url(bread)}, main.txtlb.Items.Cast(Of String)())

                   Suggest("apple", Url(crumble), Url(pie))
                   Dim row As Rectangle = main.txtlb.GetItemRectangle(1)
                   Raise(main.txtlb, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, row.X + 5, row.Y + 3, 0))
                   Assert.Equal(Url(pie), Browser().Url.AbsoluteUri)

                   Suggest(Path.GetFileNameWithoutExtension(bread).Substring(12), Url(bread))
                   Press(box, Keys.Down)
                   Press(box, Keys.Enter)
                   Assert.Equal(Url(bread), Browser().Url.AbsoluteUri)

                   Suggest("crumble", Url(crumble))
                   Press(box, Keys.D1 Or Keys.Alt)
                   Assert.Equal(Url(crumble), Browser().Url.AbsoluteUri)

                   main.CreditsToolStripMenuItem.PerformClick()
                   Browser().Navigate(pie)
                   Suggest("credits", "about:browselorerCredits")
                   row = main.txtlb.GetItemRectangle(0)
                   Raise(main.txtlb, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, row.X + 5, row.Y + 3, 0))
                   Assert.Equal("EvsaVex Credits", Browser().DocumentTitle)
               End Sub)
    End Sub

    ' The page icon opens the detailed history of the current page; an address typed into it
    ' counts the visits to its site (with or without "www.") and to the exact page.
    <Fact>
    Public Sub DetailedHistoryCountsVisitsToTheSiteAndToTheExactPage()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   ClearHistory()
                   Dim a = Page("A"), b = Page("B")
                   For Each visit In {a, b, a}
                       Browser().Navigate(visit)
                   Next
                   main.ToolStripButton2.PerformClick()
                   Dim details = Forms.dHistory
                   Assert.Equal(Url(a), details.TextBox1.Text)
                   Assert.Contains("And visited this exact page 2 times.", details.Label1.Text)

                   ClearHistory()
                   For Each visit In {"http://example.com/other|D1", "http://www.example.com/page|D2", "http://elsewhere.org/|D3", "http://www.example.com/page/|D4"}
                       Saved.History.Add(visit.Split("|"c)(0)) : Saved.HistoryD.Add(visit.Split("|"c)(1)) : Saved.HistoryN.Add("")
                   Next
                   details.TextBox1.Text = "www.example.com/page"
                   Assert.Equal("You visited this website 3 times." & vbNewLine & "First visit : D1" & vbNewLine & "Last visit : D4" & vbNewLine &
                                "And visited this exact page 2 times." & vbNewLine & "First visit : D2" & vbNewLine & "Last visit : D4", details.Label1.Text)
                   Assert.Equal({"D4", "D2", "D1"}, details.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text))
               End Sub)
    End Sub

    ' Star This Page and Set This Page As Home Page go through STARorHOME, filled
    ' from the current tab.
    <Fact>
    Public Sub StarThisPageAndSetAsHomePageFromTheMainWindow()
        Ui.Run(Sub()
                   ResetSettings()
                   Dim main = Restart()
                   Dim recipes = Page("Recipes")
                   Browser().Navigate(recipes)
                   Assert.True(WaitFor(Function() AddressBox.Text = Url(recipes)))

                   main.StarThisPageToolStripMenuItem2.PerformClick()
                   Dim star = Forms.STARorHOME
                   Assert.Equal(0, star.TabControl1.SelectedIndex)
                   Assert.Equal(Url(recipes), star.TextBox2.Text)
                   Assert.Equal("Recipes", star.TextBox3.Text)
                   Answer("OK")
                   star.Button1.PerformClick()
                   Assert.Equal({"Browselorer Stars: Star Added!"}, Answered)
                   Assert.Equal({Url(recipes), "Recipes", "Recipes", "Recipes"}, {Saved.Stars.Cast(Of String)().Single(), Saved.StarNames.Cast(Of String)().Single(),
                                Texts(main.StarredToolStripMenuItem.DropDownItems).Single(), Texts(main.SBar.Items).Single()})

                   main.SetThisPageAsHomePageToolStripMenuItem1.PerformClick()
                   Dim home = Forms.STARorHOME
                   Assert.Equal(1, home.TabControl1.SelectedIndex)
                   Assert.Equal(Url(recipes), home.TextBox1.Text)
                   Answer("OK")
                   home.Button2.PerformClick()
                   Assert.Equal(Url(recipes), Saved.HomePage)
                   Browser().Navigate(Page("Elsewhere"))
                   main.ToolStripButton19.PerformClick()
                   Assert.Equal(Url(recipes), Browser().Url.AbsoluteUri)
               End Sub)
    End Sub

    ' History's Star Selected History Item stars the selected row, not the current page.
    <Fact>
    Public Sub StarSelectedHistoryItemStarsThatRow()
        Ui.Run(Sub()
                   ResetSettings()
                   Dim main = Restart()
                   Dim garden = Page("Garden")
                   Browser().Navigate(garden)
                   Browser().Navigate(Page("Kitchen"))
                   main.ManageHistoryToolStripMenuItem.PerformClick()
                   Dim list = Forms.History
                   list.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(1).Text = Url(garden)).Selected = True
                   list.StarSelectedHistoryItemToolStripMenuItem.PerformClick()
                   Dim star = Forms.STARorHOME
                   Assert.True(star.Visible)
                   Assert.Equal("Garden", star.TextBox3.Text)
                   Answer("OK")
                   star.Button1.PerformClick()
                   Assert.Equal({Url(garden)}, Saved.Stars.Cast(Of String)())
                   Assert.Equal({"Garden"}, Texts(main.SBar.Items))
               End Sub)
    End Sub

    ' Saved stars fill the Starred menu and the star bar at start; a click opens the star in
    ' the current tab, Ctrl+click and a middle click in a new tab.
    <Fact>
    Public Sub StarsFromTheStarredMenuAndTheStarBarOpenTheirPages()
        Ui.Run(Sub()
                   ResetSettings()
                   Dim one = Page("One"), two = Page("Two")
                   Saved.Stars.Add(one) : Saved.StarNames.Add("First")
                   Saved.Stars.Add(two) : Saved.StarNames.Add("Second")
                   Dim main = Restart()
                   Assert.Equal({"First", "Second"}, Texts(main.StarredToolStripMenuItem.DropDownItems))
                   Assert.Equal({"First", "Second"}, Texts(main.SBar.Items))

                   main.StarredToolStripMenuItem.ShowDropDown()
                   main.StarredToolStripMenuItem.DropDownItems(1).PerformClick()
                   Assert.Equal(Url(two), Browser().Url.AbsoluteUri)
                   Click(main.SBar.Items(0), MouseButtons.Left)
                   Assert.Equal(Url(one), Browser().Url.AbsoluteUri)
                   Assert.Equal(1, main.TabControl1.TabCount)

                   Click(main.SBar.Items(1), MouseButtons.Middle)
                   Assert.Equal({Url(one), Url(two)}, TabUrls(main))

                   Activate()
                   Xdotool("keydown ctrl")
                   Try
                       Assert.True(WaitFor(Function() Control.ModifierKeys = Keys.Control))
                       Click(main.SBar.Items(1), MouseButtons.Left)
                       main.StarredToolStripMenuItem.ShowDropDown()
                       main.StarredToolStripMenuItem.DropDownItems(0).PerformClick()
                   Finally
                       Xdotool("keyup ctrl")
                   End Try
                   Assert.Equal({Url(one), Url(two), Url(two), Url(one)}, TabUrls(main))
               End Sub)
    End Sub

    ' The site's icon shows for each of its stars, wherever the star bar is built, and for
    ' each of its pages, however many requests go to the one server.
    <Fact>
    Public Sub EveryStarAndPageOfOneSiteShowsItsIcon()
        Ui.Run(Sub()
                   ResetSettings()
                   Using red As New Bitmap(16, 16), png As New MemoryStream()
                       Graphics.FromImage(red).Clear(Color.Red)
                       red.Save(png, Imaging.ImageFormat.Png)
                       Serve("/favicon.ico", "image/png", png.ToArray())
                   End Using
                   Resolve("127.0.0.1")
                   Dim site = Serve("/site.html", "text/html", Text.Encoding.UTF8.GetBytes("<title>Site</title>" & vbLf))
                   For Each name In {"A", "B", "C"}
                       Saved.Stars.Add(site & "?" & name) : Saved.StarNames.Add(name)
                   Next
                   Dim main = Restart()
                   Dim isRed = Function(image As Image) CType(image, Bitmap).GetPixel(3, 3).ToArgb() = Color.Red.ToArgb()
                   Dim starIcons = Function() main.SBar.Items.Count = Saved.Stars.Count AndAlso main.SBar.Items.Cast(Of ToolStripItem)().All(Function(i) isRed(i.Image))
                   Assert.True(starIcons())

                   Browser().Navigate(site)
                   Browser().Navigate(site & "?again")
                   Assert.True(isRed(main.ToolStripButton2.Image))
                   Click(main.SBar.Items(0), MouseButtons.Middle)
                   For Each index In {0, 1, 0}
                       main.TabControl1.SelectedIndex = index
                   Next
                   Assert.True(isRed(main.ToolStripButton2.Image))

                   Dim s = Forms.Settings
                   s.Show()
                   s.TabControl1.SelectedIndex = 1
                   s.TextBox2.Text = site & "?D"
                   s.TextBox5.Text = "D"
                   Answer("OK")
                   s.Button7.PerformClick()
                   Assert.True(starIcons())
                   s.ListBox1.SelectedIndex = 3
                   Answer("OK")
                   s.Button9.PerformClick()
                   Assert.True(starIcons())
                   Answer("No")
                   s.Button8.PerformClick()
                   Assert.True(starIcons())

                   Forms.History.Show()
                   For Each row As ListViewItem In Forms.History.ListView1.Items
                       row.Selected = row.SubItems(1).Text.StartsWith(site)
                   Next
                   Answer("Yes")
                   Answer("OK")
                   Forms.History.StarSelectedHistoryItemToolStripMenuItem.PerformClick()
                   Assert.True(Saved.Stars.Count > 3)
                   Assert.True(starIcons())
               End Sub)
    End Sub

    ' Each theme button of Settings restyles the main window, the next start styles it the
    ' same way, and About names a theme of its own for each.
    <Fact>
    Public Sub EachThemeButtonRestylesTheMainWindowNowAndAtTheNextStart()
        Ui.Run(Sub()
                   Dim names As New List(Of String)
                   For theme As Integer = 1 To 9
                       Dim main = Fresh()
                       Dim settings = Forms.Settings
                       settings.Show()
                       settings.TabControl1.SelectTab(3)
                       main.ForeColor = Color.Magenta
                       For Each bar As ToolStrip In {main.MenuStrip1, main.ToolStrip1, main.StatusStrip1}
                           bar.BackColor = Color.Magenta
                           bar.BackgroundImage = Nothing
                       Next
                       Dim button = {settings.Button23, settings.Button24, settings.Button25, settings.Button26, settings.Button27, settings.Button28, settings.Button29, settings.Button30, settings.Button31}(theme - 1)
                       button.PerformClick()
                       Assert.Equal(theme.ToString(), Saved.SelectedTheme)
                       Assert.Equal(Look(main), Look(Restart()))
                       Main.AboutToolStripMenuItem1.PerformClick()
                       names.Add(Forms.About.Label1.Text.Split({vbNewLine}, StringSplitOptions.None).Single(Function(l) l.StartsWith("Using theme : ")))
                   Next
                   Assert.Equal(9, names.Distinct().Count())
                   Assert.Equal("Using theme : Wood by Valnetia Technologies", names(8))
               End Sub)
    End Sub

    ' Theme10Img's Set Theme copies the three images into its THEME10 folder, writes
    ' theme10.brtf and styles the main window with them, now and at the next start.
    <Fact>
    Public Sub CustomThemeCopiesItsImagesAndStylesTheMainWindow()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   Dim folder = Path.Combine(Path.GetTempPath(), "evsavex-" & Guid.NewGuid().ToString("N"))
                   Directory.CreateDirectory(folder)
                   Dim cwd = Environment.CurrentDirectory
                   Environment.CurrentDirectory = folder
                   Try
                       Dim images = {Picture(folder, 3, 4), Picture(folder, 5, 6), Picture(folder, 7, 8)}
                       Dim settings = Forms.Settings
                       settings.Show()
                       settings.TabControl1.SelectTab(3)
                       settings.Button32.PerformClick()
                       Dim maker = Forms.Theme10Img
                       maker.MenuBox.Text = images(0) : maker.ToolsBox.Text = images(1) : maker.StatusBox.Text = images(2)
                       Answer("OK")
                       maker.Button4.PerformClick()
                       Assert.Equal({"Browselorer Theme File Creator: Theme was made successfuly!" & vbNewLine & "Your theme is now Custom Made Theme by Browselorer Theme File Creator"}, Answered)
                       Dim theme10 = Path.Combine(folder, "C:", "Valnetia", "Browselorer", "THEME10")
                       For Each copy In {"m", "t", "s"}
                           Assert.Equal(File.ReadAllBytes(images("mts".IndexOf(copy))), File.ReadAllBytes(Path.Combine(theme10, "0theme10" & copy & ".mkws")))
                       Next
                       Assert.Contains("menubar:C:/Valnetia/Browselorer/THEME10/0theme10m.mkws", File.ReadAllLines(Path.Combine(theme10, "theme10.brtf")))
                       Assert.Equal("10", Saved.SelectedTheme)
                       Assert.Equal({New Size(3, 4), New Size(5, 6), New Size(7, 8)}, Sizes(main))

                       main = Restart()
                       Assert.Equal({New Size(3, 4), New Size(5, 6), New Size(7, 8)}, Sizes(main))
                       main.AboutToolStripMenuItem1.PerformClick()
                       Assert.Contains("Using theme : Custom Made Theme by Browselorer Theme File Creator", Forms.About.Label1.Text)
                   Finally
                       Environment.CurrentDirectory = cwd
                       ResetSettings() : Saved.Save()
                   End Try
               End Sub)
    End Sub

    ' Webpages ToDo sets and loads the reminder; at start it shows, No keeps it, Yes clears it.
    <Fact>
    Public Sub WebpagesToDoKeepsTheReminderUntilYesAtStart()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   Saved.WebpagesTD = True
                   main.WebpagesToDoToolStripMenuItem.PerformClick()
                   Dim todo = Forms.WebpagesTD
                   todo.RichTextBox1.Text = "Renew the domain"
                   Answer("OK")
                   todo.SetToolStripMenuItem.PerformClick()
                   Assert.Equal("Renew the domain", Saved.WTD)
                   todo.RichTextBox1.Text = "scribbles"
                   todo.LoadToolStripMenuItem.PerformClick()
                   Assert.Equal("Renew the domain", todo.RichTextBox1.Text)

                   Answered.Clear()
                   Answer("No") : Answer("OK")
                   Restart()
                   Assert.StartsWith("WebPages ToDo : Reminder: Renew the domain" & vbNewLine, Answered(0))
                   Assert.Equal("Renew the domain", Saved.WTD)
                   Answer("Yes") : Answer("OK")
                   Restart()
                   Assert.Equal("", Saved.WTD)
                   Assert.Equal("WebPages ToDo : Reminder: Done!", Answered.Last())
                   Saved.Save()
               End Sub)
    End Sub

    ' Full screen from the Tools menu, the toolbar at the top edge, back with
    ' ToolStripLabel3; Alt in the window or the page toggles the menu bar unless it is always shown.
    <Fact>
    Public Sub FullScreenAndTheMenuBarOnAlt()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   main.ShowFullscreenToolStripMenuItem.PerformClick()
                   Assert.Equal(FormBorderStyle.None, main.FormBorderStyle)
                   Assert.Equal(Screen.PrimaryScreen.Bounds.Size, main.Size)
                   Assert.True(main.ToolStripLabel3.Available)
                   Cursor.Position = New Point(300, 300)
                   Assert.True(WaitFor(Function() Not main.ToolStrip1.Visible))
                   Cursor.Position = New Point(300, 0)
                   Assert.True(WaitFor(Function() main.ToolStrip1.Visible))
                   main.ToolStripLabel3.PerformClick()
                   Assert.Equal(FormBorderStyle.Sizable, main.FormBorderStyle)
                   Assert.False(main.ToolStripLabel3.Available)
                   Cursor.Position = New Point(300, 300)
                   Pump(300)
                   Assert.True(main.ToolStrip1.Visible)

                   Dim alt As New KeyEventArgs(Keys.Menu Or Keys.Alt)
                   Raise(main, "OnKeyDown", alt)
                   Assert.True(main.MenuStrip1.Visible)
                   Saved.MenubarVis = False
                   Raise(main, "OnKeyDown", alt)
                   Assert.False(main.MenuStrip1.Visible)
                   ' Alt pressed in the page, as a real key press, toggles the bar once.
                   Activate()
                   Browser().Focus()
                   Xdotool("key Alt_L")
                   Assert.True(WaitFor(Function() main.MenuStrip1.Visible, 2000))
                   Pump(300)
                   Assert.True(main.MenuStrip1.Visible)
               End Sub)
    End Sub

    ' Help > Credits shows the credits page; Help > About shows the version and the theme.
    <Fact>
    Public Sub CreditsPageAndAboutWindow()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   main.CreditsToolStripMenuItem.PerformClick()
                   Assert.Equal("about:browselorerCredits", Browser().Url.OriginalString)
                   Assert.True(WaitFor(Function() main.Text = "EvsaVex Credits - EvsaVex"))
                   main.AboutToolStripMenuItem1.PerformClick()
                   Assert.True(Forms.About.Visible)
                   Assert.StartsWith("Version : 3.0.0", Forms.About.Label1.Text)
                   Assert.Contains("Using theme : Default EvsaVex Theme", Forms.About.Label1.Text)
               End Sub)
    End Sub

    ' Closing the window with several tabs asks first; No keeps it open.
    <Fact>
    Public Sub ClosingWithSeveralTabsAsksFirst()
        Ui.Run(Sub()
                   Dim main = Fresh()
                   main.NewToolStripMenuItem1.PerformClick()
                   Answer("No")
                   main.Close()
                   Assert.Equal({"EvsaVex: You are opening more than one tab, are you sure you want to close them all ?"}, Answered)
                   Assert.True(main.Visible)
                   Answer("Yes")
                   main.Close()
                   Assert.True(main.IsDisposed)
               End Sub)
    End Sub

    ' File > Exit ends the program. Exit ends the whole process, so it runs in a program of
    ' its own on the same display, with settings of its own and no network.
    <Fact>
    Public Sub FileExitEndsTheProgram()
        Dim file As Rectangle
        ' This program's own window is counted once its title is set, so it is never taken for the new one.
        Ui.Run(Sub()
                   file = Fresh().FileToolStripMenuItem1.Bounds
                   Assert.True(WaitFor(Function() Main().Text.EndsWith(" - EvsaVex")))
                   Pump(300)
               End Sub)
        Dim before = Windows()
        Dim start As New ProcessStartInfo("mono", """" & New Uri(GetType(EvsaVex.Form1).Assembly.CodeBase).LocalPath & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("XDG_DATA_HOME") = Path.Combine(Path.GetTempPath(), "evsavex-" & Guid.NewGuid().ToString("N"))
        start.EnvironmentVariables("http_proxy") = "http://127.0.0.1:9"
        start.RedirectStandardError = True
        Dim program = Process.Start(start)
        Dim log As New Text.StringBuilder()
        AddHandler program.ErrorDataReceived, Sub(s, e) log.AppendLine(e.Data)
        program.BeginErrorReadLine()
        Try
            Dim window As String = Nothing
            Dim until = Date.Now.AddSeconds(60)
            Do While window Is Nothing AndAlso Date.Now < until
                Threading.Thread.Sleep(200)
                window = Windows().Except(before).FirstOrDefault()
            Loop
            Assert.True(window IsNot Nothing, log.ToString())
            Xdotool("windowfocus --sync " & window & " mousemove --window " & window & " " & (file.X + file.Width \ 2) & " " & (file.Y + file.Height \ 2) & " click 1 sleep 1 key Up Return")
            ' Only the end is checked: while the process ends, Mono's X11 driver may fail in a finalizer
            ' and set the exit code.
            Assert.True(program.WaitForExit(20000), log.ToString())
        Finally
            If Not program.HasExited Then program.Kill()
        End Try
    End Sub

    Private Shared Sub ClearHistory()
        Saved.History.Clear() : Saved.HistoryN.Clear() : Saved.HistoryD.Clear()
    End Sub

    Private Shared Function Url(ByVal file As String) As String
        Return New Uri(file).AbsoluteUri
    End Function

    Private Shared Function Texts(ByVal items As ToolStripItemCollection) As String()
        Return items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray()
    End Function

    Private Shared Function TabUrls(ByVal main As EvsaVex.Form1) As String()
        Return main.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(t) CType(t.Controls(0), Gecko.GeckoWebBrowser).Url.AbsoluteUri).ToArray()
    End Function

    ''' <summary>How the main window's bars look: colours, and which bars have an image.</summary>
    Private Shared Function Look(ByVal main As EvsaVex.Form1) As String
        Return String.Join(" ", main.ForeColor, main.MenuStrip1.BackColor, main.ToolStrip1.BackColor, main.StatusStrip1.BackColor,
                           main.MenuStrip1.BackgroundImage Is Nothing, main.ToolStrip1.BackgroundImage Is Nothing, main.StatusStrip1.BackgroundImage Is Nothing)
    End Function

    Private Shared Function Sizes(ByVal main As EvsaVex.Form1) As Size()
        Return {main.MenuStrip1.BackgroundImage.Size, main.ToolStrip1.BackgroundImage.Size, main.StatusStrip1.BackgroundImage.Size}
    End Function

    Private Shared Function Picture(ByVal folder As String, ByVal width As Integer, ByVal height As Integer) As String
        Dim file = Path.Combine(folder, width & "x" & height & ".png")
        Using image As New Bitmap(width, height)
            image.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    ''' <summary>Types into the address box as a user does, then waits for the suggestion list.</summary>
    Private Shared Sub Suggest(ByVal typed As String, ByVal ParamArray expected As String())
        Dim box = AddressBox()
        box.Focus()
        box.Text = typed
        Press(box, Keys.A)
        Dim shown = Function() Main.txtlb.Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToArray()
        WaitFor(Function() Main.txtlb.Visible AndAlso shown().SequenceEqual(expected))
        Assert.Equal(expected, shown())
    End Sub

    ''' <summary>A click on a tool strip item, as its strip raises it.</summary>
    Private Shared Sub Click(ByVal item As ToolStripItem, ByVal button As MouseButtons)
        Dim x = item.Bounds.X + item.Bounds.Width \ 2, y = item.Bounds.Y + item.Bounds.Height \ 2
        Raise(item.Owner, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, x, y, 0))
        Raise(item.Owner, "OnMouseDown", New MouseEventArgs(button, 1, x, y, 0))
        Raise(item.Owner, "OnMouseUp", New MouseEventArgs(button, 1, x, y, 0))
    End Sub

    ''' <summary>A key pressed and released in a tool strip item, as the item raises it.</summary>
    Private Shared Sub Press(ByVal item As ToolStripItem, ByVal key As Keys)
        Raise(item, "OnKeyDown", New KeyEventArgs(key))
        Raise(item, "OnKeyUp", New KeyEventArgs(key))
    End Sub

    ''' <summary>Gives the main window the X input focus, which makes it the active window.</summary>
    Private Shared Sub Activate()
        Xdotool("windowfocus --sync " & Main.Handle.ToString())
        Assert.True(WaitFor(Function() Form.ActiveForm IsNot Nothing))
    End Sub

    ''' <summary>The visible main windows: their title ends in " - EvsaVex".</summary>
    Private Shared Function Windows() As String()
        Return Xdotool("search --onlyvisible --name "" - EvsaVex$""").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Private Shared Function Xdotool(ByVal args As String) As String
        Using tool = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            Return output
        End Using
    End Function
End Class
