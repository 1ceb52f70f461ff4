Imports Easyintimer

''' <summary>
''' Job 9 and the temporary sound copies: a reminder fires at its minute with its sound.
''' </summary>
Public Class SoundTests
    Inherits ProgramTest

    <Fact>
    Public Sub ReminderFiresAtItsMinuteWithACopyOfItsSoundAndOkStopsIt()
        Dim device As New StringWriter
        Dim console As TextWriter = System.Console.Out
        System.Console.SetOut(device)
        Try
            Dim due As String = "每天" & Now.AddMinutes(1).ToString("HH:mm")
            WriteRemind("tipssort=1|name=喝水|tipstext=一杯|tipstime=" & due & "|isvalid=有效|tipstype=2|tipsmusic=一生所爱.mp3|tipsmusictype=1")
            StartProgram()
            Dim tip As Frmtips = WaitForForm(Of Frmtips)(65)

            Assert.NotNull(tip)
            Assert.Equal({"喝水", "一杯", due}, {tip.TxtTip.Text, tip.TxtTiptext.Text, tip.LblTiptime.Text})
            Dim copy As String = tipsclass(0).tipstempmusic
            Assert.StartsWith(web.TempPath, copy)
            Assert.True(File.Exists(copy))
            Assert.Contains("mciSendString: open " & copy & " alias mp3", device.ToString)
            Assert.True(Main.TimerMusic.Enabled)

            tip.BtnOk.PerformClick()
            Assert.True(tip.IsDisposed)
            Assert.EndsWith("mciSendString: stop mp3", device.ToString.Trim)
            Assert.False(Main.TimerMusic.Enabled)
        Finally
            System.Console.SetOut(console)
        End Try
    End Sub

    <Fact>
    Public Sub ExitDeletesEveryCopy()
        WriteRemind("tipssort=1|name=a|tipstext=|tipstime=每天08:00|isvalid=有效|tipstype=2|tipsmusic=一生所爱.mp3|tipsmusictype=2",
                    "tipssort=1|name=b|tipstext=|tipstime=每天09:00|isvalid=有效|tipstype=2|tipsmusic=Dream It Possible.mp3|tipsmusictype=2")
        StartProgram()
        Dim copies As String() = {tipsclass(0).tipstempmusic, tipsclass(1).tipstempmusic}
        Assert.All(copies, Sub(c) Assert.True(File.Exists(c)))
        Assert.Matches("^[0-9a-f]+\.mp3$", IO.Path.GetFileName(copies(1).Replace("\", "/")))

        TempFile.delall()
        Assert.All(copies, Sub(c) Assert.False(File.Exists(c)))
    End Sub
End Class
