Public Class About
    ''' <summary>
    ''' Matches each line against Identifier plus a colon, ignoring case. It returns the text after
    ''' the colon untrimmed, and a later match overwrites an earlier one. With no match the result
    ''' is "". For example, the line "Name:Wood" with Identifier "name" gives "Wood".
    ''' </summary>
    Public Function ReadVal(ByVal File As String, ByVal Identifier As String) As String
        Using sr As New IO.StreamReader(File)
            ReadVal = ""
            While sr.Peek() <> -1
                Dim ln As String = sr.ReadLine()
                If ln.ToLower.StartsWith(Identifier.ToLower + ":") Then
                    ReadVal = ln.Substring(Identifier.Length + 1)
                End If
            End While
        End Using
    End Function
    Private Sub About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim THEME As String
        If My.Settings.SelectedTheme = "10" Then
            If My.Computer.FileSystem.FileExists("C:/Valnetia/Browselorer/THEME10/theme10.brtf") Then
                ' Each ReadVal call reopens and rescans the file, so this branch may read it up to
                ' four times.
                If ReadVal("C:/Valnetia/Browselorer/THEME10/theme10.brtf", "name") = "" Then
                    THEME = "Unnamed External Theme"
                Else
                    THEME = ReadVal("C:/Valnetia/Browselorer/THEME10/theme10.brtf", "name")
                    ' The author is added only when non-empty, giving "name by author"; otherwise
                    ' the name stands alone.
                    If ReadVal("C:/Valnetia/Browselorer/THEME10/theme10.brtf", "author") = "" Then
                    Else
                        THEME = THEME + " by " + ReadVal("C:/Valnetia/Browselorer/THEME10/theme10.brtf", "author")
                    End If
                End If
            Else
                THEME = "Unnamed External Theme"
            End If
        ElseIf My.Settings.SelectedTheme = "9" Then
            THEME = "Wood by Valnetia Technologies"
        ElseIf My.Settings.SelectedTheme = "8" Then
            THEME = "No Smoking by Valnetia Technologies"
        ElseIf My.Settings.SelectedTheme = "7" Then
            THEME = "Valnetia Technologies by Valnetia Technologies"
        ElseIf My.Settings.SelectedTheme = "6" Then
            THEME = "Nature by Valnetia Technologies"
        ElseIf My.Settings.SelectedTheme = "5" Then
            THEME = "Spider by Valnetia Technologies"
        ElseIf My.Settings.SelectedTheme = "4" Then
            THEME = "Pinkby Valnetia Technologies"
        ElseIf My.Settings.SelectedTheme = "3" Then
            THEME = "In The Sky by Valnetia Technologies"
        ElseIf My.Settings.SelectedTheme = "2" Then
            THEME = "Dark Night by Valnetia Technologies"
        ElseIf My.Settings.SelectedTheme = "1" Then
            THEME = "Default EvsaVex Theme"
        End If
        ' These lines append to the label's existing text rather than replacing it.
        Label1.Text = Label1.Text + vbNewLine + "Using theme : " + THEME
        Label1.Text = Label1.Text + vbNewLine + "Copyright : 2009-2013 All Rights Reserved."

        ' The label's width sets the form's width. The height stacks the picture and the label
        ' plus a fixed 33.
        Me.Width = Label1.Width
        Me.Height = PictureBox1.Height + Label1.Height + 33
    End Sub
End Class
