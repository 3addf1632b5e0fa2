''' <summary>
''' The browser of each tab. A page's request for a new window raises NewWindowExtended first; when
''' a handler cancels it, CreateWindow2 is not raised.
''' </summary>
Public Class eWebbrowser
    Inherits Gecko.GeckoWebBrowser

    Public Event NewWindowExtended As EventHandler(Of WebBrowserNewWindowExtendedEventArgs)

    Protected Overrides Sub OnCreateWindow2(ByVal e As Gecko.GeckoCreateWindow2EventArgs)
        Dim args As New WebBrowserNewWindowExtendedEventArgs(e.Uri)
        RaiseEvent NewWindowExtended(Me, args)
        If Not args.Cancel Then MyBase.OnCreateWindow2(e)
    End Sub

    Public Class WebBrowserNewWindowExtendedEventArgs
        Inherits System.ComponentModel.CancelEventArgs

        Public ReadOnly Url As String

        Public Sub New(ByVal url As String)
            Me.Url = url
        End Sub
    End Class
End Class
