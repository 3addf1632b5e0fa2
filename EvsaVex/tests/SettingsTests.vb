''' <summary>
''' The Settings and History windows: each change is made by clicking the window's
''' buttons and is seen in My.Settings and in the main window, the next page load or the next start.
''' </summary>
Public Class SettingsTests
    ''' <summary>
    ''' Title that every blocked load in these tests ends on; a blocked page's DocumentTitle is this
    ''' text instead of the page's own title.
    ''' </summary>
    Private Const BlockedTitle As String = "EvsaVex has blocked you from viewing this webpage"

    ''' <summary>The Settings window on one tab (0 main, 1 starred sites, 2 security, 3 customize).</summary>
    Private Shared Function Open(ByVal tab As Integer) As EvsaVex.Settings
        ' Later steps call Open(2) again and read fields through Forms.Settings, so they expect
        ' Open and Forms.Settings to give the same window.
        Forms.Settings.Show()
        Forms.Settings.TabControl1.SelectedIndex = tab
        Return Forms.Settings
    End Function

    ''' <summary>Loads a page in the current tab once the address box shows the page before it,
    ''' as a user waits for a page before leaving it.</summary>
    Private Shared Function Load(ByVal url As String) As Gecko.GeckoWebBrowser
        ' Waits until the address box matches the current document's absolute URI, so the previous
        ' navigation has reached the address box; Load returns right after Navigate without
        ' waiting for the new page.
        WaitFor(Function() AddressBox().Text = Browser().Document.Url.AbsoluteUri)
        Browser().Navigate(url)
        Return Browser()
    End Function

    <Fact>
    Public Sub LockAsksForThePasswordAtTheNextStartAndDeletePasswordEndsIt()
        Ui.Run(Sub()
                   Fresh()
                   Dim s = Open(2)
                   ' TextBox6 is left empty: with no password saved, a matching new password and
                   ' confirmation are enough for Button12 to store it.
                   s.TextBox3.Text = "secret"
                   s.TextBox4.Text = "secret"
                   Answer("OK")
                   s.Button12.PerformClick()
                   Assert.Equal("secret", Saved.Password)
                   ' TextBox6 is the old-password box, which later changes and the removal have to
                   ' fill.
                   Assert.True(s.TextBox6.Visible)
                   ' With a password stored, a start shows the Startup window and keeps the main
                   ' window hidden until the password is entered.
                   Restart()
                   Assert.True(Forms.Startup.Visible)
                   Assert.False(Main().Visible)
                   Forms.Startup.TextBox1.Text = "secret"
                   Forms.Startup.Button1.PerformClick()
                   ' WaitFor returns whether the condition came true, so the assert fails if the
                   ' main window never appears.
                   Assert.True(WaitFor(Function() Main().Visible))
                   ' Removing the password asks for it, as changing it does.
                   Answer("OK")
                   ' TextBox6 is still empty after the restart, so the removal is refused with the
                   ' old-password message and the password stays.
                   Open(2).Button13.PerformClick()
                   Assert.Equal("secret", Saved.Password)
                   Assert.EndsWith(": This isn't your old password", Answered.Last())
                   Forms.Settings.TextBox6.Text = "secret"
                   Answer("OK")
                   Forms.Settings.Button13.PerformClick()
                   ' "NONE" is what the stored password becomes once removed; the restart after it
                   ' goes straight to a visible main window.
                   Assert.Equal("NONE", Saved.Password)
                   Assert.True(Restart().Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangingThePasswordNeedsTheOldOneAndAMatchingConfirmation()
        Ui.Run(Sub()
                   Fresh()
                   Saved.Password = "old"
                   Dim s = Open(2)
                   s.TextBox6.Text = "old"
                   s.TextBox3.Text = "new"
                   ' First try: the old password is right, but the confirmation "neww" differs
                   ' from "new".
                   s.TextBox4.Text = "neww"
                   Answer("OK")
                   s.Button12.PerformClick()
                   ' Second try: the confirmation now matches but the old password is wrong;
                   ' neither try changes Saved.Password.
                   s.TextBox6.Text = "wrong"
                   s.TextBox4.Text = "new"
                   Answer("OK")
                   s.Button12.PerformClick()
                   Assert.Equal("old", Saved.Password)
                   s.TextBox6.Text = "old"
                   Answer("OK")
                   s.Button12.PerformClick()
                   Assert.Equal("new", Saved.Password)
                   ' Assert.Collection needs exactly three messages in the order of the tries, so
                   ' each click shows exactly one message.
                   Assert.Collection(Answered, Sub(a) Assert.EndsWith(": Passwords do not match", a),
                                     Sub(a) Assert.EndsWith(": This isn't your old password", a), Sub(a) Assert.EndsWith(": Success!", a))
               End Sub)
    End Sub

    <Fact>
    Public Sub HistoryOpensTheSelectedPageAndSettingsClearsItAfterAsking()
        Ui.Run(Sub()
                   Fresh()
                   Dim alpha = Page("Alpha"), beta = Page("Beta")
                   Browser().Navigate(alpha)
                   Browser().Navigate(beta)
                   Dim s = Open(0)
                   s.Button39.PerformClick()
                   Dim h = Forms.History
                   Assert.True(h.Visible)
                   ' The list is newest first and includes the start page as Home, so index 1 is
                   ' Alpha.
                   Assert.Equal({"Beta", "Alpha", "Home"}, h.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                   h.ListView1.Items(1).Selected = True
                   h.OpenSelectedHistoryItemToolStripMenuItem.PerformClick()
                   Assert.Equal(New Uri(alpha), Browser().Url)
                   ' Browser().Url is set when the entry is opened, but the window title changes
                   ' only after the page loads, hence the wait.
                   Assert.True(WaitFor(Function() Main().Text = "Alpha - EvsaVex"))
                   Answer("No")
                   ' With No, the history is kept: four entries, the three listed plus Alpha again
                   ' from reopening it.
                   s.Button37.PerformClick()
                   Assert.Equal(4, Saved.History.Count)
                   Answer("Yes")
                   s.Button37.PerformClick()
                   ' With Yes, all three saved lists are emptied, and the History window, still
                   ' open, empties its list too.
                   Assert.Equal(0, Saved.History.Count + Saved.HistoryD.Count + Saved.HistoryN.Count)
                   Assert.Equal(0, h.ListView1.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub AStarOpensFromSettingsAndAnEditRenamesItEverywhere()
        Ui.Run(Sub()
                   Fresh()
                   Dim one = Page("One"), two = Page("Two")
                   Load(one)
                   ' Load does not wait for its own page, so this waits for One's address before
                   ' the star is taken from the current page.
                   WaitFor(Function() AddressBox().Text = New Uri(one).AbsoluteUri)
                   Dim s = Open(1)
                   s.Button5.PerformClick()
                   Answer("OK")
                   ' Button5 and then Button7, with OK answering its message, store the address in
                   ' absolute form in Stars and the page name in StarNames at the same index.
                   s.Button7.PerformClick()
                   Assert.Equal({New Uri(one).AbsoluteUri}, Saved.Stars.Cast(Of String)())
                   Assert.Equal({"One"}, Saved.StarNames.Cast(Of String)())
                   Load(two)
                   s.ListBox1.SelectedIndex = 0
                   ' Button33 opens the selected star in the current tab, replacing Two.
                   s.Button33.PerformClick()
                   Assert.Equal(New Uri(one), Browser().Url)
                   s.ListBox1.SelectedIndex = 0
                   s.TextBox2.Text = two
                   s.TextBox5.Text = "Second"
                   ' Button34 replaces the selected star's address and name in place; the address
                   ' is stored as typed, not made absolute as when adding.
                   s.Button34.PerformClick()
                   Assert.Equal({two}, Saved.Stars.Cast(Of String)())
                   Assert.Equal({"Second"}, Saved.StarNames.Cast(Of String)())
                   Assert.Equal({"Second"}, s.ListBox1.Items.Cast(Of String)())
                   ' The new name has to show in the settings list, the Starred menu and the star
                   ' bar, so an edit refreshes all three.
                   Assert.Equal({"Second"}, Main().StarredToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
                   Assert.Equal({"Second"}, Main().SBar.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub EditingAStarNeedsASelectionAnAddressAndAName()
        Ui.Run(Sub()
                   Fresh()
                   Saved.Stars.Add("http://one.example/")
                   Saved.StarNames.Add("One")
                   Dim s = Open(1)
                   s.TextBox2.Text = "http://two.example/"
                   s.TextBox5.Text = "Two"
                   ' No star is selected yet, so this edit leaves both lists as they are.
                   s.Button34.PerformClick()
                   s.ListBox1.SelectedIndex = 0
                   s.TextBox5.Text = ""
                   ' A star is selected but the name is empty, so this edit is ignored too, and
                   ' the address and name stay paired.
                   s.Button34.PerformClick()
                   Assert.Equal({"http://one.example/"}, Saved.Stars.Cast(Of String)())
                   Assert.Equal({"One"}, Saved.StarNames.Cast(Of String)())
               End Sub)
    End Sub

    <Fact>
    Public Sub HomePageChosenInSettingsIsWhereHomeGoes()
        Ui.Run(Sub()
                   Fresh()
                   Dim newHome = Page("New Home")
                   Load(newHome)
                   WaitFor(Function() AddressBox().Text = New Uri(newHome).AbsoluteUri)
                   Dim s = Open(0)
                   ' Button1 takes the current page and Button4 saves it; the saved home page is
                   ' in absolute form.
                   s.Button1.PerformClick()
                   s.Button4.PerformClick()
                   Assert.Equal(New Uri(newHome).AbsoluteUri, Saved.HomePage)
                   Load(Page("Elsewhere"))
                   Main().ToolStripButton19.PerformClick()
                   Assert.Equal(New Uri(newHome), Browser().Url)
                   ' Button2 chooses a blank page and Button3 the built-in default; each choice is
                   ' followed by Button4 before the saved value is checked.
                   s.Button2.PerformClick()
                   s.Button4.PerformClick()
                   Assert.Equal("about:blank", Saved.HomePage)
                   s.Button3.PerformClick()
                   s.Button4.PerformClick()
                   Assert.Equal("http://www.valnetia.com/", Saved.HomePage)
               End Sub)
    End Sub

    <Fact>
    Public Sub WoodThemeStylesTheBarsNowAndAtTheNextStartAndMoreOpensTheCustomTheme()
        Ui.Run(Sub()
                   ' Settings are reset and the program restarted, so the window starts with the
                   ' default look, whose tool bar has no background image.
                   ResetSettings()
                   Dim win = Restart()
                   Assert.Null(win.ToolStrip1.BackgroundImage)
                   Dim s = Open(3)
                   ' Button31 stores "9" as the theme and puts images on the menu, tool and status
                   ' bars at once, without a restart.
                   s.Button31.PerformClick()
                   Assert.Equal("9", Saved.SelectedTheme)
                   Assert.All({win.MenuStrip1, win.ToolStrip1, win.StatusStrip1}, Sub(bar) Assert.NotNull(bar.BackgroundImage))
                   s.Button32.PerformClick()
                   Assert.True(Forms.Theme10Img.Visible)
                   ' After a restart the three bars keep their images, and the About window names
                   ' the theme Wood.
                   win = Restart()
                   Assert.All({win.MenuStrip1, win.ToolStrip1, win.StatusStrip1}, Sub(bar) Assert.NotNull(bar.BackgroundImage))
                   win.AboutToolStripMenuItem.PerformClick()
                   Assert.Contains("Using theme : Wood", Forms.About.Label1.Text)
                   ' The next tests start from the default look.
                   ResetSettings()
                   Restart()
               End Sub)
    End Sub

    <Fact>
    Public Sub ABlockedSiteOrTitleWordShowsTheBlockPage()
        Ui.Run(Sub()
                   Fresh()
                   Dim s = Open(2)
                   ' Button41 and Button48 turn on the site and word lists; Button44 and Button45
                   ' open entry panels whose Button49 and Button52 add the typed entry.
                   s.Button41.PerformClick()
                   s.Button44.PerformClick()
                   s.TextBox7.Text = "localhost"
                   s.Button49.PerformClick()
                   s.Button48.PerformClick()
                   s.Button45.PerformClick()
                   s.TextBox8.Text = "forbidden"
                   s.Button52.PerformClick()
                   Assert.True(Saved.WebListEn AndAlso Saved.WordListEn)
                   Assert.Equal({"localhost"}, Saved.WebList.Cast(Of String)())
                   Assert.Equal({"forbidden"}, Saved.WordList.Cast(Of String)())
                   ' Button43 shows the saved sites in WebListBox, with Button53 beside it.
                   s.Button43.PerformClick()
                   Assert.True(s.WebListBox.Visible AndAlso s.Button53.Visible)
                   Assert.Equal({"localhost"}, s.WebListBox.Items.Cast(Of String)())
                   ' The lowercase word "forbidden" blocks the page titled "A Forbidden Page", so
                   ' title words match regardless of case.
                   Assert.Equal("about:browselorerBlocked", Load(Page("A Forbidden Page")).Document.Uri)
                   Assert.Equal(BlockedTitle, Browser().DocumentTitle)
                   Assert.Equal("Allowed", Load(Page("Allowed")).DocumentTitle)
                   ' The site "localhost" blocks an address on that host even with a port number.
                   Assert.Equal(BlockedTitle, Load("http://localhost:1/").DocumentTitle)
                   ' A word of the block page's own title blocks the page once.
                   s.Button45.PerformClick()
                   s.TextBox8.Text = "webpage"
                   s.Button52.PerformClick()
                   ' "My webpage" contains "webpage", yet the result still has BlockedTitle, so
                   ' the block page is not blocked in turn.
                   Assert.Equal(BlockedTitle, Load(Page("My webpage")).DocumentTitle)
               End Sub)
    End Sub

    <Fact>
    Public Sub BlacklistAddsNothingWhenEmptyOrCancelled()
        Ui.Run(Sub()
                   Fresh()
                   Dim s = Open(2)
                   s.Button44.PerformClick()
                   s.TextBox7.Text = ""
                   ' An empty site closes Panel1 without adding anything.
                   s.Button49.PerformClick()
                   Assert.False(s.Panel1.Visible)
                   s.Button45.PerformClick()
                   s.TextBox8.Text = "word"
                   ' Button51 closes the word panel and drops the typed word.
                   s.Button51.PerformClick()
                   Assert.False(s.Panel2.Visible)
                   Assert.Equal(0, Saved.WebList.Count + Saved.WordList.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletedOrDisabledBlacklistWordsNoLongerBlock()
        Ui.Run(Sub()
                   Fresh()
                   Saved.WordList.Add("alpha")
                   Saved.WordList.Add("forbidden")
                   Saved.WordListEn = True
                   Dim s = Open(2)
                   ' Button46 shows the saved words; index 1 is "forbidden", which Button54
                   ' removes from both the list box and Saved.WordList.
                   s.Button46.PerformClick()
                   s.WordListBox.SelectedIndex = 1
                   s.Button54.PerformClick()
                   Assert.Equal({"alpha"}, Saved.WordList.Cast(Of String)())
                   Assert.Equal({"alpha"}, s.WordListBox.Items.Cast(Of String)())
                   Assert.Equal("A Forbidden Page", Load(Page("A Forbidden Page")).DocumentTitle)
                   ' The remaining word "alpha" still blocks "Alpha Page", again regardless of
                   ' case.
                   Assert.Equal(BlockedTitle, Load(Page("Alpha Page")).DocumentTitle)
                   Load(Page("Allowed")) ' off the block page, so the next load is checked
                   ' Button47 turns the word list off, so the page with a listed word loads with
                   ' its own title.
                   s.Button47.PerformClick()
                   Assert.False(Saved.WordListEn)
                   Assert.Equal("Alpha Page", Load(Page("Alpha Page")).DocumentTitle)
               End Sub)
    End Sub

    <Fact>
    Public Sub MenuBarStarBarAndToDoItemFollowTheirToggles()
        Ui.Run(Sub()
                   Fresh()
                   Dim s = Open(0)
                   Dim win = Main()
                   s.Button11.PerformClick()
                   ' Each assert checks the saved flag and the control together, so a toggle has
                   ' to be stored and applied at the same time.
                   Assert.False(Saved.MenubarVis OrElse win.MenuStrip1.Visible)
                   s.Button10.PerformClick()
                   Assert.True(Saved.MenubarVis AndAlso win.MenuStrip1.Visible)
                   s.Button55.PerformClick()
                   Assert.False(Saved.Sbar OrElse win.SBar.Visible)
                   s.Button56.PerformClick()
                   Assert.True(Saved.Sbar AndAlso win.SBar.Visible)
                   s.Button57.PerformClick()
                   ' Available is read instead of Visible because an item in a closed drop-down
                   ' menu reports Visible as False even when it is set to show.
                   Assert.True(Saved.WebpagesTD AndAlso win.WebpagesToDoToolStripMenuItem1.Available)
                   s.Button58.PerformClick()
                   Assert.False(Saved.WebpagesTD OrElse win.WebpagesToDoToolStripMenuItem1.Available)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewTabHistoryAndDetailedHistoryFollowTheirToggles()
        Ui.Run(Sub()
                   Fresh()
                   Dim s = Open(0)
                   Dim win = Main()
                   ' Reads the Url of the browser in the newest tab, which is the first control on
                   ' the last tab page.
                   Dim lastTab = Function() CType(win.TabControl1.TabPages(win.TabControl1.TabCount - 1).Controls(0), Gecko.GeckoWebBrowser).Url
                   ' Button40 turns NewTabBlank off, so a new tab opens on the home page; Button14
                   ' makes new tabs open about:blank.
                   s.Button40.PerformClick()
                   Assert.False(Saved.NewTabBlank)
                   win.NewToolStripMenuItem.PerformClick()
                   Assert.Equal(New Uri(Saved.HomePage), lastTab())
                   s.Button14.PerformClick()
                   win.NewToolStripMenuItem.PerformClick()
                   Assert.Equal(New Uri("about:blank"), lastTab())
                   ' Selecting the first tab again makes Load and Browser act on it rather than on
                   ' the new tabs.
                   win.TabControl1.SelectedIndex = 0
                   ' Button36 stops saving history and Button35 resumes it; each is checked by
                   ' whether the next loaded address is in Saved.History.
                   s.Button36.PerformClick()
                   Dim unsaved = Load(Page("Unsaved")).Url.ToString
                   Assert.DoesNotContain(unsaved, Saved.History.Cast(Of String)())
                   s.Button35.PerformClick()
                   Dim kept = Load(Page("Kept")).Url.ToString
                   Assert.Contains(kept, Saved.History.Cast(Of String)())
                   ' The first Button38 click turns detailed history off and shows this in
                   ' Label55; after the second click, ToolStripButton2 opens the dHistory window.
                   s.Button38.PerformClick()
                   Assert.False(Saved.EnDHistory)
                   Assert.Equal("Detailed History (Disabled) :", s.Label55.Text)
                   win.ToolStripButton2.PerformClick()
                   Assert.False(Application.OpenForms.OfType(Of EvsaVex.dHistory)().Any())
                   s.Button38.PerformClick()
                   win.ToolStripButton2.PerformClick()
                   Assert.True(Forms.dHistory.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAllRemovesTheSavedLogins()
        Ui.Run(Sub()
                   Fresh()
                   Main().loginManager.AddLogin("http://one.example", "ann", "pw1")
                   Main().loginManager.AddLogin("http://two.example", "bob", "pw2")
                   Answer("OK")
                   Open(2).Button6.PerformClick()
                   ' After Button6 and the OK answer, no saved logins remain; 0UI matches the
                   ' unsigned count.
                   Assert.Equal(0UI, Main().loginManager.CountLogins("", "", ""))
               End Sub)
    End Sub
End Class
