' Event handlers for a settings window that write the user's choices into My.Settings and push
' some of them straight into the main window, Form1. Starred pages live in two parallel settings
' collections matched by index: Stars holds addresses and StarNames holds display names. The clear
' handler rebuilds Form1's starred menu and bookmark bar from these collections, fetching each
' site's favicon over HTTP. Most handlers end by refilling ListBox1 from StarNames and rewriting
' Label2 with the stored home page, so both controls reflect the settings after every change. The
' password handlers treat the literal "NONE" as no password set, and show or hide the old-password
' controls on that basis.
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds a home page candidate; it reaches My.Settings.HomePage only when Button4 is clicked.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    ''' <summary>
    ''' Mirrors My.Settings.StarNames and is always refilled from scratch rather than updated item
    ''' by item.
    ''' </summary>
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Confirmation of the new password in TextBox3; the two must be equal before Button12_Click
    ''' changes anything.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Clearing empties Stars and StarNames together so their index pairing survives. The refresh
    ''' below runs whatever the user answered, so cancelling still re-syncs every star display.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim ClearStars As MsgBoxResult = MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Browselorer Stars")
        If ClearStars = MsgBoxResult.Yes Then
            My.Settings.Stars.Clear()
            My.Settings.StarNames.Clear()
            MsgBox("Stars Cleared!", MsgBoxStyle.OkOnly, "Browselorer Stars")
        End If
        ' Runs on both answers, so after a "No" it simply redraws the unchanged stars.
        ListBox1.Items.Clear()
        For Each ste As String In My.Settings.StarNames
            ListBox1.Items.Add(ste)
        Next
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
        ' The menu and bar are emptied first so that rebuilding them from the settings never
        ' leaves duplicate entries.
        Form1.StarredToolStripMenuItem.DropDownItems.Clear()
        Form1.SBar.Items.Clear()
        Dim i As Integer = 0
        ' The bound is Stars.Count but StarNames is indexed, so StarNames needs at least as many
        ' entries as Stars.
        Do While i < My.Settings.Stars.Count
            Form1.StarredToolStripMenuItem.DropDownItems.Add(My.Settings.StarNames(i))
            i += 1
        Loop
        i = 0
        Do While i < My.Settings.Stars.Count
            Dim starIcon As Object
            Try
                'Favicon
                Dim faviconURL As String 'not just .ico images
                faviconURL = "http://" + New Uri(My.Settings.Stars(i)).Host + "/favicon.ico"
                Dim myHttpWebRequest2 As System.Net.WebRequest
                ' Create the Webrequest.
                myHttpWebRequest2 = System.Net.HttpWebRequest.Create(faviconURL)

                Dim myHttpWebResponse2 As System.Net.HttpWebResponse
                ' Send a Webrequest to the Internet resource and wait for
                ' the response. 
                myHttpWebResponse2 = myHttpWebRequest2.GetResponse()

                ' Obtain a stream associated with the response object.
                Dim ReceiveStream2 As System.IO.Stream
                ReceiveStream2 = myHttpWebResponse2.GetResponseStream()

                ' Load response stream into a Bitmap object.
                Dim ico As Image
                ' The stream is decoded into a new Bitmap before the response is closed, so the
                ' icon no longer relies on that stream.
                ico = New Bitmap(Image.FromStream(ReceiveStream2))
                myHttpWebResponse2.Close()
                starIcon = ico
            Catch ex As Exception
                ' Any failure along the fetch path, including a response that is not a readable
                ' image, gives this bundled icon instead.
                starIcon = My.Resources.page5
            End Try

            ' The name comes from StarNames at the same index as the address used for the icon,
            ' which is why the two collections must stay aligned.
            Form1.SBar.Items.Add(My.Settings.StarNames(i), CType(starIcon, Image))
            Dim tsi As ToolStripItem
            ' The item just added is the last one in the bar, so it is picked out here for
            ' styling.
            tsi = Form1.SBar.Items(Form1.SBar.Items.Count - 1)

            ' Names over 30 characters get a fixed 180-pixel width; shorter ones keep auto sizing.
            ' A 31-character name is cut to 180 pixels, and a 30-character one is not.
            If tsi.Text.Length > 30 Then
                tsi.AutoSize = False
                tsi.Width = 180
            End If

            tsi.TextAlign = ContentAlignment.TopLeft
            tsi.TextImageRelation = TextImageRelation.ImageBeforeText
            tsi.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' Copies the text of the seventh ToolStrip1 item (index 6) and the title of the selected tab's
    ''' first control. That control must be a GeckoWebBrowser, or the cast throws.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        TextBox2.Text = Form1.ToolStrip1.Items(6).Text
        TextBox5.Text = CType(Form1.TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).DocumentTitle
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Takes the same index-6 toolbar text as Button5_Click, here as the home page candidate.
        TextBox1.Text = Form1.ToolStrip1.Items(6).Text
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The preset buttons only fill the text box; nothing is saved until Button4 is clicked.
        TextBox1.Text = "about:blank"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TextBox1.Text = "http://www.valnetia.com/"
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Saved as typed, with no check that it is a valid address.
        My.Settings.HomePage = TextBox1.Text
        ListBox1.Items.Clear()
        For Each st As String In My.Settings.StarNames
            ListBox1.Items.Add(st)
        Next
        ' Runs after the save, so despite its "Old HomePage" prefix the label shows the value just
        ' stored.
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    ''' <summary>
    ''' A search engine is three settings written together. SE1 is the address up to and including
    ''' the query parameter, SE2 holds any parameters that follow it, and SEN is the display name.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        My.Settings.SE1 = "http://www.google.com/search?q="
        My.Settings.SE2 = "&ie=utf-8&oe=utf-8&aq=t"
        My.Settings.SEN = "Google"
        ListBox1.Items.Clear()
        For Each st As String In My.Settings.StarNames
            ListBox1.Items.Add(st)
        Next
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        My.Settings.SE1 = "http://search.yahoo.com/search?p="
        ' SE2 is set to empty rather than left alone, so a suffix from a previously chosen engine
        ' cannot carry over.
        My.Settings.SE2 = ""
        My.Settings.SEN = "Yahoo Web Search"
        ListBox1.Items.Clear()
        For Each st As String In My.Settings.StarNames
            ListBox1.Items.Add(st)
        Next
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click
        ' The address ends in a path segment rather than a query parameter, so whatever is
        ' appended after SE1 becomes the page name.
        My.Settings.SE1 = "http://en.wikipedia.org/wiki/"
        My.Settings.SE2 = ""
        My.Settings.SEN = "English Wikipedia"
        ListBox1.Items.Clear()
        For Each st As String In My.Settings.StarNames
            ListBox1.Items.Add(st)
        Next
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        ' The empty search_type parameter stays in the prefix, and the query parameter comes last
        ' so the suffix can be empty.
        My.Settings.SE1 = "http://www.youtube.com/results?search_type=&search_query="
        My.Settings.SE2 = ""
        My.Settings.SEN = "Youtube"
        ListBox1.Items.Clear()
        For Each st As String In My.Settings.StarNames
            ListBox1.Items.Add(st)
        Next
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' The new password must be typed twice identically before either branch below can change
        ' the stored value.
        If TextBox3.Text = TextBox4.Text Then
            ' With no password set, no old password is asked for. Entering "NONE" as the new
            ' password leaves the account in that same unset state.
            If My.Settings.Password = "NONE" Then
                My.Settings.Password = TextBox3.Text
                MsgBox("Success!")
            Else
                ' With a password already set, the old one typed in TextBox6 must match exactly
                ' before it is replaced.
                If My.Settings.Password = TextBox6.Text Then
                    My.Settings.Password = TextBox3.Text
                    MsgBox("Success!")
                Else
                    MsgBox("This isn't your old password")
                End If
            End If
        Else
            MsgBox("Passwords do not match")
        End If

        ' The layout is recomputed from the stored value after every attempt, successful or not,
        ' so the controls always match the current password state.
        If My.Settings.Password = "NONE" Then
            Label13.Visible = False
            TextBox6.Visible = False
            ' The button is shortened when the old-password row is hidden and lengthened when it
            ' is shown, keeping it level with the visible rows.
            Button12.Height = 46
            Label27.Visible = False
            Button13.Visible = False
        Else
            Label13.Visible = True
            TextBox6.Visible = True
            Button12.Height = 72
            Label27.Visible = True
            Button13.Visible = True
        End If
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Writing the "NONE" marker removes the password, once the old password is given.
        If My.Settings.Password = TextBox6.Text Then
            ' The marker is written as a plain setting value, so Button12_Click's "NONE" branch
            ' applies from the next change onward.
            My.Settings.Password = "NONE"
            MsgBox("Success!")
        Else
            MsgBox("This isn't your old password")
        End If
    End Sub

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click
        ' Like the other engine presets, the query parameter ends the prefix, so no suffix is
        ' needed.
        My.Settings.SE1 = "http://www.ask.com/web?q="
        My.Settings.SE2 = ""
        My.Settings.SEN = "Ask.com"
        ListBox1.Items.Clear()
        For Each st As String In My.Settings.StarNames
            ListBox1.Items.Add(st)
        Next
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click
        My.Settings.SE1 = "http://www.bing.com/search?q="
        ' The suffix keeps fixed parameters after the query, so SE1 and SE2 must be used together.
        My.Settings.SE2 = "&go=&form=QBLH&filt=all"
        My.Settings.SEN = "Bing Web Search"
        ListBox1.Items.Clear()
        For Each st As String In My.Settings.StarNames
            ListBox1.Items.Add(st)
        Next
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click
        My.Settings.SE1 = "http://www.search.com/search?q="
        My.Settings.SE2 = ""
        My.Settings.SEN = "Search.com"
        ListBox1.Items.Clear()
        For Each st As String In My.Settings.StarNames
            ListBox1.Items.Add(st)
        Next
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click
        My.Settings.SE1 = "http://search.aol.com/aol/search?s_it=searchbox.webhome&q="
        My.Settings.SE2 = ""
        My.Settings.SEN = "AOL Search"
        ListBox1.Items.Clear()
        For Each st As String In My.Settings.StarNames
            ListBox1.Items.Add(st)
        Next
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label29.Click
        My.Settings.SE1 = "http://www.imdb.com/find?s=all&q="
        My.Settings.SE2 = ""
        My.Settings.SEN = "IMDB"
        ListBox1.Items.Clear()
        For Each st As String In My.Settings.StarNames
            ListBox1.Items.Add(st)
        Next
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Label31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label31.Click
        ' Both halves carry fixed parameters, and the suffix ends with a "#" fragment after the
        ' query's trailing parameters.
        My.Settings.SE1 = "http://websearch.example/index.html?cx=YOUR_SEARCH_ENGINE_ID&cof=FORID%3A10&ie=UTF-8&q="
        My.Settings.SE2 = "&sa=Search+Web&siteurl=websearch.example%2F#937"
        My.Settings.SEN = "Custom Web Search"
        ListBox1.Items.Clear()
        For Each st As String In My.Settings.StarNames
            ListBox1.Items.Add(st)
        Next
        Label2.Text = "Old HomePage : " + My.Settings.HomePage
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        ' The value is written and then tested, so in this handler only the first branch runs. The
        ' later branches repeat the theme table from Button24_Click.
        My.Settings.SelectedTheme = "1"
        If My.Settings.SelectedTheme = "1" Then
            ' Theme 1 is the plain look: black text, white strips and no background images.
            Form1.ForeColor = Color.Black
            Form1.MenuStrip1.BackColor = Color.White
            Form1.StatusStrip1.BackColor = Color.White
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = Nothing
            Form1.StatusStrip1.BackgroundImage = Nothing
            Form1.ToolStrip1.BackgroundImage = Nothing
        ElseIf My.Settings.SelectedTheme = "2" Then
            Form1.ForeColor = Color.Chocolate
            Form1.MenuStrip1.BackColor = Color.White
            Form1.StatusStrip1.BackColor = Color.White
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = My.Resources.texture2
            Form1.StatusStrip1.BackgroundImage = My.Resources.texture2
            Form1.ToolStrip1.BackgroundImage = My.Resources.texture2
            ' In this copy of the table, theme 2 ends with no toolbar image, because the texture
            ' set on the line above is cleared.
            Form1.ToolStrip1.BackgroundImage = Nothing
        ElseIf My.Settings.SelectedTheme = "3" Then
            Form1.ForeColor = Color.Black
            Form1.MenuStrip1.BackColor = Color.White
            Form1.StatusStrip1.BackColor = Color.White
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = My.Resources.texture3
            Form1.StatusStrip1.BackgroundImage = My.Resources.texture3
            Form1.ToolStrip1.BackgroundImage = My.Resources.texture3
        ElseIf My.Settings.SelectedTheme = "4" Then
            Form1.ForeColor = Color.Black
            Form1.MenuStrip1.BackColor = Color.White
            Form1.StatusStrip1.BackColor = Color.White
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = My.Resources.pinktheme
            Form1.StatusStrip1.BackgroundImage = My.Resources.pinktheme2
            Form1.ToolStrip1.BackgroundImage = My.Resources.pinktheme
            ' As with theme 2 above, this copy clears the toolbar image right after setting it for
            ' theme 4.
            Form1.ToolStrip1.BackgroundImage = Nothing
        ElseIf My.Settings.SelectedTheme = "5" Then
            Form1.ForeColor = Color.Black
            Form1.MenuStrip1.BackColor = Color.White
            Form1.StatusStrip1.BackColor = Color.White
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = My.Resources.texture5
            Form1.StatusStrip1.BackgroundImage = My.Resources.texture5
            Form1.ToolStrip1.BackgroundImage = My.Resources.texture52
        ElseIf My.Settings.SelectedTheme = "6" Then
            Form1.ForeColor = Color.Black
            Form1.MenuStrip1.BackColor = Color.White
            ' Theme 6 is the only theme with a non-white strip color: the status strip is green
            ' and has no image.
            Form1.StatusStrip1.BackColor = Color.Green
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = My.Resources.nature1
            Form1.StatusStrip1.BackgroundImage = Nothing
            Form1.ToolStrip1.BackgroundImage = My.Resources.nature2
        End If
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        ' Sets theme 2, so only the second branch runs here. It gives chocolate text and texture2
        ' on all three strips.
        My.Settings.SelectedTheme = "2"
        If My.Settings.SelectedTheme = "1" Then
            Form1.ForeColor = Color.Black
            Form1.MenuStrip1.BackColor = Color.White
            Form1.StatusStrip1.BackColor = Color.White
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = Nothing
            Form1.StatusStrip1.BackgroundImage = Nothing
            Form1.ToolStrip1.BackgroundImage = Nothing
        ElseIf My.Settings.SelectedTheme = "2" Then
            Form1.ForeColor = Color.Chocolate
            Form1.MenuStrip1.BackColor = Color.White
            Form1.StatusStrip1.BackColor = Color.White
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = My.Resources.texture2
            Form1.StatusStrip1.BackgroundImage = My.Resources.texture2
            Form1.ToolStrip1.BackgroundImage = My.Resources.texture2
        ElseIf My.Settings.SelectedTheme = "3" Then
            Form1.ForeColor = Color.Black
            Form1.MenuStrip1.BackColor = Color.White
            Form1.StatusStrip1.BackColor = Color.White
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = My.Resources.texture3
            Form1.StatusStrip1.BackgroundImage = My.Resources.texture3
            Form1.ToolStrip1.BackgroundImage = My.Resources.texture3
        ElseIf My.Settings.SelectedTheme = "4" Then
            Form1.ForeColor = Color.Black
            Form1.MenuStrip1.BackColor = Color.White
            Form1.StatusStrip1.BackColor = Color.White
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = My.Resources.pinktheme
            Form1.StatusStrip1.BackgroundImage = My.Resources.pinktheme2
            ' Unlike the copy in Button23_Click, theme 4 here keeps the pink image on the toolbar.
            Form1.ToolStrip1.BackgroundImage = My.Resources.pinktheme
        ElseIf My.Settings.SelectedTheme = "5" Then
            Form1.ForeColor = Color.Black
            Form1.MenuStrip1.BackColor = Color.White
            Form1.StatusStrip1.BackColor = Color.White
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = My.Resources.texture5
            Form1.StatusStrip1.BackgroundImage = My.Resources.texture5
            ' Theme 5 uses a separate texture resource for the toolbar than for the menu and
            ' status strips.
            Form1.ToolStrip1.BackgroundImage = My.Resources.texture52
        ElseIf My.Settings.SelectedTheme = "6" Then
            Form1.ForeColor = Color.Black
            Form1.MenuStrip1.BackColor = Color.White
            Form1.StatusStrip1.BackColor = Color.Green
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = My.Resources.nature1
            Form1.StatusStrip1.BackgroundImage = Nothing
            Form1.ToolStrip1.BackgroundImage = My.Resources.nature2
        End If
    End Sub

End Class
