' Stand-in for the Windows functions that end the session or change the machine's power state
' (user32's ExitWindowsEx, LockWorkStation and SendMessage, powrprof's SetSuspendState). Each one
' prints the request with its arguments, answers success, and changes nothing on the machine.
Module power
    Public Function ExitWindowsEx(ByVal uFlags As Integer, ByVal dwReserved As Integer) As Integer
        Console.WriteLine("ExitWindowsEx: uFlags=" & uFlags & " dwReserved=" & dwReserved)
        Return 1
    End Function

    Public Function LockWorkStation() As Integer
        Console.WriteLine("LockWorkStation")
        Return 1
    End Function

    Public Function SetSuspendState(ByVal Hibernate As Boolean, ByVal ForceCritical As Boolean, ByVal DisableWakeEvent As Boolean) As Boolean
        Console.WriteLine("SetSuspendState: Hibernate=" & Hibernate & " ForceCritical=" & ForceCritical & " DisableWakeEvent=" & DisableWakeEvent)
        Return True
    End Function

    Public Function SendMessage(ByVal hWnd As Integer, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
        Console.WriteLine("SendMessage: hWnd=" & hWnd & " Msg=" & Msg & " wParam=" & wParam & " lParam=" & lParam)
        Return 0
    End Function
End Module
