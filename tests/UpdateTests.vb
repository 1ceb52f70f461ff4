''' <summary>
''' Job 16: the update check against the update server stand-in (stubs/update-server.conf, reached
''' through http_proxy).
''' </summary>
Public Class UpdateTests
    Inherits ProgramTest

    Private ReadOnly Served As String = IO.Path.GetFullPath(IO.Path.Combine(Application.StartupPath, "../../../../stubs/update-server/Update/UpdateVer.xml"))

    <Fact>
    Public Sub UpdateCheckReportsANewerVersionAndThenNoneWhenEqual()
        StartProgram()
        Main.检查更新ToolStripMenuItem.PerformClick()
        Assert.Equal({"发现新的版本，还请点击下载！"}, Messages)

        Dim original As String = File.ReadAllText(Served)
        Try
            File.WriteAllText(Served, original.Replace("<Ver>1.0.8</Ver>", "<Ver>1.0.7</Ver>"))
            Main.检查更新ToolStripMenuItem.PerformClick()
        Finally
            File.WriteAllText(Served, original)
        End Try
        Assert.Equal({"发现新的版本，还请点击下载！", "已是最新版本"}, Messages)
    End Sub
End Class
