Imports System.IO
''' <summary>
''' Temporary copies of the sound files, under names the sound device takes.
''' </summary>
Module TempFile
    Public tmpfile As String
    Private CopiedFiles As New ArrayList

    ''' <summary>
    ''' Copies the sound into TempPath under a name of letters and digits, keeping its extension,
    ''' and returns the copy's path. A name without "\" is taken from the program folder. A sound
    ''' file that is gone gives "", and Playmusic then asks for one.
    ''' </summary>
    Public Function sFileCopy(ByVal FileName As String) As String
        Dim CopyName As String = TempPath & Guid.NewGuid.ToString("N") & IO.Path.GetExtension(FileName)
        FileName = If(InStr(FileName, "\") > 0, FileName, Application.StartupPath & "\" & FileName)
        If Not File.Exists(FileName) Then Return ""
        File.Copy(FileName, CopyName, True)
        CopiedFiles.Add(CopyName)
        Return CopyName
    End Function

    Public Sub delFile(ByVal FileName As String)
        If File.Exists(FileName) Then File.Delete(FileName)
    End Sub

    ''' <summary>
    ''' Deletes every copy that sFileCopy made.
    ''' </summary>
    Public Sub delall()
        For Each CopyName As String In CopiedFiles
            delFile(CopyName)
        Next
    End Sub
End Module
