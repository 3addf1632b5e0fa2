' Lets the Settings form switch the browser's active search engine and its toolbar theme by
' writing application settings and restyling Form1. Each Label click handler stores three strings:
' a URL prefix in SE1, a suffix in SE2 and a display name in SEN. It then rebuilds ListBox1 from
' the saved StarNames and shows the stored HomePage in Label2. Each Button handler writes a theme
' code to SelectedTheme and at once runs an If chain on that same value, which sets ForeColor,
' strip colors and strip background images on Form1's default instance. The handlers in this file
' only overwrite SE1, SE2 and SEN and never read them back, so the last engine clicked wins.
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects Google Images. Every engine handler below follows the same four steps in the same
    ''' order, and only the three string values differ. Adding an engine means copying one handler,
    ''' changing SE1, SE2 and SEN, and leaving the refresh steps intact.
    ''' </summary>
    Private Sub Label34_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label34.Click
        ' SE1 ends right after the query parameter name (q=), and SE2 starts with the next &
        ' separator, so a term placed between them becomes the value of q. For example, the term
        ' cats gives ...&bih=887&q=cats&gbv=2&aq=f&aqi=&aql=&oq=.
        My.Settings.SE1 = "http://www.google.com/images?hl=en&source=hp&biw=1920&bih=887&q="
        My.Settings.SE2 = "&gbv=2&aq=f&aqi=&aql=&oq="
        ' SEN holds a readable name; unlike SE1 and SE2 it is not a piece of a URL.
        My.Settings.SEN = "Google Images"
        ' Clearing first keeps repeated clicks from appending StarNames a second time, so the list
        ' ends with one entry per StarNames item, in collection order. If StarNames is Nothing,
        ' the For Each below throws after the list has already been emptied.
        ListBox1.Items.Clear()
        For Each str As String In My.Settings.StarNames
            ListBox1.Items.Add(str)
        Next str
        ' Plus between two Strings concatenates, and a Nothing HomePage counts as an empty string,
        ' so the label then shows only the prefix text.
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    ''' <summary>
    ''' Selects Google Videos; the tbs=vid:1 filter sits in the suffix, so it follows the query term
    ''' rather than preceding it.
    ''' </summary>
    Private Sub Label35_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label35.Click
        My.Settings.SE1 = "http://www.google.com/search?hl=en&biw=1920&bih=887&q="
        My.Settings.SE2 = "&gbv=2&ie=UTF-8&tbo=u&tbs=vid:1&source=og&sa=N&tab=iv&ie=utf-8&oe=utf-8&aq=t"
        My.Settings.SEN = "Google Videos"
        ListBox1.Items.Clear()
        For Each str As String In My.Settings.StarNames
            ListBox1.Items.Add(str)
        Next str
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label36_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label36.Click
        ' Maps and the News handler that follows share the same three-parameter suffix; only the
        ' host and path in SE1 differ.
        My.Settings.SE1 = "http://maps.google.com/maps?q="
        My.Settings.SE2 = "&ie=utf-8&oe=utf-8&aq=t"
        My.Settings.SEN = "Google Maps"
        ListBox1.Items.Clear()
        For Each str As String In My.Settings.StarNames
            ListBox1.Items.Add(str)
        Next str
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label37_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label37.Click
        My.Settings.SE1 = "http://news.google.com/news?q="
        My.Settings.SE2 = "&ie=utf-8&oe=utf-8&aq=t"
        My.Settings.SEN = "Google News"
        ListBox1.Items.Clear()
        For Each str As String In My.Settings.StarNames
            ListBox1.Items.Add(str)
        Next str
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label40_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label40.Click
        ' The suffix ends in a URL fragment after #, and browsers do not send that part to the
        ' server with the request.
        My.Settings.SE1 = "http://homesite.example/software.html?cx=YOUR_CSE_ID_SOFTWARE&cof=FORID%3A10&ie=UTF-8&q="
        My.Settings.SE2 = "&sa=Search+Software&siteurl=homesite.example%2Fsoftware.html#1068"
        My.Settings.SEN = "Homesite Software"
        ListBox1.Items.Clear()
        For Each str As String In My.Settings.StarNames
            ListBox1.Items.Add(str)
        Next str
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label41_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label41.Click
        My.Settings.SE1 = "http://homesite.example/people.html?cx=YOUR_CSE_ID_PEOPLE&cof=FORID%3A10&ie=UTF-8&q="
        ' Here the siteurl value is percent-encoded twice (%252F decodes to %2F), while the
        ' Software handler above encodes it once as %2F.
        My.Settings.SE2 = "&sa=Search+People&siteurl=homesite.example%252Fpeople.html#331"
        My.Settings.SEN = "Homesite People"
        ListBox1.Items.Clear()
        For Each str As String In My.Settings.StarNames
            ListBox1.Items.Add(str)
        Next str
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label42_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label42.Click
        ' SE2 is set explicitly even though nothing follows the term, so a suffix left by a
        ' previously chosen engine is overwritten.
        My.Settings.SE1 = "http://www.softpedia.com/dyn-search.php?search_term="
        My.Settings.SE2 = ""
        My.Settings.SEN = "Softpedia"
        ListBox1.Items.Clear()
        For Each str As String In My.Settings.StarNames
            ListBox1.Items.Add(str)
        Next str
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label43_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label43.Click
        ' The three Bing handlers differ only in the path segment (images, videos, news) and in
        ' SEN.
        My.Settings.SE1 = "http://www.bing.com/images/search?q="
        My.Settings.SE2 = ""
        My.Settings.SEN = "Bing Images"
        ListBox1.Items.Clear()
        For Each str As String In My.Settings.StarNames
            ListBox1.Items.Add(str)
        Next str
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label44_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label44.Click
        My.Settings.SE1 = "http://www.bing.com/videos/search?q="
        My.Settings.SE2 = ""
        My.Settings.SEN = "Bing Videos"
        ListBox1.Items.Clear()
        For Each str As String In My.Settings.StarNames
            ListBox1.Items.Add(str)
        Next str
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label45_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label45.Click
        My.Settings.SE1 = "http://www.bing.com/news/search?q="
        My.Settings.SE2 = ""
        My.Settings.SEN = "Bing News"
        ListBox1.Items.Clear()
        For Each str As String In My.Settings.StarNames
            ListBox1.Items.Add(str)
        Next str
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label46_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label46.Click
        ' The term is the last parameter (field-keywords), which is why SE2 is cleared.
        My.Settings.SE1 = "http://www.amazon.com/s/ref=nb_sb_noss?url=search-alias%3Daps&field-keywords="
        My.Settings.SE2 = ""
        My.Settings.SEN = "Amazon"
        ListBox1.Items.Clear()
        For Each str As String In My.Settings.StarNames
            ListBox1.Items.Add(str)
        Next str
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label47_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label47.Click
        ' Here the term sits mid-URL: _nkw ends SE1, and _sacat follows in SE2.
        My.Settings.SE1 = "http://shop.ebay.com/?_from=R40&_trksid=p5197.m570.l1313&_nkw="
        My.Settings.SE2 = "&_sacat=See-All-Categories"
        My.Settings.SEN = "eBay"
        ListBox1.Items.Clear()
        For Each str As String In My.Settings.StarNames
            ListBox1.Items.Add(str)
        Next str
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label49_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label49.Click
        ' Uses the plain web search path with tbs=shop%3A1 in the suffix, where %3A is an encoded
        ' colon.
        My.Settings.SE1 = "http://www.google.com/search?q="
        My.Settings.SE2 = "&tbs=shop%3A1&ie=utf-8&oe=utf-8&aq=t"
        My.Settings.SEN = "Google Shopping"
        ListBox1.Items.Clear()
        For Each str As String In My.Settings.StarNames
            ListBox1.Items.Add(str)
        Next str
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    ''' <summary>
    ''' Applies theme 7 to Form1. The choice is stored in SelectedTheme and shown at once, since the
    ''' chain below runs in the same call.
    ''' </summary>
    Private Sub Button29_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button29.Click
        ' This assignment precedes the If chain, so the chain always matches the "7" branch; the
        ' other branches run only if this value changes.
        My.Settings.SelectedTheme = "7"
        ' The chain compares the stored code as a string; a code with no branch leaves Form1
        ' untouched.
        If My.Settings.SelectedTheme = "1" Then
            With Form1
                .ForeColor = Color.Black
                .MenuStrip1.BackColor = Color.White
                .StatusStrip1.BackColor = Color.White
                .ToolStrip1.BackColor = Color.White
                ' Setting BackgroundImage to Nothing lets the plain BackColor show through.
                .MenuStrip1.BackgroundImage = Nothing
                .StatusStrip1.BackgroundImage = Nothing
                .ToolStrip1.BackgroundImage = Nothing
            End With
        ElseIf My.Settings.SelectedTheme = "2" Then
            With Form1
                ' Theme 2 is the only one in this chain whose ForeColor is not Black.
                .ForeColor = Color.Chocolate
                .MenuStrip1.BackColor = Color.White
                .StatusStrip1.BackColor = Color.White
                .ToolStrip1.BackColor = Color.White
                .MenuStrip1.BackgroundImage = My.Resources.Resources.texture2
                .StatusStrip1.BackgroundImage = My.Resources.Resources.texture2
                .ToolStrip1.BackgroundImage = My.Resources.Resources.texture2
            End With
        ElseIf My.Settings.SelectedTheme = "3" Then
            With Form1
                .ForeColor = Color.Black
                .MenuStrip1.BackColor = Color.White
                .StatusStrip1.BackColor = Color.White
                .ToolStrip1.BackColor = Color.White
                .MenuStrip1.BackgroundImage = My.Resources.Resources.texture3
                .StatusStrip1.BackgroundImage = My.Resources.Resources.texture3
                .ToolStrip1.BackgroundImage = My.Resources.Resources.texture3
            End With
        ElseIf My.Settings.SelectedTheme = "4" Then
            With Form1
                .ForeColor = Color.Black
                .MenuStrip1.BackColor = Color.White
                .StatusStrip1.BackColor = Color.White
                .ToolStrip1.BackColor = Color.White
                .MenuStrip1.BackgroundImage = My.Resources.Resources.pinktheme
                ' Theme 4 gives the status strip its own image, pinktheme2, while the menu and
                ' tool strips share pinktheme.
                .StatusStrip1.BackgroundImage = My.Resources.Resources.pinktheme2
                .ToolStrip1.BackgroundImage = My.Resources.Resources.pinktheme
            End With
        ElseIf My.Settings.SelectedTheme = "5" Then
            With Form1
                .ForeColor = Color.Black
                .MenuStrip1.BackColor = Color.White
                .StatusStrip1.BackColor = Color.White
                .ToolStrip1.BackColor = Color.White
                .MenuStrip1.BackgroundImage = My.Resources.Resources.texture5
                .StatusStrip1.BackgroundImage = My.Resources.Resources.texture5
                ' Theme 5 differs in the tool strip, which takes texture52 instead of texture5.
                .ToolStrip1.BackgroundImage = My.Resources.Resources.texture52
            End With
        ElseIf My.Settings.SelectedTheme = "6" Then
            With Form1
                .ForeColor = Color.Black
                .MenuStrip1.BackColor = Color.White
                ' Theme 6 is the only one with a non-white strip color; the Green shows because
                ' the status strip image is cleared two lines below.
                .StatusStrip1.BackColor = Color.Green
                .ToolStrip1.BackColor = Color.White
                .MenuStrip1.BackgroundImage = My.Resources.Resources.nature1
                .StatusStrip1.BackgroundImage = Nothing
                .ToolStrip1.BackgroundImage = My.Resources.Resources.nature2
            End With
        ElseIf My.Settings.SelectedTheme = "7" Then
            With Form1
                .ForeColor = Color.Black
                .MenuStrip1.BackColor = Color.White
                .StatusStrip1.BackColor = Color.White
                .ToolStrip1.BackColor = Color.White
                ' Theme 7 uses three distinct images: up on the menu strip, statusSEVEN on the
                ' status strip and down on the tool strip.
                .MenuStrip1.BackgroundImage = My.Resources.Resources.up
                .StatusStrip1.BackgroundImage = My.Resources.Resources.statusSEVEN
                .ToolStrip1.BackgroundImage = My.Resources.Resources.down
            End With
        End If
    End Sub

    ''' <summary>
    ''' Applies theme 8 the same way Button29_Click applies 7; this copy of the chain adds an "8"
    ''' branch, which is the one that runs.
    ''' </summary>
    Private Sub Button30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button30.Click
        ' As in Button29_Click, the chain below compares against the value just written, so only
        ' the "8" branch executes.
        My.Settings.SelectedTheme = "8"
        If My.Settings.SelectedTheme = "1" Then
            With Form1
                .ForeColor = Color.Black
                .MenuStrip1.BackColor = Color.White
                .StatusStrip1.BackColor = Color.White
                .ToolStrip1.BackColor = Color.White
                .MenuStrip1.BackgroundImage = Nothing
                .StatusStrip1.BackgroundImage = Nothing
                .ToolStrip1.BackgroundImage = Nothing
            End With
        ElseIf My.Settings.SelectedTheme = "2" Then
            With Form1
                .ForeColor = Color.Chocolate
                .MenuStrip1.BackColor = Color.White
                .StatusStrip1.BackColor = Color.White
                .ToolStrip1.BackColor = Color.White
                .MenuStrip1.BackgroundImage = My.Resources.Resources.texture2
                .StatusStrip1.BackgroundImage = My.Resources.Resources.texture2
                .ToolStrip1.BackgroundImage = My.Resources.Resources.texture2
            End With
        ElseIf My.Settings.SelectedTheme = "3" Then
            With Form1
                .ForeColor = Color.Black
                .MenuStrip1.BackColor = Color.White
                .StatusStrip1.BackColor = Color.White
                .ToolStrip1.BackColor = Color.White
                .MenuStrip1.BackgroundImage = My.Resources.Resources.texture3
                .StatusStrip1.BackgroundImage = My.Resources.Resources.texture3
                .ToolStrip1.BackgroundImage = My.Resources.Resources.texture3
            End With
        ElseIf My.Settings.SelectedTheme = "4" Then
            With Form1
                .ForeColor = Color.Black
                .MenuStrip1.BackColor = Color.White
                .StatusStrip1.BackColor = Color.White
                .ToolStrip1.BackColor = Color.White
                .MenuStrip1.BackgroundImage = My.Resources.Resources.pinktheme
                .StatusStrip1.BackgroundImage = My.Resources.Resources.pinktheme2
                .ToolStrip1.BackgroundImage = My.Resources.Resources.pinktheme
            End With
        ElseIf My.Settings.SelectedTheme = "5" Then
            With Form1
                .ForeColor = Color.Black
                .MenuStrip1.BackColor = Color.White
                .StatusStrip1.BackColor = Color.White
                .ToolStrip1.BackColor = Color.White
                .MenuStrip1.BackgroundImage = My.Resources.Resources.texture5
                .StatusStrip1.BackgroundImage = My.Resources.Resources.texture5
                .ToolStrip1.BackgroundImage = My.Resources.Resources.texture52
            End With
        ElseIf My.Settings.SelectedTheme = "6" Then
            With Form1
                .ForeColor = Color.Black
                .MenuStrip1.BackColor = Color.White
                .StatusStrip1.BackColor = Color.Green
                .ToolStrip1.BackColor = Color.White
                .MenuStrip1.BackgroundImage = My.Resources.Resources.nature1
                .StatusStrip1.BackgroundImage = Nothing
                .ToolStrip1.BackgroundImage = My.Resources.Resources.nature2
            End With
        ElseIf My.Settings.SelectedTheme = "7" Then
            ' In this copy the "7" branch sets no ForeColor, so Form1 keeps whatever foreground
            ' color it already had.
            With Form1
                .MenuStrip1.BackColor = Color.White
                .StatusStrip1.BackColor = Color.White
                .ToolStrip1.BackColor = Color.White
                .MenuStrip1.BackgroundImage = My.Resources.Resources.up
                .StatusStrip1.BackgroundImage = My.Resources.Resources.statusSEVEN
                .ToolStrip1.BackgroundImage = My.Resources.Resources.down
            End With
        ElseIf My.Settings.SelectedTheme = "8" Then
            With Form1
                .ForeColor = Color.Black
                .MenuStrip1.BackColor = Color.White
                .StatusStrip1.BackColor = Color.White
                .ToolStrip1.BackColor = Color.White
                ' Theme 8 uses the upsm, statussm and downsm images, following theme 7's menu,
                ' status and tool strip layout.
                .MenuStrip1.BackgroundImage = My.Resources.Resources.upsm
                .StatusStrip1.BackgroundImage = My.Resources.Resources.statussm
                .ToolStrip1.BackgroundImage = My.Resources.Resources.downsm
            End With
        End If
    End Sub

End Class
