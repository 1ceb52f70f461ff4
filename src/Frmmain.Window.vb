' Finds reminders whose time today has already passed and opens a popup for each one. It also runs
' the borderless main window: hiding to the tray, restoring from the tray icon, mouse dragging,
' the close and minimize picture buttons, exiting, and the start-with-Windows toggle. On load, the
' form stops a second running copy and reads the settings and reminder files. If Chkoldtips is
' checked, it then calls ShowTodayPastTips before Timer starts. ShowTodayPastTips fills the shared
' tipnum index array from tipsclass and then sizes frmtip to match it, while the mouse handlers
' share blnDragging, OriginalLocation and MoveToPoint. Option Compare Text applies to every string
' comparison here, including the time-text comparisons that decide whether a reminder is due.
Option Compare Text
Imports Microsoft.Win32
Partial Public Class Frmmain
    Inherits System.Windows.Forms.Form

    '界面效果代码
    '小主界面

    ''' <summary>
    ''' 显示以前过期的提醒
    ''' </summary>
    Public Sub ShowTodayPastTips()
        ' tipnum starts as one slot holding -1, which means nothing has been collected yet. The
        ' first match replaces that slot, and each later match grows the array by one with ReDim
        ' Preserve and goes into the new last slot.
        ReDim tipnum(0)
        tipnum(0) = -1
        On Error Resume Next
        ' A condition that raises would resume inside Then, so the one-off checks work out isDue
        ' first; it stays False when the time text cannot be read.
        Dim isDue As Boolean
        ' The sentinel name marks an empty reminder list, so returning here leaves tipnum as the
        ' single -1 and no popups open.
        If tipsclass(0).name = "$&NoOneTipsNow&$" Then Exit Sub

        For i As Integer = 0 To tipsclass.Count - 1
            ' Only entries with tipssort equal to 1 are examined; every other entry is skipped.
            If tipsclass(i).tipssort = 1 Then
                Select Case tipsclass(i).tipstype '判断提醒类型
                    Case 1
                        '单次提醒
                        If ShowTipsToday(i) Then
                            If tipsclass(i).isLunarCalendar = True Then
                                isDue = False
                                ' The text before the first space is a lunar date, which CtoGDay2
                                ' converts to a Gregorian date and formats as yyyy/MM/dd to
                                ' compare with today. The text after the space gets ":00" added;
                                ' for example "08:30" becomes "08:30:00", which at 09:15:00
                                ' compares as less, so the reminder counts as passed. VB's And
                                ' evaluates all three operands, so the conversion runs even for
                                ' paused entries.
                                isDue = tipsclass(i).isvalid <> "暂停" And FrmCalendar.Cdr.CtoGDay2(tipsclass(i).tipstime.Substring(0, InStr(tipsclass(i).tipstime, " ") - 1)).ToString("yyyy/MM/dd") = Now.ToString("yyyy/MM/dd") And tipsclass(i).tipstime.Substring(InStr(tipsclass(i).tipstime, " ")) & ":00" < Now.ToString("HH:mm:ss")
                                If isDue Then
                                    If tipnum(0) = -1 Then
                                        tipnum(0) = i
                                    Else
                                        ReDim Preserve tipnum(tipnum.Count)
                                        tipnum(tipnum.LongCount - 1) = i
                                    End If
                                End If
                            Else
                                isDue = False
                                ' For a Gregorian one-off reminder, the date text before the space
                                ' must equal today's yyyy/MM/dd exactly, and the time after it is
                                ' compared the same way as the lunar case. This string comparison
                                ' only orders times correctly because both sides are zero-padded
                                ' to a fixed width.
                                isDue = tipsclass(i).isvalid <> "暂停" And tipsclass(i).tipstime.Substring(0, InStr(tipsclass(i).tipstime, " ") - 1) = Now.ToString("yyyy/MM/dd") And tipsclass(i).tipstime.Substring(InStr(tipsclass(i).tipstime, " ")) & ":00" < Now.ToString("HH:mm:ss")
                                If isDue Then
                                    If tipnum(0) = -1 Then
                                        tipnum(0) = i
                                    Else
                                        ReDim Preserve tipnum(tipnum.Count)
                                        tipnum(tipnum.LongCount - 1) = i
                                    End If
                                End If
                            End If
                        End If
                    Case 2
                        '每天提醒
                        If ShowTipsToday(i) Then
                            ' A daily reminder skips the first two characters of tipstime and
                            ' treats the rest, plus ":00", as the time of day to compare with now.
                            If tipsclass(i).isvalid <> "暂停" And Mid(tipsclass(i).tipstime, 3) & ":00" < Now.ToString("HH:mm:ss") Then
                                If tipnum(0) = -1 Then
                                    tipnum(0) = i
                                Else
                                    ReDim Preserve tipnum(tipnum.Count)
                                    tipnum(tipnum.LongCount - 1) = i
                                End If
                            End If
                        End If
                    Case 3
                        '每周提醒
                        If ShowTipsToday(i) Then
                            ' InStr returns 0 when today's weekday text from weektochinese is
                            ' missing, and 0 converts to False. So a weekly reminder is only
                            ' checked on the days listed in its text.
                            If InStr(tipsclass(i).tipstime, weektochinese(Now.DayOfWeek)) Then
                                If tipsclass(i).isvalid <> "暂停" And Mid(tipsclass(i).tipstime, InStr(tipsclass(i).tipstime, " ") + 1) & ":00" < Now.ToString("HH:mm:ss") Then
                                    If tipnum(0) = -1 Then
                                        tipnum(0) = i
                                    Else
                                        ReDim Preserve tipnum(tipnum.Count)
                                        tipnum(tipnum.LongCount - 1) = i
                                    End If
                                End If
                            End If
                        End If
                    Case 4
                        '每月提醒
                        If ShowTipsToday(i) Then
                            If tipsclass(i).isLunarCalendar = True Then
                                ' The day number is searched with a slash on each side, so day 1
                                ' cannot match inside 11 or 21. This branch takes the lunar day
                                ' from GetChineseDateTime with argument 6.
                                If Not InStr(tipsclass(i).tipstime, "/" & FrmCalendar.Cdr.GetChineseDateTime(Today, 6) & "/") = 0 Then
                                    If tipsclass(i).isvalid <> "暂停" And Mid(tipsclass(i).tipstime, InStr(tipsclass(i).tipstime, " ") + 1) & ":00" < Now.ToString("HH:mm:ss") Then
                                        If tipnum(0) = -1 Then
                                            tipnum(0) = i
                                        Else
                                            ReDim Preserve tipnum(tipnum.Count)
                                            tipnum(tipnum.LongCount - 1) = i
                                        End If
                                    End If
                                End If
                            Else
                                ' The Gregorian day comes from Now.Day, which is not zero-padded,
                                ' so the stored text must hold a form like "/5/" rather than
                                ' "/05/".
                                If Not InStr(tipsclass(i).tipstime, "/" & Now.Day & "/") = 0 Then
                                    If tipsclass(i).isvalid <> "暂停" And Mid(tipsclass(i).tipstime, InStr(tipsclass(i).tipstime, " ") + 1) & ":00" < Now.ToString("HH:mm:ss") Then
                                        If tipnum(0) = -1 Then
                                            tipnum(0) = i
                                        Else
                                            ReDim Preserve tipnum(tipnum.Count)
                                            tipnum(tipnum.LongCount - 1) = i
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Case 5
                        '每年提醒
                        If ShowTipsToday(i) Then
                            If tipsclass(i).isLunarCalendar = True Then
                                If Not InStr(tipsclass(i).tipstime, FrmCalendar.Cdr.GetChineseDateTime(Today, 7)) = 0 Then
                                    ' A lunar yearly reminder has its date matched through
                                    ' GetChineseDateTime with argument 7. Its time is read from
                                    ' character 9 onward.
                                    If tipsclass(i).isvalid <> "暂停" And Mid(tipsclass(i).tipstime, 9) & ":00" < Now.ToString("HH:mm:ss") Then
                                        If tipnum(0) = -1 Then
                                            tipnum(0) = i
                                        Else
                                            ReDim Preserve tipnum(tipnum.Count)
                                            tipnum(tipnum.LongCount - 1) = i
                                        End If
                                    End If
                                End If
                            Else
                                If Not InStr(tipsclass(i).tipstime, Now.ToString("MM/dd")) = 0 Then
                                    ' The text after "年" plus ":00" is compared with "MM/dd
                                    ' HH:mm:ss", so month, day and time are ordered together in
                                    ' one string comparison.
                                    If tipsclass(i).isvalid <> "暂停" And Mid(tipsclass(i).tipstime, InStr(tipsclass(i).tipstime, "年") + 1) & ":00" < Now.ToString("MM/dd HH:mm:ss") Then
                                        If tipnum(0) = -1 Then
                                            tipnum(0) = i
                                        Else
                                            ReDim Preserve tipnum(tipnum.Count)
                                            tipnum(tipnum.LongCount - 1) = i
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Case 6 '每隔多长时间提示一次
                        If ShowTipsToday(i) Then
                            If tipsclass(i).isvalid <> "暂停" Then
                                ' Interval reminders leave the due test to GetType6LastTime (and
                                ' GetType7LastTime below); only their True result adds the index.
                                If GetType6LastTime(tipsclass(i).tipstime) Then
                                    If tipnum(0) = -1 Then
                                        tipnum(0) = i
                                    Else
                                        ReDim Preserve tipnum(tipnum.Count)
                                        tipnum(tipnum.Count - 1) = i
                                    End If
                                End If
                            End If
                        End If
                    Case 7 '每间隔几年
                        If ShowTipsToday(i) Then
                            If tipsclass(i).isvalid <> "暂停" Then
                                If GetType7LastTime(tipsclass(i).tipstime) Then
                                    If tipnum(0) = -1 Then
                                        tipnum(0) = i
                                    Else
                                        ReDim Preserve tipnum(tipnum.Count)
                                        tipnum(tipnum.Count - 1) = i
                                    End If
                                End If
                            End If
                        End If
                End Select
            End If
        Next

        ' frmtip is resized to exactly one slot per collected index. Every slot is then filled
        ' with a new Frmtips window, so references kept by Preserve are replaced.
        If tipnum(0) <> -1 Then
            ReDim Preserve frmtip(tipnum.Count - 1)
            For i As Integer = 0 To tipnum.Count - 1
                frmtip(i) = New Frmtips
                frmtip(i).Text = "过期提醒"
                frmtip(i).LblTiptime.Text = tipsclass(tipnum(i)).tipstime
                frmtip(i).TxtTip.Text = tipsclass(tipnum(i)).name
                frmtip(i).TxtTiptext.Text = tipsclass(tipnum(i)).tipstext
                frmtip(i).Show()
                ' A music type of "3" plays nothing. A type of "1" enables TimerMusic and then
                ' plays tipstempmusic, and any other value plays it without enabling TimerMusic.
                If tipsclass(tipnum(i)).tipsmusictype = "3" Then '不播放铃声

                ElseIf tipsclass(tipnum(i)).tipsmusictype = "1" Then '播放铃声
                    TimerMusic.Enabled = True
                    Playmp3.Playmusic(tipsclass(tipnum(i)).tipstempmusic)

                Else
                    Playmp3.Playmusic(tipsclass(tipnum(i)).tipstempmusic)
                End If
                ' DoEvents between iterations lets each popup that was just shown, and the sound
                ' call, be processed before the next window is created.
                Application.DoEvents()
            Next
        End If
    End Sub

    ''最小化
    Private Sub Frmmain_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Minimizing hides the form instead of leaving it on the taskbar; only the tray icon
        ' double-click or TSMenuShowMain brings it back.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
        End If
    End Sub

    Private Sub 退出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' WindowState is reset before Show; otherwise a form that was hidden while minimized would
        ' come back still minimized.
        Me.WindowState = FormWindowState.Normal
        Me.Show()
        Me.Focus()
    End Sub


    Private Sub Frmmain_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' The press point is kept in client coordinates, as the offset from the form's corner to
        ' the cursor.
        blnDragging = True
        OriginalLocation = New Point(e.X, e.Y)
    End Sub

    Private Sub Frmmain_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        blnDragging = False
    End Sub

    Private Sub Frmmain_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If blnDragging = True Then
            ' The cursor is converted to screen coordinates and shifted back by the stored offset,
            ' so the grabbed spot stays under the cursor. For example, a press at (40,10) with the
            ' cursor at screen (500,300) puts the form at (460,290).
            MoveToPoint = Me.PointToScreen(New Point(e.X, e.Y))
            MoveToPoint.Offset(OriginalLocation.X * -1, OriginalLocation.Y * -1)
            Me.Location = MoveToPoint
        End If

    End Sub

    Private Sub Frmmain_MouseLeave(sender As Object, e As System.EventArgs) Handles Me.MouseLeave
        ' Leaving the form ends the drag, so a button released outside it cannot leave dragging
        ' switched on.
        blnDragging = False
    End Sub


    Private Sub Frmmain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Every running process with this executable's name is counted, including this one, so
            ' a count above one means another copy is running. This copy disposes its tray icon
            ' before exiting so no leftover icon remains.
            Dim instances As Process() = Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)
            If instances.Length > 1 Then
                MessageBox.Show("程序已经打开，请勿重复运行！")
                NotifyIcon1.Dispose()
                Application.Exit()
                Exit Sub
            End If
            Me.LblSoftName.BackColor = Color.Transparent
            Me.PicLogo.BackColor = Color.Transparent
            Me.PicClose.BackColor = Color.Transparent
            Me.PicMin.BackColor = Color.Transparent
            Me.Picmenu.BackColor = Color.Transparent

            ' Both the settings and the reminder files are read before Chkoldtips is tested and
            ' before any past reminders are collected.
            readSettingInI()
            readini()

            If Chkoldtips.Checked = True Then '读取遗留提醒
                ShowTodayPastTips()
            End If

        Catch ex As Exception
            ' Any exception from the instance check, the file reads or the past-reminder pass ends
            ' the Try block, and its message is shown with a file-read-error prefix.
            MsgBox("读取提醒文件错误：" & ex.Message)
        End Try
        ' What was read before an error still fires, so the Timer and the menu start either way.
        Timer.Enabled = True
        ShowHideMenu("提醒", Btntips.Top + Btntips.Height, True)

    End Sub


    Private Sub PicClose_Click(sender As System.Object, e As System.EventArgs) Handles PicClose.Click
        ' Both exit paths run delall, remove tmpfile and dispose the tray icon before ending the
        ' application.
        delall()
        delFile(tmpfile)
        NotifyIcon1.Dispose()
        Application.Exit()
    End Sub

    Private Sub PicClose_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PicClose.MouseMove
        ' Hovering grows the close icon from 16 to 17 pixels, and MouseLeave restores it.
        PicClose.Width = 17
        PicClose.Height = 17
    End Sub

    Private Sub PicClose_MouseLeave(sender As Object, e As System.EventArgs) Handles PicClose.MouseLeave
        PicClose.Width = 16
        PicClose.Height = 16

    End Sub

    Private Sub PicMin_Click(sender As System.Object, e As System.EventArgs) Handles PicMin.Click
        ' The minimize button also hides Frmset, so the settings window does not stay visible on
        ' its own.
        Me.Hide()
        Frmset.Hide()

    End Sub

    Private Sub TSMenuShowMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMenuShowMain.Click
        Me.Show() '避免不显示界面
        Me.Focus()

    End Sub

    Private Sub 退出ToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出ToolStripMenuItem.Click
        delall()
        delFile(tmpfile)
        NotifyIcon1.Dispose()
        Application.Exit()
    End Sub

    '开机启动
    Private Sub mnuAutoStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutoStart.Click
        ' The menu check is flipped first, and its new state decides whether the Run entry is
        ' written or deleted.
        mnuAutoStart.Checked = Not mnuAutoStart.Checked
        If mnuAutoStart.Checked = True Then
            Dim lvReg As RegistryKey
            lvReg = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            On Error Resume Next
            ' The Run value is named after ProductName and points to the executable in
            ' StartupPath. Errors from here on are skipped, so setting.ini is still updated.
            lvReg.SetValue(Application.ProductName, Application.StartupPath & "\" & Application.ProductName & ".exe")
            lvReg.Close()
            WriteINI("Options", "Autostart", "1", Application.StartupPath & "\setting.ini")
        Else
            Dim lvReg As RegistryKey
            lvReg = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            On Error Resume Next
            lvReg.DeleteValue(Application.ProductName)
            lvReg.Close()
            ' The INI setting Options/Autostart holds "0" or "1" to match the menu state.
            WriteINI("Options", "Autostart", "0", Application.StartupPath & "\setting.ini")
        End If
        ' ChkAutoload is set last so the settings checkbox matches the tray menu.
        ChkAutoload.Checked = mnuAutoStart.Checked
    End Sub
End Class
