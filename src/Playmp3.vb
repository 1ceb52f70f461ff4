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
        mciSendString("open C:\一生所爱.mp3 alias mp3", Nothing, 0, 0)
        mciSendString("Play mp3", Nothing, 0, 0)
    End Sub
    Public Sub Playmusic(ByVal filename As String)
        If filename = "" Then
            If Frmmain.FD.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                filename = GetShortPath(Frmmain.FD.FileName)
                ' As below, the alias is closed before it is opened again.
                mciSendString("close mp3", Nothing, 0, 0)
                mciSendString("open " + filename + " alias mp3", Nothing, 0, 0)
                mciSendString("Play mp3", Nothing, 0, 0)
            End If
        Else
            playstop()
            ' A name without "\" is taken from the program folder, e.g. "a.mp3" becomes
            ' StartupPath & "\a.mp3".
            filename = GetShortPath(If(InStr(filename, "\") > 0, filename, Application.StartupPath & "\" & filename))
            ' The old alias must be closed before "open ... alias mp3" can reuse it. "stop" alone
            ' leaves it open.
            mciSendString("close mp3", Nothing, 0, 0)
            mciSendString("open " + filename + " alias mp3", Nothing, 0, 0)
            mciSendString("Play mp3", Nothing, 0, 0)
            ' This holds the short path form, not the name as passed in.
            CmusicName = filename
        End If
    End Sub
    Public Sub playpause()
        mciSendString("pause mp3", Nothing, 0, 0)
    End Sub

    Public Sub playresume()
        mciSendString("resume mp3", Nothing, 0, 0)
    End Sub
    ''' <summary>
    ''' Only stops the track and leaves the device open. Playmusic closes it before the next open.
    ''' </summary>
    Public Sub playstop()
        mciSendString("stop mp3", Nothing, 0, 0)
    End Sub

End Module
