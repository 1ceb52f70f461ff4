''' <summary>
''' The update check against the update server stand-in (stubs/update-server.conf, reached
''' through http_proxy).
''' </summary>
Public Class UpdateTests
    Inherits ProgramTest

    Private ReadOnly Served As String = IO.Path.GetFullPath(IO.Path.Combine(Application.StartupPath, "../../../../stubs/update-server/Update/UpdateVer.xml"))

    ''' <summary>
    ''' Checks for updates while the server offers version ver instead of 1.0.8.
    ''' </summary>
    Private Sub CheckAgainst(ByVal ver As String)
        Dim original As String = File.ReadAllText(Served)
        Try
            File.WriteAllText(Served, original.Replace("<Ver>1.0.8</Ver>", "<Ver>" & ver & "</Ver>"))
            Main.检查更新ToolStripMenuItem.PerformClick()
        Finally
            File.WriteAllText(Served, original)
        End Try
    End Sub

    <Fact>
    Public Sub UpdateCheckReportsANewerVersionAndThenNoneWhenEqual()
        StartProgram()
        Main.检查更新ToolStripMenuItem.PerformClick()
        Assert.Equal({"发现新的版本，还请点击下载！"}, Messages)

        CheckAgainst("1.0.7")
        Assert.Equal({"发现新的版本，还请点击下载！", "已是最新版本"}, Messages)
        ' Versions are compared part by part: 0.9.10 is older than 1.0.7.
        CheckAgainst("0.9.10")
        Assert.Equal("已是最新版本", Messages.Last)
    End Sub

    <Fact>
    Public Sub UpdateFileCutShortIsNotRead()
        Dim server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        server.Start()
        ' Answers the update check with a length of 200 and 27 bytes, then closes the connection.
        server.AcceptTcpClientAsync.ContinueWith(
            Sub(accepted)
                Using client As Net.Sockets.TcpClient = accepted.Result
                    client.GetStream.Read(New Byte(4095) {}, 0, 4096)
                    Dim reply As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Length: 200" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & "<Xml><Ver>1.0.8</Ver></Xml>")
                    client.GetStream.Write(reply, 0, reply.Length)
                End Using
            End Sub)
        Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", CType(server.LocalEndpoint, Net.IPEndPoint).Port)
        Try
            StartProgram()
            Main.检查更新ToolStripMenuItem.PerformClick()
        Finally
            Net.WebRequest.DefaultWebProxy = proxy
            server.Stop()
        End Try
        ' Nothing of a file cut short is saved, so there is nothing to read.
        Assert.Equal({"对不起,更新的配置文件未找到!"}, Messages)
    End Sub
End Class
