''' <summary>
''' Keeps a free-text note in the WTD application setting: opening the form and the Load menu item
''' both copy the setting into the rich text box, and Set copies the box's text back.
''' </summary>
Public Class WebpagesTD

    Private Sub WebpagesTD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RichTextBox1.Text = My.Settings.WTD
    End Sub

    ''' <summary>
    ''' Overwrites WTD with the box's current text, including an empty box; the "Done" message
    ''' follows only that assignment.
    ''' </summary>
    Private Sub SetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetToolStripMenuItem.Click
        My.Settings.WTD = RichTextBox1.Text
        MsgBox("Done", , "Wbpages ToDo")
    End Sub

    ''' <summary>
    ''' Discards unsaved edits in the box by reloading the stored WTD value, the same step the form
    ''' runs when it opens.
    ''' </summary>
    Private Sub LoadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadToolStripMenuItem.Click
        RichTextBox1.Text = My.Settings.WTD
    End Sub

    Private Sub WhatIsThisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WhatIsThisToolStripMenuItem.Click
        MsgBox("Webpages ToDo is an addon for EvsaVex that reminds you of what you want. For example if you wanted to remind yourself of a username and password for the homepage, write it in the addon then click set and it will appear in a box like this one when you open Browselorer.", , "WebPages ToDo : Help")
    End Sub
End Class
