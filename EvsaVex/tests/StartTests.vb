''' <summary>
''' Checks a start with only a home page chosen: one tab, the custom address box at toolbar index 6,
''' the home page loaded and titled, and no password window.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartOpensOneTabOnTheHomePage()
        Ui.Run(Sub()
                   ResetSettings()
                   Saved.HomePage = Page("Welcome Home")
                   Dim main = Restart()
                   Assert.Equal(1, main.TabControl1.TabCount)
                   Assert.IsType(Of EvsaVex.TxtBox)(main.ToolStrip1.Items(6))
                   Assert.Equal(New Uri(Saved.HomePage), Browser().Url)
                   Assert.True(WaitFor(Function() main.Text = "Welcome Home - EvsaVex"))
                   Assert.False(Forms.Startup.Visible)
               End Sub)
    End Sub
End Class
