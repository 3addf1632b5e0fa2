' Lets the user build a custom theme from three local images for the menu, tool and status strips
' of Form1. The three pick buttons only fill text boxes with file paths, and Button4 does the real
' work. It copies the images into a new numbered slot in a fixed hidden folder, applies them to
' Form1 and stores their paths in settings. It then writes a key:value theme file and reads it
' back with ReadVal to build the success message.
Imports System.Net
Imports System.IO
Public Class Theme10Img
    'declacre new function
    Function ReadVal(ByVal File As String, ByVal Identifier As String) As String
        Dim Line As String
        Dim FileRead As New StreamReader(File)
        ReadVal = ""

        While FileRead.Peek <> -1
            Line = FileRead.ReadLine

            If Line.ToLower.StartsWith(Identifier.ToLower & ":") Then
                ' Later matches overwrite earlier ones, so the last matching line wins.
                ReadVal = Line.Substring(Identifier.Length + 1)
            End If
        End While
        FileRead.Close()
    End Function

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Assumes the first control on Form1's selected tab is a Gecko browser, because CType
        ' throws if it is anything else.
        CType(Form1.TabControl1.SelectedTab.Controls.Item(0), Gecko.GeckoWebBrowser).Navigate("http://downloads.example/browselorer/themes/")
    End Sub

    ''' <summary>
    ''' Cancelling the dialog leaves the text box unchanged. Button2 and Button3 do the same for the
    ''' tools and status boxes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim OPD As New OpenFileDialog
        OPD.Title = "Choose Image"
        OPD.Filter = "Images (*.mkws,*.bmp,*.jpg.*.jpeg,*.painetta,*.gif,*.emf,*.emf,*.tiff,*.png)|*.mkws;*.bmp;*.jpg;*.jpeg;*.painetta;*.gif;*.emf;*.emf;*.tiff;*.png"
        If OPD.ShowDialog = Windows.Forms.DialogResult.OK Then
            MenuBox.Text = OPD.FileName
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim OPD As New OpenFileDialog
        OPD.Title = "Choose Image"
        OPD.Filter = "Images (*.mkws,*.bmp,*.jpg.*.jpeg,*.painetta,*.gif,*.emf,*.emf,*.tiff,*.png)|*.mkws;*.bmp;*.jpg;*.jpeg;*.painetta;*.gif;*.emf;*.emf;*.tiff;*.png"
        If OPD.ShowDialog = Windows.Forms.DialogResult.OK Then
            ToolsBox.Text = OPD.FileName
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim OPD As New OpenFileDialog
        OPD.Title = "Choose Image"
        OPD.Filter = "Images (*.mkws,*.bmp,*.jpg.*.jpeg,*.painetta,*.gif,*.emf,*.emf,*.tiff,*.png)|*.mkws;*.bmp;*.jpg;*.jpeg;*.painetta;*.gif;*.emf;*.emf;*.tiff;*.png"
        If OPD.ShowDialog = Windows.Forms.DialogResult.OK Then
            StatusBox.Text = OPD.FileName
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Dim Num As Integer = 1
            Dim Index As Integer = 0
            Dim wc As New WebClient
            Dim FolderPath As String = "C:/Valnetia/Browselorer/THEME10"
            ' Assigning Attributes replaces every existing attribute with Hidden alone. The parent
            ' folders are set on both branches.
            If My.Computer.FileSystem.DirectoryExists(FolderPath) = False Then
                My.Computer.FileSystem.CreateDirectory(FolderPath)
                My.Computer.FileSystem.GetDirectoryInfo(FolderPath).Attributes = IO.FileAttributes.Hidden
                My.Computer.FileSystem.GetDirectoryInfo("C:/Valnetia").Attributes = IO.FileAttributes.Hidden
                My.Computer.FileSystem.GetDirectoryInfo("C:/Valnetia/Browselorer").Attributes = IO.FileAttributes.Hidden
            Else
                My.Computer.FileSystem.GetDirectoryInfo("C:/Valnetia").Attributes = IO.FileAttributes.Hidden
                My.Computer.FileSystem.GetDirectoryInfo("C:/Valnetia/Browselorer").Attributes = IO.FileAttributes.Hidden
            End If
            If MenuBox.Text.StartsWith("http://") = False Then
                If ToolsBox.Text.StartsWith("http://") = False Then
                    If StatusBox.Text.StartsWith("http://") = False Then
                        ' Finds the first slot whose menu file is missing, probing only the "m"
                        ' file. Num stays one ahead of Index, so the loop ends only through Exit
                        ' Do. For example, if slots 0 and 1 exist, the check fails at Index 2 and
                        ' Num becomes 2.
                        Do Until Index >= Num
                            If My.Computer.FileSystem.FileExists(FolderPath & "/" & Index.ToString & "theme10m.mkws") = True Then
                                Num += 1
                            Else
                                Num = Index
                                Exit Do
                            End If
                            Index += 1
                        Loop
                        ' Overwrites any file in the slot. An empty or invalid box path throws
                        ' here and lands in the Catch.
                        My.Computer.FileSystem.CopyFile(MenuBox.Text, FolderPath & "/" & Num.ToString & "theme10m.mkws", True)
                        My.Computer.FileSystem.CopyFile(ToolsBox.Text, FolderPath & "/" & Num.ToString & "theme10t.mkws", True)
                        My.Computer.FileSystem.CopyFile(StatusBox.Text, FolderPath & "/" & Num.ToString & "theme10s.mkws", True)
                        ' The settings point at the copies only once all three load as images.
                        Dim Menu As Image = Image.FromFile(FolderPath & "/" & Num.ToString & "theme10m.mkws")
                        Dim Tools As Image = Image.FromFile(FolderPath & "/" & Num.ToString & "theme10t.mkws")
                        Dim Status As Image = Image.FromFile(FolderPath & "/" & Num.ToString & "theme10s.mkws")
                        My.Settings.T10Menu = FolderPath & "/" & Num.ToString & "theme10m.mkws"
                        My.Settings.T10Tools = FolderPath & "/" & Num.ToString & "theme10t.mkws"
                        My.Settings.T10Status = FolderPath & "/" & Num.ToString & "theme10s.mkws"
                        My.Settings.SelectedTheme = "10"
                        Form1.ForeColor = Color.Black
                        Form1.MenuStrip1.BackColor = Color.White
                        Form1.StatusStrip1.BackColor = Color.White
                        Form1.ToolStrip1.BackColor = Color.White
                        ' Images from Image.FromFile stay bound to their source files while in
                        ' use, so the applied slot files stay open.
                        Form1.MenuStrip1.BackgroundImage = Menu
                        Form1.StatusStrip1.BackgroundImage = Status
                        Form1.ToolStrip1.BackgroundImage = Tools
                        ' Only one theme10.brtf exists. It is rewritten each time to point at the
                        ' newest slot, one key:value pair per line as ReadVal expects.
                        Dim Theme10 As String = "name:Custom Made Theme" & vbNewLine & "author:Browselorer Theme File Creator" & vbNewLine & "menubar:" & My.Settings.T10Menu & vbNewLine & "toolsbar:" & My.Settings.T10Tools & vbNewLine & "statusbar:" & My.Settings.T10Status
                        File.WriteAllText(FolderPath & "/theme10.brtf", Theme10)
                        Dim ThemeName As String
                        ' The name and author were just written as constants, so this normally
                        ' yields "Custom Made Theme by Browselorer Theme File Creator". "updated!"
                        ' appears only if no name line is read back.
                        If ReadVal(FolderPath & "/theme10.brtf", "name") = "" Then
                            ThemeName = "updated!"
                        Else
                            ThemeName = ReadVal(FolderPath & "/theme10.brtf", "name")
                            If ReadVal(FolderPath & "/theme10.brtf", "author") = "" Then
                            Else
                                ThemeName = ThemeName & " by " & ReadVal(FolderPath & "/theme10.brtf", "author")
                            End If
                        End If
                        MsgBox("Theme was made successfuly!" & vbNewLine & "Your theme is now " & ThemeName, MsgBoxStyle.OkOnly, "Browselorer Theme File Creator")
                    Else
                        MsgBox("Error : Status bar image was a web address", MsgBoxStyle.OkOnly, "Browselorer Theme File Creator")
                    End If
                Else
                    MsgBox("Error : Tools bar image was a web address", MsgBoxStyle.OkOnly, "Browselorer Theme File Creator")
                End If
            Else
                MsgBox("Error : Menu bar image was a web address", MsgBoxStyle.OkOnly, "Browselorer Theme File Creator")
            End If
        Catch ex As Exception
            MsgBox("There was a problem with the files, or you didn't choose files", MsgBoxStyle.OkOnly, "Browselorer Theme File Creator")
        End Try
    End Sub
End Class
