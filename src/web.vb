Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Net
Module web
    ''' <summary>
    ''' Ends with a backslash so relative file paths can be appended directly.
    ''' </summary>
    Public TempPath As String = Environment.GetEnvironmentVariable("Temp").ToString & "\"
    Private Url As String = "http://www.update-server.example/"

    ''' <summary>
    ''' Downloads Url plus the relative path into memory, then writes it under TempPath at the same
    ''' relative path; for example "bin\App.exe" becomes the request "BIN/APP.ms" and is saved as
    ''' TempPath &amp; "BIN\APP.ms". A length of zero or less writes nothing, and a WebException is
    ''' swallowed silently.
    ''' </summary>
    Public Sub DownUpdateFile(ByVal FileStr As String, ByVal RowIndex As Integer)
        Dim FileLength As Long = 0
        Try
            FileStr = FileStr.Replace("\", "/")
            If Microsoft.VisualBasic.Right(UCase(FileStr), 4) = ".EXE" Then
                FileStr = FileStr.ToUpper.Replace(".EXE", ".ms")
            End If
            Dim WebReq As WebRequest = WebRequest.Create(Url & FileStr)
            Dim WebResp As WebResponse = WebReq.GetResponse()
            FileLength = WebResp.ContentLength()
            If FileLength > 0 Then
                Dim MyStream As Stream = WebResp.GetResponseStream()
                ' The buffer is sized from the reported ContentLength, so the body must be exactly
                ' that long.
                Dim mByte(FileLength - 1) As Byte
                Dim LeftSize As Integer = mByte.Length
                Dim MyOffset As Integer = 0
                ' FileLength never changes here; the loop ends when Read returns 0, at end of
                ' stream or once LeftSize reaches 0.
                While FileLength > 0
                    ' Keeps the UI responsive between blocking reads.
                    Application.DoEvents()
                    Dim ReadSize As Integer = MyStream.Read(mByte, MyOffset, LeftSize)
                    If ReadSize = 0 Then
                        Exit While
                    Else
                        MyOffset += ReadSize
                        LeftSize -= ReadSize
                    End If
                End While
                ' A connection that ends before the whole length has come saves nothing.
                If LeftSize > 0 Then Throw New WebException("更新文件未下载完整")
                FileStr = FileStr.Replace("/", "\")
                CreateDirectory(TempPath & FileStr)
                Dim MyFileStream As New FileStream(TempPath & FileStr, FileMode.Create, FileAccess.Write)
                MyFileStream.Write(mByte, 0, mByte.Length)
                MyStream.Close()
                MyFileStream.Close()
            End If
        Catch Exp As WebException
        End Try
    End Sub
    ''' <summary>
    ''' 创建文件夹
    ''' </summary>
    Private Sub CreateDirectory(ByVal path As String)
        If File.Exists(path) = True Then Exit Sub
        Dim temp As String = String.Empty
        Dim outru() As String = path.Split("\")
        For i As Integer = 0 To outru.Length - 2
            temp += outru(i).Trim & "\"
            If Directory.Exists(temp) = False Then
                Directory.CreateDirectory(temp)
            End If
        Next
    End Sub
    ''' <summary>
    ''' 获取版本号，逐段比较（1.2.10 新于 1.2.9）
    ''' </summary>
    Public Function GetVersion(ByVal Version As String) As System.Version
        ' Malformed text such as "1.x" makes the System.Version constructor throw.
        Return New System.Version(Version)
    End Function

    ''' <summary>
    ''' Returns True only for an existing file longer than zero bytes; only ApplicationException is
    ''' caught, so other I/O errors reach the caller.
    ''' </summary>
    Public Function FileTrue(ByVal str As String) As Boolean
        Try
            If File.Exists(str) = True Then
                Dim fs As FileInfo = New FileInfo(str)
                If fs.Length <= 0 Then
                    FileTrue = False
                Else
                    FileTrue = True
                End If
                fs = Nothing
            Else
                FileTrue = False
            End If
        Catch ex As ApplicationException
            FileTrue = False
        End Try
        Call GC.Collect()

    End Function
    Public Function webDown(ByVal filename As String)
        ' The request is created outside the Try, so an invalid address throws to the caller
        ' instead of showing a message.
        Dim httpRequest As HttpWebRequest = WebRequest.Create("http://www.update-server.example/" & filename)
        Try
            ' The whole response body is taken as the version text.
            Dim sr As StreamReader = New StreamReader(httpRequest.GetResponse.GetResponseStream)
            Dim NewVer As String = sr.ReadToEnd
            sr.Close()
            If NewVer > SoftwareVer Then
                MsgBox("有新版本")
            Else
                MsgBox("已是最新！")
            End If
        Catch ex As Exception
            MsgBox("无法打开网络，请稍后再试！")
        End Try
    End Function
End Module
