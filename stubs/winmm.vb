' Stand-in for winmm's mciSendString, the sound device. It plays nothing: it prints each command,
' keeps what "open ... alias mp3" opened and its mode through play, pause, resume, stop and close,
' and answers "status mp3 mode" with that mode.
Module winmm
    Private Mode As String = ""

    Public Function mciSendString(ByVal lpstrCommand As String, ByRef lpstrReturnString As String, ByVal uReturnLength As Long, ByVal hwndCallback As Long) As Long
        Console.WriteLine("mciSendString: " & lpstrCommand)
        Dim verb As String = Split(Trim(lpstrCommand), " ")(0).ToLower
        Select Case verb
            Case "open"
                Mode = "stopped"
            Case "stop"
                If Mode <> "" Then Mode = "stopped"
            Case "play", "resume"
                If Mode <> "" Then Mode = "playing"
            Case "pause"
                If Mode <> "" Then Mode = "paused"
            Case "close"
                Mode = ""
            Case "status"
                lpstrReturnString = Mode & Chr(0)
        End Select
        Return 0
    End Function
End Module
