' Shows browsing history kept in three parallel settings collections (History for URLs, HistoryN
' for titles, HistoryD for dates) and lets the user clear, star, open or set entries as the
' homepage. FillList builds the rows, and each handler that changes the collections clears the
' list and calls it again so rows and settings stay aligned. Because rows are inserted at the top,
' the last stored entry appears first, so handlers convert a row index back to a settings index by
' counting from the end. Starring several rows also rebuilds the starred menu and bar on Form1,
' fetching each site's favicon over HTTP.
Imports System.Net

Public Class History
    ''' <summary>
    ''' Reads the three collections at the same index i, so they must stay equal in length. Each row
    ''' is inserted at position 0, which reverses the stored order. This only adds rows, so callers
    ''' clear ListView1 first.
    ''' </summary>
    Public Function FillList()
        For i As Integer = 0 To My.Settings.History.Count() - 1

            Dim lvItem As ListViewItem = New ListViewItem()
            Dim lvFavSite As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem()
            lvFavSite.Text = My.Settings.HistoryN(i)

            Dim lvURL As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem()
            lvURL.Text = My.Settings.History(i)

            Dim lvDate As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem()
            lvDate.Text = My.Settings.HistoryD(i)

            ' Clearing first makes the name, URL and date land at subitem positions 0, 1 and 2,
            ' which the menu handlers read by those numbers.
            lvItem.SubItems.Clear()
            lvItem.SubItems.Insert(0, lvFavSite)
            lvItem.SubItems.Insert(1, lvURL)
            lvItem.SubItems.Insert(2, lvDate)
            ListView1.Items.Insert(0, lvItem)


        Next
    End Function
    Private Sub History_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Columns take 27%, 50% and 22% of the list width. For a width of 400 that is 108, 200 and
        ' 88 pixels.
        ColumnHeader1.Width = CType(0.27 * (ListView1.Width), Integer)
        ColumnHeader2.Width = CType(0.5 * (ListView1.Width), Integer)
        ColumnHeader3.Width = CType(0.22 * (ListView1.Width), Integer)
        FillList()
    End Sub

    ''' <summary>
    ''' Recomputes the same shares so the columns follow the form's size.
    ''' </summary>
    Private Sub History_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ColumnHeader1.Width = CType(0.27 * (ListView1.Width), Integer)
        ColumnHeader2.Width = CType(0.5 * (ListView1.Width), Integer)
        ColumnHeader3.Width = CType(0.22 * (ListView1.Width), Integer)

    End Sub

    Private Sub ClearHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearHistoryToolStripMenuItem.Click
        Dim answer As Integer
        answer = MsgBox("Are you sure you want to clear all history ?", MsgBoxStyle.YesNo, "EvsaVex")
        If answer = MsgBoxResult.Yes Then
            ' All three collections are cleared together so their indexes stay paired. The list is
            ' emptied directly rather than refilled.
            My.Settings.History.Clear()
            My.Settings.HistoryD.Clear()
            My.Settings.HistoryN.Clear()
            ListView1.Items.Clear()
        End If
    End Sub

    Private Sub ClearSelectedHistoryItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearSelectedHistoryItemToolStripMenuItem.Click
        Dim dr As Integer
        If ListView1.SelectedItems.Count() <= 1 Then
            If ListView1.SelectedItems.Count() > 0 AndAlso ListView1.SelectedItems.Item(0) IsNot Nothing Then
                ' Rows are shown newest-first, so row index j maps to settings index Count-1-j.
                ' With 5 rows, the top row (index 0) removes entry 4. The same index is removed
                ' from all three collections.
                My.Settings.History.RemoveAt(ListView1.Items.Count - 1 - ListView1.SelectedItems.Item(0).Index)
                My.Settings.HistoryD.RemoveAt(ListView1.Items.Count - 1 - ListView1.SelectedItems.Item(0).Index)
                My.Settings.HistoryN.RemoveAt(ListView1.Items.Count - 1 - ListView1.SelectedItems.Item(0).Index)
                MsgBox("Selected Item Cleared!", , "Browselorer History")
                ' Rebuilds the rows from the settings so each row's position again matches the
                ' reversed order.
                ListView1.Items.Clear()
                FillList()

            End If
        ElseIf ListView1.SelectedItems.Count() > 1 Then
            dr = MsgBox("You are selecting more than one item, delete them all ?", MsgBoxStyle.YesNo, "Browselorer History")
            If dr = MsgBoxResult.Yes Then
                ' Each selected row's settings index is worked out with the same reversed-index
                ' rule while ListView1 still holds all its rows. The rows are rebuilt only after
                ' the loop.
                For Each lvt As ListViewItem In ListView1.SelectedItems
                    My.Settings.History.RemoveAt(ListView1.Items.Count - 1 - lvt.Index)
                    My.Settings.HistoryD.RemoveAt(ListView1.Items.Count - 1 - lvt.Index)
                    My.Settings.HistoryN.RemoveAt(ListView1.Items.Count - 1 - lvt.Index)
                Next
                MsgBox("Selected Items Cleared!", , "Browselorer History")
                ListView1.Items.Clear()
                FillList()
            End If
        End If
    End Sub

    Private Sub StarSelectedHistoryItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StarSelectedHistoryItemToolStripMenuItem.Click
        Dim dr As Integer
        If ListView1.SelectedItems.Count() <= 1 Then
            If ListView1.SelectedItems.Count() > 0 AndAlso ListView1.SelectedItems.Item(0) IsNot Nothing Then
                ' A single row goes to the STARorHOME form with its URL (subitem 1) and name
                ' (subitem 0) prefilled.
                STARorHOME.TextBox2.Text = ListView1.SelectedItems.Item(0).SubItems(1).Text
                STARorHOME.TextBox3.Text = ListView1.SelectedItems.Item(0).SubItems(0).Text
                STARorHOME.Show()
            End If

        ElseIf ListView1.SelectedItems.Count() > 1 Then
            dr = MsgBox("You are selecting more than one item, star them all ?", MsgBoxStyle.YesNo, "Browselorer Stars")
            If dr = MsgBoxResult.Yes Then
                For Each lvt As ListViewItem In ListView1.SelectedItems
                    ' URLs and names are appended in step so Stars and StarNames share indexes.
                    My.Settings.Stars.Add(lvt.SubItems(1).Text)
                    My.Settings.StarNames.Add(lvt.SubItems(0).Text)
                Next
                ' Both Form1 star views are cleared and rebuilt from every stored star, not only
                ' the newly added ones.
                Form1.StarredToolStripMenuItem.DropDownItems.Clear()
                Form1.SBar.Items.Clear()

                For i As Integer = 0 To My.Settings.Stars.Count - 1
                    Form1.StarredToolStripMenuItem.DropDownItems.Add(My.Settings.StarNames(i))
                Next
                For i As Integer = 0 To My.Settings.Stars.Count - 1

                    Dim imageObject As Object


                    Try
                        ' The icon is requested from the site's root over http whatever the stored
                        ' scheme. Any failure, including an unparsable URL or a non-image
                        ' response, falls through to the page5 resource.
                        Dim F As String = "http://" + New Uri(My.Settings.Stars(i)).Host + "/favicon.ico"

                        Dim r As WebRequest = WebRequest.Create(F)
                        Dim fr As HttpWebResponse = CType(r.GetResponse(), HttpWebResponse)
                        Dim st As IO.Stream = fr.GetResponseStream()
                        Dim b As Image
                        ' Copying into a new Bitmap keeps the image usable after the response is
                        ' closed below.
                        b = New Bitmap(Image.FromStream(st))
                        fr.Close()
                        imageObject = b


                    Catch ex As Exception
                        imageObject = My.Resources.page5
                    End Try
                    Form1.SBar.Items.Add(My.Settings.StarNames(i), imageObject)

                    ' The item just added is the last one in SBar.
                    Dim Sitem As ToolStripItem = Form1.SBar.Items(Form1.SBar.Items.Count - 1)

                    ' Titles longer than 30 characters get a fixed 180-pixel width instead of
                    ' sizing to their text.
                    If Sitem.Text.Length > 30 Then
                        Sitem.AutoSize = False
                        Sitem.Width = 180
                    End If
                    Sitem.TextAlign = ContentAlignment.TopLeft
                    Sitem.TextImageRelation = TextImageRelation.ImageBeforeText
                    Sitem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText


                Next
                    MsgBox("Selected Items Starred!", , "Browselorer Stars")


            End If
        End If

    End Sub

    Private Sub SetSelectedHistoryItemAsHomepageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetSelectedHistoryItemAsHomepageToolStripMenuItem.Click
        If ListView1.SelectedItems.Count() <= 1 Then
            If ListView1.SelectedItems.Count() > 0 AndAlso ListView1.SelectedItems.Item(0) IsNot Nothing Then
                ' Only the first selected row's URL is stored.
                My.Settings.HomePage = ListView1.SelectedItems.Item(0).SubItems(1).Text.ToString
                MsgBox("Selected Item Set As HomePage!", , "Browselorer History")
            End If
            ' This also runs when nothing is selected, refreshing the label from the current
            ' HomePage setting.
            If Settings.Visible = True Then
                Settings.Label2.Text = "Old HomePage : " + My.Settings.HomePage
            End If
        Else
            MsgBox("You are selecting more than one item, you can only have one homepage.", , "Browselorer History")
        End If
    End Sub

    Private Sub OpenSelectedHistoryItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenSelectedHistoryItemToolStripMenuItem.Click
        If ListView1.SelectedItems.Count() > 0 Then
            ' Navigates the selected tab's first control, cast to a Gecko browser, to the first
            ' selected row's URL. Any other selected rows are ignored.
            CType(Form1.TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser).Navigate(ListView1.SelectedItems.Item(0).SubItems(1).Text)
        End If
    End Sub
End Class
