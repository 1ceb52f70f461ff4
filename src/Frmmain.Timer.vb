' Checks on each timer tick which stored reminders are due at the current second, and acts on
' them. Each enabled reminder is matched by its tipstype against one snapshot of the clock: a full
' date, a daily time, weekdays, days of the month, a yearly date, or one of two cached computed
' times. Its index then goes into one of three lists: popups, operations announced by a 60-second
' warning form, and operations run at once. After the scan, each popup gets a Frmtips window and
' maybe a sound, each warned operation gets a FrmTipsEarly window, and each immediate operation
' goes to OperationStart. Matching is exact to the second, so a reminder fires only if a tick
' lands inside its :00 second.
Option Compare Text
Imports System.IO.StreamReader
Imports System.Threading

Partial Public Class Frmmain
    Inherits System.Windows.Forms.Form


    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' One snapshot of the clock is used for every comparison in this tick, so reminders
        ' checked late in the loop cannot see a later second than those checked first; a second
        ' tick inside the same matching second would collect the same reminder again for types 1
        ' to 5.
        UseNow = Now
        ' The three index lists are rebuilt from scratch on every tick; a single element holding
        ' -1 is the marker for an empty list, which the append code and the final stages both
        ' test.
        ReDim tipnum(0)
        ReDim Operationsnum(0)
        ReDim OperationNowsnum(0)
        tipnum(0) = -1
        Operationsnum(0) = -1
        OperationNowsnum(0) = -1


        ' From here an error in any statement, such as a malformed tipstime passed to Substring or
        ' Mid, makes execution continue with the next statement instead of abandoning the tick.
        On Error Resume Next

        ' A placeholder name in slot 0 marks a set with no real reminders; the scan is then
        ' skipped and, since all three lists still hold only -1, nothing is shown or run.
        If tipsclass(0).name <> "$&NoOneTipsNow&$" Then
            Dim i As Integer
            Dim isDue As Boolean
            ' The loop index i is what gets stored in the lists, and the later stages read
            ' tipsclass(i) again through it, so the reminder order must stay unchanged between the
            ' scan and the final stages of this tick.
            For i = 0 To tipsclass.Count - 1
                ' Reminders whose isvalid is "暂停" are skipped, as are those with Tipsshow False.
                If tipsclass(i).isvalid <> "暂停" And tipsclass(i).Tipsshow = True Then
                    ' Dispatch on the schedule kind; a tipstype outside 1 to 7 matches no Case and
                    ' the reminder is never collected.
                    Select Case tipsclass(i).tipstype
                        Case 1
                            ' A one-off reminder is stored either as a lunar date, which must be
                            ' converted first, or as a Gregorian timestamp, which is compared
                            ' directly.
                            If tipsclass(i).isLunarCalendar = True Then
                                ' Lunar one-off: tipstime is "<lunar date> <HH:mm>". The part
                                ' before the first space is converted by CtoGDay2 to a Gregorian
                                ' yyyy/MM/dd date, then rejoined with the time. InStr is 1-based
                                ' and Substring is 0-based, so Substring(InStr(...)) starts just
                                ' after the space. Each time match is exact to the second, because
                                ' ":00" is appended. A reminder only matches on a tick that falls
                                ' within the :00 second of its minute. When OperationsTipsEarly is
                                ' set and tipssort is 3, the current time is shifted forward one
                                ' minute, so an action due at 08:30 matches on the 08:29:00 tick.
                                ' A condition that raises would resume inside Then, so the match is
                                ' worked out first and stays False when the time text cannot be read.
                                isDue = False
                                isDue = FrmCalendar.Cdr.CtoGDay2(tipsclass(i).tipstime.Substring(0, InStr(tipsclass(i).tipstime, " ") - 1)).ToString("yyyy/MM/dd") + " " + tipsclass(i).tipstime.Substring(InStr(tipsclass(i).tipstime, " ")) + ":00" = If(tipsclass(i).OperationsTipsEarly And tipsclass(i).tipssort = 3, UseNow.AddMinutes(1).ToString("yyyy/MM/dd HH:mm:ss"), UseNow.ToString("yyyy/MM/dd HH:mm:ss"))
                                If isDue Then
                                    ' tipssort 1 is a popup; any other sort is an operation, sent
                                    ' to the warned list when OperationsTipsEarly is set and to
                                    ' the immediate list otherwise. The one-minute shift applies
                                    ' only to tipssort 3, while this routing looks only at
                                    ' OperationsTipsEarly.
                                    If tipsclass(i).tipssort = 1 Then
                                        ' Append pattern used by all three lists: the first hit
                                        ' overwrites the -1 marker, later hits grow the array by
                                        ' one. With tipnum = {4}, Count is 1, ReDim Preserve
                                        ' tipnum(1) gives two slots and the new index goes into
                                        ' slot 1.
                                        If tipnum(0) = -1 Then
                                            tipnum(0) = i
                                        Else
                                            ReDim Preserve tipnum(tipnum.Count)
                                            tipnum(tipnum.LongCount - 1) = i
                                        End If
                                    Else
                                        If tipsclass(i).OperationsTipsEarly Then
                                            If Operationsnum(0) = -1 Then
                                                Operationsnum(0) = i
                                            Else
                                                ReDim Preserve Operationsnum(Operationsnum.Count)
                                                Operationsnum(Operationsnum.LongCount - 1) = i
                                            End If
                                        Else
                                            If OperationNowsnum(0) = -1 Then
                                                OperationNowsnum(0) = i
                                            Else
                                                ReDim Preserve OperationNowsnum(OperationNowsnum.Count)
                                                OperationNowsnum(OperationNowsnum.LongCount - 1) = i
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                ' Gregorian one-off: tipstime is already a yyyy/MM/dd HH:mm
                                ' string, so appending ":00" and comparing with the formatted
                                ' snapshot matches only during that exact second. Because the
                                ' shifted snapshot carries its own date, an early action at 00:00
                                ' is still matched at 23:59:00 of the previous day.
                                If tipsclass(i).tipstime + ":00" = If(tipsclass(i).OperationsTipsEarly And tipsclass(i).tipssort = 3, UseNow.AddMinutes(1).ToString("yyyy/MM/dd HH:mm:ss"), UseNow.ToString("yyyy/MM/dd HH:mm:ss")) Then
                                    If tipsclass(i).tipssort = 1 Then
                                        If tipnum(0) = -1 Then
                                            tipnum(0) = i
                                        Else
                                            ReDim Preserve tipnum(tipnum.Count)
                                            tipnum(tipnum.LongCount - 1) = i
                                        End If
                                    Else
                                        If tipsclass(i).OperationsTipsEarly Then
                                            If Operationsnum(0) = -1 Then
                                                Operationsnum(0) = i
                                            Else
                                                ReDim Preserve Operationsnum(Operationsnum.Count)
                                                Operationsnum(Operationsnum.LongCount - 1) = i
                                            End If
                                        Else
                                            If OperationNowsnum(0) = -1 Then
                                                OperationNowsnum(0) = i
                                            Else
                                                ReDim Preserve OperationNowsnum(OperationNowsnum.Count)
                                                OperationNowsnum(OperationNowsnum.LongCount - 1) = i
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Case 2
                            ' Daily schedule: Mid is 1-based, so Mid(tipstime, 3) drops the first
                            ' two characters and keeps the time. A tipstime of two leading
                            ' characters followed by "08:30" becomes "08:30:00" and matches every
                            ' day at 08:30:00.
                            If Mid(tipsclass(i).tipstime, 3) + ":00" = If(tipsclass(i).OperationsTipsEarly And tipsclass(i).tipssort = 3, UseNow.AddMinutes(1).ToString("HH:mm:ss"), UseNow.ToString("HH:mm:ss")) Then
                                ' Trace output for a matched daily reminder; the Debug class
                                ' writes only in builds compiled with DEBUG defined.
                                Debug.WriteLine(Mid(tipsclass(i).tipstime, 3) + ":00" + tipsclass(i).OperationsCommand)
                                If tipsclass(i).tipssort = 1 Then
                                    If tipnum(0) = -1 Then
                                        tipnum(0) = i
                                    Else
                                        ReDim Preserve tipnum(tipnum.Count)
                                        tipnum(tipnum.LongCount - 1) = i
                                    End If
                                Else
                                    If tipsclass(i).OperationsTipsEarly Then
                                        If Operationsnum(0) = -1 Then
                                            Operationsnum(0) = i
                                        Else
                                            ReDim Preserve Operationsnum(Operationsnum.Count)
                                            Operationsnum(Operationsnum.LongCount - 1) = i
                                        End If
                                    Else
                                        If OperationNowsnum(0) = -1 Then
                                            OperationNowsnum(0) = i
                                        Else
                                            ReDim Preserve OperationNowsnum(OperationNowsnum.Count)
                                            OperationNowsnum(OperationNowsnum.LongCount - 1) = i
                                        End If
                                    End If
                                End If
                            End If
                        Case 3
                            ' Weekly schedule: the current weekday, turned into text by
                            ' weektochinese, must occur anywhere in tipstime, so one reminder can
                            ' list several weekdays. Under Option Compare Text this InStr compares
                            ' without case sensitivity.
                            If InStr(tipsclass(i).tipstime, weektochinese(UseNow.DayOfWeek)) <> 0 Then
                                ' The time is everything after the first space, so the weekday
                                ' list must come before that space. For example, a weekday list
                                ' followed by " 21:15" gives "21:15:00".
                                If Mid(tipsclass(i).tipstime, InStr(tipsclass(i).tipstime, " ") + 1) + ":00" = If(tipsclass(i).OperationsTipsEarly And tipsclass(i).tipssort = 3, UseNow.AddMinutes(1).ToString("HH:mm:ss"), UseNow.ToString("HH:mm:ss")) Then
                                    If tipsclass(i).tipssort = 1 Then
                                        If tipnum(0) = -1 Then
                                            tipnum(0) = i
                                        Else
                                            ReDim Preserve tipnum(tipnum.Count)
                                            tipnum(tipnum.LongCount - 1) = i
                                        End If
                                    Else
                                        If tipsclass(i).OperationsTipsEarly Then
                                            If Operationsnum(0) = -1 Then
                                                Operationsnum(0) = i
                                            Else
                                                ReDim Preserve Operationsnum(Operationsnum.Count)
                                                Operationsnum(Operationsnum.LongCount - 1) = i
                                            End If
                                        Else
                                            If OperationNowsnum(0) = -1 Then
                                                OperationNowsnum(0) = i
                                            Else
                                                ReDim Preserve OperationNowsnum(OperationNowsnum.Count)
                                                OperationNowsnum(OperationNowsnum.LongCount - 1) = i
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Case 4
                            If tipsclass(i).isLunarCalendar = True Then
                                ' Lunar monthly: tipstime must contain the mode-6 value of
                                ' GetChineseDateTime for today, wrapped in slashes.
                                If InStr(tipsclass(i).tipstime, "/" + FrmCalendar.Cdr.GetChineseDateTime(UseNow.Date, 6) + "/") <> 0 Then
                                    ' As with the weekly case, the time is taken from after the
                                    ' first space and matched with seconds appended.
                                    If Mid(tipsclass(i).tipstime, InStr(tipsclass(i).tipstime, " ") + 1) + ":00" = If(tipsclass(i).OperationsTipsEarly And tipsclass(i).tipssort = 3, UseNow.AddMinutes(1).ToString("HH:mm:ss"), UseNow.ToString("HH:mm:ss")) Then
                                        If tipsclass(i).tipssort = 1 Then
                                            If tipnum(0) = -1 Then
                                                tipnum(0) = i
                                            Else
                                                ReDim Preserve tipnum(tipnum.Count)
                                                tipnum(tipnum.LongCount - 1) = i
                                            End If
                                        Else
                                            If tipsclass(i).OperationsTipsEarly Then
                                                If Operationsnum(0) = -1 Then
                                                    Operationsnum(0) = i
                                                Else
                                                    ReDim Preserve Operationsnum(Operationsnum.Count)
                                                    Operationsnum(Operationsnum.LongCount - 1) = i
                                                End If
                                            Else
                                                If OperationNowsnum(0) = -1 Then
                                                    OperationNowsnum(0) = i
                                                Else
                                                    ReDim Preserve OperationNowsnum(OperationNowsnum.Count)
                                                    OperationNowsnum(OperationNowsnum.LongCount - 1) = i
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                ' Gregorian monthly: the day is written without padding and
                                ' wrapped in slashes, so on the 5th the search text is "/5/". The
                                ' slashes keep 5 from matching inside "/15/" or "/25/", so every
                                ' listed day, including the first and last, must be
                                ' slash-delimited.
                                If InStr(tipsclass(i).tipstime, "/" & UseNow.Day & "/") <> 0 Then

                                    If Mid(tipsclass(i).tipstime, InStr(tipsclass(i).tipstime, " ") + 1) + ":00" = If(tipsclass(i).OperationsTipsEarly And tipsclass(i).tipssort = 3, UseNow.AddMinutes(1).ToString("HH:mm:ss"), UseNow.ToString("HH:mm:ss")) Then
                                        If tipsclass(i).tipssort = 1 Then
                                            If tipnum(0) = -1 Then
                                                tipnum(0) = i
                                            Else
                                                ReDim Preserve tipnum(tipnum.Count)
                                                tipnum(tipnum.LongCount - 1) = i
                                            End If
                                        Else
                                            If tipsclass(i).OperationsTipsEarly Then
                                                If Operationsnum(0) = -1 Then
                                                    Operationsnum(0) = i
                                                Else
                                                    ReDim Preserve Operationsnum(Operationsnum.Count)
                                                    Operationsnum(Operationsnum.LongCount - 1) = i
                                                End If
                                            Else
                                                If OperationNowsnum(0) = -1 Then
                                                    OperationNowsnum(0) = i
                                                Else
                                                    ReDim Preserve OperationNowsnum(OperationNowsnum.Count)
                                                    OperationNowsnum(OperationNowsnum.LongCount - 1) = i
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Case 5
                            If tipsclass(i).isLunarCalendar = True Then
                                ' Lunar yearly: today's lunar month and day, as returned by
                                ' GetChineseDateTime in mode 7, must occur in tipstime.
                                If InStr(tipsclass(i).tipstime, FrmCalendar.Cdr.GetChineseDateTime(UseNow.Date, 7)) <> 0 Then
                                    ' In this format the time starts at the ninth character, so
                                    ' Mid(tipstime, 9) keeps only HH:mm.
                                    If Mid(tipsclass(i).tipstime, 9) + ":00" = If(tipsclass(i).OperationsTipsEarly And tipsclass(i).tipssort = 3, UseNow.AddMinutes(1).ToString("HH:mm:ss"), UseNow.ToString("HH:mm:ss")) Then
                                        If tipsclass(i).tipssort = 1 Then
                                            If tipnum(0) = -1 Then
                                                tipnum(0) = i
                                            Else
                                                ReDim Preserve tipnum(tipnum.Count)
                                                tipnum(tipnum.LongCount - 1) = i
                                            End If
                                        Else
                                            If tipsclass(i).OperationsTipsEarly Then
                                                If Operationsnum(0) = -1 Then
                                                    Operationsnum(0) = i
                                                Else
                                                    ReDim Preserve Operationsnum(Operationsnum.Count)
                                                    Operationsnum(Operationsnum.LongCount - 1) = i
                                                End If
                                            Else
                                                If OperationNowsnum(0) = -1 Then
                                                    OperationNowsnum(0) = i
                                                Else
                                                    ReDim Preserve OperationNowsnum(OperationNowsnum.Count)
                                                    OperationNowsnum(OperationNowsnum.LongCount - 1) = i
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                ' Gregorian yearly: today's MM/dd must occur in tipstime before
                                ' the time is checked.
                                If InStr(tipsclass(i).tipstime, UseNow.ToString("MM/dd")) <> 0 Then
                                    ' The text after "年" must hold "MM/dd HH:mm". For example,
                                    ' "03/14 09:00" gets ":00" and must equal the snapshot
                                    ' formatted as "03/14 09:00:00", which happens on 14 March at
                                    ' 09:00:00 in any year.
                                    If Mid(tipsclass(i).tipstime, InStr(tipsclass(i).tipstime, "年") + 1) + ":00" = If(tipsclass(i).OperationsTipsEarly And tipsclass(i).tipssort = 3, UseNow.AddMinutes(1).ToString("MM/dd HH:mm:ss"), UseNow.ToString("MM/dd HH:mm:ss")) Then
                                        If tipsclass(i).tipssort = 1 Then
                                            If tipnum(0) = -1 Then
                                                tipnum(0) = i
                                            Else
                                                ReDim Preserve tipnum(tipnum.Count)
                                                tipnum(tipnum.LongCount - 1) = i
                                            End If
                                        Else
                                            If tipsclass(i).OperationsTipsEarly Then
                                                If Operationsnum(0) = -1 Then
                                                    Operationsnum(0) = i
                                                Else
                                                    ReDim Preserve Operationsnum(Operationsnum.Count)
                                                    Operationsnum(Operationsnum.LongCount - 1) = i
                                                End If
                                            Else
                                                If OperationNowsnum(0) = -1 Then
                                                    OperationNowsnum(0) = i
                                                Else
                                                    ReDim Preserve OperationNowsnum(OperationNowsnum.Count)
                                                    OperationNowsnum(OperationNowsnum.LongCount - 1) = i
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Case 6
                            ' Repeating schedule: while isGetType6Time is False, this tick only
                            ' computes and caches the next due time as a full timestamp string, and
                            ' GetType6Time sets the flag. Later ticks match against that time.
                            If tipsclass(i).isGetType6Time = False Then
                                ' The computed due time is stored as formatted text, so the later
                                ' check is a plain string comparison in the same format as the
                                ' snapshot. No reminder is collected on the tick that does this
                                ' computation.
                                tipsclass(i).GetType6Time = GetType6Time(tipsclass(i).tipstime, i).ToString("yyyy/MM/dd HH:mm:ss")
                            Else
                                ' The cached time already holds date and seconds, so it is
                                ' compared as it stands, with the same one-minute early shift for
                                ' tipssort 3.
                                If tipsclass(i).GetType6Time = If(tipsclass(i).OperationsTipsEarly And tipsclass(i).tipssort = 3, UseNow.AddMinutes(1).ToString("yyyy/MM/dd HH:mm:ss"), UseNow.ToString("yyyy/MM/dd HH:mm:ss")) Then
                                    ' Clearing the flag on a match makes the next tick compute the
                                    ' following occurrence; if the flag stayed set, the cached
                                    ' time would never move on and the reminder would not fire
                                    ' again.
                                    tipsclass(i).isGetType6Time = False
                                    If tipsclass(i).tipssort = 1 Then
                                        If tipnum(0) = -1 Then
                                            tipnum(0) = i
                                        Else
                                            ReDim Preserve tipnum(tipnum.Count)
                                            tipnum(tipnum.LongCount - 1) = i
                                        End If
                                    Else
                                        If tipsclass(i).OperationsTipsEarly Then
                                            If Operationsnum(0) = -1 Then
                                                Operationsnum(0) = i
                                            Else
                                                ReDim Preserve Operationsnum(Operationsnum.Count)
                                                Operationsnum(Operationsnum.LongCount - 1) = i
                                            End If
                                        Else
                                            If OperationNowsnum(0) = -1 Then
                                                OperationNowsnum(0) = i
                                            Else
                                                ReDim Preserve OperationNowsnum(OperationNowsnum.Count)
                                                OperationNowsnum(OperationNowsnum.LongCount - 1) = i
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Case 7
                            If tipsclass(i).isGetType7Time = False Then
                                ' Same two-step scheme as type 6: compute and cache the due time
                                ' on one tick, match against it on later ticks.
                                tipsclass(i).GetType7Time = GetType7Time(tipsclass(i).tipstime, i).ToString("yyyy/MM/dd HH:mm:ss")
                            Else
                                ' Unlike every other type, this comparison has no one-minute early
                                ' shift, since type 7 only ever produces popups.
                                If tipsclass(i).GetType7Time = UseNow.ToString("yyyy/MM/dd HH:mm:ss") Then
                                    tipsclass(i).isGetType7Time = False
                                    ' Only tipssort 1 is collected for type 7, and only when the
                                    ' due rule is set to 提醒. Other sorts of this type produce
                                    ' neither a popup nor an operation.
                                    If tipsclass(i).tipssort = 1 And tipsclass(i).isType7tip Then
                                        If tipnum(0) = -1 Then
                                            tipnum(0) = i
                                        Else
                                            ReDim Preserve tipnum(tipnum.Count)
                                            tipnum(tipnum.LongCount - 1) = i
                                        End If
                                    End If
                                End If
                            End If
                    End Select
                End If
            Next
            ' Popup stage: one Frmtips window is created per collected index, in the order the
            ' reminders were found.
            If tipnum(0) <> -1 Then
                ' The form array is resized to exactly the number of popups for this tick, so
                ' frmtip(i) lines up with tipnum(i); each slot then gets a new instance.
                ReDim Preserve frmtip(tipnum.Count - 1)
                For i = 0 To tipnum.Count - 1
                    frmtip(i) = New Frmtips
                Next
                For i = 0 To tipnum.Count - 1
                    ' The shared ttipstime field ends up holding the time of the last popup shown
                    ' in this tick.
                    ttipstime = tipsclass(tipnum(i)).tipstime
                    frmtip(i).LblTiptime.Text = ttipstime
                    frmtip(i).TxtTip.Text = tipsclass(tipnum(i)).name
                    ' Type 7 popups show their own Type7tiptext; every other type shows tipstext.
                    frmtip(i).TxtTiptext.Text = If(tipsclass(tipnum(i)).tipstype = 7, tipsclass(tipnum(i)).Type7tiptext, tipsclass(tipnum(i)).tipstext)
                    ' A tipsmusictype of "3" plays nothing. Any other value plays tipstempmusic,
                    ' and "1" also enables TimerMusic before the sound starts.
                    If tipsclass(tipnum(i)).tipsmusictype <> "3" Then
                        If tipsclass(tipnum(i)).tipsmusictype = "1" Then
                            TimerMusic.Enabled = True
                        End If
                        playmp3.playmusic(tipsclass(tipnum(i)).tipstempmusic)
                    End If
                    frmtip(i).Show()
                Next
            End If
            ' Warned-operation stage: each entry gets a FrmTipsEarly window, sized and indexed the
            ' same way as the popups.
            If Operationsnum(0) <> -1 Then
                ReDim Preserve frmOperation(Operationsnum.Count - 1)
                For i = 0 To Operationsnum.Count - 1
                    frmOperation(i) = New FrmTipsEarly
                Next
                For i = 0 To Operationsnum.Count - 1
                    frmOperation(i).LblTiptime.Text = "提醒时间：" + tipsclass(Operationsnum(i)).tipstime
                    ' The window keeps the reminder's index in itmnumber, and the label code below
                    ' reads the reminder back through it.
                    frmOperation(i).itmnumber = Operationsnum(i)
                    ' Operation types 1 and 2 show "open in 60 seconds" or "close in 60 seconds"
                    ' followed by the configured command, and the window is resized to fit that
                    ' text.
                    If tipsclass(frmOperation(i).itmnumber).Operationstype = 1 Or tipsclass(frmOperation(i).itmnumber).Operationstype = 2 Then
                        frmOperation(i).LblOperationsEarly.Text = If(tipsclass(frmOperation(i).itmnumber).Operationstype = 1, "60秒后打开", "60秒后关闭") + tipsclass(frmOperation(i).itmnumber).OperationsCommand
                        ' The form is widened to the label plus 50 pixels, and the time label is
                        ' centred.
                        frmOperation(i).Width = frmOperation(i).LblOperationsEarly.Width + 50
                        ' The window is widened to the label plus 50 pixels, and the time label is
                        ' centred. For example, a window 300 wide with a 120-wide label gives a
                        ' Left of 90; the Double result of "/" is rounded when assigned to Left.
                        frmOperation(i).LblTiptime.Left = (frmOperation(i).Width - frmOperation(i).LblTiptime.Width) / 2
                    Else
                        ' Other operation types build their wording from
                        ' setfrmset.getOperationText, prefixed with "the computer will, in 60
                        ' seconds,".
                        frmOperation(i).LblOperationsEarly.Text = "计算机将在60秒后" + setfrmset.getOperationText(tipsclass(frmOperation(i).itmnumber).Operationstype)
                    End If
                    ' Sound rules are the same as for popups: "3" is silent and "1" also enables
                    ' TimerMusic.
                    If tipsclass(Operationsnum(i)).tipsmusictype <> "3" Then
                        If tipsclass(Operationsnum(i)).tipsmusictype = "1" Then
                            TimerMusic.Enabled = True
                        End If
                        playmp3.playmusic(tipsclass(Operationsnum(i)).tipstempmusic)
                    End If
                    frmOperation(i).Show()
                Next
            End If
            ' Immediate stage: operations without the early warning are started in this tick, one
            ' after another in list order.
            If OperationNowsnum(0) <> -1 Then
                For i = 0 To OperationNowsnum.Count - 1
                    Debug.WriteLine(tipsclass(OperationNowsnum(i)).OperationsCommand)
                    ' With Resume Next in force, an error raised from OperationStart that is not
                    ' handled there returns here and the loop continues, so one failing operation
                    ' does not stop the rest.
                    On Error Resume Next
                    ' OperationStart receives the reminder's index into tipsclass, not the
                    ' reminder itself.
                    OperationStart(OperationNowsnum(i))
                Next
            End If
        End If
    End Sub
End Class
