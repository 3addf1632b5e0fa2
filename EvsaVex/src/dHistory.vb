Public Class dHistory

    '/// Variablos ///
        Public adr As String
    '/// Logica ///
    Public Function init()
        ListView1.Items.Clear()
        Label1.Text = ""
        Try
            Dim items As Integer = 0
            Dim ifitems As Integer = 0

            Dim host As String

            ' A bare address such as "example.org" gets a scheme added so that Uri can parse it;
            ' an unparsable address throws, leaving the list and label empty.
            If adr.Contains("://") Then
                host = New Uri(adr).Host
            Else
                host = New Uri("http://" + adr).Host
            End If


            Dim first As String
            Dim last As String
            Dim lastpg As String
            Dim firstpg As String

            For i As Integer = 0 To My.Settings.History.Count - 1
                Try


                    If My.Settings.History.Item(i).Split("/"c)(2) = host Or My.Settings.History.Item(i).Split("/"c)(2) = "www." + host Or "www." + My.Settings.History.Item(i).Split("/"c)(2) = host Or My.Settings.History.Item(i).Split("/"c)(2).Contains("." + host) Then
                        items = items + 1
                        Dim itm As New ListViewItem
                        Dim s1 As New ListViewItem.ListViewSubItem
                        ' History, HistoryN and HistoryD are read as parallel lists sharing the
                        ' same index.
                        s1.Text = My.Settings.HistoryN.Item(i)
                        Dim s2 As New ListViewItem.ListViewSubItem
                        s2.Text = My.Settings.History.Item(i)
                        Dim s3 As New ListViewItem.ListViewSubItem
                        s3.Text = My.Settings.HistoryD.Item(i)
                        itm.SubItems.Clear()
                        itm.SubItems.Insert(0, s1)
                        itm.SubItems.Insert(1, s2)
                        itm.SubItems.Insert(2, s3)
                        ' Inserting at 0 lists matches in reverse of their stored order.
                        ListView1.Items.Insert(0, itm)

                        ' first keeps the date of the earliest matching entry in stored order and
                        ' last the latest; with no match they stay Nothing and print as empty.
                        If items = 1 Then first = My.Settings.HistoryD.Item(i)
                        last = My.Settings.HistoryD.Item(i)
                    End If

                    If My.Settings.History.Item(i) = adr Or My.Settings.History.Item(i) = "http://" + adr Or My.Settings.History.Item(i) = "http://" + adr + "/" Or My.Settings.History.Item(i) = adr + "/" Then
                        ifitems = ifitems + 1
                        If ifitems = 1 Then firstpg = My.Settings.HistoryD.Item(i)
                        lastpg = My.Settings.HistoryD.Item(i)
                    End If
                Catch Ex As Exception
                End Try

            Next

            Dim s4 As String = ""
            Dim s5 As String = ""
            If items = 1 Then s4 = " time." Else s4 = " times."
            If ifitems = 1 Then s5 = " time." Else s5 = " times."
            Label1.Text = "You visited this website " + items.ToString + s4 + vbNewLine + "First visit : " + first + vbNewLine + "Last visit : " + last + vbNewLine + "And visited this exact page " + ifitems.ToString + s5 + vbNewLine + "First visit : " + firstpg + vbNewLine + "Last visit : " + lastpg
        Catch Ex As Exception
        End Try
    End Function
    '/// Data ///
    Public Function times(adre As String) As Integer
        Try

            Dim items As Integer = 0
            For i As Integer = 0 To My.Settings.History.Count - 1
                Try


                    ' Only a trailing "/" is tolerated here; no scheme is added.
                    If My.Settings.History.Item(i) = adre Or My.Settings.History.Item(i) = adre + "/" Then
                        items = items + 1
                    End If
                Catch Ex As Exception
                End Try

            Next
            Return items
        Catch Ex As Exception
            ' Any failure in the scan yields a count of zero.
            Return 0
        End Try
    End Function


    Private Sub dHistory_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The ratios sum to 0.99, leaving a little of the list width spare.
        ColumnHeader1.Width = CInt(0.27 * ListView1.Width)
        ColumnHeader2.Width = CInt(0.5 * ListView1.Width)
        ColumnHeader3.Width = CInt(0.22 * ListView1.Width)
        ' Setting Text raises TextChanged, which runs init, so the list is filled from here.
        TextBox1.Text = adr
        ' This keeps the copied address from appearing selected, and focusing Label1 moves the
        ' caret out of the box.
        TextBox1.HideSelection = True
        TextBox1.Select(0, 0)

        Label1.Focus()
    End Sub
    
    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        adr = TextBox1.Text
        ' Every keystroke reruns the full scan of History.
        init()
    End Sub

    Private Sub dHistory_SizeChanged(sender As Object, e As System.EventArgs) Handles MyBase.SizeChanged
        ' The ratios match those in Load, so resizing the form keeps the columns in proportion.
        ColumnHeader1.Width = CInt(0.27 * ListView1.Width)
        ColumnHeader2.Width = CInt(0.5 * ListView1.Width)
        ColumnHeader3.Width = CInt(0.22 * ListView1.Width)
    End Sub
End Class
