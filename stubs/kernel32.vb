' Stand-in for the kernel32 functions the program calls: the private profile (INI file) functions
' that hold remind.eit, setting.ini and holiday.ini, and GetShortPathName. Written in Visual Basic,
' since kernel32 cannot be loaded here.
Imports System.IO
Imports System.Text

Module kernel32
    ' Reads the file as lines; a missing file reads as no lines.
    Private Function ReadLines(ByVal lpFileName As String) As Collections.Generic.List(Of String)
        If File.Exists(lpFileName) Then Return New Collections.Generic.List(Of String)(File.ReadAllLines(lpFileName))
        Return New Collections.Generic.List(Of String)
    End Function

    ' Index of the line "[section]", or -1. Names match ignoring case and surrounding spaces.
    Private Function FindSection(ByVal lines As Collections.Generic.List(Of String), ByVal section As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            Dim l As String = lines(i).Trim
            If l.StartsWith("[") AndAlso l.EndsWith("]") AndAlso String.Equals(l.Substring(1, l.Length - 2).Trim, section.Trim, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ' Index of the line after the section's last line.
    Private Function SectionEnd(ByVal lines As Collections.Generic.List(Of String), ByVal start As Integer) As Integer
        Dim i As Integer = start + 1
        Do While i < lines.Count AndAlso Not lines(i).Trim.StartsWith("[")
            i += 1
        Loop
        Return i
    End Function

    ' Index of the line "key=value" inside the section that starts at start, or -1.
    Private Function FindKey(ByVal lines As Collections.Generic.List(Of String), ByVal start As Integer, ByVal key As String) As Integer
        For i As Integer = start + 1 To SectionEnd(lines, start) - 1
            Dim p As Integer = lines(i).IndexOf("=")
            If p >= 0 AndAlso String.Equals(lines(i).Substring(0, p).Trim, key.Trim, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Fills the buffer with the value (or lpDefault when the file, section or key is absent), cut
    ''' to nSize - 1 characters and followed by Chr(0); returns the number of characters copied.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim value As String = If(lpDefault, "")
        Dim lines As Collections.Generic.List(Of String) = ReadLines(lpFileName)
        Dim s As Integer = FindSection(lines, lpApplicationName)
        If s >= 0 Then
            Dim k As Integer = FindKey(lines, s, lpKeyName)
            If k >= 0 Then value = lines(k).Substring(lines(k).IndexOf("=") + 1)
        End If
        value = value.Trim
        If value.Length > nSize - 1 Then value = value.Substring(0, nSize - 1)
        lpReturnedString = value & Chr(0)
        Return value.Length
    End Function

    ''' <summary>
    ''' Creates the file, section or key as needed and replaces an existing value in place. A key of
    ''' Nothing removes the whole section, a value of Nothing removes the key.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Dim lines As Collections.Generic.List(Of String) = ReadLines(lpFileName)
        Dim s As Integer = FindSection(lines, lpApplicationName)
        If lpKeyName Is Nothing Then
            If s >= 0 Then lines.RemoveRange(s, SectionEnd(lines, s) - s)
        Else
            If s < 0 Then
                lines.Add("[" & lpApplicationName & "]")
                s = lines.Count - 1
            End If
            Dim k As Integer = FindKey(lines, s, lpKeyName)
            If lpString Is Nothing Then
                If k >= 0 Then lines.RemoveAt(k)
            ElseIf k >= 0 Then
                lines(k) = lpKeyName & "=" & lpString
            Else
                lines.Insert(SectionEnd(lines, s), lpKeyName & "=" & lpString)
            End If
        End If
        Try
            File.WriteAllLines(lpFileName, lines.ToArray)
            Return 1
        Catch ex As IOException
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' WritePrivateProfileString with key and value 0: removes the section.
    ''' </summary>
    Public Function DeletePrivateProfileSection(ByVal Section As String, ByVal NoKey As Integer, ByVal NoSetting As Integer, ByVal FileName As String) As Integer
        Return WritePrivateProfileString(Section, Nothing, Nothing, FileName)
    End Function

    ''' <summary>
    ''' There are no short names here: gives back the path itself when the file exists, and 0 when
    ''' it does not.
    ''' </summary>
    Public Function GetShortPathName(ByVal lpszLongPath As String, ByVal lpszShortPath As StringBuilder, ByVal cchBuffer As Integer) As Long
        If Not File.Exists(lpszLongPath) Then Return 0
        lpszShortPath.Append(lpszLongPath)
        Return lpszLongPath.Length
    End Function
End Module
