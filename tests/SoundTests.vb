Imports Easyintimer

''' <summary>
''' A reminder fires at its minute with its sound, and the temporary sound copies.
''' </summary>
Public Class SoundTests
    Inherits ProgramTest

    <Fact>
    Public Sub ReminderFiresAtItsMinuteWithACopyOfItsSoundAndOkStopsIt()
        Dim device As New StringWriter
        Dim console As TextWriter = System.Console.Out
        System.Console.SetOut(device)
        Try
            If Now.Second > 55 Then Threading.Thread.Sleep(6000)
            Dim due As String = "每天" & Now.AddMinutes(1).ToString("HH:mm")
            WriteRemind("tipssort=1|name=喝水|tipstext=一杯|tipstime=" & due & "|isvalid=有效|tipstype=2|tipsmusic=一生所爱.mp3|tipsmusictype=1",
                        "tipssort=1|name=疗程|tipstext=|tipstime=" & Now.ToString("yyyy/MM/dd|1分 HH:mm") & " 1 复查 空腹||isvalid=有效|tipstype=7|tipsmusic=一生所爱.mp3|tipsmusictype=3",
                        "tipssort=1|name=静默|tipstext=|tipstime=" & Now.ToString("yyyy/MM/dd|1分 HH:mm") & " 0 不提||isvalid=有效|tipstype=7|tipsmusic=一生所爱.mp3|tipsmusictype=3",
                        "tipssort=1|name=无时刻|tipstext=|tipstime=2026/11/08|isvalid=有效|tipstype=1|isLunarCalendar=1|tipsmusic=一生所爱.mp3|tipsmusictype=3")
            StartProgram()
            ' A time without its separator cannot be read: the load says so, and the Timer runs all the same.
            Assert.StartsWith("读取提醒文件错误", Messages.Single)
            Assert.True(Main.Timer.Enabled)
            Dim deadline As Date = Now.AddSeconds(65)
            Do Until Application.OpenForms.OfType(Of Frmtips).Count >= 2 Or Now > deadline
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            ' A custom rule shows its own text; a rule set to 否 shows nothing, nor does a time that cannot be read.
            Assert.DoesNotContain(Application.OpenForms.OfType(Of Frmtips), Function(f) f.TxtTip.Text = "静默" Or f.TxtTip.Text = "无时刻")
            Assert.Equal("复查 空腹", Application.OpenForms.OfType(Of Frmtips).Single(Function(f) f.TxtTip.Text = "疗程").TxtTiptext.Text)
            Dim tip As Frmtips = Application.OpenForms.OfType(Of Frmtips).FirstOrDefault(Function(f) f.TxtTip.Text = "喝水")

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

            ' Without a sound of its own, the file picked in the dialog is played on a closed device.
            DialogPath = IO.Path.Combine(Application.StartupPath, "追梦赤子心.mp3")
            Playmp3.Playmusic("")
            Assert.EndsWith(String.Join(Environment.NewLine, "mciSendString: close mp3", "mciSendString: open " & DialogPath & " alias mp3", "mciSendString: Play mp3"), device.ToString.Trim)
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
