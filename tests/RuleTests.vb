Imports Easyintimer

''' <summary>
''' An invalid edit restores the stored schedule, and the next time of a
''' cycle.
''' </summary>
Public Class RuleTests
    Inherits ProgramTest

    <Fact>
    Public Sub InvalidEditRestoresTheStoredCycleAndDays()
        ' A cycle starting 2026/12/01 08:00 every 1 day 2 h 30 min, and a monthly item on days 3
        ' and 9.
        WriteRemind("tipssort=1|name=循环|tipstext=|tipstime=2026/12/01 08:00 1/2/30|isvalid=有效|tipstype=6|tipsmusic=一生所爱.mp3|tipsmusictype=2",
                    "tipssort=1|name=每月|tipstext=|tipstime=每月/3/9/ 08:00|isvalid=有效|tipstype=4|tipsmusic=一生所爱.mp3|tipsmusictype=2")
        StartProgram()
        Main.Lvw.Items(0).Selected = True
        setfrmset.SetFrmsetSetting(0)
        Setform.TxtCircleDay.Text = "" : Setform.TxtCircleHour.Text = "0" : Setform.TxtCircleMinute.Text = "0"
        ' A cycle of 0/0/0 is refused; the stored 1, 2 and 30 are put back in the boxes.
        setfrmset.ChangeSet(Main.Lvw, 0)
        Assert.Equal({"1", "2", "30"}, {Setform.TxtCircleDay.Text, Setform.TxtCircleHour.Text, Setform.TxtCircleMinute.Text})

        Main.Lvw.Items(0).Selected = False
        Main.Lvw.Items(1).Selected = True
        setfrmset.SetFrmsetSetting(1)
        ' With 农历 ticked the day-31 box is hidden and does not count, even when pressed.
        Setform.ChkChineseDate.Checked = True
        For Each day As CheckBox In Setform.Pnlday.Controls.OfType(Of CheckBox)
            ' Only the day-31 box is ticked.
            day.Checked = day Is Setform.chkday31
        Next
        ' No day counts, so the change is refused and days 3 and 9 are ticked again.
        setfrmset.ChangeSet(Main.Lvw, 1)
        Assert.Equal({True, True, False}, {Setform.chkday3.Checked, Setform.chkday9.Checked, Setform.chkday1.Checked})

        Assert.Equal({"循环周期中天数、小时数或分钟数为0！", "未选择要每月几号要提醒,程序将恢复为原设置"}, Messages)
        ' Neither refused change reached the file.
        Assert.Equal({"2026/12/01 08:00 1/2/30", "每月/3/9/ 08:00"}, {Ini("tips1", "tipstime"), Ini("tips2", "tipstime")})

        ' An emptied box counts as 0 when the rest make a cycle.
        Main.Lvw.Items(1).Selected = False
        Main.Lvw.Items(0).Selected = True
        setfrmset.SetFrmsetSetting(0)
        ' With 0 days, 3 hours and 0 minutes the change is accepted and saved as 0/3/0.
        Setform.TxtCircleDay.Text = "" : Setform.TxtCircleHour.Text = "3" : Setform.TxtCircleMinute.Text = "0"
        setfrmset.ChangeSet(Main.Lvw, 0)
        Assert.Equal("2026/12/01 08:00 0/3/0", Ini("tips1", "tipstime"))
    End Sub

    <Fact>
    Public Sub CycleNextTimeIsTheFirstStepNotBeforeNow()
        WriteRemind("tipssort=1|name=循环|tipstext=|tipstime=2026/12/01 08:00 1/2/30|isvalid=有效|tipstype=6|tipsmusic=一生所爱.mp3|tipsmusictype=2")
        StartProgram()
        Dim nextTime As Date = GetType6Time(tipsclass(0).tipstime, 0)
        ' One step is 1 day, 2 h 30 min.
        Dim stepLength As TimeSpan = New TimeSpan(1, 2, 30, 0)
        ' The next time is not before now and less than one step after it, and its distance from
        ' the start is a whole number of steps.
        Assert.True(nextTime >= Now And nextTime < Now + stepLength)
        Assert.Equal(0, (nextTime - CDate("2026/12/01 08:00")).Ticks Mod stepLength.Ticks)
    End Sub
End Class
