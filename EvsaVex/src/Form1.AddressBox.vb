' Adds a toolbar text box that shows a drop-down of matching history entries as the user types.
' Each key press restarts a 545 ms timer, and the second tick after the last key starts a
' background search with the current text. The search fills a shared buffer, and a completion
' handler copies it into the list. A separate timer keeps the list placed under the toolbar and
' shows or hides it according to focus, text and item count. Pressing Enter on a selection, or
' left-clicking the list, raises Chosen with the item's text.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Members take the values 0 to 3 in declaration order, matching the OLE command execution
    ''' options they are named after.
    ''' </summary>
    Private Enum ExecOpt

        OLECMDEXECOPT_DODEFAULT
        OLECMDEXECOPT_PROMPTUSER
        OLECMDEXECOPT_DONTPROMPTUSER
        OLECMDEXECOPT_SHOWHELP

    End Enum


End Class

Public Class TxtBox
    Inherits ToolStripTextBox

    Private hei As Integer
    Private x As Timer
    Private lb As MyListBox
    Private cdt As Timer
    Private bgw As System.ComponentModel.BackgroundWorker
    Public sel As Boolean
    Private hide As Boolean = True
    ''' <summary>
    ''' Counts ticks of cdt since the last restart. The search starts when this reaches 2.
    ''' </summary>
    Private cdc As Byte
    Private bgstop As Boolean = False
    ''' <summary>
    ''' Buffer that the background search fills. bgw_Done copies it into the visible list.
    ''' </summary>
    Private lst As ListBox.ObjectCollection
    Private ic As Byte

    Public Property TxtBoxHeight() As Integer
        Get
            Return (hei)
        End Get
        Set(ByVal value As Integer)
            hei = value
            ' The setter writes to the list, so lb must exist before this property is set. The
            ' constructor creates lb first for that reason.
            lb.Height = hei
        End Set
    End Property

    Private _TxtBoxComplete As System.Collections.Specialized.StringCollection

    Public Property TxtBoxComplete() As System.Collections.Specialized.StringCollection
        Get
            Return _TxtBoxComplete
        End Get
        Set(ByVal value As System.Collections.Specialized.StringCollection)
            _TxtBoxComplete = value
        End Set
    End Property

    Public Sub New(ByVal array As System.Collections.Specialized.StringCollection, ByVal height As Integer)
        MyBase.New()
        AutoCompleteMode = Windows.Forms.AutoCompleteMode.None
        AutoCompleteSource = Windows.Forms.AutoCompleteSource.None
        lb = New MyListBox
        lb.HorizontalScrollbar = False
        lb.ScrollAlwaysVisible = False

        ' The list height is set before ic is computed, so the row count below uses this height.
        TxtBoxHeight = height
        x = New Timer()
        AddHandler x.Tick, AddressOf TimerTick
        AddHandler Me.Leave, AddressOf lev
        x.Enabled = True
        cdt = New Timer()
        ' You can make this a persisted option that the user can adjust.
        cdt.Interval = 545
        AddHandler cdt.Tick, AddressOf CountTick

        ' Now there is a background worker
        bgw = New System.ComponentModel.BackgroundWorker()
        bgw.WorkerSupportsCancellation = True
        bgw.WorkerReportsProgress = True
        AddHandler bgw.DoWork, AddressOf bgw_DoWork
        AddHandler bgw.RunWorkerCompleted, AddressOf bgw_Done

        lb.Left = 123
        lb.Visible = False
        lb.Width = Me.Width
        lb.Top = Form1.ToolStrip1.Bottom
        AddHandler lb.SelectedValueChanged, AddressOf slv
        AddHandler lb.MouseDown, AddressOf clk
        AddHandler lb.Leave, AddressOf lev
        lb.BringToFront()
        lb.Items.Clear()
        lb.HorizontalScrollbar = False
        lb.ScrollAlwaysVisible = False
        ' An ObjectCollection needs an owning ListBox, so a hidden one is created only to hold
        ' search results.
        lst = New ListBox.ObjectCollection(New ListBox)
        ' Number of whole rows that fit in the list. For example, a height of 200 with 13-pixel
        ' rows gives Floor(15.38) = 15.
        ic = CByte(Math.Floor(lb.Height / lb.ItemHeight))
    End Sub

    ''' <summary>
    ''' Must be called once the form exists, or the drop-down list is never placed on it.
    ''' </summary>
    Public Sub InitializeParent()
        Form1.Controls.Add(lb)
        Form1.txtlb = lb
    End Sub


    Private Sub TxtBoxKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Holding a key down keeps the countdown stopped and the count at zero, so no search
        ' starts until the key is released.
        cdt.Stop()
        bgw.CancelAsync()
        cdc = 0
    End Sub

    Private Sub TxtBoxKeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Try
                If sel Then
                    ' If nothing is selected, SelectedItem is Nothing and ToString throws. The
                    ' empty Catch then drops the Enter press.
                    Dim CEA As New ChosenEventArgs(lb.SelectedItem.ToString)

                    RaiseEvent Chosen(Me, CEA)
                    sel = False
                End If
            Catch ex As Exception
            End Try

        ElseIf e.KeyCode = Windows.Forms.Keys.Up Then
            If lb.Visible = True Then
                If lb.SelectedItems.Count < 1 Then
                    lb.ClearSelected()
                    lb.SelectedIndex = 0
                Else
                    Try
                        ' Up from index 0 sets -1, which clears the selection without throwing.
                        ' The next Up then finds no selection and selects row 0.
                        Dim index As Integer = lb.SelectedIndex - 1
                        lb.ClearSelected()
                        lb.SelectedIndex = index
                    Catch ex As Exception
                        lb.ClearSelected()
                        lb.SelectedIndex = 0
                    End Try
                End If
            End If
        ElseIf e.KeyCode = Windows.Forms.Keys.Down Then
            If lb.Visible = True Then
                If lb.SelectedItems.Count < 1 Then
                    lb.ClearSelected()
                    lb.SelectedIndex = 0
                Else
                    Try
                        Dim index As Integer = lb.SelectedIndex + 1
                        lb.ClearSelected()
                        ' Moving past the last row throws and wraps to the top. With 5 items and
                        ' row 4 selected, index 5 is out of range, so row 0 is selected.
                        lb.SelectedIndex = index
                    Catch ex As Exception
                        lb.ClearSelected()
                        lb.SelectedIndex = 0
                    End Try
                End If
            Else
                ' On empty text, clearing hide makes TimerTick show the list. The search then runs
                ' with "", which every entry contains.
                If Me.Text = "" Then hide = False
                cdt.Stop()
                bgw.CancelAsync()
                cdc = 0
                cdt.Start()
            End If
        ElseIf e.KeyCode = Windows.Forms.Keys.Back And Me.Text = "" Then
            cdc = 0
            cdt.Stop()
            bgw.CancelAsync()
        ElseIf Me.Text = "" Then
            cdt.Stop()
            bgw.CancelAsync()
            cdc = 0
            cdt.Start()
        Else
            hide = True
            cdt.Stop()
            bgw.CancelAsync()
            cdc = 0
            cdt.Start()
        End If
    End Sub

    Private Sub CountTick(ByVal sender As Object, ByVal e As EventArgs)
        cdc += 1
        ' A search that is still stopping is waited for: the count stays one short until it ends.
        If cdc = 2 And bgw.IsBusy Then cdc = 1
        ' The first tick comes at 545 ms and the second at about 1090 ms. That second tick starts
        ' the search with the text at that moment.
        If cdc = 2 Then
            bgw.CancelAsync()
            bgw.RunWorkerAsync(Me.Text)
            cdc = 0
            cdt.Stop()
        End If
    End Sub

    Private Sub TimerTick(ByVal sender As Object, ByVal e As EventArgs)
        ' Runs on every tick of x at its default interval, keeping the list pinned under the
        ' toolbar and as wide as the box.
        lb.Top = Form1.ToolStrip1.Bottom
        lb.Width = Me.Width
        lb.BringToFront()
        If Me.Focused Then
            If Me.Text = "" Then
                ' For empty text, the list's visibility is forced to the opposite of hide.
                If lb.Visible = hide Then
                    lb.Visible = Not (hide)
                End If
            Else
                If lb.Items.Count > 0 Then lb.Visible = True Else lb.Visible = False
            End If
        Else
            lb.Visible = False
        End If
    End Sub
    Public Function IsF() As Boolean
        If Me.Focused Or lb.Focused Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub bgw_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' The search fills lst off the UI thread with the text typed when it started; bgw_Done
        ' moves the result into the visible list.
        Dim Array As ListBox.ObjectCollection = lst
        Dim typed As String = CStr(e.Argument).ToLower
        Array.Clear()
        Dim n As Integer = 0
        Dim s As String
        For Each s In My.Settings.History
            ' This cancels the background worker.
            If CType(sender, System.ComponentModel.BackgroundWorker).CancellationPending Then
                e.Cancel = True
                Return
            End If
            ' HistoryN is read at the same index as History. A duplicate is skipped if it, or it
            ' with a trailing "/", is already listed. "a.com/" followed by "a.com" keeps one
            ' entry, but the reverse order keeps both.
            If (s.ToLower.Contains(typed) Or My.Settings.HistoryN(n).ToLower.Contains(typed)) AndAlso (Array.Contains(s) = False And Array.Contains(s + "/") = False) Then
                Dim ni As Integer = 0
                Dim [cstr] As String
                For Each [cstr] In Array
                    ' Keeps the list ordered by descending times. With times 5 and 3 listed, a new
                    ' 4 passes 5 (ni = 1), stops at 3, and lands between them. Ties go after
                    ' existing items.
                    If dHistory.times([cstr]) < dHistory.times(s) Then Exit For Else ni += 1
                Next
                Array.Insert(ni, s)
            End If


            n += 1
        Next
        ' Runs only when the search was not cancelled. This clears any selection flag set before
        ' the new results arrive.
        sel = False
    End Sub
    Private Sub bgw_Done(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' A cancelled or failed search leaves the visible list as it was. An exception in DoWork
        ' arrives here as e.Error.
        If e.Cancelled = True Then
        ElseIf e.Error IsNot Nothing Then
        Else
            lb.Items.Clear()
            lb.Items.AddRange(lst)
        End If
    End Sub

    Public Event Chosen As ChosenHandler
    Private Sub slv(ByVal sender As Object, ByVal e As EventArgs)
        ' Any change of selection, including from arrow keys, arms Enter to raise Chosen.
        sel = True
    End Sub
    Private Sub lev(ByVal sender As Object, ByVal e As EventArgs)
        ' Leaving either the box or the list disarms Enter.
        sel = False
    End Sub
    Private Sub clk(ByVal sender As Object, ByVal e As MouseEventArgs)
        Try
            If e.Button = MouseButtons.Left Then
                Dim CEA As New ChosenEventArgs(lb.SelectedItem.ToString)
                RaiseEvent Chosen(Me, CEA)
                sel = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Class ChosenEventArgs : Inherits EventArgs
        Public Value As String
        Public Sub New(ByVal v As String)
            MyBase.New()
            Value = v
        End Sub

    End Class

    'this removes the vertical scroll bar
    Public Class MyListBox
        Inherits ListBox

        Protected Overrides ReadOnly Property CreateParams() As CreateParams
            Get
                Dim cp As CreateParams = MyBase.CreateParams
                ' &H200000 is the Win32 WS_VSCROLL style bit. Clearing it here means the list's
                ' window is created without a vertical scroll bar.
                cp.Style = cp.Style And Not &H200000
                Return cp
            End Get
        End Property

    End Class

    Public Delegate Sub ChosenHandler(ByVal sender As Object, ByVal e As ChosenEventArgs)

End Class
