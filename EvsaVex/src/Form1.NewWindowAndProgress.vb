' Opens pages that a browser asks to show in a new window as new tabs instead, and shows load
' progress on a status bar. NWx builds an eWebbrowser, puts it in a new last tab page, attaches
' the form's shared handlers, increments int and calls AddCB before navigating to the requested
' URL. Loading is one of those handlers, so every tab created here drives the same progress bar.
Imports Gecko
Imports Gecko.Events
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Public Sub NWx(ByVal sender As System.Object, ByVal e As EvsaVex.eWebbrowser.WebBrowserNewWindowExtendedEventArgs)
        ' Cancelling stops the browser from opening its own window, so the request is served by
        ' the tab built below.
        e.Cancel = True
        Timer2.Enabled = False
        Dim newTab As eWebbrowser
        Dim url As String
        url = e.Url
        newTab = New eWebbrowser
        TabControl1.TabPages.Add("                                                                                                                                                                                                                              ")
        newTab.Name = "Web Browser"
        newTab.Dock = DockStyle.Fill
        newTab.NoDefaultContextMenu = True
        newTab.ContextMenuStrip = ContextMenuStrip1
        ' The new page is always appended last, so TabCount - 1 addresses it.
        TabControl1.TabPages(TabControl1.TabCount - 1).Controls.Add(newTab)

        AddHandler newTab.ProgressChanged, AddressOf Loading
        AddHandler newTab.DocumentCompleted, AddressOf Done
        ' Registering NWx on the new tab makes windows that it opens become tabs too.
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

        int += 1
        AddCB()

        ' Controls(0) is newTab. Navigation starts only after the handlers are attached, so
        ' Loading and Done receive this page's events.
        CType(TabControl1.TabPages(TabControl1.TabCount - 1).Controls(0), Gecko.GeckoWebBrowser).Navigate(url)

    End Sub


    Public Sub Loading(ByVal sender As System.Object, ByVal e As Gecko.GeckoProgressEventArgs)

        ' Value must stay within Minimum and Maximum, so Maximum is set first, never below the
        ' current progress: an unknown total (-1) fills the bar. For example, 40 of 200 fills one
        ' fifth of the bar.
        ToolStripProgressBar2.Maximum = CInt(Math.Max(e.MaximumProgress, e.CurrentProgress))
        ToolStripProgressBar2.Value = CInt(e.CurrentProgress)

    End Sub

End Class
