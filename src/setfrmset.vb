' Loads one stored reminder or scheduled operation from tipsclass into the Frmset form, lays the
' form out for the entry's schedule type, checks the edited input and writes the changed fields
' back. SetFrmsetSetting parses the stored tipstime text into the form controls and calls one of
' the setLbltype layout routines. When the entry is an operation rather than a reminder,
' setLblOpenCloseApp finishes that layout. CheckTips reports every problem it detects in one
' message; ChangeSet rebuilds tipstime in the same per-type text format, updates tipsclass(itm),
' the selected ListView row and INI section "tips" & (itm + 1) at path, then calls readini if
' anything changed. All routines work on the shared Frmset form, so the layout and values one call
' leaves behind are the starting state of the next.
Option Compare Text
''' <summary>
''' Option Compare Text, set above, makes the string comparisons here ignore case under text
''' comparison rules. That covers Select Case on label text, the &lt;&gt; checks against stored
''' values, and InStr calls made without a compare argument.
''' </summary>
Module setfrmset
    ''' <summary>
    ''' INI file beside the executable. Every WriteINI call in ChangeSet writes to it, one section
    ''' per item, named "tips" followed by the 1-based item number.
    ''' </summary>
    Public path As String = Application.StartupPath & "\remind.eit"
    ''' <summary>
    ''' Read once. SetFrmsetSetting looks for "6.1" in its version string to add a 5-pixel gap when
    ''' placing the form.
    ''' </summary>
    Public osVer As OperatingSystem = Environment.OSVersion
    '检查提醒数据是否OK
    Public Function CheckTips() As Boolean
        ' Collects every detected problem into errorinfo, joining the messages with "、", shows
        ' them in one message box and returns False. It returns True only when no check added a
        ' message. Which checks run depends on the current type label and on whether the operation
        ' panel is visible (operation layout) or not (reminder layout).
        Dim isOK As Boolean = False
        Dim isselected As Boolean = True
        Dim dtTime As String = ""
        Dim errorinfo As String = ""
        With Frmset
            ' Tests both the raw text and the text with all spaces removed, so a name made only of
            ' spaces also fails. This is the first check, so it assigns the message instead of
            ' appending it.
            If .Txtname.Text = "" Or Replace(.Txtname.Text, " ", "") = "" Then errorinfo = "任务名称为空"
            ' gettipstype shows its own error box and yields 1 for an unknown label. Types 2 and 5
            ' have no case here, so only the name, program and music checks apply to them.
            Select Case gettipstype(.Lbltipstype.Text)
                Case 1
                    ' Seconds are fixed at :00. For example, the date picker's day with the time
                    ' picker at 08:30 gives "yyyy/MM/dd 08:30:00" for CDate.
                    dtTime = .DTDate.Value.ToString("yyyy/MM/dd") & " " & .DTTime.Value.ToString("HH:mm") & ":00"
                    ' In the operation layout the time is checked only when the early-warning box
                    ' is ticked, and then it must be at least one minute ahead. With Now at
                    ' 10:00:30, a set time of 10:01:00 is before 10:01:30 and is rejected.
                    If .PnlOperation.Visible = True Then
                        If .ChkWarning.Checked = True Then
                            If CDate(dtTime) < Now.AddMinutes(1) Then
                                ' Messages after the first are appended after "、". Every later
                                ' check follows the same pattern.
                                errorinfo = If(errorinfo.Length > 0, errorinfo & "、" & "选择了提前一分钟提醒但指定日期所设时间小于等于当前时间加一分钟", _
                                                "选择了提前一分钟提醒但指定日期所设时间小于等于当前时间加一分钟")
                            End If
                        End If
                    Else
                        ' Reminders only need a time that is not before Now. Because the seconds
                        ' are :00, choosing the current minute fails once its first second has
                        ' passed.
                        If CDate(dtTime) < Now Then
                            errorinfo = If(errorinfo.Length > 0, errorinfo & "、" & "指定日期所设时间小于等于当前时间", _
                                            "指定日期所设时间小于等于当前时间")
                        End If
                    End If

                Case 3
                    ' isselected starts True, and Getweekselect only ever sets it False, when no
                    ' weekday box is checked. The returned text is not needed for this check.
                    dtTime = Getweekselect(isselected)
                    If Not isselected Then
                        errorinfo = If(errorinfo.Length > 0, errorinfo & "、" & "每周重复未选择具体周几", _
                                                "每周重复未选择具体周几")
                    End If
                Case 4
                    isselected = True
                    ' Only the flag matters here; the day string that getdayselect returns is
                    ' discarded.
                    getdayselect(isselected)
                    If Not isselected Then
                        errorinfo = If(errorinfo.Length > 0, errorinfo & "、" & "每月重复未选择具体几号", _
                                                "每月重复未选择具体几号")
                    End If
                Case 6
                    ' Passes if any of day, hour or minute is above 0. Val reads an emptied box as
                    ' 0.
                    If (Val(.TxtCircleDay.Text) > 0) Or (Val(.TxtCircleHour.Text) > 0) Or (Val(.TxtCircleMinute.Text) > 0) Then
                        'OK
                    Else
                        errorinfo = If(errorinfo.Length > 0, errorinfo & "、" & "循环重复中天/时/分都为0", _
                                            "循环重复中天/时/分都为0")
                    End If
                Case 7
                    ' getDefineSet sets the flag itself: True on entry, then False when LvwDefine
                    ' has no rows.
                    getDefineSet(isselected)
                    If Not isselected Then
                        errorinfo = If(errorinfo.Length > 0, errorinfo & "、" & "自定义无自定义规则", _
                                                "自定义无自定义规则")
                    End If
            End Select
            ' Opening or closing a program needs a program to be chosen. The other operation kinds
            ' have no program box to check.
            If .PnlOperation.Visible Then
                If .LblOperation.Text = "定时打开" Or .LblOperation.Text = "定时关闭" Then
                    If .TxtChooseApp.Text = "" Then
                        errorinfo = If(errorinfo.Length > 0, errorinfo & "、" & "未选择" + .LblOperation.Text & "的程序", _
                                            "未选择" + .LblOperation.Text & "的程序")
                    End If
                End If
            End If
            ' Music is required wherever a sound will play: always for reminders, and for
            ' operations only when early warning is ticked.
            If (.PnlOperation.Visible And .ChkWarning.Checked) Or (Not .PnlOperation.Visible) Then
                If .CBmusic.Text = "" Then
                    errorinfo = If(errorinfo.Length > 0, errorinfo & "、" & "未选择提醒音乐", _
                                            "未选择提醒音乐")
                End If
            End If
            ' One message for all problems, so every failed check is reported at once.
            If errorinfo.Length > 0 Then
                MsgBox(errorinfo & ",还请检查！")
                Return False
            Else
                Return True
            End If
        End With
    End Function
    '修改提醒设置并返回即时设置
    Public Sub ChangeSet(ByVal LvwSelect As ListView, ByVal itm As Integer)
        ' Commits the form to entry itm. LvwSelect must have a selected row, because every display
        ' update goes to SelectedItems(0); its columns are used as 1 name, 2 time string, 3 status
        ' and 4 text. Each field is compared with its stored value, only differing fields are
        ' written, and each write sets changeisOK so that readini runs at the end. Invalid week,
        ' day, cycle or custom input restores the form from the stored value and exits before
        ' anything is written.
        Dim changeisOK As Boolean = False
        Dim isselected As Boolean = True
        Dim dtTime As String = ""
        With Frmset
            ' Builds the new tipstime in the per-type format that SetFrmsetSetting parses back: 1
            ' date and time, 2 "每天" and time, 3 "每周" weekdays and time, 4 "每月" days and time, 5
            ' "每年" month/day and time, 6 start and d/h/m cycle, 7 start date and rule list.
            Select Case gettipstype(.Lbltipstype.Text)
                Case 1
                    If .ChkChineseDate.Checked Then
                        ' Lunar dates go through ChineseDayNumberorNormal with mode 0. That is the
                        ' opposite of mode 1, which SetFrmsetSetting uses to fill CBChineseDay
                        ' from the stored date part. The time follows after one space.
                        dtTime = FrmCalendar.Cdr.ChineseDayNumberorNormal(.CBChineseDay.Text, 0) & " " & .DTTime.Value.ToString("HH:mm")
                    Else
                        ' Gregorian one-off time, e.g. "yyyy/MM/dd 08:30" with no seconds. The
                        ' status check further down parses it directly with CDate.
                        dtTime = .DTDate.Value.ToString("yyyy/MM/dd") & " " & .DTTime.Value.ToString("HH:mm")
                    End If
                Case 2
                    ' No space follows the prefix, and SetFrmsetSetting reads the time from the
                    ' third character, e.g. "每天08:30".
                    dtTime = "每天" & .DTTime.Value.ToString("HH:mm")
                Case 3
                    ' The weekday string, e.g. "一/三/" for boxes 1 and 3, becomes "每周一/三/ 08:30".
                    ' The single space before the time is what SetFrmsetSetting splits on.
                    dtTime = Getweekselect(isselected)
                    If Not isselected Then
                        ' Puts the weekday boxes back to the stored selection; nothing is written.
                        setweekselect(tipsclass(itm).tipstime)
                        MsgBox("未选择要每周周几要提醒，程序将恢复为原设置")
                        Exit Sub
                    Else
                        dtTime = "每周" & dtTime & " " & .DTTime.Value.ToString("HH:mm")
                    End If
                Case 4
                    isselected = True
                    getdayselect(isselected)
                    If Not isselected Then
                        MsgBox("未选择要每月几号要提醒,程序将恢复为原设置")
                        setdayselect(tipsclass(itm).tipstime)
                        Exit Sub
                    Else
                        ' getdayselect is called again, this time for its text. Days 1 and 15 give
                        ' "/1/15/", so the stored value is "每月/1/15/ 08:30". The slash on both
                        ' sides of each number lets setdayselect tell 1 apart from 11 or 21.
                        dtTime = "每月" & getdayselect(isselected) & " " & .DTTime.Value.ToString("HH:mm")
                    End If
                Case 5
                    If .ChkChineseDate.Checked Then
                        ' Mid from position 6 drops the first five characters of the converted
                        ' date. SetFrmsetSetting later reads the remainder back as five characters
                        ' starting at position 3 of tipstime.
                        dtTime = "每年" & Mid(FrmCalendar.Cdr.ChineseDayNumberorNormal(.CBChineseDay.Text, 0), 6) & " " & .DTTime.Value.ToString("HH:mm")
                    Else
                        ' The Gregorian yearly time keeps only month and day, as "每年MM/dd 08:30".
                        ' The year is worked out again on every load.
                        dtTime = "每年" & .DTDate.Value.ToString("MM/dd") & " " & .DTTime.Value.ToString("HH:mm")
                    End If
                Case 6
                    If (Val(.TxtCircleDay.Text) > 0) Or (Val(.TxtCircleHour.Text) > 0) Or (Val(.TxtCircleMinute.Text) > 0) Then
                        'ok
                    Else
                        ' The stored tail after the last space is "day/hour/minute". For example,
                        ' "1/2/30" refills the boxes with 1, 2 and 30, and then the day box gets
                        ' focus.
                        MsgBox("循环周期中天数、小时数或分钟数为0！")
                        Dim cycle As String = Mid(tipsclass(itm).tipstime, InStrRev(tipsclass(itm).tipstime, " ") + 1)
                        .TxtCircleDay.Text = Mid(cycle, 1, InStr(cycle, "/") - 1)
                        cycle = Mid(cycle, InStr(cycle, "/") + 1)
                        .TxtCircleHour.Text = Mid(cycle, 1, InStr(cycle, "/") - 1)
                        .TxtCircleMinute.Text = Mid(cycle, InStr(cycle, "/") + 1)
                        .TxtCircleDay.Select()
                        Exit Sub
                    End If
                    ' Val reads the box text as a number (an emptied box as 0), and Str puts a
                    ' leading space before non-negative values, which Trim removes. The stored tail
                    ' is day/hour/minute, e.g. 1 day 2 hours 30 minutes becomes "1/2/30".
                    dtTime = .DTDate.Value.ToString("yyyy/MM/dd") & " " & .DTTime.Value.ToString("HH:mm") & " " & Trim(Str(Val(.TxtCircleDay.Text))) & "/" & _
                                                     Trim(Str(Val(.TxtCircleHour.Text))) & "/" & Trim(Str(Val(.TxtCircleMinute.Text)))
                Case 7
                    isselected = True
                    ' The start date is followed directly by getDefineSet's text, which begins
                    ' with "|", e.g. "yyyy/MM/dd|1天 08:30 1 text|". setlvwDefine splits this on
                    ' the first "|".
                    dtTime = .DTDate.Value.ToString("yyyy/MM/dd") & getDefineSet(isselected)
                    If Not isselected Then
                        MsgBox("无自定义规则，还请检查！")
                        ' Rebuilds the rule list and the custom layout from the stored value;
                        ' nothing is written.
                        setlvwDefine(itm)
                        Exit Sub
                    End If
            End Select
            ' The type number is written only when the time string differs, and then both keys are
            ' written together.
            If tipsclass(itm).tipstime <> dtTime Then
                changeisOK = True
                tipsclass(itm).tipstime = dtTime
                tipsclass(itm).tipstype = gettipstype(.Lbltipstype.Text)
                ' Column 2 of the selected row shows the raw stored time string.
                LvwSelect.SelectedItems.Item(0).SubItems(2).Text = tipsclass(itm).tipstime
                ' Trim turns the Integer itm + 1 into text, so item 0 uses section "tips1".
                WriteINI("tips" & Trim(itm + 1), "tipstime", tipsclass(itm).tipstime, path)
                WriteINI("tips" & Trim(itm + 1), "tipstype", tipsclass(itm).tipstype, path)
            End If
            If tipsclass(itm).name <> .Txtname.Text Then
                changeisOK = True
                tipsclass(itm).name = .Txtname.Text
                LvwSelect.SelectedItems.Item(0).SubItems(1).Text = tipsclass(itm).name
                WriteINI("tips" & Trim(itm + 1), "name", tipsclass(itm).name, path)
            End If
            If tipsclass(itm).tipstext <> .Txttipstext.Text Then
                changeisOK = True
                tipsclass(itm).tipstext = .Txttipstext.Text
                LvwSelect.SelectedItems.Item(0).SubItems(4).Text = tipsclass(itm).tipstext
                WriteINI("tips" & Trim(itm + 1), "tipstext", tipsclass(itm).tipstext, path)
            End If
            ' Sort 1 entries (reminder layout) always carry music. Sort 3 entries handle music
            ' further down, depending on early warning.
            If tipsclass(itm).tipssort = 1 Then
                If tipsclass(itm).tipsmusic <> .CBmusic.Text Then
                    changeisOK = True
                    tipsclass(itm).tipsmusic = .CBmusic.Text
                    WriteINI("tips" & Trim(itm + 1), "tipsmusic", tipsclass(itm).tipsmusic, path)
                End If
                ' getcbmusictype shows an error box and yields 1 for an unknown label. It is
                ' called twice when the mode has changed.
                If tipsclass(itm).tipsmusictype <> getcbmusictype(Trim(.Lblmusictype.Text)) Then
                    changeisOK = True
                    tipsclass(itm).tipsmusictype = getcbmusictype(Trim(.Lblmusictype.Text))
                    WriteINI("tips" & Trim(itm + 1), "tipsmusictype", tipsclass(itm).tipsmusictype, path)
                End If
            End If
            ' These four flags are written to the INI file only; the matching tipsclass fields
            ' keep their old values here.
            If tipsclass(itm).isLunarCalendar <> .ChkChineseDate.Checked Then
                changeisOK = True
                WriteINI("tips" & Trim(itm + 1), "isLunarCalendar", If(.ChkChineseDate.Checked = True, "1", "0"), path)
            End If
            If tipsclass(itm).TipsLawHoliday <> .BtmHoliday.Checked Then
                changeisOK = True
                WriteINI("tips" & Trim(itm + 1), "tipsinLawHoliday", If(.BtmHoliday.Checked = True, "1", "0"), path)
            End If
            If tipsclass(itm).TipsWeekends <> .BtmWeekEnd.Checked Then
                changeisOK = True
                WriteINI("tips" & Trim(itm + 1), "tipsinWeekends", If(.BtmWeekEnd.Checked = True, "1", "0"), path)
            End If
            If tipsclass(itm).TipsWorkday <> .BtmWorkDay.Checked Then
                changeisOK = True
                WriteINI("tips" & Trim(itm + 1), "tipsinWorkday", If(.BtmWorkDay.Checked = True, "1", "0"), path)
            End If
            ' For sort 3 entries, a changed kind rewrites the command fields the new kind uses:
            ' program and argument for kind 1, program only for kind 2, and nothing for the other
            ' kinds.
            If (tipsclass(itm).tipssort = 3) Then
                If tipsclass(itm).Operationstype <> getOperationtype(.LblOperation.Text) Then
                    changeisOK = True
                    WriteINI("tips" & Trim(itm + 1), "Operationstype", getOperationtype(.LblOperation.Text), path)
                    Select Case getOperationtype(.LblOperation.Text)
                        Case 1
                            WriteINI("tips" & Trim(itm + 1), "OperationsCommand", .TxtChooseApp.Text, path)
                            WriteINI("tips" & Trim(itm + 1), "OperationsCommandArg", If(.TxtOpenAppArg.Text <> "", .TxtOpenAppArg.Text, ""), path)
                        Case 2
                            WriteINI("tips" & Trim(itm + 1), "OperationsCommand", .TxtChooseApp.Text, path)
                    End Select
                Else
                    Select Case getOperationtype(.LblOperation.Text)
                        Case 1
                            If tipsclass(itm).OperationsCommand <> .TxtChooseApp.Text Then
                                changeisOK = True
                                WriteINI("tips" & Trim(itm + 1), "OperationsCommand", .TxtChooseApp.Text, path)
                            End If
                            If tipsclass(itm).OperationsCommandArg <> .TxtOpenAppArg.Text Then
                                changeisOK = True
                                WriteINI("tips" & Trim(itm + 1), "OperationsCommandArg", If(.TxtOpenAppArg.Text <> "", .TxtOpenAppArg.Text, ""), path)
                            End If
                        Case 2
                            If tipsclass(itm).OperationsCommand <> .TxtChooseApp.Text Then
                                changeisOK = True
                                WriteINI("tips" & Trim(itm + 1), "OperationsCommand", .TxtChooseApp.Text, path)
                            End If
                    End Select
                End If
                ' Turning early warning on saves the form's music and mode; turning it off writes
                ' both keys as empty text. In this branch only the INI file changes, not the
                ' tipsclass music fields.
                If tipsclass(itm).OperationsTipsEarly <> .ChkWarning.Checked Then
                    changeisOK = True
                    WriteINI("tips" & Trim(itm + 1), "OperationsTipsEarly", If(.ChkWarning.Checked = True, "1", "0"), path)
                    If .ChkWarning.Checked Then
                        WriteINI("tips" & Trim(itm + 1), "tipsmusic", .CBmusic.Text, path)
                        WriteINI("tips" & Trim(itm + 1), "tipsmusictype", getcbmusictype(Trim(.Lblmusictype.Text)), path)
                    Else
                        WriteINI("tips" & Trim(itm + 1), "tipsmusic", "", path)
                        WriteINI("tips" & Trim(itm + 1), "tipsmusictype", "", path)
                    End If
                Else
                    ' Early warning unchanged: music and mode are compared and saved the same way
                    ' as a reminder's.
                    If tipsclass(itm).tipsmusic <> .CBmusic.Text Then
                        changeisOK = True
                        tipsclass(itm).tipsmusic = .CBmusic.Text
                        WriteINI("tips" & Trim(itm + 1), "tipsmusic", tipsclass(itm).tipsmusic, path)
                    End If
                    If tipsclass(itm).tipsmusictype <> getcbmusictype(Trim(.Lblmusictype.Text)) Then
                        changeisOK = True
                        tipsclass(itm).tipsmusictype = getcbmusictype(Trim(.Lblmusictype.Text))
                        WriteINI("tips" & Trim(itm + 1), "tipsmusictype", tipsclass(itm).tipsmusictype, path)
                    End If
                End If
            End If
            '修改是否有效
            Select Case tipsclass(itm).tipstype
                ' Recomputes the status from tipstype, which already holds the new type if the
                ' time changed. A paused ("暂停") entry keeps its status while still due. A one-off
                ' or custom entry whose time has passed becomes "过期" even when paused.
                Case 1
                    ' The flag in tipsclass is still the old one: the box holds the one just saved.
                    If .ChkChineseDate.Checked Then
                        ' InStr is 1-based and Substring is 0-based. With the space at position p,
                        ' Substring(0, p - 1) is the lunar date part and Substring(p) is the time.
                        ' CtoGDay2 turns the date part into a Gregorian Date, and ":00" completes
                        ' the text for CDate.
                        If CDate(FrmCalendar.Cdr.CtoGDay2(tipsclass(itm).tipstime.Substring(0, InStr(tipsclass(itm).tipstime, " ") - 1)).ToString("yyyy/MM/dd") & " " & _
                                  tipsclass(itm).tipstime.Substring(InStr(tipsclass(itm).tipstime, " ")) & ":00") > Now Then
                            If tipsclass(itm).isvalid <> "暂停" Then tipsclass(itm).isvalid = "有效"
                        Else
                            tipsclass(itm).isvalid = "过期"
                        End If
                    Else
                        ' The Gregorian form "yyyy/MM/dd HH:mm" parses directly.
                        If CDate(tipsclass(itm).tipstime) > Now Then
                            If tipsclass(itm).isvalid <> "暂停" Then tipsclass(itm).isvalid = "有效"
                        Else
                            tipsclass(itm).isvalid = "过期"
                        End If
                    End If
                    LvwSelect.SelectedItems.Item(0).SubItems(3).Text = tipsclass(itm).isvalid
                    WriteINI("tips" & Trim(itm + 1), "isvalid", tipsclass(itm).isvalid, path)
                Case 7
                    ' A True result from Type7isvalid marks the entry "过期". False keeps the paused
                    ' status or sets "有效".
                    If Type7isvalid(tipsclass(itm).tipstime) Then
                        tipsclass(itm).isvalid = "过期"
                    Else
                        If tipsclass(itm).isvalid <> "暂停" Then tipsclass(itm).isvalid = "有效"
                    End If
                    LvwSelect.SelectedItems.Item(0).SubItems(3).Text = tipsclass(itm).isvalid
                    WriteINI("tips" & Trim(itm + 1), "isvalid", tipsclass(itm).isvalid, path)
                Case Else
                    ' Repeating types 2 to 6 never expire here: any status other than paused
                    ' becomes "有效".
                    If tipsclass(itm).isvalid <> "暂停" Then tipsclass(itm).isvalid = "有效"
                    LvwSelect.SelectedItems.Item(0).SubItems(3).Text = tipsclass(itm).isvalid
                    WriteINI("tips" & Trim(itm + 1), "isvalid", tipsclass(itm).isvalid, path)
            End Select
            ' readini runs only if at least one key was written. The status write above does not
            ' count toward this.
            If changeisOK Then readini()
        End With
    End Sub
    ''' <summary>
    ''' Selects the stored music name in CBmusic. FindString does a case-insensitive prefix search
    ''' and returns the first matching index. If no item starts with the stored name, the name is
    ''' added as a new last item and selected, so a name missing from the list is still shown.
    ''' </summary>
    Public Sub setcbmusic(ByVal itm As Integer)
        With Frmset
            If .CBmusic.FindString(tipsclass(itm).tipsmusic) >= 0 Then
                .CBmusic.Text = .CBmusic.Items(.CBmusic.FindString(tipsclass(itm).tipsmusic))
            Else
                .CBmusic.Items.Add(tipsclass(itm).tipsmusic)
                .CBmusic.Text = .CBmusic.Items(.CBmusic.Items.Count - 1)
            End If

        End With
    End Sub
    ''' <summary>
    ''' Shows the stored play mode: 1 continuous, 2 once, 3 mute. Any other number leaves the label
    ''' unchanged.
    ''' </summary>
    Public Sub setcbmusictype(ByVal itm As Integer)
        With Frmset
            Select Case tipsclass(itm).tipsmusictype
                Case 1 '"连续播放"
                    .Lblmusictype.Text = "连续播放"
                Case 2 '播放一次
                    .Lblmusictype.Text = "播放一次"
                Case 3 '静音
                    .Lblmusictype.Text = "静音"
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Inverse of setcbmusictype. Unknown text shows a message and falls back to 1, so callers
    ''' always get a value from 1 to 3.
    ''' </summary>
    Public Function getcbmusictype(ByVal musictype As String) As Integer
        With Frmset
            Select Case (musictype)
                Case "连续播放"
                    Return 1
                Case "播放一次"
                    Return 2
                Case "静音"
                    Return 3
                Case Else
                    MsgBox("无法读取提醒铃声的播放模式，默认‘连续部分’")
                    Return 1
            End Select
        End With
    End Function
    ''' <summary>
    ''' Maps the trimmed type label to 1 to 7 (set time, daily, weekly, monthly, yearly, cycle,
    ''' custom). Unknown text shows a message and falls back to 1. CheckTips and ChangeSet both call
    ''' this, so one bad label can show the message more than once.
    ''' </summary>
    Public Function gettipstype(ByVal musictype As String) As Integer
        With Frmset
            Select Case Trim(musictype)
                Case "指定时间"
                    Return 1
                Case "每天重复"
                    Return 2
                Case "每周重复"
                    Return 3
                Case "每月重复"
                    Return 4
                Case "每年重复"
                    Return 5
                Case "循环重复"
                    Return 6
                Case "自定义"
                    Return 7
                Case Else
                    MsgBox("读取提醒类型出错， 默认按'指定时间'")
                    Return 1
            End Select
        End With
    End Function
    ''' <summary>
    ''' Maps the trimmed operation label to kinds 1 to 8. Unknown text shows a message and yields 1;
    ''' getOperationText is the reverse mapping.
    ''' </summary>
    Public Function getOperationtype(ByVal musictype As String) As Integer
        With Frmset
            Select Case Trim(musictype)
                Case "定时打开"
                    Return 1
                Case "定时关闭"
                    Return 2
                Case "关机"
                    Return 3
                Case "重启"
                    Return 4
                Case "注销"
                    Return 5
                Case "锁定"
                    Return 6
                Case "休眠"
                    Return 7
                Case "关闭显示器"
                    Return 8
                Case Else
                    MsgBox("读取提醒类型出错， 默认按'定时打开'的编号1！")
                    Return 1
            End Select
        End With
    End Function
    ''' <summary>
    ''' Reverse of getOperationtype. A kind outside 1 to 8 silently gives the kind 1 label, so a
    ''' layout call always receives label text.
    ''' </summary>
    Public Function getOperationText(ByVal optype As Integer) As String
        With Frmset
            Select Case optype
                Case 1
                    Return "定时打开"
                Case 2
                    Return "定时关闭"
                Case 3
                    Return "关机"
                Case 4
                    Return "重启"
                Case 5
                    Return "注销"
                Case 6
                    Return "锁定"
                Case 7
                    Return "休眠"
                Case 8
                    Return "关闭显示器"
                Case Else
                    Return "定时打开"
            End Select
        End With
    End Function
    ''' <summary>
    ''' Copies the holiday, weekend and workday flags of entry itm to their buttons. ChangeSet later
    ''' compares these same buttons with the same fields.
    ''' </summary>
    Public Sub setTipsShowType(ByVal itm As Integer)
        With Frmset
            .BtmHoliday.Checked = tipsclass(itm).TipsLawHoliday
            .BtmWeekEnd.Checked = tipsclass(itm).TipsWeekends
            .BtmWorkDay.Checked = tipsclass(itm).TipsWorkday
        End With
    End Sub

    ''' <summary>
    ''' Lays out the form for a set time. isop False gives the reminder layout with fixed positions.
    ''' isop True gives the operation layout, where setLblOpenCloseApp stacks the operation, music
    ''' and button rows and optext names the operation kind. The custom type label is disabled in
    ''' the operation layout, and at the end the form is sized to pnlset.
    ''' </summary>
    Public Sub setLbltype1(ByVal isop As Boolean, Optional ByVal optext As String = "")
        With Frmset
            .Lbltipstype.Text = .Lbltype1.Text
            .Pnltype.Hide()
            ' Shows the date picker for Gregorian dates and the lunar day combo for lunar dates,
            ' following the current checkbox state.
            .DTDate.Visible = Not .ChkChineseDate.Checked
            .CBChineseDay.Visible = Not .DTDate.Visible
            .DTTime.Left = 174
            .DTTime.Visible = True
            .Pnlmain.Width = 284
            ' The other types' panels are hidden before setLblOpenCloseApp runs, because it places
            ' the operation panel under whichever of them is still visible.
            .Pnlweek.Visible = False
            .Pnlday.Visible = False
            .Pnlcircle.Visible = False
            .Pnldefine.Visible = False
            If Not isop Then
                .PnlOperation.Visible = False
                .Pnlmusic.Top = 140
                .Pnlmusic.Width = 284
                .Pnlmusictype.Top = .Pnlmusic.Top
                .Pnlmusictype.Visible = False
                .Pnlmusic.Visible = True
                .Text = "设置提醒"
                .Btnok.Top = .Pnlmusic.Top + .Pnlmusic.Height + 2
                .Btnok.Left = 188
                .Btncancle.Top = .Btnok.Top
                .Btncancle.Left = .Btnok.Left + .Btnok.Width
                .pnlset.Height = .Btnok.Top + .Btnok.Height + 1
                .Lbltype7.Enabled = True
            Else
                .PnlOperation.Visible = True
                .PnlOperation.Left = .Pnlmain.Left
                .Pnlmusic.Visible = True
                .Text = "设置操作"
                ' Opening and closing a program are the two kinds that show the program and
                ' argument controls.
                setLblOpenCloseApp(optext, (optext = "定时打开" Or optext = "定时关闭"))
                .Lbltype7.Enabled = False
            End If
            ' The form width follows the panel width plus a 5-pixel margin, and its height equals
            ' pnlset's height.
            .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
            .Width = .pnlset.Left + .pnlset.Width + 5
            .Height = .pnlset.Height
            .ChkChineseDate.Visible = True
            .CBChineseDay.Visible = .ChkChineseDate.Checked
            .ChkChineseDate.Left = 238

        End With
    End Sub
    ''' <summary>
    ''' Daily layout: no date and no lunar option, and the time picker takes the date picker's
    ''' place. Everything else matches setLbltype1.
    ''' </summary>
    Public Sub setLbltype2(ByVal isop As Boolean, Optional ByVal optext As String = "")
        With Frmset
            .Lbltipstype.Text = .Lbltype2.Text
            .Pnltype.Hide()
            .DTDate.Visible = False
            .CBChineseDay.Visible = .DTDate.Visible
            .DTTime.Left = .DTDate.Left
            .DTTime.Visible = True
            .Pnlmain.Width = 284
            ' Hidden before setLblOpenCloseApp, which places the operation panel under the
            ' lowest panel still shown.
            .Pnlweek.Visible = False
            .Pnlday.Visible = False
            .Pnlcircle.Visible = False
            .Pnldefine.Visible = False
            If Not isop Then
                .PnlOperation.Visible = False
                .Pnlmusic.Top = 140
                .Pnlmusic.Width = 284
                .Pnlmusictype.Top = .Pnlmusic.Top
                .Pnlmusictype.Visible = False
                .Pnlmusic.Visible = True
                .Text = "设置提醒"
                .Btnok.Top = .Pnlmusic.Top + .Pnlmusic.Height + 2
                .Btnok.Left = 188
                .Btncancle.Top = .Btnok.Top
                .Btncancle.Left = .Btnok.Left + .Btnok.Width
                .pnlset.Height = .Btnok.Top + .Btnok.Height + 1
                .Lbltype7.Enabled = True
            Else
                .PnlOperation.Left = .Pnlmain.Left
                .PnlOperation.Visible = True
                .Pnlmusic.Visible = True
                .Text = "设置操作"
                setLblOpenCloseApp(optext, (optext = "定时打开" Or optext = "定时关闭"))
                .Lbltype7.Enabled = False
            End If
            ' Daily times have no lunar form, so the lunar checkbox is hidden.
            .ChkChineseDate.Visible = False
            .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
            .Width = .pnlset.Left + .pnlset.Width + 5
            .Height = .pnlset.Height
            .ChkChineseDate.Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Weekly layout: the weekday panel sits at top 140 and the main width grows to 311. The music,
    ''' operation and button rows are placed below it.
    ''' </summary>
    Public Sub setLbltype3(ByVal isop As Boolean, Optional ByVal optext As String = "")
        With Frmset
            .Lbltipstype.Text = .Lbltype3.Text
            .Pnltype.Hide()
            .DTDate.Visible = False
            .CBChineseDay.Visible = .DTDate.Visible
            .DTTime.Left = .DTDate.Left
            .DTTime.Visible = True
            .Pnlweek.Top = 140
            .Pnlweek.Visible = True
            .Pnlmain.Width = 311
            If Not isop Then
                .PnlOperation.Visible = False
                .Pnlmusic.Top = 164
                .Pnlmusic.Width = .Pnlmain.Width
                .Pnlmusictype.Top = .Pnlmusic.Top
                .Pnlmusictype.Visible = False
                .Pnlmusic.Visible = True
                .Text = "设置提醒"
                .Btnok.Top = .Pnlmusic.Top + .Pnlmusic.Height + 2
                .Btnok.Left = 188
                .Btncancle.Top = .Btnok.Top
                .Btncancle.Left = .Btnok.Left + .Btnok.Width
                .pnlset.Height = .Btnok.Top + .Btnok.Height + 1
                .Lbltype7.Enabled = True
            Else
                ' Fixed operation-panel geometry. setLblOpenCloseApp then recomputes its top,
                ' width and height from the visible type panels and moves the music row, so these
                ' fixed values are replaced.
                .PnlOperation.Top = 164
                .PnlOperation.Left = .Pnlmain.Left
                .PnlOperation.Width = 311
                .PnlOperation.Height = 119
                .PnlOperation.Visible = True
                .Pnlmusic.Top = 307
                .Pnlmusic.Width = .Pnlmain.Width
                .Pnlmusictype.Top = .Pnlmusic.Top
                .Pnlmusictype.Visible = False
                .Pnlmusic.Visible = True
                .Text = "设置操作"
                setLblOpenCloseApp(optext, (optext = "定时打开" Or optext = "定时关闭"))
                .Lbltype7.Enabled = False
            End If
            .ChkChineseDate.Visible = False
            .Pnlday.Visible = False
            .Pnlcircle.Visible = False
            .Pnldefine.Visible = False
            ' Applies to both layouts: the buttons move to x 214 and pnlset is resized from the
            ' button row.
            .Btnok.Left = 214
            .Btncancle.Top = .Btnok.Top
            .Btncancle.Left = .Btnok.Left + .Btnok.Width
            .pnlset.Height = .Btnok.Top + .Btnok.Height + 1
            .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
            .Width = .pnlset.Left + .pnlset.Width + 5
            .Height = .pnlset.Height
            .ChkChineseDate.Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Ticks each weekday box whose character appears anywhere in the text, since a nonzero InStr
    ''' position counts as True. For "每周一/三/ 08:30" only boxes 1 and 3 end up checked, and every
    ''' other box is cleared.
    ''' </summary>
    Public Sub setweekselect(ByVal strweek As String)
        With Frmset
            If InStr(strweek, "一") Then
                .Chkweek1.Checked = True
            Else
                .Chkweek1.Checked = False
            End If
            If InStr(strweek, "二") Then
                .Chkweek2.Checked = True
            Else
                .Chkweek2.Checked = False
            End If
            If InStr(strweek, "三") Then
                .Chkweek3.Checked = True
            Else
                .Chkweek3.Checked = False
            End If
            If InStr(strweek, "四") Then
                .Chkweek4.Checked = True
            Else
                .Chkweek4.Checked = False
            End If
            If InStr(strweek, "五") Then
                .Chkweek5.Checked = True
            Else
                .Chkweek5.Checked = False
            End If
            If InStr(strweek, "六") Then
                .Chkweek6.Checked = True
            Else
                .Chkweek6.Checked = False
            End If
            If InStr(strweek, "七") Then
                .Chkweek7.Checked = True
            Else
                .Chkweek7.Checked = False
            End If

        End With
    End Sub
    ''' <summary>
    ''' Appends each checked box's weekday character and a slash, in box order, e.g. boxes 2 and 5
    ''' give "二/五/". isselect is only ever set False, when nothing is checked, so the caller must
    ''' pass True; in that case the empty string is returned.
    ''' </summary>
    Public Function Getweekselect(ByRef isselect As Boolean) As String
        Dim Addtext As String = ""
        With Frmset
            If .Chkweek1.Checked Then Addtext += "一/"
            If .Chkweek2.Checked Then Addtext += "二/"
            If .Chkweek3.Checked Then Addtext += "三/"
            If .Chkweek4.Checked Then Addtext += "四/"
            If .Chkweek5.Checked Then Addtext += "五/"
            If .Chkweek6.Checked Then Addtext += "六/"
            If .Chkweek7.Checked Then Addtext += "七/"
            If Addtext.Length = 0 Then isselect = False
        End With
        Return Addtext
    End Function
    ''' <summary>
    ''' Monthly layout: the day panel sits at top 140. The 31st box is hidden for lunar dates, which
    ''' matches getdayselect skipping day 31 under the lunar calendar.
    ''' </summary>
    Public Sub setLbltype4(ByVal isop As Boolean, Optional ByVal optext As String = "")
        With Frmset
            .Lbltipstype.Text = .Lbltype4.Text
            .Pnltype.Hide()
            .DTDate.Visible = False
            .CBChineseDay.Visible = .DTDate.Visible
            If .ChkChineseDate.Checked = True Then
                .chkday31.Visible = False
            Else
                .chkday31.Visible = True
            End If
            .DTTime.Left = .DTDate.Left
            .DTTime.Visible = True
            .Pnlweek.Visible = False
            .Pnlday.Top = 140
            .Pnlmain.Width = 311
            .Pnlday.Visible = True
            .Pnlcircle.Visible = False
            .Pnldefine.Visible = False
            If Not isop Then
                .PnlOperation.Visible = False
                .Pnlmusic.Top = .Pnlday.Top + .Pnlday.Height - 1
                .Pnlmusic.Width = .Pnlmain.Width
                .Pnlmusictype.Top = .Pnlmusic.Top
                .Pnlmusictype.Visible = False
                .Pnlmusic.Visible = True
                .Text = "设置提醒"
                .Btnok.Top = .Pnlmusic.Top + .Pnlmusic.Height + 2
                .Btnok.Left = 214
                .Btncancle.Top = .Btnok.Top
                .Btncancle.Left = .Btnok.Left + .Btnok.Width
                .pnlset.Height = .Btnok.Top + .Btnok.Height + 1
                .Lbltype7.Enabled = True
            Else
                .PnlOperation.Left = .Pnlmain.Left
                .Pnlmusic.Visible = True
                .Text = "设置操作"
                setLblOpenCloseApp(optext, (optext = "定时打开" Or optext = "定时关闭"))
                .Lbltype7.Enabled = False
            End If
            .Btnok.Left = 214
            .Btncancle.Top = .Btnok.Top
            .Btncancle.Left = .Btnok.Left + .Btnok.Width
            .pnlset.Height = .Btnok.Top + .Btnok.Height + 1
            .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
            .Width = .pnlset.Left + .pnlset.Width + 5
            .Height = .pnlset.Height
            .ChkChineseDate.Visible = True
            .ChkChineseDate.Left = 130
        End With
    End Sub
    ''' <summary>
    ''' Each day is searched as "/n/", so the stored leading slash is required. In "每月/1/21/ 08:30",
    ''' "/1/" and "/21/" match, but "/2/" and "/11/" do not.
    ''' </summary>
    Public Sub setdayselect(ByVal strday As String)
        With Frmset
            If InStr(strday, "/1/") Then
                .Chkday1.Checked = True
            Else
                .Chkday1.Checked = False
            End If
            If InStr(strday, "/2/") Then
                .chkday2.Checked = True
            Else
                .chkday2.Checked = False
            End If
            If InStr(strday, "/3/") Then
                .chkday3.Checked = True
            Else
                .chkday3.Checked = False
            End If
            If InStr(strday, "/4/") Then
                .chkday4.Checked = True
            Else
                .chkday4.Checked = False
            End If
            If InStr(strday, "/5/") Then
                .chkday5.Checked = True
            Else
                .chkday5.Checked = False
            End If
            If InStr(strday, "/6/") Then
                .chkday6.Checked = True
            Else
                .chkday6.Checked = False
            End If
            If InStr(strday, "/7/") Then
                .chkday7.Checked = True
            Else
                .chkday7.Checked = False
            End If
            If InStr(strday, "/8/") Then
                .chkday8.Checked = True
            Else
                .chkday8.Checked = False
            End If
            If InStr(strday, "/9/") Then
                .chkday9.Checked = True
            Else
                .chkday9.Checked = False
            End If
            If InStr(strday, "/10/") Then
                .chkday10.Checked = True
            Else
                .chkday10.Checked = False
            End If
            If InStr(strday, "/11/") Then
                .chkday11.Checked = True
            Else
                .chkday11.Checked = False
            End If
            If InStr(strday, "/12/") Then
                .chkday12.Checked = True
            Else
                .chkday12.Checked = False
            End If
            If InStr(strday, "/13/") Then
                .chkday13.Checked = True
            Else
                .chkday13.Checked = False
            End If
            If InStr(strday, "/14/") Then
                .chkday14.Checked = True
            Else
                .chkday14.Checked = False
            End If
            If InStr(strday, "/15/") Then
                .chkday15.Checked = True
            Else
                .chkday15.Checked = False
            End If
            If InStr(strday, "/16/") Then
                .chkday16.Checked = True
            Else
                .chkday16.Checked = False
            End If
            If InStr(strday, "/17/") Then
                .chkday17.Checked = True
            Else
                .chkday17.Checked = False
            End If
            If InStr(strday, "/18/") Then
                .chkday18.Checked = True
            Else
                .chkday18.Checked = False
            End If
            If InStr(strday, "/19/") Then
                .chkday19.Checked = True
            Else
                .chkday19.Checked = False
            End If
            If InStr(strday, "/20/") Then
                .chkday20.Checked = True
            Else
                .chkday20.Checked = False
            End If
            If InStr(strday, "/21/") Then
                .chkday21.Checked = True
            Else
                .chkday21.Checked = False
            End If
            If InStr(strday, "/22/") Then
                .chkday22.Checked = True
            Else
                .chkday22.Checked = False
            End If
            If InStr(strday, "/23/") Then
                .chkday23.Checked = True
            Else
                .chkday23.Checked = False
            End If
            If InStr(strday, "/24/") Then
                .chkday24.Checked = True
            Else
                .chkday24.Checked = False
            End If
            If InStr(strday, "/25/") Then
                .chkday25.Checked = True
            Else
                .chkday25.Checked = False
            End If
            If InStr(strday, "/26/") Then
                .chkday26.Checked = True
            Else
                .chkday26.Checked = False
            End If
            If InStr(strday, "/27/") Then
                .chkday27.Checked = True
            Else
                .chkday27.Checked = False
            End If
            If InStr(strday, "/28/") Then
                .chkday28.Checked = True
            Else
                .chkday28.Checked = False
            End If
            If InStr(strday, "/29/") Then
                .chkday29.Checked = True
            Else
                .chkday29.Checked = False
            End If
            If InStr(strday, "/30/") Then
                .chkday30.Checked = True
            Else
                .chkday30.Checked = False
            End If
            If InStr(strday, "/31/") Then
                .chkday31.Checked = True
            Else
                .chkday31.Checked = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Builds a slash-delimited list that starts with "/", e.g. days 1 and 15 give "/1/15/". When
    ''' nothing is checked the length stays 1, isselect becomes False, and the function ends without
    ''' Return, so the caller gets Nothing. isselect is never set True here.
    ''' </summary>
    Public Function getdayselect(ByRef isselect As Boolean) As String
        Dim Addtext As String = "/"
        With Frmset
            If .Chkday1.Checked Then Addtext += "1/"
            If .chkday2.Checked Then Addtext += "2/"
            If .chkday3.Checked Then Addtext += "3/"
            If .chkday4.Checked Then Addtext += "4/"
            If .chkday5.Checked Then Addtext += "5/"
            If .chkday6.Checked Then Addtext += "6/"
            If .chkday7.Checked Then Addtext += "7/"
            If .chkday8.Checked Then Addtext += "8/"
            If .chkday9.Checked Then Addtext += "9/"
            If .chkday10.Checked Then Addtext += "10/"
            If .chkday11.Checked Then Addtext += "11/"
            If .chkday12.Checked Then Addtext += "12/"
            If .chkday13.Checked Then Addtext += "13/"
            If .chkday14.Checked Then Addtext += "14/"
            If .chkday15.Checked Then Addtext += "15/"
            If .chkday16.Checked Then Addtext += "16/"
            If .chkday17.Checked Then Addtext += "17/"
            If .chkday18.Checked Then Addtext += "18/"
            If .chkday19.Checked Then Addtext += "19/"
            If .chkday20.Checked Then Addtext += "20/"
            If .chkday21.Checked Then Addtext += "21/"
            If .chkday22.Checked Then Addtext += "22/"
            If .chkday23.Checked Then Addtext += "23/"
            If .chkday24.Checked Then Addtext += "24/"
            If .chkday25.Checked Then Addtext += "25/"
            If .chkday26.Checked Then Addtext += "26/"
            If .chkday27.Checked Then Addtext += "27/"
            If .chkday28.Checked Then Addtext += "28/"
            If .chkday29.Checked Then Addtext += "29/"
            If .chkday30.Checked Then Addtext += "30/"
            ' Day 31 is left out under the lunar calendar even if its box is still checked.
            If .chkday31.Checked And Not .ChkChineseDate.Checked Then Addtext += "31/"
            If Addtext.Length = 1 Then isselect = False Else Return Addtext
        End With
    End Function
    ''' <summary>
    ''' Yearly layout, like setLbltype1, except that the music row is placed just under the main
    ''' panel.
    ''' </summary>
    Public Sub setLbltype5(ByVal isop As Boolean, Optional ByVal optext As String = "")
        With Frmset
            .Lbltipstype.Text = .Lbltype5.Text
            .Pnltype.Hide()
            .DTDate.Visible = Not .ChkChineseDate.Checked
            .CBChineseDay.Visible = Not .DTDate.Visible
            .DTTime.Left = 174
            .DTTime.Visible = True
            .Pnlmain.Width = 284
            .Pnlweek.Visible = False
            .Pnlday.Visible = False
            .Pnlcircle.Visible = False
            .Pnldefine.Visible = False
            If Not isop Then
                .PnlOperation.Visible = False
                .Pnlmusic.Top = .Pnlmain.Top + .Pnlmain.Height - 1
                .Pnlmusic.Width = .Pnlmain.Width
                .Pnlmusictype.Top = .Pnlmusic.Top
                .Pnlmusictype.Visible = False
                .Pnlmusic.Visible = True
                .Text = "设置提醒"
                .Btnok.Top = .Pnlmusic.Top + .Pnlmusic.Height + 2
                .Btnok.Left = 214
                .Btncancle.Top = .Btnok.Top
                .Btncancle.Left = .Btnok.Left + .Btnok.Width
                .pnlset.Height = .Btnok.Top + .Btnok.Height + 1
                .Lbltype7.Enabled = True
            Else
                .PnlOperation.Left = .Pnlmain.Left
                .Pnlmusic.Visible = True
                .Text = "设置操作"
                setLblOpenCloseApp(optext, (optext = "定时打开" Or optext = "定时关闭"))
                .Lbltype7.Enabled = False
            End If
            .Btnok.Left = 188
            .Btncancle.Top = .Btnok.Top
            .Btncancle.Left = .Btnok.Left + .Btnok.Width
            .pnlset.Height = .Btnok.Top + .Btnok.Height + 1
            .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
            .Width = .pnlset.Left + .pnlset.Width + 5
            .Height = .pnlset.Height
            .ChkChineseDate.Visible = True
            .ChkChineseDate.Left = 238
        End With
    End Sub
    ''' <summary>
    ''' Cycle layout: start date and time plus the day/hour/minute panel at top 140, with no lunar
    ''' option.
    ''' </summary>
    Public Sub setLbltype6(ByVal isop As Boolean, Optional ByVal optext As String = "")
        With Frmset
            .Lbltipstype.Text = .Lbltype6.Text
            .Pnltype.Hide()
            .DTDate.Visible = True
            .CBChineseDay.Visible = Not .DTDate.Visible
            .DTTime.Left = 174
            .DTTime.Visible = True
            .Pnlweek.Visible = False
            .Pnlday.Visible = False
            .Pnlcircle.Top = 140
            .Pnlmain.Width = 284
            .Pnlcircle.Visible = True
            .Pnldefine.Visible = False
            If Not isop Then
                .PnlOperation.Visible = False
                .Pnlmusic.Top = .Pnlcircle.Top + .Pnlcircle.Height - 1
                .Pnlmusic.Width = .Pnlmain.Width
                .Pnlmusictype.Top = .Pnlmusic.Top
                .Pnlmusictype.Visible = False
                .Pnlmusic.Visible = True
                .Text = "设置提醒"
                .Btnok.Top = .Pnlmusic.Top + .Pnlmusic.Height + 2
                .Btnok.Left = 214
                .Btncancle.Top = .Btnok.Top
                .Btncancle.Left = .Btnok.Left + .Btnok.Width
                .pnlset.Height = .Btnok.Top + .Btnok.Height + 1
                .Lbltype7.Enabled = True
            Else
                .PnlOperation.Left = .Pnlmain.Left
                .Pnlmusic.Visible = True
                .Text = "设置操作"
                setLblOpenCloseApp(optext, (optext = "定时打开" Or optext = "定时关闭"))
                .Lbltype7.Enabled = False
            End If
            .Btnok.Left = 188
            .Btncancle.Top = .Btnok.Top
            .Btncancle.Left = .Btnok.Left + .Btnok.Width
            .pnlset.Height = .Btnok.Top + .Btnok.Height + 1
            .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
            .Width = .pnlset.Left + .pnlset.Width + 5
            .Height = .pnlset.Height
            .ChkChineseDate.Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Custom layout, reminder only: it takes no isop argument and always hides the operation
    ''' panel. The rule list sits at top 140 with music below it, and the main width is fixed at
    ''' 324.
    ''' </summary>
    Public Sub setLbltype7()
        With Frmset
            .Lbltipstype.Text = .Lbltype7.Text
            .Pnltype.Hide()
            .PnlOperation.Visible = False
            .DTDate.Visible = True
            .CBChineseDay.Visible = Not .DTDate.Visible
            .DTTime.Left = 174
            .DTTime.Visible = True
            .Pnlweek.Visible = False
            .Pnlday.Visible = False
            .Pnlcircle.Visible = False
            .Pnlmusic.Width = 324
            .Pnlmusic.Top = 340
            .Pnlmusictype.Top = .Pnlmusic.Top - 30
            .Pnlmusictype.Visible = False
            .Pnlmusic.Visible = True
            .Pnlmain.Width = 324
            .Pnldefine.Top = 140
            .Pnldefine.Left = 3
            .ChkChineseDate.Visible = False
            .Pnldefine.Visible = True
            .pnlset.Height = 400
            .Height = 431
            .Btnok.Top = 390
            .Btnok.Left = 228
            .Btncancle.Top = .Btnok.Top
            .Btncancle.Left = .Btnok.Left + .Btnok.Width
            .pnlset.Height = .Btnok.Top + .Btnok.Height + 1
            .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
            .Width = .pnlset.Left + .pnlset.Width + 5
            .Height = .pnlset.Height
            .ChkChineseDate.Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Finishes the operation layout. txt becomes the operation label, and isopenapp shows the
    ''' program controls; for closing a program, the argument box and warning label are hidden
    ''' again. The operation panel goes under the first visible of the day, week and cycle panels,
    ''' otherwise under the main panel, so callers must set those panels' visibility first. The
    ''' music rows and buttons follow below it.
    ''' </summary>
    Public Sub setLblOpenCloseApp(ByVal txt As String, ByVal isopenapp As Boolean)
        With Frmset
            .LblOperation.Text = txt
            .PnlOperationmnu.Visible = False
            .PnlOperation.Visible = True
            .LblChooseApp.Visible = isopenapp
            .TxtChooseApp.Visible = isopenapp
            .LblChooseAppArg.Visible = isopenapp
            .TxtOpenAppArg.Visible = isopenapp
            .BtnOpenApp.Visible = isopenapp
            .BtnRun.Visible = isopenapp
            .LblWarning.Visible = isopenapp
            If .Pnlday.Visible Then
                .PnlOperation.Top = .Pnlday.Top + .Pnlday.Height - 1
            Else
                If .Pnlweek.Visible Then
                    .PnlOperation.Top = .Pnlweek.Top + .Pnlweek.Height - 1
                Else
                    If .Pnlcircle.Visible Then
                        .PnlOperation.Top = .Pnlcircle.Top + .Pnlcircle.Height - 1
                    Else
                        .PnlOperation.Top = .Pnlmain.Top + .Pnlmain.Height - 1
                    End If
                End If

            End If
            ' ChkWarning is placed 10 pixels under the last visible control: the program box when
            ' closing a program, the warning label when opening one, and the operation label for
            ' every other kind.
            If isopenapp Then
                If txt = "定时关闭" Then
                    .LblChooseAppArg.Visible = False
                    .TxtOpenAppArg.Visible = False
                    .LblWarning.Visible = False
                    .ChkWarning.Top = .TxtChooseApp.Top + .TxtChooseApp.Height + 10
                Else
                    .LblChooseAppArg.Visible = True
                    .TxtOpenAppArg.Visible = True
                    .LblWarning.Visible = True
                    .ChkWarning.Top = .LblWarning.Top + .LblWarning.Height + 10
                End If
            Else
                .ChkWarning.Top = .LblOperation.Top + .LblOperation.Height + 10
            End If
            .PnlOperation.Width = .Pnlmain.Width
            ' The panel ends 10 pixels below the checkbox, and the music row overlaps the panel's
            ' last pixel.
            .PnlOperation.Height = .ChkWarning.Top + .ChkWarning.Height + 10
            .Pnlmusic.Top = .PnlOperation.Top + .PnlOperation.Height - 1
            .Pnlmusic.Width = .Pnlmain.Width
            .Pnlmusictype.Top = .Pnlmusic.Top
            ' With early warning ticked, the music and mode panels show and the buttons go under
            ' the music row. Otherwise both panels hide and the buttons go straight under the
            ' operation panel.
            If .ChkWarning.Checked Then
                .Pnlmusic.Visible = True
                .Pnlmusictype.Visible = True
                .Btnok.Top = .Pnlmusic.Top + .Pnlmusic.Height + 2
                .Btnok.Left = 188
                .Btncancle.Top = .Btnok.Top
                .Btncancle.Left = .Btnok.Left + .Btnok.Width
                .pnlset.Height = .Pnlmusic.Top + .Pnlmusic.Height + .Btnok.Height + 1
                .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
                .Width = .pnlset.Left + .pnlset.Width + 5
                .Height = .pnlset.Height
            Else
                .Pnlmusic.Visible = False
                .Pnlmusictype.Visible = False
                .Btnok.Top = .PnlOperation.Top + .PnlOperation.Height + 2
                .Btnok.Left = 188
                .Btncancle.Top = .Btnok.Top
                .Btncancle.Left = .Btnok.Left + .Btnok.Width
                .pnlset.Height = .Btnok.Top + .Btnok.Height + 1
                .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
                .Width = .pnlset.Left + .pnlset.Width + 5
                .Height = .pnlset.Height
            End If

        End With
    End Sub
    ''' <summary>
    ''' Serializes the rule list as "|" followed by one "cycle time flag text|" segment per row,
    ''' with 是 saved as 1 and anything else as 0, e.g. "|1天 08:30 1 text|". ishave is set True on
    ''' entry, so callers need not reset it. An empty list sets it False and returns just "|".
    ''' </summary>
    Public Function getDefineSet(ByRef ishave As Boolean) As String
        Dim kk As Integer
        Dim definestr As String = "|"
        ishave = True
        With Frmset
            If .LvwDefine.Items.Count > 0 Then
                For kk = 0 To .LvwDefine.Items.Count - 1
                    ' Cells 1, 2 and 4 are trimmed. Cell 3 is compared as it stands, so only
                    ' exactly 是 saves 1.
                    definestr = definestr & Trim(.LvwDefine.Items(kk).SubItems(1).Text) & " " & Trim(.LvwDefine.Items(kk).SubItems(2).Text) & _
                    If(.LvwDefine.Items(kk).SubItems(3).Text = "是", " 1", " 0") & " " & Trim(.LvwDefine.Items(kk).SubItems(4).Text) & "|"
                Next
            Else
                ishave = False
                Return definestr
            End If

        End With
        Return definestr
    End Function
    ''' <summary>
    ''' Rebuilds the custom layout and rule list from entry itm. The text before the first "|" is
    ''' the start date, and the rest is the "|"-terminated rules that getDefineSet writes.
    ''' </summary>
    Public Sub setlvwDefine(ByVal itm As Integer)
        With Frmset
            setLbltype7()
            ' The date text is converted implicitly to the picker's Date value.
            .DTDate.Value = Mid(tipsclass(itm).tipstime, 1, InStr(tipsclass(itm).tipstime, "|") - 1)
            Dim restrules As String = Mid(tipsclass(itm).tipstime, InStr(tipsclass(itm).tipstime, "|") + 1)
            Dim intCounts As Integer = 1
            If .LvwDefine.Items.Count > 0 Then
                Dim lst As ListViewItem
                ' Removing from the last index down keeps the remaining indexes valid while the
                ' list shrinks.
                For ii As Integer = .LvwDefine.Items.Count - 1 To 0 Step -1
                    lst = .LvwDefine.Items.Item(ii)
                    .LvwDefine.Items.Remove(lst)
                Next
            End If
            Dim lstitm As ListViewItem
            Dim rule, fromtime, fromflag As String
            ' Runs once per "|"-terminated rule; any text after the last "|" is ignored.
            Do While (InStr(restrules, "|") > 0)
                ' For the rule "1天 08:30 1 my text", fromtime is "08:30 1 my text", fromflag is "1
                ' my text" and ruletext is "my text".
                rule = Mid(restrules, 1, InStr(restrules, "|") - 1)
                fromtime = Mid(rule, InStr(rule, " ") + 1)
                fromflag = Mid(fromtime, InStr(fromtime, " ") + 1)
                ' The text is the rest of the rule, spaces and all.
                Dim ruletext As String = Mid(fromflag, InStr(fromflag, " ") + 1)
                ' The first column holds a 1-based row number taken from intCounts.
                lstitm = .LvwDefine.Items.Add(intCounts)
                ' Each Mid length equals the position of the space, so the cycle and time cells
                ' keep a trailing space, e.g. "1天 ", which getDefineSet trims when saving. A flag
                ' of 1 shows 是; anything else shows 否.
                lstitm.SubItems.AddRange(New String() {Mid(rule, 1, InStr(rule, " ")), _
                                                       Mid(fromtime, 1, InStr(fromtime, " ")), _
                                                       If(Trim(Mid(fromflag, 1, InStr(fromflag, " "))) = "1", "是", "否"), _
                                                       ruletext})
                ' After the last rule restrules is empty, so the Do condition ends the loop.
                If InStr(restrules, "|") > 0 Then
                    restrules = Mid(restrules, InStr(restrules, "|") + 1)
                Else
                    Exit Do
                End If
                intCounts += 1
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Loads item itm into Frmset and picks the layout for its type and sort. Sort 1 uses
    ''' the reminder layout; any other sort uses the operation layout.
    ''' </summary>
    Public Sub SetFrmsetSetting(ByVal itm As Integer)
        ' isnew is set False first. The form is placed 20 pixels below Frmmain's top at its right
        ' edge, 5 pixels further right when the OS version string contains "6.1", and shown before
        ' its fields are filled.
        isnew = False
        Frmset.Top = Frmmain.Top + 20
        If InStr(osVer.VersionString, "6.1") Then
            Frmset.Left = Frmmain.Left + Frmmain.Width + 5
        Else
            Frmset.Left = Frmmain.Left + Frmmain.Width
        End If
        Frmset.Visible = True
        With Frmset
            .Txtname.Text = tipsclass(itm).name
            .Txttipstext.Text = tipsclass(itm).tipstext
            ' Music is loaded for sort 1 entries and for sort 3 entries with early warning. All
            ' others keep whatever CBmusic and its mode label already show.
            If ((tipsclass(itm).tipssort = 3 And tipsclass(itm).OperationsTipsEarly) Or (tipsclass(itm).tipssort = 1)) Then
                setcbmusic(itm)
                setcbmusictype(itm)
            End If
            setTipsShowType(itm)
            ' For operations, the kind label and command fields are set here. The layout call
            ' below receives the same kind as text through getOperationText.
            If tipsclass(itm).tipssort = 3 Then
                Select Case tipsclass(itm).Operationstype
                    Case 1 '定时打开
                        .LblOperation.Text = "定时打开"
                        .TxtChooseApp.Text = tipsclass(itm).OperationsCommand
                        If tipsclass(itm).OperationsCommandArg <> "" Then .TxtOpenAppArg.Text = tipsclass(itm).OperationsCommandArg
                    Case 2 '定时关闭
                        .LblOperation.Text = "定时关闭"
                        .TxtChooseApp.Text = tipsclass(itm).OperationsCommand
                    Case 3 '关机
                        .LblOperation.Text = "关机"
                    Case 4 '重启
                        .LblOperation.Text = "重启"
                    Case 5 '注销
                        .LblOperation.Text = "注销"
                    Case 6 '锁定
                        .LblOperation.Text = "锁定"
                    Case 7  '休眠
                        .LblOperation.Text = "休眠"
                    Case 8 '关闭显示器
                        .LblOperation.Text = "关闭显示器"
                End Select
                If tipsclass(itm).OperationsTipsEarly Then
                    .ChkWarning.Checked = True
                Else
                    .ChkWarning.Checked = False
                End If
            End If
            ' Layout comes first; then the stored tipstime is parsed into the controls that layout
            ' shows.
            Select Case tipsclass(itm).tipstype
                Case 1
                    If tipsclass(itm).tipssort = 1 Then
                        setLbltype1(False)
                    Else
                        setLbltype1(True, getOperationText(tipsclass(itm).Operationstype))
                    End If
                    If tipsclass(itm).isLunarCalendar Then
                        .ChkChineseDate.Checked = True
                        ' The date part before the first space is converted with mode 1 into the
                        ' combo text, and CtoGDay gives the matching Gregorian date for DTDate.
                        .CBChineseDay.Text = FrmCalendar.Cdr.ChineseDayNumberorNormal(tipsclass(itm).tipstime.Substring(0, InStr(tipsclass(itm).tipstime, " ") - 1), 1)
                        .DTDate.Value = FrmCalendar.Cdr.CtoGDay(.CBChineseDay.Text)
                        .chkday31.Visible = False
                    Else
                        .ChkChineseDate.Checked = False
                        .chkday31.Visible = True
                        ' Implicit conversion of the "yyyy/MM/dd HH:mm" text to the picker's Date.
                        .DTDate.Value = tipsclass(itm).tipstime
                    End If
                    ' Only the time matters for DTTime, so today's date is joined with the text
                    ' after the first space, e.g. "08:30".
                    .DTTime.Value = Now.ToString("yyyy/MM/dd") & " " & Mid(tipsclass(itm).tipstime, InStr(tipsclass(itm).tipstime, " ") + 1)
                Case 2
                    If tipsclass(itm).tipssort = 1 Then
                        setLbltype2(False)
                    Else
                        setLbltype2(True, getOperationText(tipsclass(itm).Operationstype))
                    End If
                    ' Mid from position 3 skips the two-character 每天 prefix: "每天08:30" gives
                    ' "08:30", and ":00" is appended.
                    .DTTime.Value = Now.ToString("yyyy/MM/dd") & " " & Mid(tipsclass(itm).tipstime, 3) & ":00"
                Case 3
                    If tipsclass(itm).tipssort = 1 Then
                        setLbltype3(False)
                    Else
                        setLbltype3(True, getOperationText(tipsclass(itm).Operationstype))
                    End If
                    ' The time follows the single space, e.g. "每周一/三/ 08:30" gives "08:30".
                    ' setweekselect then reads the weekday characters from the same text.
                    .DTTime.Value = Now.ToString("yyyy/MM/dd") & " " & Mid(tipsclass(itm).tipstime, InStr(tipsclass(itm).tipstime, " ") + 1)
                    setweekselect(tipsclass(itm).tipstime)
                Case 4
                    If tipsclass(itm).tipssort = 1 Then
                        setLbltype4(False)
                    Else
                        setLbltype4(True, getOperationText(tipsclass(itm).Operationstype))
                    End If
                    .DTTime.Value = Now.ToString("yyyy/MM/dd") & " " & Mid(tipsclass(itm).tipstime, InStr(tipsclass(itm).tipstime, " ") + 1)
                    setdayselect(tipsclass(itm).tipstime)
                    ' setLbltype4 set chkday31 from the checkbox's previous state, so its
                    ' visibility is set again once the stored lunar flag is applied.
                    If tipsclass(itm).isLunarCalendar Then
                        .ChkChineseDate.Checked = True
                        .chkday31.Visible = False
                    Else
                        .ChkChineseDate.Checked = False
                        .chkday31.Visible = True
                    End If
                Case 5
                    If tipsclass(itm).tipssort = 1 Then
                        setLbltype5(False)
                    Else
                        setLbltype5(True, getOperationText(tipsclass(itm).Operationstype))
                    End If
                    ' The stored form is "每年MM/dd HH:mm": MM/dd is five characters from position
                    ' 3, and the time starts at position 9. The lunar month/day is joined to the
                    ' value GetChineseDateTime gives for Now in mode 1, converted to Gregorian and
                    ' compared with Now. If that occurrence has passed, the value plus one is used
                    ' instead.
                    If tipsclass(itm).isLunarCalendar Then
                        .ChkChineseDate.Checked = True
                        If CDate(FrmCalendar.Cdr.CtoGDay2(FrmCalendar.Cdr.GetChineseDateTime(Now, 1) & "/" & Mid(tipsclass(itm).tipstime, 3, 5)).ToString("yyyy/MM/dd") & " " & _
                                     Mid(tipsclass(itm).tipstime, 9)) < Now Then
                            .CBChineseDay.Text = FrmCalendar.Cdr.ChineseDayNumberorNormal(CInt(FrmCalendar.Cdr.GetChineseDateTime(Now, 1)) + 1 & _
                                                                                          "/" & tipsclass(itm).tipstime.Substring(2, 5), 1)
                            .DTDate.Value = FrmCalendar.Cdr.CtoGDay(.CBChineseDay.Text)
                        Else
                            .CBChineseDay.Text = FrmCalendar.Cdr.ChineseDayNumberorNormal(FrmCalendar.Cdr.GetChineseDateTime(Now, 1) & _
                                                                                          "/" & tipsclass(itm).tipstime.Substring(2, 5), 1)
                            .DTDate.Value = FrmCalendar.Cdr.CtoGDay(.CBChineseDay.Text)
                        End If
                        ' Only the time is taken: a lunar month and day such as 02/30 is no Gregorian date.
                        .DTTime.Value = Now.ToString("yyyy/MM/dd") & " " & Mid(tipsclass(itm).tipstime, 9)
                    Else
                        .ChkChineseDate.Checked = False
                        ' Gregorian: this year's month/day and time, or next year's if that moment
                        ' has already passed, so the date picker shows the next occurrence.
                        If CDate(Now.ToString("yyyy/") & Mid(tipsclass(itm).tipstime, 3)) < Now Then
                            .DTDate.Value = Now.Year + 1 & "/" & Mid(tipsclass(itm).tipstime, 3)
                        Else
                            .DTDate.Value = Now.ToString("yyyy/") & Mid(tipsclass(itm).tipstime, 3)
                        End If
                        ' Only the time part of this text matters for DTTime.
                        .DTTime.Value = Now.ToString("yyyy/") & Mid(tipsclass(itm).tipstime, 3)
                    End If
                Case 6
                    If tipsclass(itm).tipssort = 1 Then
                        setLbltype6(False)
                    Else
                        setLbltype6(True, getOperationText(tipsclass(itm).Operationstype))
                    End If
                    ' The stored form is "yyyy/MM/dd HH:mm d/h/m". The text before the last space
                    ' is the start, given to both pickers, and the tail is split on "/" into the
                    ' three boxes, e.g. "1/2/30".
                    .DTDate.Value = Mid(tipsclass(itm).tipstime, 1, InStrRev(tipsclass(itm).tipstime, " ") - 1)
                    .DTTime.Value = Mid(tipsclass(itm).tipstime, 1, InStrRev(tipsclass(itm).tipstime, " ") - 1)
                    Dim cycle As String = Mid(tipsclass(itm).tipstime, InStrRev(tipsclass(itm).tipstime, " ") + 1)
                    .TxtCircleDay.Text = Mid(cycle, 1, InStr(cycle, "/") - 1)
                    cycle = Mid(cycle, InStr(cycle, "/") + 1)
                    .TxtCircleHour.Text = Mid(cycle, 1, InStr(cycle, "/") - 1)
                    .TxtCircleMinute.Text = Mid(cycle, InStr(cycle, "/") + 1)
                Case 7
                    ' setlvwDefine calls setLbltype7 itself, so no layout call is made here.
                    setlvwDefine(itm)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Recomputes the time column of every rule after the first: row k gets row k-1's time plus row
    ''' k-1's interval, starting from the date picker and row 0's time. Interval text is "N天N时N分",
    ''' with any part optional. For example, row 0 at 08:30 with "2时15分" gives row 1 10:45; only
    ''' HH:mm is written, so whole days do not change the shown time. With one row or none, nothing
    ''' changes.
    ''' </summary>
    Public Sub SyncType7Time()
        With Frmset
            Dim kk As Integer
            If .LvwDefine.Items.Count > 1 Then
                Dim dtTime As Date
                Dim strCircleshow As String
                ' The base moment is the picker's date at row 0's time; row 0 itself is never
                ' rewritten.
                dtTime = CDate(.DTDate.Value.ToString("yyyy/MM/dd") & " " & .LvwDefine.Items(0).SubItems(2).Text)
                strCircleshow = .LvwDefine.Items(0).SubItems(1).Text
                ' Each part runs from the start, or from just after the previous marker that is
                ' present, up to its own marker. For "1天2时30分": day is 1, hour is the text between
                ' 天 and 时 (2), and minute is the text between 时 and 分 (30). "45分" alone gives 0,
                ' 0, 45.
                Dim iDay As Integer = If(InStr(strCircleshow, "天") = 0, 0, Int(Mid(strCircleshow, 1, InStr(strCircleshow, "天") - 1)))
                Dim iHour As Integer = If(InStr(strCircleshow, "时") = 0, 0, If(InStr(strCircleshow, "天") = 0, _
                                     Int(Mid(strCircleshow, 1, InStr(strCircleshow, "时") - 1)), Int(Mid(strCircleshow, InStr(strCircleshow, "天") + 1, InStr(strCircleshow, "时") - 1 - InStr(strCircleshow, "天")))))
                Dim iMinute As Integer = If(InStr(strCircleshow, "分") = 0, 0, (If(InStr(strCircleshow, "时") = 0, If(InStr(strCircleshow, "天") = 0, _
                            Int(Mid(strCircleshow, 1, InStr(strCircleshow, "分") - 1)), Int(Mid(strCircleshow, InStr(strCircleshow, "天") + 1, InStr(strCircleshow, "分") - 1 - InStr(strCircleshow, "天")))), _
                            (Int(Mid(strCircleshow, InStr(strCircleshow, "时") + 1, InStr(strCircleshow, "分") - 1 - InStr(strCircleshow, "时")))))))
                dtTime = dtTime.AddDays(iDay)
                dtTime = dtTime.AddHours(iHour)
                dtTime = dtTime.AddMinutes(iMinute)
                ' dtTime carries forward, so each row's interval is added after that row's time
                ' has been written.
                For kk = 1 To .LvwDefine.Items.Count - 1
                    .LvwDefine.Items(kk).SubItems(2).Text = dtTime.ToString("HH:mm")
                    strCircleshow = .LvwDefine.Items(kk).SubItems(1).Text

                    iDay = If(InStr(strCircleshow, "天") = 0, 0, Int(Mid(strCircleshow, 1, InStr(strCircleshow, "天") - 1)))
                    iHour = If(InStr(strCircleshow, "时") = 0, 0, If(InStr(strCircleshow, "天") = 0, _
                                         Int(Mid(strCircleshow, 1, InStr(strCircleshow, "时") - 1)), Int(Mid(strCircleshow, InStr(strCircleshow, "天") + 1, InStr(strCircleshow, "时") - 1 - InStr(strCircleshow, "天")))))
                    iMinute = If(InStr(strCircleshow, "分") = 0, 0, (If(InStr(strCircleshow, "时") = 0, If(InStr(strCircleshow, "天") = 0, _
                                Int(Mid(strCircleshow, 1, InStr(strCircleshow, "分") - 1)), Int(Mid(strCircleshow, InStr(strCircleshow, "天") + 1, InStr(strCircleshow, "分") - 1 - InStr(strCircleshow, "天")))), _
                                (Int(Mid(strCircleshow, InStr(strCircleshow, "时") + 1, InStr(strCircleshow, "分") - 1 - InStr(strCircleshow, "时")))))))
                    dtTime = dtTime.AddDays(iDay)
                    dtTime = dtTime.AddHours(iHour)
                    dtTime = dtTime.AddMinutes(iMinute)
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Shows or hides BtnTipsType. Despite their names, the last three parameters set the Checked
    ''' state of the workday, holiday and weekend buttons.
    ''' </summary>
    Public Sub SetTipsType(ByVal isVisble As Boolean, ByVal WeekDayisVisble As Boolean, _
                                ByVal HolidayisVisble As Boolean, ByVal WeekEndisVisble As Boolean)
        With Frmset
            .BtnTipsType.Visible = isVisble
            .BtmWorkDay.Checked = WeekDayisVisble
            .BtmHoliday.Checked = HolidayisVisble
            .BtmWeekEnd.Checked = WeekEndisVisble
        End With
    End Sub
End Module
