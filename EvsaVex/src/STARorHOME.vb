Imports System.Net

Public Class STARorHOME

    Private Sub STARorHOME_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Empty boxes are filled from the current tab. Boxes filled by the caller, such as
        ' History's Star Selected History Item, keep their text.
        If Not Visible Then Return
        If TextBox2.Text = "" Then TextBox2.Text = Form1.ToolStrip1.Items(6).Text
        If TextBox3.Text = "" Then TextBox3.Text = CType(Form1.TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).DocumentTitle
        If TextBox1.Text = "" Then TextBox1.Text = Form1.ToolStrip1.Items(6).Text
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Stars and StarNames are parallel, so both must be given. The new star goes at the end of
        ' the Starred menu and the star bar, which keeps index i of both at star i.
        If TextBox2.Text = "" Or TextBox3.Text = "" Then Return
        My.Settings.Stars.Add(TextBox2.Text)
        My.Settings.StarNames.Add(TextBox3.Text)
        Form1.StarredToolStripMenuItem.DropDownItems.Add(TextBox3.Text)
        Dim favicon As Object
        Try
            Dim response As HttpWebResponse = DirectCast(WebRequest.Create("http://" & New Uri(TextBox2.Text).Host & "/favicon.ico").GetResponse(), HttpWebResponse)
            favicon = New Bitmap(Image.FromStream(response.GetResponseStream()))
            response.Close()
        Catch ex As Exception
            favicon = My.Resources.page5
        End Try
        Form1.SBar.Items.Add(TextBox3.Text, favicon)
        Dim addedItem As ToolStripItem = Form1.SBar.Items(Form1.SBar.Items.Count - 1)
        If addedItem.Text.Length > 30 Then
            addedItem.AutoSize = False
            addedItem.Width = 180
        End If
        addedItem.TextAlign = ContentAlignment.TopLeft
        addedItem.TextImageRelation = TextImageRelation.ImageBeforeText
        addedItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        MsgBox("Star Added!", MsgBoxStyle.OkOnly, "Browselorer Stars")
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        My.Settings.HomePage = TextBox1.Text
        MsgBox("Home page set!", MsgBoxStyle.OkOnly, "EvsaVex")
        Close()
    End Sub
End Class
