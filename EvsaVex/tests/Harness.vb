Imports System.Runtime.ExceptionServices
Imports System.Threading

' The program's windows live on one UI thread, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program the way a user does: on one UI thread for the whole test run, where the
''' program's default instances live, started through its Startup form. Modal dialogs are
''' answered by clicking their buttons.
''' </summary>
Friend Module Ui
    Private ReadOnly invoker As Control = StartThread()
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    ''' <summary>The captions and messages of the dialogs answered so far.</summary>
    Public ReadOnly Answered As New List(Of String)
    Private unansweredSince As Date = Date.MaxValue

    Private Function StartThread() As Control
        Dim ready As New ManualResetEventSlim()
        Dim made As Control = Nothing
        Dim failure As Exception = Nothing
        Dim ui As New Thread(Sub()
                                 Try
                                     AddHandler Application.ThreadException, Sub(s, e) Console.Error.WriteLine(e.Exception)
                                     made = New Control()
                                     Dim handle As IntPtr = made.Handle
                                     Dim dialogs As New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                     AddHandler dialogs.Tick, AddressOf AnswerTick
                                 Catch ex As Exception
                                     failure = ex
                                 End Try
                                 ready.Set()
                                 If failure Is Nothing Then Application.Run()
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        ready.Wait()
        If failure IsNot Nothing Then Throw New InvalidOperationException("The UI thread did not start", failure)
        Return made
    End Function

    ''' <summary>Runs a test's body on the UI thread; what it throws fails the test.</summary>
    Sub Run(ByVal body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        invoker.Invoke(New MethodInvoker(Sub()
                                             Try
                                                 answers.Clear()
                                                 Answered.Clear()
                                                 body()
                                             Catch ex As Exception
                                                 failure = ExceptionDispatchInfo.Capture(ex)
                                             End Try
                                         End Sub))
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Lets the message loop run for a while, so timers tick.</summary>
    Sub Pump(Optional ByVal ms As Integer = 100)
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While Date.Now < until
    End Sub

    Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do Until condition()
            If Date.Now > until Then Return False
            Pump(20)
        Loop
        Return True
    End Function

    ''' <summary>Queues the answer to the next modal dialog that has this button: the button is
    ''' clicked, after typing into the dialog's text box when a text is given. A dialog that no
    ''' answer fits is closed after ten seconds, so a test fails instead of hanging.</summary>
    Sub Answer(ByVal button As String, Optional ByVal typed As String = Nothing)
        answers.Enqueue(Sub(dialog)
                            If typed IsNot Nothing Then
                                Dim box As Control = All(dialog).FirstOrDefault(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown))
                                box.Text = typed
                            End If
                            All(dialog).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
                        End Sub)
    End Sub

    Function All(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    Private Sub AnswerTick(ByVal sender As Object, ByVal e As EventArgs)
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is Nothing Then
            unansweredSince = Date.MaxValue
            Return
        End If
        Dim message = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim text As String = dialog.Text & If(message Is Nothing, "", ": " & CStr(message.GetValue(dialog)))
        If answers.Count > 0 Then
            Answered.Add(text)
            answers.Dequeue()(dialog)
        ElseIf unansweredSince = Date.MaxValue Then
            unansweredSince = Date.Now
        ElseIf Date.Now > unansweredSince.AddSeconds(10) Then
            Answered.Add("unanswered " & text)
            dialog.Close()
        End If
    End Sub
End Module

''' <summary>Starts and drives the program.</summary>
Friend Module Program
    Private started As Boolean

    Function Forms() As EvsaVex.My.MyProject.MyForms
        Return EvsaVex.My.MyProject.Forms
    End Function

    Function Saved() As EvsaVex.My.MySettings
        Return EvsaVex.My.MySettings.Default
    End Function

    Function Main() As EvsaVex.Form1
        Return Forms.Form1
    End Function

    Function Browser() As Gecko.GeckoWebBrowser
        Return CType(Main.TabControl1.SelectedTab.Controls(0), Gecko.GeckoWebBrowser)
    End Function

    Function AddressBox() As EvsaVex.TxtBox
        Return CType(Main.ToolStrip1.Items(6), EvsaVex.TxtBox)
    End Function

    ''' <summary>A page on disk: its title and body, ending with a newline as editors save it.</summary>
    Function Page(ByVal title As String, Optional ByVal body As String = "") As String
        Dim file As String = Path.Combine(Path.GetTempPath(), "evsavex-" & Guid.NewGuid().ToString("N") & ".html")
        IO.File.WriteAllText(file, "<html><head><title>" & title & "</title></head><body>" & body & "</body></html>" & vbLf)
        Return file
    End Function

    ' The settings file of an earlier run may be empty, when that run ended while Timer1 saved:
    ' then it goes. Reset only acts on settings that were loaded.
    Private ReadOnly settingsLoaded As Boolean = LoadSettings()

    Private Function LoadSettings() As Boolean
        Try
            Return Saved.Password IsNot Nothing
        Catch ex As Configuration.ConfigurationErrorsException
            IO.File.Delete(ex.Filename)
            Saved.Reload()
            Return Saved.Password IsNot Nothing
        End Try
    End Function

    ''' <summary>Settings back to their defaults, with a home page on disk.</summary>
    Sub ResetSettings()
        If settingsLoaded Then Saved.Reset()
        Saved.HomePage = Page("Home")
    End Sub

    ''' <summary>Closes every window, then starts the program through Startup. Settings are kept.
    ''' The main window opens at once unless a password is set: then Startup asks for it.</summary>
    Function Restart() As EvsaVex.Form1
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            open.Dispose()
        Next
        ' A new start is a new process for the engine too: the handlers of the earlier start go.
        GetType(Gecko.LauncherDialog).GetField("Download", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, Nothing)
        Forms.Startup.Show()
        WaitFor(Function() Forms.Startup.Visible OrElse Main().Visible)
        started = True
        Return Main()
    End Function

    ''' <summary>Calls a control's protected On... method, which raises its event as the user's
    ''' click or key does.</summary>
    Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>The running program with default settings and one tab on the home page.</summary>
    Function Fresh() As EvsaVex.Form1
        ResetSettings()
        If Not started OrElse Main().IsDisposed OrElse Not Main().Visible Then Return Restart()
        For Each open As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Main()).ToList()
            open.Dispose()
        Next
        Do While Main().TabControl1.TabCount > 1
            Main().TabControl1.SelectedIndex = Main().TabControl1.TabCount - 1
            Main().CloseToolStripMenuItem1.PerformClick()
        Loop
        Browser().Navigate(Saved.HomePage)
        Return Main()
    End Function
End Module
