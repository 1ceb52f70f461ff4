Imports Easyintimer
Imports System.Reflection

''' <summary>
''' The reminder screens and the list, through Frmmain's and Frmset's
''' controls.
''' </summary>
Public Class ReminderTests
    Inherits ProgramTest

    ''' <summary>
    ''' A record with the time and name left off, for callers to append: Daily &amp; "07:00|name=一"
    ''' ends the tipstime field as 每天07:00 and adds the name as the last field.
    ''' </summary>
    Private Const Daily As String = "tipssort=1|tipstext=|isvalid=有效|tipstype=2|tipsmusic=一生所爱.mp3|tipsmusictype=2|tipstime=每天"

    ''' <summary>
    ''' Labels have no PerformClick, so this runs the protected OnClick through reflection, and the
    ''' Click handlers attached to the control are raised as if the user had clicked.
    ''' </summary>
    Private Shared Sub Click(ByVal target As Windows.Forms.Control)
        GetType(Windows.Forms.Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub NewWeeklyReminderIsListedAndSavedAndFaultsAreReportedTogether()
        StartProgram()
        Main.BtnNew.PerformClick()
        Click(Setform.Lbltype3)
        ' Unticking these five leaves only Chkweek1 and Chkweek3 ticked, which is why the stored
        ' time below reads 每周一/三/.
        For Each day As CheckBox In {Setform.Chkweek2, Setform.Chkweek4, Setform.Chkweek5, Setform.Chkweek6, Setform.Chkweek7}
            day.Checked = False
        Next
        Setform.Txtname.Text = "周会"
        Setform.CBmusic.SelectedIndex = 1
        Setform.Btnok.PerformClick()
        ' The weekly form: the ticked days joined by "/", a trailing "/ ", then the time from
        ' DTTime.
        Dim stored As String = "每周一/三/ " & Setform.DTTime.Value.ToString("HH:mm")
        Assert.Equal({"周会|" & stored & "|有效"}, Rows(Main.Lvw))
        Assert.Equal(stored, Ini("tips1", "tipstime"))
        Assert.Equal("一生所爱.mp3", Ini("tips1", "tipsmusic"))

        ' A weekly item with no name and no day ticked: both faults come back in one message, and
        ' nothing is saved, so the total stays 1.
        Main.BtnNew.PerformClick()
        Click(Setform.Lbltype3)
        For Each day As CheckBox In Setform.Pnlweek.Controls.OfType(Of CheckBox)
            day.Checked = False
        Next
        Setform.CBmusic.SelectedIndex = 1
        Setform.Btnok.PerformClick()
        Assert.Equal({"任务名称为空、每周重复未选择具体周几,还请检查！"}, Messages)
        Assert.Equal("1", Ini("tipstotal", "total"))

        ' An emptied cycle box counts as 0.
        Click(Setform.Lbltype6)
        Setform.Txtname.Text = "循环"
        ' The day box is emptied, the hour is 2 and the minute box is left alone; it is saved as
        ' day/hour/minute, here 0/2/0.
        Setform.TxtCircleDay.Text = "" : Setform.TxtCircleHour.Text = "2"
        Setform.Btnok.PerformClick()
        ' EndsWith because the start date and time come before the cycle.
        Assert.EndsWith(" 0/2/0", Ini("tips2", "tipstime"))
    End Sub

    <Fact>
    Public Sub CustomRulesAreChainedSavedAndFollowedInTurn()
        StartProgram()
        Main.BtnNew.PerformClick()
        Click(Setform.Lbltype7)
        ' Formatting to minutes and parsing back drops the seconds, so values derived from start
        ' match the HH:mm text the form stores and shows.
        Dim start As Date = CDate(Now.AddMinutes(-100).ToString("yyyy/MM/dd HH:mm"))
        Setform.DTDate.Value = start
        Setform.DTTime.Value = start
        ' An emptied box counts as 0.
        Setform.TxtDefineCircleDay.Text = "" : Setform.TxtDefineCircleHour.Text = "1" : Setform.TxtDefineCircleMinute.Text = "30"
        Setform.TxtDefinetext.Text = "吃药 两粒"
        ' The first rule runs 1 h 30 min from start; the day box counts as 0.
        Setform.BtndefineAdd.PerformClick()
        Setform.TxtDefineCircleHour.Text = "0" : Setform.TxtDefineCircleMinute.Text = "45"
        Setform.TxtDefinetext.Text = "复查 空腹"
        Setform.BtndefineAdd.PerformClick()
        ' Each added rule starts where the one before ends: start + 90 minutes.
        Assert.Equal(start.AddMinutes(90).ToString("HH:mm"), Setform.LvwDefine.Items(1).SubItems(2).Text)
        ' A rule revised to no length is refused, as at add; a click that leaves no row selected changes nothing.
        Setform.LvwDefine.Items(0).Selected = True
        Setform.TxtDefineCircleHour.Text = "" : Setform.TxtDefineCircleMinute.Text = "0"
        Setform.BtndefineRevise.PerformClick()
        Assert.Equal({"自定义持续时间中天数、小时数或分钟数为0！"}, Messages)
        Assert.Equal("1时30分", Setform.LvwDefine.Items(0).SubItems(1).Text)
        Setform.LvwDefine.Items(0).Selected = False
        ' With no row selected, a left click at (5, 5) is raised through reflection.
        GetType(Windows.Forms.Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Setform.LvwDefine, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})

        Setform.Txtname.Text = "疗程"
        Setform.CBmusic.SelectedIndex = 0
        Setform.Btnok.PerformClick()
        ' A start date, then one "|"-ended entry per rule: its length, its start time, the flag 1
        ' and its text.
        Dim stored As String = start.ToString("yyyy/MM/dd") & "|1时30分 " & start.ToString("HH:mm") & " 1 吃药 两粒|45分 " & start.AddMinutes(90).ToString("HH:mm") & " 1 复查 空腹|"
        Assert.Equal(stored, Ini("tips1", "tipstime"))
        ' Still valid, because the second rule runs until start + 135 minutes, that is 35 minutes
        ' from now.
        Assert.Equal("有效", Main.Lvw.Items(0).SubItems(3).Text)
        ' The first rule ended ten minutes ago, so the next time is the second rule's, with its text.
        Assert.Equal(start.AddMinutes(135), GetType7Time(stored, 0))
        Assert.Equal("复查 空腹", Type7tiptext)
        ' Reloading item 0 into the form brings the rule texts back into the fifth column.
        setfrmset.SetFrmsetSetting(0)
        Assert.Equal({"吃药 两粒", "复查 空腹"}, Setform.LvwDefine.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(4).Text))
    End Sub

    <Fact>
    Public Sub EditShowsAMonthlyItemAndSavesTheChangedDays()
        ' Days 1 and 15 of each month at 09:00.
        WriteRemind("tipssort=1|name=房租|tipstext=|tipstime=每月/1/15/ 09:00|isvalid=有效|tipstype=4|tipsmusic=一生所爱.mp3|tipsmusictype=2")
        StartProgram()
        Main.Lvw.Items(0).Selected = True
        Main.BtnChange.PerformClick()
        Assert.Equal("每月重复", Setform.Lbltipstype.Text)
        Assert.Equal({True, True, False}, {Setform.Chkday1.Checked, Setform.chkday15.Checked, Setform.chkday2.Checked})
        Assert.Equal("09:00", Setform.DTTime.Value.ToString("HH:mm"))

        Setform.chkday15.Checked = False
        ' Moving 15 to 20 saves 每月/1/20/ 09:00; the text typed goes to the fifth column and to
        ' tipstext.
        Setform.chkday20.Checked = True
        Setform.Txttipstext.Text = "交"
        Setform.Btnok.PerformClick()
        Assert.Equal({"房租|每月/1/20/ 09:00|有效"}, Rows(Main.Lvw))
        Assert.Equal("交", Main.Lvw.Items(0).SubItems(4).Text)
        Assert.Equal({"每月/1/20/ 09:00", "交"}, {Ini("tips1", "tipstime"), Ini("tips1", "tipstext")})
    End Sub

    <Fact>
    Public Sub DeleteRenumbersTheRest()
        WriteRemind(Daily & "07:00|name=一", Daily & "08:00|name=二", Daily & "09:00|name=三")
        StartProgram()
        ' Removing the middle item moves the third into section tips2, lowers the total to 2 and
        ' leaves tips3 with no name.
        Main.Lvw.Items(1).Selected = True
        Main.BtnDel.PerformClick()
        Assert.Equal({"一|每天07:00|有效", "三|每天09:00|有效"}, Rows(Main.Lvw))
        Assert.Equal({"2", "一", "三", ""}, {Ini("tipstotal", "total"), Ini("tips1", "name"), Ini("tips2", "name"), Ini("tips3", "name")})
    End Sub

    <Fact>
    Public Sub PauseAndResumeRecomputeTheState()
        ' A one-time item dated 2026/01/05 and a daily one, both valid.
        WriteRemind("tipssort=1|name=过去|tipstext=|tipstime=2026/01/05 08:00|isvalid=有效|tipstype=1|tipsmusic=一生所爱.mp3|tipsmusictype=2", Daily & "08:00|name=每天")
        StartProgram()
        Main.Lvw.Items(0).Selected = True
        Main.Lvw.Items(1).Selected = True
        ' With both rows selected, one click pauses both, and the button's text changes to its
        ' resume label.
        Main.BtnPause.PerformClick()
        Assert.Equal({"暂停", "暂停"}, {Ini("tips1", "isvalid"), Ini("tips2", "isvalid")})
        Assert.Equal("开启提醒", Main.BtnPause.Text)

        ' Resuming does not restore a fixed value: the past one-time item comes back as 过期, the
        ' daily one as 有效.
        Main.BtnPause.PerformClick()
        Assert.Equal({"过期", "有效"}, {Ini("tips1", "isvalid"), Ini("tips2", "isvalid")})
        Assert.Equal({"过去|2026/01/05 08:00|过期", "每天|每天08:00|有效"}, Rows(Main.Lvw))
    End Sub

    <Fact>
    Public Sub BackupCopiesTheListAndImportAddsOnlyNewNames()
        ' Into remind.eit as shipped, holding no item yet.
        StartProgram()
        DialogPath = IO.Path.Combine(IO.Path.GetTempPath, "easyintimer-backup.eit")
        ' Each field of Daily goes on its own line, and the appended time lands on the last one,
        ' giving tipstime=每天07:00.
        File.WriteAllText(DialogPath, "[tipstotal]" & vbLf & "total=2" & vbLf & "[tips1]" & vbLf & Daily.Replace("|", vbLf) & "07:00" & vbLf & "name=一" & vbLf &
                                      "[tips2]" & vbLf & Daily.Replace("|", vbLf) & "08:00" & vbLf & "name=二" & vbLf)
        Main.BtnLead.PerformClick()
        Assert.Equal({"一|每天07:00|有效", "二|每天08:00|有效"}, Rows(Main.Lvw))
        Assert.Equal({"2", "二"}, {Ini("tipstotal", "total"), Ini("tips2", "name")})

        ' Deleted first, so the equality below shows that the backup itself wrote the file.
        File.Delete(DialogPath)
        Main.BtnBackup.PerformClick()
        Assert.Equal(File.ReadAllText(RemindFile), File.ReadAllText(DialogPath))
        Assert.Equal({"导入完成！", "备份成功"}, Messages)

        ' 一 is already listed and is skipped; only 新 is added, as the third row.
        File.WriteAllText(DialogPath, "[tipstotal]" & vbLf & "total=2" & vbLf & "[tips1]" & vbLf & Daily.Replace("|", vbLf) & "07:00" & vbLf & "name=一" & vbLf &
                                      "[tips2]" & vbLf & Daily.Replace("|", vbLf) & "10:00" & vbLf & "name=新" & vbLf)
        Main.BtnLead.PerformClick()
        Assert.Equal({"一|每天07:00|有效", "二|每天08:00|有效", "新|每天10:00|有效"}, Rows(Main.Lvw))
        Assert.Equal("导入完成！", Messages.Last)
    End Sub

    <Fact>
    Public Sub ImportReportsAMissingFileAnEmptyFileAndNothingNew()
        WriteRemind(Daily & "07:00|name=一")
        StartProgram()
        Dim other As String = IO.Path.Combine(IO.Path.GetTempPath, "easyintimer-import.eit")
        File.Delete(other)
        ' The three calls cover a missing file, a file with total=0 and a copy of the program's
        ' own list, each reported with its own message.
        Loadtips(other)
        File.WriteAllText(other, "[tipstotal]" & vbLf & "total=0" & vbLf)
        Loadtips(other)
        File.Copy(RemindFile, other, True)
        Loadtips(other)
        Assert.Equal({"未找到导入的提醒文件", "读取需导入的提醒文件错误，点击确定退出！", "需导入提醒均与现有提醒重名，未导入！"}, Messages)
        ' None of the three added anything.
        Assert.Equal("1", Ini("tipstotal", "total"))
    End Sub

    <Fact>
    Public Sub StartShowsTodaysPastRemindersWhenThatSettingIsOn()
        ' One hour ago, or midnight if that hour lies in yesterday, so the time is always earlier
        ' today.
        Dim past As Date = If(Now.AddHours(-1).Date = Today, Now.AddHours(-1), Today)
        WriteRemind(Daily & past.ToString("HH:mm") & "|name=早操")
        File.WriteAllText(SettingFile, File.ReadAllText(SettingFile).Replace("oldtips=0", "oldtips=1"))
        StartProgram()
        ' Exactly one tip window opens at start, for the one past item.
        Dim tip As Frmtips = Application.OpenForms.OfType(Of Frmtips).Single
        Assert.Equal({"过期提醒", "早操", "每天" & past.ToString("HH:mm")}, {tip.Text, tip.TxtTip.Text, tip.LblTiptime.Text})
    End Sub
End Class
