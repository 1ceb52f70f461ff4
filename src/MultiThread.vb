Public Class MultiThread

    Public num As Integer

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Set num before starting a thread on this method, because it is read only when the thread
    ''' runs.
    ''' </summary>
    Public Sub ThreadStart()
        Control.OperationStart(num)
    End Sub
End Class
