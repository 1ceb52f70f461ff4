' Stand-in for the user32 and gdi32 window-region functions that round the pop-up windows'
' corners. The windows keep their plain rectangle here.
Module WindowRegion
    Public Function CreateRoundRectRgn(ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer, ByVal X3 As Integer, ByVal Y3 As Integer) As Integer
        Return 0
    End Function

    Public Function SetWindowRgn(ByVal hWnd As Integer, ByVal hRgn As Integer, ByVal bRedraw As Boolean) As Integer
        Return 0
    End Function
End Module
