Option Compare Text
Imports System.Text
''' <summary>
''' All playback uses one MCI device aliased "mp3", so only one track is open at a time.
''' </summary>
Module Playmp3
    Public CmusicName As String

    ''' <summary>
    ''' The short path keeps spaces out of the MCI command string. If the lookup fails, GetShortPath
    ''' returns Nothing.
    ''' </summary>
    '''''获取源文件的短文件名  
    Private Function GetShortPath(ByVal sPath As String) As String
        Dim Rtn As Long
        Dim stmp As New StringBuilder(1024)
        Rtn = GetShortPathName(sPath, stmp, stmp.Capacity)
        If Rtn <> 0 Then
            GetShortPath = stmp.ToString
        End If
    End Function
    Public Sub playmp()
        Dim i As String
        i = "open C:\一生所爱.mp3 alias mp3"
        Dim j As String = Nothing
        mciSendString(i, j, 0, 0)
        j = "Play mp3"
        i = Nothing
        mciSendString(j, i, 0, 0)
    End Sub
    Public Sub Playmusic(ByVal filename As String)
        Dim F1 As Frmmain = Frmmain
        If filename = "" Then
            If F1.FD.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                filename = GetShortPath(F1.FD.FileName)
                Dim st1 As String = "open " + filename + " alias mp3"
                Dim st2 As String = Nothing
                ' As below, the alias is closed before it is opened again.
                mciSendString("close mp3", st2, 0, 0)
                mciSendString(st1, st2, 0, 0)
                st2 = "Play mp3"
                st1 = Nothing
                mciSendString(st2, st1, 0, 0)
            End If
        Else
            playstop()
            ' A name without "\" is taken from the program folder, e.g. "a.mp3" becomes
            ' StartupPath & "\a.mp3".
            filename = GetShortPath(If(InStr(filename, "\") > 0, filename, Application.StartupPath & "\" & filename))
            ' The old alias must be closed before "open ... alias mp3" can reuse it. "stop" alone
            ' leaves it open.
            Dim st3 As String = "close mp3"
            Dim st4 As String = Nothing
            mciSendString(st3, st4, 0, 0)
            st4 = "open " + filename + " alias mp3"
            st3 = Nothing
            mciSendString(st4, st3, 0, 0)
            st3 = "Play mp3"
            st4 = Nothing
            mciSendString(st3, st4, 0, 0)
            ' This holds the short path form, not the name as passed in.
            CmusicName = filename
        End If
        F1 = Nothing
    End Sub
    Public Sub playpause()
        Dim F1 As Frmmain = Frmmain
        Dim st5 As String = "pause mp3"
        Dim st6 As String = Nothing
        mciSendString(st5, st6, 0, 0)
        F1 = Nothing
    End Sub

    Public Sub playresume()
        Dim i As String
        i = "resume mp3"
        Dim j As String = Nothing
        mciSendString(i, j, 0, 0)
    End Sub
    ''' <summary>
    ''' Only stops the track and leaves the device open. Playmusic closes it before the next open.
    ''' </summary>
    Public Sub playstop()
        Dim F1 As Frmmain = Frmmain
        Dim st2 As String = "stop mp3"
        Dim st4 As String = Nothing
        mciSendString(st2, st4, 0, 0)
        F1 = Nothing
    End Sub

End Module
