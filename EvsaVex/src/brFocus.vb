Namespace Global.brFocus
    Public Module brFocus
        ''' <summary>
        ''' True while one of the program's windows is the active one.
        ''' </summary>
        Public Function ApplicationIsActivated() As Boolean
            Return Form.ActiveForm IsNot Nothing
        End Function
    End Module
End Namespace
