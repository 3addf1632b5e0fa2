Public Class Startup

    Private Sub Startup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Gecko.Xpcom.Initialize(IO.Path.Combine(Application.StartupPath, "xulrunner"))
        ' "NONE" marks that no password is set, so the browser opens at once.
        If My.Settings.Password = "NONE" Then
            OpenBrowser()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = My.Settings.Password Then
            OpenBrowser()
        Else
            MsgBox("Wrong password, try again.", MsgBoxStyle.OkOnly, "EvsaVex")
            TextBox1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Puts the address box at index 6 of the main window's toolbar, then shows the main window
    ''' and closes this one. TxtBox reads Form1 in its constructor, so it is made here and not
    ''' while Form1 is being built.
    ''' </summary>
    Private Sub OpenBrowser()
        Dim box As New TxtBox(My.Settings.History, 100)
        ' The box takes the designer's box's size, which Mono keeps only with a minimum size.
        box.AutoSize = False
        box.Size = Form1.ToolStripComboBox1.Size
        box.TextBox.MinimumSize = Form1.ToolStripComboBox1.TextBox.MinimumSize
        Form1.ToolStrip1.Items.RemoveAt(6)
        Form1.ToolStrip1.Items.Insert(6, box)
        Form1.ToolStripComboBox1 = box
        box.InitializeParent()
        AddHandler box.Chosen, AddressOf Form1.Chos
        AddHandler box.Enter, AddressOf Form1.ent
        Form1.Show()
        BeginInvoke(New MethodInvoker(AddressOf Close))
    End Sub
End Class
