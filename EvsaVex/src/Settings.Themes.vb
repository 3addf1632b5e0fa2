' Switches the look of the main window. Each of four button handlers stores a fixed theme key in
' My.Settings.SelectedTheme and then reads it back through an If/ElseIf chain. The chain's six
' branches, keyed "1" to "6", set Form1's text colour and the back colour and background image of
' its menu, status and tool strips. Form1 here is the form's default instance, so the changes show
' on the open main window without passing a reference. A label handler separately stores
' search-engine settings, reloads ListBox1 from StarNames and shows the stored home page.
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies theme "3". Writing the setting first is what picks the branch: the chain below reads
    ''' SelectedTheme, so with "3" stored it skips "1" and "2" and runs the "3" branch. That branch
    ''' gives all three strips texture3 over a white back colour, with black text.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        My.Settings.SelectedTheme = "3"
        ' Every branch assigns the same seven properties (ForeColor, three BackColor and three
        ' BackgroundImage), so nothing from the theme shown before carries over. A key other than
        ' "1" to "6" would match no branch and leave the window as it was.
        If My.Settings.SelectedTheme = "1" Then
            ' ForeColor is ambient in Windows Forms, so child controls that have not set their own
            ' text colour take it from Form1.
            Form1.ForeColor = Color.Black
            Form1.MenuStrip1.BackColor = Color.White
            Form1.StatusStrip1.BackColor = Color.White
            Form1.ToolStrip1.BackColor = Color.White
            ' Theme "1" uses no texture. Setting the images to Nothing removes any texture an
            ' earlier theme left, so the plain white back colour shows.
            Form1.MenuStrip1.BackgroundImage = Nothing
            Form1.StatusStrip1.BackgroundImage = Nothing
            Form1.ToolStrip1.BackgroundImage = Nothing
        ElseIf My.Settings.SelectedTheme = "2" Then
            ' Theme "2" is the only one that sets the text colour to something other than black.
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
            ' Theme "4" splits its images: the menu and tool strips share pinktheme while the
            ' status strip gets pinktheme2.
            Form1.MenuStrip1.BackgroundImage = My.Resources.pinktheme
            Form1.StatusStrip1.BackgroundImage = My.Resources.pinktheme2
            Form1.ToolStrip1.BackgroundImage = My.Resources.pinktheme
        ElseIf My.Settings.SelectedTheme = "5" Then
            Form1.ForeColor = Color.Black
            Form1.MenuStrip1.BackColor = Color.White
            Form1.StatusStrip1.BackColor = Color.White
            Form1.ToolStrip1.BackColor = Color.White
            ' In this handler theme "5" puts texture5 on the menu and status strips and texture52
            ' on the tool strip.
            Form1.MenuStrip1.BackgroundImage = My.Resources.texture5
            Form1.StatusStrip1.BackgroundImage = My.Resources.texture5
            Form1.ToolStrip1.BackgroundImage = My.Resources.texture52
        ElseIf My.Settings.SelectedTheme = "6" Then
            Form1.ForeColor = Color.Black
            Form1.MenuStrip1.BackColor = Color.White
            ' Theme "6" is the only one that colours a strip. The status strip gets a green back
            ' colour and, below, no image, so the green is what shows.
            Form1.StatusStrip1.BackColor = Color.Green
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = My.Resources.nature1
            Form1.StatusStrip1.BackgroundImage = Nothing
            Form1.ToolStrip1.BackgroundImage = My.Resources.nature2

        End If
    End Sub

    ''' <summary>
    ''' Applies theme "4". As in the handler above, the stored key selects the branch, here the "4"
    ''' one, with pinktheme on the menu and tool strips and pinktheme2 on the status strip.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        My.Settings.SelectedTheme = "4"
        ' The same six-branch chain appears in each of the four handlers, so a change to one
        ' theme's look has to be repeated in each of them.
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
            Form1.ToolStrip1.BackgroundImage = My.Resources.pinktheme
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
            Form1.StatusStrip1.BackColor = Color.Green
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = My.Resources.nature1
            Form1.StatusStrip1.BackgroundImage = Nothing
            Form1.ToolStrip1.BackgroundImage = My.Resources.nature2

        End If
    End Sub

    ''' <summary>
    ''' Applies theme "5". With "5" stored, the chain runs the "5" branch, which puts texture5 on
    ''' the menu strip and texture52 on the other two strips.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        My.Settings.SelectedTheme = "5"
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
            Form1.ToolStrip1.BackgroundImage = My.Resources.pinktheme
        ElseIf My.Settings.SelectedTheme = "5" Then
            Form1.ForeColor = Color.Black
            Form1.MenuStrip1.BackColor = Color.White
            Form1.StatusStrip1.BackColor = Color.White
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = My.Resources.texture5
            ' As at the start (Form1_Load), theme "5" gives the status strip texture52.
            Form1.StatusStrip1.BackgroundImage = My.Resources.texture52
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

    ''' <summary>
    ''' Applies theme "6". The chain reaches its last branch, which sets nature1 on the menu strip,
    ''' nature2 on the tool strip and a green, image-free status strip.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        My.Settings.SelectedTheme = "6"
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
            Form1.ToolStrip1.BackgroundImage = My.Resources.pinktheme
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
            Form1.StatusStrip1.BackColor = Color.Green
            Form1.ToolStrip1.BackColor = Color.White
            Form1.MenuStrip1.BackgroundImage = My.Resources.nature1
            ' Nothing here also removes any texture the previous theme put on the status strip,
            ' which would otherwise cover the green back colour.
            Form1.StatusStrip1.BackgroundImage = Nothing
            Form1.ToolStrip1.BackgroundImage = My.Resources.nature2

        End If
    End Sub


    ''' <summary>
    ''' Chooses Yahoo Images as the search engine by storing its query pieces and name, then
    ''' refreshes the two displays on this form that read from settings.
    ''' </summary>
    Private Sub Label33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label33.Click
        ' SE1 ends with an open p= query parameter and SE2 begins with &, so text placed between
        ' the two fills that parameter and the rest of the query follows it.
        My.Settings.SE1 = "http://images.search.yahoo.com/search/images;_ylt=Aksnn.PCJZdvYI6DAwGplWSbvZx4?p="
        My.Settings.SE2 = "&toggle=1&cop=mss&ei=UTF-8&fr=yfp-t-701"
        My.Settings.SEN = "Yahoo Images"
        ' Clearing first keeps repeated clicks from adding the same names twice.
        ListBox1.Items.Clear()
        Dim strItem As String
        ' Copies each stored name in order. An empty StarNames leaves the list empty, and
        ' StarNames must not be Nothing, since For Each over Nothing throws a
        ' NullReferenceException.
        For Each strItem In My.Settings.StarNames
            ListBox1.Items.Add(strItem)
        Next
        ' This handler does not change HomePage, so the label shows whatever value is already
        ' stored.
        Label2.Text = "Old HomePage : " & My.Settings.HomePage
    End Sub


End Class
